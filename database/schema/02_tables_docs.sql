-- Vouchers (اسناد حسابداری), their lines and attachments, users, notes, live-hen records.
-- AccDocHeader.Flags: 0 = note (یادداشت), 1 = ordinary, 2 = opening (افتتاحیه), 3 = closing (اختتامیه).
-- AccDocHeader.IsPermanent: 0 = made permanent (قطعی), 1 = not yet (Document.SetPermanentFlag writes 0,
-- ClearPermanentFlag 1, IsPermanent() reads 0 as permanent).
-- Dates are datetime (Gregorian); Persian text comes from dbo.FARSI_DATE2.

CREATE TABLE dbo.AccDocHeader (
    ID           bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Number       int           NOT NULL DEFAULT (0),
    UserNumber   int           NOT NULL DEFAULT (0),
    DocDate      datetime      NOT NULL DEFAULT (GETDATE()),
    DocValue     decimal(18,2) NOT NULL DEFAULT (0),
    Description  nvarchar(1000) NULL,
    Flags        int           NOT NULL DEFAULT (1),
    IsPermanent  bit           NOT NULL DEFAULT (1),
    UpdateDate   datetime      NOT NULL DEFAULT (GETDATE()),
    Updater      bigint           NOT NULL DEFAULT (0),
    DocDatePer   nvarchar(10)  NULL
)
GO

-- Voucher lines. The account is the four IDs (TotalID, ControlID, DetailID1, DetailID2; 0 = none).
-- RelationID groups the lines written together for one operation; RelationTable/RelationTableID
-- name the row that produced them (1, 2, 21 sales order trucks; 9 warehouse line; 12, 13 invoice
-- line; ...). FormData holds the cash / Paya transfer record ("Cash<type>;field;field;...").
CREATE TABLE dbo.AccDocItem (
    ID               bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    HeaderID         bigint           NOT NULL DEFAULT (0),
    TotalID          bigint           NOT NULL DEFAULT (0),
    ControlID        bigint           NOT NULL DEFAULT (0),
    DetailID1        bigint           NOT NULL DEFAULT (0),
    DetailID2        bigint           NOT NULL DEFAULT (0),
    Credit           decimal(18,2) NOT NULL DEFAULT (0),
    Debit            decimal(18,2) NOT NULL DEFAULT (0),
    Description      nvarchar(1000) NULL,
    ShowOrder        int           NOT NULL DEFAULT (0),
    RelationID       int           NOT NULL DEFAULT (0),
    UpdateDate       datetime      NOT NULL DEFAULT (GETDATE()),
    Updater          bigint           NOT NULL DEFAULT (0),
    RelationTable    int           NOT NULL DEFAULT (0),
    RelationTableID  bigint           NOT NULL DEFAULT (0),
    Confirmed        bigint        NOT NULL DEFAULT (0),
    Flags            int           NOT NULL DEFAULT (0),
    FormData         nvarchar(1000) NULL DEFAULT (''),
    CostCenter       int           NOT NULL DEFAULT (0),
    Project          int           NOT NULL DEFAULT (0)
)
GO

CREATE TABLE dbo.AccDocAttach (
    ID           bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    DocHeaderID  bigint            NULL DEFAULT (0),
    FileName     nvarchar(500)  NULL,
    Description  nvarchar(500)  NULL,
    Data         varbinary(max) NULL,
    UpdateDate   datetime       NULL DEFAULT (GETDATE()),
    Updater      bigint            NULL DEFAULT (0)
)
GO

-- What a voucher line pays for (a warehouse receipt, an invoice, ...).
CREATE TABLE dbo.AccPaiedFor (
    ID          bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    DocItemID   bigint           NULL DEFAULT (0),
    ForType     int           NULL DEFAULT (0),
    ForID       bigint           NULL DEFAULT (0),
    Value       decimal(18,2) NULL DEFAULT (0),
    UpdateDate  datetime      NULL DEFAULT (GETDATE()),
    Updater     bigint           NULL DEFAULT (0)
)
GO

-- Sales and purchase form 1: goods quantities written beside a voucher line.
CREATE TABLE dbo.AccSelAndBuyForm1 (
    ID          bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TotalID     bigint           NULL DEFAULT (0),
    ControlID   bigint           NULL DEFAULT (0),
    DetailID1   bigint           NULL DEFAULT (0),
    DetailID2   bigint           NULL DEFAULT (0),
    Value       decimal(18,3) NULL DEFAULT (0),
    Unit        int           NULL DEFAULT (0),
    Price       decimal(18,2) NULL DEFAULT (0),
    TimeType    smallint      NOT NULL DEFAULT (0),
    [Time]      int           NOT NULL DEFAULT (0),
    TruckNo     nvarchar(50)  NULL,
    Address     nvarchar(500) NULL,
    Description nvarchar(500) NULL,
    IsAdvanced  bit           NULL DEFAULT (0),
    DocItemID   bigint           NOT NULL DEFAULT (0),
    UpdateDate  datetime      NULL DEFAULT (GETDATE()),
    Updater     bigint           NULL DEFAULT (0),
    FactorNo    int           NOT NULL DEFAULT (0),
    WarehouseNo int           NULL DEFAULT (0),
    Value2      decimal(18,3) NULL DEFAULT (0),
    Unit2       int           NULL DEFAULT (0)
)
GO

