-- Schema of the transactions database (Databases\Transactions.sdf beside the program, used in place:
-- My.Settings.TransactionsConnectionString = Data Source=|DataDirectory|\Databases\Transactions.sdf).
-- SQLite stands in for SQL Server Compact: identity columns are INTEGER PRIMARY KEY AUTOINCREMENT,
-- text keys and filter columns compare case-insensitively (COLLATE NOCASE) as in SQL CE, decimals are NUMERIC.

CREATE TABLE [Transactions] (
    [TransAutoID] INTEGER PRIMARY KEY AUTOINCREMENT,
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
