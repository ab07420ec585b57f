-- database: AccWin 1405
-- Sample company «شرکت نمونه بازرگانی» for the fiscal year 1405 (2026/03/21 .. 2027/03/20):
-- its configuration, its user, its small lists and its chart of accounts.
-- The chart (code = total-control-detail):
--   1 دارایی‌های جاری: 1-01 صندوق (1-01-001 صندوق مرکزی), 1-02 بانک (1-02-001 بانک ملت جاری),
--     1-03 حساب‌های دریافتنی and 1-04 اسناد دریافتنی (001 علی رضایی, 002 شرکت پارس تجارت, 003 حسن کریمی),
--     1-05 موجودی کالا (001 برنج هاشمی, 002 روغن نباتی)
--   2 بدهی‌های جاری: 2-01 حساب‌های پرداختنی (the three persons), 2-02 اسناد پرداختنی (002 شرکت پارس تجارت)
--   3 حقوق صاحبان سهام: 3-01 سرمایه
--   4 درآمدها: 4-01 فروش کالا (the two goods), 4-02 تخفیفات فروش, 4-03 درآمدهای متفرقه; 3-02 برداشت
--   5 هزینه‌ها: 5-01 خرید کالا (the two goods), 5-02 هزینه‌های عمومی
--   0 مراکز هزینه و پروژه‌ها: 0-0 (cost centers 001, 002 and project 003: TotalID 0, ControlID 0, DetailID1 the
--     center's ID, as the balances and ledgers choose a center: SetSelected(0, 0, ID, 0)). Total 0 and control 0
--     are not in the database, so that four zero IDs are no account there; SharedData's adapters add them to the
--     chart the program loads.
--   6 اسناد دریافتنی (6-04) and 7 اسناد پرداختنی (7-02): the cheques' own totals, which the daily reports'
--     TotalAccountDaryaftani / TotalAccountPardakhtani name (their lists split the lines by TotalID)

-- Configuration rows (AccConfigurationValues: Section, Name, Value; accounts as "TotalID,ControlID,DetailID1,DetailID2").
INSERT INTO dbo.AccConfig (Section, Name, Value) VALUES
 (N'Company', N'Title', N'شرکت نمونه بازرگانی'),
 (N'Company', N'SysName', N'AccWin'),
 (N'Company', N'Address', N'تهران، خیابان ولیعصر، پلاک ۱۰۰'),
 (N'Company', N'Tel', N'021-88001122'),
 (N'Company', N'Fax', N'021-88001123'),
 (N'Company', N'Email', N'info@example.com'),
 (N'Company', N'PostalCode', N'1511111111'),
 (N'Company', N'FinancialCode', N'411122223333'),
 (N'Company', N'ShomShenas', N'10101234567'),
 (N'Company', N'PriceUnit', N'ریال'),
 (N'Company', N'TarikhShamsi', N'True'),
 (N'Company', N'TarikhBaGharn', N'True'),
 (N'Company', N'TarikhMask', N'0000/00/00'),
 (N'Company', N'Decimals', N'0'),
 (N'Company', N'SystemAccess', N'-1'),
 (N'Company', N'TotalAccountCash', N'1,1,0,0'),
 (N'Company', N'TotalAccountBank', N'1,2,0,0'),
 (N'Company', N'TotalAccountAshkhas', N'1,3,0,0'),
 (N'Company', N'TotalAccountDaryaftani', N'6,4,0,0'),
 (N'Company', N'TotalAccountPardakhtani', N'7,7,0,0'),
 (N'Company', N'TotalAccountJarianVosul', N'1,4,0,0'),
 (N'Company', N'TotalAccountSherkat', N'2,6,0,0'),
 (N'Company', N'SellFactor.UnitMultiply', N'1000'),
 (N'Company', N'SellFactor.OrderLoadPrevYear', N'True'),
 (N'Global', N'DefaultUnit', N'1'),
 (N'DefDocument', N'ShowCostCenter', N'True'),
 (N'DefDocument', N'ShowProject', N'True'),
 (N'Global', N'ChangeDigitShapes', N'False'),
 (N'Factor', N'WarehouseNo', N'1'),
 (N'Factor', N'EditByListDays', N'365'),
 (N'Warehouse', N'MaxWarehouseCount', N'2'),
 (N'Warehouse', N'WareNames(1)', N'انبار مرکزی'),
 (N'Warehouse', N'WareNames(2)', N'انبار شعبه'),
 (N'Warehouse', N'WareCodes(1)', N'1'),
 (N'Warehouse', N'WareCodes(2)', N'2'),
 (N'Warehouse', N'TotalAccountGoods', N'1,5,0,0'),
 (N'Warehouse', N'TotalAccountSell', N'4,9,0,0'),
 (N'Warehouse', N'TotalAccountFinal', N'5,10,0,0'),
 (N'Warehouse', N'MeanType', N'0'),
 (N'Warehouse', N'MohasebehStandard', N'0'),
 (N'POS', N'POSName', N'فروشگاه نمونه'),
 (N'POS', N'POSDiscription', N'فروش فروشگاهی'),
 (N'POS', N'SellerName', N'شرکت نمونه بازرگانی'),
 (N'POS', N'Note1', N'از خرید شما سپاسگزاریم'),
 (N'POS', N'UseCode', N'4'),
 (N'POS', N'CodeLen', N'4'),
 (N'POS', N'CashAccount', N'1,1,1,0'),
 (N'POS', N'SellAccount', N'4,9,0,0'),
 (N'POS', N'BankPOSAccount', N'1,2,2,0'),
 (N'POS', N'BankAccount', N'1,2,2,0'),
 (N'POS', N'DiscontAccount', N'4,12,0,0'),
 (N'POS', N'AddAccount', N'4,13,0,0'),
 (N'POS', N'OutAccount', N'3,14,0,0'),
 (N'POS', N'MissedAccount', N'5,11,0,0')
GO

-- The user (SecUser.Access: "Name=Value" pairs; -1 sets every right).
SET IDENTITY_INSERT dbo.SecUser ON
INSERT INTO dbo.SecUser (ID, UserName, Name, Title, Password, Access, Status, IsAdmin) VALUES
 (1, N'admin', N'مدیر', N'مدیر سیستم', N'admin',
  N'Account=-1;Document=-1;Reports=-1;Cheque=-1;Factor=-1;Kharid=-1;Warehouse=-1;POS=-1;Warehouses=1و2', 0, 1)
SET IDENTITY_INSERT dbo.SecUser OFF
GO

-- Units (SmallLists Type 1) and a special balance (Type 10: weight%(TotalID,ControlID,DetailID1,DetailID2,Type)
-- terms; cash 1-01 plus bank 1-02 = 258,000,000 with the note voucher, 257,000,000 without).
SET IDENTITY_INSERT dbo.SmallLists ON
INSERT INTO dbo.SmallLists (ID, [Type], Title, Value, Description) VALUES
 (1, 1, N'کیلوگرم', 0, N''),
 (2, 1, N'عدد', 0, N''),
 (3, 1, N'تن', 0, N''),
 (4, 10, N'نقدینگی صندوق و بانک', 0, N'100(1,1,0,0,0)100(1,2,0,0,0)')
SET IDENTITY_INSERT dbo.SmallLists OFF
GO

SET IDENTITY_INSERT dbo.AccCommittee ON
INSERT INTO dbo.AccCommittee (ID, Code, Title, [Type]) VALUES
 (1, N'1', N'ترازنامه‌ای', 0),
 (2, N'2', N'سود و زیانی', 0)
SET IDENTITY_INSERT dbo.AccCommittee OFF
GO

-- Total accounts. CreditType: 0 debit, 1 credit, 2 either.
SET IDENTITY_INSERT dbo.AccTotal ON
INSERT INTO dbo.AccTotal (ID, Code, Title, [Type], CreditType, CommitteRef, TitleNoSpace) VALUES
 (1, N'1', N'دارایی‌های جاری', 0, 0, 1, N'دارایی‌هایجاری'),
 (2, N'2', N'بدهی‌های جاری', 0, 1, 1, N'بدهی‌هایجاری'),
 (3, N'3', N'حقوق صاحبان سهام', 0, 1, 1, N'حقوقصاحبانسهام'),
 (4, N'4', N'درآمدها', 0, 1, 2, N'درآمدها'),
 (5, N'5', N'هزینه‌ها و خرید', 0, 0, 2, N'هزینه‌هاوخرید'),
 (6, N'6', N'اسناد دریافتنی', 0, 0, 1, N'اسناددریافتنی'),
 (7, N'7', N'اسناد پرداختنی', 0, 1, 1, N'اسنادپرداختنی')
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
 (11, N'02', N'هزینه‌های عمومی', 0, 0, 1, N'هزینه‌هایعمومی'),
 (12, N'02', N'تخفیفات فروش', 0, 0, 1, N'تخفیفاتفروش'),
 (13, N'03', N'درآمدهای متفرقه', 0, 1, 1, N'درآمدهایمتفرقه'),
 (14, N'02', N'برداشت', 0, 0, 1, N'برداشت')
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
 (0, 0), (1, 1), (1, 2), (1, 3), (1, 4), (1, 5), (2, 6), (2, 7), (3, 8), (3, 14), (4, 9), (4, 12), (4, 13), (5, 10), (5, 11), (6, 4), (7, 7)
GO

INSERT INTO dbo.AccControlDetail (ControlID, DetailID) VALUES
 (1, 1), (2, 2), (3, 3), (3, 4), (3, 5), (4, 3), (4, 4), (4, 5), (5, 6), (5, 7),
 (6, 3), (6, 4), (6, 5), (7, 4), (9, 6), (9, 7), (10, 6), (10, 7), (0, 8), (0, 9), (0, 10)
GO

INSERT INTO dbo.AccPersonInfo ([Type], AccID, Name, Family, MelliCode, FinancialCode, PostalCode, Tel1, Mobile, City, Address, Description) VALUES
 (2, 3, N'علی', N'رضایی', N'0098765432', N'', N'9876543210', N'031-32223344', N'09131111111', N'اصفهان', N'اصفهان، خیابان چهارباغ', N'مشتری عمده'),
 (2, 4, N'', N'شرکت پارس تجارت', N'', N'411199998888', N'1434567890', N'021-66554433', N'09122222222', N'تهران', N'تهران، خیابان انقلاب', N'تامین کننده برنج و روغن'),
 (2, 5, N'حسن', N'کریمی', N'0012345678', N'411111111111', N'1234567890', N'021-44556677', N'09123333333', N'تهران', N'تهران، خیابان آزادی، پلاک ۱۰', N'')
GO

-- Goods information, as the goods' own row (Type -1: by the four IDs) and as the row of their
-- level (Type 2 = first-level detail, AccID = the detail's ID) that the POS looks up by its
-- standard code (POS.UseCode 4, CodeLen 4: "10015" = 5 kg of 1001).
INSERT INTO dbo.AccWarehouseInfo ([Type], AccID, Price, Unit, Description, TotalID, ControlID, DetailID1, DetailID2, BarCode, IranCode, StandardCode, PriceSell, WareAddress, OrderPoint) VALUES
 (-1, 0, 32000, 1, N'برنج هاشمی درجه یک', 1, 5, 6, 0, N'6260000000011', N'2710000001', NULL, 45000, N'قفسه الف', 500),
 (-1, 0, 55000, 1, N'روغن نباتی ۱۶ کیلویی', 1, 5, 7, 0, N'6260000000028', N'2710000002', NULL, 62000, N'قفسه ب', 100),
 (2, 6, 32000, 1, N'برنج هاشمی درجه یک', 1, 5, 6, 0, NULL, NULL, N'1001', 45000, N'قفسه الف', 500),
 (2, 7, 55000, 1, N'روغن نباتی ۱۶ کیلویی', 1, 5, 7, 0, NULL, NULL, N'1002', 62000, N'قفسه ب', 100)
GO
