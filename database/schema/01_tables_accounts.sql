-- The program's own database: chart of accounts, account information and small lists.
-- Loaded in file-name order; batches separated by GO.
-- Account levels: AccTotal (کل), AccControl (معین), AccDetail (تفصیلی 1 and 2).
-- Every table keeps a zero row (ID = 0) that the program's code joins to and reads
-- ("WHERE ID=0 OR ..."); AccAddZeroRows (procedure) writes them again when missing.

CREATE TABLE dbo.AccTotal (
    ID            bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Code          nvarchar(20)  NOT NULL DEFAULT (''),
    Title         nvarchar(200) NOT NULL DEFAULT (''),
    [Type]        smallint      NOT NULL DEFAULT (0),
    CreditType    smallint      NOT NULL DEFAULT (0),
    Description   nvarchar(500) NULL,
    CommitteRef   bigint           NOT NULL DEFAULT (0),
    Credit        decimal(18,2) NOT NULL DEFAULT (0),
    Debit         decimal(18,2) NOT NULL DEFAULT (0),
    UpdateDate    datetime      NOT NULL DEFAULT (GETDATE()),
    Updater       bigint           NOT NULL DEFAULT (0),
    AttachPath    nvarchar(500) NULL,
    TitleNoSpace  nvarchar(200) NULL
)
GO

CREATE TABLE dbo.AccControl (
    ID            bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Code          nvarchar(20)  NOT NULL DEFAULT (''),
    Title         nvarchar(200) NOT NULL DEFAULT (''),
    [Type]        smallint      NOT NULL DEFAULT (0),
    CreditType    smallint      NOT NULL DEFAULT (0),
    Description   nvarchar(500) NULL,
    Credit        decimal(18,2) NOT NULL DEFAULT (0),
    Debit         decimal(18,2) NOT NULL DEFAULT (0),
    UpdateDate    datetime      NOT NULL DEFAULT (GETDATE()),
    Updater       bigint           NOT NULL DEFAULT (0),
    Active        bit           NOT NULL DEFAULT (1),
    AttachPath    nvarchar(500) NULL,
    TitleNoSpace  nvarchar(200) NULL
)
GO

CREATE TABLE dbo.AccDetail (
    ID            bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Code          nvarchar(20)  NOT NULL DEFAULT (''),
    Title         nvarchar(200) NOT NULL DEFAULT (''),
    [Type]        smallint      NOT NULL DEFAULT (0),
    CreditType    smallint      NOT NULL DEFAULT (0),
    Description   nvarchar(500) NULL,
    Credit        decimal(18,2) NOT NULL DEFAULT (0),
    Debit         decimal(18,2) NOT NULL DEFAULT (0),
    UpdateDate    datetime      NOT NULL DEFAULT (GETDATE()),
    Updater       bigint           NOT NULL DEFAULT (0),
    Active        bit           NOT NULL DEFAULT (1),
    AttachPath    nvarchar(500) NULL,
    TitleNoSpace  nvarchar(200) NULL
)
GO

-- Links between the levels: which controls stand under a total, which details under a
-- control, and which second-level details under a first-level detail.
CREATE TABLE dbo.AccTotalControl (
    ID         bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TotalID    bigint NOT NULL DEFAULT (0),
    ControlID  bigint NOT NULL DEFAULT (0),
    DetailID1  bigint NOT NULL DEFAULT (0),
    DetailID2  bigint NOT NULL DEFAULT (0)
)
GO

CREATE TABLE dbo.AccControlDetail (
    ID             bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ControlID  bigint NOT NULL DEFAULT (0),
    DetailID   bigint NOT NULL DEFAULT (0)
)
GO

CREATE TABLE dbo.AccDetailDetail (
    ID         bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    DetailID1  bigint NOT NULL DEFAULT (0),
    DetailID2  bigint NOT NULL DEFAULT (0)
)
GO

-- Committees (account groups that a total account refers to through CommitteRef).
CREATE TABLE dbo.AccCommittee (
    ID          bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Code        nvarchar(20)  NULL DEFAULT (''),
    Title       nvarchar(200) NOT NULL DEFAULT (''),
    [Type]      smallint      NULL DEFAULT (0),
    Description nvarchar(500) NULL,
    UpdateDate  datetime      NULL DEFAULT (GETDATE()),
    Updater     bigint           NULL DEFAULT (0)
)
GO

-- Extra information of a person account (Type = account level, AccID = that level's ID).
CREATE TABLE dbo.AccPersonInfo (
    ID            bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Type]        smallint      NULL DEFAULT (0),
    AccID         bigint           NOT NULL DEFAULT (0),
    Name          nvarchar(100) NULL,
    Family        nvarchar(100) NULL,
    FatherName    nvarchar(100) NULL,
    MelliCode     nvarchar(20)  NULL,
    FinancialCode nvarchar(20)  NULL,
    PostalCode    nvarchar(20)  NULL,
    Tel1          nvarchar(50)  NULL,
    Tel2          nvarchar(50)  NULL,
    Mobile        nvarchar(50)  NULL,
    Fax           nvarchar(50)  NULL,
    Email         nvarchar(100) NULL,
    City          nvarchar(100) NULL,
    Address       nvarchar(500) NULL,
    Description   nvarchar(1000) NULL,
    CreditLimit   decimal(18,2) NULL DEFAULT (0),
    UpdateDate    datetime      NULL DEFAULT (GETDATE()),
    Updater       bigint           NULL DEFAULT (0)
)
GO

