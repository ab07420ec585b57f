-- Views the program reads. Account titles come from the lowest level that is set
-- (COALESCE over the joined levels; ID 0 joins no row). Persian dates through dbo.FARSI_DATE2.

-- Voucher lines with their voucher and account names: the base of the ledgers and journals.
CREATE VIEW dbo.AccDocumentGoods
AS
SELECT CAST(0 AS bit) AS Selected,
       h.DocDate, dbo.FARSI_DATE2(h.DocDate) AS DocDatePer,
       h.Number, h.UserNumber, h.ID, h.Flags AS DocType, h.Flags, h.IsPermanent,
       h.Description AS DocDescription,
       i.ID AS ItemID, i.TotalID, i.ControlID, i.DetailID1, i.DetailID2,
       i.Debit, i.Credit, i.Debit - i.Credit AS Rem,
       i.Description, i.RelationID, i.ShowOrder, i.CostCenter, i.Project, i.Confirmed,
       i.RelationTable, i.RelationTableID, i.FormData, i.UpdateDate, i.Updater,
       t.Code AS TotalCode, t.Title AS TotalTitle,
       c.Code AS ControlCode, c.Title AS ControlTitle,
       d1.Code AS DetailCode1, d1.Title AS Detail1Title,
       d2.Code AS DetailCode2, d2.Title AS Detail2Title,
       COALESCE(d2.Code, d1.Code, c.Code, t.Code, N'') AS DetailCode,
       COALESCE(d2.Title, d1.Title, c.Title, t.Title, N'') AS AccTitle,
       dbo.AccCode(i.TotalID, i.ControlID, i.DetailID1, i.DetailID2) AS Code,
       dbo.AccCode(i.TotalID, i.ControlID, 0, 0) AS Code1,
       dbo.AccCode(i.TotalID, i.ControlID, i.DetailID1, i.DetailID2) AS Code2,
       g.Code AS gCode, g.Title AS gTitle,
       t.Code AS tCode, t.Title AS tTitle,
       c.Code AS cCode, c.Title AS cTitle,
       d1.Code AS d1Code, d1.Title AS d1Title,
       d2.Code AS d2Code, d2.Title AS d2Title,
       cc.Code AS ccCode, cc.Title AS ccTitle,
       pr.Code AS prCode, pr.Title AS prTitle,
       COALESCE(b.TempNumber, h.Number) AS TempNumber,
       COALESCE(b.TempDate, h.DocDate) AS TempDate
FROM dbo.AccDocItem AS i
     INNER JOIN dbo.AccDocHeader AS h ON h.ID = i.HeaderID
     LEFT OUTER JOIN dbo.AccTotal AS t ON t.ID = i.TotalID
     LEFT OUTER JOIN dbo.AccControl AS c ON c.ID = i.ControlID
     LEFT OUTER JOIN dbo.AccDetail AS d1 ON d1.ID = i.DetailID1
     LEFT OUTER JOIN dbo.AccDetail AS d2 ON d2.ID = i.DetailID2
     LEFT OUTER JOIN dbo.AccCommittee AS g ON g.ID = t.CommitteRef
     LEFT OUTER JOIN dbo.AccDetail AS cc ON cc.ID = i.CostCenter
     LEFT OUTER JOIN dbo.AccDetail AS pr ON pr.ID = i.Project
     LEFT OUTER JOIN dbo.TempBreifByDate AS b ON b.HeaderID = h.ID
WHERE i.ID <> 0 AND h.ID <> 0
GO

