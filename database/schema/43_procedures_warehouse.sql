-- Warehouse: stock of an item, mean price, renumbering, deleting, stock balances.
-- Stock comes from the warehouse lines: a form of an input type (dbo.WareIsInput) adds its
-- quantity, any other form takes it away. AccWarehouse.Flags bit 8 marks a note form (یادداشت).
-- @WarehouseNo 0 = every warehouse; @WarehouseNums = the warehouses the user may see ("1,3";
-- '' or '0' = all).

CREATE FUNCTION dbo.WareInList (@WarehouseNo int, @WarehouseNums nvarchar(250))
RETURNS int
AS
BEGIN
    DECLARE @l nvarchar(260)
    SET @l = REPLACE(REPLACE(LTRIM(RTRIM(ISNULL(@WarehouseNums, N''))), N' ', N''), N'و', N',')
    IF @l = N'' OR @l = N'0' RETURN 1
    IF CHARINDEX(N',' + CAST(@WarehouseNo AS nvarchar(20)) + N',', N',' + @l + N',') > 0 RETURN 1
    RETURN 0
END
GO

-- Quantities in and out of an item (exact account) in a warehouse (0 = all), in both units.
CREATE PROCEDURE dbo.AccWarehouseGetInOut
    @TotalID bigint, @ControlID bigint, @DetailID1 bigint, @DetailID2 bigint, @WarehouseNo bigint = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL(SUM(CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN d.Request ELSE 0 END), 0) AS RequestIn,
           ISNULL(SUM(CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN 0 ELSE d.Request END), 0) AS RequestOut,
           ISNULL(SUM(CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN ISNULL(d.Value2, 0) ELSE 0 END), 0) AS RequestIn2,
           ISNULL(SUM(CASE WHEN dbo.WareIsInput(w.InOROut) = 1 THEN 0 ELSE ISNULL(d.Value2, 0) END), 0) AS RequestOut2
      FROM dbo.AccWarehouseDetails AS d
           INNER JOIN dbo.AccWarehouse AS w ON w.ID = d.WarehouseID
     WHERE d.ID <> 0 AND w.ID <> 0 AND (w.Flags & 8) = 0
       AND d.OrderTotalID = @TotalID AND d.OrderControlID = @ControlID
       AND d.OrderDetailID1 = @DetailID1 AND d.OrderDetailID2 = @DetailID2
       AND (ISNULL(@WarehouseNo, 0) = 0 OR w.WarehouseID = @WarehouseNo)
END
GO

