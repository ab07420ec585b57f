-- Invoices and sales orders: renumbering, deleting with their relations, lookups.
-- Voucher lines name what made them by RelationTable: 1 order, 2 and 21 its trucks, 9 and 10
-- a warehouse form and its line, 12 and 13 an invoice and its line, 16 and 17 a warehouse
-- form's discount and freight. AccWarehouse.FromForm: 1 = made from an invoice, 2 = from an
-- order (FormID is then that invoice's or order's ID).

-- Renumbers the invoices of a kind (@FormType and @FormType + 1000) numbered
-- @FromNumber..@ToNumber (0 = no bound) by date and number, from @StartNumber on.
CREATE PROCEDURE dbo.ReorderFactorNumbers
    @FormType int, @StartNumber int, @FromNumber int, @ToNumber int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int
    IF ISNULL(@ToNumber, 0) <= 0 SELECT @ToNumber = MAX(Number) FROM dbo.AccFactor WHERE [Type] IN (@FormType, @FormType + 1000)
    UPDATE dbo.AccFactor
       SET Number = t.NewNumber
      FROM (SELECT ID, @StartNumber - 1 + ROW_NUMBER() OVER (ORDER BY [Date], Number, ID) AS NewNumber
              FROM dbo.AccFactor
             WHERE ID <> 0 AND [Type] IN (@FormType, @FormType + 1000)
               AND Number >= ISNULL(@FromNumber, 0) AND Number <= @ToNumber) AS t
     WHERE dbo.AccFactor.ID = t.ID
    SET @n = @@ROWCOUNT
    SELECT @n
END
GO

