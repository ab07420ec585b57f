-- Trial balances (تراز) and account maintenance.
-- The balance procedures read the voucher lines as the derived table Docs (the line's columns
-- with its voucher's Number, UserNumber, DocDate, Flags and IsPermanent), so that the SQL
-- fragments the program passes (@CostCenterFilter "CostCenter in (...)", @WhereStr
-- "Docs.TotalID=...", ...) apply to it. The range, the kinds of voucher and the fragments make
-- the WHERE text of dbo.AccDocsWhere; the values go in as sp_executesql parameters.
-- Each returns Selected, Debit, Credit, RemDebit, RemCredit, AccID, AccCode, Title:
-- Debit / Credit the sums, RemDebit / RemCredit the remainder on its side.
-- @UsePermanent = 0 takes only the vouchers made permanent (IsPermanent = 0; the panels send 0
-- when "قطعی شده" is checked); 1 takes them all. @ByDate = 1: DocDate in [@StartDate, @EndDate]; 0: voucher
-- Number in [@StartNum, @EndNum]; NULL: every voucher.

CREATE FUNCTION dbo.AccDocsFrom ()
RETURNS nvarchar(1000)
AS
BEGIN
    RETURN N'(SELECT i.ID, i.HeaderID, i.TotalID, i.ControlID, i.DetailID1, i.DetailID2, i.Debit, i.Credit, '
         + N'i.CostCenter, i.Project, i.RelationTable, i.RelationTableID, i.Description, '
         + N'h.Number, h.UserNumber, h.DocDate, h.Flags, h.IsPermanent '
         + N'FROM dbo.AccDocItem AS i INNER JOIN dbo.AccDocHeader AS h ON h.ID = i.HeaderID) AS Docs'
END
GO

CREATE FUNCTION dbo.AccDocsWhere (@UseInitial bit, @UseFinal bit, @UsePermanent bit, @UseNote bit,
                                  @ByDate bit, @CostCenterFilter nvarchar(1000), @ProjectFilter nvarchar(1000))
RETURNS nvarchar(4000)
AS
BEGIN
    DECLARE @w nvarchar(4000)
    SET @w = N'Docs.ID <> 0 AND Docs.HeaderID <> 0'
    IF @ByDate = 1 SET @w = @w + N' AND Docs.DocDate >= @StartDate AND Docs.DocDate <= @EndDate'
    IF @ByDate = 0 SET @w = @w + N' AND Docs.Number >= @StartNum AND Docs.Number <= @EndNum'
    IF ISNULL(@UseInitial, 1) = 0 SET @w = @w + N' AND Docs.Flags <> 2'
    IF ISNULL(@UseFinal, 1) = 0 SET @w = @w + N' AND Docs.Flags <> 3'
    IF ISNULL(@UseNote, 1) = 0 SET @w = @w + N' AND Docs.Flags <> 0'
    IF ISNULL(@UsePermanent, 1) = 0 SET @w = @w + N' AND Docs.IsPermanent = 0'
    IF LTRIM(RTRIM(ISNULL(@CostCenterFilter, N''))) <> N'' SET @w = @w + N' AND (' + @CostCenterFilter + N')'
    IF LTRIM(RTRIM(ISNULL(@ProjectFilter, N''))) <> N'' SET @w = @w + N' AND (' + @ProjectFilter + N')'
    RETURN @w
END
GO

-- The opening part of a range: the opening vouchers (Flags 2) and every voucher before the
-- range, without closing vouchers and notes.
CREATE FUNCTION dbo.AccDocsWhereInitial (@UsePermanent bit, @ByDate bit,
                                         @CostCenterFilter nvarchar(1000), @ProjectFilter nvarchar(1000))
RETURNS nvarchar(4000)
AS
BEGIN
    DECLARE @w nvarchar(4000)
    SET @w = N'Docs.ID <> 0 AND Docs.HeaderID <> 0 AND Docs.Flags <> 3 AND Docs.Flags <> 0'
    IF @ByDate = 1 SET @w = @w + N' AND (Docs.Flags = 2 AND Docs.DocDate <= @EndDate OR Docs.DocDate < @StartDate)'
    ELSE IF @ByDate = 0 SET @w = @w + N' AND (Docs.Flags = 2 AND Docs.Number <= @EndNum OR Docs.Number < @StartNum)'
    ELSE SET @w = @w + N' AND Docs.Flags = 2'
    IF ISNULL(@UsePermanent, 1) = 0 SET @w = @w + N' AND Docs.IsPermanent = 0'
    IF LTRIM(RTRIM(ISNULL(@CostCenterFilter, N''))) <> N'' SET @w = @w + N' AND (' + @CostCenterFilter + N')'
    IF LTRIM(RTRIM(ISNULL(@ProjectFilter, N''))) <> N'' SET @w = @w + N' AND (' + @ProjectFilter + N')'
    RETURN @w
END
GO

-- The balance of one level of the chart, from the lines chosen by @Where:
-- @TotalID = 0 with no @ParentCode: the totals (total 0 has no chart row: the cost centers and
-- projects are details of control 0); @TotalID > 0 and @ControlID = 0: the controls under that total;
-- @ControlID > 0 and @DetailID = 0: the first-level details under that control;
-- @DetailID > 0: the second-level details under that detail. AccCode is @ParentCode (or the
-- parent's code) and the account's code joined by Common.CodeSeparator (NCHAR(8234) '-' NCHAR(8235)),
-- as AccList.Code writes it; the callers send @ParentCode with '-' alone. @Extra is a further SELECT of the same
-- columns (TotalID, ControlID, DetailID1, DetailID2, Debit, Credit) added to the lines.
CREATE PROCEDURE dbo.AccBalanceLevel
    @Where nvarchar(4000), @Extra nvarchar(4000),
    @ByDate bit, @StartNum bigint, @EndNum bigint, @StartDate datetime, @EndDate datetime,
    @TotalID bigint, @ControlID bigint, @DetailID bigint, @ParentCode nvarchar(30)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @sql nvarchar(max), @lines nvarchar(max), @Parent nvarchar(100)
    SET @lines = N'SELECT Docs.TotalID, Docs.ControlID, Docs.DetailID1, Docs.DetailID2, Docs.Debit, Docs.Credit FROM '
               + dbo.AccDocsFrom() + N' WHERE ' + @Where
    IF ISNULL(@Extra, N'') <> N'' SET @lines = @lines + N' UNION ALL ' + @Extra
    SET @TotalID = ISNULL(@TotalID, 0)
    SET @ControlID = ISNULL(@ControlID, 0)
    SET @DetailID = ISNULL(@DetailID, 0)
    SET @Parent = REPLACE(REPLACE(REPLACE(LTRIM(RTRIM(ISNULL(@ParentCode, N''))), NCHAR(8234), N''), NCHAR(8235), N''),
                          N'-', NCHAR(8234) + N'-' + NCHAR(8235))
    IF @TotalID <= 0 AND @Parent = N''
        SET @sql = N'SELECT CAST(0 AS bit) AS Selected, SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit, '
                 + N'CASE WHEN SUM(L.Debit) > SUM(L.Credit) THEN SUM(L.Debit) - SUM(L.Credit) ELSE 0 END AS RemDebit, '
                 + N'CASE WHEN SUM(L.Credit) > SUM(L.Debit) THEN SUM(L.Credit) - SUM(L.Debit) ELSE 0 END AS RemCredit, '
                 + N'CAST(L.TotalID AS bigint) AS AccID, RTRIM(MAX(a.Code)) AS AccCode, MAX(a.Title) AS Title '
                 + N'FROM (' + @lines + N') AS L INNER JOIN dbo.AccTotal AS a ON a.ID = L.TotalID '
                 + N'GROUP BY L.TotalID ORDER BY RTRIM(MAX(a.Code))'
    ELSE IF @ControlID <= 0
    BEGIN
        IF @Parent = N'' SET @Parent = dbo.AccCode(@TotalID, 0, 0, 0)
        SET @sql = N'SELECT CAST(0 AS bit) AS Selected, SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit, '
                 + N'CASE WHEN SUM(L.Debit) > SUM(L.Credit) THEN SUM(L.Debit) - SUM(L.Credit) ELSE 0 END AS RemDebit, '
                 + N'CASE WHEN SUM(L.Credit) > SUM(L.Debit) THEN SUM(L.Credit) - SUM(L.Debit) ELSE 0 END AS RemCredit, '
                 + N'CAST(L.ControlID AS bigint) AS AccID, @Parent + NCHAR(8234) + N''-'' + NCHAR(8235) + RTRIM(MAX(a.Code)) AS AccCode, MAX(a.Title) AS Title '
                 + N'FROM (' + @lines + N') AS L INNER JOIN dbo.AccControl AS a ON a.ID = L.ControlID '
                 + N'WHERE L.TotalID = @TotalID GROUP BY L.ControlID ORDER BY RTRIM(MAX(a.Code))'
    END
    ELSE IF @DetailID <= 0
    BEGIN
        IF @Parent = N'' SET @Parent = dbo.AccCode(@TotalID, @ControlID, 0, 0)
        SET @sql = N'SELECT CAST(0 AS bit) AS Selected, SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit, '
                 + N'CASE WHEN SUM(L.Debit) > SUM(L.Credit) THEN SUM(L.Debit) - SUM(L.Credit) ELSE 0 END AS RemDebit, '
                 + N'CASE WHEN SUM(L.Credit) > SUM(L.Debit) THEN SUM(L.Credit) - SUM(L.Debit) ELSE 0 END AS RemCredit, '
                 + N'CAST(L.DetailID1 AS bigint) AS AccID, @Parent + NCHAR(8234) + N''-'' + NCHAR(8235) + RTRIM(MAX(a.Code)) AS AccCode, MAX(a.Title) AS Title '
                 + N'FROM (' + @lines + N') AS L INNER JOIN dbo.AccDetail AS a ON a.ID = L.DetailID1 '
                 + N'WHERE L.TotalID = @TotalID AND L.ControlID = @ControlID GROUP BY L.DetailID1 ORDER BY RTRIM(MAX(a.Code))'
    END
    ELSE
    BEGIN
        IF @Parent = N'' SET @Parent = dbo.AccCode(@TotalID, @ControlID, @DetailID, 0)
        SET @sql = N'SELECT CAST(0 AS bit) AS Selected, SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit, '
                 + N'CASE WHEN SUM(L.Debit) > SUM(L.Credit) THEN SUM(L.Debit) - SUM(L.Credit) ELSE 0 END AS RemDebit, '
                 + N'CASE WHEN SUM(L.Credit) > SUM(L.Debit) THEN SUM(L.Credit) - SUM(L.Debit) ELSE 0 END AS RemCredit, '
                 + N'CAST(L.DetailID2 AS bigint) AS AccID, @Parent + NCHAR(8234) + N''-'' + NCHAR(8235) + RTRIM(MAX(a.Code)) AS AccCode, MAX(a.Title) AS Title '
                 + N'FROM (' + @lines + N') AS L INNER JOIN dbo.AccDetail AS a ON a.ID = L.DetailID2 '
                 + N'WHERE L.TotalID = @TotalID AND L.ControlID = @ControlID AND L.DetailID1 = @DetailID GROUP BY L.DetailID2 ORDER BY RTRIM(MAX(a.Code))'
    END
    EXEC sp_executesql @sql,
        N'@StartNum bigint, @EndNum bigint, @StartDate datetime, @EndDate datetime, @TotalID bigint, @ControlID bigint, @DetailID bigint, @Parent nvarchar(100)',
        @StartNum, @EndNum, @StartDate, @EndDate, @TotalID, @ControlID, @DetailID, @Parent
END
GO

-- The trial balance of a level. With @SellFactorSellBuyType (a condition on the orders, alias O)
-- the live orders (ControlD = 0) that meet it add what no voucher records yet: the ordered
-- quantity (Request x the company's SellFactor.UnitMultiply) less the weight of the trucks
-- already in vouchers, debited to the buyer at the sale price and credited to the seller at the
-- purchase price.
CREATE PROCEDURE dbo.AccBalanceReport
    @UseInitial bit = 1, @UseFinal bit = 1, @UsePermanent bit = 1, @UseNote bit = 1, @ByDate bit = NULL,
    @StartNum bigint = 0, @EndNum bigint = 0, @StartDate datetime = NULL, @EndDate datetime = NULL,
    @TotalID bigint = 0, @ControlID bigint = 0, @DetailID bigint = 0, @ParentCode nvarchar(30) = N'',
    @CostCenterFilter nvarchar(1000) = N'', @ProjectFilter nvarchar(1000) = N'', @SellFactorSellBuyType nvarchar(1000) = N''
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Where nvarchar(4000), @Extra nvarchar(4000), @Orders nvarchar(4000)
    SET @Where = dbo.AccDocsWhere(@UseInitial, @UseFinal, @UsePermanent, @UseNote, @ByDate, @CostCenterFilter, @ProjectFilter)
    SET @Extra = N''
    IF LTRIM(RTRIM(ISNULL(@SellFactorSellBuyType, N''))) <> N''
    BEGIN
        SET @Orders = N'(SELECT O.*, O.Request * ISNULL((SELECT TOP 1 CASE WHEN ISNUMERIC(C.Value) = 1 THEN CAST(C.Value AS decimal(18,6)) END FROM dbo.AccConfig AS C '
                    + N'WHERE C.Section = N''Company'' AND C.Name = N''SellFactor.UnitMultiply''), 1)'
                    + N' - ISNULL((SELECT SUM(T.Weigh) FROM dbo.AccSellFactorTrucks AS T '
                    + N'WHERE T.SellFactorID = O.ID AND ISNULL(T.DocItemID, 0) <> 0), 0) AS OpenWeight FROM dbo.AccSellFactor AS O '
                    + N'WHERE O.ID <> 0 AND O.ControlD = 0 AND (' + @SellFactorSellBuyType + N')'
        IF @ByDate = 1 SET @Orders = @Orders + N' AND O.OrderDate >= @StartDate AND O.OrderDate <= @EndDate'
        SET @Orders = @Orders + N') AS O'
        SET @Extra = N'SELECT O.BuyerTotalID, O.BuyerControlID, O.BuyerDetailID1, O.BuyerDetailID2, O.OpenWeight * O.SellPrice, 0 FROM ' + @Orders
                   + N' WHERE O.OpenWeight > 0 AND O.BuyerTotalID <> 0 '
                   + N'UNION ALL SELECT O.SellerTotalID, O.SellerControlID, O.SellerDetailID1, O.SellerDetailID2, 0, O.OpenWeight * O.BuyPrice FROM ' + @Orders
                   + N' WHERE O.OpenWeight > 0 AND O.SellerTotalID <> 0'
    END
    EXEC dbo.AccBalanceLevel @Where, @Extra, @ByDate, @StartNum, @EndNum, @StartDate, @EndDate,
                             @TotalID, @ControlID, @DetailID, @ParentCode
END
GO

-- The opening column of the six-column balance (see dbo.AccDocsWhereInitial).
CREATE PROCEDURE dbo.AccBalanceReportInitial
    @UsePermanent bit = 1, @ByDate bit = NULL,
    @StartNum bigint = 0, @EndNum bigint = 0, @StartDate datetime = NULL, @EndDate datetime = NULL,
    @TotalID bigint = 0, @ControlID bigint = 0, @DetailID bigint = 0, @ParentCode nvarchar(30) = N'',
    @CostCenterFilter nvarchar(1000) = N'', @ProjectFilter nvarchar(1000) = N''
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Where nvarchar(4000)
    SET @Where = dbo.AccDocsWhereInitial(@UsePermanent, @ByDate, @CostCenterFilter, @ProjectFilter)
    EXEC dbo.AccBalanceLevel @Where, N'', @ByDate, @StartNum, @EndNum, @StartDate, @EndDate,
                             @TotalID, @ControlID, @DetailID, @ParentCode
END
GO

-- The balance split by cost center (@ByProject = 0) or by project (1) of the lines that meet
-- @WhereStr (alias Docs). AccID is the cost center's or project's account ID (0: none).
CREATE PROCEDURE dbo.AccBalanceCostCenterLevel
    @Where nvarchar(4000), @ByProject bit,
    @StartNum bigint, @EndNum bigint, @StartDate datetime, @EndDate datetime
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @sql nvarchar(max), @col nvarchar(20), @none nvarchar(50)
    IF @ByProject = 1
    BEGIN
        SET @col = N'Project'
        SET @none = N'بدون پروژه'
    END
    ELSE
    BEGIN
        SET @col = N'CostCenter'
        SET @none = N'بدون مرکز هزینه'
    END
    SET @sql = N'SELECT CAST(0 AS bit) AS Selected, SUM(Docs.Debit) AS Debit, SUM(Docs.Credit) AS Credit, '
             + N'CASE WHEN SUM(Docs.Debit) > SUM(Docs.Credit) THEN SUM(Docs.Debit) - SUM(Docs.Credit) ELSE 0 END AS RemDebit, '
             + N'CASE WHEN SUM(Docs.Credit) > SUM(Docs.Debit) THEN SUM(Docs.Credit) - SUM(Docs.Debit) ELSE 0 END AS RemCredit, '
             + N'CAST(Docs.' + @col + N' AS bigint) AS AccID, ISNULL(RTRIM(MAX(a.Code)), N'''') AS AccCode, '
             + N'ISNULL(MAX(a.Title), @None) AS Title '
             + N'FROM ' + dbo.AccDocsFrom() + N' LEFT OUTER JOIN dbo.AccDetail AS a ON a.ID = Docs.' + @col
             + N' WHERE ' + @Where + N' GROUP BY Docs.' + @col + N' ORDER BY ISNULL(RTRIM(MAX(a.Code)), N'''')'
    EXEC sp_executesql @sql,
        N'@StartNum bigint, @EndNum bigint, @StartDate datetime, @EndDate datetime, @None nvarchar(50)',
        @StartNum, @EndNum, @StartDate, @EndDate, @none
END
GO

CREATE PROCEDURE dbo.AccBalanceCostCenterReport
    @UseInitial bit = 1, @UseFinal bit = 1, @UsePermanent bit = 1, @UseNote bit = 1, @ByDate bit = NULL,
    @StartNum bigint = 0, @EndNum bigint = 0, @StartDate datetime = NULL, @EndDate datetime = NULL,
    @ByProject bit = 0, @WhereStr nvarchar(1000) = N'1=1'
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Where nvarchar(4000)
    SET @Where = dbo.AccDocsWhere(@UseInitial, @UseFinal, @UsePermanent, @UseNote, @ByDate, N'', N'')
                 + N' AND (' + ISNULL(NULLIF(LTRIM(RTRIM(@WhereStr)), N''), N'1=1') + N')'
    EXEC dbo.AccBalanceCostCenterLevel @Where, @ByProject, @StartNum, @EndNum, @StartDate, @EndDate
END
GO

CREATE PROCEDURE dbo.AccBalanceCostCenterReportInitial
    @UsePermanent bit = 1, @ByDate bit = NULL,
    @StartNum bigint = 0, @EndNum bigint = 0, @StartDate datetime = NULL, @EndDate datetime = NULL,
    @ByProject bit = 0, @WhereStr nvarchar(1000) = N'1=1'
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Where nvarchar(4000)
    SET @Where = dbo.AccDocsWhereInitial(@UsePermanent, @ByDate, N'', N'')
                 + N' AND (' + ISNULL(NULLIF(LTRIM(RTRIM(@WhereStr)), N''), N'1=1') + N')'
    EXEC dbo.AccBalanceCostCenterLevel @Where, @ByProject, @StartNum, @EndNum, @StartDate, @EndDate
END
GO

-- The upward balance: the lines of a lower account (@ControlID, @DetailID1, @DetailID2, the ones
-- above 0) grouped by a higher level (@GroupBy 'TotalID', 'ControlID' or 'DetailID1'): under
-- which totals (controls, details) the account was used, and how much. AccCode is the lower
-- account's own code, Common.CodeSeparator and the higher account's code, so that the code of the
-- header row BalanceUpShow writes for the lower account (its own code) begins each of its rows.
-- With no lower account (all three 0) there are no lines.
CREATE PROCEDURE dbo.AccBalanceUpLevel
    @Where nvarchar(4000), @GroupBy nvarchar(10), @ControlID bigint, @DetailID1 bigint, @DetailID2 bigint,
    @StartNum bigint, @EndNum bigint, @StartDate datetime, @EndDate datetime
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @sql nvarchar(max), @keys nvarchar(200), @code nvarchar(300), @title nvarchar(300), @id nvarchar(50), @Low nvarchar(30)
    SET @GroupBy = LTRIM(RTRIM(ISNULL(@GroupBy, N'TotalID')))
    IF @DetailID2 > 0 SELECT @Low = RTRIM(Code) FROM dbo.AccDetail WHERE ID = @DetailID2
    ELSE IF @DetailID1 > 0 SELECT @Low = RTRIM(Code) FROM dbo.AccDetail WHERE ID = @DetailID1
    ELSE IF @ControlID > 0 SELECT @Low = RTRIM(Code) FROM dbo.AccControl WHERE ID = @ControlID
    ELSE SET @Where = @Where + N' AND 1 = 0'
    IF @ControlID > 0 SET @Where = @Where + N' AND Docs.ControlID = @ControlID'
    IF @DetailID1 > 0 SET @Where = @Where + N' AND Docs.DetailID1 = @DetailID1'
    IF @DetailID2 > 0 SET @Where = @Where + N' AND Docs.DetailID2 = @DetailID2'
    IF @GroupBy = N'DetailID1'
    BEGIN
        SET @keys = N'Docs.TotalID, Docs.ControlID, Docs.DetailID1'
        SET @code = N'dbo.AccCode(Docs.TotalID, Docs.ControlID, Docs.DetailID1, 0)'
        SET @title = N'dbo.AccTitle(Docs.TotalID, Docs.ControlID, Docs.DetailID1, 0)'
        SET @id = N'Docs.DetailID1'
    END
    ELSE IF @GroupBy = N'ControlID'
    BEGIN
        SET @keys = N'Docs.TotalID, Docs.ControlID'
        SET @code = N'dbo.AccCode(Docs.TotalID, Docs.ControlID, 0, 0)'
        SET @title = N'dbo.AccTitle(Docs.TotalID, Docs.ControlID, 0, 0)'
        SET @id = N'Docs.ControlID'
    END
    ELSE
    BEGIN
        SET @keys = N'Docs.TotalID'
        SET @code = N'dbo.AccCode(Docs.TotalID, 0, 0, 0)'
        SET @title = N'dbo.AccTitle(Docs.TotalID, 0, 0, 0)'
        SET @id = N'Docs.TotalID'
    END
    SET @sql = N'SELECT CAST(0 AS bit) AS Selected, SUM(Docs.Debit) AS Debit, SUM(Docs.Credit) AS Credit, '
             + N'CASE WHEN SUM(Docs.Debit) > SUM(Docs.Credit) THEN SUM(Docs.Debit) - SUM(Docs.Credit) ELSE 0 END AS RemDebit, '
             + N'CASE WHEN SUM(Docs.Credit) > SUM(Docs.Debit) THEN SUM(Docs.Credit) - SUM(Docs.Debit) ELSE 0 END AS RemCredit, '
             + N'CAST(' + @id + N' AS bigint) AS AccID, ISNULL(@Low, N'''') + NCHAR(8234) + N''-'' + NCHAR(8235) + ' + @code + N' AS AccCode, ' + @title + N' AS Title '
             + N'FROM ' + dbo.AccDocsFrom() + N' WHERE ' + @Where
             + N' GROUP BY ' + @keys + N' ORDER BY ' + @code
    EXEC sp_executesql @sql,
        N'@StartNum bigint, @EndNum bigint, @StartDate datetime, @EndDate datetime, @ControlID bigint, @DetailID1 bigint, @DetailID2 bigint, @Low nvarchar(30)',
        @StartNum, @EndNum, @StartDate, @EndDate, @ControlID, @DetailID1, @DetailID2, @Low
END
GO

CREATE PROCEDURE dbo.AccBalanceUpReport
    @UseInitial bit = 1, @UseFinal bit = 1, @UsePermanent bit = 1, @UseNote bit = 1, @ByDate bit = NULL,
    @StartNum bigint = 0, @EndNum bigint = 0, @StartDate datetime = NULL, @EndDate datetime = NULL,
    @GroupBy nchar(10) = N'TotalID', @ControlID bigint = 0, @DetailID1 bigint = 0, @DetailID2 bigint = 0,
    @CostCenterFilter nvarchar(1000) = N'', @ProjectFilter nvarchar(1000) = N''
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Where nvarchar(4000)
    SET @Where = dbo.AccDocsWhere(@UseInitial, @UseFinal, @UsePermanent, @UseNote, @ByDate, @CostCenterFilter, @ProjectFilter)
    EXEC dbo.AccBalanceUpLevel @Where, @GroupBy, @ControlID, @DetailID1, @DetailID2, @StartNum, @EndNum, @StartDate, @EndDate
END
GO

CREATE PROCEDURE dbo.AccBalanceUpReportInitial
    @UsePermanent bit = 1, @ByDate bit = NULL,
    @StartNum bigint = 0, @EndNum bigint = 0, @StartDate datetime = NULL, @EndDate datetime = NULL,
    @GroupBy nchar(10) = N'TotalID', @ControlID bigint = 0, @DetailID1 bigint = 0, @DetailID2 bigint = 0,
    @CostCenterFilter nvarchar(1000) = N'', @ProjectFilter nvarchar(1000) = N''
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Where nvarchar(4000)
    SET @Where = dbo.AccDocsWhereInitial(@UsePermanent, @ByDate, @CostCenterFilter, @ProjectFilter)
    EXEC dbo.AccBalanceUpLevel @Where, @GroupBy, @ControlID, @DetailID1, @DetailID2, @StartNum, @EndNum, @StartDate, @EndDate
END
GO

-- 1 when the account (T, C, D1, D2) is (T1, C1, D11, D21) or one of its sub-accounts:
-- every level of the account that is above 0 matches.
CREATE FUNCTION dbo.AccMatch (@TotalID bigint, @ControlID bigint, @DetailID1 bigint, @DetailID2 bigint,
                              @T bigint, @C bigint, @D1 bigint, @D2 bigint)
RETURNS int
AS
BEGIN
    IF ISNULL(@T, 0) <> @TotalID RETURN 0
    IF @ControlID > 0 AND ISNULL(@C, 0) <> @ControlID RETURN 0
    IF @DetailID1 > 0 AND ISNULL(@D1, 0) <> @DetailID1 RETURN 0
    IF @DetailID2 > 0 AND ISNULL(@D2, 0) <> @DetailID2 RETURN 0
    RETURN 1
END
GO

-- Where an account is used. Returns (number of rows using it) * 100000000 + the bits of the
-- tables that use it (Accounts.DeleteableAccountFlags). With @ForRelation the links of the chart
-- (total-control, control-detail, detail-detail) count too; @Full is accepted for the caller
-- (every table is always searched).
CREATE PROCEDURE dbo.AccountIsUsed
    @TotalID bigint, @ControlID bigint = 0, @DetailID1 bigint = 0, @DetailID2 bigint = 0,
    @ForRelation bit = 0, @Full bit = 1
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n bigint, @all bigint, @flags bigint
    SET @all = 0
    SET @flags = 0
    SET @ControlID = ISNULL(@ControlID, 0)
    SET @DetailID1 = ISNULL(@DetailID1, 0)
    SET @DetailID2 = ISNULL(@DetailID2, 0)

    SELECT @n = COUNT(*) FROM dbo.AccChequeIn WHERE ID <> 0 AND (dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, DebitTotalID, DebitControlID, DebitDetailID1, DebitDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, CreditTotalID, CreditControlID, CreditDetailID1, CreditDetailID2) = 1)
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 1 END
    SELECT @n = COUNT(*) FROM dbo.AccChequeInCredit WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, TotalID, ControlID, DetailID1, DetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 2 END
    SELECT @n = COUNT(*) FROM dbo.AccChequeInfo WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, TotalID, ControlID, DetailID1, DetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 4 END
    SELECT @n = COUNT(*) FROM dbo.AccChequeOut WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, CreditTotalID, CreditControlID, CreditDetailID1, CreditDetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 16 END
    SELECT @n = COUNT(*) FROM dbo.AccChequeOutDebit WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, TotalID, ControlID, DetailID1, DetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 32 END
    SELECT @n = COUNT(*) FROM dbo.AccDocItem WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, TotalID, ControlID, DetailID1, DetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 128 END
    SELECT @n = COUNT(*) FROM dbo.AccFactor WHERE ID <> 0 AND (dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, VizitorTotalID, VizitorControlID, VizitorDetailID1, VizitorDetailID2) = 1)
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 256 END
    SELECT @n = COUNT(*) FROM dbo.AccFactorDetail WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 512 END
    SELECT @n = COUNT(*) FROM dbo.AccSellFactor WHERE ID <> 0 AND (dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, BuyerTotalID, BuyerControlID, BuyerDetailID1, BuyerDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, SellerTotalID, SellerControlID, SellerDetailID1, SellerDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, HamlTotalID, HamlControlID, HamlDetailID1, HamlDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, VizitorTotalID, VizitorControlID, VizitorDetailID1, VizitorDetailID2) = 1)
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 1024 END
    SELECT @n = COUNT(*) FROM dbo.AccSellFactorShip WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, KalaTotalID, KalaControlID, KalaDetailID1, KalaDetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 2048 END
    SELECT @n = COUNT(*) FROM dbo.AccSellFactorTrucks WHERE ID <> 0 AND (dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, HamlTotalID, HamlControlID, HamlDetailID1, HamlDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, ChaperTotalID, ChaperControlID, ChaperDetailID1, ChaperDetailID2) = 1)
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 4096 END
    SELECT @n = COUNT(*) FROM dbo.AccWarehouse WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 8192 END
    SELECT @n = COUNT(*) FROM dbo.AccWarehouseDetails WHERE ID <> 0 AND (dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, OtherTotalID, OtherControlID, OtherDetailID1, OtherDetailID2) = 1)
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 16384 END
    SELECT @n = COUNT(*) FROM dbo.AccWarehouseInfo WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, TotalID, ControlID, DetailID1, DetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 32768 END
    SELECT @n = COUNT(*) FROM dbo.AccWareProductTree WHERE ID <> 0 AND (dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, MainTotalID, MainControlID, MainDetailID1, MainDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, TotalID, ControlID, DetailID1, DetailID2) = 1)
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 65536 END
    SELECT @n = COUNT(*) FROM dbo.Chicken WHERE ID <> 0 AND (dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, SellerTotalID, SellerControlID, SellerDetailID1, SellerDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, BuyerTotalID, BuyerControlID, BuyerDetailID1, BuyerDetailID2) = 1 OR dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, TruckTotalID, TruckControlID, TruckDetailID1, TruckDetailID2) = 1)
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 131072 END
    SELECT @n = COUNT(*) FROM dbo.POSDetail WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 262144 END
    SELECT @n = COUNT(*) FROM dbo.POSMain WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 524288 END
    SELECT @n = COUNT(*) FROM dbo.WareCount WHERE ID <> 0 AND dbo.AccMatch(@TotalID, @ControlID, @DetailID1, @DetailID2, TotalID, ControlID, DetailID1, DetailID2) = 1
    IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 1048576 END
    IF @ForRelation = 1
    BEGIN
        IF @DetailID2 > 0
        BEGIN
            SELECT @n = COUNT(*) FROM dbo.AccDetailDetail WHERE DetailID2 = @DetailID2 AND DetailID1 = @DetailID1
            IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 2097152 END
        END
        ELSE IF @DetailID1 > 0
        BEGIN
            SELECT @n = COUNT(*) FROM dbo.AccControlDetail WHERE DetailID = @DetailID1 AND ControlID = @ControlID
            IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 4194304 END
        END
        ELSE IF @ControlID > 0
        BEGIN
            SELECT @n = COUNT(*) FROM dbo.AccTotalControl WHERE ControlID = @ControlID AND TotalID = @TotalID
            IF @n > 0 BEGIN SET @all = @all + @n SET @flags = @flags | 8388608 END
        END
    END
    SELECT CAST(@all * 100000000 + @flags AS bigint) AS Result
END
GO

-- Moves everything booked on one account to another: every row whose account is exactly the
-- "from" account (all four IDs) gets the "to" account. Returns the number of rows changed.
CREATE PROCEDURE dbo.MoveData
    @TotalIDFrom bigint, @ControlIDFrom bigint, @DetailID1From bigint, @DetailID2From bigint,
    @TotalIDTo bigint, @ControlIDTo bigint, @DetailID1To bigint, @DetailID2To bigint
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int
    SET @n = 0
    UPDATE dbo.AccDocItem SET TotalID = @TotalIDTo, ControlID = @ControlIDTo, DetailID1 = @DetailID1To, DetailID2 = @DetailID2To
        WHERE ID <> 0 AND TotalID = @TotalIDFrom AND ControlID = @ControlIDFrom AND DetailID1 = @DetailID1From AND DetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccChequeIn SET DebitTotalID = @TotalIDTo, DebitControlID = @ControlIDTo, DebitDetailID1 = @DetailID1To, DebitDetailID2 = @DetailID2To
        WHERE DebitTotalID = @TotalIDFrom AND DebitControlID = @ControlIDFrom AND DebitDetailID1 = @DetailID1From AND DebitDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccChequeIn SET CreditTotalID = @TotalIDTo, CreditControlID = @ControlIDTo, CreditDetailID1 = @DetailID1To, CreditDetailID2 = @DetailID2To
        WHERE CreditTotalID = @TotalIDFrom AND CreditControlID = @ControlIDFrom AND CreditDetailID1 = @DetailID1From AND CreditDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccChequeInCredit SET TotalID = @TotalIDTo, ControlID = @ControlIDTo, DetailID1 = @DetailID1To, DetailID2 = @DetailID2To
        WHERE TotalID = @TotalIDFrom AND ControlID = @ControlIDFrom AND DetailID1 = @DetailID1From AND DetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccChequeOut SET CreditTotalID = @TotalIDTo, CreditControlID = @ControlIDTo, CreditDetailID1 = @DetailID1To, CreditDetailID2 = @DetailID2To
        WHERE CreditTotalID = @TotalIDFrom AND CreditControlID = @ControlIDFrom AND CreditDetailID1 = @DetailID1From AND CreditDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccChequeOutDebit SET TotalID = @TotalIDTo, ControlID = @ControlIDTo, DetailID1 = @DetailID1To, DetailID2 = @DetailID2To
        WHERE TotalID = @TotalIDFrom AND ControlID = @ControlIDFrom AND DetailID1 = @DetailID1From AND DetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccChequeInfo SET TotalID = @TotalIDTo, ControlID = @ControlIDTo, DetailID1 = @DetailID1To, DetailID2 = @DetailID2To
        WHERE TotalID = @TotalIDFrom AND ControlID = @ControlIDFrom AND DetailID1 = @DetailID1From AND DetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccFactor SET PersonTotalID = @TotalIDTo, PersonControlID = @ControlIDTo, PersonDetailID1 = @DetailID1To, PersonDetailID2 = @DetailID2To
        WHERE PersonTotalID = @TotalIDFrom AND PersonControlID = @ControlIDFrom AND PersonDetailID1 = @DetailID1From AND PersonDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccFactorDetail SET OrderTotalID = @TotalIDTo, OrderControlID = @ControlIDTo, OrderDetailID1 = @DetailID1To, OrderDetailID2 = @DetailID2To
        WHERE OrderTotalID = @TotalIDFrom AND OrderControlID = @ControlIDFrom AND OrderDetailID1 = @DetailID1From AND OrderDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccSellFactor SET OrderTotalID = @TotalIDTo, OrderControlID = @ControlIDTo, OrderDetailID1 = @DetailID1To, OrderDetailID2 = @DetailID2To
        WHERE OrderTotalID = @TotalIDFrom AND OrderControlID = @ControlIDFrom AND OrderDetailID1 = @DetailID1From AND OrderDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccSellFactor SET BuyerTotalID = @TotalIDTo, BuyerControlID = @ControlIDTo, BuyerDetailID1 = @DetailID1To, BuyerDetailID2 = @DetailID2To
        WHERE BuyerTotalID = @TotalIDFrom AND BuyerControlID = @ControlIDFrom AND BuyerDetailID1 = @DetailID1From AND BuyerDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccSellFactor SET SellerTotalID = @TotalIDTo, SellerControlID = @ControlIDTo, SellerDetailID1 = @DetailID1To, SellerDetailID2 = @DetailID2To
        WHERE SellerTotalID = @TotalIDFrom AND SellerControlID = @ControlIDFrom AND SellerDetailID1 = @DetailID1From AND SellerDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccWarehouse SET PersonTotalID = @TotalIDTo, PersonControlID = @ControlIDTo, PersonDetailID1 = @DetailID1To, PersonDetailID2 = @DetailID2To
        WHERE PersonTotalID = @TotalIDFrom AND PersonControlID = @ControlIDFrom AND PersonDetailID1 = @DetailID1From AND PersonDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.AccWarehouseDetails SET OrderTotalID = @TotalIDTo, OrderControlID = @ControlIDTo, OrderDetailID1 = @DetailID1To, OrderDetailID2 = @DetailID2To
        WHERE OrderTotalID = @TotalIDFrom AND OrderControlID = @ControlIDFrom AND OrderDetailID1 = @DetailID1From AND OrderDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.POSMain SET PersonTotalID = @TotalIDTo, PersonControlID = @ControlIDTo, PersonDetailID1 = @DetailID1To, PersonDetailID2 = @DetailID2To
        WHERE PersonTotalID = @TotalIDFrom AND PersonControlID = @ControlIDFrom AND PersonDetailID1 = @DetailID1From AND PersonDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.POSDetail SET OrderTotalID = @TotalIDTo, OrderControlID = @ControlIDTo, OrderDetailID1 = @DetailID1To, OrderDetailID2 = @DetailID2To
        WHERE OrderTotalID = @TotalIDFrom AND OrderControlID = @ControlIDFrom AND OrderDetailID1 = @DetailID1From AND OrderDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.Chicken SET BuyerTotalID = @TotalIDTo, BuyerControlID = @ControlIDTo, BuyerDetailID1 = @DetailID1To, BuyerDetailID2 = @DetailID2To
        WHERE BuyerTotalID = @TotalIDFrom AND BuyerControlID = @ControlIDFrom AND BuyerDetailID1 = @DetailID1From AND BuyerDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    UPDATE dbo.Chicken SET SellerTotalID = @TotalIDTo, SellerControlID = @ControlIDTo, SellerDetailID1 = @DetailID1To, SellerDetailID2 = @DetailID2To
        WHERE SellerTotalID = @TotalIDFrom AND SellerControlID = @ControlIDFrom AND SellerDetailID1 = @DetailID1From AND SellerDetailID2 = @DetailID2From
    SET @n = @n + @@ROWCOUNT
    SELECT @n
END
GO

-- The same for the voucher lines of an account and of all its sub-accounts: the levels of the
-- "from" account that are set are replaced by the "to" account's, the lower levels stay.
CREATE PROCEDURE dbo.MoveDataSub
    @TotalIDFrom bigint, @ControlIDFrom bigint, @DetailID1From bigint, @DetailID2From bigint,
    @TotalIDTo bigint, @ControlIDTo bigint, @DetailID1To bigint, @DetailID2To bigint
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @n int
    UPDATE dbo.AccDocItem
       SET TotalID = @TotalIDTo,
           ControlID = CASE WHEN @ControlIDFrom > 0 OR @ControlIDTo > 0 THEN @ControlIDTo ELSE ControlID END,
           DetailID1 = CASE WHEN @DetailID1From > 0 OR @DetailID1To > 0 THEN @DetailID1To ELSE DetailID1 END,
           DetailID2 = CASE WHEN @DetailID2From > 0 OR @DetailID2To > 0 THEN @DetailID2To ELSE DetailID2 END
     WHERE ID <> 0 AND dbo.AccMatch(@TotalIDFrom, @ControlIDFrom, @DetailID1From, @DetailID2From, TotalID, ControlID, DetailID1, DetailID2) = 1
    SET @n = @@ROWCOUNT
    SELECT @n
END
GO
