-- Point of sale (فروشگاهی): sales, their lines and the cash drawer movements.
-- A sale is still open while CashIDPay, CashIDPos and CashIDCredit are all null or <= 0; the
-- cash-up (POSCash) links it to the drawer movement that settled it.

CREATE TABLE dbo.POSMain (
    ID               int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    POSNo            int           NOT NULL DEFAULT (0),
    Number           int           NOT NULL DEFAULT (0),
    [Date]           datetime      NOT NULL DEFAULT (GETDATE()),
    PersonTotalID    int           NOT NULL DEFAULT (0),
    PersonControlID  int           NOT NULL DEFAULT (0),
    PersonDetailID1  int           NOT NULL DEFAULT (0),
    PersonDetailID2  int           NOT NULL DEFAULT (0),
    Description      nvarchar(500) NULL,
    Discont          decimal(18,2) NOT NULL DEFAULT (0),
    [Type]           int           NOT NULL DEFAULT (0),
    PayPOS           decimal(18,2) NOT NULL DEFAULT (0),
    PayCash          decimal(18,2) NOT NULL DEFAULT (0),
    UpdateDate       datetime      NOT NULL DEFAULT (GETDATE()),
    Updater          int           NOT NULL DEFAULT (0),
    CashDate         datetime      NULL,
    Status           int           NOT NULL DEFAULT (0),
    CashName         nvarchar(100) NULL,
    CashIDPay        int           NULL,
    CashIDPos        int           NULL,
    CashIDCredit     int           NULL,
    PersonName       nvarchar(200) NULL,
    CashID           int           NOT NULL DEFAULT (0),
    DocHeaderID      int           NULL,
    DocItemID        int           NULL
)
GO

CREATE TABLE dbo.POSDetail (
    ID              int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    MainID          int           NOT NULL DEFAULT (0),
    OrderTotalID    int           NOT NULL DEFAULT (0),
    OrderControlID  int           NOT NULL DEFAULT (0),
    OrderDetailID1  int           NOT NULL DEFAULT (0),
    OrderDetailID2  int           NOT NULL DEFAULT (0),
    Request         decimal(18,3) NOT NULL DEFAULT (0),
    NetPrice        decimal(18,2) NOT NULL DEFAULT (0),
    TotalPrice      decimal(18,2) NOT NULL DEFAULT (0),
    Status          int           NOT NULL DEFAULT (0),
    UpdateDate      datetime      NOT NULL DEFAULT (GETDATE()),
    Updater         int           NOT NULL DEFAULT (0),
    Unit            int           NOT NULL DEFAULT (0),
    [Date]          datetime      NOT NULL DEFAULT (GETDATE()),
    Number          int           NOT NULL DEFAULT (0)
)
GO

-- Drawer movements: Action is POSCash's CashTypes (pay cash, pay by card, credit, take out, ...).
CREATE TABLE dbo.POSCash (
    ID           int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CashDate     datetime      NOT NULL DEFAULT (GETDATE()),
    Action       int           NOT NULL DEFAULT (0),
    Value        decimal(18,2) NOT NULL DEFAULT (0),
    UpdateDate   datetime      NOT NULL DEFAULT (GETDATE()),
    Updater      int           NOT NULL DEFAULT (0),
    Inserter     int           NOT NULL DEFAULT (0),
    DocHeaderID  int           NULL,
    DocItemID    int           NULL,
    CashName     nvarchar(100) NULL
)
GO
