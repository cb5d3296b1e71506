-- BririBex tables. Runs as one batch on the new database.
-- Amounts: tTimeSheet, tJobTimeSheet, tJobs.JobTotal and tLeave.LeaveTotalHours hold minutes,
-- tPaymentType holds hours, tTriggerTimer.TriggerTimerDuration holds seconds.
-- No foreign keys: job links may point at job 0, announcements at contact 0, and transactions
-- with job links are deleted on their own.

-- Address lookups
CREATE TABLE xCountries (
    CountryID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CountryName nvarchar(100) NOT NULL DEFAULT '',
    CountryCode nvarchar(10) NULL
);

CREATE TABLE xSuburbs (
    SuburbID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SuburbName nvarchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE xStates (
    StateID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    StateName nvarchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE xPostcodes (
    PostcodeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PostcodeNumber nvarchar(20) NOT NULL DEFAULT ''
);

CREATE TABLE xAddressType (
    AddressTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AddressTypeName nvarchar(50) NOT NULL DEFAULT ''
);

-- One address per company and address type (Physical, Shipping)
CREATE TABLE xAddress (
    AddressID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CompanyID int NOT NULL,
    AddressTypeID int NOT NULL,
    AddressLine1 nvarchar(255) NOT NULL DEFAULT '',
    SuburbID int NULL,
    StateID int NULL,
    PostcodeID int NULL,
    CountryID int NULL,
    CONSTRAINT UQ_xAddress_Company_Type UNIQUE (CompanyID, AddressTypeID)
);

-- Other lookups
CREATE TABLE xStatus (
    StatusID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    StatusName nvarchar(50) NOT NULL DEFAULT ''
);

CREATE TABLE xCompanyTypes (
    CompanyTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CompanyTypeName nvarchar(50) NOT NULL DEFAULT '',
    CompanyTypeShow bit NOT NULL DEFAULT 1
);

CREATE TABLE xDepartment (
    DepartmentID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    DepartmentName nvarchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE xSalutation (
    SalutationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SalutationName nvarchar(20) NOT NULL DEFAULT ''
);

CREATE TABLE xPrivileges (
    PrivilegeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PrivilegeDescription nvarchar(50) NOT NULL DEFAULT ''
);

CREATE TABLE tAbsentType (
    AbsentTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AbsentTypeDescription nvarchar(50) NOT NULL DEFAULT ''
);

CREATE TABLE tTransactionTypes (
    TransactionTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TransactionTypeDescription nvarchar(50) NOT NULL DEFAULT '',
    TransactionTypeIsActive bit NOT NULL DEFAULT 1,
    TransactionTypeDate datetime NULL
);

-- Companies, contacts and users
CREATE TABLE xCompanies (
    CompanyID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CompanyCode nvarchar(50) NOT NULL DEFAULT '',
    CompanyName nvarchar(100) NOT NULL DEFAULT '',
    CompanyABN nvarchar(20) NOT NULL DEFAULT '',
    CompanyDate datetime NULL,
    CompanyIsActive bit NOT NULL DEFAULT 1,
    CompanyNote nvarchar(max) NOT NULL DEFAULT '',
    CompanyTypeID int NOT NULL,
    CompanyWebsite nvarchar(200) NOT NULL DEFAULT ''
);

CREATE TABLE tPaymentType (
    PaymentTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PaymentTypeDescription nvarchar(100) NOT NULL DEFAULT '',
    PaymentTypeMYOBPayroll nvarchar(100) NOT NULL DEFAULT '',
    PaymentTypeNormalHours decimal(5,2) NOT NULL DEFAULT 0,
    PaymentTypeOneHalf decimal(5,2) NOT NULL DEFAULT 0,
    PaymentTypeTwo decimal(5,2) NOT NULL DEFAULT 0,
    PaymentTypeTwoHalf decimal(5,2) NULL,
    PaymentTypeOthers decimal(5,2) NULL,
    PaymentTypeSatNormal decimal(5,2) NULL,
    PaymentTypeSatOneHalf decimal(5,2) NULL,
    PaymentTypeSatTwo decimal(5,2) NULL,
    PaymentTypeSatTwoHalf decimal(5,2) NULL,
    PaymentTypeSunNormal decimal(5,2) NULL,
    PaymentTypeSunOneHalf decimal(5,2) NULL,
    PaymentTypeSunTwo decimal(5,2) NULL,
    PaymentTypeSunTwoHalf decimal(5,2) NULL,
    PaymentTypePubNormal decimal(5,2) NULL,
    PaymentTypePubOneHalf decimal(5,2) NULL,
    PaymentTypePubTwo decimal(5,2) NULL,
    PaymentTypePubTwoHalf decimal(5,2) NULL
);

CREATE TABLE xContacts (
    ContactID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ContactCode nvarchar(50) NOT NULL DEFAULT '',
    ContactFirstName nvarchar(50) NOT NULL DEFAULT '',
    ContactLastName nvarchar(50) NOT NULL DEFAULT '',
    ContactIsActive bit NOT NULL DEFAULT 1,
    ContactPosition nvarchar(100) NOT NULL DEFAULT '',
    ContactInitials nvarchar(10) NOT NULL DEFAULT '',
    ContactPhone1 nvarchar(30) NOT NULL DEFAULT '',
    ContactPhone2 nvarchar(30) NOT NULL DEFAULT '',
    ContactMobile nvarchar(30) NOT NULL DEFAULT '',
    ContactFax nvarchar(30) NOT NULL DEFAULT '',
    ContactEmail nvarchar(100) NOT NULL DEFAULT '',
    ContactNote nvarchar(max) NOT NULL DEFAULT '',
    ContactEmployeeCode nvarchar(50) NOT NULL DEFAULT '',
    ContactEmployeeNumber nvarchar(50) NOT NULL DEFAULT '',
    ContactPicture varbinary(max) NULL,
    SalutationID int NOT NULL,
    CompanyID int NOT NULL,
    DepartmentID int NOT NULL,
    PaymentTypeID int NULL
);

CREATE TABLE tContactOptions (
    ContactOptionsID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ContactID int NOT NULL,
    ContactOptionsAutoLogOn bit NOT NULL DEFAULT 0
);

CREATE TABLE tContactOnSite (
    ContactOnSiteID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ContactOnSiteDate datetime NOT NULL,
    ContactID int NOT NULL,
    ContactOnSiteIsOnSite bit NOT NULL DEFAULT 1,
    ContactOnSiteIsActive bit NOT NULL DEFAULT 1,
    ContactOnSiteLeftSiteDate datetime NULL
);

CREATE TABLE xUsers (
    UserID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserName nvarchar(50) NOT NULL DEFAULT '',
    UserPassword nvarchar(50) NOT NULL DEFAULT '',
    UserIsActive bit NOT NULL DEFAULT 1,
    PrivilegeID int NOT NULL,
    ContactID int NULL
);

-- Settings and announcements
CREATE TABLE tConfiguration (
    ConfigurationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ConfigurationKey nvarchar(50) NOT NULL UNIQUE,
    ConfigurationValue nvarchar(255) NOT NULL DEFAULT '',
    ConfigurationDescription nvarchar(255) NOT NULL DEFAULT ''
);

CREATE TABLE tAnnouncements (
    AnnouncementID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AnnouncementMessage nvarchar(max) NOT NULL DEFAULT '',
    AnnouncementStartDate datetime NOT NULL,
    AnnouncementEndDate datetime NOT NULL,
    AnnouncementIsActive bit NOT NULL DEFAULT 1,
    AnnouncementIsComplete bit NOT NULL DEFAULT 0,
    ContactID int NULL
);

-- Clock events and jobs
CREATE TABLE tTransactions (
    TransactionID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ContactID int NOT NULL,
    TransactionDateTime datetime NOT NULL,
    TransactionTypeID int NOT NULL,
    TransactionIsActive bit NOT NULL DEFAULT 1,
    TransactionDate datetime NULL,
    TransactionComment nvarchar(100) NOT NULL DEFAULT '',
    TransactionIsImported bit NOT NULL DEFAULT 0,
    AbsentTypeID int NULL
);

CREATE TABLE tJobs (
    JobID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    JobCode nvarchar(50) NOT NULL DEFAULT '',
    JobNumber nvarchar(50) NOT NULL DEFAULT '',
    JobDescription nvarchar(255) NOT NULL DEFAULT '',
    JobDate datetime NULL,
    JobIsActive bit NOT NULL DEFAULT 1,
    CompanyID int NULL,
    JobIsComplete bit NOT NULL DEFAULT 0,
    JobCompeteDate datetime NULL,
    JobTotal int NOT NULL DEFAULT 0
);

CREATE TABLE tlnkJobTransactions (
    lnkJobTransactionID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    JobID int NOT NULL,
    TransactionID int NOT NULL,
    lnkJobTransactionDate datetime NULL,
    lnkJobTransactionIsActive bit NOT NULL DEFAULT 1,
    lnkJobTransactionIsCheck bit NOT NULL DEFAULT 0
);

CREATE TABLE tJobTimeSheet (
    JobTimeSheetID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    JobID int NOT NULL,
    JobTimeSheetStart datetime NULL,
    JobTimeSheetEnd datetime NULL,
    JobTimeSheetIsActive bit NOT NULL DEFAULT 1,
    JobTimeSheetComment nvarchar(255) NOT NULL DEFAULT '',
    JobTimeSheetBreak int NOT NULL DEFAULT 0,
    JobTimeSheetTotal int NOT NULL DEFAULT 0
);

-- Time sheets and leave
CREATE TABLE tTimeSheet (
    TimeSheetID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ContactID int NOT NULL,
    TimeSheetStartTime datetime NOT NULL,
    TimeSheetEndTime datetime NULL,
    TimeSheetShiftTotal int NOT NULL DEFAULT 0,
    TimeSheetBreakTotal int NOT NULL DEFAULT 0,
    TimeSheetNormalTime int NOT NULL DEFAULT 0,
    TimeSheetOneHalfTimes int NOT NULL DEFAULT 0,
    TimeSheetTwoTimes int NOT NULL DEFAULT 0,
    TimeSheetOtherTime int NOT NULL DEFAULT 0,
    TimeSheetOverTime int NULL,
    TimeSheetIsSentToMYOB bit NOT NULL DEFAULT 0
);

CREATE TABLE tLeave (
    LeaveID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AbsentTypeID int NOT NULL,
    ContactID int NOT NULL,
    LeaveDescription nvarchar(255) NOT NULL DEFAULT '',
    LeaveStartDate datetime NOT NULL,
    LeaveEndDate datetime NOT NULL,
    LeaveIsApprove bit NOT NULL DEFAULT 0,
    LeaveIsRejected bit NOT NULL DEFAULT 0,
    LeaveIsActive bit NOT NULL DEFAULT 1,
    LeaveResponseNote nvarchar(max) NOT NULL DEFAULT '',
    LeaveApproveBy nvarchar(100) NOT NULL DEFAULT '',
    LeaveTotalHours decimal(9,2) NULL,
    LeaveIsSentToMYOB bit NOT NULL DEFAULT 0
);

-- Digital outputs (devices 1 to 4) and their timers
CREATE TABLE tDigitalOutput (
    TriggerID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TriggerName nvarchar(50) NOT NULL DEFAULT '',
    TriggerState int NOT NULL DEFAULT 0,
    TriggerIsActive bit NOT NULL DEFAULT 0,
    TriggerOrder int NOT NULL
);

CREATE TABLE tTriggerTimer (
    TriggerTimerID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TriggerID int NOT NULL,
    TriggerTimerOnTime datetime NOT NULL,
    TriggerTimerDuration int NOT NULL DEFAULT 0,
    TriggerTimerIsActive bit NOT NULL DEFAULT 1
);
