-- =============================================================================================
-- EQMS.sql - the EQMS database schema and the seed rows the program expects.
--
-- One T-SQL script, used two ways:
--   * README first-run step: loaded into the SQL Server stand-in (stubs/SqlServer), which
--     translates each statement to SQLite;
--   * the program's Create Database screen: run batch by batch (batches end at lines holding
--     only GO) through System.Data.SqlClient against an empty database.
-- Plain T-SQL subset only: CREATE TABLE (one inline PRIMARY KEY per table, no FOREIGN KEY, no
-- index, no CHECK, no schema prefix), INSERT ... VALUES one row per statement, and
-- SET IDENTITY_INSERT around seed rows with fixed ids.
--
-- Tables and columns are those the program's SQL uses (src/*.vb). Relationships are by
-- convention only (<prefix>ID, <prefix><Role>_usrcID -> usrChild, _syscID -> sysChild); lookup
-- "none" is stored as 0, so no foreign keys are declared. Flags the code reads as True/False are
-- BIT; dates and times-of-day are DATETIME; amounts and quantities (VB Double) are FLOAT.
--
-- Seed rows: lookup categories (usrParent), enquiry statuses (sysChild 1 Booked, 2 Lost,
-- 3 Cancelled; 0 = open has no row), administrator employee 1 (login admin / password admin),
-- profile 1 (Administrator) with every right on modules 1-63, the Modules list, the
-- SystemSettingsChild rows the control-panel screens read (all features off), and DataVersion
-- rows 1-6 (the program treats MAX(davID) = 6 as current).
-- usrChild starts empty, so the first-run setup wizard (shown when usrChild holds no
-- follow-up type, usrpID 4) runs on a fresh database.
-- =============================================================================================

-- ---------------------------------------------------------------------------------------------
-- Core business tables
-- ---------------------------------------------------------------------------------------------

CREATE TABLE Enquiry (
    enqID                  INT IDENTITY(1,1) PRIMARY KEY,
    enqDate                DATETIME NULL,
    enqTime                DATETIME NULL,            -- time of day only
    cusID                  INT NULL DEFAULT 0,       -- Customer.cusID, 0 = none
    empID                  INT NULL DEFAULT 0,       -- Employee.empID, 0 = unassigned
    promID                 INT NULL DEFAULT 0,       -- Promotion.promID
    enqName                NVARCHAR(100) NULL,
    enqContactPerson       NVARCHAR(100) NULL,
    enqAddress             NVARCHAR(255) NULL,
    enqTelephone           NVARCHAR(255) NULL,
    enqMoblie              NVARCHAR(255) NULL,       -- [sic]
    enqEmail               NVARCHAR(255) NULL,
    enqWebsite             NVARCHAR(255) NULL,
    enqRefferredBy         NVARCHAR(100) NULL,       -- [sic]
    enqAttendedBy          NVARCHAR(100) NULL,
    enqRemarks             NVARCHAR(255) NULL,
    enqAmount              FLOAT NULL DEFAULT 0,
    enqSource_usrcID       INT NULL DEFAULT 0,       -- usrChild, usrpID 2
    enqPriority_usrcID     INT NULL DEFAULT 0,       -- usrChild, usrpID 3
    enqCustType_usrcID     INT NULL DEFAULT 0,       -- usrChild, usrpID 1
    enqRegion_usrcID       INT NULL DEFAULT 0,       -- usrChild, usrpID 8
    enqType_usrcID         INT NULL DEFAULT 0,       -- usrChild, usrpID 14
    enqStatus_syscID       INT NOT NULL DEFAULT 0,   -- 0 open, 1 booked, 2 lost, 3 cancelled
    enqStatusDate          DATETIME NULL,
    enqStatusRemarks       NVARCHAR(255) NULL,
    enqReason_usrcID       INT NULL DEFAULT 0,       -- usrChild, usrpID 5/6/7
    enqBookedAmount        FLOAT NULL DEFAULT 0,
    enqPaymentType_usrcID  INT NULL DEFAULT 0,       -- usrChild (payment mode)
    enqBankName            NVARCHAR(100) NULL,
    enqChequeNo            NVARCHAR(50) NULL,
    enqAmountPaid          FLOAT NULL DEFAULT 0,
    enqPaymentDate         DATETIME NULL,
    enqPaymentRemark       NVARCHAR(255) NULL,
    enqIncentive           FLOAT NULL DEFAULT 0,
    enqClosureDate         DATETIME NULL,            -- tentative closure date
    enqNextFupDate         DATETIME NULL,
    enqNextFupTime         DATETIME NULL,            -- time of day only
    enqNextFupRemarks      NVARCHAR(255) NULL,
    enqIsReminderNeeded    BIT NOT NULL DEFAULT 0,
    enqRemindBefore_syscID INT NULL DEFAULT 0,       -- remind-before code 4..15
    enqRemindOn            DATETIME NULL
);
GO