-- Stock of an item up to a date (@UptoDate, whole day) and its value: SumNum = quantity,
-- SumPrice = value, Mean = SumPrice / SumNum (also in @TheMean).
-- @MeanType (AccConfigurationValues.WarehouseMeanTypes): 1 Immediate, 4 CurrentPrice and
-- 5 CurrentNetPrice value the stock at the last receipt's unit price; 6 ByOutput and
-- 7 ByOutputMean take the receipts' value less the value written on the issues; every other
-- type (0 Weighted, ...) is the moving weighted mean: a receipt adds its value, an issue takes
-- its quantity at the mean of that moment. Receipt values include the line's freight (@UseHaml)
-- and less its discount (@UseTakhfif). @WarehouseID > 0 leaves that form out (the form being
-- edited). @MeanOnly = 1 returns only the mean (SumPrice and SumNum 0).
CREATE PROCEDURE dbo.WareComputeNetPrice
    @TotalID bigint, @ControlID bigint, @DetailID1 bigint, @DetailID2 bigint,
    @UptoDate datetime = NULL, @MeanType int = 0, @WarehouseID bigint = 0, @WarehouseNo bigint = 0,
    @MeanOnly bit = 0, @TheMean decimal(18,4) = 0 OUTPUT, @UseHaml bit = 1, @UseTakhfif bit = 1
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @i int, @max int, @isIn int, @q decimal(18,3), @v decimal(18,2), @num decimal(18,3), @price decimal(18,4), @last decimal(18,4)
    IF @UptoDate IS NULL SET @UptoDate = GETDATE()
    SET @UptoDate = DATEADD(day, 1, dbo.DatePart(@UptoDate))
    CREATE TABLE #Moves (Seq int IDENTITY(1,1) NOT NULL, IsIn int NOT NULL, Request decimal(18,3) NOT NULL, Value decimal(18,2) NOT NULL)
    INSERT INTO #Moves (IsIn, Request, Value)
    SELECT dbo.WareIsInput(w.InOROut), d.Request,
           d.TotalPrice + CASE WHEN @UseHaml = 1 THEN ISNULL(d.Haml, 0) ELSE 0 END - CASE WHEN @UseTakhfif = 1 THEN d.Takhfif ELSE 0 END
      FROM dbo.AccWarehouseDetails AS d
           INNER JOIN dbo.AccWarehouse AS w ON w.ID = d.WarehouseID
     WHERE d.ID <> 0 AND w.ID <> 0 AND (w.Flags & 8) = 0
       AND d.OrderTotalID = @TotalID AND d.OrderControlID = @ControlID
       AND d.OrderDetailID1 = @DetailID1 AND d.OrderDetailID2 = @DetailID2
       AND w.[Date] < @UptoDate
       AND (ISNULL(@WarehouseNo, 0) = 0 OR w.WarehouseID = @WarehouseNo)
       AND (ISNULL(@WarehouseID, 0) = 0 OR w.ID <> @WarehouseID)
     ORDER BY w.[Date], dbo.WareIsInput(w.InOROut) DESC, w.Number, d.ID
    SET @num = 0
    SET @price = 0
    SET @last = 0
    SET @i = 0
    SELECT @max = ISNULL(MAX(Seq), 0) FROM #Moves
    WHILE @i < @max
    BEGIN
        SET @i = @i + 1
        SELECT @isIn = IsIn, @q = Request, @v = Value FROM #Moves WHERE Seq = @i
        IF @isIn = 1
        BEGIN
            SET @num = @num + @q
            SET @price = @price + @v
            IF @q <> 0 SET @last = @v / @q
        END
        ELSE IF @MeanType IN (6, 7)
        BEGIN
            SET @num = @num - @q
            SET @price = @price - @v
        END
        ELSE
        BEGIN
            IF @num > 0 SET @price = @price - @q * (@price / @num)
            SET @num = @num - @q
            IF @num <= 0 SET @price = 0
        END
    END
    DROP TABLE #Moves
    IF @MeanType IN (1, 4, 5) SET @price = @num * @last
    IF @num <> 0 SET @TheMean = @price / @num ELSE SET @TheMean = CASE WHEN @MeanType IN (1, 4, 5) THEN @last ELSE 0 END
    IF @MeanOnly = 1
        SELECT CAST(0 AS decimal(18,2)) AS SumPrice, CAST(0 AS decimal(18,3)) AS SumNum, @TheMean AS Mean
    ELSE
        SELECT CAST(ROUND(@price, 2) AS decimal(18,2)) AS SumPrice, @num AS SumNum, @TheMean AS Mean
END
GO

-- Renumbers the forms of a kind (@FormType and @FormType + 1000) of a warehouse (0 = each
-- warehouse on its own) by date and number, from @StartNumber on. Returns how many.
CREATE PROCEDURE dbo.ReorderWarehouseNumbers
    @FormType int, @WarehouseNo bigint = 0, @StartNumber int = 1
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int
    UPDATE dbo.AccWarehouse
       SET Number = t.NewNumber
      FROM (SELECT ID, ISNULL(@StartNumber, 1) - 1 + ROW_NUMBER() OVER (PARTITION BY WarehouseID ORDER BY [Date], Number, ID) AS NewNumber
              FROM dbo.AccWarehouse
             WHERE ID <> 0 AND InOROut IN (@FormType, @FormType + 1000)
               AND (ISNULL(@WarehouseNo, 0) = 0 OR WarehouseID = @WarehouseNo)) AS t
     WHERE dbo.AccWarehouse.ID = t.ID
    SET @n = @@ROWCOUNT
    SELECT @n
END
GO

