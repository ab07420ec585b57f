-- The company's configuration (AccConfigurationValues.Load / Save): one row per field of a
-- section, as text (numbers and flags as their text, accounts as "TotalID,ControlID,DetailID1,DetailID2").
CREATE TABLE dbo.AccConfig (
    ID       bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Section  nvarchar(100) NOT NULL,
    Name     nvarchar(100) NOT NULL,
    Value    nvarchar(max) NULL
)
GO