CREATE TABLE Employee (
    empID            INT IDENTITY(1,1) PRIMARY KEY,  -- 1 = built-in administrator (kept by Zap)
    empName          NVARCHAR(100) NULL,
    empAddress       NVARCHAR(255) NULL,
    empTelNo         NVARCHAR(50) NULL,
    empMobileNo      NVARCHAR(50) NULL,
    empEmail         NVARCHAR(255) NULL,
    empJoinDate      DATETIME NULL,
    empLeaveDate     DATETIME NULL,
    empReason_usrcID INT NULL DEFAULT 0,             -- usrChild (leaving reason)
    empRemarks       NVARCHAR(255) NULL,
    empLoginID       NVARCHAR(50) NULL,
    empPassword      NVARCHAR(50) NULL,              -- plain text, as the code writes it
    profID           INT NULL,                       -- Profile.profID
    empIsActive      BIT NOT NULL DEFAULT 1,
    usrSessionID     NVARCHAR(100) NULL DEFAULT ''   -- '' = not signed in
);
GO

CREATE TABLE Customer (
    cusID            INT IDENTITY(1,1) PRIMARY KEY,
    cusName          NVARCHAR(100) NULL,
    cusAddress       NVARCHAR(255) NULL,
    cusTelNo         NVARCHAR(255) NULL,
    cusMobileNo      NVARCHAR(255) NULL,
    cusEmail         NVARCHAR(255) NULL,
    cusWebsite       NVARCHAR(255) NULL,
    cusContactPerson NVARCHAR(100) NULL,
    cusType_usrcID   INT NULL DEFAULT 0,             -- usrChild, usrpID 1
    cusRegion_usrcID INT NULL DEFAULT 0,             -- usrChild, usrpID 8
    cusIsActive      BIT NOT NULL DEFAULT 1
);
GO

CREATE TABLE Product (
    prodID          INT IDENTITY(1,1) PRIMARY KEY,
    prodName        NVARCHAR(100) NULL,
    prodCode        NVARCHAR(50) NULL,
    prodDescription NVARCHAR(255) NULL,
    prodPrice       FLOAT NULL DEFAULT 0,
    prodIsActive    BIT NOT NULL DEFAULT 1
);
GO

CREATE TABLE Promotion (
    promID INT IDENTITY(1,1) PRIMARY KEY,
    promNo NVARCHAR(50) NULL
);
GO

CREATE TABLE Followup (
    fupID          INT IDENTITY(1,1) PRIMARY KEY,
    enqID          INT NOT NULL,
    empID          INT NULL,
    fupDate        DATETIME NULL,
    fupTime        DATETIME NULL,                    -- time of day only
    fupType_usrcID INT NULL DEFAULT 0,               -- usrChild, usrpID 4
    fupRemarks     NVARCHAR(255) NULL,
    fupNextDate    DATETIME NULL,
    fupNextTime    DATETIME NULL,                    -- time of day only
    fupNextRemarks NVARCHAR(255) NULL,
    THEMPLOYEE     INT NULL                          -- read only by frmEmployee's delete check
);
GO

