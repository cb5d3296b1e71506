-- Creates the BririBex database. The setup replaces the two file paths below with the ones
-- configured for this computer before it runs the script on master.
CREATE DATABASE BririBex
ON PRIMARY (NAME = N'BririBex', FILENAME = N'C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data\BririBex.mdf')
LOG ON (NAME = N'BririBex_log', FILENAME = N'C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data\BririBex_log.ldf');