-- A warehouse form's voucher lines and (unless @OnlyRelation) the form, its lines and their
-- deliveries, without a result set.
CREATE PROCEDURE dbo.DeleteWarehouseRows
    @WarehouseID bigint, @OnlyRelation bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM dbo.AccDocItem
     WHERE ID <> 0 AND (RelationTable IN (9, 16, 17) AND RelationTableID = @WarehouseID
                        OR RelationTable = 10 AND RelationTableID IN (SELECT ID FROM dbo.AccWarehouseDetails WHERE WarehouseID = @WarehouseID AND ID <> 0)
                        OR ID IN (SELECT DocItemID FROM dbo.AccWarehouseDetails WHERE WarehouseID = @WarehouseID AND ID <> 0 AND DocItemID <> 0)
                        OR ID IN (SELECT TakhfifDocItemID FROM dbo.AccWarehouse WHERE ID = @WarehouseID AND TakhfifDocItemID <> 0)
                        OR ID IN (SELECT HamlDocItemID FROM dbo.AccWarehouse WHERE ID = @WarehouseID AND HamlDocItemID <> 0))
    UPDATE dbo.AccWarehouseDetails SET DocItemID = 0, DocHeaderID = 0 WHERE WarehouseID = @WarehouseID AND ID <> 0
    UPDATE dbo.AccWarehouse SET TakhfifDocItemID = 0, TakhfifDocHeaderID = 0, HamlDocItemID = 0, HamlDocHeaderID = 0 WHERE ID = @WarehouseID
    IF ISNULL(@OnlyRelation, 0) = 0 AND @WarehouseID <> 0
    BEGIN
        DELETE FROM dbo.AccWarehouseDelivery WHERE WareDetailsID IN (SELECT ID FROM dbo.AccWarehouseDetails WHERE WarehouseID = @WarehouseID AND ID <> 0)
        DELETE FROM dbo.AccWarehouseDetails WHERE WarehouseID = @WarehouseID AND ID <> 0
        DELETE FROM dbo.AccWarehouse WHERE ID = @WarehouseID
    END
END
GO

-- Deletes a warehouse form with its relations: its voucher lines, the invoice it was made from
-- (unless @wNotFactor), its link to an order (unless @wNotSellFactor); and unless @OnlyRelation
-- the form itself. Returns 1.
CREATE PROCEDURE dbo.DeleteWarehouseAndRelations
    @WarehouseID bigint, @OnlyRelation bit = 0, @wNotFactor bit = 0, @wNotSellFactor bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @FromForm int, @FormID bigint
    IF ISNULL(@WarehouseID, 0) = 0
    BEGIN
        SELECT CAST(0 AS bit)
        RETURN 0
    END
    SELECT @FromForm = FromForm, @FormID = FormID FROM dbo.AccWarehouse WHERE ID = @WarehouseID
    EXEC dbo.DeleteWarehouseRows @WarehouseID, @OnlyRelation
    IF ISNULL(@wNotFactor, 0) = 0 AND @FromForm = 1 AND @FormID <> 0 AND ISNULL(@OnlyRelation, 0) = 0
        EXEC dbo.DeleteFactorRows @FormID
    UPDATE dbo.AccFactor SET WareOutID = 0 WHERE WareOutID = @WarehouseID
    IF ISNULL(@wNotSellFactor, 0) = 0
        UPDATE dbo.AccSellFactor SET WareOrderID = 0
         WHERE WareOrderID IN (SELECT ID FROM dbo.AccWarehouseDetails WHERE WarehouseID = @WarehouseID)
           AND ISNULL(@OnlyRelation, 0) = 0
    SELECT CAST(1 AS bit)
END
GO