-- Read only by frmEmployee's delete check (an employee named as a trainer is kept).
CREATE TABLE AccountDetails (
    AccID       INT IDENTITY(1,1) PRIMARY KEY,
    AcctTrainer INT NULL
);
GO

CREATE TABLE EnquiryProduct (
    epID       INT IDENTITY(1,1) PRIMARY KEY,
    enqID      INT NOT NULL,
    prodID     INT NOT NULL,
    epQuantity FLOAT NULL DEFAULT 0,
    epRate     FLOAT NULL DEFAULT 0,
    epAmount   FLOAT NULL DEFAULT 0
);
GO

CREATE TABLE OrderProduct (
    opID       INT IDENTITY(1,1) PRIMARY KEY,
    enqID      INT NOT NULL,
    prodID     INT NOT NULL,
    opQuantity FLOAT NULL DEFAULT 0,
    opRate     FLOAT NULL DEFAULT 0,
    opAmount   FLOAT NULL DEFAULT 0
);
GO

CREATE TABLE EnquiryAttachment (
    eaID          INT IDENTITY(1,1) PRIMARY KEY,
    enqID         INT NOT NULL,
    eaFileName    NVARCHAR(255) NULL,
    eaDate        DATETIME NULL,
    eaType_usrcID INT NULL DEFAULT 0,                -- usrChild (document type)
    eaRemarks     NVARCHAR(255) NULL
);
GO

CREATE TABLE EnquiryFTP (
    efID          INT IDENTITY(1,1) PRIMARY KEY,
    enqID         INT NOT NULL,
    efFileName    NVARCHAR(255) NULL,
    efDate        DATETIME NULL,
    efType_usrcID INT NULL DEFAULT 0,                -- usrChild (document type)
    efRemarks     NVARCHAR(255) NULL,
    efFilesize    FLOAT NULL DEFAULT 0
);
GO

CREATE TABLE EnquiryLink (
    elID          INT IDENTITY(1,1) PRIMARY KEY,
    enqID         INT NOT NULL,
    elFileName    NVARCHAR(255) NULL,
    elFilePath    NVARCHAR(255) NULL,
    elDate        DATETIME NULL,
    elType_usrcID INT NULL DEFAULT 0,                -- usrChild (document type)
    elRemarks     NVARCHAR(255) NULL
);
GO

CREATE TABLE EnquiryReassignHistory (
    erhID      INT IDENTITY(1,1) PRIMARY KEY,
    erhDate    DATETIME NULL,
    enqID      INT NOT NULL,
    empID_From INT NULL,
    empID_To   INT NULL,
    erhReason  NVARCHAR(255) NULL
);
GO

-- ---------------------------------------------------------------------------------------------
-- Quotation tables
-- ---------------------------------------------------------------------------------------------

CREATE TABLE QuotationHeader (
    qhID          INT IDENTITY(1,1) PRIMARY KEY,
    qhNo          INT NULL,                          -- set to qhID right after the insert
    qhDate        DATETIME NULL,
    enqID         INT NOT NULL,
    qhGrossAmount FLOAT NULL DEFAULT 0,
    qhTaxAmount   FLOAT NULL DEFAULT 0,
    qhNetAmount   FLOAT NULL DEFAULT 0,
    qhName        NVARCHAR(100) NULL,
    qhAddress     NVARCHAR(255) NULL
);
GO

CREATE TABLE QuotationDetails (
    qdID          INT IDENTITY(1,1) PRIMARY KEY,
    qhID          INT NOT NULL,
    prodID        INT NOT NULL,
    qdQty         FLOAT NULL DEFAULT 0,
    qdRate        FLOAT NULL DEFAULT 0,
    qdAmount      FLOAT NULL DEFAULT 0,
    qdUnit        NVARCHAR(50) NULL,
    qdDescription NVARCHAR(255) NULL
);
GO

CREATE TABLE QuotationTerms (
    qtID    INT IDENTITY(1,1) PRIMARY KEY,
    qhID    INT NOT NULL,
    qtTerms NVARCHAR(255) NULL
);
GO