-- The same lines for the second-phase readers (ledgers of several companies, electronic books,
-- persons' positions).
CREATE VIEW dbo.AccDocumentGoodsPhase2
AS
SELECT * FROM dbo.AccDocumentGoods
GO

-- Voucher lines for printing vouchers: exactly the columns of dsReports.ViwDocument (DocPrintPanel
-- copies a filled row's ItemArray into a typed row).
CREATE VIEW dbo.ViwDocument
AS
SELECT h.Number, h.UserNumber, h.DocDate, h.DocValue, h.Description AS Expr, h.Flags, h.IsPermanent,
       i.ID, i.HeaderID, i.TotalID, i.ControlID, i.DetailID1, i.DetailID2, i.Credit, i.Debit,
       i.Description, i.ShowOrder, i.RelationID, i.UpdateDate, i.Updater,
       dbo.FARSI_DATE2(h.DocDate) AS DocDatePer, CAST(0 AS bit) AS Selected,
       h.Description AS DocDescription,
       dbo.AccCode(i.TotalID, i.ControlID, i.DetailID1, i.DetailID2) AS AccountCode,
       COALESCE(d2.Title, d1.Title, c.Title, t.Title, N'') AS AccountName,
       CAST(CASE WHEN i.Debit > 0 THEN 1 ELSE 0 END AS bit) AS IsDebit,
       i.Confirmed
FROM dbo.AccDocItem AS i
     INNER JOIN dbo.AccDocHeader AS h ON h.ID = i.HeaderID
     LEFT OUTER JOIN dbo.AccTotal AS t ON t.ID = i.TotalID
     LEFT OUTER JOIN dbo.AccControl AS c ON c.ID = i.ControlID
     LEFT OUTER JOIN dbo.AccDetail AS d1 ON d1.ID = i.DetailID1
     LEFT OUTER JOIN dbo.AccDetail AS d2 ON d2.ID = i.DetailID2
GO

-- Cash receipts and payments: voucher lines whose FormData starts with 'Cash' (see dbo.GetFormdataItem).
CREATE VIEW dbo.ViwCashinoutList
AS
SELECT i.ID, i.HeaderID, h.Number AS DocNumber, h.DocDate, dbo.FARSI_DATE2(h.DocDate) AS DocDatePer,
       CAST(dbo.FormdataNumber(SUBSTRING(i.FormData, 5, 1000), 0) AS int) AS CashType,
       CASE WHEN dbo.GetFormdataItem(i.FormData, 1) = N'' THEN h.DocDate
            ELSE CONVERT(datetime, dbo.GetFormdataItem(i.FormData, 1), 111) END AS FormDate,
       dbo.ValueOfCashInFormdata(i.FormData) AS Value,
       CAST(dbo.FormdataNumber(i.FormData, 3) AS int) AS Status,
       dbo.ForTypeOfCashInFormdata(i.FormData) AS ForType,
       dbo.ForIDOfCashInFormdata(i.FormData) AS ForID,
       CAST(dbo.FormdataNumber(i.FormData, 6) AS int) AS OtherTotalID,
       CAST(dbo.FormdataNumber(i.FormData, 7) AS int) AS OtherControlID,
       CAST(dbo.FormdataNumber(i.FormData, 8) AS int) AS OtherDetailID1,
       CAST(dbo.FormdataNumber(i.FormData, 9) AS int) AS OtherDetailID2,
       dbo.GetFormdataItem(i.FormData, 10) AS Reference,
       CAST(dbo.FormdataNumber(i.FormData, 11) AS int) AS Number,
       i.TotalID, i.ControlID, i.DetailID1, i.DetailID2, i.Debit, i.Credit, i.Description,
       i.RelationID, i.FormData, i.UpdateDate, i.Updater,
       dbo.AccTitle(i.TotalID, i.ControlID, i.DetailID1, i.DetailID2) AS AccTitle,
       CAST(0 AS bit) AS Selected
FROM dbo.AccDocItem AS i
     INNER JOIN dbo.AccDocHeader AS h ON h.ID = i.HeaderID
WHERE LEFT(i.FormData, 4) = N'Cash'
GO

-- Paya transfers in and out: voucher lines whose FormData starts with 'Paya'.
CREATE VIEW dbo.ViwPayainoutList
AS
SELECT i.ID, i.HeaderID, h.Number AS DocNumber, h.DocDate, dbo.FARSI_DATE2(h.DocDate) AS DocDatePer,
       CAST(dbo.FormdataNumber(SUBSTRING(i.FormData, 5, 1000), 0) AS int) AS PayaType,
       CASE WHEN dbo.GetFormdataItem(i.FormData, 1) = N'' THEN h.DocDate
            ELSE CONVERT(datetime, dbo.GetFormdataItem(i.FormData, 1), 111) END AS FormDate,
       dbo.ValueOfPayaInFormdata(i.FormData) AS Value,
       CAST(dbo.FormdataNumber(i.FormData, 3) AS int) AS Status,
       dbo.ForTypeOfPayaInFormdata(i.FormData) AS ForType,
       dbo.ForIDOfPayaInFormdata(i.FormData) AS ForID,
       CAST(dbo.FormdataNumber(i.FormData, 6) AS int) AS OtherTotalID,
       CAST(dbo.FormdataNumber(i.FormData, 7) AS int) AS OtherControlID,
       CAST(dbo.FormdataNumber(i.FormData, 8) AS int) AS OtherDetailID1,
       CAST(dbo.FormdataNumber(i.FormData, 9) AS int) AS OtherDetailID2,
       dbo.GetFormdataItem(i.FormData, 10) AS Reference,
       CAST(dbo.FormdataNumber(i.FormData, 11) AS int) AS Number,
       i.TotalID, i.ControlID, i.DetailID1, i.DetailID2, i.Debit, i.Credit, i.Description,
       i.RelationID, i.FormData, i.UpdateDate, i.Updater,
       dbo.AccTitle(i.TotalID, i.ControlID, i.DetailID1, i.DetailID2) AS AccTitle,
       CAST(0 AS bit) AS Selected
FROM dbo.AccDocItem AS i
     INNER JOIN dbo.AccDocHeader AS h ON h.ID = i.HeaderID
WHERE LEFT(i.FormData, 4) = N'Paya'
GO

-- Live-hen records with the names of their accounts and the voucher number.
CREATE VIEW dbo.viwChicken
AS
SELECT ch.*,
       dbo.AccTitle(ch.OrderTotalID, ch.OrderControlID, ch.OrderDetailID1, ch.OrderDetailID2) AS OrderTitle,
       dbo.AccTitle(ch.SellerTotalID, ch.SellerControlID, ch.SellerDetailID1, ch.SellerDetailID2) AS SellerTitle,
       dbo.AccTitle(ch.BuyerTotalID, ch.BuyerControlID, ch.BuyerDetailID1, ch.BuyerDetailID2) AS BuyerTitle,
       dbo.AccTitle(ch.TruckTotalID, ch.TruckControlID, ch.TruckDetailID1, ch.TruckDetailID2) AS TruckTitle,
       dbo.FARSI_DATE2(ch.OrderDate) AS OrderDatePer,
       h.Number AS DocNumber,
       CAST(0 AS bit) AS Selected
FROM dbo.Chicken AS ch
     LEFT OUTER JOIN dbo.AccDocHeader AS h ON h.ID = ch.DocHeaderID AND ch.DocHeaderID <> 0
GO

-- Cheques written freely in voucher lines, with their voucher.
CREATE VIEW dbo.ViewChequeFreeReport
AS
SELECT f.ID, f.ChequeNo, f.ChequeDate, dbo.FARSI_DATE2(f.ChequeDate) AS ChequeDatePer, f.ChequeValue,
       f.BankName, f.Description, f.Status, f.DocItemID, f.CashDocItemID,
       f.DebitTotalID, f.DebitControlID, f.DebitDetailID1, f.DebitDetailID2,
       f.CreditTotalID, f.CreditControlID, f.CreditDetailID1, f.CreditDetailID2,
       i.HeaderID AS DocHeaderID, h.Number AS DocNumber, i.RelationID AS DocItemRelationID,
       i.Description AS ItemDescription, f.UpdateDate, f.Updater, CAST(0 AS bit) AS Selected
FROM dbo.AccChequeFree AS f
     LEFT OUTER JOIN dbo.AccDocItem AS i ON i.ID = f.DocItemID AND f.DocItemID <> 0
     LEFT OUTER JOIN dbo.AccDocHeader AS h ON h.ID = i.HeaderID
WHERE f.ID <> 0
GO

-- Received cheques with the numbers of the vouchers that recorded and cashed them (the cheque
-- error forms' table mapping).
CREATE VIEW dbo.ViewChequeInReport
AS
SELECT c.ID, c.DebitTotalID, c.DebitControlID, c.DebitDetailID1, c.DebitDetailID2,
       c.CreditTotalID, c.CreditControlID, c.CreditDetailID1, c.CreditDetailID2,
       h.Number AS DocNumber, c.DocItemRelationID, c.BankName, c.BankBranch, c.ChequeNo, c.ChequeDate, c.ChequeValue,
       c.Description, CAST(CASE WHEN c.Status = 1 THEN 1 ELSE 0 END AS bit) AS Cashed, c.CashDate,
       ch.Number AS CashDocNumber, c.CashItemRelationID, c.UpdateDate, c.Updater,
       dbo.FARSI_DATE2(c.ChequeDate) AS ChequeDatePer, CAST(0 AS bit) AS Selected
FROM dbo.AccChequeIn AS c
     LEFT OUTER JOIN dbo.AccDocItem AS i ON i.ID = c.DocItemID AND c.DocItemID <> 0
     LEFT OUTER JOIN dbo.AccDocHeader AS h ON h.ID = i.HeaderID
     LEFT OUTER JOIN dbo.AccDocItem AS ci ON ci.ID = c.CashDocItemID AND c.CashDocItemID <> 0
     LEFT OUTER JOIN dbo.AccDocHeader AS ch ON ch.ID = ci.HeaderID
WHERE c.ID <> 0
GO

-- Sums of the voucher lines per account (SharedData.daAccValuesInDocs reads the same).
CREATE VIEW dbo.AccValuesInDocs
AS
SELECT TotalID, ControlID, DetailID1, DetailID2, SUM(Debit) AS Debit, SUM(Credit) AS Credit
FROM dbo.AccDocItem
WHERE ID <> 0
GROUP BY TotalID, ControlID, DetailID1, DetailID2
GO

-- ---------------------------------------------------------------------------------------------
-- Invoices

-- Invoice lines with the goods' names and units.
CREATE VIEW dbo.ViwAccFactorDetail
AS
SELECT fd.*,
       COALESCE(d2.Title, d1.Title, c.Title, t.Title, N'') AS OrderTitle,
       dbo.AccCode(fd.OrderTotalID, fd.OrderControlID, fd.OrderDetailID1, fd.OrderDetailID2) AS OrderCode,
       u1.Title AS UnitName, u2.Title AS Unit2Name,
       ISNULL(fd.Discont, 0) AS DiscontTotal,
       ISNULL(fd.Avarez, 0) + ISNULL(fd.Maliat, 0) AS MaliatAvarez,
       fd.TotalPrice - ISNULL(fd.Discont, 0) + ISNULL(fd.Avarez, 0) + ISNULL(fd.Maliat, 0) AS GrandTotal,
       fd.TotalPrice AS SumInFactor
FROM dbo.AccFactorDetail AS fd
     LEFT OUTER JOIN dbo.AccTotal AS t ON t.ID = fd.OrderTotalID
     LEFT OUTER JOIN dbo.AccControl AS c ON c.ID = fd.OrderControlID
     LEFT OUTER JOIN dbo.AccDetail AS d1 ON d1.ID = fd.OrderDetailID1
     LEFT OUTER JOIN dbo.AccDetail AS d2 ON d2.ID = fd.OrderDetailID2
     LEFT OUTER JOIN dbo.SmallLists AS u1 ON u1.ID = fd.RequestUnit AND fd.RequestUnit <> 0
     LEFT OUTER JOIN dbo.SmallLists AS u2 ON u2.ID = fd.Unit2 AND fd.Unit2 <> 0
GO

-- One row per invoice line with the invoice's columns (FactorNo = the invoice's ID;
-- FactorDiscont / FactorAvarez = the invoice-level values; Discont / Avarez / Maliat /
-- TotalPrice = the line's). An invoice without lines gives one row with zero amounts.
CREATE VIEW dbo.viwAccFactor
AS
SELECT f.ID AS FactorNo, f.[Type], f.Number, f.UserNumber, f.[Date], dbo.FARSI_DATE2(f.[Date]) AS DatePer,
       f.SeriallID, f.PersonTotalID, f.PersonControlID, f.PersonDetailID1, f.PersonDetailID2,
       COALESCE(f.PersonName, dbo.AccTitle(f.PersonTotalID, f.PersonControlID, f.PersonDetailID1, f.PersonDetailID2)) AS PersonName,
       f.PersonAddress, f.PersonFinancialCode, f.PersonTel, f.PersonFax, f.PersonEmail, f.PersonWeb,
       f.PersonCodePosti, f.PersonSabt, f.PersonShenase, f.Description,
       ISNULL(fd.Discont, 0) AS Discont, f.DiscontIsPercent, f.Discont AS FactorDiscont,
       f.DiscontTotalID, f.DiscontControlID, f.DiscontDetailID1, f.DiscontDetailID2,
       ISNULL(fd.Avarez, 0) AS Avarez, ISNULL(fd.Maliat, 0) AS Maliat, f.Avarez AS FactorAvarez, f.AvarezIsPercent,
       f.AvarezTotalID, f.AvarezControlID, f.AvarezDetailID1, f.AvarezDetailID2,
       f.Haml, f.HamlIsPercent, f.HamlTotalID, f.HamlControlID, f.HamlDetailID1, f.HamlDetailID2,
       f.VizitorTotalID, f.VizitorControlID, f.VizitorDetailID1, f.VizitorDetailID2,
       f.PayType, f.PayTime, f.Paid, f.PaiedPrice, f.IsPermanent,
       f.WarehouseID, f.WareOutID, f.FromWarehouse, f.SellType, f.CostCenter, f.Project,
       f.Taxid, f.Irtaxid, f.TaxUID, f.UID, f.TaxIns, f.IrID, f.UpdateDate, f.Updater,
       fd.ID AS DetailID, fd.OrderTotalID, fd.OrderControlID, fd.OrderDetailID1, fd.OrderDetailID2,
       ISNULL(fd.Request, 0) AS Request, ISNULL(fd.NetPrice, 0) AS NetPrice,
       ISNULL(fd.TotalPrice, 0) AS TotalPrice, fd.WarehouseNo, fd.DocItemID,
       f.ID AS FactorID, fd.RequestUnit, u1.Title AS UnitName
FROM dbo.AccFactor AS f
     LEFT OUTER JOIN dbo.AccFactorDetail AS fd ON fd.FactorID = f.ID
     LEFT OUTER JOIN dbo.SmallLists AS u1 ON u1.ID = fd.RequestUnit AND fd.RequestUnit <> 0
WHERE f.ID <> 0
GO

-- Invoice lines with their invoice (the invoice reports). [Type] and FormType are the invoice's kind
-- (AccTypes.FactorType: 0 pro forma, 1 sales invoice, 2 sales return, 4 unofficial, 8 purchase, as
-- FactorPanel's boxes filter them). Discont / Avarez / Haml with
-- *IsPercent are the invoice's; DetailDiscontDivided is the invoice's discount amount shared over
-- its lines by value; DetailDiscont / DetailAvarez / DetailMaliat are the line's own amounts.
CREATE VIEW dbo.ViwAccFactorFactorDetail
AS
SELECT f.[Type],
       f.[Type] AS FormType, f.Number, f.UserNumber, f.[Date], dbo.FARSI_DATE2(f.[Date]) AS DatePer,
       fd.FactorID, fd.ID,
       f.PersonTotalID, f.PersonControlID, f.PersonDetailID1, f.PersonDetailID2,
       COALESCE(f.PersonName, dbo.AccTitle(f.PersonTotalID, f.PersonControlID, f.PersonDetailID1, f.PersonDetailID2)) AS PersonName,
       f.PersonAddress, f.PersonCodePosti, f.PersonShenase, f.PersonFinancialCode, f.PersonSabt,
       f.PersonTel, f.PersonWeb,
       fd.OrderTotalID, fd.OrderControlID, fd.OrderDetailID1, fd.OrderDetailID2,
       dbo.AccTitle(fd.OrderTotalID, fd.OrderControlID, fd.OrderDetailID1, fd.OrderDetailID2) AS OrderName,
       dbo.AccCode(fd.OrderTotalID, fd.OrderControlID, fd.OrderDetailID1, fd.OrderDetailID2) AS OrderCode,
       fd.Request, fd.RequestUnit, u1.Title AS UnitName, fd.Unit2, u2.Title AS Unit2Name,
       ISNULL(fd.Value2, 0) AS Value2, fd.NetPrice, fd.TotalPrice,
       f.Discont, f.DiscontIsPercent,
       CASE WHEN f.DiscontIsPercent = 1 OR s.SumPrice = 0 THEN 0
            ELSE f.Discont * fd.TotalPrice / s.SumPrice END AS DetailDiscontDivided,
       ISNULL(fd.Discont, 0) AS DetailDiscont,
       f.Avarez, f.AvarezIsPercent, ISNULL(fd.Avarez, 0) AS DetailAvarez, ISNULL(fd.Maliat, 0) AS DetailMaliat,
       f.Haml, f.HamlIsPercent,
       fd.Description, fd.WarehouseNo, f.PayType, f.Paid, f.PaiedPrice, f.IsPermanent, f.SellType,
       f.VizitorTotalID, f.VizitorControlID, f.VizitorDetailID1, f.VizitorDetailID2,
       f.CostCenter, f.Project, f.WareOutID, f.WarehouseID,
       h.Number AS DocNum, h.DocDate, dbo.FARSI_DATE2(h.DocDate) AS DocDatePer,
       CAST(0 AS bit) AS Selected, o.Number AS OrderNumber,
       oh.Number AS OrderDocNumber, oh.DocDate AS OrderDocDate, dbo.FARSI_DATE2(oh.DocDate) AS OrderDocDatePer
FROM dbo.AccFactorDetail AS fd
     INNER JOIN dbo.AccFactor AS f ON f.ID = fd.FactorID
     INNER JOIN (SELECT FactorID, SUM(TotalPrice) AS SumPrice FROM dbo.AccFactorDetail GROUP BY FactorID) AS s ON s.FactorID = fd.FactorID
     LEFT OUTER JOIN dbo.SmallLists AS u1 ON u1.ID = fd.RequestUnit AND fd.RequestUnit <> 0
     LEFT OUTER JOIN dbo.SmallLists AS u2 ON u2.ID = fd.Unit2 AND fd.Unit2 <> 0
     LEFT OUTER JOIN dbo.AccDocItem AS di ON di.ID = fd.DocItemID AND fd.DocItemID <> 0
     LEFT OUTER JOIN dbo.AccDocHeader AS h ON h.ID = di.HeaderID
     LEFT OUTER JOIN dbo.AccSellFactor AS o ON o.ID = f.OrderID AND f.OrderID <> 0
     LEFT OUTER JOIN dbo.AccDocItem AS odi ON odi.ID = o.DocItemID AND o.DocItemID <> 0
     LEFT OUTER JOIN dbo.AccDocHeader AS oh ON oh.ID = odi.HeaderID
WHERE fd.ID <> 0 AND f.ID <> 0
GO

-- ---------------------------------------------------------------------------------------------
-- Warehouse

-- Warehouse lines with the goods' names and units.
CREATE VIEW dbo.ViwAccWarehouseDetails
AS
SELECT d.*,
       dbo.AccTitle(d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2) AS OrderTitle,
       dbo.AccCode(d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2) AS OrderCode,
       u1.Title AS UnitName, u2.Title AS Unit2Name, h.Number AS UsedDocNumber
FROM dbo.AccWarehouseDetails AS d
     LEFT OUTER JOIN dbo.SmallLists AS u1 ON u1.ID = d.RequestUnit AND d.RequestUnit <> 0
     LEFT OUTER JOIN dbo.SmallLists AS u2 ON u2.ID = d.Unit2 AND d.Unit2 <> 0
     LEFT OUTER JOIN dbo.AccDocHeader AS h ON h.ID = d.DocHeaderID AND d.DocHeaderID <> 0
GO

-- One row per warehouse line with its form: ID = the line, WarehouseID = the form's ID,
-- WarehouseNo = the warehouse number, FormType = InOrOut; RequestIn / RequestOut split the
-- quantity by the form's direction (dbo.WareIsInput); RequestPayeh (the drying reports' weight) is
-- the quantity. Names are case-insensitive, so this is also
-- the ViwAccWarehouse that dsReports2 names.
CREATE VIEW dbo.ViwAccWareHouse
AS
SELECT w.InOROut AS InOrOut, w.InOROut AS FormType, w.Number, w.UserNumber, w.[Date],
       dbo.FARSI_DATE2(w.[Date]) AS DatePer, w.WarehouseID AS WarehouseNo,
       w.PersonTotalID, w.PersonControlID, w.PersonDetailID1, w.PersonDetailID2,
       w.Description, w.UpdateDate, w.Updater,
       dbo.AccTitle(w.PersonTotalID, w.PersonControlID, w.PersonDetailID1, w.PersonDetailID2) AS PersonTitle,
       d.ID, d.WarehouseID, d.Request, d.NetPrice, d.TotalPrice, d.RequestUnit, u1.Title AS UnitName,
       dbo.AccTitle(d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2) AS OrderTitle,
       dbo.AccCode(d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2) AS Code,
       d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2,
       CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN d.Request ELSE 0 END AS RequestIn,
       CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN 0 ELSE d.Request END AS RequestOut,
       d.DocItemID, d.DocHeaderID, w.Flags AS Status, CAST(0 AS bit) AS Selected,
       d.Unit2, ISNULL(d.Value2, 0) AS Value2, u2.Title AS Unit2Name,
       CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN ISNULL(d.Value2, 0) ELSE 0 END AS RequestIn2,
       CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN 0 ELSE ISNULL(d.Value2, 0) END AS RequestOut2,
       h.Number AS UsedDocNumber, h.Number AS DocNumber,
       d.OtherTotalID, d.OtherControlID, d.OtherDetailID1, d.OtherDetailID2,
       dbo.AccTitle(d.OtherTotalID, d.OtherControlID, d.OtherDetailID1, d.OtherDetailID2) AS OtherTitle,
       w.WarehouseIDTo, d.FactorID, CASE WHEN d.FactorID <> 0 THEN 1 ELSE 0 END AS FromFactor,
       w.FromForm, w.FormID, d.SerialFrom, d.SerialTo,
       d.VRequest, d.VDate, dbo.FARSI_DATE2(d.VDate) AS VDatePer, d.VUpdater,
       d.Description AS DetailDescription, ISNULL(d.Haml, 0) AS DetailHaml, d.Takhfif AS DetailTakhfif,
       w.Takhfif, w.HamlAndOther, d.ShowOrder, w.CostCenter, w.Project,
       dbo.WareIsInput(w.InOROut) AS IsInOrOut, w.UserNumber AS DetailUserNumber, f.Number AS FactorNum,
       d.Request AS RequestPayeh
FROM dbo.AccWarehouseDetails AS d
     INNER JOIN dbo.AccWarehouse AS w ON w.ID = d.WarehouseID
     LEFT OUTER JOIN dbo.AccFactor AS f ON f.ID = d.FactorID AND d.FactorID <> 0
     LEFT OUTER JOIN dbo.SmallLists AS u1 ON u1.ID = d.RequestUnit AND d.RequestUnit <> 0
     LEFT OUTER JOIN dbo.SmallLists AS u2 ON u2.ID = d.Unit2 AND d.Unit2 <> 0
     LEFT OUTER JOIN dbo.AccDocHeader AS h ON h.ID = d.DocHeaderID AND d.DocHeaderID <> 0
WHERE d.ID <> 0 AND w.ID <> 0
GO

-- Stock-take rows with the goods' names.
CREATE VIEW dbo.ViwWareCount
AS
SELECT wc.ID, wc.TotalID, wc.ControlID, wc.DetailID1, wc.DetailID2, wc.Unit,
       wc.Count1, wc.Count2, wc.Count3, wc.WarehouseID, wc.ExistCount,
       dbo.AccTitle(wc.TotalID, wc.ControlID, wc.DetailID1, wc.DetailID2) AS Title,
       wc.[Date], wc.UpdateDate, wc.Updater, dbo.FARSI_DATE2(wc.[Date]) AS DatePer, wc.Description,
       dbo.AccCode(wc.TotalID, wc.ControlID, wc.DetailID1, wc.DetailID2) AS Code,
       u.Title AS UnitName, wc.[Date] AS CountDate, wi.BarCode, wi.Price, wi.PriceSell
FROM dbo.WareCount AS wc
     LEFT OUTER JOIN dbo.SmallLists AS u ON u.ID = wc.Unit AND wc.Unit <> 0
     LEFT OUTER JOIN (SELECT TotalID, ControlID, DetailID1, DetailID2, MAX(BarCode) AS BarCode, MAX(Price) AS Price, MAX(PriceSell) AS PriceSell
                        FROM dbo.AccWarehouseInfo WHERE [Type] = -1 OR [Type] = 255
                       GROUP BY TotalID, ControlID, DetailID1, DetailID2) AS wi
          ON wi.TotalID = wc.TotalID AND wi.ControlID = wc.ControlID AND wi.DetailID1 = wc.DetailID1 AND wi.DetailID2 = wc.DetailID2
GO

-- Delivery status of goods with serial numbers, per warehouse and item:
-- Request = received with serials, DeliveryValue = delivered (deliveries closed, Flags <> 0),
-- DeliveryRem = being delivered (Flags = 0), RequestIn / RequestOut / WareRem = the stock,
-- RequestRem = Request - DeliveryValue, TotalDiff = RequestRem - WareRem, Diff = RequestRem - DeliveryRem.
CREATE VIEW dbo.ViwAccWarehouseRem
AS
SELECT m.WarehouseNo, m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2,
       dbo.AccTitle(m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2) AS OrderTitle,
       m.Request, m.DeliveryValue, m.Request - m.DeliveryValue AS RequestRem,
       m.RequestIn, m.RequestOut, m.RequestIn - m.RequestOut AS WareRem,
       (m.Request - m.DeliveryValue) - (m.RequestIn - m.RequestOut) AS TotalDiff,
       m.DeliveryRem, (m.Request - m.DeliveryValue) - m.DeliveryRem AS Diff, CAST(0 AS bit) AS Selected
FROM (SELECT w.WarehouseID AS WarehouseNo, d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2,
             SUM(CASE WHEN dbo.WareIsInput(w.InOROut) = 1 AND ISNULL(d.SerialFrom, N'') <> N'' THEN d.Request ELSE 0 END) AS Request,
             SUM(ISNULL(dv.Done, 0)) AS DeliveryValue,
             SUM(ISNULL(dv.OpenValue, 0)) AS DeliveryRem,
             SUM(CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN d.Request ELSE 0 END) AS RequestIn,
             SUM(CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN 0 ELSE d.Request END) AS RequestOut
      FROM dbo.AccWarehouseDetails AS d
           INNER JOIN dbo.AccWarehouse AS w ON w.ID = d.WarehouseID
           LEFT OUTER JOIN (SELECT WareDetailsID,
                                   SUM(CASE WHEN Flags <> 0 THEN Request ELSE 0 END) AS Done,
                                   SUM(CASE WHEN Flags = 0 THEN Request ELSE 0 END) AS OpenValue
                            FROM dbo.AccWarehouseDelivery GROUP BY WareDetailsID) AS dv ON dv.WareDetailsID = d.ID
      WHERE d.ID <> 0 AND w.ID <> 0
      GROUP BY w.WarehouseID, d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2) AS m
GO

-- The same figures over every receipt line (serial or not).
CREATE VIEW dbo.ViwAccWarehouseRem2
AS
SELECT m.WarehouseNo, m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2,
       dbo.AccTitle(m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2) AS OrderTitle,
       m.RequestIn AS Request, m.DeliveryValue, m.RequestIn - m.DeliveryValue AS RequestRem,
       m.RequestIn, m.RequestOut, m.RequestIn - m.RequestOut AS WareRem,
       (m.RequestIn - m.DeliveryValue) - (m.RequestIn - m.RequestOut) AS TotalDiff,
       m.DeliveryRem, (m.RequestIn - m.DeliveryValue) - m.DeliveryRem AS Diff, CAST(0 AS bit) AS Selected
FROM (SELECT w.WarehouseID AS WarehouseNo, d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2,
             SUM(ISNULL(dv.Done, 0)) AS DeliveryValue,
             SUM(ISNULL(dv.OpenValue, 0)) AS DeliveryRem,
             SUM(CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN d.Request ELSE 0 END) AS RequestIn,
             SUM(CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN 0 ELSE d.Request END) AS RequestOut
      FROM dbo.AccWarehouseDetails AS d
           INNER JOIN dbo.AccWarehouse AS w ON w.ID = d.WarehouseID
           LEFT OUTER JOIN (SELECT WareDetailsID,
                                   SUM(CASE WHEN Flags <> 0 THEN Request ELSE 0 END) AS Done,
                                   SUM(CASE WHEN Flags = 0 THEN Request ELSE 0 END) AS OpenValue
                            FROM dbo.AccWarehouseDelivery GROUP BY WareDetailsID) AS dv ON dv.WareDetailsID = d.ID
      WHERE d.ID <> 0 AND w.ID <> 0
      GROUP BY w.WarehouseID, d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2) AS m
GO

-- Receipts per item: value (Price), quantity (Request) and their mean; the same in the second unit.
CREATE VIEW dbo.ViwAccWarehouseSumAccount
AS
SELECT m.TotalID, m.ControlID, m.DetailID1, m.DetailID2, m.Price, m.Request,
       CASE WHEN m.Request = 0 THEN 0 ELSE m.Price / m.Request END AS MeanPrice,
       dbo.AccTitle(m.TotalID, m.ControlID, m.DetailID1, m.DetailID2) AS AccTitle,
       dbo.AccCode(m.TotalID, m.ControlID, m.DetailID1, m.DetailID2) AS AccCode,
       m.Request2,
       CASE WHEN m.Request2 = 0 THEN 0 ELSE m.Price / m.Request2 END AS MeanPrice2
FROM (SELECT d.OrderTotalID AS TotalID, d.OrderControlID AS ControlID, d.OrderDetailID1 AS DetailID1, d.OrderDetailID2 AS DetailID2,
             SUM(d.TotalPrice) AS Price, SUM(d.Request) AS Request, SUM(ISNULL(d.Value2, 0)) AS Request2
      FROM dbo.AccWarehouseDetails AS d
           INNER JOIN dbo.AccWarehouse AS w ON w.ID = d.WarehouseID
      WHERE d.ID <> 0 AND dbo.WareIsInput(w.InOROut) = 1
      GROUP BY d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2) AS m
GO

-- Goods information with the goods' codes and names.
CREATE VIEW dbo.ViwAccWarehouseInfo
AS
SELECT wi.*,
       dbo.AccCode(wi.TotalID, wi.ControlID, wi.DetailID1, wi.DetailID2) AS AccCode,
       dbo.AccTitle(wi.TotalID, wi.ControlID, wi.DetailID1, wi.DetailID2) AS Title
FROM dbo.AccWarehouseInfo AS wi
GO

-- Sales and purchase form 1 lines with their voucher line and voucher.
CREATE VIEW dbo.ViwSellAndBuyForm1Document
AS
SELECT sb.ID, sb.TotalID, sb.ControlID, sb.DetailID1, sb.DetailID2, sb.Value, sb.Unit, sb.Price,
       sb.TimeType, sb.[Time], sb.TruckNo, sb.Address, sb.Description, sb.IsAdvanced, sb.DocItemID,
       sb.UpdateDate, sb.Updater, sb.FactorNo, sb.WarehouseNo,
       i.HeaderID AS DocHeaderID, i.TotalID AS DocTotalID, i.ControlID AS DocControlID,
       i.DetailID1 AS DocDetailID1, i.DetailID2 AS DocDetailID2, i.Credit, i.Debit,
       i.Description AS DocDescription, h.Number, h.DocDate, i.ShowOrder,
       u1.Title AS UnitName, sb.Value2, sb.Unit2, u2.Title AS UnitName2,
       dbo.AccCode(sb.TotalID, sb.ControlID, sb.DetailID1, sb.DetailID2) AS AccCode
FROM dbo.AccSelAndBuyForm1 AS sb
     INNER JOIN dbo.AccDocItem AS i ON i.ID = sb.DocItemID
     INNER JOIN dbo.AccDocHeader AS h ON h.ID = i.HeaderID
     LEFT OUTER JOIN dbo.SmallLists AS u1 ON u1.ID = sb.Unit AND sb.Unit <> 0
     LEFT OUTER JOIN dbo.SmallLists AS u2 ON u2.ID = sb.Unit2 AND sb.Unit2 <> 0
WHERE sb.ID <> 0
GO

-- POS sale lines with the goods' names and units.
CREATE VIEW dbo.ViwPOSDetail
AS
SELECT p.ID, p.MainID, p.Request, p.NetPrice, p.TotalPrice,
       dbo.AccTitle(p.OrderTotalID, p.OrderControlID, p.OrderDetailID1, p.OrderDetailID2) AS OrderTitle,
       p.OrderTotalID, p.OrderControlID, p.OrderDetailID1, p.OrderDetailID2, p.Status,
       CAST(0 AS bit) AS Selected, u.Title AS UnitName, 0 AS ForeColor, 0 AS BackColor,
       dbo.AccCode(p.OrderTotalID, p.OrderControlID, p.OrderDetailID1, p.OrderDetailID2) AS OrderCode
FROM dbo.POSDetail AS p
     LEFT OUTER JOIN dbo.SmallLists AS u ON u.ID = p.Unit AND p.Unit <> 0
GO

-- ---------------------------------------------------------------------------------------------
-- Sales orders

-- Trucks with the names of the people who entered, changed and cancelled them, and of the carrier.
CREATE VIEW dbo.AccSellFactorTrucksView
AS
SELECT tr.ID, tr.SellFactorID, tr.HamlTotalID, tr.HamlControlID, tr.HamlDetailID1, tr.HamlDetailID2,
       tr.TruckTel, tr.Inserter, ui.Title AS InserterName, tr.Updater, uu.Title AS UpdaterName,
       sf.Canceler, uc.Title AS CancelerName,
       dbo.AccTitle(ISNULL(tr.HamlTotalID, 0), tr.HamlControlID, tr.HamlDetailID1, tr.HamlDetailID2)
           + CASE WHEN ISNULL(tr.TruckName, N'') = N'' THEN N'' ELSE N' / ' + tr.TruckName END AS _Haml_Driver,
       u.Title AS UnitName
FROM dbo.AccSellFactorTrucks AS tr
     LEFT OUTER JOIN dbo.AccSellFactor AS sf ON sf.ID = tr.SellFactorID
     LEFT OUTER JOIN dbo.SmallLists AS u ON u.ID = sf.RequestUnit AND sf.RequestUnit <> 0
     LEFT OUTER JOIN dbo.SecUser AS ui ON ui.ID = tr.Inserter
     LEFT OUTER JOIN dbo.SecUser AS uu ON uu.ID = tr.Updater
     LEFT OUTER JOIN dbo.SecUser AS uc ON uc.ID = sf.Canceler AND sf.Canceler <> 0
GO

-- Orders with names, codes, the voucher number and the weight of their trucks. Text columns are
-- never NULL (the order e-mail reads them as strings); SendDate is the text 'yyyy/MM/dd' ('' when unsent),
-- as the program keeps it in its rows.
CREATE VIEW dbo.ViwAccSellFactor
AS
SELECT sf.ID, sf.Number, sf.[Type], sf.OrderDate, sf.OrderTotalID, sf.OrderControlID, sf.OrderDetailID1,
       sf.OrderDetailID2, sf.BuyerTotalID, sf.BuyerControlID, sf.BuyerDetailID1, sf.BuyerDetailID2,
       sf.BuyerCostCenter, sf.BuyerProject, sf.SellerTotalID, sf.SellerControlID, sf.SellerDetailID1,
       sf.SellerDetailID2, sf.SellerCostCenter, sf.SellerProject, sf.HamlTotalID, sf.HamlControlID,
       sf.HamlDetailID1, sf.HamlDetailID2, sf.VizitorTotalID, sf.VizitorControlID, sf.VizitorDetailID1,
       sf.VizitorDetailID2, sf.Request, sf.RequestUnit, ISNULL(sf.RequestText, N'') AS RequestText,
       sf.SellPrice, sf.SellPrice2, sf.BuyPrice, sf.BuyPrice2, sf.SellType, sf.BuyType, sf.SellTime,
       sf.BuyTime, sf.AvarezBuyer, sf.AvarezSeller, sf.ProfitType, sf.ControlA, sf.ControlB, sf.ControlC,
       sf.ControlD, sf.Trailer, ISNULL(sf.Source, N'') AS Source, ISNULL(sf.Destination, N'') AS Destination,
       ISNULL(sf.Destinition, N'') AS Destinition, ISNULL(sf.DestCode, N'') AS DestCode,
       ISNULL(sf.City, N'') AS City, ISNULL(sf.Address, N'') AS Address, ISNULL(sf.Tel, N'') AS Tel,
       ISNULL(sf.PostalCode, N'') AS PostalCode, ISNULL(sf.MelliCode, N'') AS MelliCode,
       ISNULL(sf.FinancialCode, N'') AS FinancialCode, sf.BuyerRef, ISNULL(sf.BTakhsis, N'') AS BTakhsis,
       ISNULL(sf.BPeygiri, N'') AS BPeygiri, ISNULL(sf.BKharidId, N'') AS BKharidId,
       ISNULL(sf.ShomHavaleh, N'') AS ShomHavaleh, ISNULL(sf.Cottage, N'') AS Cottage, sf.WareOrderID,
       ISNULL(sf.Description, N'') AS Description, sf.AddDescriptionToDoc, sf.BuyerPaid, sf.SellerPaid,
       sf.DocItemType, sf.Flags, sf.PrintCount,
       ISNULL(CONVERT(nvarchar(10), sf.SendDate, 111), N'') AS SendDate, sf.Sender,
       ISNULL(sf.Barbari, N'') AS Barbari, sf.CancelDate, sf.Canceler, sf.DocItemID, sf.DocItemRelationID,
       sf.InsertDate, sf.Inserter, sf.UpdateDate, sf.Updater,
       dbo.AccTitle(sf.BuyerTotalID, sf.BuyerControlID, sf.BuyerDetailID1, sf.BuyerDetailID2) AS BuyerName,
       dbo.AccCode(sf.BuyerTotalID, sf.BuyerControlID, sf.BuyerDetailID1, sf.BuyerDetailID2) AS BuyerCode,
       dbo.AccTitle(sf.SellerTotalID, sf.SellerControlID, sf.SellerDetailID1, sf.SellerDetailID2) AS SellerName,
       dbo.AccCode(sf.SellerTotalID, sf.SellerControlID, sf.SellerDetailID1, sf.SellerDetailID2) AS SellerCode,
       dbo.AccTitle(sf.OrderTotalID, sf.OrderControlID, sf.OrderDetailID1, sf.OrderDetailID2) AS OrderName,
       dbo.AccCode(sf.OrderTotalID, sf.OrderControlID, sf.OrderDetailID1, sf.OrderDetailID2) AS OrderCode,
       dbo.AccCode(sf.HamlTotalID, sf.HamlControlID, sf.HamlDetailID1, sf.HamlDetailID2) AS HamlCode,
       dbo.FARSI_DATE2(sf.OrderDate) AS OrderDatePer,
       ISNULL(u.Title, N'') AS UnitName,
       ISNULL(tw.TrucksWeight, 0) AS TrucksWeight,
       ISNULL(tw.TrucksWeight, 0) AS SumTrucksWeight,
       sf.Request AS SumRequest,
       ISNULL(tw.TruckCount, 0) AS TruckNo,
       N'' AS RequestTrucksUnit,
       h.Number AS DocNumber,
       N'' AS CompanyCode, N'' AS CodeOstan, N'' AS CodeShar,
       ISNULL(sf.MelliCode, N'') AS Meli, ISNULL(sf.Address, N'') AS AddressOrig
FROM dbo.AccSellFactor AS sf
     LEFT OUTER JOIN (SELECT SellFactorID, SUM(Weigh) AS TrucksWeight, COUNT(*) AS TruckCount
                      FROM dbo.AccSellFactorTrucks WHERE ID <> 0 GROUP BY SellFactorID) AS tw ON tw.SellFactorID = sf.ID
     LEFT OUTER JOIN dbo.SmallLists AS u ON u.ID = sf.RequestUnit AND sf.RequestUnit <> 0
     LEFT OUTER JOIN dbo.AccDocItem AS di ON di.ID = sf.DocItemID AND sf.DocItemID <> 0
     LEFT OUTER JOIN dbo.AccDocHeader AS h ON h.ID = di.HeaderID
WHERE sf.ID <> 0
GO

-- One row per order and truck (an order without trucks gives one row with no truck):
-- TrucksWeight = the truck's weight, MinDate / MaxDate = its date.
CREATE VIEW dbo.ViwAccSellFactorTrucks
AS
SELECT sf.ID, sf.Number, sf.OrderDate, dbo.FARSI_DATE2(sf.OrderDate) AS OrderDatePer,
       sf.OrderTotalID, sf.OrderControlID, sf.OrderDetailID1, sf.OrderDetailID2, sf.[Type], sf.Source,
       sf.BuyerTotalID, sf.BuyerControlID, sf.BuyerDetailID1, sf.BuyerDetailID2,
       sf.SellerTotalID, sf.SellerControlID, sf.SellerDetailID1, sf.SellerDetailID2,
       sf.Request, sf.RequestUnit, sf.RequestText, sf.SendDate,
       sf.ControlA, sf.ControlB, sf.ControlC, sf.ControlD, sf.Trailer,
       sf.SellType, sf.SellTime, sf.SellPrice, sf.BuyType, sf.BuyTime, sf.BuyPrice,
       sf.City, sf.Destination, sf.Address, sf.DocItemID, sf.DocItemRelationID, sf.DocItemType,
       sf.Description, sf.UpdateDate, sf.Updater, sf.PrintCount, sf.BuyerRef, sf.MelliCode, sf.Tel,
       sf.WareOrderID, sf.Cottage,
       CAST(0 AS bit) AS Selected,
       tr.ID AS TrucksID, tr.TruckNo, ISNULL(tr.Weigh, 0) AS TrucksWeight, tr.DocItemID AS TrucksDocItemID,
       tr.[Date] AS MinDate, tr.[Date] AS MaxDate
FROM dbo.AccSellFactor AS sf
     LEFT OUTER JOIN dbo.AccSellFactorTrucks AS tr ON tr.SellFactorID = sf.ID AND tr.ID <> 0
WHERE sf.ID <> 0
GO

-- Trucks of live orders that no voucher line records yet.
CREATE VIEW dbo.ViwSellFactorTrucksUnDocumented
AS
SELECT tr.*
FROM dbo.AccSellFactorTrucks AS tr
     INNER JOIN dbo.AccSellFactor AS sf ON sf.ID = tr.SellFactorID
WHERE tr.ID <> 0 AND sf.ControlD = 0 AND ISNULL(tr.DocItemID, 0) = 0
GO

-- Orders with the weight of their documented and undocumented trucks (persons' positions).
CREATE VIEW dbo.ViwSellFactorTruckWeight
AS
SELECT Factor.ID, Factor.Number,
       SUM(CASE WHEN COALESCE(Trucks.DocItemID, 0) = 0 THEN COALESCE(Trucks.Weigh, 0) ELSE 0 END) AS UnDocumentedTrucks,
       SUM(CASE WHEN COALESCE(Trucks.DocItemID, 0) = 0 THEN 0 ELSE COALESCE(Trucks.Weigh, 0) END) AS DocumentedTrucks,
       Factor.OrderDate, Factor.OrderTotalID, Factor.OrderControlID, Factor.OrderDetailID1, Factor.OrderDetailID2,
       Factor.BuyerTotalID, Factor.BuyerControlID, Factor.BuyerDetailID1, Factor.BuyerDetailID2,
       Factor.SellerTotalID, Factor.SellerControlID, Factor.SellerDetailID1, Factor.SellerDetailID2,
       Factor.Request, Factor.SendDate, Factor.ControlA, Factor.ControlB, Factor.ControlC, Factor.ControlD,
       Factor.SellType, Factor.SellTime, Factor.SellPrice, Factor.BuyType, Factor.BuyTime, Factor.BuyPrice
FROM dbo.AccSellFactor AS Factor
     LEFT OUTER JOIN dbo.AccSellFactorTrucks AS Trucks ON Factor.ID = Trucks.SellFactorID
WHERE Factor.ID <> 0 AND COALESCE(Trucks.Status, 0) = 0
GROUP BY Factor.ID, Factor.Number, Factor.OrderDate, Factor.OrderTotalID, Factor.OrderControlID, Factor.OrderDetailID1, Factor.OrderDetailID2,
         Factor.BuyerTotalID, Factor.BuyerControlID, Factor.BuyerDetailID1, Factor.BuyerDetailID2,
         Factor.SellerTotalID, Factor.SellerControlID, Factor.SellerDetailID1, Factor.SellerDetailID2,
         Factor.Request, Factor.SendDate, Factor.ControlA, Factor.ControlB, Factor.ControlC, Factor.ControlD,
         Factor.SellType, Factor.SellTime, Factor.SellPrice, Factor.BuyType, Factor.BuyTime, Factor.BuyPrice
GO

-- One row per truck with its order (truck lists, lading cards, persons' positions).
CREATE VIEW dbo.ViwSellFactorDetail
AS
SELECT sf.ID, sf.Number, sf.OrderDate, dbo.FARSI_DATE2(sf.OrderDate) AS OrderDatePer,
       sf.OrderTotalID, sf.OrderControlID, sf.OrderDetailID1, sf.OrderDetailID2,
       dbo.AccTitle(sf.OrderTotalID, sf.OrderControlID, sf.OrderDetailID1, sf.OrderDetailID2) AS OrderName,
       sf.BuyerTotalID, sf.BuyerControlID, sf.BuyerDetailID1, sf.BuyerDetailID2,
       dbo.AccTitle(sf.BuyerTotalID, sf.BuyerControlID, sf.BuyerDetailID1, sf.BuyerDetailID2) AS BuyerName,
       sf.SellerTotalID, sf.SellerControlID, sf.SellerDetailID1, sf.SellerDetailID2,
       dbo.AccTitle(sf.SellerTotalID, sf.SellerControlID, sf.SellerDetailID1, sf.SellerDetailID2) AS SellerName,
       sf.SellType, sf.SellTime, sf.SellPrice, sf.BuyType, sf.BuyTime, sf.BuyPrice,
       sf.Request, sf.ControlA, sf.ControlB, sf.ControlC, sf.ControlD, sf.Source, sf.Destination, sf.City,
       sf.Address, sf.Tel, sf.MelliCode, sf.PostalCode, sf.Description,
       tr.ID AS TrucksID, tr.TruckNo, tr.TruckName, tr.TruckTel, tr.[Date] AS TruckDate,
       dbo.FARSI_DATE2(tr.[Date]) AS TruckDatePer, tr.Weigh, tr.Pack, tr.BarName, tr.BarnameSerial,
       tr.Flags, tr.ReportDate, tr.DocItemID, tr.DocHeaderID, tr.DocItemID AS TrucksDocItemID, tr.DocHeaderID AS TrucksDocHeaderID, tr.DocItemRelationID AS TrucksDocItemRelationID,
       dbo.AccTitle(ISNULL(tr.HamlTotalID, 0), tr.HamlControlID, tr.HamlDetailID1, tr.HamlDetailID2) AS HamlName,
       CAST(0 AS bit) AS Selected
FROM dbo.AccSellFactorTrucks AS tr
     INNER JOIN dbo.AccSellFactor AS sf ON sf.ID = tr.SellFactorID
WHERE tr.ID <> 0 AND sf.ID <> 0
GO