-- The warehouse lines of a balance, as the temporary table #WareLines that the caller made:
-- the forms in the range (@ByDate 1: form dates, 0: form numbers, NULL: the numbers of the
-- vouchers of the lines), of the items under the chosen account (@TotalID -1 or 0: every item),
-- of the warehouse(s), with or without notes (@Flags -8: no notes, 8: notes only, 0: all).
-- Period = 1 for the lines inside the range; with @WithFirst the lines before the range come
-- too, with Period = 0.
CREATE PROCEDURE dbo.AccWarehouseLines
    @ByDate bit, @StartNum bigint, @EndNum bigint, @StartDate datetime, @EndDate datetime,
    @TotalID bigint, @ControlID bigint, @DetailID bigint, @WarehouseNo bigint, @WarehouseNums nvarchar(250),
    @Flags int, @Filter nvarchar(1000), @WithFirst bit
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @sql nvarchar(max), @w nvarchar(4000), @period nvarchar(1000)
    SET @w = N'v.ID <> 0'
    IF ISNULL(@TotalID, 0) > 0
    BEGIN
        SET @w = @w + N' AND v.OrderTotalID = @TotalID'
        IF ISNULL(@ControlID, 0) > 0 SET @w = @w + N' AND v.OrderControlID = @ControlID'
        IF ISNULL(@DetailID, 0) > 0 SET @w = @w + N' AND v.OrderDetailID1 = @DetailID'
    END
    IF ISNULL(@WarehouseNo, 0) > 0 SET @w = @w + N' AND v.WarehouseNo = @WarehouseNo'
    SET @w = @w + N' AND dbo.WareInList(v.WarehouseNo, @WarehouseNums) = 1'
    IF @Flags = -8 SET @w = @w + N' AND (ISNULL(w.Flags, 0) & 8) = 0'
    IF @Flags = 8 SET @w = @w + N' AND (ISNULL(w.Flags, 0) & 8) = 8'
    IF LTRIM(RTRIM(ISNULL(@Filter, N''))) <> N'' SET @w = @w + N' AND (' + @Filter + N')'
    IF @ByDate = 1 SET @period = N'v.[Date] >= @StartDate AND v.[Date] <= @EndDate'
    ELSE IF @ByDate = 0 SET @period = N'v.Number >= @StartNum AND v.Number <= @EndNum'
    ELSE SET @period = N'ISNULL(h.Number, 0) >= @StartNum AND ISNULL(h.Number, 0) <= @EndNum'
    IF @WithFirst = 1
    BEGIN
        IF @ByDate = 1 SET @w = @w + N' AND v.[Date] <= @EndDate'
        ELSE IF @ByDate = 0 SET @w = @w + N' AND v.Number <= @EndNum'
        ELSE SET @w = @w + N' AND ISNULL(h.Number, 0) <= @EndNum'
    END
    ELSE SET @w = @w + N' AND ' + @period
    SET @sql = N'INSERT INTO #WareLines (Period, WarehouseNo, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, IsIn, Request, Value2, TotalPrice, Haml, Takhfif) '
             + N'SELECT CASE WHEN ' + @period + N' THEN 1 ELSE 0 END, v.WarehouseNo, v.OrderTotalID, v.OrderControlID, v.OrderDetailID1, v.OrderDetailID2, '
             + N'dbo.WareIsInput(v.InOrOut), v.Request, v.Value2, v.TotalPrice, v.DetailHaml, v.DetailTakhfif '
             + N'FROM dbo.ViwAccWareHouse AS v INNER JOIN dbo.AccWarehouse AS w ON w.ID = v.WarehouseID '
             + N'LEFT OUTER JOIN dbo.AccDocHeader AS h ON h.ID = v.DocHeaderID AND v.DocHeaderID <> 0 '
             + N'WHERE ' + @w
    EXEC sp_executesql @sql,
        N'@StartNum bigint, @EndNum bigint, @StartDate datetime, @EndDate datetime, @TotalID bigint, @ControlID bigint, @DetailID bigint, @WarehouseNo bigint, @WarehouseNums nvarchar(250)',
        @StartNum, @EndNum, @StartDate, @EndDate, @TotalID, @ControlID, @DetailID, @WarehouseNo, @WarehouseNums
END
GO

-- Stock movement and balance per item: quantities in and out in the range and their
-- difference, in both units. AccID = the item's own ID, AccCode its code (as the chart of
-- accounts writes it), Title its title, WarehouseNo the warehouse asked (0 = all). @ParentCode is
-- accepted for the caller.
CREATE PROCEDURE dbo.AccWarehouseBalance
    @ByDate bit = 1, @StartNum bigint = 0, @EndNum bigint = 0, @StartDate datetime = NULL, @EndDate datetime = NULL,
    @TotalID bigint = 0, @ControlID bigint = 0, @DetailID bigint = 0, @ParentCode nvarchar(30) = N'',
    @WarehouseNo bigint = 0, @WarehouseNums nvarchar(250) = N'', @Flags int = 0
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #WareLines (Period int, WarehouseNo int, OrderTotalID int, OrderControlID int, OrderDetailID1 int, OrderDetailID2 int,
                             IsIn int, Request decimal(18,3), Value2 decimal(18,3), TotalPrice decimal(18,2), Haml decimal(18,2), Takhfif decimal(18,2))
    EXEC dbo.AccWarehouseLines @ByDate, @StartNum, @EndNum, @StartDate, @EndDate, @TotalID, @ControlID, @DetailID,
                               @WarehouseNo, @WarehouseNums, @Flags, N'', 0
    SELECT CAST(0 AS bit) AS Selected, m.RequestIn, m.RequestOut, m.RequestIn - m.RequestOut AS RemRequest,
           m.RequestIn2, m.RequestOut2, m.RequestIn2 - m.RequestOut2 AS RemRequest2,
           dbo.AccTitle(m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2) AS Title,
           dbo.AccCode(m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2) AS AccCode,
           CAST(CASE WHEN m.OrderDetailID2 <> 0 THEN m.OrderDetailID2 WHEN m.OrderDetailID1 <> 0 THEN m.OrderDetailID1
                     WHEN m.OrderControlID <> 0 THEN m.OrderControlID ELSE m.OrderTotalID END AS bigint) AS AccID,
           m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2,
           CAST(ISNULL(@WarehouseNo, 0) AS int) AS WarehouseNo
      FROM (SELECT OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2,
                   SUM(CASE WHEN IsIn = 1 THEN Request ELSE 0 END) AS RequestIn,
                   SUM(CASE WHEN IsIn = 1 THEN 0 ELSE Request END) AS RequestOut,
                   SUM(CASE WHEN IsIn = 1 THEN ISNULL(Value2, 0) ELSE 0 END) AS RequestIn2,
                   SUM(CASE WHEN IsIn = 1 THEN 0 ELSE ISNULL(Value2, 0) END) AS RequestOut2
              FROM #WareLines
             GROUP BY OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2) AS m
     ORDER BY AccCode
    DROP TABLE #WareLines
