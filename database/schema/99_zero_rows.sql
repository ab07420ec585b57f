-- The zero rows every company database holds (see dbo.AccAddZeroRows).
EXEC dbo.AccAddZeroRows
GO
