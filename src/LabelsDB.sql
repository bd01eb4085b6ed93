-- LabelsDB: the tables the typed DataSets, table adapters and inline SQL of the program use.
CREATE TABLE dbo.Profiles (
    ProfileID          int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ProfileName        varchar(255) NOT NULL UNIQUE,
    ProfileDescription varchar(255) NULL,
    TagType            varchar(255) NOT NULL,
    LabelLength        int NOT NULL,
    LabelSpeed         int NOT NULL,
    LabelStop          int NOT NULL,
    ScanRetries        int NOT NULL,
    ScanTimeOut        int NOT NULL,
    ReadPower          int NOT NULL DEFAULT 0,
    ReadOnlyProfile    bit NOT NULL DEFAULT 0,
    ProfileOptions     varchar(255) NULL,
    ConstantBytes      int NOT NULL DEFAULT 0,
    DataLength         int NOT NULL DEFAULT 0,
    LockBlocks         varchar(255) NULL,
    BlockData          varchar(255) NOT NULL
)
GO
CREATE TABLE dbo.LogTable (
    recID       int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ProfileName varchar(50) NOT NULL,
    RunType     varchar(50) NOT NULL,
    RunName     varchar(50) NOT NULL,
    Passed      int NOT NULL,
    Failed      int NOT NULL,
    LogStamp    datetime NOT NULL,
    RunTime     varchar(50) NULL
)
GO
CREATE TABLE dbo.Tags (
    recID            int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ProfileName      varchar(255) NOT NULL,
    OrderNum         varchar(50) NOT NULL,
    RollNum          varchar(50) NOT NULL,
    TagID            varchar(50) NOT NULL,
    SourceRollNum    varchar(50) NULL,
    SerialData       varchar(255) NULL,
    InitializedStamp datetime NULL,
    VerifiedStamp    datetime NULL
)
GO
CREATE INDEX IX_Tags_Order ON dbo.Tags (ProfileName, OrderNum, RollNum)
GO
CREATE INDEX IX_Tags_Tag ON dbo.Tags (ProfileName, TagID)
GO
CREATE TABLE dbo.iProof (
    ProfileName      varchar(255) NOT NULL,
    ID               int NOT NULL,
    iProofID         varchar(50) NULL,
    iProofBC         varchar(255) NULL,
    iProofIDOffset   int NOT NULL DEFAULT 0,
    iProofCodeLength int NOT NULL DEFAULT 0,
    iProofNFC        varchar(1024) NULL,
    TagID            varchar(50) NULL,
    Timestamp        datetime NULL,
    CONSTRAINT PK_iProof PRIMARY KEY (ProfileName, ID)
)
GO