-- Goods information of an account (Type 255 / -1 = by its four IDs, else by level and AccID).
CREATE TABLE dbo.AccWarehouseInfo (
    ID                 bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Type]             smallint      NOT NULL DEFAULT (-1),
    AccID              bigint           NOT NULL DEFAULT (0),
    Price              decimal(18,2) NULL DEFAULT (0),
    Unit               bigint           NULL DEFAULT (0),
    Description        nvarchar(500) NULL,
    MinimumIn          decimal(18,3) NULL DEFAULT (0),
    UpdateDate         datetime      NOT NULL DEFAULT (GETDATE()),
    Updater            bigint           NOT NULL DEFAULT (0),
    OrderPoint         decimal(18,3) NULL DEFAULT (0),
    TotalID            bigint           NOT NULL DEFAULT (0),
    ControlID          bigint           NOT NULL DEFAULT (0),
    DetailID1          bigint           NOT NULL DEFAULT (0),
    DetailID2          bigint           NOT NULL DEFAULT (0),
    Avarez             decimal(18,2) NULL DEFAULT (0),
    BarCode            nvarchar(50)  NULL,
    IranCode           nvarchar(50)  NULL,
    StandardCode       nvarchar(50)  NULL,
    PriceSell          decimal(18,2) NULL DEFAULT (0),
    WareAddress        nvarchar(200) NULL,
    Oft                decimal(18,3) NOT NULL DEFAULT (0),
    RotubatPayeh       decimal(18,3) NOT NULL DEFAULT (0),
    RotubatFasli       decimal(18,3) NOT NULL DEFAULT (0),
    MohasebehStandard  int NOT NULL DEFAULT (0),
    IsService          bit           NULL DEFAULT (0),
    Inactive           bit           NOT NULL DEFAULT (0),
    Name               nvarchar(200) NULL,
    ZowjInUnit         decimal(18,3) NOT NULL DEFAULT (0),
    ZowjKol            decimal(18,3) NOT NULL DEFAULT (0),
    Weigh              decimal(18,3) NOT NULL DEFAULT (0),
    Pakaging           decimal(18,3) NULL,
    Code               nvarchar(50)  NULL,
    UnitSecondary      bigint           NULL DEFAULT (0),
    Unit2Rate          decimal(18,6) NULL DEFAULT (0),
    Maliat             decimal(18,3) NOT NULL DEFAULT (0),
    Weight             decimal(18,3) NULL DEFAULT (0),
    Lenght             decimal(18,3) NOT NULL DEFAULT (0),
    Width              decimal(18,3) NOT NULL DEFAULT (0),
    Heigh              decimal(18,3) NOT NULL DEFAULT (0),
    PriceBuy2          decimal(18,2) NULL DEFAULT (0),
    PriceSell2         decimal(18,2) NULL DEFAULT (0),
    Flags              int           NULL DEFAULT (0)
)
GO

-- Goods tree: a main item (in MainUnit) made of parts (Value of each part, in Unit), per warehouse;
-- the columns and their order as dsTempReport's AccWareProductTreeTableAdapter has them.
CREATE TABLE dbo.AccWareProductTree (
    ID             bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    WarehouseNo    int NOT NULL DEFAULT (0),
    MainTotalID    bigint NOT NULL DEFAULT (0),
    MainControlID  bigint NOT NULL DEFAULT (0),
    MainDetailID1  bigint NOT NULL DEFAULT (0),
    MainDetailID2  bigint NOT NULL DEFAULT (0),
    [Type]         int NOT NULL DEFAULT (0),
    MainUnit       bigint NOT NULL DEFAULT (0),
    Value          decimal(18,3) NOT NULL DEFAULT (0),
    Unit           bigint NOT NULL DEFAULT (0),
    TotalID        bigint NOT NULL DEFAULT (0),
    ControlID      bigint NOT NULL DEFAULT (0),
    DetailID1      bigint NOT NULL DEFAULT (0),
    DetailID2      bigint NOT NULL DEFAULT (0),
    UpdateDate     datetime NOT NULL DEFAULT (GETDATE()),
    Updater        bigint NOT NULL DEFAULT (0)
)
GO

-- Small lists: units (Type 1), special balance formulas (10), print layouts
-- (50 receipt, 60 drawer slip, 70 goods list, 80 sales list, 90 cash list, ...).
CREATE TABLE dbo.SmallLists (
    ID          bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Type]      int            NOT NULL DEFAULT (0),
    Title       nvarchar(200)  NOT NULL DEFAULT (''),
    Value       int            NULL DEFAULT (0),
    OrderBy     int            NOT NULL DEFAULT (0),
    Description nvarchar(max)  NULL
)
GO

-- National cards of persons (buyer's national id lookups).
CREATE TABLE dbo.MelliCards (
    ID          bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    MelliCode   nvarchar(20)  NULL DEFAULT (''),
    Name        nvarchar(100) NULL,
    Family      nvarchar(100) NULL,
    NameNoSpace nvarchar(200) NULL,
    FatherName  nvarchar(100) NULL,
    BirthDate   nvarchar(20)  NULL,
    Address     nvarchar(500) NULL,
    PostalCode  nvarchar(20)  NULL,
    Tel         nvarchar(50)  NULL,
    City        nvarchar(100) NULL,
    Description nvarchar(500) NULL,
    UpdateDate  datetime      NULL DEFAULT (GETDATE()),
    Updater     bigint           NULL DEFAULT (0)
)
GO