CREATE TABLE QuotationTax (
    qtaxID            INT IDENTITY(1,1) PRIMARY KEY,
    qhID              INT NOT NULL,
    taxID             INT NOT NULL,
    qtaxTaxableItem   NVARCHAR(255) NULL,
    qtaxTaxableAmount FLOAT NULL DEFAULT 0,
    qtaxPercentage    FLOAT NULL DEFAULT 0,
    qtaxAmount        FLOAT NULL DEFAULT 0
);
GO

CREATE TABLE Tax (
    taxID         INT IDENTITY(1,1) PRIMARY KEY,
    taxName       NVARCHAR(100) NULL,
    taxPercentage FLOAT NULL DEFAULT 0,
    taxAddDeduct  BIT NOT NULL DEFAULT 1,            -- True = add to the amount, False = deduct
    taxAmount     FLOAT NULL DEFAULT 0,
    taxIsActive   BIT NOT NULL DEFAULT 1
);
GO

-- ---------------------------------------------------------------------------------------------
-- Organisation and security tables
-- ---------------------------------------------------------------------------------------------

CREATE TABLE Team (
    tID          INT IDENTITY(1,1) PRIMARY KEY,
    tName        NVARCHAR(100) NULL,
    empID        INT NULL,                           -- team manager, Employee.empID
    tCreatedDate DATETIME NULL,
    tRemarks     NVARCHAR(255) NULL,
    tIsActive    BIT NOT NULL DEFAULT 1
);
GO

CREATE TABLE TeamEmployee (
    teID  INT IDENTITY(1,1) PRIMARY KEY,
    tID   INT NOT NULL,
    empID INT NOT NULL
);
GO

CREATE TABLE AdhocTeam (
    attID                INT IDENTITY(1,1) PRIMARY KEY,
    attReportingTo_EmpID INT NOT NULL,
    tID                  INT NOT NULL
);
GO

CREATE TABLE AdhocEmployee (
    ateID                INT IDENTITY(1,1) PRIMARY KEY,
    ateReportingTo_EmpID INT NOT NULL,
    empID                INT NOT NULL
);
GO

CREATE TABLE Profile (
    profID   INT IDENTITY(1,1) PRIMARY KEY,          -- 1 = Administrator (kept by Zap)
    profName NVARCHAR(50) NULL
);
GO

CREATE TABLE Modules (
    modID       INT PRIMARY KEY,                     -- fixed module ids 1..63
    modName     NVARCHAR(100) NULL,
    modIsActive BIT NOT NULL DEFAULT 1
);
GO

CREATE TABLE ProfileRights (
    prID        INT IDENTITY(1,1) PRIMARY KEY,
    profID      INT NOT NULL,
    modID       INT NOT NULL,
    prCanView   BIT NOT NULL DEFAULT 0,
    prCanAdd    BIT NOT NULL DEFAULT 0,
    prCanEdit   BIT NOT NULL DEFAULT 0,
    prCanDelete BIT NOT NULL DEFAULT 0,
    prCanPrint  BIT NOT NULL DEFAULT 0,
    prCanCancel BIT NOT NULL DEFAULT 0,
    prCanExport BIT NOT NULL DEFAULT 0
);
GO

-- ---------------------------------------------------------------------------------------------
-- Lookup, settings and version tables
-- ---------------------------------------------------------------------------------------------

CREATE TABLE usrParent (
    usrpID   INT PRIMARY KEY,                        -- fixed lookup categories
    usrpName NVARCHAR(50) NULL
);
GO

CREATE TABLE usrChild (
    usrcID       INT IDENTITY(1,1) PRIMARY KEY,
    usrpID       INT NOT NULL,                       -- usrParent.usrpID
    usrcName     NVARCHAR(100) NULL,
    usrcIsActive BIT NOT NULL DEFAULT 1
);
GO

CREATE TABLE sysChild (
    syscID   INT PRIMARY KEY,                        -- fixed system values
    syspID   INT NOT NULL,                           -- 1 enquiry status, 2 remind before
    syscName NVARCHAR(50) NULL
);
GO

