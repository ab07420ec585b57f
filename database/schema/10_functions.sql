-- Scalar functions the program's SQL calls.

-- Persian (solar hijri) date text 'yyyy/MM/dd' of a datetime; NULL for NULL.
CREATE FUNCTION dbo.FARSI_DATE2 (@Date datetime)
RETURNS nvarchar(10)
AS
BEGIN
    IF @Date IS NULL RETURN NULL
    DECLARE @gy int, @gm int, @gd int, @jy int, @jm int, @jd int, @gy2 int, @days int, @md int
    SET @gy = YEAR(@Date)
    SET @gm = MONTH(@Date)
    SET @gd = DAY(@Date)
    SET @md = CASE @gm WHEN 1 THEN 0 WHEN 2 THEN 31 WHEN 3 THEN 59 WHEN 4 THEN 90 WHEN 5 THEN 120
                       WHEN 6 THEN 151 WHEN 7 THEN 181 WHEN 8 THEN 212 WHEN 9 THEN 243 WHEN 10 THEN 273
                       WHEN 11 THEN 304 ELSE 334 END
    IF @gy > 1600
    BEGIN
        SET @jy = 979
        SET @gy = @gy - 1600
    END
    ELSE
    BEGIN
        SET @jy = 0
        SET @gy = @gy - 621
    END
    SET @gy2 = CASE WHEN @gm > 2 THEN @gy + 1 ELSE @gy END
    SET @days = 365 * @gy + (@gy2 + 3) / 4 - (@gy2 + 99) / 100 + (@gy2 + 399) / 400 - 80 + @gd + @md
    SET @jy = @jy + 33 * (@days / 12053)
    SET @days = @days % 12053
    SET @jy = @jy + 4 * (@days / 1461)
    SET @days = @days % 1461
    IF @days > 365
    BEGIN
        SET @jy = @jy + (@days - 1) / 365
        SET @days = (@days - 1) % 365
    END
    IF @days < 186
    BEGIN
        SET @jm = 1 + @days / 31
        SET @jd = 1 + @days % 31
    END
    ELSE
    BEGIN
        SET @jm = 7 + (@days - 186) / 30
        SET @jd = 1 + (@days - 186) % 30
    END
    RETURN CAST(@jy AS nvarchar(4)) + N'/' + RIGHT(N'0' + CAST(@jm AS nvarchar(2)), 2) + N'/' + RIGHT(N'0' + CAST(@jd AS nvarchar(2)), 2)
END
GO

-- 1 when the value is zero (or NULL), else 0: groups voucher lines into credit and debit lines.
CREATE FUNCTION dbo.IsZero (@Value decimal(18,2))
RETURNS int
AS
BEGIN
    IF @Value IS NULL OR @Value = 0 RETURN 1
    RETURN 0
END
GO

-- The day of a datetime (its time cut off).
CREATE FUNCTION dbo.DatePart (@Date datetime)
RETURNS datetime
AS
BEGIN
    RETURN CONVERT(datetime, CONVERT(varchar(10), @Date, 111), 111)
END
GO

