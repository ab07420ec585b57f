-- database: AccWin 1405
-- Vouchers of 1405 (1 to 3 made permanent: IsPermanent 0). Amounts in rials; sums to check by hand (notes, voucher 9, left out):
--   cash 1-01-001 D 50,000,000 C 3,000,000 -> 47,000,000 D; bank 1-02-001 D 215,000,000 C 5,000,000 -> 210,000,000 D
--   1-03-001 علی رضایی D 22,500,000 C 15,000,000 -> 7,500,000 D; 1-03-003 حسن کریمی D 46,000,000 C 20,000,000 -> 26,000,000 D
--   1-04-001 D 15,000,000 C 15,000,000 -> 0; 1-04-003 D 20,000,000; stock 1-05-001 D 30,000,000
--   2-01-002 D 55,000,000 C 66,000,000 -> 11,000,000 C; 2-02-002 C 50,000,000; capital 3-01 C 280,000,000
--   sales 4-01-001 C 68,500,000; purchases 5-01-001 D 66,000,000; expenses 5-02 D 3,000,000
--   totals: 1: D 398,500,000 C 58,000,000; 2: D 55,000,000 C 116,000,000; 3: C 280,000,000;
--           4: C 68,500,000; 5: D 69,000,000; all: D = C = 522,500,000
-- With the note voucher: cash D 51,000,000 and capital C 281,000,000.
-- Voucher 11 (cheque 7002) has no issued-cheque record: the faulty cheque ChequeErrors finds.
-- Cheque lines are described as the cheque forms write them, in Language.StandardText's form
-- (ی, ک; digits 0-9): "دریافت چک <no> ⁄ <dd-MM-yyyy> <person>" on both lines of a received cheque,
-- "وصول چک دریافتی <no> ⁄ <dd-MM-yyyy>", "چک پرداختی <no> / <date>".

SET IDENTITY_INSERT dbo.AccDocHeader ON
INSERT INTO dbo.AccDocHeader (ID, Number, UserNumber, DocDate, DocValue, Description, Flags, IsPermanent, UpdateDate, Updater, DocDatePer) VALUES
 (1, 1, 1, CONVERT(datetime, '2026/03/21', 111), 280000000, N'سند افتتاحیه', 2, 0, CONVERT(datetime, '2026/03/21', 111), 1, N'1405/01/01'),
 (2, 2, 2, CONVERT(datetime, '2026/04/04', 111), 66000000, N'خرید برنج از شرکت پارس تجارت - فاکتور خرید 1', 1, 0, CONVERT(datetime, '2026/04/04', 111), 1, N'1405/01/15'),
 (3, 3, 3, CONVERT(datetime, '2026/04/30', 111), 22500000, N'فروش برنج به علی رضایی - فاکتور فروش 1', 1, 0, CONVERT(datetime, '2026/04/30', 111), 1, N'1405/02/10'),
 (4, 4, 4, CONVERT(datetime, '2026/05/10', 111), 15000000, N'دریافت چک 123456 از علی رضایی', 1, 1, CONVERT(datetime, '2026/05/10', 111), 1, N'1405/02/20'),
 (5, 5, 5, CONVERT(datetime, '2026/05/26', 111), 40000000, N'پرداخت چک 7001 به شرکت پارس تجارت', 1, 1, CONVERT(datetime, '2026/05/26', 111), 1, N'1405/03/05'),
 (6, 6, 6, CONVERT(datetime, '2026/05/31', 111), 3000000, N'هزینه‌های عمومی', 1, 1, CONVERT(datetime, '2026/05/31', 111), 1, N'1405/03/10'),
 (7, 7, 7, CONVERT(datetime, '2026/07/06', 111), 15000000, N'وصول چک 123456', 1, 1, CONVERT(datetime, '2026/07/06', 111), 1, N'1405/04/15'),
 (8, 8, 8, CONVERT(datetime, '2026/07/23', 111), 46000000, N'فروش برنج - سفارش 1 خودرو 1', 1, 1, CONVERT(datetime, '2026/07/23', 111), 1, N'1405/05/01'),
 (9, 9, 9, CONVERT(datetime, '2026/08/01', 111), 1000000, N'یادداشت: افزایش سرمایه در دست اقدام', 0, 1, CONVERT(datetime, '2026/08/01', 111), 1, N'1405/05/10'),
 (10, 10, 10, CONVERT(datetime, '2026/08/23', 111), 20000000, N'دریافت چک 654321 از حسن کریمی', 1, 1, CONVERT(datetime, '2026/08/23', 111), 1, N'1405/06/01'),
 (11, 11, 11, CONVERT(datetime, '2026/09/01', 111), 10000000, N'پرداخت چک 7002 به شرکت پارس تجارت', 1, 1, CONVERT(datetime, '2026/09/01', 111), 1, N'1405/06/10'),
 (12, 12, 12, CONVERT(datetime, '2026/09/06', 111), 5000000, N'پرداخت پایا به شرکت پارس تجارت', 1, 1, CONVERT(datetime, '2026/09/06', 111), 1, N'1405/06/15')
