-- Schema of the main storage database (template Databases\MainStorage.sdf, copied to <project>.bcd).
-- SQLite stands in for SQL Server Compact: identity columns are INTEGER PRIMARY KEY AUTOINCREMENT,
-- text keys and filter columns compare case-insensitively (COLLATE NOCASE) as in SQL CE, decimals are NUMERIC.
-- Column order = the TableAdapter mappings in MainStorageDataSetTableAdapters.

CREATE TABLE [Accounts] (
    [AccountID] nvarchar(16) COLLATE NOCASE NOT NULL PRIMARY KEY,
    [FSI] nvarchar(16) COLLATE NOCASE,
    [Description1] nvarchar(160) NOT NULL,
    [Description2] nvarchar(160),
    [AccountType] nchar(1) COLLATE NOCASE,
    [StatusCode] tinyint,
    [StatusDescription] nvarchar(255)
);

CREATE TABLE [CostCentres] (
    [CentreID] nvarchar(16) COLLATE NOCASE NOT NULL PRIMARY KEY,
    [ParentID] nvarchar(16) COLLATE NOCASE,
    [Description] nvarchar(160) NOT NULL,
    [Manager] nvarchar(100),
    [BusinessUnit] nvarchar(100),
    [StatusCode] tinyint,
    [StatusDescription] nvarchar(255)
);

CREATE TABLE [Scenarios] (
    [ScenarioID] nvarchar(16) COLLATE NOCASE NOT NULL PRIMARY KEY,
    [Description] nvarchar(160),
    [StatusCode] tinyint,
    [StatusDescription] nvarchar(255)
);

CREATE TABLE [BasicBooleanSettings] (
    [VariableName] nvarchar(100) COLLATE NOCASE NOT NULL PRIMARY KEY,
    [VariableValue] bit
);

CREATE TABLE [BasicIntegerSettings] (
    [VariableName] nvarchar(100) COLLATE NOCASE NOT NULL PRIMARY KEY,
    [VariableValue] int
);

CREATE TABLE [BasicNumericSettings] (
    [VariableName] nvarchar(100) COLLATE NOCASE NOT NULL PRIMARY KEY,
    [VariableValue] NUMERIC(18,6)
);

CREATE TABLE [BasicStringSettings] (
    [VariableName] nvarchar(100) COLLATE NOCASE NOT NULL PRIMARY KEY,
    [VariableValue] nvarchar(4000)
);

CREATE TABLE [HFI] (
    [AccountBalAutoID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [PeriodDec] NUMERIC(6,2),
    [AccountID] nvarchar(16) COLLATE NOCASE,
    [CentreID] nvarchar(16) COLLATE NOCASE,
    [ProjectID] nvarchar(16) COLLATE NOCASE,
    [CreditYN] bit,
    [Amount] NUMERIC(19,4)
);

CREATE TABLE [LiveScanModels] (
    [ModelAutoID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Folder] nvarchar(260),
    [Workbook] nvarchar(260),
    [Worksheet] nvarchar(100),
    [InUse] bit,
    [DateModified] datetime,
    [DateScanned] datetime,
    [PeriodsCount] smallint,
    [EntriesCount] smallint,
    [HeadersCount] tinyint,
    [Available] bit,
    [StatusCode] tinyint,
    [StatusDescription] nvarchar(255)
);

CREATE TABLE [RepTemplates] (
    [RepTemplateID] nvarchar(16) COLLATE NOCASE NOT NULL PRIMARY KEY,
    [Description] nvarchar(160),
    [RepStyle] nchar(1) COLLATE NOCASE,
    [StatusCode] tinyint,
    [StatusDescription] nvarchar(255)
);

CREATE TABLE [RepTemplateLines] (
    [LineAutoID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [RepTemplateID] nvarchar(16) COLLATE NOCASE NOT NULL,
    [FSI] nvarchar(16) COLLATE NOCASE,
    [UserLineID] nvarchar(24) COLLATE NOCASE,
    [Description1] nvarchar(160),
    [Description2] nvarchar(160),
    [Level] tinyint,
    [LineOrder] smallint,
    [ParentLineID] bigint,
    [LineType] nchar(1) COLLATE NOCASE,
    [Subtract] bit,
    [Reverse] bit,
    [Hidden] bit,
    [ThrLow1] NUMERIC(18,4),
    [ThrLow2] NUMERIC(18,4),
    [ThrHigh1] NUMERIC(18,4),
    [ThrHigh2] NUMERIC(18,4),
    [ThrIsAmount] bit,
    [LineColour] int,
    [LineStyle] smallint,
    [StatusCode] smallint,
    [LineFunction] smallint
);

CREATE TABLE [FinRepViews] (
    [RepViewAutoID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [RepViewID] nvarchar(16) COLLATE NOCASE NOT NULL,
    [RepViewName] nvarchar(50),
    [RepViewSysGroupID] nvarchar(16) COLLATE NOCASE,
    [RepViewUserGroupID] nvarchar(16) COLLATE NOCASE,
    [RepViewType] smallint,
    [RepTempID] nvarchar(16) COLLATE NOCASE,
    [LibraryYN1] bit,
    [SavedPlanID1] nvarchar(16) COLLATE NOCASE,
    [LibraryYN2] bit,
    [SavedPlanID2] nvarchar(16) COLLATE NOCASE,
    [ViewFromFinYr] smallint,
    [ViewToFinYr] smallint,
    [ScenStatus] tinyint,
    [ScenID] nvarchar(16) COLLATE NOCASE,
    [CCStatus] tinyint,
    [CCID] nvarchar(16) COLLATE NOCASE,
    [ProjStatus] tinyint,
    [ProjID] nvarchar(16) COLLATE NOCASE,
    [ColCumYN] bit,
    [ColSetup] tinyint,
    [LinesShowHiddenYN] bit,
    [Order] int,
    [RepViewOpen] bit,
    [RepViewSaved] bit,
    [IntegrityYN] bit,
    [ErrorTxt] nvarchar(255),
    UNIQUE ([RepViewID])
);

CREATE TABLE [ViewParams] (
    [ViewAutoID] bigint NOT NULL,
    [ParamName] nvarchar(50) COLLATE NOCASE NOT NULL,
    [ParamValue] nvarchar(4000),
    PRIMARY KEY ([ViewAutoID], [ParamName])
);
