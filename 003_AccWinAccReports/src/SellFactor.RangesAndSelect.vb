' Reads summary values and rows from the sell-factor tables: earliest and latest dates, weights
' and numbers, price ranges per order account, IDs found by number or text, neighbours in number
' order, row-lock state, the user's latest factor, filtered factor and truck rows, and a repair
' pass for links to deleted documents. The query methods build their own SqlCommand, join
' LockTrans when OpenConn returns True, and call CloseConn in a Finally block, so that step runs
' on success and on error alike. Scalar lookups turn an empty result or NULL into a fixed fallback
' (Now, 0 or -1) instead of throwing, so callers must treat those values as nothing found. Select
' and the truck fills turn dataset constraint checks off before loading rows into a caller's
' dsDoc.
Imports System.Data.SqlClient
Imports Tools
Imports FenletorLib
Imports AccWin.Tools
Imports AccWin.CRMJoin
Imports AccWin.AccTools
Imports AccWinData
Imports AccWinData.dsDoc

Partial Public Class SellFactor
    Implements IDisposable

#Region "Synchronize  &  ExecChangesCommand"

    ''' <summary>
    ''' Returns the Date of the newest truck row, because ORDER BY DESC with TOP 1 picks the
    ''' maximum. An empty table or a NULL Date yields Now rather than an error.
    ''' </summary>
    Public Function GetLastTrucksDate() As DateTime
        Using aSql As New SqlCommand("SELECT Top 1 Date FROM AccSellFactorTrucks WITH(NOLOCK) ORDER BY [Date] DESC", myConnection)
            ' The query timeout follows the connection's timeout in seconds, so a 30-second
            ' connection timeout also caps this query at 30 seconds.
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            ' When OpenConn reports True the command joins LockTrans, since SqlClient refuses to
            ' run a command on a connection with a pending local transaction unless the command
            ' carries that transaction.
            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                ' ExecuteScalar gives Nothing when no row comes back and DBNull when the column is
                ' NULL, and both fall back to Now.
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return Now
                End If
                Return CDate(ret)
            Finally
                ' Placed in Finally so the connection is released even when ExecuteScalar or CDate
                ' throws.
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same pattern as GetLastTrucksDate but ascending on TarikhNameh, so the earliest value comes
    ''' back. SQL Server sorts NULLs first in ascending order, so one NULL TarikhNameh makes this
    ''' return Now.
    ''' </summary>
    Public Function GetFirstTarikhNameh() As DateTime
        Using aSql As New SqlCommand("SELECT Top 1 TarikhNameh FROM AccSellFactorTrucks WITH(NOLOCK) ORDER BY TarikhNameh ASC", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return Now
                End If
                Return CDate(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Latest TarikhNameh among truck rows, or Now when there are none. Because the first and last
    ''' lookups both fall back to Now, an empty table gives a zero-length range.
    ''' </summary>
    Public Function GetLastTarikhNameh() As DateTime
        Using aSql As New SqlCommand("SELECT Top 1 TarikhNameh FROM AccSellFactorTrucks WITH(NOLOCK) ORDER BY TarikhNameh DESC", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return Now
                End If
                Return CDate(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Earliest UpdateDate on AccSellFactor itself, not on the truck table. Returns Now when the
    ''' table is empty.
    ''' </summary>
    Public Function GetFirstUpdateDate() As DateTime
        Using aSql As New SqlCommand("SELECT Top 1 UpdateDate FROM AccSellFactor WITH(NOLOCK) ORDER BY UpdateDate ASC", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return Now
                End If
                Return CDate(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Latest UpdateDate on AccSellFactor, or Now when the table is empty.
    ''' </summary>
    Public Function GetLastUpdateDate() As DateTime
        Using aSql As New SqlCommand("SELECT Top 1 UpdateDate FROM AccSellFactor WITH(NOLOCK) ORDER BY UpdateDate DESC", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return Now
                End If
                Return CDate(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Earliest InsertDate of the truck rows, or Now when the table is empty.
    ''' </summary>
    Public Function GetFirstTrucksInsertDate() As DateTime
        Using aSql As New SqlCommand("SELECT Top 1 InsertDate FROM AccSellFactorTrucks WITH(NOLOCK) ORDER BY InsertDate ASC", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return Now
                End If
                Return CDate(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Latest InsertDate of the truck rows, or Now when the table is empty.
    ''' </summary>
    Public Function GetLastTrucksInsertDate() As DateTime
        Using aSql As New SqlCommand("SELECT Top 1 InsertDate FROM AccSellFactorTrucks WITH(NOLOCK) ORDER BY InsertDate DESC", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return Now
                End If
                Return CDate(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Smallest truck Weigh, found with an ascending TOP 1. Returns 0 when the table is empty, and
    ''' also when any Weigh is NULL, because NULLs sort first in ascending order.
    ''' </summary>
    Public Function GetFirstTrucksWeigh() As Decimal
        Using aSql As New SqlCommand("SELECT Top 1 Weigh FROM AccSellFactorTrucks WITH(NOLOCK) ORDER BY Weigh ASC", myConnection)

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return 0
                End If
                Return CDec(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Largest truck Weigh, or 0 when the table is empty. Descending order puts NULLs last, so they
    ''' matter only when every Weigh is NULL.
    ''' </summary>
    Public Function GetLastTrucksWeigh() As Decimal
        Using aSql As New SqlCommand("SELECT Top 1 Weigh FROM AccSellFactorTrucks WITH(NOLOCK) ORDER BY Weigh DESC", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return 0
                End If
                Return CDec(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' The field name is pasted into the SQL text, so it must be a real AccSellFactor column. MAX
    ''' ignores NULLs, and an empty table gives NULL, which is returned as 0. Example: Number values
    ''' 3, 12 and 8 give 12.
    ''' </summary>
    Private Function GetMax(ByVal Filed As String) As Decimal
        Using aSql As New SqlCommand("SELECT Max(" & Filed & ") FROM AccSellFactor WITH(NOLOCK)", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return 0
                End If
                Return CDec(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Column minimum over AccSellFactor, converted with CInt, so the value must fit in Integer or
    ''' CInt throws an OverflowException. Returns 0 when the table is empty.
    ''' </summary>
    Private Function GetMin(ByVal Filed As String) As Integer
        Using aSql As New SqlCommand("SELECT Min(" & Filed & ") FROM AccSellFactor WITH(NOLOCK)", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return 0
                End If
                Return CInt(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Largest non-zero value of the column among rows that match all four order account IDs. Zero
    ''' entries are excluded so they never count as a price. With no matching non-zero row, MAX is
    ''' NULL and 0 comes back. Example: BuyPrice values 0, 150 and 120 for one account give 150.
    ''' </summary>
    Private Function GetMaxValue(ByVal Filed As String, OrderTotalID As Long, OrderControlID As Long, OrderDetailID1 As Long, OrderDetailID2 As Long) As Decimal
        Using aSql As New SqlCommand("SELECT Max(" & Filed & ") FROM AccSellFactor WITH(NOLOCK) where " & Filed & " <> 0 AND OrderTotalID=" & OrderTotalID & " AND OrderControlID=" & OrderControlID & " AND OrderDetailID1=" & OrderDetailID1 & " AND OrderDetailID2=" & OrderDetailID2, myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return 0
                End If
                Return CDec(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Smallest non-zero value for the same four-ID match; skipping zeros keeps unset prices from
    ''' becoming the minimum. Example: BuyPrice values 0, 150 and 120 give 120 rather than 0.
    ''' </summary>
    Private Function GetMinValue(ByVal Filed As String, OrderTotalID As Long, OrderControlID As Long, OrderDetailID1 As Long, OrderDetailID2 As Long) As Decimal
        Using aSql As New SqlCommand("SELECT Min(" & Filed & ") FROM AccSellFactor WITH(NOLOCK) where " & Filed & " <> 0 AND OrderTotalID=" & OrderTotalID & " AND OrderControlID=" & OrderControlID & " AND OrderDetailID1=" & OrderDetailID1 & " AND OrderDetailID2=" & OrderDetailID2, myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return 0
                End If
                Return CDec(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Runs the min and max queries as two separate round trips and hands both back through ByRef.
    ''' The Boolean is True in every case, and when nothing matches both outputs are 0.
    ''' </summary>
    Private Function GetMinMaxValue(ByVal Filed As String, ByRef MinValue As Decimal, ByRef MaxValue As Decimal, OrderTotalID As Long, OrderControlID As Long, OrderDetailID1 As Long, OrderDetailID2 As Long) As Boolean
        MinValue = GetMinValue(Filed, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2)
        MaxValue = GetMaxValue(Filed, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2)
        Return True

    End Function

    ''' <summary>
    ''' Gives the range of non-zero BuyPrice values recorded for the given order account, with both
    ''' outputs 0 when none exist.
    ''' </summary>
    Public Sub GetBuyPriceMinMax(OrderTotalID As Long, OrderControlID As Long, OrderDetailID1 As Long, OrderDetailID2 As Long, ByRef MinValue As Decimal, ByRef MaxValue As Decimal)
        GetMinMaxValue("BuyPrice", MinValue, MaxValue, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2)
    End Sub

    ''' <summary>
    ''' Same as GetBuyPriceMinMax, but for SellPrice.
    ''' </summary>
    Public Sub GetSellPriceMinMax(OrderTotalID As Long, OrderControlID As Long, OrderDetailID1 As Long, OrderDetailID2 As Long, ByRef MinValue As Decimal, ByRef MaxValue As Decimal)
        GetMinMaxValue("SellPrice", MinValue, MaxValue, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2)
    End Sub

    ''' <summary>
    ''' Highest factor Number widened to Long, or 0 for an empty table.
    ''' </summary>
    Public Function GetMaxNumber() As Long
        Return CLng(GetMax("Number"))
    End Function

    ''' <summary>
    ''' Highest PrintCount across all factors, or 0 when the table is empty.
    ''' </summary>
    Public Function GetMaxPrintCount() As Integer
        Return CInt(GetMax("PrintCount"))
    End Function

    ''' <summary>
    ''' ID of the factor with this Number, or -1 when there is none. If several rows share a Number,
    ''' the first row the server returns wins, since the query has no ORDER BY.
    ''' </summary>
    Public Function GetIDByNumber(ByVal Number As Integer) As Long
        Using aSql As New SqlCommand("SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE Number=" & Number, myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return -1
                End If
                Return CLng(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Matches either BTakhsis against the raw text or City against the text after
    ''' Language.StandardText normalises it with the configured digit-shape setting. Nothing is
    ''' replaced by an empty string, because SqlClient treats a parameter whose value is Nothing as
    ''' not supplied. Returns -1 when no row matches; with several matches, the first row returned
    ''' wins.
    ''' </summary>
    Public Function GetIDByTakhsis(ByVal BTakhsis As String) As Long
        Using aSql As New SqlCommand("SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE BTakhsis=@BTakhsis OR City=@City", myConnection)
            aSql.Parameters.AddWithValue("@BTakhsis", If(BTakhsis, String.Empty))
            aSql.Parameters.AddWithValue("@City", If(Language.StandardText(BTakhsis, False, SharedData.AppConfig.Global.ChangeDigitShapes), String.Empty))
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return -1
                End If
                Return CLng(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Number of the factor with this ID, or -1 when the ID is absent.
    ''' </summary>
    Public Function GetNumberByID(ByVal ID As Long) As Integer
        Using aSql As New SqlCommand("SELECT Number FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & ID, myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return -1
                End If
                Return CInt(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' ID of the nearest factor below Number: rows with a smaller Number are sorted descending, and
    ''' ExecuteScalar keeps the first. Example: with Numbers 5, 7 and 9, input 8 gives the ID of 7,
    ''' and input 5 gives -1.
    ''' </summary>
    Public Function GetPrevNumberID(ByVal Number As Integer) As Long
        Using aSql As New SqlCommand("SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE Number <" & Number & " ORDER BY Number DESC", myConnection)

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return -1
                End If
                Return CLng(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Mirror of GetPrevNumberID. With Numbers 5, 7 and 9, input 7 returns the ID of 9, and input 9
    ''' gives -1.
    ''' </summary>
    Public Function GetNextNumberID(ByVal Number As Integer) As Long
        Using aSql As New SqlCommand("SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE Number >" & Number & " ORDER BY Number ASC", myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    Return -1
                End If
                Return CLng(ret)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Reports whether another session holds a lock on the row. IDs of zero or below are never
    ''' treated as locked.
    ''' </summary>
    Public Function IsLocked(ByVal ID As Long) As Boolean
        If ID <= 0 Then Return False

        Using aSql As New SqlCommand(String.Empty, myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try

                ' READPAST skips rows locked by other sessions, so a missing result here means the
                ' row is either locked or absent.
                aSql.CommandText = "SELECT ID FROM AccSellFactor WITH(READPAST) WHERE ID=" & ID
                Dim ret = aSql.ExecuteScalar()
                If ret Is Nothing OrElse ret Is DBNull.Value Then
                    'sherkati baraye na didan
                    aSql.CommandText = "SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & ID
                    ' NOLOCK reads through locks, so finding the row now means it exists but was
                    ' skipped above, and that is reported as locked. Example: row 42, being edited
                    ' elsewhere, is invisible to the first query and visible to this one, giving
                    ' True.
                    ret = aSql.ExecuteScalar()
                    If Not ret Is Nothing AndAlso Not ret Is DBNull.Value Then
                        Return True
                    End If

                End If
                ' Reached when the row was visible without skipping or does not exist at all;
                ' either way it is not locked.
                Return False
            Finally
                CloseConn()
            End Try
        End Using


    End Function


    ''' <summary>
    ''' Returns the factor this user updated most recently, falls back to the most recently updated
    ''' factor of any user, and returns Nothing when the table is empty. For the user's own factor,
    ''' the linked document header and item are loaded into the same dsDoc before the factor row.
    ''' </summary>
    Public Function GetLastFactor(UserID As Long) As AccSellFactorRow
        'Create command object. 
        Using aSql As New SqlCommand(String.Empty, myConnection)
            aSql.CommandTimeout = aSql.Connection.ConnectionTimeout

            Dim ds As New dsDoc
            'mitavanad ba estefade az 2 query aval aziab ki bala raft ra hal konid, johon DocHeader Shoma zamani Identity ast va bad az insert 
            'shodan yek Shomareh begire....pas bedoon query be hengam insert shodan meghdaresh ro peida kon!! vali bastegi dare ba table 
            'AccSellFactor ke aya tebghe hman table aoun ham shomareh ro dadi ya na!! pas be nazaram soal be soorAte asli halel shavad
            If OpenConn() Then
                aSql.Transaction = LockTrans
            End If
            Try
                SharedData.FillZeroIDs(ds, aSql)

                ' Loads the header of the document whose item is linked from the user's latest
                ' factor, reached through AccDocItem.HeaderID.
                aSql.CommandText = "Select * from AccDocHeader WITH(NOLOCK) Where ID in (Select HeaderID from AccDocItem WITH(NOLOCK) Where ID in " & _
                    "(SELECT TOP 1 DocItemID FROM AccSellFactor WITH(NOLOCK) WHERE Updater=" & UserID & " ORDER BY UpdateDate DESC))"
                Dim dr As SqlDataReader = aSql.ExecuteReader(CommandBehavior.SequentialAccess)
                ds.AccDocHeader.Load(dr, LoadOption.OverwriteChanges)

                ' Loads the linked document item, using the same subquery as the header load.
                aSql.CommandText = "Select * from AccDocItem WITH(NOLOCK) Where ID in " & _
                    "(SELECT TOP 1 DocItemID FROM AccSellFactor WITH(NOLOCK) WHERE Updater=" & UserID & " ORDER BY UpdateDate DESC)"
                dr = aSql.ExecuteReader(CommandBehavior.SequentialAccess)
                ds.AccDocItem.Load(dr, LoadOption.OverwriteChanges)

                ' Loads the factor row itself; Count > 0 holds only when this user has updated at
                ' least one factor.
                aSql.CommandText = "SELECT TOP 1 * FROM AccSellFactor WITH(NOLOCK) WHERE Updater=" & UserID & " ORDER BY UpdateDate DESC"
                dr = aSql.ExecuteReader(CommandBehavior.SequentialAccess)
                ds.AccSellFactor.Load(dr, LoadOption.OverwriteChanges)
                If ds.AccSellFactor.Count > 0 Then Return ds.AccSellFactor(0)

                ' This user has no factor, so the latest one across all users is taken; the
                ' document rows are not loaded for this fallback.
                aSql.CommandText = "SELECT TOP 1 * FROM AccSellFactor WITH(NOLOCK) ORDER BY UpdateDate DESC"
                dr = aSql.ExecuteReader(CommandBehavior.SequentialAccess)
                ds.AccSellFactor.Load(dr, LoadOption.OverwriteChanges)
                If ds.AccSellFactor.Count > 0 Then Return ds.AccSellFactor(0)

                Return Nothing
            Finally
                CloseConn()
            End Try
        End Using


    End Function

    ''' <summary>
    ''' Loads matching factors into a throwaway dsDoc and returns them as an array. DataTable.Select
    ''' with no filter returns every row of the table.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As AccSellFactorRow()
        Dim aDs As New dsDoc
        [Select](WhereStr, aDs)
        Return CType(aDs.AccSellFactor.Select, AccSellFactorRow())
    End Function
    ''' <summary>
    ''' WhereStr is appended verbatim after WHERE, so it must be a complete SQL condition with any
    ''' values already quoted. Rows are loaded into ds without clearing it first, and
    ''' OverwriteChanges replaces rows whose key is already present.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As dsDoc)

        Using cm As New SqlCommand("SELECT * FROM AccSellFactor WITH(NOLOCK) WHERE " & WhereStr, myConnection)
            cm.CommandTimeout = cm.Connection.ConnectionTimeout

            If OpenConn() Then
                cm.Transaction = LockTrans
            End If
            Try
                ' Constraint checking is turned off so factor rows can load even when related rows
                ' are not in ds.
                ds.EnforceConstraints = False
                Dim dr As SqlDataReader = cm.ExecuteReader()
                ds.AccSellFactor.Load(dr, LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
        End Using

    End Sub
    ''' <summary>
    ''' Replaces the dataset's truck-view rows with those matching Filter, a raw SQL condition
    ''' pasted after WHERE. Unlike FillTrucks, it leaves the display columns unfilled.
    ''' </summary>
    Public Sub FillTrucksByFilter(Filter As String, ds As dsDoc)

        Using cm As New SqlCommand(String.Empty, myConnection)
            cm.CommandTimeout = cm.Connection.ConnectionTimeout

            If OpenConn() Then
                cm.Transaction = LockTrans
            End If
            Try
                ' Clearing first keeps rows from an earlier fill from lingering.
                ds.AccSellFactorTrucksView.Clear()
                ds.EnforceConstraints = False
                cm.CommandText = "SELECT * FROM AccSellFactorTrucksView WITH(NOLOCK) WHERE " & Filter
                Dim dr As SqlDataReader = cm.ExecuteReader()
                ds.AccSellFactorTrucksView.Load(dr, LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
        End Using

    End Sub
    ''' <summary>
    ''' Loads the truck-view rows of one factor, then fills the display-only columns on each row.
    ''' </summary>
    Public Sub FillTrucks(ByVal ID As Long, ds As dsDoc)

        Using cm As New SqlCommand(String.Empty, myConnection)
            cm.CommandTimeout = cm.Connection.ConnectionTimeout

            If OpenConn() Then
                cm.Transaction = LockTrans
            End If
            Try
                ds.AccSellFactorTrucksView.Clear()
                ds.EnforceConstraints = False
                cm.CommandText = "SELECT * FROM AccSellFactorTrucksView WITH(NOLOCK) WHERE SellFactorID=" & ID
                Dim dr As SqlDataReader = cm.ExecuteReader()
                ds.AccSellFactorTrucksView.Load(dr, LoadOption.OverwriteChanges)
                For Each drv As dsDoc.AccSellFactorTrucksViewRow In ds.AccSellFactorTrucksView
                    ' Looks up the carrier account by its four Haml IDs; the two Boolean flags go
                    ' to FindAccListRow as given.
                    Dim aRow = SharedData.FindAccListRow(drv.HamlTotalID, drv.HamlControlID, drv.HamlDetailID1, drv.HamlDetailID2, True, False)
                    If Not aRow Is Nothing Then drv._Haml_Driver = aRow.Title
                    ' Appended whether or not the lookup succeeded. A found title T with TruckTel
                    ' N becomes "T-N"; a missed lookup keeps whatever value the view loaded,
                    ' followed by "-N".
                    drv._Haml_Driver &= "-" & drv.TruckTel

                    ' User IDs are turned into names for display, with one lookup per column per
                    ' row.
                    drv.InserterName = Security.GetUserName(drv.Inserter)
                    drv.UpdaterName = Security.GetUserName(drv.Updater)
                    drv.CancelerName = Security.GetUserName(drv.Canceler)
                Next
            Finally
                CloseConn()
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Finds truck and factor rows that point to deleted documents, shows the user how many there
    ''' are, and sets those links to 0. With Lock set and an own transaction, it first discards the
    ''' current LockTrans and starts a new one.
    ''' </summary>
    Public Sub CrearErrors(ByVal Lock As Boolean)
        Using cm As New SqlCommand(String.Empty, Connection)
            cm.CommandTimeout = cm.Connection.ConnectionTimeout

            ' This branch runs only when the transaction belongs to this object; otherwise the
            ' normal OpenConn path is used.
            If TransIsMyOwn AndAlso Lock Then
                If LockTrans IsNot Nothing Then
                    ' Any uncommitted work in the old transaction is rolled back before the
                    ' connection is reset.
                    LockTrans.Rollback()
                    LockTrans.Dispose()
                    LockTrans = Nothing

                End If
                ' Closing and reopening gives a fresh connection before a new ReadCommitted
                ' transaction becomes LockTrans for this and later calls.
                If myConnection.State = ConnectionState.Open Then myConnection.Close()
                myConnection.Open()
                LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
                cm.Transaction = LockTrans
            ElseIf OpenConn() Then
                cm.Transaction = LockTrans
            End If
            Try
                ' Counts truck rows whose DocHeaderID has no matching AccDocHeader row.
                cm.CommandText = "Select count(*) from AccSellFactorTrucks WITH(NOLOCK) WHERE not DocHeaderID in (Select ID from AccDocHeader WITH(NOLOCK))"
                Dim Count As Integer = CInt(cm.ExecuteScalar)
                If Count > 0 Then
                    ' The message carries the count, and the markup tags inside it are passed to
                    ' AzMsgBox as they are.
                    FenletorLib.AzMsgBox.Show("سند مشخص شده برای «" & Count & "» خودرو وجود ندارد." & vbCr &
                              "<RED><B>جهت جلوگیری از مشکلات بیشتر، ارتباط موجود بین سندهای حذف شده و خودروها حذف گردید.</B></RED>" & vbCr &
                              "<GRN>در صورت تکرار زیاد این پیغام، خواهشمند است به پشتیبانی اطلاع دهید.</GRN>", "تذکر")
                    ' Orphaned header links become 0. ExecuteScalar still runs the UPDATE, and its
                    ' return value is ignored.
                    cm.CommandText = "Update AccSellFactorTrucks set DocHeaderID=0 " &
                                     " WHERE not DocHeaderID in (Select ID from AccDocHeader WITH(NOLOCK))"
                    cm.ExecuteScalar()
                End If

                ' Same check one level down: factors whose DocItemID has no matching AccDocItem
                ' row.
                cm.CommandText = "Select count(*) from AccSellFactor WHERE not DocItemID in (Select ID from AccDocItem WITH(NOLOCK))"
                Count = CInt(cm.ExecuteScalar)
                If Count > 0 Then
                    ' The list of affected factor Numbers comes from GetValueList before the
                    ' update below changes DocItemID. ChrW(&H200C) is the zero-width non-joiner
                    ' used in Persian spelling.
                    FenletorLib.AzMsgBox.Show("سند ثبت شده برای " & Count.ToString & " سفارش وجود ندارد." & vbCr &
                                    "<RED><B>جهت جلوگیری از مشکلات بیشتر، ارتباط موجود بین سندهای حذف شده و سفارش حذف گردید.</B></RED>" & vbCr &
                                    "شماره سفارش" & ChrW(&H200C) & "های دارای مشکل ذکر شده:" & vbCr & GetValueList("Select Number from AccSellFactor WHERE not DocItemID in (Select ID from AccDocItem WITH(NOLOCK))") & vbCr &
                                    "<GRN>در صورت تکرار زیاد این پیغام، خواهشمند است به پشتیبانی اطلاع دهید.</GRN>", "تذکر")
                    ' Orphaned item links become 0.
                    cm.CommandText = "Update AccSellFactor set DocItemID=0 WHERE not DocItemID in (Select ID from AccDocItem WITH(NOLOCK))"
                    cm.ExecuteScalar()
                End If

            Finally
                ' CloseConn runs whichever branch prepared the connection, including the one that
                ' began the new transaction.
                CloseConn()
            End Try
        End Using
    End Sub

#End Region

End Class