-- Cash and Paya transfers are voucher lines whose FormData holds the transfer's record as
-- items separated by ';':
--   0 'Cash<type>' or 'Paya<type>' (type 1 = in, 2 = out), 1 the date 'yyyy/MM/dd',
--   2 the value, 3 the status (AccTypes.ChequeStatus), 4 ForType (1 = a warehouse form),
--   5 ForID (that form's ID), 6..9 the other side's TotalID, ControlID, DetailID1, DetailID2,
--   10 the bank reference (Paya tracking number), 11 the transfer's number.
-- Item @Index (0-based) of a FormData text; '' when there is no such item.
CREATE FUNCTION dbo.GetFormdataItem (@FormData nvarchar(1000), @Index int)
RETURNS nvarchar(1000)
AS
BEGIN
    DECLARE @i int, @p int, @rest nvarchar(1000)
    IF @FormData IS NULL RETURN N''
    SET @rest = @FormData
    SET @i = 0
    WHILE @i < @Index
    BEGIN
        SET @p = CHARINDEX(N';', @rest)
        IF @p = 0 RETURN N''
        SET @rest = SUBSTRING(@rest, @p + 1, 1000)
        SET @i = @i + 1
    END
    SET @p = CHARINDEX(N';', @rest)
    IF @p > 0 SET @rest = LEFT(@rest, @p - 1)
    RETURN LTRIM(RTRIM(@rest))
END
GO

-- The number in an item of FormData; 0 when it is empty or not a number.
CREATE FUNCTION dbo.FormdataNumber (@FormData nvarchar(1000), @Index int)
RETURNS decimal(18,2)
AS
BEGIN
    DECLARE @s nvarchar(1000)
    SET @s = dbo.GetFormdataItem(@FormData, @Index)
    IF @s = N'' OR ISNUMERIC(@s) = 0 RETURN 0
    RETURN CAST(@s AS decimal(18,2))
END
GO

CREATE FUNCTION dbo.ForIDOfCashInFormdata (@FormData nvarchar(1000))
RETURNS int
AS
BEGIN
    IF LEFT(@FormData, 4) <> N'Cash' RETURN 0
    RETURN CAST(dbo.FormdataNumber(@FormData, 5) AS int)
END
GO

CREATE FUNCTION dbo.ValueOfCashInFormdata (@FormData nvarchar(1000))
RETURNS decimal(18,2)
AS
BEGIN
    IF LEFT(@FormData, 4) <> N'Cash' RETURN 0
    RETURN dbo.FormdataNumber(@FormData, 2)
END
GO

CREATE FUNCTION dbo.ForTypeOfCashInFormdata (@FormData nvarchar(1000))
RETURNS int
AS
BEGIN
    IF LEFT(@FormData, 4) <> N'Cash' RETURN 0
    RETURN CAST(dbo.FormdataNumber(@FormData, 4) AS int)
END
GO

CREATE FUNCTION dbo.ForIDOfPayaInFormdata (@FormData nvarchar(1000))
RETURNS int
AS
BEGIN
    IF LEFT(@FormData, 4) <> N'Paya' RETURN 0
    RETURN CAST(dbo.FormdataNumber(@FormData, 5) AS int)
END
GO

CREATE FUNCTION dbo.ValueOfPayaInFormdata (@FormData nvarchar(1000))
RETURNS decimal(18,2)
AS
BEGIN
    IF LEFT(@FormData, 4) <> N'Paya' RETURN 0
    RETURN dbo.FormdataNumber(@FormData, 2)
END
GO

CREATE FUNCTION dbo.ForTypeOfPayaInFormdata (@FormData nvarchar(1000))
RETURNS int
AS
BEGIN
    IF LEFT(@FormData, 4) <> N'Paya' RETURN 0
    RETURN CAST(dbo.FormdataNumber(@FormData, 4) AS int)
END
GO

-- Code of an account as the chart of accounts writes it (AccList.Code): the codes of its levels
-- joined by AccTools' Common.CodeSeparator, NCHAR(8234) + '-' + NCHAR(8235).
CREATE FUNCTION dbo.AccCode (@TotalID bigint, @ControlID bigint, @DetailID1 bigint, @DetailID2 bigint)
RETURNS nvarchar(100)
AS
BEGIN
    DECLARE @s nvarchar(100), @sep nvarchar(3)
    SET @sep = NCHAR(8234) + N'-' + NCHAR(8235)
    SELECT @s = RTRIM(Code) FROM dbo.AccTotal WHERE ID = @TotalID
    IF @ControlID > 0 SELECT @s = @s + @sep + RTRIM(Code) FROM dbo.AccControl WHERE ID = @ControlID
    IF @DetailID1 > 0 SELECT @s = @s + @sep + RTRIM(Code) FROM dbo.AccDetail WHERE ID = @DetailID1
    IF @DetailID2 > 0 SELECT @s = @s + @sep + RTRIM(Code) FROM dbo.AccDetail WHERE ID = @DetailID2
    RETURN ISNULL(@s, N'')
END
GO

-- Title of an account: the title of its lowest level that is set.
CREATE FUNCTION dbo.AccTitle (@TotalID int, @ControlID int, @DetailID1 int, @DetailID2 int)
RETURNS nvarchar(200)
AS
BEGIN
    DECLARE @s nvarchar(200)
    IF @DetailID2 > 0 SELECT @s = Title FROM dbo.AccDetail WHERE ID = @DetailID2
    ELSE IF @DetailID1 > 0 SELECT @s = Title FROM dbo.AccDetail WHERE ID = @DetailID1
    ELSE IF @ControlID > 0 SELECT @s = Title FROM dbo.AccControl WHERE ID = @ControlID
    ELSE SELECT @s = Title FROM dbo.AccTotal WHERE ID = @TotalID
    RETURN ISNULL(@s, N'')
END
GO

-- Whether a warehouse form type brings goods in (AccTypes.WareTypeInputs: 0, 2, 4, 6, 7, 9, 13,
-- 120, and the same + 1000).
CREATE FUNCTION dbo.WareIsInput (@InOrOut int)
RETURNS int
AS
BEGIN
    IF (@InOrOut % 1000) IN (0, 2, 4, 6, 7, 9, 13, 120) RETURN 1
    RETURN 0
END
GO
