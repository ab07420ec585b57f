-- Voucher maintenance and the ledger helpers.

-- Writes the zero rows (ID = 0) that the program's forms load as templates ("WHERE ID=0 OR ...")
-- where they are missing, and returns the zero voucher.
CREATE PROCEDURE dbo.AccAddZeroRows
AS
BEGIN
    SET NOCOUNT ON
    IF NOT EXISTS (SELECT ID FROM dbo.AccDocHeader WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccDocHeader ON
        INSERT INTO dbo.AccDocHeader (ID, Number, UserNumber, DocDate, Flags, Description) VALUES (0, 0, 0, CONVERT(datetime, '2000/01/01', 111), 0, N'')
        SET IDENTITY_INSERT dbo.AccDocHeader OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccDocItem WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccDocItem ON
        INSERT INTO dbo.AccDocItem (ID, HeaderID, Description) VALUES (0, 0, N'')
        SET IDENTITY_INSERT dbo.AccDocItem OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccChequeIn WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccChequeIn ON
        INSERT INTO dbo.AccChequeIn (ID, Description, ChequeDate, CashDate) VALUES (0, N'', CONVERT(datetime, '2000/01/01', 111), CONVERT(datetime, '2000/01/01', 111))
        SET IDENTITY_INSERT dbo.AccChequeIn OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccChequeInCredit WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccChequeInCredit ON
        INSERT INTO dbo.AccChequeInCredit (ID, ChequeInID, Description) VALUES (0, 0, N'')
        SET IDENTITY_INSERT dbo.AccChequeInCredit OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccChequeInOwner WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccChequeInOwner ON
        INSERT INTO dbo.AccChequeInOwner (ID, ChequeInID, Description) VALUES (0, 0, N'')
        SET IDENTITY_INSERT dbo.AccChequeInOwner OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccChequeOut WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccChequeOut ON
        INSERT INTO dbo.AccChequeOut (ID, Number, Description) VALUES (0, 0, N'')
        SET IDENTITY_INSERT dbo.AccChequeOut OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccChequeOutItemInfo WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccChequeOutItemInfo ON
        INSERT INTO dbo.AccChequeOutItemInfo (ID, ChequeOutID, Description, ChequeDate, CashDate) VALUES (0, 0, N'', CONVERT(datetime, '2000/01/01', 111), CONVERT(datetime, '2000/01/01', 111))
        SET IDENTITY_INSERT dbo.AccChequeOutItemInfo OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccChequeOutDebit WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccChequeOutDebit ON
        INSERT INTO dbo.AccChequeOutDebit (ID, ChequeOutID, Description) VALUES (0, 0, N'')
        SET IDENTITY_INSERT dbo.AccChequeOutDebit OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccChequeReceipt WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccChequeReceipt ON
        INSERT INTO dbo.AccChequeReceipt (ID, Numbr, Description, ChequeDate) VALUES (0, 0, N'', CONVERT(datetime, '2000/01/01', 111))
        SET IDENTITY_INSERT dbo.AccChequeReceipt OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccChequeReceiptItem WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccChequeReceiptItem ON
        INSERT INTO dbo.AccChequeReceiptItem (ID, ChequeReceiptID, Description) VALUES (0, 0, N'')
        SET IDENTITY_INSERT dbo.AccChequeReceiptItem OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccFactor WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccFactor ON
        INSERT INTO dbo.AccFactor (ID, [Type], Number, Description, [Date]) VALUES (0, -1, 0, N'', CONVERT(datetime, '2000/01/01', 111))
        SET IDENTITY_INSERT dbo.AccFactor OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccFactorDetail WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccFactorDetail ON
        INSERT INTO dbo.AccFactorDetail (ID, FactorID, Description) VALUES (0, 0, N'')
        SET IDENTITY_INSERT dbo.AccFactorDetail OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccWarehouse WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccWarehouse ON
        INSERT INTO dbo.AccWarehouse (ID, InOROut, Number, Description, [Date], WarehouseID) VALUES (0, 0, 0, N'', CONVERT(datetime, '2000/01/01', 111), 0)
        SET IDENTITY_INSERT dbo.AccWarehouse OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.AccWarehouseDetails WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.AccWarehouseDetails ON
        INSERT INTO dbo.AccWarehouseDetails (ID, WarehouseID, Description) VALUES (0, 0, N'')
        SET IDENTITY_INSERT dbo.AccWarehouseDetails OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.WareCount WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.WareCount ON
        INSERT INTO dbo.WareCount (ID, WarehouseID) VALUES (0, 0)
        SET IDENTITY_INSERT dbo.WareCount OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.POSMain WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.POSMain ON
        INSERT INTO dbo.POSMain (ID, Number, Description, [Date], Status, CashIDPay, CashIDPos, CashIDCredit, CashID) VALUES (0, 0, N'', CONVERT(datetime, '2000/01/01', 111), 1, 0, 0, 0, 0)
        SET IDENTITY_INSERT dbo.POSMain OFF
    END
    IF NOT EXISTS (SELECT ID FROM dbo.POSDetail WHERE ID = 0)
    BEGIN
        SET IDENTITY_INSERT dbo.POSDetail ON
        INSERT INTO dbo.POSDetail (ID, MainID) VALUES (0, 0)
        SET IDENTITY_INSERT dbo.POSDetail OFF
    END
    SELECT * FROM dbo.AccDocHeader WHERE ID = 0
END
GO

-- The vouchers whose debit and credit differ: first their count, then their numbers.
CREATE PROCEDURE dbo.UnBalancedDocs
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #Unbalanced (Number bigint NOT NULL)
    INSERT INTO #Unbalanced (Number)
    SELECT CAST(h.Number AS bigint)
    FROM dbo.AccDocHeader AS h
         INNER JOIN dbo.AccDocItem AS i ON i.HeaderID = h.ID
    WHERE h.ID <> 0 AND i.ID <> 0
    GROUP BY h.ID, h.Number
    HAVING SUM(i.Debit) <> SUM(i.Credit)
    SELECT COUNT(*) AS Num FROM #Unbalanced
    SELECT Number FROM #Unbalanced ORDER BY Number
    DROP TABLE #Unbalanced
END
GO

-- What made a voucher line: @Result = its RelationTable (Document.RelatedObjectType),
-- @ResultID = the ID of that row. Lines written before RelationTable was kept are found through
-- the DocItemID columns of the cheque, warehouse, invoice, order and POS tables.
CREATE PROCEDURE dbo.FindRelatedObject
    @ItemID bigint, @Result int OUTPUT, @ResultID bigint OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SET @Result = 0
    SET @ResultID = 0
    SELECT @Result = RelationTable, @ResultID = RelationTableID FROM dbo.AccDocItem WHERE ID = @ItemID AND ID <> 0
    IF @Result > 0 RETURN 0
    SET @Result = 0
    SET @ResultID = 0
    IF @ItemID = 0 RETURN 0
    SELECT TOP 1 @Result = 1, @ResultID = ID FROM dbo.AccSellFactor WHERE DocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 2, @ResultID = ID FROM dbo.AccSellFactorTrucks WHERE DocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 3, @ResultID = ID FROM dbo.AccChequeIn WHERE DocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 4, @ResultID = ID FROM dbo.AccChequeIn WHERE CashDocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 5, @ResultID = ID FROM dbo.AccChequeIn WHERE ReturnDocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 6, @ResultID = ID FROM dbo.AccChequeOut WHERE DocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 7, @ResultID = ID FROM dbo.AccChequeOutItemInfo WHERE CashDocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 8, @ResultID = ID FROM dbo.AccChequeOutItemInfo WHERE ReturnDocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 10, @ResultID = ID FROM dbo.AccWarehouseDetails WHERE DocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 11, @ResultID = ID FROM dbo.AccChequeFree WHERE DocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 13, @ResultID = ID FROM dbo.AccFactorDetail WHERE DocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 14, @ResultID = ID FROM dbo.POSMain WHERE DocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 16, @ResultID = ID FROM dbo.AccWarehouse WHERE TakhfifDocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 17, @ResultID = ID FROM dbo.AccWarehouse WHERE HamlDocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 18, @ResultID = ID FROM dbo.Chicken WHERE DocItemID = @ItemID
    IF @Result > 0 RETURN 0
    SELECT TOP 1 @Result = 19, @ResultID = ID FROM dbo.AccDocItem WHERE ID = @ItemID AND LEFT(FormData, 4) IN (N'Cash', N'Paya')
    RETURN 0
END
GO

-- Renumbers the vouchers numbered @FromNumber..@ToNumber (0 = no bound) in the order of their
-- dates and numbers, from @StartNumber on. Returns how many were renumbered.
CREATE PROCEDURE dbo.ReorderDocumentNumbers
    @StartNumber int, @FromNumber int, @ToNumber int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int
    IF ISNULL(@ToNumber, 0) <= 0 SELECT @ToNumber = MAX(Number) FROM dbo.AccDocHeader
    UPDATE dbo.AccDocHeader
       SET Number = t.NewNumber
      FROM (SELECT ID, @StartNumber - 1 + ROW_NUMBER() OVER (ORDER BY DocDate, Number, ID) AS NewNumber
              FROM dbo.AccDocHeader
             WHERE ID <> 0 AND Number >= ISNULL(@FromNumber, 0) AND Number <= @ToNumber) AS t
     WHERE dbo.AccDocHeader.ID = t.ID
    SET @n = @@ROWCOUNT
    SELECT @n
END
GO

-- The same for the sales orders, in the order of their dates and numbers.
CREATE PROCEDURE dbo.ReorderSellFactorNumbers
    @StartNumber int, @FromNumber int, @ToNumber int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int
    IF ISNULL(@ToNumber, 0) <= 0 SELECT @ToNumber = MAX(Number) FROM dbo.AccSellFactor
    UPDATE dbo.AccSellFactor
       SET Number = t.NewNumber
      FROM (SELECT ID, @StartNumber - 1 + ROW_NUMBER() OVER (ORDER BY OrderDate, Number, ID) AS NewNumber
              FROM dbo.AccSellFactor
             WHERE ID <> 0 AND Number >= ISNULL(@FromNumber, 0) AND Number <= @ToNumber) AS t
     WHERE dbo.AccSellFactor.ID = t.ID
    SET @n = @@ROWCOUNT
    SELECT @n
END
GO

-- The move of CombineDocs and CombineDocsByDate.
CREATE PROCEDURE dbo.CombineDocsMove
    @IDFrom bigint, @IDTo bigint
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @rel int, @ord int
    SELECT @rel = ISNULL(MAX(RelationID), 0), @ord = ISNULL(MAX(ShowOrder), 0) FROM dbo.AccDocItem WHERE HeaderID = @IDTo
    UPDATE dbo.AccDocItem
       SET HeaderID = @IDTo,
           RelationID = CASE WHEN RelationID > 0 THEN RelationID + @rel ELSE 0 END,
           ShowOrder = ShowOrder + @ord
     WHERE HeaderID = @IDFrom
    UPDATE dbo.AccDocAttach SET DocHeaderID = @IDTo WHERE DocHeaderID = @IDFrom
    UPDATE dbo.AccSellFactorTrucks SET DocHeaderID = @IDTo WHERE DocHeaderID = @IDFrom
    UPDATE dbo.AccWarehouseDetails SET DocHeaderID = @IDTo WHERE DocHeaderID = @IDFrom
    UPDATE dbo.AccWarehouse SET TakhfifDocHeaderID = @IDTo WHERE TakhfifDocHeaderID = @IDFrom
    UPDATE dbo.AccWarehouse SET HamlDocHeaderID = @IDTo WHERE HamlDocHeaderID = @IDFrom
    UPDATE dbo.AccFactorDetail SET DocHeaderID = @IDTo WHERE DocHeaderID = @IDFrom
    UPDATE dbo.POSMain SET DocHeaderID = @IDTo WHERE DocHeaderID = @IDFrom
    UPDATE dbo.POSCash SET DocHeaderID = @IDTo WHERE DocHeaderID = @IDFrom
    UPDATE dbo.Chicken SET DocHeaderID = @IDTo WHERE DocHeaderID = @IDFrom
    DELETE FROM dbo.AccDocHeader WHERE ID = @IDFrom
    UPDATE dbo.AccDocHeader SET DocValue = (SELECT ISNULL(SUM(Debit), 0) FROM dbo.AccDocItem WHERE HeaderID = @IDTo)
     WHERE ID = @IDTo
END
GO

-- Moves the lines of voucher @IDFrom into voucher @IDTo (their relation groups and display
-- order after the target's), points every reference to the old voucher at the new one, and
-- deletes the emptied voucher (dbo.CombineDocsMove). Returns the number of lines moved.
CREATE PROCEDURE dbo.CombineDocs
    @IDFrom bigint, @IDTo bigint
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int
    IF @IDFrom = @IDTo OR @IDFrom = 0 OR @IDTo = 0 OR NOT EXISTS (SELECT ID FROM dbo.AccDocHeader WHERE ID = @IDTo)
    BEGIN
        SELECT 0
        RETURN 0
    END
    SELECT @n = COUNT(*) FROM dbo.AccDocItem WHERE HeaderID = @IDFrom
    EXEC dbo.CombineDocsMove @IDFrom, @IDTo
    SELECT @n
END
GO

-- Combines, day by day from @DateInto to @DateUntil, the ordinary vouchers of each day into the
-- first of that day. Returns the number of vouchers merged away.
CREATE PROCEDURE dbo.CombineDocsByDate
    @DateInto datetime, @DateUntil datetime
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int, @i int, @max int, @from bigint, @to bigint
    CREATE TABLE #Combine (Seq int IDENTITY(1,1) NOT NULL, IDFrom bigint NOT NULL, IDTo bigint NOT NULL)
    INSERT INTO #Combine (IDFrom, IDTo)
    SELECT h.ID,
           (SELECT TOP 1 f.ID FROM dbo.AccDocHeader AS f
             WHERE f.ID <> 0 AND f.Flags = 1 AND dbo.DatePart(f.DocDate) = dbo.DatePart(h.DocDate)
             ORDER BY f.Number, f.ID)
      FROM dbo.AccDocHeader AS h
     WHERE h.ID <> 0 AND h.Flags = 1
       AND h.DocDate >= dbo.DatePart(@DateInto) AND h.DocDate < DATEADD(day, 1, dbo.DatePart(@DateUntil))
     ORDER BY h.DocDate, h.Number
    DELETE FROM #Combine WHERE IDFrom = IDTo
    SET @n = 0
    SET @i = 0
    SELECT @max = ISNULL(MAX(Seq), 0) FROM #Combine
    WHILE @i < @max
    BEGIN
        SET @i = @i + 1
        SET @from = NULL
        SELECT @from = IDFrom, @to = IDTo FROM #Combine WHERE Seq = @i
        IF @from IS NOT NULL
        BEGIN
            EXEC dbo.CombineDocsMove @from, @to
            SET @n = @n + 1
        END
    END
    DROP TABLE #Combine
    SELECT @n
END
GO

-- Moves the voucher lines whose IDs @DocIDs lists ("1,2,3") to voucher @IDTo, their relation
-- groups shifted by @MaxRelationID. Returns the number of lines moved.
CREATE PROCEDURE dbo.MoveDocItems
    @DocIDs varchar(max), @MaxRelationID int, @IDTo bigint
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int, @ord int, @list varchar(max)
    SET @list = ',' + REPLACE(ISNULL(@DocIDs, ''), ' ', '') + ','
    SELECT @ord = ISNULL(MAX(ShowOrder), 0) FROM dbo.AccDocItem WHERE HeaderID = @IDTo
    UPDATE dbo.AccDocItem
       SET HeaderID = @IDTo,
           RelationID = CASE WHEN RelationID > 0 THEN RelationID + ISNULL(@MaxRelationID, 0) ELSE 0 END,
           ShowOrder = ShowOrder + @ord
     WHERE ID <> 0 AND CHARINDEX(',' + CAST(ID AS varchar(20)) + ',', @list) > 0
    SET @n = @@ROWCOUNT
    UPDATE dbo.AccDocHeader SET DocValue = (SELECT ISNULL(SUM(Debit), 0) FROM dbo.AccDocItem WHERE HeaderID = @IDTo)
     WHERE ID = @IDTo
    SELECT @n
END
GO

-- The other lines of the operation a voucher line belongs to (same voucher and relation group),
-- as ledger rows.
CREATE PROCEDURE dbo.FillOtherArticle
    @BaseID bigint
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @HeaderID int, @RelationID int
    SELECT @HeaderID = HeaderID, @RelationID = RelationID FROM dbo.AccDocItem WHERE ID = @BaseID
    SELECT * FROM dbo.AccDocumentGoods
     WHERE ID = @HeaderID AND RelationID = @RelationID AND @RelationID > 0 AND ItemID <> @BaseID
     ORDER BY ShowOrder, ItemID
END
GO

-- Deletes the lines of voucher @DocID (0: of every voucher) whose debit and credit are both zero
-- and that nothing refers to, then the vouchers left without lines.
CREATE PROCEDURE dbo.DeleteZeroDocs
    @DocID bigint = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int
    DELETE FROM dbo.AccDocItem
     WHERE ID <> 0 AND Debit = 0 AND Credit = 0 AND (ISNULL(@DocID, 0) = 0 OR HeaderID = @DocID)
       AND RelationTable = 0 AND ISNULL(FormData, N'') = N''
    SET @n = @@ROWCOUNT
    DELETE FROM dbo.AccDocAttach
     WHERE DocHeaderID IN (SELECT ID FROM dbo.AccDocHeader WHERE ID <> 0 AND (ISNULL(@DocID, 0) = 0 OR ID = @DocID)
                              AND NOT ID IN (SELECT HeaderID FROM dbo.AccDocItem))
    DELETE FROM dbo.AccDocHeader
     WHERE ID <> 0 AND (ISNULL(@DocID, 0) = 0 OR ID = @DocID) AND NOT ID IN (SELECT HeaderID FROM dbo.AccDocItem)
    SET @n = @n + @@ROWCOUNT
    SELECT @n
END
GO

-- Brief ledgers by date: maps every voucher to the first day (TempDate) and the smallest number
-- (TempNumber) of its run of @DAYS days counted from @StartDate (earlier vouchers to the first run).
CREATE PROCEDURE dbo.CreateBreifByDateNumbers
    @DAYS int, @StartDate datetime
AS
BEGIN
    SET NOCOUNT ON
    IF ISNULL(@DAYS, 0) < 1 SET @DAYS = 1
    SET @StartDate = dbo.DatePart(ISNULL(@StartDate, GETDATE()))
    DELETE FROM dbo.TempBreifByDate
    INSERT INTO dbo.TempBreifByDate (HeaderID, TempNumber, TempDate)
    SELECT ID, 0,
           DATEADD(day, CASE WHEN DocDate < @StartDate THEN 0 ELSE (DATEDIFF(day, @StartDate, DocDate) / @DAYS) * @DAYS END, @StartDate)
      FROM dbo.AccDocHeader
     WHERE ID <> 0
    UPDATE dbo.TempBreifByDate
       SET TempNumber = t.FirstNumber
      FROM (SELECT b.TempDate, MIN(h.Number) AS FirstNumber
              FROM dbo.TempBreifByDate AS b INNER JOIN dbo.AccDocHeader AS h ON h.ID = b.HeaderID
             GROUP BY b.TempDate) AS t
     WHERE dbo.TempBreifByDate.TempDate = t.TempDate
END
GO