CREATE TABLE SystemSettingsChild (
    sscID     INT IDENTITY(1,1) PRIMARY KEY,
    sspID     INT NOT NULL,                          -- one row per settings group
    sscYesNo1 BIT NOT NULL DEFAULT 0,
    sscYesNo2 BIT NOT NULL DEFAULT 0,
    sscYesNo3 BIT NOT NULL DEFAULT 0,
    sscText1  NVARCHAR(255) NULL,
    sscText2  NVARCHAR(255) NULL,
    sscText3  NVARCHAR(255) NULL,
    sscText4  NVARCHAR(255) NULL
);
GO

CREATE TABLE DataVersion (
    davID     INT PRIMARY KEY,                       -- current version = MAX(davID)
    davDate   DATETIME NULL,
    davDetail NVARCHAR(255) NULL
);
GO

-- ---------------------------------------------------------------------------------------------
-- Tables the program only empties (Zap deletes from each in turn and stops at the first one
-- that is missing). No column of them is used by the program; each has its key only.
-- ---------------------------------------------------------------------------------------------

CREATE TABLE ColdCall (
    ccID INT IDENTITY(1,1) PRIMARY KEY
);
GO

CREATE TABLE ColdCallFollowup (
    ccfID INT IDENTITY(1,1) PRIMARY KEY
);
GO

CREATE TABLE CustomerContacts (
    ccoID INT IDENTITY(1,1) PRIMARY KEY
);
GO

CREATE TABLE CustomerImpDates (
    cidID INT IDENTITY(1,1) PRIMARY KEY
);
GO

CREATE TABLE EnquiryTentativeClosureHistory (
    etchID INT IDENTITY(1,1) PRIMARY KEY
);
GO

CREATE TABLE ProductAttachment (
    paID INT IDENTITY(1,1) PRIMARY KEY
);
GO

CREATE TABLE ProductLink (
    plID INT IDENTITY(1,1) PRIMARY KEY
);
GO

CREATE TABLE ProductOffer (
    poID INT IDENTITY(1,1) PRIMARY KEY
);
GO

CREATE TABLE PromotionProduct (
    ppID INT IDENTITY(1,1) PRIMARY KEY
);
GO

-- =============================================================================================
-- Seed rows
-- =============================================================================================

-- Lookup categories (usrChild.usrpID). Fixed ids the code uses: 1 customer type, 2 source,
-- 3 priority, 4 follow-up type, 5/6/7 booked/lost/cancel reason, 8 region, 14 enquiry type.
-- 9, 10, 11 hold the categories whose id the code names only by enum (document type of
-- attachments, payment mode, leaving reason).
INSERT INTO usrParent (usrpID, usrpName) VALUES (1, 'Customer Type');
INSERT INTO usrParent (usrpID, usrpName) VALUES (2, 'Source');
INSERT INTO usrParent (usrpID, usrpName) VALUES (3, 'Priority');
INSERT INTO usrParent (usrpID, usrpName) VALUES (4, 'Followup Type');
INSERT INTO usrParent (usrpID, usrpName) VALUES (5, 'Booked Reason');
INSERT INTO usrParent (usrpID, usrpName) VALUES (6, 'Lost Reason');
INSERT INTO usrParent (usrpID, usrpName) VALUES (7, 'Cancel Reason');
INSERT INTO usrParent (usrpID, usrpName) VALUES (8, 'Region');
INSERT INTO usrParent (usrpID, usrpName) VALUES (9, 'Document Type');
INSERT INTO usrParent (usrpID, usrpName) VALUES (10, 'Payment Mode');
INSERT INTO usrParent (usrpID, usrpName) VALUES (11, 'Leaving Reason');
INSERT INTO usrParent (usrpID, usrpName) VALUES (14, 'Enquiry Type');
GO

-- usrChild starts empty: with no follow-up type (usrpID 4) the program opens the first-run
-- setup wizard, which fills follow-up types, regions, reasons, products, employees and a team.

