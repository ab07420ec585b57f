-- Warehouse receipts and issues (رسید / حواله انبار).
-- AccWarehouse.InOROut is the form type (AccTypes.WarehouseType); receipts (stock in) are the
-- types 0, 2, 4, 6, 7, 9, 13, 120 (AccTypes.WareTypeInputs), the rest are issues (stock out);
-- type + 1000 is the unofficial series of the same kind. AccWarehouse.WarehouseID is the
-- warehouse NUMBER; AccWarehouseDetails.WarehouseID is the header's ID.

CREATE TABLE dbo.AccWarehouse (
    ID                     bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    InOROut                int           NOT NULL DEFAULT (0),
    Number                 int           NOT NULL DEFAULT (0),
    UserNumber             int           NULL DEFAULT (0),
    [Date]                 datetime      NOT NULL DEFAULT (GETDATE()),
    WarehouseID            bigint           NOT NULL DEFAULT (1),
    WarehouseIDTo          bigint           NULL DEFAULT (0),
    PersonTotalID          bigint           NOT NULL DEFAULT (0),
    PersonControlID        bigint           NOT NULL DEFAULT (0),
    PersonDetailID1        bigint           NOT NULL DEFAULT (0),
    PersonDetailID2        bigint           NOT NULL DEFAULT (0),
    Description            nvarchar(1000) NULL,
    FromForm               int           NULL DEFAULT (0),
    FormID                 bigint           NULL DEFAULT (0),
    Flags                  int           NOT NULL DEFAULT (0),
    Takhfif                decimal(18,2) NOT NULL DEFAULT (0),
    HamlAndOther           decimal(18,2) NOT NULL DEFAULT (0),
    TakhfifDocHeaderID     bigint           NULL DEFAULT (0),
    TakhfifDocItemID       bigint           NOT NULL DEFAULT (0),
    HamlDocHeaderID        bigint           NULL DEFAULT (0),
    HamlDocItemID          bigint           NOT NULL DEFAULT (0),
    DocItemID              bigint        NULL DEFAULT (0),
    HamlDocDebitTotalID    bigint           NULL DEFAULT (0),
    HamlDocDebitControlID  bigint           NOT NULL DEFAULT (0),
    HamlDocDebitDetailID1  bigint           NOT NULL DEFAULT (0),
    HamlDocDebitDetailID2  bigint           NOT NULL DEFAULT (0),
    HamlDocCreditTotalID   bigint           NULL DEFAULT (0),
    HamlDocCreditControlID bigint           NOT NULL DEFAULT (0),
    HamlDocCreditDetailID1 bigint           NOT NULL DEFAULT (0),
    HamlDocCreditDetailID2 bigint           NOT NULL DEFAULT (0),
    CostCenter             int           NOT NULL DEFAULT (0),
    Project                int           NOT NULL DEFAULT (0),
    UpdateDate             datetime      NULL DEFAULT (GETDATE()),
    Updater                bigint           NULL DEFAULT (0)
)
GO

