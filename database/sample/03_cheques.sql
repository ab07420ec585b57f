-- database: AccWin 1405
-- Cheques: received 123456 (15,000,000, due 1405/04/15, cashed by voucher 7) and 654321
-- (20,000,000, due 1405/10/01, in hand); issued 7001 (40,000,000, due 1405/05/01) from the
-- Mellat cheque book 7001..7025. Weighted mean due date of the two received cheques:
-- (15 x 2026/07/06 + 20 x 2026/12/22) / 35.

SET IDENTITY_INSERT dbo.AccChequeIn ON
INSERT INTO dbo.AccChequeIn (ID, Number, ChequeNo, ChequeDate, ChequeValue, BankName, BankBranch, AccountNo, Description, Status,
                             DebitTotalID, DebitControlID, DebitDetailID1, DebitDetailID2, CreditTotalID, CreditControlID, CreditDetailID1, CreditDetailID2,
                             DocItemID, DocItemRelationID, CashDocItemID, CashItemRelationID, CashDate, UpdateDate, Updater) VALUES
 (1, 1, 123456, CONVERT(datetime, '2026/07/06', 111), 15000000, N'ملی', N'شعبه مرکزی اصفهان', N'0101234567', N'چک علی رضایی بابت فاکتور 1', 1,
  1, 4, 3, 0, 1, 3, 3, 0, 9, 1, 15, 1, CONVERT(datetime, '2026/07/06', 111), CONVERT(datetime, '2026/07/06', 111), 1),
 (2, 2, 654321, CONVERT(datetime, '2026/12/22', 111), 20000000, N'صادرات', N'شعبه آزادی', N'0207654321', N'چک حسن کریمی بابت سفارش 1', 0,
  1, 4, 5, 0, 1, 3, 5, 0, 21, 1, 0, 0, CONVERT(datetime, '2026/12/22', 111), CONVERT(datetime, '2026/08/23', 111), 1)
SET IDENTITY_INSERT dbo.AccChequeIn OFF
GO

INSERT INTO dbo.AccChequeInCredit (ChequeInID, TotalID, ControlID, DetailID1, DetailID2, ChequeValue, Description) VALUES
 (1, 1, 3, 3, 0, 15000000, N'علی رضایی'),
 (2, 1, 3, 5, 0, 20000000, N'حسن کریمی')
GO

INSERT INTO dbo.AccChequeInOwner (ChequeInID, OwnerName, MelliCode, AccountNo) VALUES
 (1, N'علی رضایی', N'0098765432', N'0101234567'),
 (2, N'حسن کریمی', N'0012345678', N'0207654321')
GO

SET IDENTITY_INSERT dbo.AccChequeInfo ON
INSERT INTO dbo.AccChequeInfo (ID, TotalID, ControlID, DetailID1, DetailID2, Title, Serial, NoFrom, NoTo, Status, Description, Updater) VALUES
 (1, 1, 2, 2, 0, N'دسته چک بانک ملت جاری', N'A', 7001, 7025, 0, N'۲۵ برگی', 1)
SET IDENTITY_INSERT dbo.AccChequeInfo OFF
GO

SET IDENTITY_INSERT dbo.AccChequeOut ON
INSERT INTO dbo.AccChequeOut (ID, Number, Description, CreditTotalID, CreditControlID, CreditDetailID1, CreditDetailID2, DocItemID, DocItemRelationID, CashDocItemID, ReturnDocItemID, UpdateDate, Updater) VALUES
 (1, 1, N'پرداخت به شرکت پارس تجارت', 2, 7, 4, 0, 12, 1, 0, 0, CONVERT(datetime, '2026/05/26', 111), 1)
SET IDENTITY_INSERT dbo.AccChequeOut OFF
GO

INSERT INTO dbo.AccChequeOutItemInfo (ChequeOutID, ChequeInfoID, ChequeNo, ChequeDate, CashDate, ChequeValue, Status, Description, CashDocItemID, ReturnDocItemID, UpdateDate, Updater) VALUES
 (1, 1, 7001, CONVERT(datetime, '2026/07/23', 111), CONVERT(datetime, '2026/07/23', 111), 40000000, 0, N'چک 7001 شرکت پارس تجارت', 0, 0, CONVERT(datetime, '2026/05/26', 111), 1)
GO

INSERT INTO dbo.AccChequeOutDebit (ChequeOutID, TotalID, ControlID, DetailID1, DetailID2, ChequeValue, Description) VALUES
 (1, 2, 6, 4, 0, 40000000, N'شرکت پارس تجارت')
GO

-- The bank deposit slip of cheque 123456.
SET IDENTITY_INSERT dbo.AccChequeReceipt ON
INSERT INTO dbo.AccChequeReceipt (ID, Numbr, ChequeDate, Description, Status, BankTotalID, BankControlID, BankDetailID1, BankDetailID2, DocItemID, CashDocItemID, Updater) VALUES
 (1, 1, CONVERT(datetime, '2026/07/01', 111), N'واگذاری چک به بانک ملت', 1, 1, 2, 2, 0, 0, 15, 1)
SET IDENTITY_INSERT dbo.AccChequeReceipt OFF
GO

INSERT INTO dbo.AccChequeReceiptItem (ChequeReceiptID, ChequeInID, ChequeNo, ChequeDate, ChequeValue, BankName, Description) VALUES
 (1, 1, 123456, CONVERT(datetime, '2026/07/06', 111), 15000000, N'ملی', N'علی رضایی')
GO