-- System lookups. Enquiry.enqStatus_syscID: 0 = open (no row), 1 booked, 2 lost, 3 cancelled.
-- Enquiry.enqRemindBefore_syscID takes the codes 4..15 of the follow-up screen's list.
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (1, 1, 'Booked');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (2, 1, 'Lost');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (3, 1, 'Cancelled');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (4, 2, '5 Min.');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (5, 2, '10 Min.');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (6, 2, '30 Min.');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (7, 2, '1 Hour');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (8, 2, 'On Time');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (9, 2, '2 hours');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (10, 2, '4 hours');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (11, 2, '1 day');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (12, 2, '2 days');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (13, 2, '7 days');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (14, 2, '15 days');
INSERT INTO sysChild (syscID, syspID, syscName) VALUES (15, 2, '30 days');
GO

-- Profiles: 1 Administrator (all rights below). 13 and 14 are the profiles the setup wizard
-- gives to the employees and the team manager it creates; they start with no rights rows
-- (Profile Rights adds the rows when the profile is first saved).
SET IDENTITY_INSERT Profile ON;
INSERT INTO Profile (profID, profName) VALUES (1, 'Administrator');
INSERT INTO Profile (profID, profName) VALUES (13, 'Employee');
INSERT INTO Profile (profID, profName) VALUES (14, 'Team Manager');
SET IDENTITY_INSERT Profile OFF;
GO

-- Employee 1: the built-in administrator. Login admin, password admin (stored as plain text,
-- as frmEmployee, frmChangePassword and frmWizard write it).
SET IDENTITY_INSERT Employee ON;
INSERT INTO Employee (empID, empName, empAddress, empTelNo, empMobileNo, empEmail, empReason_usrcID, empRemarks, empLoginID, empPassword, profID, empIsActive, usrSessionID) VALUES (1, 'Admin', '', '', '', '', 0, '', 'admin', 'admin', 1, 1, '');
SET IDENTITY_INSERT Employee OFF;
GO

