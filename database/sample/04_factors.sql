-- database: AccWin 1405
-- Invoices (Type: 8 purchase, 1 sales). Purchase 1: 2000 kg rice x 33,000 = 66,000,000 (voucher 2, receipt 1 of warehouse 1).
-- Sales 1: 500 kg rice x 45,000 = 22,500,000 (voucher 3, issue 1). Sales 2 (not yet in a voucher):
-- 200 kg rice x 47,000 = 9,400,000 + 50 kg oil x 62,000 = 3,100,000 = 12,500,000, less a discount
-- of 500,000 = 12,000,000. Sales lines together: 35,000,000.

SET IDENTITY_INSERT dbo.AccFactor ON
INSERT INTO dbo.AccFactor (ID, [Type], Number, UserNumber, [Date], PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2, PersonName,
                           PersonAddress, PersonFinancialCode, PersonTel, PersonCodePosti, Description, Discont, DiscontIsPercent, PayType, PayTime,
                           Paid, IsPermanent, WarehouseID, WareOutID, FromWarehouse, SellType, CostCenter, DocItemID, UpdateDate, Updater) VALUES
 (1, 8, 1, 1, CONVERT(datetime, '2026/04/04', 111), 2, 6, 4, 0, N'شرکت پارس تجارت', N'تهران، خیابان انقلاب', N'411199998888', N'021-66554433', N'1434567890',
  N'خرید برنج', 0, 0, 1, 30, 0, 1, 1, 2, 0, 0, 0, 6, CONVERT(datetime, '2026/04/04', 111), 1),
 (2, 1, 1, 1, CONVERT(datetime, '2026/04/30', 111), 1, 3, 3, 0, N'علی رضایی', N'اصفهان، خیابان چهارباغ', N'', N'031-32223344', N'9876543210',
  N'فروش برنج', 0, 0, 1, 30, 0, 1, 1, 4, 1, 0, 8, 7, CONVERT(datetime, '2026/04/30', 111), 1),
 (3, 1, 2, 2, CONVERT(datetime, '2026/09/06', 111), 1, 3, 5, 0, N'حسن کریمی', N'تهران، خیابان آزادی، پلاک ۱۰', N'411111111111', N'021-44556677', N'1234567890',
  N'فروش برنج و روغن', 500000, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, CONVERT(datetime, '2026/09/06', 111), 1)
SET IDENTITY_INSERT dbo.AccFactor OFF
GO

SET IDENTITY_INSERT dbo.AccFactorDetail ON
INSERT INTO dbo.AccFactorDetail (ID, FactorID, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, Request, RequestUnit, NetPrice, TotalPrice,
                                 Value2, Unit2, Discont, Avarez, Maliat, Description, WarehouseNo, ShowOrder, [Date], Number, DocHeaderID, DocItemID, DocItemRelationID, Updater) VALUES
 (1, 1, 1, 5, 6, 0, 2000, 1, 33000, 66000000, 0, 0, 0, 0, 0, N'برنج هاشمی', 1, 1, CONVERT(datetime, '2026/04/04', 111), 1, 2, 5, 1, 1),
 (2, 2, 1, 5, 6, 0, 500, 1, 45000, 22500000, 0, 0, 0, 0, 0, N'برنج هاشمی', 1, 1, CONVERT(datetime, '2026/04/30', 111), 1, 3, 8, 1, 1),
 (3, 3, 1, 5, 6, 0, 200, 1, 47000, 9400000, 0, 0, 0, 0, 0, N'برنج هاشمی', 1, 1, CONVERT(datetime, '2026/09/06', 111), 2, 0, 0, 0, 1),
 (4, 3, 1, 5, 7, 0, 50, 1, 62000, 3100000, 0, 0, 0, 0, 0, N'روغن نباتی', 1, 2, CONVERT(datetime, '2026/09/06', 111), 2, 0, 0, 0, 1)
SET IDENTITY_INSERT dbo.AccFactorDetail OFF
GO