END
GO

-- The same per warehouse (WarehouseNo added).
CREATE PROCEDURE dbo.AccWarehouseBalanceWareNo
    @ByDate bit = 1, @StartNum bigint = 0, @EndNum bigint = 0, @StartDate datetime = NULL, @EndDate datetime = NULL,
    @TotalID bigint = 0, @ControlID bigint = 0, @DetailID bigint = 0, @ParentCode nvarchar(30) = N'',
    @WarehouseNo bigint = 0, @WarehouseNums nvarchar(250) = N'', @Flags int = 0
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #WareLines (Period int, WarehouseNo int, OrderTotalID int, OrderControlID int, OrderDetailID1 int, OrderDetailID2 int,
                             IsIn int, Request decimal(18,3), Value2 decimal(18,3), TotalPrice decimal(18,2), Haml decimal(18,2), Takhfif decimal(18,2))
    EXEC dbo.AccWarehouseLines @ByDate, @StartNum, @EndNum, @StartDate, @EndDate, @TotalID, @ControlID, @DetailID,
                               @WarehouseNo, @WarehouseNums, @Flags, N'', 0
    SELECT CAST(0 AS bit) AS Selected, m.RequestIn, m.RequestOut, m.RequestIn - m.RequestOut AS RemRequest,
           m.RequestIn2, m.RequestOut2, m.RequestIn2 - m.RequestOut2 AS RemRequest2,
           dbo.AccTitle(m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2) AS Title,
           dbo.AccCode(m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2) AS AccCode,
           CAST(CASE WHEN m.OrderDetailID2 <> 0 THEN m.OrderDetailID2 WHEN m.OrderDetailID1 <> 0 THEN m.OrderDetailID1
                     WHEN m.OrderControlID <> 0 THEN m.OrderControlID ELSE m.OrderTotalID END AS bigint) AS AccID,
           m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2, m.WarehouseNo
      FROM (SELECT WarehouseNo, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2,
                   SUM(CASE WHEN IsIn = 1 THEN Request ELSE 0 END) AS RequestIn,
                   SUM(CASE WHEN IsIn = 1 THEN 0 ELSE Request END) AS RequestOut,
                   SUM(CASE WHEN IsIn = 1 THEN ISNULL(Value2, 0) ELSE 0 END) AS RequestIn2,
                   SUM(CASE WHEN IsIn = 1 THEN 0 ELSE ISNULL(Value2, 0) END) AS RequestOut2
              FROM #WareLines
             GROUP BY WarehouseNo, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2) AS m
     ORDER BY m.WarehouseNo, AccCode
    DROP TABLE #WareLines
END
GO

