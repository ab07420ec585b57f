Imports AccWin.AccTools
Imports System.Data.SqlClient
Imports System.Text
Imports AccWin.AccTools.AccToolsSettings
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools.Common
Imports FenletorTools
Imports FenletorLib
Imports AccWinData

''' <summary>
''' Data access for the Chicken table and the accounting document headers and items linked to it. An
''' instance runs in one of two modes. It either owns a connection and begins, commits and rolls
''' back its own transaction, or it enlists in a connection and transaction that the caller supplies
''' and leaves their lifetime to that caller.
''' </summary>
Public Class Chicken
    Implements IDisposable

    ''' <summary>
    ''' The transaction that commands enlist in. It is either supplied by the caller or begun by
    ''' FillByID (with Lock), FillByDocItemIDs or Save. It stays open between calls so that row
    ''' locks taken by those methods last until Save commits or Clear rolls back.
    ''' </summary>
    Private LockTrans As SqlTransaction
    ''' <summary>
    ''' The connection shared by every command, by daChicken and by the shared document adapters
    ''' during Save.
    ''' </summary>
    Private myConnection As SqlConnection
    ''' <summary>
    ''' ReadCommitted is the level used by each transaction this class begins itself.
    ''' </summary>
    Private Const MyIsolation As System.Data.IsolationLevel = System.Data.IsolationLevel.ReadCommitted
    ''' <summary>
    ''' True when the parameterless constructor created the connection. Clear, Dispose, FillByID,
    ''' FillByDocItemIDs and Save only begin, end or close the transaction and connection in that
    ''' case.
    ''' </summary>
    Private TransIsMyOwn As Boolean
    ''' <summary>
    ''' Set by OpenConn to record whether the connection was already open before the current call.
    ''' CloseConn reads it so that a call closes only a connection it opened itself.
    ''' </summary>
    Private ConnIsOpen As Boolean
    ''' <summary>
    ''' One table adapter, reused by UpdateMain, FillByID, Fill and Save. Its connection and
    ''' transaction are reassigned before each update.
    ''' </summary>
    Private daChicken As New dsChickenTableAdapters.ChickenTableAdapter

    ''' <summary>
    ''' Guards against running the cleanup twice when Dispose is called more than once.
    ''' </summary>
    Protected disposed As Boolean = False
    ''' <summary>
    ''' Standard dispose pattern. Managed cleanup runs only when called from Dispose(). It rolls
    ''' back any transaction this instance owns, closes the connection, and disposes the connection
    ''' only if this instance created it.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Check to see if Dispose has already been called.
        If Not disposed Then
            ' If disposing equals true, dispose all managed
            ' and unmanaged resources.
            If disposing Then
                ' Dispose managed resources.
                Me.Clear()
                ' A connection supplied through the second constructor belongs to the caller and
                ' is left undisposed.
                If TransIsMyOwn Then
                    myConnection.Dispose()
                End If
            End If
        End If
        ' Set even when disposing is False, so that a later Dispose() call does nothing.
        disposed = True
    End Sub

    Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in
        ' Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Nothing remains for a finalizer to do after explicit disposal.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Rolls back and releases an owned transaction, discarding any lock-taking update made by
    ''' FillByID or Fill, then closes an owned connection. For a caller-supplied transaction it does
    ''' nothing.
    ''' </summary>
    Sub Clear()
        If (TransIsMyOwn) Then
            ' After a commit or rollback, a SqlTransaction's Connection becomes Nothing, so this
            ' check skips transactions that have already finished.
            If ((Not LockTrans Is Nothing) AndAlso _
                (Not LockTrans.Connection Is Nothing)) Then
                LockTrans.Rollback()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            ' Closing is skipped when already closed, so Clear can be called repeatedly.
            If (myConnection.State = ConnectionState.Open) Then
                myConnection.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Owned mode: the connection comes from AccTools.PublicValues, and this instance is
    ''' responsible for opening, closing and disposing it.
    ''' </summary>
    Sub New()
        myConnection = AccTools.PublicValues.GetConnection(240)
        TransIsMyOwn = True
    End Sub

    ''' <summary>
    ''' Shared mode: commands enlist in the caller's transaction on the caller's connection. Commit,
    ''' rollback and disposal stay with the caller.
    ''' </summary>
    Sub New(ByVal Trans As SqlTransaction, ByVal Conn As SqlConnection)
        LockTrans = Trans
        myConnection = Conn
        TransIsMyOwn = False
    End Sub

    ReadOnly Property Connection() As SqlConnection
        Get
            Return myConnection
        End Get
    End Property

    ReadOnly Property Transaction() As SqlTransaction
        Get
            Return LockTrans
        End Get
    End Property

    ''' <summary>
    ''' Returns True when the connection was already open. Callers then attach LockTrans, because
    ''' the open connection belongs to an ongoing unit of work whose transaction the command must
    ''' join. When the connection is closed, this opens it and returns False, and the command runs
    ''' without a transaction.
    ''' </summary>
    Private Function OpenConn() As Boolean
        If (myConnection.State = ConnectionState.Open) Then
            ConnIsOpen = True
            Return True
        Else
            ConnIsOpen = False
            myConnection.Open()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Counterpart of OpenConn, called in each method's Finally. It leaves an already-open
    ''' connection open so that the caller's transaction survives.
    ''' </summary>
    Private Sub CloseConn()
        If Not ConnIsOpen Then
            myConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Counts Chicken rows. Filter is appended verbatim as a WHERE clause, so it must be valid SQL
    ''' over Chicken columns. For example, Filter "Number &gt; 10" gives "SELECT Count(*) FROM
    ''' Chicken WITH(NOLOCK) WHERE Number &gt; 10". An empty or blank filter counts every row.
    ''' </summary>
    Public Function GetCount(Optional ByVal Filter As String = "") As Integer
        ' NOLOCK lets the count read rows that other transactions hold locked, including
        ' uncommitted ones.
        Dim cmd As New SqlCommand("SELECT Count(*) FROM Chicken WITH(NOLOCK)", myConnection)
        ' The command timeout is tied to the connection timeout. The same line appears in nearly
        ' every method here.
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If Filter.Trim <> "" Then
            cmd.CommandText &= " WHERE " & Filter
        End If
        ' The transaction is attached only when the connection was already open; see OpenConn.
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            ' A NULL or missing scalar is mapped to 0 rather than thrown.
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return 0
            Else
                Return CInt(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Fills the ByRef outputs from the Chicken row with the given ID and returns False when no row
    ''' exists, leaving the outputs unchanged. SellTime and BuyTime receive the SellDays and BuyDays
    ''' columns.
    ''' </summary>
    Public Function GetTrucksDateAndNumber(ByVal ID As Long, ByRef TruckNo As String, _
        ByRef TruckDate As Date, ByRef OrderDate As Date, ByRef SellTime As Integer, ByRef SellType As Integer, ByRef BuyTime As Integer, ByRef BuyType As Integer) As Boolean
        ' The column order in this SELECT fixes the ordinals read below (TruckNo 1, OrderDate 2,
        ' TruckDate 3, SellDays 4, BuyDays 5, SellType 6, BuyType 7). Reorder both together.
        Dim cmd As New SqlCommand("SELECT ID, TruckNo, OrderDate, TruckDate, SellDays, BuyDays, SellType, BuyType FROM dbo.Chicken Where ID =" & ID, myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Dim dr As SqlDataReader
        Try
            ' The typed Get calls below throw on a NULL column, so every selected column must hold
            ' a value for the row.
            dr = cmd.ExecuteReader(CommandBehavior.SingleResult)
            If dr.Read Then
                TruckNo = dr.GetString(1)
                OrderDate = dr.GetDateTime(2)
                TruckDate = dr.GetDateTime(3)
                SellTime = dr.GetInt32(4)
                BuyTime = dr.GetInt32(5)
                SellType = dr.GetInt32(6)
                BuyType = dr.GetInt32(7)
                dr.Close()
                Return True
            Else
                dr.Close()
                Return False
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Sets bit 1 in Flags and stamps ReportDate on the given row. It returns False when the row is
    ''' not visible, and also when any error occurs after the error has been reported and shown.
    ''' </summary>
    Public Function SetPrintFlag(ByVal ID As Long) As Boolean
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ' Inside an already-open connection, READPAST skips a row locked by another
            ' transaction, so a row that someone else has locked is reported as missing and is not
            ' updated. A freshly opened connection uses NOLOCK and sees the row regardless.
            If ConnIsOpen Then
                cmd.CommandText = "SELECT ID FROM Chicken WITH(READPAST) WHERE ID=" & ID
            Else
                cmd.CommandText = "SELECT ID FROM Chicken WITH(NOLOCK) WHERE ID=" & ID
            End If
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return False
            Else
                ' COALESCE turns a NULL Flags into 1. Otherwise the bit is ORed in, so Flags 4
                ' becomes 5, and 5 stays 5.
                cmd.CommandText = "UPDATE Chicken SET Flags=COALESCE(Flags|1,1), ReportDate=GetDate() WHERE ID=" & ID
                Obj = cmd.ExecuteNonQuery
                Return True
            End If
        Catch ex As Exception
            ReportErrors(ex, "", True)
            azExceptionShow.Show(ex, "", "")
            Return False
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Same existence check as SetPrintFlag, then increments PrintCount and stamps SendDate on the
    ''' row.
    ''' </summary>
    Public Function AddPrintCount(ByVal ID As Long) As Boolean
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            If ConnIsOpen Then
                cmd.CommandText = "SELECT ID FROM Chicken WITH(READPAST) WHERE ID=" & ID
            Else
                cmd.CommandText = "SELECT ID FROM Chicken WITH(NOLOCK) WHERE ID=" & ID
            End If
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return False
            Else
                cmd.CommandText = "UPDATE Chicken SET PrintCount=PrintCount+1, SendDate=GetDate() WHERE ID=" & ID
                Obj = cmd.ExecuteNonQuery
                Return True
            End If
        Catch ex As Exception
            ReportErrors(ex, "", True)
            azExceptionShow.Show(ex, "", "")
            Return False
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Same existence check as SetPrintFlag. It has no Catch, so database errors reach the caller
    ''' after the connection is closed.
    ''' </summary>
    Public Function SetCancelSate(ByVal ID As Long) As Boolean
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            If ConnIsOpen Then
                cmd.CommandText = "SELECT ID FROM Chicken WITH(READPAST) WHERE ID=" & ID
            Else
                cmd.CommandText = "SELECT ID FROM Chicken WITH(NOLOCK) WHERE ID=" & ID
            End If
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return False
            Else
                ' Clears ControlA, ControlB and ControlC, sets ControlD, and stamps CancelDate.
                cmd.CommandText = "UPDATE Chicken SET ControlA=0,ControlB=0,ControlC=0,ControlD=1, CancelDate=GetDate() WHERE ID=" & ID
                Obj = cmd.ExecuteNonQuery
                Return True
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Loads the AccDocHeader row whose ID matches into ds.AccDocHeader, overwriting a row with the
    ''' same key that is already there.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Long, ByVal ds As dsChicken)
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try

            cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID=" & ID
            ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the address fields last recorded for a MelliCode. It returns False when no Chicken
    ''' row has that code. A Nothing CodeMelli becomes DBNull, which matches no row under "=".
    ''' </summary>
    Public Function FindByCodeMelli(ByVal CodeMelli As String, ByRef Address As String, ByRef City As String, ByRef Destination As String) As Boolean
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ' Grouping yields one row per distinct Address/Destination/City combination. With
            ' SingleRow, only the first group that the server returns is read.
            cmd.CommandText = "Select Count(*) as Num, MelliCode, Address, Destination, City FROM Chicken WITH(NOLOCK) " & _
                " WHERE MelliCode=@MelliCode" & _
                " GROUP BY MelliCode, Address, Destination, City"
            ' This is the one query in the class that passes its input as a parameter rather than
            ' concatenating it.
            cmd.Parameters.AddWithValue("@MelliCode", If(CodeMelli, CObj(System.DBNull.Value)))
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.SingleRow)
            ' Count(*) of a returned group is at least 1, so a successful Read decides the result.
            If (dr.Read()) AndAlso (dr.Item(0) > 0) Then
                Address = dr.Item(2)
                Destination = dr.Item(3)
                City = dr.Item(4)
                dr.Close()
                Return True
            Else
                dr.Close()
                Return False
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Sets the transaction that the adapter's commands run under. Shared, so that callers holding
    ''' their own adapter can use it too.
    ''' </summary>
    Public Shared Sub SetDataAdapterTransaction(ByVal da As dsChickenTableAdapters.ChickenTableAdapter, ByVal Trans As SqlTransaction)
        da.pTransaction = Trans
    End Sub
    Public Shared Sub SetConnection(ByVal da As dsChickenTableAdapters.ChickenTableAdapter, ByVal Conn As SqlConnection)
        da.Connection = Conn
    End Sub

    ''' <summary>
    ''' Pushes pending changes in ds.Chicken through daChicken. The adapter's transaction is
    ''' reassigned only when the connection was already open; its connection is set on every call.
    ''' </summary>
    Public Sub UpdateMain(ByVal ds As dsChicken)
        If (OpenConn) Then SetDataAdapterTransaction(daChicken, LockTrans)
        SetConnection(daChicken, myConnection)
        Try
            daChicken.Update(ds.Chicken)
        Finally
            CloseConn()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the highest Number in Chicken, or 0 when the table is empty. Save uses it to pick a
    ''' free number.
    ''' </summary>
    Public Function GetLastNumber() As Integer
        Dim cmd As New SqlCommand("SELECT Top 1 Number FROM Chicken WITH(NOLOCK) ORDER BY Number DESC", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return 0
            Else
                Return CInt(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Highest Number among rows whose OrderDate is on or before the given day, or 0 when there is
    ''' none.
    ''' </summary>
    Public Function GetLastNumber(ByVal [Date] As Date) As Integer
        ' The date is written as yyyy/MM/dd with the invariant culture, which is the layout that
        ' CONVERT style 111 parses. The time part is dropped, so the comparison is against
        ' midnight at the start of that day.
        Dim cmd As New SqlCommand("SELECT Top 1 Number FROM Chicken WITH(NOLOCK) where OrderDate <= " & _
                    " Convert(datetime,'" & [Date].ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) ORDER BY Number DESC", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return 0
            Else
                Return CInt(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Lowest Number among rows whose OrderDate is on or after midnight of the given day, or 0 when
    ''' there is none.
    ''' </summary>
    Public Function GetFirstNumber(ByVal [Date] As Date) As Integer
        Dim cmd As New SqlCommand("SELECT Top 1 Number FROM Chicken WITH(NOLOCK) where OrderDate >= " & _
                    " Convert(datetime,'" & [Date].ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) ORDER BY Number ASC", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return 0
            Else
                Return CInt(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Earliest OrderDate in Chicken. GetLastOrderDate below is its mirror.
    ''' </summary>
    Public Function GetFirstOrderDate() As Date
        Dim cmd As New SqlCommand("SELECT Top 1 OrderDate FROM Chicken WITH(NOLOCK) ORDER BY OrderDate ASC", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                ' An empty table yields the current time instead of an error.
                Return Now
            Else
                Return CDate(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    Public Function GetLastOrderDate() As Date
        Dim cmd As New SqlCommand("SELECT Top 1 OrderDate FROM Chicken WITH(NOLOCK) ORDER BY OrderDate DESC", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return Now
            Else
                Return CDate(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' MAX of one Chicken column, or 0 when the table is empty or the column is all NULL. Field is
    ''' spliced into the SQL, and it is called here only with the fixed names Number and PrintCount.
    ''' </summary>
    Private Function GetMax(ByVal Field As String) As Integer
        Dim cmd As New SqlCommand("SELECT Max(" & Field & ") FROM Chicken WITH(NOLOCK)", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object
            Obj = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return 0
            Else
                Return CInt(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    Public Function GetMaxNumber() As Integer
        Return GetMax("Number")
    End Function

    Public Function GetMaxPrintCount() As Integer
        Return GetMax("PrintCount")
    End Function

    ''' <summary>
    ''' Returns the ID of the row with this Number, or -1 when there is none. Save treats a result
    ''' above 0 as "number already taken".
    ''' </summary>
    Public Function GetIDByNumber(ByVal Number As Integer) As Long
        Dim cmd As New SqlCommand("SELECT ID FROM Chicken WITH(NOLOCK) WHERE Number=" & Number, myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ' If several rows share a Number, ExecuteScalar returns the ID from whichever row the
            ' server returns first.
            Dim Obj As Object = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return -1
            Else
                Return CLng(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    Public Function GetNumberByID(ByVal ID As Long) As Integer
        Dim cmd As New SqlCommand("SELECT Number FROM Chicken WITH(NOLOCK) WHERE ID=" & ID, myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return -1
            Else
                Return CInt(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Navigation helper: returns the ID of the row with the nearest lower Number, or -1 at the
    ''' start.
    ''' </summary>
    Public Function GetPrevNumberID(ByVal Number As Integer) As Long
        ' There is no TOP clause. ExecuteScalar keeps only the first row, and the DESC order makes
        ' that the nearest lower number. For example, with Numbers 3, 5 and 9, asking for 6 gives
        ' the ID of the row numbered 5.
        Dim cmd As New SqlCommand("SELECT ID FROM Chicken WITH(NOLOCK) WHERE Number <" & Number & " ORDER BY Number DESC", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return -1
            Else
                Return CLng(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetPrevNumberID: the ascending order makes the first row the nearest higher
    ''' Number, and -1 means none.
    ''' </summary>
    Public Function GetNextNumberID(ByVal Number As Integer) As Long
        Dim cmd As New SqlCommand("SELECT ID FROM Chicken WITH(NOLOCK) WHERE Number >" & Number & " ORDER BY Number ASC", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return -1
            Else
                Return CLng(Obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Reports whether another transaction holds a lock on the row. READPAST skips locked rows
    ''' while NOLOCK ignores locks, so a row missing from the first query but present in the second
    ''' is locked. A missing row gives False from both queries.
    ''' </summary>
    Public Function IsLocked(ByVal ID As Long) As Boolean
        ' Zero or negative IDs never exist as locked rows, so no query is sent for them.
        If ID <= 0 Then Return False
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            cmd.CommandText = "SELECT ID FROM Chicken WITH(READPAST) WHERE ID=" & ID
            Dim Obj As Object = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then

                cmd.CommandText = "SELECT ID FROM Chicken WITH(NOLOCK) WHERE ID=" & ID
                Obj = cmd.ExecuteScalar
                If (Obj IsNot Nothing) AndAlso (Obj IsNot System.DBNull.Value) Then
                    Return True
                End If
            End If
            Return False
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the Chicken row most recently updated by the given Updater, or Nothing when that
    ''' user has none. The row lives in a new table that is not part of any dataset.
    ''' </summary>
    Public Function GetLastFactor(ByVal UserID As Long) As dsChicken.ChickenRow
        Dim cmd As New SqlCommand("SELECT TOP 1 * FROM Chicken WITH(NOLOCK) WHERE Updater=" & UserID & " ORDER BY UpdateDate DESC", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        Dim TBL As New dsChicken.ChickenDataTable
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ' SequentialAccess is usable here because Load reads the columns in order.
            TBL.Load(cmd.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)
            If TBL.Count > 0 Then
                Return TBL(0)
            Else
                Return Nothing
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Convenience overload: loads into a new dsChicken and returns all of its Chicken rows as a
    ''' typed array.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As dsChicken.ChickenRow()
        Dim ds As New dsChicken
        [Select](WhereStr, ds)
        ' Select with no arguments returns every row in the table.
        Return CType(ds.Chicken.Select, dsChicken.ChickenRow())
    End Function

    ''' <summary>
    ''' Loads the Chicken rows matching a raw WHERE clause into ds, merging them with rows already
    ''' there by primary key.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As dsChicken)
        Dim cmd As New SqlCommand("SELECT * FROM Chicken WITH(NOLOCK) WHERE " & WhereStr, myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ds.Chicken.Load(cmd.ExecuteReader(), LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Add Some Field not In Chicken Table
    ''' </summary>
    Public Sub FillByID(ByVal ID As Long, ByVal ds As dsChicken, ByVal Lock As Boolean)
        ' One command is reused for every query below, so each one runs on the same connection and
        ' transaction.
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        ' The view adapter fills viwChicken, which carries the extra fields described in the
        ' summary above.
        Dim da As New dsChickenTableAdapters.viwChickenTableAdapter
        da.pConnection = myConnection
        ' When locking in owned mode, any earlier transaction is rolled back first, which releases
        ' its row locks. A new transaction is then begun on a freshly opened connection, and the
        ' update at the end of this method takes the lock inside it.
        If (TransIsMyOwn) AndAlso (Lock) Then 'CHICKEN
            If (Not LockTrans Is Nothing) Then
                LockTrans.Rollback()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            If (myConnection.State = ConnectionState.Open) Then
                myConnection.Close()
            End If
            ' Opened directly rather than through OpenConn, so the Finally below must not close
            ' it.
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(MyIsolation)
            cmd.Transaction = LockTrans
            da.pTransaction = LockTrans
        ElseIf OpenConn() Then
            cmd.Transaction = LockTrans
            da.pTransaction = LockTrans
        End If
        Try
            ' In shared mode the caller's dataset is not cleared, so the loaded rows merge into
            ' what it already holds.
            If TransIsMyOwn Then
                ds.Chicken.Clear()
                ds.viwChicken.Clear()
                ds.AccDocItem.Clear()
                ds.AccDocHeader.Clear()
            End If
            If ID > 0 Then
                With ds
                    ' Constraints are off while loading, because Chicken rows may reference header
                    ' and item rows that are not loaded yet.
                    .EnforceConstraints = False
                    cmd.CommandText = "SELECT * FROM Chicken WITH(NOLOCK) WHERE ID=" & ID
                    .Chicken.Load(cmd.ExecuteReader(), LoadOption.OverwriteChanges)
                    ' The filter is prefixed with the table name, presumably because the view
                    ' adapter's query joins several tables.
                    da.Fill(.viwChicken, " Chicken.ID=" & ID)
                End With
                ' The header is reached through Chicken.DocItemID, then AccDocItem.HeaderID.
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID IN (SELECT DocItemID FROM Chicken WITH(NOLOCK) WHERE ID=" & ID & "))"
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' Loads only those items of that header that share the row's DocItemRelationID,
                ' which GenerateArticle also stamps on each item it creates.
                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE (HeaderID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID IN (SELECT DocItemID FROM Chicken WITH(NOLOCK) WHERE ID=" & ID & ")) AND RelationID IN (SELECT DocItemRelationID FROM Chicken WITH(NOLOCK) WHERE ID=" & ID & "))"
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' Ensures that header and item rows with ID 0 exist in ds, so that the zero
                ' references set below satisfy the dataset relations.
                FillZeroIDs(ds, cmd)
                ' A reference to an item or header that was not loaded is redirected to the ID-0
                ' row. This lets EnforceConstraints be switched back on without an exception.
                For Each Row As dsChicken.ChickenRow In ds.Chicken
                    If ds.AccDocItem.FindByID(Row.DocItemID) Is Nothing Then Row.DocItemID = 0
                    If ds.AccDocHeader.FindByID(Row.DocHeaderID) Is Nothing Then Row.DocHeaderID = 0
                Next
                For Each Row As dsChicken.viwChickenRow In ds.viwChicken
                    If ds.AccDocItem.FindByID(Row.DocItemID) Is Nothing Then Row.DocItemID = 0
                    If ds.AccDocHeader.FindByID(Row.DocHeaderID) Is Nothing Then Row.DocHeaderID = 0
                Next
                ' Turning constraints back on checks every row, so all references must resolve by
                ' this point.
                ds.EnforceConstraints = True
                ' Locking writes a real change to the first Chicken row inside LockTrans. The
                ' exclusive row lock then lasts until the transaction ends, and during that time
                ' IsLocked reports True and the READPAST checks in other sessions skip the row.
                If Lock AndAlso (ds.Chicken.Count > 0) Then
                    SetDataAdapterTransaction(daChicken, LockTrans)
                    SetConnection(daChicken, myConnection)
                    ' Toggling a trailing space makes the row differ from its loaded value, so the
                    ' adapter has something to update. For example, "abc" becomes "abc " and "abc
                    ' " becomes "abc". Trim also removes any other surrounding whitespace. The
                    ' ElseIf condition is always True when reached.
                    If ds.Chicken(0).Description.EndsWith(" ") Then
                        ds.Chicken(0).Description = ds.Chicken(0).Description.Trim
                    ElseIf Not ds.Chicken(0).Description.EndsWith(" ") Then
                        ds.Chicken(0).Description &= " "
                    End If
                    daChicken.Update(ds.Chicken)
                End If
            Else
                FillZeroIDs(ds, cmd)
            End If
        Finally
            ' In owned mode with Lock, the connection stays open so that the lock-holding
            ' transaction survives until Save or Clear.
            If (Not TransIsMyOwn) OrElse (Not Lock) Then
                CloseConn()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads every Chicken row, every header and every item. With Lock, it applies the same
    ''' trailing-space toggle as FillByID to take a row lock under LockTrans.
    ''' </summary>
    Public Sub Fill(ByVal ds As dsChicken, Optional ByVal Lock As Boolean = False)
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ds.Chicken.Clear()
            ds.AccDocItem.Clear()
            ds.AccDocHeader.Clear()

            cmd.CommandText = "SELECT * FROM Chicken WITH (NOLOCK) order by Number"
            ds.Chicken.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

            cmd.CommandText = "SELECT * FROM AccDocHeader WITH (NOLOCK)"
            ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

            cmd.CommandText = "SELECT * FROM AccDocItem  WITH (NOLOCK)"
            ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

            ' The adapter gets LockTrans here whether or not the connection was already open.
            SetDataAdapterTransaction(daChicken, LockTrans)
            SetConnection(daChicken, myConnection)
            ' Only the first Chicken row, which is the lowest Number because of the ORDER BY, is
            ' touched to take the lock.
            If Lock AndAlso (ds.Chicken.Count > 0) Then
                If ds.Chicken(0).Description.EndsWith(" ") Then
                    ds.Chicken(0).Description = ds.Chicken(0).Description.Trim
                ElseIf Not ds.Chicken(0).Description.EndsWith(" ") Then
                    ds.Chicken(0).Description &= " "
                End If
                daChicken.Update(ds.Chicken)
            End If
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces ds.Chicken with the rows matching Filter, ordered by Number, and leaves
    ''' EnforceConstraints off on return.
    ''' </summary>
    Public Sub Fill(ByVal ds As dsChicken, ByVal Filter As String)
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ds.Chicken.Clear()
            ds.EnforceConstraints = False
            ' An empty filter becomes "1=1", which matches every row.
            If Filter = "" Then Filter = "1=1"
            cmd.CommandText = "SELECT * FROM Chicken WITH (NOLOCK) Where " & Filter & " order by Number "
            ds.Chicken.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces ds.Chicken with all rows ordered by Number, without headers or items. Constraints
    ''' are re-enabled afterwards, so related rows already in ds must still resolve.
    ''' </summary>
    Public Sub FillMain(ByVal ds As dsChicken)
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try

            ' The Chicken table is cleared and reloaded while checks are suspended.
            ds.EnforceConstraints = False
            ds.Chicken.Clear()

            cmd.CommandText = "SELECT * FROM Chicken WITH (NOLOCK) order by Number"
            ds.Chicken.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

            ds.EnforceConstraints = True
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' True when any Chicken row references one of the given document item IDs.
    ''' </summary>
    Public Function IsDocItemForFactor(ByVal DocItemIDs As String) As Boolean
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ' DocItemIDs follows "in" directly, so it must include the parentheses, for example
            ' "(3,7)".
            cmd.CommandText = "SELECT Count(*) FROM Chicken WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs
            Dim Obj As Object = cmd.ExecuteScalar
            If (Obj Is Nothing) OrElse (Obj Is System.DBNull.Value) Then
                Return False
            Else
                Return CInt(Obj) > 0
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the ID of the header with this document Number, loading it and its items into ds
    ''' when they are not already there. Returns 0 when no such header exists.
    ''' </summary>
    Public Function AddDocHeader(ByVal DocNum As Long, ByVal ds As dsChicken) As Long
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        ' When ds already holds the header, its ID is returned without touching the database.
        Dim Rs() As dsChicken.AccDocHeaderRow = _
                    DirectCast(ds.AccDocHeader.Select("Number=" & DocNum), dsChicken.AccDocHeaderRow())
        ' The connection is opened only when the header has to be fetched.
        If Rs.Length <= 0 Then
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNum
                ' Comparing the row count before and after the load shows whether a header was
                ' found. For example, 2 rows before and 3 after means that a header was found and
                ' it is Item(2).
                Dim c As Integer = ds.AccDocHeader.Count
                ds.AccDocHeader.Load(cmd.ExecuteReader(CommandBehavior.SingleRow), LoadOption.OverwriteChanges)
                ' Because no row with this Number was in ds, a successful load appends a row, so
                ' the last row is the one just read.
                If ds.AccDocHeader.Count > c Then
                    cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & ds.AccDocHeader.Item(ds.AccDocHeader.Count - 1).ID
                    ds.AccDocItem.Load(cmd.ExecuteReader(CommandBehavior.Default), LoadOption.OverwriteChanges)
                    Return ds.AccDocHeader.Item(ds.AccDocHeader.Count - 1).ID
                Else
                    Return 0
                End If
            Finally
                CloseConn()
            End Try
        Else
            ' If several loaded headers share the Number, the first match is used.
            Return Rs(0).ID
        End If
    End Function

    ''' <summary>
    ''' Loads the headers, items and Chicken rows for a parenthesized list of item IDs, for example
    ''' "(3,7)". It has no Finally, so the connection and transaction stay open for the Save that
    ''' follows, or until Clear.
    ''' </summary>
    Public Sub FillByDocItemIDs(ByVal DocItemIDs As String, ByVal ds As dsChicken)
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        ' Owned mode always discards any earlier transaction and begins a new one on a reopened
        ' connection, matching the locking path of FillByID.
        If TransIsMyOwn Then 'CHICKEN
            If (Not LockTrans Is Nothing) Then
                LockTrans.Rollback()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            If (myConnection.State = ConnectionState.Open) Then
                myConnection.Close()
            End If
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(MyIsolation)
            cmd.Transaction = LockTrans
        ElseIf OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        ' Constraints stay off during the three loads because Chicken rows reference items and
        ' headers.
        ds.EnforceConstraints = False
        If TransIsMyOwn Then
            ds.Chicken.Clear()
            ds.AccDocItem.Clear()
            ds.AccDocHeader.Clear()
        End If
        ' Headers first, via the items' HeaderID, then the items themselves, then the Chicken rows
        ' that point at them.
        cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID IN " & DocItemIDs & ")"
        ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID IN " & DocItemIDs
        ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        cmd.CommandText = "SELECT * FROM Chicken WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs
        ' SequentialAccess works here because Load reads the columns in order.
        ds.Chicken.Load(cmd.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)
        ' Adds the ID-0 placeholder rows before the constraints are checked again.
        FillZeroIDs(ds, cmd)
        ds.EnforceConstraints = True
    End Sub

    ''' <summary>
    ''' Writes ds in one transaction. Deleted selects a deletion save; otherwise the first Chicken
    ''' row is saved and renumbered if its Number is already taken. An empty ds.Chicken does
    ''' nothing.
    ''' </summary>
    Public Sub Save(ByVal ds As dsChicken, ByVal Deleted As Boolean)
        If (ds.Chicken.Count > 0) Then
            ' Without an existing transaction, a new one is begun on a newly opened connection.
            ' The connection is expected to be closed at this point.
            If LockTrans Is Nothing Then
                myConnection.Open()
                LockTrans = myConnection.BeginTransaction(MyIsolation)
            ElseIf (myConnection.State <> ConnectionState.Open) Then
                AzMsgBox.Show("ارتباط با بانک اطلاعاتی وجود ندارد", "خطای داخلی")
                Exit Sub
            End If
            ' All three adapters share one connection and transaction, so the header, item and
            ' Chicken writes commit or roll back together.
            SetDataAdapterTransaction(daChicken, LockTrans)
            Common.SetDataAdapterTransaction(SharedData.daDocHeader, LockTrans)
            Common.SetDataAdapterTransaction(SharedData.daDocItem, LockTrans)
            SetConnection(daChicken, myConnection)
            SharedData.SetConnection(SharedData.daDocHeader, myConnection)
            SharedData.SetConnection(SharedData.daDocItem, myConnection)
            ' Old stays -1 unless a new row is saved. A value of -1 suppresses the number message
            ' below.
            Dim Old As Integer = -1
            Dim Num As Integer
            ' Num is read only when not deleting, because reading a field of a deleted row throws.
            If Not Deleted Then Num = ds.Chicken(0).Number
            Try
                ' For deletions, Chicken rows go first, then headers, then items.
                If Deleted Then
                    daChicken.Update(ds.Chicken)
                    SharedData.daDocHeader.Update(ds.AccDocHeader)
                    SharedData.daDocItem.Update(ds.AccDocItem)
                Else
                    ' Only a newly added first row is checked for a clash with an existing Number.
                    If ds.Chicken(0).RowState = DataRowState.Added Then
                        ' The connection is open here, so these lookups enlist in LockTrans and
                        ' see this transaction's own writes.
                        If GetIDByNumber(Num) > 0 Then
                            ' A taken number is replaced by the current maximum plus one. For
                            ' example, if 120 is taken and the highest is 150, the row is saved as
                            ' 151.
                            Old = GetLastNumber() + 1
                            ds.Chicken(0).Number = Old
                        Else
                            Old = Num
                        End If
                    End If
                    ' When saving, headers are written before items, and both before the Chicken
                    ' rows.
                    SharedData.daDocHeader.Update(ds.AccDocHeader)
                    SharedData.daDocItem.Update(ds.AccDocItem)
                    daChicken.Update(ds.Chicken)
                End If
                ' A caller-supplied transaction is left for the caller to commit.
                If TransIsMyOwn Then
                    LockTrans.Commit()
                End If
                ' The message shows the saved number, and after a renumbering it shows both the
                ' requested and the assigned number.
                If Not Deleted Then
                    Dim Msg As New TimeMessage
                    ' Old equals Num only when the requested number was free. A modified row
                    ' leaves Old at -1, so no message appears.
                    If (Old = Num) Then
                        Msg.Show(WaitMessageTime, "شماره جدید: <RED>" & Num & "</RED>")
                    ElseIf (Old > 0) Then
                        Msg.Show(WaitMessageTime, "شماره " & Num & " وجود داشت." & vbNewLine & " شماره «<RED> " & Old & "</RED> » ایجاد گردید.")
                    End If
                End If
            Catch ex As SqlException When ex.Number = -2
                ReportErrors(ex, "", True)
                azExceptionShow.Show(ex, "", " شماره " & Num & "توسط فرد دیگری اصلاح شده است." & vbNewLine & _
                    "لطفاً جهت انجام اصلاحات لازم، این مورد را گزارش نمایید.")
            Catch ex As Exception
                azExceptionShow.Show(ex, "خطای ذخیره", "")
                ReportErrors(ex, "", True)
            Finally
                ' In owned mode the transaction is disposed, which rolls it back if it was not
                ' committed, and the connection is closed. This also releases any lock taken by
                ' FillByID or Fill.
                If TransIsMyOwn Then
                    LockTrans.Dispose()
                    LockTrans = Nothing
                    myConnection.Close()
                End If
                SharedData.SetConnection(SharedData.daDocHeader)
                SharedData.SetConnection(SharedData.daDocItem)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Maps a type code to a display label. Days is used only for the Rozhane case, where 45 gives
    ''' "45" followed by the day suffix. Unrecognised codes fall to the Else label.
    ''' </summary>
    Public Shared Function GetSellBuyType(ByVal Type As Integer, ByVal Days As Integer) As String
        Select Case CType(Type, SellBuyType)
            Case SellBuyType.All
                Return "«همه»"
            Case SellBuyType.Wariz
                Return "واریزی"
            Case SellBuyType.Naghdi
                Return "نقدی (10 روزه)"
            Case SellBuyType.Mahi
                Return "یک ماهه"
            Case SellBuyType.DoMahi
                Return "دو ماهه"
            Case SellBuyType.SeMahi
                Return "سه ماهه"
            Case SellBuyType.Rozhane
                Return Days & " روزه"
            Case SellBuyType.Tahvili
                Return "تحویلی"
            Case SellBuyType.Orf
                Return "عرف"
            Case Else
                Return "نامشخص"
        End Select
    End Function

    ''' <summary>
    ''' Builds a document line description from a configured template by replacing «...»
    ''' placeholders with values from Row. DescType 1 uses the buy template, 2 the sell template,
    ''' and any other value the third template.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal Row As dsChicken.ChickenRow, ByVal DescType As Integer) As String 'DescType=1 => Buy , DescType=2 => Sell
        Dim Descript As String = ""
        ' The template is normalised by Language.StandardText before the placeholders are
        ' replaced, and once more on the finished text.
        If DescType = 1 Then
            Descript = AppConfig.Chicken.DocDecBuy
        ElseIf DescType = 2 Then
            Descript = AppConfig.Chicken.DocDecSell
        Else
            Descript = AppConfig.Chicken.DocDecHaml
        End If
        Descript = FenletorLib.Language.StandardText(Descript, False, AppConfig.Global.ChangeDigitShapes)
        With Row
            Dim A As dsAccounts.AccListRow
            Dim D As String = ""
            ' The due date defaults to SellPayTime, so the third DescType shares the sell due
            ' date.
            Dim P As New FenletorLib.PersianDate(.SellPayTime)
            If DescType = 1 Then
                P = New FenletorLib.PersianDate(.BuyPayTime)
            ElseIf DescType = 2 Then
                P = New FenletorLib.PersianDate(.SellPayTime)
            End If
            D = P.Value(AppConfig.Company.TarikhShamsi, AppConfig.Global.RevDate, Not AppConfig.Company.TarikhBaGharn, "/")
            ' The order account's title is used for both the short and the full «order»
            ' placeholders.
            A = FindAccListRow(.OrderTotalID, .OrderControlID, .OrderDetailID1, .OrderDetailID2, True, False)
            ' Templates may spell the delimiters as << and >>, and these are converted so that the
            ' placeholders below match.
            Descript = Descript.Replace("<<", "«")
            Descript = Descript.Replace(">>", "»")
            Descript = Descript.Replace("«سفارش»", AccTools.Common.GetShortAccountName(A.Title.Trim))
            Descript = Descript.Replace("«سفارش-»", A.Title.Trim)
            Descript = Descript.Replace("«وزن»", CStr(System.Math.Round(Row.Request, ActualPrecision(Row.Request, AppConfig.Chicken.Decimals))))
            Descript = Descript.Replace("«واحد»", "کیلوگرم")
            ' A NULL Zayeat is written back to Row as zero. This changes the row passed in as well
            ' as the text.
            If Row.IsZayeatNull Then Row.Zayeat = Decimal.Zero

            If Row.Zayeat > Decimal.Zero Then
                Descript = Descript.Replace("«ضايعات»", Row.Zayeat.ToString)
            Else
                Descript = Descript.Replace("«ضايعات»", CStr(Row.Zayeat))
            End If
            ' The average is Request divided by EachBox times Box. For example, 2400 over 10 times
            ' 12 gives 20. When the product is zero, the placeholder becomes blank instead of
            ' raising a division by zero.
            If (CInt(.EachBox) * CInt(.Box)) <> 0 Then
                Descript = Descript.Replace("«ميانگين»", CStr(System.Math.Round(Row.Request / (CInt(.EachBox) * CInt(.Box)), ActualPrecision(Row.Request / (CInt(.EachBox) * CInt(.Box)), AppConfig.Chicken.Decimals))))
            Else
                Descript = Descript.Replace("«ميانگين»", "")
            End If
            Descript = Descript.Replace("«شماره خودرو»", Row.TruckNo.ToString)
            Descript = Descript.Replace("«في خريد»", CStr(System.Math.Round(.BuyPrice, ActualPrecision(.BuyPrice, AppConfig.Chicken.Decimals))))
            Descript = Descript.Replace("«مدت خريد»", GetSellBuyType(.BuyType, .BuyDays))
            Descript = Descript.Replace("«گیرنده»", .Destination.Trim)
            ' The same placeholder is replaced under a second spelling, so templates typed with
            ' either letter variant both match.
            Descript = Descript.Replace("«گيرنده»", .Destination.Trim)
            Descript = Descript.Replace("«في فروش»", CStr(System.Math.Round(.SellPrice, ActualPrecision(.SellPrice, AppConfig.Chicken.Decimals))))
            Descript = Descript.Replace("«مدت فروش»", GetSellBuyType(.SellType, .SellDays))
            Descript = Descript.Replace("«مرغداري»", .Morghdari.Trim)
            Descript = Descript.Replace("«شماره»", .Number.ToString)
            Descript = Descript.Replace("«سررسيد»", D)
            Descript = Descript.Replace("«توضيحات»", .Description)
        End With
        ' The text is cut to 2000 characters before the final normalisation.
        If Descript.Length > 2000 Then Descript = Descript.Substring(0, 2000)
        Return FenletorLib.Language.StandardText(Descript, False, AppConfig.Global.ChangeDigitShapes)
    End Function

    ''' <summary>
    ''' Builds four unsaved document items for one Chicken row: a buy pair (order account debited N,
    ''' seller credited N) and a sell pair (buyer debited M, order account credited M). Debits and
    ''' credits therefore balance at N+M.
    ''' </summary>
    Public Function GenerateArticle(ByVal aRow As dsChicken.ChickenRow) As dsChicken.AccDocItemDataTable
        Dim D As New dsChicken.AccDocItemDataTable
        Dim Item As dsChicken.AccDocItemRow
        With aRow
            ' M is the sale amount and N the purchase amount. For example, Request 1000 at
            ' BuyPrice 50 and SellPrice 55 gives N 50000 and M 55000, each rounded to the
            ' configured precision.
            Dim M As Decimal = .SellPrice * .Request
            Dim N As Decimal = .BuyPrice * .Request

            M = System.Math.Round(M, ActualPrecision(M, AppConfig.Chicken.Decimals))
            N = System.Math.Round(N, ActualPrecision(N, AppConfig.Chicken.Decimals))

            ' The buy description goes on the first two items, and the sell description on the
            ' last two.
            Dim Descript As String = GenerateDocDescription(aRow, 1)
            Item = D.NewAccDocItemRow
            With Item
                .TotalID = aRow.OrderTotalID
                .ControlID = aRow.OrderControlID
                .DetailID1 = aRow.OrderDetailID1
                .DetailID2 = aRow.OrderDetailID2
                .Credit = Decimal.Zero
                ' HeaderID 0 points at the placeholder header until the items are attached to a
                ' real document.
                .Debit = N
                .Description = Descript
                .RelationID = aRow.DocItemRelationID
                .HeaderID = 0
                .ShowOrder = 0
                .UpdateDate = Now
                .Updater = 0
                .RelationTable = Document.RelatedObjectType.Chikcen
                .RelationTableID = aRow.ID
            End With
            D.AddAccDocItemRow(Item)
            Item = D.NewAccDocItemRow
            With Item
                .TotalID = aRow.SellerTotalID
                .ControlID = aRow.SellerControlID
                .DetailID1 = aRow.SellerDetailID1
                .DetailID2 = aRow.SellerDetailID2
                .Credit = N
                .Debit = Decimal.Zero
                .Description = Descript
                .RelationID = aRow.DocItemRelationID
                .HeaderID = 0
                .ShowOrder = 0
                .UpdateDate = Now
                .Updater = 0
                .RelationTable = Document.RelatedObjectType.Chikcen
                .RelationTableID = aRow.ID
            End With
            D.AddAccDocItemRow(Item)
            ' Regenerating with DescType 2 switches to the sell template and the sell due date.
            Descript = GenerateDocDescription(aRow, 2)
            Item = D.NewAccDocItemRow
            With Item
                .TotalID = aRow.BuyerTotalID
                .ControlID = aRow.BuyerControlID
                .DetailID1 = aRow.BuyerDetailID1
                .DetailID2 = aRow.BuyerDetailID2
                .Credit = Decimal.Zero
                .Debit = M
                .Description = Descript
                .RelationID = aRow.DocItemRelationID
                .HeaderID = 0
                .ShowOrder = 0
                .UpdateDate = Now
                .Updater = 0
                .RelationTable = Document.RelatedObjectType.Chikcen
                .RelationTableID = aRow.ID
            End With
            D.AddAccDocItemRow(Item)
            Item = D.NewAccDocItemRow
            With Item
                .TotalID = aRow.OrderTotalID
                .ControlID = aRow.OrderControlID
                .DetailID1 = aRow.OrderDetailID1
                .DetailID2 = aRow.OrderDetailID2
                .Credit = M
                .Debit = Decimal.Zero
                .Description = Descript
                .RelationID = aRow.DocItemRelationID
                .HeaderID = 0
                .ShowOrder = 0
                .UpdateDate = Now
                .Updater = 0
                .RelationTable = Document.RelatedObjectType.Chikcen
                .RelationTableID = aRow.ID
            End With
            D.AddAccDocItemRow(Item)
        End With
        Return D
    End Function

    ''' <summary>
    ''' Guarantees that ds holds the header and item rows with ID 0, which stand for "no document".
    ''' It reuses the caller's command, so it runs on that command's connection and transaction,
    ''' which must be open.
    ''' </summary>
    Public Shared Sub FillZeroIDs(ByVal ds As dsChicken, ByVal cmd As SqlCommand)
        ' A row already present in ds is not reloaded.
        If ds.AccDocHeader.FindByID(0) Is Nothing Then
            cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID=0"
            ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        End If
        If ds.AccDocItem.FindByID(0) Is Nothing Then
            cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID=0"
            ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        End If
        ' If either placeholder is still missing after the loads, AccAddZeroRows is run and both
        ' rows are read back again.
        If (ds.AccDocHeader.FindByID(0) Is Nothing) OrElse (ds.AccDocItem.FindByID(0) Is Nothing) Then
            ' Whatever result the stored procedure returns is loaded into AccDocHeader.
            cmd.CommandText = "AccAddZeroRows"
            cmd.CommandType = CommandType.StoredProcedure
            ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            ' The command type is restored, because the caller keeps using this command for text
            ' queries.
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID=0"
            ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID=0"
            ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        End If
    End Sub

    ''' <summary>
    ''' Reads the truck number and the due date, days and type for one side of a Chicken row.
    ''' IsBuyer selects the sell-side columns; otherwise the buy-side columns are read.
    ''' </summary>
    Public Function GetDateAndNumber(ByVal ID As Long, ByVal IsBuyer As Boolean, ByRef TruckNo As String, _
    ByRef BuySellDate As Date, ByRef BuySellTime As Integer, ByRef BuySellType As Integer) As Boolean
        Dim SqlText As String
        ' Both queries put their columns at the same positions, so one set of ordinals reads
        ' either side.
        If IsBuyer Then
            SqlText = "SELECT ID, TruckNo, SellPayTime, SellDays, SellType FROM Chicken WITH(NOLOCK) WHERE ID=" & ID
        Else
            SqlText = "SELECT ID, TruckNo, BuyPayTime, BuyDays ,BuyType FROM Chicken WITH(NOLOCK) WHERE ID=" & ID
        End If
        Dim cmd As New SqlCommand(SqlText, myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Dim dr As SqlDataReader
        Try
            ' The typed Get calls throw on NULL, so every selected column must hold a value. A
            ' missing row returns False and leaves the outputs unchanged.
            dr = cmd.ExecuteReader(CommandBehavior.SingleResult)
            If dr.Read Then
                TruckNo = dr.GetString(1)
                BuySellDate = dr.GetDateTime(2)
                BuySellTime = dr.GetInt32(3)
                BuySellType = dr.GetInt32(4)
                dr.Close()
                Return True
            Else
                dr.Close()
                Return False
            End If
        Finally
            CloseConn()
        End Try
    End Function


End Class
