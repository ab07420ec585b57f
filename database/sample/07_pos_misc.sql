-- database: AccWin 1405
-- POS sales of cash desk «صندوق 1» on 1405/09/20: sale 1 (open): 5 kg rice x 48,000 + 2 kg oil
-- x 65,000 = 370,000, discount 10,000, paid 200,000 cash + 160,000 card; sale 2: 1 kg rice
-- 48,000 by card, settled by drawer movement 1. Also a live-hen record and a calendar note.

SET IDENTITY_INSERT dbo.POSMain ON
INSERT INTO dbo.POSMain (ID, POSNo, Number, [Date], Description, Discont, [Type], PayPOS, PayCash, UpdateDate, Updater, CashDate, Status, CashName, CashIDPay, CashIDPos, CashIDCredit, PersonName, CashID) VALUES
 (1, 1, 1, CONVERT(datetime, '2026/12/11', 111), N'فروش فروشگاهی', 10000, 0, 160000, 200000, CONVERT(datetime, '2026/12/11', 111), 1, NULL, 0, N'صندوق 1', NULL, NULL, NULL, N'', 0),
 (2, 1, 2, CONVERT(datetime, '2026/12/11', 111), N'فروش فروشگاهی', 0, 0, 48000, 0, CONVERT(datetime, '2026/12/11', 111), 1, CONVERT(datetime, '2026/12/11', 111), 0, N'صندوق 1', 0, 1, 0, N'', 1)
SET IDENTITY_INSERT dbo.POSMain OFF
GO

INSERT INTO dbo.POSDetail (MainID, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, Request, NetPrice, TotalPrice, Status, Updater, Unit, [Date], Number) VALUES
 (1, 1, 5, 6, 0, 5, 48000, 240000, 0, 1, 1, CONVERT(datetime, '2026/12/11', 111), 1),
 (1, 1, 5, 7, 0, 2, 65000, 130000, 0, 1, 1, CONVERT(datetime, '2026/12/11', 111), 1),
 (2, 1, 5, 6, 0, 1, 48000, 48000, 0, 1, 1, CONVERT(datetime, '2026/12/11', 111), 2)
GO

SET IDENTITY_INSERT dbo.POSCash ON
INSERT INTO dbo.POSCash (ID, CashDate, Action, Value, UpdateDate, Updater, Inserter, DocHeaderID, DocItemID, CashName) VALUES
 (1, CONVERT(datetime, '2026/12/11', 111), 1, 48000, CONVERT(datetime, '2026/12/11', 111), 1, 1, NULL, NULL, N'صندوق 1')
SET IDENTITY_INSERT dbo.POSCash OFF
GO

INSERT INTO dbo.Chicken (Number, OrderDate, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, SellerTotalID, SellerControlID, SellerDetailID1, SellerDetailID2,
                         BuyerTotalID, BuyerControlID, BuyerDetailID1, BuyerDetailID2, Request, Box, EachBox, SellPrice, BuyPrice, SellType, BuyType, SellDays, BuyDays,
                         TruckNo, TruckDate, Morghdari, MelliCode, City, Destination, Description, ControlA, Updater) VALUES
 (1, CONVERT(datetime, '2026/09/01', 111), 1, 5, 6, 0, 2, 6, 4, 0, 1, 3, 5, 0, 2000, 200, 10, 80000, 75000, 1, 1, 7, 7,
  N'33د444-33', CONVERT(datetime, '2026/09/01', 111), N'مرغداری نمونه', N'0012345678', N'تهران', N'تهران', N'مرغ زنده', 1, 1)
GO

INSERT INTO dbo.UserNotes (UserID, NoteDate, Subject, Description, Status, InsertDate, Inserter) VALUES
 (1, CONVERT(datetime, '2026/12/22', 111), N'سررسید چک 654321', N'چک حسن کریمی به مبلغ 20,000,000 ریال', 0, CONVERT(datetime, '2026/12/11', 111), 1)
GO
