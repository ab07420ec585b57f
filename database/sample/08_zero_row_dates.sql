-- database: AccWin 1405
-- The zero rows (ID = 0) carry the first day of the fiscal year as their date, so that
-- "first date" lookups that do not leave them out (ORDER BY [Date] ASC) give the year's start.
UPDATE dbo.AccDocHeader SET DocDate = CONVERT(datetime, '2026/03/21', 111) WHERE ID = 0
UPDATE dbo.AccChequeIn SET ChequeDate = CONVERT(datetime, '2026/03/21', 111) WHERE ID = 0
UPDATE dbo.AccChequeOutItemInfo SET ChequeDate = CONVERT(datetime, '2026/03/21', 111) WHERE ID = 0
UPDATE dbo.AccChequeReceipt SET ChequeDate = CONVERT(datetime, '2026/03/21', 111) WHERE ID = 0
UPDATE dbo.AccFactor SET [Date] = CONVERT(datetime, '2026/03/21', 111) WHERE ID = 0
UPDATE dbo.AccWarehouse SET [Date] = CONVERT(datetime, '2026/03/21', 111) WHERE ID = 0
UPDATE dbo.POSMain SET [Date] = CONVERT(datetime, '2026/03/21', 111) WHERE ID = 0
GO