SET IDENTITY_INSERT dbo.AccDocHeader OFF
GO

-- RelationTable: 2 truck of an order, 3 received cheque, 4 its cashing, 6 issued cheque,
-- 12 / 13 invoice / invoice line. FormData: the cash (line 14) and Paya (line 26) records.
SET IDENTITY_INSERT dbo.AccDocItem ON
INSERT INTO dbo.AccDocItem (ID, HeaderID, TotalID, ControlID, DetailID1, DetailID2, Credit, Debit, Description, ShowOrder, RelationID, UpdateDate, Updater, RelationTable, RelationTableID, Confirmed, Flags, FormData, CostCenter, Project) VALUES
 (1, 1, 1, 1, 1, 0, 0, 50000000, N'موجودی اول دوره صندوق', 1, 1, CONVERT(datetime, '2026/03/21', 111), 1, 0, 0, 0, 0, N'', 0, 0),
 (2, 1, 1, 2, 2, 0, 0, 200000000, N'موجودی اول دوره بانک ملت', 2, 1, CONVERT(datetime, '2026/03/21', 111), 1, 0, 0, 0, 0, N'', 0, 0),
 (3, 1, 1, 5, 6, 0, 0, 30000000, N'موجودی اول دوره برنج 1000 کیلوگرم', 3, 1, CONVERT(datetime, '2026/03/21', 111), 1, 0, 0, 0, 0, N'', 0, 0),
 (4, 1, 3, 8, 0, 0, 280000000, 0, N'سرمایه اول دوره', 4, 1, CONVERT(datetime, '2026/03/21', 111), 1, 0, 0, 0, 0, N'', 0, 0),
 (5, 2, 5, 10, 6, 0, 0, 66000000, N'خرید 2000 کیلوگرم برنج', 1, 1, CONVERT(datetime, '2026/04/04', 111), 1, 13, 1, 0, 0, N'', 0, 0),
 (6, 2, 2, 6, 4, 0, 66000000, 0, N'بابت فاکتور خرید 1', 2, 1, CONVERT(datetime, '2026/04/04', 111), 1, 12, 1, 0, 0, N'', 0, 0),
 (7, 3, 1, 3, 3, 0, 0, 22500000, N'فروش 500 کیلوگرم برنج - فاکتور فروش 1', 1, 1, CONVERT(datetime, '2026/04/30', 111), 1, 12, 2, 0, 0, N'', 8, 0),
 (8, 3, 4, 9, 6, 0, 22500000, 0, N'فروش 500 کیلوگرم برنج', 2, 1, CONVERT(datetime, '2026/04/30', 111), 1, 13, 2, 0, 0, N'', 8, 0),
 (9, 4, 1, 4, 3, 0, 0, 15000000, N'دریافت چک 123456 ⁄ 15-04-1405 علی رضایی', 1, 1, CONVERT(datetime, '2026/05/10', 111), 1, 3, 1, 0, 0, N'', 0, 0),
 (10, 4, 1, 3, 3, 0, 15000000, 0, N'دریافت چک 123456 ⁄ 15-04-1405 علی رضایی', 2, 1, CONVERT(datetime, '2026/05/10', 111), 1, 3, 1, 0, 0, N'', 0, 0),
 (11, 5, 2, 6, 4, 0, 0, 40000000, N'پرداخت چک 7001 / 1405/05/01 شرکت پارس تجارت', 1, 1, CONVERT(datetime, '2026/05/26', 111), 1, 6, 1, 0, 0, N'', 0, 0),
 (12, 5, 2, 7, 4, 0, 40000000, 0, N'چک پرداختی 7001 / 1405/05/01 بانک ملت', 2, 1, CONVERT(datetime, '2026/05/26', 111), 1, 6, 1, 0, 0, N'', 0, 0),
 (13, 6, 5, 11, 0, 0, 0, 3000000, N'هزینه ایاب و ذهاب', 1, 1, CONVERT(datetime, '2026/05/31', 111), 1, 0, 0, 0, 0, N'', 9, 10),
 (14, 6, 1, 1, 1, 0, 3000000, 0, N'پرداخت نقدی هزینه ایاب و ذهاب', 2, 1, CONVERT(datetime, '2026/05/31', 111), 1, 19, 0, 0, 0, N'Cash2;2026/05/31;3000000;0;0;0;5;11;0;0;;1', 9, 10),
 (15, 7, 1, 2, 2, 0, 0, 15000000, N'وصول چک دریافتی 123456 ⁄ 15-04-1405', 1, 1, CONVERT(datetime, '2026/07/06', 111), 1, 4, 1, 0, 0, N'', 0, 0),
 (16, 7, 1, 4, 3, 0, 15000000, 0, N'وصول چک دریافتی 123456 ⁄ 15-04-1405', 2, 1, CONVERT(datetime, '2026/07/06', 111), 1, 4, 1, 0, 0, N'', 0, 0),
 (17, 8, 1, 3, 5, 0, 0, 46000000, N'فروش 1000 کیلوگرم برنج - سفارش 1', 1, 1, CONVERT(datetime, '2026/07/23', 111), 1, 2, 1, 0, 0, N'', 8, 0),
 (18, 8, 4, 9, 6, 0, 46000000, 0, N'فروش برنج - سفارش 1 خودرو 12ع345-11', 2, 1, CONVERT(datetime, '2026/07/23', 111), 1, 2, 1, 0, 0, N'', 8, 0),
 (19, 9, 1, 1, 1, 0, 0, 1000000, N'یادداشت', 1, 1, CONVERT(datetime, '2026/08/01', 111), 1, 0, 0, 0, 0, N'', 0, 0),
 (20, 9, 3, 8, 0, 0, 1000000, 0, N'یادداشت', 2, 1, CONVERT(datetime, '2026/08/01', 111), 1, 0, 0, 0, 0, N'', 0, 0),
 (21, 10, 1, 4, 5, 0, 0, 20000000, N'دریافت چک 654321 ⁄ 01-10-1405 حسن کریمی', 1, 1, CONVERT(datetime, '2026/08/23', 111), 1, 3, 2, 0, 0, N'', 0, 0),
 (22, 10, 1, 3, 5, 0, 20000000, 0, N'دریافت چک 654321 ⁄ 01-10-1405 حسن کریمی', 2, 1, CONVERT(datetime, '2026/08/23', 111), 1, 3, 2, 0, 0, N'', 0, 0),
 (23, 11, 2, 6, 4, 0, 0, 10000000, N'پرداخت چک 7002 / 1405/07/01 شرکت پارس تجارت', 1, 1, CONVERT(datetime, '2026/09/01', 111), 1, 0, 0, 0, 0, N'', 0, 0),
 (24, 11, 2, 7, 4, 0, 10000000, 0, N'چک پرداختی 7002 / 1405/07/01 بانک ملت', 2, 1, CONVERT(datetime, '2026/09/01', 111), 1, 0, 0, 0, 0, N'', 0, 0),
 (25, 12, 2, 6, 4, 0, 0, 5000000, N'پرداخت پایا به شرکت پارس تجارت', 1, 1, CONVERT(datetime, '2026/09/06', 111), 1, 19, 0, 0, 0, N'', 0, 0),
 (26, 12, 1, 2, 2, 0, 5000000, 0, N'حواله پایا PY-778899', 2, 1, CONVERT(datetime, '2026/09/06', 111), 1, 19, 0, 0, 0, N'Paya2;2026/09/06;5000000;1;0;0;2;6;4;0;PY-778899;1', 0, 0)
SET IDENTITY_INSERT dbo.AccDocItem OFF
GO

-- Goods quantities beside the sales line of voucher 3.
INSERT INTO dbo.AccSelAndBuyForm1 (TotalID, ControlID, DetailID1, DetailID2, Value, Unit, Price, TimeType, [Time], Description, DocItemID, FactorNo, WarehouseNo) VALUES
 (1, 5, 6, 0, 500, 1, 45000, 0, 0, N'فروش برنج', 8, 1, 1)
GO
