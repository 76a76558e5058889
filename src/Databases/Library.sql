-- Schema of the library database (template Databases\Library.sdf, copied to <project>.bcl).
-- SQLite stands in for SQL Server Compact: identity columns are INTEGER PRIMARY KEY AUTOINCREMENT,
-- text keys and filter columns compare case-insensitively (COLLATE NOCASE) as in SQL CE, decimals are NUMERIC.

CREATE TABLE [LibraryPlans] (
    [PlanID] nvarchar(16) COLLATE NOCASE NOT NULL PRIMARY KEY,
    [PlanName] nvarchar(100),
    [TimeSaved] datetime,
    [FinYrStart] smallint,
    [FinYrEnd] smallint,
    [PlanStartPerDec] NUMERIC(6,2),
    [PeriodType] nchar(1) COLLATE NOCASE,
    [PeriodEnd] tinyint,
    [Multiplier] int,
    [Currency] nvarchar(10),
    [UseCentresYN] bit,
    [UseScenariosYN] bit,
    [UseProjectsYN] bit,
    [EntityID] nvarchar(16) COLLATE NOCASE
);

CREATE TABLE [LibraryTransactions] (
    [LibTransAutoID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [PlanID] nvarchar(16) COLLATE NOCASE NOT NULL,
    [PeriodDec] NUMERIC(6,2),
    [Descr1] nvarchar(255),
    [AccountID] nvarchar(50) COLLATE NOCASE,
    [CentreID] nvarchar(50) COLLATE NOCASE,
    [ScenarioID] nvarchar(50) COLLATE NOCASE,
    [ModuleID] tinyint,
    [ModelID] bigint,
    [HistoricalYN] bit,
    [CreditYN] bit,
    [Amount] NUMERIC(19,4)
);