-- Modules (ProfileRights.modID). Ids 23 and 37 are not used by any screen and stay inactive.
INSERT INTO Modules (modID, modName, modIsActive) VALUES (1, 'Org - Parameter', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (2, 'Org - Employee', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (3, 'Org - Team', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (4, 'Org - Product', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (5, 'Org - Customer', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (6, 'Org - Tax', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (7, 'Org - Enquiry / Lead', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (8, 'Self Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (9, 'Org - Assign Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (10, 'Org - Followup', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (11, 'Org - Closure', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (12, 'Org - Re Assign Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (13, 'Org - Re Open Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (14, 'Promotion Campaign', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (15, 'Quotation', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (16, 'Cold Call', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (17, 'My Team Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (18, 'Upload - Product', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (19, 'Upload - Customer', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (20, 'Upload - Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (21, 'Backup', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (22, 'Restore', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (23, '(unused module 23)', 0);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (24, 'Profile Rights', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (25, 'Org - Report', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (26, 'My - Report', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (27, 'My - Enquiry / Lead', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (28, 'Adhoc Team', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (29, 'Change Password', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (30, 'Registered To', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (31, 'Attachment Backup', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (32, 'Attachment Restore', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (33, 'Upload - Parameter', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (34, 'Org - Enquiry History', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (35, 'Org - SMS', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (36, 'Org - Email', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (37, '(unused module 37)', 0);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (38, 'My - Followup', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (39, 'My - Closure', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (40, 'My - MIS', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (41, 'My - Enquiry History', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (42, 'My - Dashboard', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (43, 'My - Utility SMS', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (44, 'My - Utility Email', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (45, 'My - Profile', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (46, 'Team Manager - Closure', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (47, 'Team Manager - Assign Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (48, 'Team Manager - Re Assign Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (49, 'Team Manager - Re Open Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (50, 'Team Manager - Team Report', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (51, 'Team Manager - Team MIS', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (52, 'Team Manager - Enquiry History', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (53, 'Adhoc - Enquiry History', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (54, 'Org - MIS', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (55, 'Control Panel', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (56, 'Create Database', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (57, 'Upgrade Database', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (58, 'My - Upload Enquiry', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (59, 'My - Monthly Report', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (60, 'Team Manager - Monthly Report', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (61, 'Org - Monthly Report', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (62, 'Team Manager - Rep Dashboard', 1);
INSERT INTO Modules (modID, modName, modIsActive) VALUES (63, 'Force Logout', 1);
GO

-- Profile 1 (Administrator): every right on every module.
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 1, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 2, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 3, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 4, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 5, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 6, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 7, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 8, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 9, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 10, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 11, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 12, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 13, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 14, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 15, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 16, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 17, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 18, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 19, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 20, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 21, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 22, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 23, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 24, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 25, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 26, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 27, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 28, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 29, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 30, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 31, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 32, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 33, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 34, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 35, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 36, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 37, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 38, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 39, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 40, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 41, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 42, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 43, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 44, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 45, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 46, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 47, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 48, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 49, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 50, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 51, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 52, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 53, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 54, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 55, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 56, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 57, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 58, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 59, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 60, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 61, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 62, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (1, 63, 1, 1, 1, 1, 1, 1, 1);
GO

-- Settings rows (SystemSettingsChild, one per sspID), all features off:
--   1 DMS        sscYesNo1 attachments, sscYesNo2 secure (FTP) attachments, sscYesNo3 links
--                (frmSettings reads and writes sspID 1)
--   2 Attachment sscYesNo1 enabled, sscText1 DMS folder (control panel Attachment toggle,
--                frmDMSControlPanel's DMS path)
--   3 FTP        sscYesNo1 enabled, sscText1 URL, sscText2 user, sscText3 encrypted password
--                (control panel secure-attachment toggle; frmFTPControlPanel reads sspID 3)
--   5 Backup     sscYesNo1 enabled, sscText1 backup folder (frmBackupControlPanel reads sspID 5)
--   6 SMS        sscYesNo1 enabled, sscText1 URL, sscText2 user, sscText3 password,
--                sscText4 sender name (frmSMSControlPanel reads sspID 6)
INSERT INTO SystemSettingsChild (sspID, sscYesNo1, sscYesNo2, sscYesNo3, sscText1, sscText2, sscText3, sscText4) VALUES (1, 0, 0, 0, '', '', '', '');
INSERT INTO SystemSettingsChild (sspID, sscYesNo1, sscYesNo2, sscYesNo3, sscText1, sscText2, sscText3, sscText4) VALUES (2, 0, 0, 0, '', '', '', '');
INSERT INTO SystemSettingsChild (sspID, sscYesNo1, sscYesNo2, sscYesNo3, sscText1, sscText2, sscText3, sscText4) VALUES (3, 0, 0, 0, '', '', '', '');
INSERT INTO SystemSettingsChild (sspID, sscYesNo1, sscYesNo2, sscYesNo3, sscText1, sscText2, sscText3, sscText4) VALUES (5, 0, 0, 0, '', '', '', '');
INSERT INTO SystemSettingsChild (sspID, sscYesNo1, sscYesNo2, sscYesNo3, sscText1, sscText2, sscText3, sscText4) VALUES (6, 0, 0, 0, '', '', '', '');
GO

-- Data versions 1-6: the program reads SELECT MAX(davID) FROM DataVersion and treats 6 as
-- current (the upgrade menus then report the data as up to date).
INSERT INTO DataVersion (davID, davDate, davDetail) VALUES (1, '2024-01-01', 'Data version 1');
INSERT INTO DataVersion (davID, davDate, davDetail) VALUES (2, '2024-01-01', 'Data version 2');
INSERT INTO DataVersion (davID, davDate, davDetail) VALUES (3, '2024-01-01', 'Data version 3');
INSERT INTO DataVersion (davID, davDate, davDetail) VALUES (4, '2024-01-01', 'Data version 4');
INSERT INTO DataVersion (davID, davDate, davDetail) VALUES (5, '2024-01-01', 'Data version 5');
INSERT INTO DataVersion (davID, davDate, davDetail) VALUES (6, '2024-01-01', 'Data version 6');
GO
