-- database: AccWin 1405
-- Sales orders (UnitMultiply 1000: Request in tons, trucks in kg).
-- Order 1: 2 t rice for حسن کریمی from شرکت پارس تجارت, sale 46,000 / purchase 40,000 a kg;
--   truck 1 (1000 kg, 1405/05/01) is in voucher 8, truck 2 (800 kg, 1405/05/05) is not yet;
--   1800 kg loaded, 200 kg to go. Its declaration (کوتاژ) 12345 holds 5000 kg.
-- Order 2: 1 t rice for علی رضایی, no truck yet. Order 3: cancelled.

SET IDENTITY_INSERT dbo.AccSellFactor ON
INSERT INTO dbo.AccSellFactor (ID, Number, [Type], OrderDate, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2,
                               BuyerTotalID, BuyerControlID, BuyerDetailID1, BuyerDetailID2, SellerTotalID, SellerControlID, SellerDetailID1, SellerDetailID2,
                               Request, RequestUnit, RequestText, SellPrice, BuyPrice, SellType, BuyType, SellTime, BuyTime, ControlA, ControlB, ControlC, ControlD,
                               Source, Destination, City, Address, Tel, PostalCode, MelliCode, FinancialCode, DestCode, Cottage, Description,
                               CancelDate, DocItemID, InsertDate, Inserter, UpdateDate, Updater) VALUES
 (1, 1, 0, CONVERT(datetime, '2026/07/11', 111), 1, 5, 6, 0, 1, 3, 5, 0, 2, 6, 4, 0,
  2, 3, N'2 تن', 46000, 40000, 1, 1, 30, 30, 1, 0, 0, 0,
  N'بندر امام', N'تهران', N'تهران', N'تهران، خیابان آزادی، پلاک ۱۰', N'021-44556677', N'1234567890', N'0012345678', N'411111111111', N'T-21', N'12345', N'سفارش برنج',
  NULL, 0, CONVERT(datetime, '2026/07/11', 111), 1, CONVERT(datetime, '2026/07/11', 111), 1),
 (2, 2, 0, CONVERT(datetime, '2026/08/23', 111), 1, 5, 6, 0, 1, 3, 3, 0, 2, 6, 4, 0,
  1, 3, N'1 تن', 47000, 41000, 1, 1, 30, 30, 1, 0, 0, 0,
  N'بندر امام', N'اصفهان', N'اصفهان', N'اصفهان، خیابان چهارباغ', N'031-32223344', N'9876543210', N'0098765432', N'', N'E-31', N'12345', N'سفارش برنج',
  NULL, 0, CONVERT(datetime, '2026/08/23', 111), 1, CONVERT(datetime, '2026/08/23', 111), 1),
 (3, 3, 0, CONVERT(datetime, '2026/09/01', 111), 1, 5, 7, 0, 1, 3, 3, 0, 2, 6, 4, 0,
  1, 3, N'1 تن', 62000, 55000, 1, 1, 0, 0, 0, 0, 0, 1,
  N'تهران', N'اصفهان', N'اصفهان', N'اصفهان، خیابان چهارباغ', N'031-32223344', N'9876543210', N'0098765432', N'', N'E-31', NULL, N'سفارش روغن - لغو شده',
  CONVERT(datetime, '2026/09/02', 111), 0, CONVERT(datetime, '2026/09/01', 111), 1, CONVERT(datetime, '2026/09/02', 111), 1)
SET IDENTITY_INSERT dbo.AccSellFactor OFF
GO

SET IDENTITY_INSERT dbo.AccSellFactorShip ON
INSERT INTO dbo.AccSellFactorShip (ID, Cottage, CottageDate, VaznCottage, Froshandeh, TarikhVorodKeshti, Keshti, Barbari, Anbar,
                                   KalaTotalID, KalaControlID, KalaDetailID1, KalaDetailID2, Shomareh, TarikhShoro, Vazn, Description, Inserter, Updater) VALUES
 (1, N'12345', CONVERT(datetime, '2026/05/22', 111), 5000, N'شرکت پارس تجارت', CONVERT(datetime, '2026/05/10', 111), N'ایران ۱', N'باربری امین', N'انبار بندر',
  1, 5, 6, 0, N'SH-1', CONVERT(datetime, '2026/05/10', 111), 10000, N'محموله برنج', 1, 1)
SET IDENTITY_INSERT dbo.AccSellFactorShip OFF
GO

SET IDENTITY_INSERT dbo.AccSellFactorTrucks ON
INSERT INTO dbo.AccSellFactorTrucks (ID, SellFactorID, ShipID, [Date], TruckNo, TruckName, TruckTel, Weigh, Pack, BarName, BarnameSerial, TarikhNameh,
                                     HamlTotalID, HamlControlID, HamlDetailID1, HamlDetailID2, HamlPrice, Description, Status, Flags,
                                     DocHeaderID, DocItemID, DocItemRelationID, InsertDate, Inserter, UpdateDate, Updater) VALUES
 (1, 1, 1, CONVERT(datetime, '2026/07/23', 111), N'12ع345-11', N'محمد احمدی', N'09121111111', 1000, 20, N'B-100', N'S1', CONVERT(datetime, '2026/07/23', 111),
  0, 0, 0, 0, 0, N'', 0, 0, 8, 17, 1, CONVERT(datetime, '2026/07/23', 111), 1, CONVERT(datetime, '2026/07/23', 111), 1),
 (2, 1, 1, CONVERT(datetime, '2026/07/27', 111), N'22ب678-22', N'رضا موسوی', N'09122222222', 800, 16, N'B-101', N'S2', CONVERT(datetime, '2026/07/27', 111),
  0, 0, 0, 0, 0, N'', 0, 0, 0, 0, 0, CONVERT(datetime, '2026/07/27', 111), 1, CONVERT(datetime, '2026/07/27', 111), 1)
SET IDENTITY_INSERT dbo.AccSellFactorTrucks OFF
GO

INSERT INTO dbo.AccSellFactorAddress (Address, Selected, NoSpace) VALUES
 (N'تهران، خیابان آزادی، پلاک ۱۰', 0, N'تهران،خیابانآزادی،پلاک۱۰'),
 (N'اصفهان، خیابان چهارباغ', 0, N'اصفهان،خیابانچهارباغ')
GO

INSERT INTO dbo.MelliCards (MelliCode, Name, Family, Address, PostalCode, Tel, City) VALUES
 (N'0012345678', N'حسن', N'کریمی', N'تهران، خیابان آزادی، پلاک ۱۰', N'1234567890', N'021-44556677', N'تهران'),
 (N'0098765432', N'علی', N'رضایی', N'اصفهان، خیابان چهارباغ', N'9876543210', N'031-32223344', N'اصفهان')
GO