-- Lines of a receipt or issue. Request is the quantity in the item's unit, Value2 in its second
-- unit; NetPrice the unit price, TotalPrice the line value. VRequest / VDate / VUpdater record
-- the verification (تایید) of the quantity. The SF* columns are the sales permit details of an
-- issue that sales orders are filled from.
CREATE TABLE dbo.AccWarehouseDetails (
    ID              bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    WarehouseID     bigint           NOT NULL DEFAULT (0),
    OrderTotalID    bigint           NOT NULL DEFAULT (0),
    OrderControlID  bigint           NOT NULL DEFAULT (0),
    OrderDetailID1  bigint           NOT NULL DEFAULT (0),
    OrderDetailID2  bigint           NOT NULL DEFAULT (0),
    OtherTotalID    bigint           NULL DEFAULT (0),
    OtherControlID  bigint           NULL DEFAULT (0),
    OtherDetailID1  bigint           NULL DEFAULT (0),
    OtherDetailID2  bigint           NULL DEFAULT (0),
    Request         decimal(18,3) NOT NULL DEFAULT (0),
    RequestUnit     bigint           NOT NULL DEFAULT (0),
    RequestText     nvarchar(100) NULL,
    NetPrice        decimal(18,2) NOT NULL DEFAULT (0),
    TotalPrice      decimal(18,2) NOT NULL DEFAULT (0),
    Value2          decimal(18,3) NULL DEFAULT (0),
    Unit2           int           NULL DEFAULT (0),
    Haml            decimal(18,2) NULL DEFAULT (0),
    Takhfif         decimal(18,2) NOT NULL DEFAULT (0),
    VRequest        decimal(18,3) NULL,
    VDate           datetime      NULL,
    VUpdater        bigint           NULL,
    Description     nvarchar(1000) NULL,
    [Time]          int           NOT NULL DEFAULT (0),
    [Date]          datetime      NULL,
    PrdDate         datetime      NULL,
    ExpDate         datetime      NULL,
    SerialFrom      nvarchar(50)  NULL,
    SerialTo        nvarchar(50)  NULL,
    SFKeshti        nvarchar(100) NULL,
    SFMojavez       nvarchar(50)  NULL,
    SFTonaj         decimal(18,3) NULL DEFAULT (0),
    SFBarbari       nvarchar(100) NULL,
    SFMabda         nvarchar(100) NULL,
    SFCommision     decimal(18,2) NULL DEFAULT (0),
    SFAnbarStart    datetime      NULL,
    SFAnbarEnd1     datetime      NULL,
    SFAnbarEnd2     datetime      NULL,
    SFAfzayesh1     decimal(18,2) NULL DEFAULT (0),
    SFAfzayesh2     decimal(18,2) NULL DEFAULT (0),
    SFAfzayeshType  smallint      NULL DEFAULT (0),
    SFSarak         nvarchar(100) NULL,
    Source          nvarchar(200) NULL,
    Destination     nvarchar(200) NULL,
    DestCode        nvarchar(50)  NULL,
    City            nvarchar(100) NULL,
    Address         nvarchar(500) NULL,
    PostalCode      nvarchar(20)  NULL,
    Tel             nvarchar(50)  NULL,
    TruckName       nvarchar(200) NULL,
    TruckNo         nvarchar(50)  NULL,
    Keshti          nvarchar(100) NULL,
    Parvaneh        nvarchar(50)  NULL,
    Shomareh        nvarchar(50)  NULL,
    Anbar           nvarchar(100) NULL,
    Barbari         nvarchar(100) NULL,
    BankName        nvarchar(100) NULL,
    BankBranch      nvarchar(100) NULL,
    FactorID        bigint           NULL DEFAULT (0),
    ShowOrder       int           NULL DEFAULT (0),
    DocHeaderID     bigint           NULL DEFAULT (0),
    DocItemID       bigint           NOT NULL DEFAULT (0),
    CostCenter      int           NULL DEFAULT (0),
    Project         int           NULL DEFAULT (0),
    UpdateDate      datetime      NULL DEFAULT (GETDATE()),
    Updater         bigint           NULL DEFAULT (0)
)
GO

-- Deliveries against a receipt line by serial number range (Flags = 0: open).
CREATE TABLE dbo.AccWarehouseDelivery (
    ID             bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    WareDetailsID  bigint           NULL DEFAULT (0),
    VSerialFrom    nvarchar(50)  NULL,
    VSerialTo      nvarchar(50)  NULL,
    Request        decimal(18,3) NULL DEFAULT (0),
    DeliveryDate   datetime      NULL,
    Description    nvarchar(500) NULL,
    Flags          int           NULL DEFAULT (0),
    UpdateDate     datetime      NULL DEFAULT (GETDATE()),
    Updater        bigint           NULL DEFAULT (0)
)
GO

-- Stock-take counts per item and warehouse (three counts and the stock the program computed).
CREATE TABLE dbo.WareCount (
    ID           bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    WarehouseID  int           NULL DEFAULT (0),
    TotalID      bigint           NULL DEFAULT (0),
    ControlID    bigint           NULL DEFAULT (0),
    DetailID1    bigint           NULL DEFAULT (0),
    DetailID2    bigint           NULL DEFAULT (0),
    Unit         int           NULL DEFAULT (0),
    Count1       decimal(18,3) NULL,
    Count2       decimal(18,3) NULL,
    Count3       decimal(18,3) NULL,
    ExistCount   decimal(18,3) NULL DEFAULT (0),
    [Date]       datetime      NULL DEFAULT (GETDATE()),
    Description  nvarchar(500) NULL DEFAULT (''),
    UpdateDate   datetime      NULL DEFAULT (GETDATE()),
    Updater      bigint           NULL DEFAULT (0)
)
GO
