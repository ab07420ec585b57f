-- Point of sale (فروشگاهی): sales, their lines and the cash drawer movements.
-- A sale is still open while CashIDPay, CashIDPos and CashIDCredit are all null or <= 0; the
-- cash-up (POSCash) links it to the drawer movement that settled it.

CREATE TABLE dbo.POSMain (
    ID               bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    POSNo            int           NOT NULL DEFAULT (0),
    Number           int           NOT NULL DEFAULT (0),
    [Date]           datetime      NOT NULL DEFAULT (GETDATE()),
    PersonTotalID    bigint           NOT NULL DEFAULT (0),
    PersonControlID  bigint           NOT NULL DEFAULT (0),
    PersonDetailID1  bigint           NOT NULL DEFAULT (0),
    PersonDetailID2  bigint           NOT NULL DEFAULT (0),
    Description      nvarchar(500) NULL,
    Discont          decimal(18,2) NOT NULL DEFAULT (0),
    [Type]           int           NOT NULL DEFAULT (0),
    PayPOS           decimal(18,2) NOT NULL DEFAULT (0),
    PayCash          decimal(18,2) NOT NULL DEFAULT (0),
    UpdateDate       datetime      NOT NULL DEFAULT (GETDATE()),
    Updater          bigint           NOT NULL DEFAULT (0),
    CashDate         datetime      NULL,
    Status           int           NOT NULL DEFAULT (0),
    CashName         nvarchar(100) NULL,
    CashIDPay        bigint           NULL,
    CashIDPos        bigint           NULL,
    CashIDCredit     bigint           NULL,
    PersonName       nvarchar(200) NULL,
    CashID           bigint           NOT NULL DEFAULT (0),
    DocHeaderID      bigint           NULL,
    DocItemID        bigint           NULL
)
GO

CREATE TABLE dbo.POSDetail (
    ID              bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    MainID          bigint           NOT NULL DEFAULT (0),
    OrderTotalID    bigint           NOT NULL DEFAULT (0),
    OrderControlID  bigint           NOT NULL DEFAULT (0),
    OrderDetailID1  bigint           NOT NULL DEFAULT (0),
    OrderDetailID2  bigint           NOT NULL DEFAULT (0),
    Request         decimal(18,3) NOT NULL DEFAULT (0),
    NetPrice        decimal(18,2) NOT NULL DEFAULT (0),
    TotalPrice      decimal(18,2) NOT NULL DEFAULT (0),
    Status          int           NOT NULL DEFAULT (0),
    UpdateDate      datetime      NOT NULL DEFAULT (GETDATE()),
    Updater         bigint           NOT NULL DEFAULT (0),
    Unit            int           NOT NULL DEFAULT (0),
    [Date]          datetime      NOT NULL DEFAULT (GETDATE()),
    Number          int           NOT NULL DEFAULT (0)
)
GO

-- Drawer movements: Action is POSCash's CashTypes (pay cash, pay by card, credit, take out, ...).
CREATE TABLE dbo.POSCash (
    ID           bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CashDate     datetime      NOT NULL DEFAULT (GETDATE()),
    Action       int           NOT NULL DEFAULT (0),
    Value        decimal(18,2) NOT NULL DEFAULT (0),
    UpdateDate   datetime      NOT NULL DEFAULT (GETDATE()),
    Updater      bigint           NOT NULL DEFAULT (0),
    Inserter     bigint           NOT NULL DEFAULT (0),
    DocHeaderID  bigint           NULL,
    DocItemID    bigint           NULL,
    CashName     nvarchar(100) NULL
)
GO
