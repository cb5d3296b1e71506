-- The older version's database, as far as the import reads it: its users (UserStatus '1' is
-- active), their clock transactions and the action names. Each statement ends with a semicolon.
CREATE DATABASE BririBexOld;
USE BririBexOld;

CREATE TABLE Actions (
    ActionID int NOT NULL PRIMARY KEY,
    ActionDescription nvarchar(50) NOT NULL
);

CREATE TABLE Users (
    UserID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserCode nvarchar(20) NOT NULL,
    UserLastName nvarchar(50) NOT NULL,
    UserFirstName nvarchar(50) NOT NULL,
    UserPosition nvarchar(50) NOT NULL DEFAULT '',
    UserStatus nvarchar(1) NOT NULL,
    ContractTypeID int NOT NULL DEFAULT 0
);

CREATE TABLE Transactions (
    TransactionID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TransactionCode nvarchar(20) NOT NULL,
    TransactionDate datetime NOT NULL,
    ActionID int NOT NULL
);

INSERT INTO Actions (ActionID, ActionDescription) VALUES (1, 'Shift Start');
INSERT INTO Actions (ActionID, ActionDescription) VALUES (2, 'Shift End');
INSERT INTO Actions (ActionID, ActionDescription) VALUES (3, 'Break Start');
INSERT INTO Actions (ActionID, ActionDescription) VALUES (4, 'Break End');
INSERT INTO Actions (ActionID, ActionDescription) VALUES (5, 'Job Start');

INSERT INTO Users (UserCode, UserLastName, UserFirstName, UserPosition, UserStatus, ContractTypeID) VALUES ('880101', 'Hartley', 'Joan', 'Fitter', '1', 1);
INSERT INTO Users (UserCode, UserLastName, UserFirstName, UserPosition, UserStatus, ContractTypeID) VALUES ('880102', 'Okafor', 'Ben', 'Welder', '1', 2);
INSERT INTO Users (UserCode, UserLastName, UserFirstName, UserPosition, UserStatus, ContractTypeID) VALUES ('880103', 'Reyes', 'Lina', 'Storeman', '0', 1);

INSERT INTO Transactions (TransactionCode, TransactionDate, ActionID) VALUES ('880101', '2024-03-04T07:58:00', 1);
INSERT INTO Transactions (TransactionCode, TransactionDate, ActionID) VALUES ('880101', '2024-03-04T12:01:00', 3);
INSERT INTO Transactions (TransactionCode, TransactionDate, ActionID) VALUES ('880101', '2024-03-04T12:10:00', 5);
INSERT INTO Transactions (TransactionCode, TransactionDate, ActionID) VALUES ('880101', '2024-03-04T12:31:00', 4);
INSERT INTO Transactions (TransactionCode, TransactionDate, ActionID) VALUES ('880101', '2024-03-04T16:30:00', 2);
INSERT INTO Transactions (TransactionCode, TransactionDate, ActionID) VALUES ('880102', '2024-03-04T09:00:00', 1);
INSERT INTO Transactions (TransactionCode, TransactionDate, ActionID) VALUES ('880102', '2024-03-04T17:15:00', 2);
INSERT INTO Transactions (TransactionCode, TransactionDate, ActionID) VALUES ('880103', '2024-03-04T08:00:00', 1);
