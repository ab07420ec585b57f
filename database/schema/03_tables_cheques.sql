-- Cheques. Status (AccTypes.ChequeStatus): 0 = not cashed (وصول نشده), 1 = cashed (وصول شده),
-- 2 = returned to the customer, 3 = bounced by the bank, 4 = counted as not cashed, others as the
-- program defines them. Debit* is the account the cheque was booked to (cheques in hand, bank),
-- Credit* the party's account. DocItemID is the voucher line that recorded the cheque, CashDocItemID
-- the one that cashed it, ReturnDocItemID the one that returned it.

-- Received cheques.
CREATE TABLE dbo.AccChequeIn (
    ID                   bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Number               int           NULL DEFAULT (0),
    ChequeNo             decimal(18,0) NOT NULL DEFAULT (0),
    ChequeDate           datetime      NOT NULL DEFAULT (GETDATE()),
    ChequeValue          decimal(18,2) NOT NULL DEFAULT (0),
    BankName             nvarchar(100) NULL,
    BankBranch           nvarchar(100) NULL,
    AccountNo            nvarchar(50)  NULL,
    SerialNo             nvarchar(50)  NULL,
    Description          nvarchar(1000) NULL,
    Status               int           NOT NULL DEFAULT (0),
    DebitTotalID         bigint           NOT NULL DEFAULT (0),
    DebitControlID       bigint           NOT NULL DEFAULT (0),
    DebitDetailID1       bigint           NOT NULL DEFAULT (0),
    DebitDetailID2       bigint           NOT NULL DEFAULT (0),
    CreditTotalID        bigint           NOT NULL DEFAULT (0),
    CreditControlID      bigint           NOT NULL DEFAULT (0),
    CreditDetailID1      bigint           NOT NULL DEFAULT (0),
    CreditDetailID2      bigint           NOT NULL DEFAULT (0),
    DocItemID            bigint           NOT NULL DEFAULT (0),
    DocItemRelationID    int           NOT NULL DEFAULT (0),
    CashDocItemID        bigint           NOT NULL DEFAULT (0),
    CashItemRelationID   int           NOT NULL DEFAULT (0),
    CashDate             datetime      NOT NULL DEFAULT (GETDATE()),
    ReturnDocItemID      bigint           NOT NULL DEFAULT (0),
    ReturnItemRelationID int           NOT NULL DEFAULT (0),
    ReturnDate           datetime      NULL,
    ForType              int           NULL DEFAULT (0),
    ForID                bigint           NULL DEFAULT (0),
    CostCenter           int           NULL DEFAULT (0),
    Project              int           NULL DEFAULT (0),
    UpdateDate           datetime      NOT NULL DEFAULT (GETDATE()),
    Updater              bigint           NOT NULL DEFAULT (0)
)
GO

-- The accounts a received cheque is credited to (one cheque may settle several persons).
CREATE TABLE dbo.AccChequeInCredit (
    ID           bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ChequeInID   bigint           NOT NULL DEFAULT (0),
    TotalID      bigint           NULL DEFAULT (0),
    ControlID    bigint           NULL DEFAULT (0),
    DetailID1    bigint           NULL DEFAULT (0),
    DetailID2    bigint           NULL DEFAULT (0),
    ChequeValue  decimal(18,2) NULL DEFAULT (0),
    Description  nvarchar(500) NULL,
    CostCenter   int           NULL DEFAULT (0),
    Project      int           NULL DEFAULT (0)
)
GO

-- The owners (signers) of a received cheque.
CREATE TABLE dbo.AccChequeInOwner (
    ID          bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ChequeInID  bigint           NULL DEFAULT (0),
    OwnerName   nvarchar(200) NULL,
    MelliCode   nvarchar(20)  NULL,
    AccountNo   nvarchar(50)  NULL,
    Tel         nvarchar(50)  NULL,
    Description nvarchar(500) NULL
)
GO

-- Cheque books of the bank accounts (numbers NoFrom..NoTo).
CREATE TABLE dbo.AccChequeInfo (
    ID          bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TotalID     bigint           NOT NULL DEFAULT (0),
    ControlID   bigint           NOT NULL DEFAULT (0),
    DetailID1   bigint           NOT NULL DEFAULT (0),
    DetailID2   bigint           NOT NULL DEFAULT (0),
    Title       nvarchar(200) NULL,
    Serial      nvarchar(50)  NULL,
    NoFrom      bigint        NOT NULL DEFAULT (0),
    NoTo        bigint        NOT NULL DEFAULT (0),
    Status      int           NULL DEFAULT (0),
    ForeColor   int           NULL DEFAULT (0),
    IsComplete  bit           NOT NULL DEFAULT (0),
    Description nvarchar(500) NULL,
    UpdateDate  datetime      NULL DEFAULT (GETDATE()),
    Updater     bigint           NULL DEFAULT (0)
)
GO

