-- Stand-in for a MYOB company file: the tables BririBex reads and writes through MYOB's ODBC
-- driver (MYOAU1001), kept as a SQLite database. register.sh --create FILE builds a company file
-- from this script; register.sh registers the driver name onto the SQLite ODBC driver.

-- Timesheet import lines written by clsMYOBInterface.ImportTimeSheets. TimesheetDate is the
-- dd/MM/yyyy text the program writes; Units are hours.
CREATE TABLE Import_Timesheets (
    EmpCoLastName   TEXT,
    EmpFirstName    TEXT,
    PayrollCategory TEXT,
    Notes           TEXT,
    TimesheetDate   TEXT,
    Units           REAL
);

-- Descriptions looked up by clsMYOBInterface.GetADONETError from the native error number of a
-- failed statement: 10000-19999 errors (number - 10000), 1-9999 warnings, 20000 up internal.
CREATE TABLE ImportErrors (
    ImportErrorID INTEGER PRIMARY KEY,
    Description   TEXT
);

CREATE TABLE ImportWarnings (
    ImportWarningID INTEGER PRIMARY KEY,
    Description     TEXT
);

CREATE TABLE InternalODBCErrors (
    NativeErrorNumber INTEGER PRIMARY KEY,
    Description       TEXT
);

-- The employee cards, read by frmImportMYOBUsersView. CardID becomes the contact code;
-- IsInactive is 1 for an inactive card.
CREATE TABLE Employees (
    EmployeeID INTEGER PRIMARY KEY,
    CardID     TEXT NOT NULL DEFAULT '',
    LastName   TEXT NOT NULL DEFAULT '',
    FirstName  TEXT NOT NULL DEFAULT '',
    IsInactive INTEGER NOT NULL DEFAULT 0
);