-- Deletes what an invoice made: its voucher lines, the warehouse forms made from it (unless
-- @fNotWare), its order's link (unless @fNotSellFactor); and, unless @OnlyRelation, the invoice
-- and its lines. Returns 1.
CREATE PROCEDURE dbo.DeleteFactorAndRelations
    @FactorID bigint, @OnlyRelation bit = 0, @fNotWare bit = 0, @fNotSellFactor bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @WareID bigint, @i int, @max int
    IF ISNULL(@FactorID, 0) = 0
    BEGIN
        SELECT CAST(0 AS bit)
        RETURN 0
    END
    DELETE FROM dbo.AccDocItem
     WHERE ID <> 0 AND (RelationTable = 12 AND RelationTableID = @FactorID
                        OR RelationTable = 13 AND RelationTableID IN (SELECT ID FROM dbo.AccFactorDetail WHERE FactorID = @FactorID AND ID <> 0)
                        OR ID IN (SELECT DocItemID FROM dbo.AccFactorDetail WHERE FactorID = @FactorID AND ID <> 0 AND DocItemID <> 0)
                        OR ID IN (SELECT DocItemID FROM dbo.AccFactor WHERE ID = @FactorID AND DocItemID <> 0))
    UPDATE dbo.AccFactorDetail SET DocItemID = 0, DocItemRelationID = 0, DocHeaderID = 0 WHERE FactorID = @FactorID
    UPDATE dbo.AccFactor SET DocItemID = 0 WHERE ID = @FactorID
    IF ISNULL(@fNotWare, 0) = 0
    BEGIN
        CREATE TABLE #FactorWare (Seq int IDENTITY(1,1) NOT NULL, ID bigint NOT NULL)
        INSERT INTO #FactorWare (ID) SELECT ID FROM dbo.AccWarehouse WHERE ID <> 0 AND FromForm = 1 AND FormID = @FactorID
        INSERT INTO #FactorWare (ID) SELECT WareOutID FROM dbo.AccFactor WHERE ID = @FactorID AND WareOutID <> 0
               AND NOT WareOutID IN (SELECT ID FROM #FactorWare)
        SET @i = 0
        SELECT @max = ISNULL(MAX(Seq), 0) FROM #FactorWare
        WHILE @i < @max
        BEGIN
            SET @i = @i + 1
            SELECT @WareID = ID FROM #FactorWare WHERE Seq = @i
            EXEC dbo.DeleteWarehouseRows @WareID, 0
        END
        DROP TABLE #FactorWare
        UPDATE dbo.AccFactor SET WareOutID = 0 WHERE ID = @FactorID
    END
    IF ISNULL(@fNotSellFactor, 0) = 0
        UPDATE dbo.AccFactor SET OrderID = 0 WHERE ID = @FactorID
    IF ISNULL(@OnlyRelation, 0) = 0
    BEGIN
        DELETE FROM dbo.AccFactorDetail WHERE FactorID = @FactorID AND ID <> 0
        DELETE FROM dbo.AccFactor WHERE ID = @FactorID
    END
    SELECT CAST(1 AS bit)
END
GO

-- Deletes what a sales order made: the voucher lines of the order and of its trucks, the
-- warehouse forms made from it (unless @sNotWare), the invoices made from it (unless
-- @sNotFactor); and, unless @OnlyRelation, its trucks and the order. Returns 1.
CREATE PROCEDURE dbo.DeleteSellFactorAndRelations
    @SellFactorID bigint, @OnlyRelation bit = 0, @sNotWare bit = 0, @sNotFactor bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @ID bigint, @i int, @max int
    IF ISNULL(@SellFactorID, 0) = 0
    BEGIN
        SELECT CAST(0 AS bit)
        RETURN 0
    END
    DELETE FROM dbo.AccDocItem
     WHERE ID <> 0 AND (RelationTable = 1 AND RelationTableID = @SellFactorID
                        OR RelationTable IN (2, 21) AND RelationTableID IN (SELECT ID FROM dbo.AccSellFactorTrucks WHERE SellFactorID = @SellFactorID AND ID <> 0)
                        OR ID IN (SELECT DocItemID FROM dbo.AccSellFactorTrucks WHERE SellFactorID = @SellFactorID AND DocItemID <> 0)
                        OR ID IN (SELECT DocItemID FROM dbo.AccSellFactor WHERE ID = @SellFactorID AND DocItemID <> 0))
    UPDATE dbo.AccSellFactorTrucks SET DocItemID = 0, DocItemRelationID = 0, DocHeaderID = 0 WHERE SellFactorID = @SellFactorID
    UPDATE dbo.AccSellFactor SET DocItemID = 0, DocItemRelationID = 0 WHERE ID = @SellFactorID
    DELETE FROM dbo.AccDocHeader WHERE ID <> 0 AND NOT ID IN (SELECT HeaderID FROM dbo.AccDocItem)
       AND ID IN (SELECT DocHeaderID FROM dbo.AccSellFactorTrucks WHERE SellFactorID = @SellFactorID)
    IF ISNULL(@sNotWare, 0) = 0
    BEGIN
        CREATE TABLE #OrderWare (Seq int IDENTITY(1,1) NOT NULL, ID bigint NOT NULL)
        INSERT INTO #OrderWare (ID) SELECT ID FROM dbo.AccWarehouse WHERE ID <> 0 AND FromForm = 2 AND FormID = @SellFactorID
        SET @i = 0
        SELECT @max = ISNULL(MAX(Seq), 0) FROM #OrderWare
        WHILE @i < @max
        BEGIN
            SET @i = @i + 1
            SELECT @ID = ID FROM #OrderWare WHERE Seq = @i
            EXEC dbo.DeleteWarehouseRows @ID, 0
        END
        DROP TABLE #OrderWare
    END
    IF ISNULL(@sNotFactor, 0) = 0
    BEGIN
        CREATE TABLE #OrderFactor (Seq int IDENTITY(1,1) NOT NULL, ID bigint NOT NULL)
        INSERT INTO #OrderFactor (ID) SELECT ID FROM dbo.AccFactor WHERE ID <> 0 AND OrderID = @SellFactorID
        SET @i = 0
        SELECT @max = ISNULL(MAX(Seq), 0) FROM #OrderFactor
        WHILE @i < @max
        BEGIN
            SET @i = @i + 1
            SELECT @ID = ID FROM #OrderFactor WHERE Seq = @i
            EXEC dbo.DeleteFactorRows @ID
        END
        DROP TABLE #OrderFactor
    END
    IF ISNULL(@OnlyRelation, 0) = 0
    BEGIN
        DELETE FROM dbo.AccSellFactorTrucks WHERE SellFactorID = @SellFactorID AND ID <> 0
        DELETE FROM dbo.AccSellFactor WHERE ID = @SellFactorID
    END
    SELECT CAST(1 AS bit)
END
GO

-- An invoice, its lines and their voucher lines, without a result set.
CREATE PROCEDURE dbo.DeleteFactorRows
    @FactorID bigint
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM dbo.AccDocItem
     WHERE ID <> 0 AND (RelationTable = 12 AND RelationTableID = @FactorID
                        OR RelationTable = 13 AND RelationTableID IN (SELECT ID FROM dbo.AccFactorDetail WHERE FactorID = @FactorID AND ID <> 0)
                        OR ID IN (SELECT DocItemID FROM dbo.AccFactorDetail WHERE FactorID = @FactorID AND ID <> 0 AND DocItemID <> 0))
    DELETE FROM dbo.AccFactorDetail WHERE FactorID = @FactorID AND ID <> 0
    DELETE FROM dbo.AccFactor WHERE ID = @FactorID AND ID <> 0
END
GO

-- Runs a SELECT of one column (@@CMD) and returns its values joined by ',' in @@RESULT.
CREATE PROCEDURE dbo.CreateIDList
    @@CMD nvarchar(4000), @@RESULT nvarchar(4000) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @i int, @max int, @v nvarchar(200)
    CREATE TABLE #IDList (Seq int IDENTITY(1,1) NOT NULL, Value nvarchar(200) NULL)
    EXEC (N'INSERT INTO #IDList (Value) ' + @@CMD)
    SET @@RESULT = N''
    SET @i = 0
    SELECT @max = ISNULL(MAX(Seq), 0) FROM #IDList
    WHILE @i < @max
    BEGIN
        SET @i = @i + 1
        SET @v = NULL
        SELECT @v = LTRIM(RTRIM(Value)) FROM #IDList WHERE Seq = @i
        IF @v IS NOT NULL
        BEGIN
            IF @@RESULT <> N'' SET @@RESULT = @@RESULT + N','
            SET @@RESULT = @@RESULT + @v
        END
    END
    DROP TABLE #IDList
END
GO

-- Whether another truck (not @ExID) of a live order was already entered with the same truck
-- number on the same day and the same weight and packs, or with the same bill of lading and
-- serial. @RESULT = how many.
CREATE PROCEDURE dbo.CheckSellFactorTruckDupplicate
    @ExID bigint, @TruckDate datetime, @TruckNo nvarchar(50), @Weight decimal(18,3), @Pack int,
    @Barname nvarchar(50), @Serial nvarchar(50), @RESULT int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SET @RESULT = 0
    SELECT @RESULT = COUNT(*)
      FROM dbo.AccSellFactorTrucks AS tr
           INNER JOIN dbo.AccSellFactor AS sf ON sf.ID = tr.SellFactorID
     WHERE tr.ID <> 0 AND tr.ID <> ISNULL(@ExID, 0) AND sf.ControlD = 0
       AND ((LTRIM(RTRIM(ISNULL(tr.TruckNo, N''))) = LTRIM(RTRIM(ISNULL(@TruckNo, N''))) AND ISNULL(@TruckNo, N'') <> N''
             AND dbo.DatePart(tr.[Date]) = dbo.DatePart(@TruckDate)
             AND ABS(tr.Weigh - ISNULL(@Weight, 0)) < 1 AND tr.Pack = ISNULL(@Pack, 0))
            OR (ISNULL(@Barname, N'') <> N'' AND tr.BarName = @Barname AND ISNULL(tr.BarnameSerial, N'') = ISNULL(@Serial, N'')))
END
GO