-- Eight-column stock balance per item: before the range (First), in and out in the range, and what
-- remains (RequestRem, RequestRemRial), as quantities and values (Rial: the lines' TotalPrice; Rial2: with the lines' freight, less their
-- discount), in both units. @Filter is a condition on the forms (" FormType in (0,1) ").
-- @Flags (freight in separate rows) is accepted for the caller; @Flags2 is the note choice.
CREATE PROCEDURE dbo.AccWarehouse8ColBalance
    @ByDate bit = 1, @StartNum bigint = 0, @EndNum bigint = 0, @StartDate datetime = NULL, @EndDate datetime = NULL,
    @TotalID bigint = 0, @ControlID bigint = 0, @DetailID bigint = 0, @ParentCode nvarchar(30) = N'',
    @WarehouseNo bigint = 0, @Filter nvarchar(1000) = N'', @Flags int = 0, @WarehouseNums nvarchar(250) = N'', @Flags2 int = 0
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #WareLines (Period int, WarehouseNo int, OrderTotalID int, OrderControlID int, OrderDetailID1 int, OrderDetailID2 int,
                             IsIn int, Request decimal(18,3), Value2 decimal(18,3), TotalPrice decimal(18,2), Haml decimal(18,2), Takhfif decimal(18,2))
    EXEC dbo.AccWarehouseLines @ByDate, @StartNum, @EndNum, @StartDate, @EndDate, @TotalID, @ControlID, @DetailID,
                               @WarehouseNo, @WarehouseNums, @Flags2, @Filter, 1
    SELECT CAST(0 AS bit) AS Selected,
           m.RequestFirst, m.RequestIn, m.RequestOut,
           m.RequestFirst + m.RequestIn - m.RequestOut AS RequestRem,
           m.RequestFirstRial + m.RequestInRial - m.RequestOutRial AS RequestRemRial,
           m.RequestFirstRial, m.RequestInRial, m.RequestOutRial,
           m.RequestFirst2, m.RequestIn2, m.RequestOut2,
           m.RequestFirstRial2, m.RequestInRial2, m.RequestOutRial2,
           CAST(CASE WHEN m.OrderDetailID2 <> 0 THEN m.OrderDetailID2 WHEN m.OrderDetailID1 <> 0 THEN m.OrderDetailID1
                     WHEN m.OrderControlID <> 0 THEN m.OrderControlID ELSE m.OrderTotalID END AS bigint) AS AccID,
           dbo.AccCode(m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2) AS AccCode,
           dbo.AccTitle(m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2) AS Title,
           m.OrderTotalID, m.OrderControlID, m.OrderDetailID1, m.OrderDetailID2
      FROM (SELECT OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2,
                   SUM(CASE WHEN Period = 0 THEN CASE WHEN IsIn = 1 THEN Request ELSE -Request END ELSE 0 END) AS RequestFirst,
                   SUM(CASE WHEN Period = 1 AND IsIn = 1 THEN Request ELSE 0 END) AS RequestIn,
                   SUM(CASE WHEN Period = 1 AND IsIn = 0 THEN Request ELSE 0 END) AS RequestOut,
                   SUM(CASE WHEN Period = 0 THEN CASE WHEN IsIn = 1 THEN TotalPrice ELSE -TotalPrice END ELSE 0 END) AS RequestFirstRial,
                   SUM(CASE WHEN Period = 1 AND IsIn = 1 THEN TotalPrice ELSE 0 END) AS RequestInRial,
                   SUM(CASE WHEN Period = 1 AND IsIn = 0 THEN TotalPrice ELSE 0 END) AS RequestOutRial,
                   SUM(CASE WHEN Period = 0 THEN CASE WHEN IsIn = 1 THEN ISNULL(Value2, 0) ELSE -ISNULL(Value2, 0) END ELSE 0 END) AS RequestFirst2,
                   SUM(CASE WHEN Period = 1 AND IsIn = 1 THEN ISNULL(Value2, 0) ELSE 0 END) AS RequestIn2,
                   SUM(CASE WHEN Period = 1 AND IsIn = 0 THEN ISNULL(Value2, 0) ELSE 0 END) AS RequestOut2,
                   SUM(CASE WHEN Period = 0 THEN CASE WHEN IsIn = 1 THEN TotalPrice + Haml - Takhfif ELSE -(TotalPrice + Haml - Takhfif) END ELSE 0 END) AS RequestFirstRial2,
                   SUM(CASE WHEN Period = 1 AND IsIn = 1 THEN TotalPrice + Haml - Takhfif ELSE 0 END) AS RequestInRial2,
                   SUM(CASE WHEN Period = 1 AND IsIn = 0 THEN TotalPrice + Haml - Takhfif ELSE 0 END) AS RequestOutRial2
              FROM #WareLines
             GROUP BY OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2) AS m
     ORDER BY AccCode
    DROP TABLE #WareLines
END
GO
