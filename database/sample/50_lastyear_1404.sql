-- database: AccWin 1404
-- Last year's database of the sample company (fiscal year 1404): its configuration, user and
-- chart (the same as 1405's), and the orders of 1404 that the order form's buyer lookup reads
-- through [AccWin 1404].[dbo].[AccSellFactor]: buyer محمد صادقی (national id 0055555555,
-- postal code 1111111111) is known only from last year.

INSERT INTO dbo.AccConfig (Section, Name, Value) VALUES
 (N'Company', N'Title', N'شرکت نمونه بازرگانی'),
 (N'Company', N'SysName', N'AccWin'),
 (N'Company', N'PriceUnit', N'ریال'),
 (N'Company', N'TarikhShamsi', N'True'),
 (N'Company', N'TarikhBaGharn', N'True'),
 (N'Company', N'SystemAccess', N'-1'),
 (N'Company', N'SellFactor.UnitMultiply', N'1000')
GO

SET IDENTITY_INSERT dbo.SecUser ON
INSERT INTO dbo.SecUser (ID, UserName, Name, Title, Password, Access, Status, IsAdmin) VALUES
 (1, N'admin', N'مدیر', N'مدیر سیستم', N'admin',
  N'Account=-1;Document=-1;Reports=-1;Cheque=-1;Factor=-1;Kharid=-1;Warehouse=-1;POS=-1;Warehouses=1و2', 0, 1)
SET IDENTITY_INSERT dbo.SecUser OFF
GO

SET IDENTITY_INSERT dbo.SmallLists ON
INSERT INTO dbo.SmallLists (ID, [Type], Title, Value, Description) VALUES
 (1, 1, N'کیلوگرم', 0, N''),
 (2, 1, N'عدد', 0, N''),
 (3, 1, N'تن', 0, N'')
SET IDENTITY_INSERT dbo.SmallLists OFF
GO

SET IDENTITY_INSERT dbo.AccTotal ON
INSERT INTO dbo.AccTotal (ID, Code, Title, [Type], CreditType, CommitteRef, TitleNoSpace) VALUES
 (1, N'1', N'دارایی‌های جاری', 0, 0, 1, N'دارایی‌هایجاری'),
 (2, N'2', N'بدهی‌های جاری', 0, 1, 1, N'بدهی‌هایجاری'),
 (3, N'3', N'حقوق صاحبان سهام', 0, 1, 1, N'حقوقصاحبانسهام'),
 (4, N'4', N'درآمدها', 0, 1, 2, N'درآمدها'),
 (5, N'5', N'هزینه‌ها و خرید', 0, 0, 2, N'هزینه‌هاوخرید')
SET IDENTITY_INSERT dbo.AccTotal OFF
GO

SET IDENTITY_INSERT dbo.AccControl ON
INSERT INTO dbo.AccControl (ID, Code, Title, [Type], CreditType, Active, TitleNoSpace) VALUES
 (1, N'01', N'صندوق', 0, 0, 1, N'صندوق'),
 (2, N'02', N'بانک', 0, 0, 1, N'بانک'),
 (3, N'03', N'حساب‌های دریافتنی', 0, 0, 1, N'حساب‌هایدریافتنی'),
 (4, N'04', N'اسناد دریافتنی', 0, 0, 1, N'اسناددریافتنی'),
 (5, N'05', N'موجودی کالا', 4, 0, 1, N'موجودیکالا'),
 (6, N'01', N'حساب‌های پرداختنی', 0, 1, 1, N'حساب‌هایپرداختنی'),
 (7, N'02', N'اسناد پرداختنی', 0, 1, 1, N'اسنادپرداختنی'),
 (8, N'01', N'سرمایه', 0, 1, 1, N'سرمایه'),
 (9, N'01', N'فروش کالا', 0, 1, 1, N'فروشکالا'),
 (10, N'01', N'خرید کالا', 0, 0, 1, N'خریدکالا'),
 (11, N'02', N'هزینه‌های عمومی', 0, 0, 1, N'هزینه‌هایعمومی')
SET IDENTITY_INSERT dbo.AccControl OFF
GO

-- Details. Type: 2 persons, 3 companies, 4 goods, 21 cost centers, 22 projects.
SET IDENTITY_INSERT dbo.AccDetail ON
INSERT INTO dbo.AccDetail (ID, Code, Title, [Type], CreditType, Active, TitleNoSpace) VALUES
 (1, N'001', N'صندوق مرکزی', 0, 0, 1, N'صندوقمرکزی'),
 (2, N'001', N'بانک ملت جاری', 0, 0, 1, N'بانکملتجاری'),
 (3, N'001', N'علی رضایی', 2, 2, 1, N'علیرضایی'),
 (4, N'002', N'شرکت پارس تجارت', 3, 2, 1, N'شرکتپارستجارت'),
 (5, N'003', N'حسن کریمی', 2, 2, 1, N'حسنکریمی'),
 (6, N'001', N'برنج هاشمی', 4, 0, 1, N'برنجهاشمی'),
 (7, N'002', N'روغن نباتی', 4, 0, 1, N'روغننباتی'),
 (8, N'001', N'مرکز هزینه فروش', 21, 0, 1, N'مرکزهزینهفروش'),
 (9, N'002', N'مرکز هزینه اداری', 21, 0, 1, N'مرکزهزینهاداری'),
 (10, N'003', N'پروژه توسعه بازار', 22, 0, 1, N'پروژهتوسعهبازار')
SET IDENTITY_INSERT dbo.AccDetail OFF
GO

INSERT INTO dbo.AccTotalControl (TotalID, ControlID) VALUES
 (1, 1), (1, 2), (1, 3), (1, 4), (1, 5), (2, 6), (2, 7), (3, 8), (4, 9), (5, 10), (5, 11)
GO

INSERT INTO dbo.AccControlDetail (ControlID, DetailID) VALUES
 (1, 1), (2, 2), (3, 3), (3, 4), (3, 5), (4, 3), (4, 4), (4, 5), (5, 6), (5, 7),
 (6, 3), (6, 4), (6, 5), (7, 4), (9, 6), (9, 7), (10, 6), (10, 7), (11, 8), (11, 9), (11, 10)
GO

SET IDENTITY_INSERT dbo.AccSellFactor ON
INSERT INTO dbo.AccSellFactor (ID, Number, [Type], OrderDate, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2,
                               BuyerTotalID, BuyerControlID, BuyerDetailID1, BuyerDetailID2, SellerTotalID, SellerControlID, SellerDetailID1, SellerDetailID2,
                               Request, RequestUnit, SellPrice, BuyPrice, SellType, BuyType, ControlA, ControlD,
                               Source, Destination, City, Address, Tel, PostalCode, MelliCode, FinancialCode, DestCode, Description,
                               InsertDate, Inserter, UpdateDate, Updater) VALUES
 (1, 1, 0, CONVERT(datetime, '2025/11/06', 111), 1, 5, 6, 0, 1, 3, 3, 0, 2, 6, 4, 0,
  3, 3, 41000, 36000, 1, 1, 1, 0,
  N'بندر امام', N'شیراز', N'شیراز', N'شیراز، خیابان زند، کوچه ۵', N'071-32223333', N'1111111111', N'0055555555', N'422222222222', N'S-71', N'سفارش برنج - محمد صادقی',
  CONVERT(datetime, '2025/11/06', 111), 1, CONVERT(datetime, '2025/11/06', 111), 1),
 (2, 2, 0, CONVERT(datetime, '2026/02/09', 111), 1, 5, 6, 0, 1, 3, 5, 0, 2, 6, 4, 0,
  1, 3, 43000, 38000, 1, 1, 1, 0,
  N'بندر امام', N'تهران', N'تهران', N'تهران، خیابان آزادی، پلاک ۱۰', N'021-44556677', N'1234567890', N'0012345678', N'411111111111', N'T-21', N'سفارش برنج',
  CONVERT(datetime, '2026/02/09', 111), 1, CONVERT(datetime, '2026/02/09', 111), 1)
SET IDENTITY_INSERT dbo.AccSellFactor OFF
GO

SET IDENTITY_INSERT dbo.AccSellFactorTrucks ON
INSERT INTO dbo.AccSellFactorTrucks (ID, SellFactorID, [Date], TruckNo, TruckName, Weigh, Pack, BarName, BarnameSerial, InsertDate, Inserter, UpdateDate, Updater) VALUES
 (1, 1, CONVERT(datetime, '2025/11/10', 111), N'44ج555-44', N'کریم نوری', 3000, 60, N'B-050', N'S9', CONVERT(datetime, '2025/11/10', 111), 1, CONVERT(datetime, '2025/11/10', 111), 1)
SET IDENTITY_INSERT dbo.AccSellFactorTrucks OFF
GO

-- The zero rows carry the first day of 1404.
UPDATE dbo.AccDocHeader SET DocDate = CONVERT(datetime, '2025/03/21', 111) WHERE ID = 0
UPDATE dbo.AccChequeIn SET ChequeDate = CONVERT(datetime, '2025/03/21', 111) WHERE ID = 0
UPDATE dbo.AccChequeOutItemInfo SET ChequeDate = CONVERT(datetime, '2025/03/21', 111) WHERE ID = 0
UPDATE dbo.AccChequeReceipt SET ChequeDate = CONVERT(datetime, '2025/03/21', 111) WHERE ID = 0
UPDATE dbo.AccFactor SET [Date] = CONVERT(datetime, '2025/03/21', 111) WHERE ID = 0
UPDATE dbo.AccWarehouse SET [Date] = CONVERT(datetime, '2025/03/21', 111) WHERE ID = 0
UPDATE dbo.POSMain SET [Date] = CONVERT(datetime, '2025/03/21', 111) WHERE ID = 0
GO
