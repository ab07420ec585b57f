-- database: AccWin 1405
-- Warehouse forms (InOROut 2 opening stock, 0 receipt, 1 issue). Rice in warehouse 1:
-- 1000 kg @ 30,000 (opening) + 2000 kg @ 33,000 = 3000 kg, 96,000,000, mean 32,000; issues
-- 500 kg and 1000 kg at that mean (16,000,000 and 32,000,000) leave 1500 kg worth 48,000,000.
-- Oil: 300 kg @ 55,000 in warehouse 1 (serials 1001..1300; 100 delivered, 50 being delivered)
-- and 100 kg @ 55,000 in warehouse 2: 400 kg, 22,000,000.

SET IDENTITY_INSERT dbo.AccWarehouse ON
INSERT INTO dbo.AccWarehouse (ID, InOROut, Number, UserNumber, [Date], WarehouseID, PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2,
                              Description, FromForm, FormID, Flags, UpdateDate, Updater) VALUES
 (1, 2, 1, 1, CONVERT(datetime, '2026/03/21', 111), 1, 0, 0, 0, 0, N'موجودی اول دوره', 0, 0, 0, CONVERT(datetime, '2026/03/21', 111), 1),
 (2, 0, 1, 1, CONVERT(datetime, '2026/04/04', 111), 1, 2, 6, 4, 0, N'رسید خرید برنج - فاکتور خرید 1', 1, 1, 0, CONVERT(datetime, '2026/04/04', 111), 1),
 (3, 0, 2, 2, CONVERT(datetime, '2026/04/21', 111), 1, 2, 6, 4, 0, N'رسید روغن نباتی', 0, 0, 0, CONVERT(datetime, '2026/04/21', 111), 1),
 (4, 1, 1, 1, CONVERT(datetime, '2026/04/30', 111), 1, 1, 3, 3, 0, N'حواله فروش برنج - فاکتور فروش 1', 1, 2, 0, CONVERT(datetime, '2026/04/30', 111), 1),
 (5, 1, 2, 2, CONVERT(datetime, '2026/07/23', 111), 1, 1, 3, 5, 0, N'حواله برنج - سفارش 1', 2, 1, 0, CONVERT(datetime, '2026/07/23', 111), 1),
 (6, 0, 1, 1, CONVERT(datetime, '2026/05/22', 111), 2, 2, 6, 4, 0, N'رسید روغن انبار شعبه', 0, 0, 0, CONVERT(datetime, '2026/05/22', 111), 1)
SET IDENTITY_INSERT dbo.AccWarehouse OFF
GO

SET IDENTITY_INSERT dbo.AccWarehouseDetails ON
INSERT INTO dbo.AccWarehouseDetails (ID, WarehouseID, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, Request, RequestUnit, NetPrice, TotalPrice,
                                     Value2, Unit2, Haml, Takhfif, VRequest, Description, [Date], SerialFrom, SerialTo, FactorID, ShowOrder, DocHeaderID, DocItemID, Updater) VALUES
 (1, 1, 1, 5, 6, 0, 1000, 1, 30000, 30000000, 0, 0, 0, 0, 1000, N'برنج هاشمی', CONVERT(datetime, '2026/03/21', 111), NULL, NULL, 0, 1, 1, 3, 1),
 (2, 2, 1, 5, 6, 0, 2000, 1, 33000, 66000000, 0, 0, 0, 0, 2000, N'برنج هاشمی', CONVERT(datetime, '2026/04/04', 111), NULL, NULL, 1, 1, 2, 5, 1),
 (3, 3, 1, 5, 7, 0, 300, 1, 55000, 16500000, 0, 0, 0, 0, NULL, N'روغن نباتی', CONVERT(datetime, '2026/04/21', 111), N'1001', N'1300', 0, 1, 0, 0, 1),
 (4, 4, 1, 5, 6, 0, 500, 1, 32000, 16000000, 0, 0, 0, 0, NULL, N'برنج هاشمی', CONVERT(datetime, '2026/04/30', 111), NULL, NULL, 2, 1, 0, 0, 1),
 (5, 5, 1, 5, 6, 0, 1000, 1, 32000, 32000000, 0, 0, 0, 0, NULL, N'برنج هاشمی', CONVERT(datetime, '2026/07/23', 111), NULL, NULL, 0, 1, 0, 0, 1),
 (6, 6, 1, 5, 7, 0, 100, 1, 55000, 5500000, 0, 0, 0, 0, NULL, N'روغن نباتی', CONVERT(datetime, '2026/05/22', 111), NULL, NULL, 0, 1, 0, 0, 1)
SET IDENTITY_INSERT dbo.AccWarehouseDetails OFF
GO

INSERT INTO dbo.AccWarehouseDelivery (WareDetailsID, VSerialFrom, VSerialTo, Request, DeliveryDate, Description, Flags, Updater) VALUES
 (3, N'1001', N'1100', 100, CONVERT(datetime, '2026/05/10', 111), N'تحویل شده', 1, 1),
 (3, N'1101', N'1150', 50, CONVERT(datetime, '2026/09/01', 111), N'در حال تحویل', 0, 1)
GO

-- A stock-take of warehouse 1: rice as computed, oil 5 kg short.
INSERT INTO dbo.WareCount (WarehouseID, TotalID, ControlID, DetailID1, DetailID2, Unit, Count1, Count2, Count3, ExistCount, [Date], Description, Updater) VALUES
 (1, 1, 5, 6, 0, 1, 1500, NULL, NULL, 1500, CONVERT(datetime, '2026/09/06', 111), N'انبارگردانی شهریور', 1),
 (1, 1, 5, 7, 0, 1, 295, NULL, NULL, 300, CONVERT(datetime, '2026/09/06', 111), N'انبارگردانی شهریور', 1)
GO

-- A product tree row: the goods 1-05-002 take 0.5 of 1-05-001 as a part.
INSERT INTO dbo.AccWareProductTree (MainTotalID, MainControlID, MainDetailID1, MainDetailID2, MainUnit, TotalID, ControlID, DetailID1, DetailID2, Unit, Value, [Type], WarehouseNo, Updater) VALUES
 (1, 5, 7, 0, 1, 1, 5, 6, 0, 1, 0.5, 0, 1, 1)
GO