-- Issued cheques: the payment (one voucher line) ...
CREATE TABLE dbo.AccChequeOut (
    ID                   bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Number               int           NULL DEFAULT (0),
    Description          nvarchar(1000) NULL,
    CreditTotalID        bigint           NOT NULL DEFAULT (0),
    CreditControlID      bigint           NOT NULL DEFAULT (0),
    CreditDetailID1      bigint           NOT NULL DEFAULT (0),
    CreditDetailID2      bigint           NOT NULL DEFAULT (0),
    DebitTotalID         bigint        NOT NULL DEFAULT (0),
    DebitControlID       bigint        NOT NULL DEFAULT (0),
    DebitDetailID1       bigint        NOT NULL DEFAULT (0),
    DebitDetailID2       bigint        NOT NULL DEFAULT (0),
    DocItemID            bigint           NULL DEFAULT (0),
    DocItemRelationID    int           NOT NULL DEFAULT (0),
    CashDocItemID        bigint           NULL DEFAULT (0),
    ReturnDocItemID      bigint           NULL DEFAULT (0),
    UpdateDate           datetime      NULL DEFAULT (GETDATE()),
    Updater              bigint           NULL DEFAULT (0)
)
GO

-- ... its cheques (from a cheque book) ...
CREATE TABLE dbo.AccChequeOutItemInfo (
    ID                   bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ChequeOutID          bigint           NOT NULL DEFAULT (0),
    ChequeInfoID         bigint           NOT NULL DEFAULT (0),
    ChequeNo             decimal(18,0)        NOT NULL DEFAULT (0),
    ChequeDate           datetime      NOT NULL DEFAULT (GETDATE()),
    ChequeValue          decimal(18,2) NOT NULL DEFAULT (0),
    Status               int           NOT NULL DEFAULT (0),
    Description          nvarchar(1000) NULL,
    CashDocItemID        bigint           NULL DEFAULT (0),
    CashItemRelationID   int           NULL DEFAULT (0),
    CashDocItemRelationID int          NOT NULL DEFAULT (0),
    CashDate             datetime      NOT NULL DEFAULT (GETDATE()),
    ReturnDocItemID      bigint           NULL DEFAULT (0),
    ReturnItemRelationID int           NOT NULL DEFAULT (0),
    ForType              int           NULL DEFAULT (0),
    ForID                bigint           NULL DEFAULT (0),
    Flags                int           NULL DEFAULT (0),
    UpdateDate           datetime      NOT NULL DEFAULT (GETDATE()),
    Updater              bigint           NOT NULL DEFAULT (0)
)
GO

-- ... and the accounts it is debited to.
CREATE TABLE dbo.AccChequeOutDebit (
    ID           bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ChequeOutID  bigint           NULL DEFAULT (0),
    TotalID      bigint           NULL DEFAULT (0),
    ControlID    bigint           NULL DEFAULT (0),
    DetailID1    bigint           NULL DEFAULT (0),
    DetailID2    bigint           NULL DEFAULT (0),
    ChequeValue  decimal(18,2) NULL DEFAULT (0),
    Description  nvarchar(500) NULL,
    CostCenter   int           NULL DEFAULT (0),
    Project      int           NULL DEFAULT (0)
)
GO

-- Cheques written in a voucher line without the cheque forms (چک آزاد).
-- CashDocItemID: 1 = a received cheque, 0 = an issued one (ViewChequeFreeReport filters on it).
CREATE TABLE dbo.AccChequeFree (
    ID               bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ChequeNo         decimal(18,0)        NULL DEFAULT (0),
    ChequeDate       datetime      NULL DEFAULT (GETDATE()),
    ChequeValue      decimal(18,2) NULL DEFAULT (0),
    BankName         nvarchar(100) NULL,
    Description      nvarchar(1000) NULL,
    Status           int           NULL DEFAULT (0),
    DocItemID        bigint           NULL DEFAULT (0),
    CashDocItemID    bigint           NULL DEFAULT (0),
    DebitTotalID     bigint           NULL DEFAULT (0),
    DebitControlID   bigint           NULL DEFAULT (0),
    DebitDetailID1   bigint           NULL DEFAULT (0),
    DebitDetailID2   bigint           NULL DEFAULT (0),
    CreditTotalID    bigint           NULL DEFAULT (0),
    CreditControlID  bigint           NULL DEFAULT (0),
    CreditDetailID1  bigint           NULL DEFAULT (0),
    CreditDetailID2  bigint           NULL DEFAULT (0),
    UpdateDate       datetime      NULL DEFAULT (GETDATE()),
    Updater          bigint           NULL DEFAULT (0)
)
GO

-- Bank deposit slips of received cheques (رسید بانک).
CREATE TABLE dbo.AccChequeReceipt (
    ID               bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Numbr            int           NOT NULL DEFAULT (0),
    ChequeDate       datetime      NULL DEFAULT (GETDATE()),
    Description      nvarchar(1000) NULL,
    Status           int           NULL DEFAULT (0),
    BankTotalID      bigint           NULL DEFAULT (0),
    BankControlID    bigint           NULL DEFAULT (0),
    BankDetailID1    bigint           NULL DEFAULT (0),
    BankDetailID2    bigint           NULL DEFAULT (0),
    DocItemID        bigint           NULL DEFAULT (0),
    CashDocItemID    bigint           NULL DEFAULT (0),
    UpdateDate       datetime      NULL DEFAULT (GETDATE()),
    Updater          bigint           NULL DEFAULT (0)
)
GO

CREATE TABLE dbo.AccChequeReceiptItem (
    ID               bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ChequeReceiptID  bigint           NULL DEFAULT (0),
    ChequeInID       bigint           NULL DEFAULT (0),
    ChequeNo         decimal(18,0)  NULL,
    ChequeDate       datetime      NULL,
    ChequeValue      decimal(18,2) NULL DEFAULT (0),
    BankName         nvarchar(100) NULL,
    Description      nvarchar(500) NULL
)
GO