-- Users. Password and HashSalt hold what the change-password dialog gives (the password's hash and its salt).
CREATE TABLE dbo.SecUser (
    ID          bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserName    nvarchar(50)  NOT NULL DEFAULT (''),
    Name        nvarchar(100) NOT NULL DEFAULT (''),
    Family      nvarchar(100) NULL,
    Title       nvarchar(100) NULL DEFAULT (''),
    Password    nvarchar(200) NULL,
    HashSalt    nvarchar(100) NULL,
    Access      nvarchar(max) NULL,
    Status      int           NULL DEFAULT (0),
    IsAdmin     bit           NULL DEFAULT (0),
    UpdateDate  datetime      NULL DEFAULT (GETDATE()),
    Updater     bigint           NULL DEFAULT (0)
)
GO

-- Calendar notes of the users (azCalendar, azCalendarNote).
CREATE TABLE dbo.UserNotes (
    ID          bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserID      bigint            NOT NULL DEFAULT (0),
    NoteDate    datetime       NOT NULL DEFAULT (GETDATE()),
    Subject     nvarchar(200)  NULL,
    Description nvarchar(max)  NULL,
    Status      int            NOT NULL DEFAULT (0),
    InsertDate  datetime       NOT NULL DEFAULT (GETDATE()),
    Inserter    bigint            NOT NULL DEFAULT (0)
)
GO

-- Live-hen records (مرغ زنده): an order with its buyer, seller and truck.
CREATE TABLE dbo.Chicken (
    ID                bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Number            int           NOT NULL DEFAULT (0),
    OrderDate         datetime      NOT NULL DEFAULT (GETDATE()),
    OrderTotalID      bigint           NOT NULL DEFAULT (0),
    OrderControlID    bigint           NOT NULL DEFAULT (0),
    OrderDetailID1    bigint           NOT NULL DEFAULT (0),
    OrderDetailID2    bigint           NOT NULL DEFAULT (0),
    SellerTotalID     bigint           NOT NULL DEFAULT (0),
    SellerControlID   bigint           NOT NULL DEFAULT (0),
    SellerDetailID1   bigint           NOT NULL DEFAULT (0),
    SellerDetailID2   bigint           NOT NULL DEFAULT (0),
    BuyerTotalID      bigint           NOT NULL DEFAULT (0),
    BuyerControlID    bigint           NOT NULL DEFAULT (0),
    BuyerDetailID1    bigint           NOT NULL DEFAULT (0),
    BuyerDetailID2    bigint           NOT NULL DEFAULT (0),
    TruckTotalID      bigint           NOT NULL DEFAULT (0),
    TruckControlID    bigint           NOT NULL DEFAULT (0),
    TruckDetailID1    bigint           NOT NULL DEFAULT (0),
    TruckDetailID2    bigint           NOT NULL DEFAULT (0),
    Request           decimal(18,3) NOT NULL DEFAULT (0),
    Box               int           NOT NULL DEFAULT (0),
    EachBox           decimal(18,3) NOT NULL DEFAULT (0),
    Zayeat            decimal(18,3) NULL DEFAULT (0),
    SellPrice         decimal(18,2) NOT NULL DEFAULT (0),
    BuyPrice          decimal(18,2) NOT NULL DEFAULT (0),
    SellType          smallint      NOT NULL DEFAULT (0),
    BuyType           smallint      NOT NULL DEFAULT (0),
    SellDays          int           NOT NULL DEFAULT (0),
    BuyDays           int           NOT NULL DEFAULT (0),
    SellPayTime       datetime      NULL,
    BuyPayTime        datetime      NULL,
    TruckNo           nvarchar(50)  NULL,
    TruckDate         datetime      NULL,
    Morghdari         nvarchar(200) NULL,
    MelliCode         nvarchar(20)  NULL,
    Address           nvarchar(500) NULL,
    Destination       nvarchar(200) NULL,
    Source            nvarchar(200) NULL,
    TruckRunner       nvarchar(200) NULL,
    City              nvarchar(100) NULL,
    Description       nvarchar(1000) NULL,
    ControlA          bit           NOT NULL DEFAULT (0),
    ControlB          bit           NOT NULL DEFAULT (0),
    ControlC          bit           NOT NULL DEFAULT (0),
    ControlD          bit           NOT NULL DEFAULT (0),
    Flags             int           NULL DEFAULT (0),
    PrintCount        int           NOT NULL DEFAULT (0),
    ReportDate        datetime      NULL,
    SendDate          datetime      NULL,
    CancelDate        datetime      NULL,
    DocHeaderID       bigint           NOT NULL DEFAULT (0),
    DocItemID         bigint           NOT NULL DEFAULT (0),
    DocItemRelationID int           NOT NULL DEFAULT (0),
    InsertDate        datetime      NOT NULL DEFAULT (GETDATE()),
    Inserter          bigint           NOT NULL DEFAULT (0),
    UpdateDate        datetime      NOT NULL DEFAULT (GETDATE()),
    Updater           bigint           NOT NULL DEFAULT (0)
)
GO

-- Helper table of CreateBreifByDateNumbers: each voucher's number and date mapped to the
-- first number and date of its run of @DAYS days (brief-by-date ledgers).
CREATE TABLE dbo.TempBreifByDate (
    HeaderID    bigint      NOT NULL PRIMARY KEY,
    TempNumber  int      NOT NULL DEFAULT (0),
    TempDate    datetime NULL
)
GO
