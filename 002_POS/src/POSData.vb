Imports System.Data.SqlClient
Imports System.Text
Imports AccWin.AccTools
Imports FenletorLib

''' <summary>
''' Data access for point-of-sale invoices (POSMain with POSDetail and ViwPOSDetail rows), cash
''' movements (POSCash) and the accounting documents (AccDocHeader, AccDocItem) posted from them.
''' Every query and adapter update runs on one connection and, when that connection is already open,
''' inside LockTrans. FillByID can hold a row lock in that transaction, and Save, SaveCash or
''' DocSave later commits it. The CreateArticle overloads build balanced document items in the
''' dataset and then hand them to DocSave.
''' </summary>
Public Class POSData
    Implements IDisposable

    ''' <summary>
    ''' Transaction that commands and adapters enlist in. It is either supplied by the caller or
    ''' begun here by FillByID, Save, SaveCash or DocSave when it is Nothing. It is set back to
    ''' Nothing whenever this instance disposes it, so a later save begins a fresh one.
    ''' </summary>
    Private LockTrans As SqlTransaction
    ''' <summary>
    ''' Connection for every command and adapter in this class. It is created here by the
    ''' parameterless constructor, or supplied with the transaction by the second constructor.
    ''' </summary>
    Private myConnection As SqlConnection
    ''' <summary>
    ''' Isolation level used by Save and SaveCash when they begin their own transaction. FillByID
    ''' and DocSave pass ReadCommitted directly, so all four use the same level.
    ''' </summary>
    Private Const MyIsolation As IsolationLevel = IsolationLevel.ReadCommitted
    ''' <summary>
    ''' True only when the parameterless constructor made the connection. Only then does this class
    ''' commit, dispose and clear the transaction, dispose the connection, and clear dataset tables
    ''' in FillByID. A borrowed transaction is left for its owner to commit.
    ''' </summary>
    Private TransIsMyOwn As Boolean
    ''' <summary>
    ''' Set by each OpenConn call and read by the next CloseConn. True means the connection was
    ''' already open before the query, so CloseConn must leave it open for whoever opened it.
    ''' </summary>
    Private ConnIsOpen As Boolean

    ''' <summary>
    ''' Typed adapters for the three POS tables. Before each Update, their Connection and
    ''' Transaction are pointed at myConnection and LockTrans so writes join the current
    ''' transaction.
    ''' </summary>
    Private daPOSMain As New dsPOSTableAdapters.POSMainTableAdapter
    Private daPOSDetail As New dsPOSTableAdapters.POSDetailTableAdapter
    Private daPOSCash As New dsPOSTableAdapters.POSCashTableAdapter

#Region "IDisposable Support"
    Protected disposed As Boolean = False
    ''' <summary>
    ''' Standard dispose pattern. Clear rolls back any uncommitted transaction this instance owns
    ''' before the owned connection is disposed. A borrowed connection is not disposed here. The
    ''' disposed flag makes a second Dispose call do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposed Then
            If disposing Then
                ' free managed resources when explicitly called
                Me.Clear()
                ' A connection passed into the second constructor belongs to the caller, so it is
                ' only disposed when this instance created it.
                If TransIsMyOwn Then
                    Me.myConnection.Dispose()
                End If
            End If
        End If
        Me.disposed = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' do not change this code.
        Dispose(True)
        ' Tells the runtime that no finalizer work is left for this object once it has been
        ' disposed explicitly.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Drops any work still pending in an owned transaction and closes the owned connection. A
    ''' borrowed transaction and connection are never touched.
    ''' </summary>
    Public Sub Clear()
        If TransIsMyOwn Then
            ' After Commit or Rollback, a SqlTransaction's Connection becomes Nothing, so this
            ' test skips transactions that have already finished and rolls back only a live one. A
            ' rollback on a FillByID lock therefore releases the row for other sessions.
            If Not Me.LockTrans Is Nothing AndAlso Not Me.LockTrans.Connection Is Nothing Then
                Me.LockTrans.Rollback()
                Me.LockTrans.Dispose()
                Me.LockTrans = Nothing
            End If
            If Me.myConnection.State = ConnectionState.Open Then Me.myConnection.Close()
        End If
    End Sub

    Public Sub New()
        ' The connection is created closed, with no transaction. The first locking or saving call
        ' opens it and begins LockTrans.
        myConnection = PublicValues.GetConnection(240)
        Me.TransIsMyOwn = True
    End Sub
    ''' <summary>
    ''' Joins an existing unit of work. Every command here enlists in Trans while Conn is open.
    ''' Commit and disposal are left to the caller, because TransIsMyOwn is False.
    ''' </summary>
    Public Sub New(ByVal Trans As SqlTransaction, ByVal Conn As SqlConnection)
        LockTrans = Trans
        myConnection = Conn
        Me.TransIsMyOwn = False
    End Sub

    ''' <summary>
    ''' Replacing the connection does not touch LockTrans or TransIsMyOwn. A transaction begun on
    ''' the old connection cannot be used with the new one.
    ''' </summary>
    Public Property Connection() As SqlClient.SqlConnection
        Get
            Return myConnection
        End Get
        Set(ByVal Value As SqlClient.SqlConnection)
            myConnection = Value
        End Set
    End Property

#Region "Select"


    ''' <summary>
    ''' Returns True only when the connection was already open. Callers attach LockTrans only in
    ''' that case, because a transaction belongs to an open connection, and one this call has just
    ''' opened carries none. For example, after FillByID with Lock has begun LockTrans, every later
    ''' query returns True here and reads inside the lock transaction.
    ''' </summary>
    Private Function OpenConn() As Boolean
        Dim Res As Boolean

        If myConnection.State = ConnectionState.Open Then
            ConnIsOpen = True
            Res = True
        Else
            ConnIsOpen = False
            myConnection.Open()
            Res = False
        End If

        Return Res
    End Function

    ''' <summary>
    ''' Closes the connection only when the most recent OpenConn opened it, so a connection holding
    ''' LockTrans stays open after each query.
    ''' </summary>
    Private Sub CloseConn()
        If ConnIsOpen Then Exit Sub
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Counts POSDetail rows and sums their Request column in one query, returning the count and
    ''' passing the sum back through SumValues. WhereStr is appended verbatim after WHERE, so it
    ''' must be valid SQL over POSDetail columns. An empty or blank string counts every row.
    ''' </summary>
    Public Function GetCount(ByRef SumValues As Decimal, Optional ByVal WhereStr As String = Nothing) As Integer
        ' Count(*) is never NULL, but Sum is NULL when no row matches, which is why the sum is
        ' tested separately below. CAST to DECIMAL with no precision gives SQL Server's
        ' decimal(18,0), so the returned sum has no fractional digits.
        Dim cmd As New SqlCommand("SELECT Count(*) as Total, CAST(Sum(Request) as DECIMAL) as SumValues FROM POSDetail WITH(NOLOCK)", Me.Connection)
        Dim rs As SqlDataReader
        ' The command timeout is set to the connection's open timeout rather than to the command
        ' default. The same pattern is used by most commands in this class.
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Not WhereStr Is Nothing AndAlso WhereStr.Trim.Length > 0 Then
            cmd.CommandText &= " Where " & WhereStr
        End If

        If Me.OpenConn Then cmd.Transaction = LockTrans

        rs = Nothing
        Try
            ' An aggregate query yields exactly one row, so SingleRow lets the provider stop after
            ' it.
            rs = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If rs.Read() Then
                ' A filter that matches nothing still returns one row, with Count 0 and Sum NULL,
                ' so this sets SumValues to 0 and returns 0.
                If rs.IsDBNull(1) Then SumValues = 0 Else SumValues = rs.GetDecimal(1)
                If rs.IsDBNull(0) Then Return 0
                Return rs.GetInt32(0)
            Else
                SumValues = 0
                Return 0
            End If
        Finally
            ' The reader is closed before CloseConn, because a connection left open for LockTrans
            ' cannot run the next command while a reader is still open on it.
            If Not rs Is Nothing Then rs.Close()
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Same as GetCount but over POSMain and returning only the row count. An empty WhereStr counts
    ''' every invoice.
    ''' </summary>
    Public Function GetCountMain(Optional ByVal WhereStr As String = Nothing) As Integer
        Dim cmd As New SqlCommand("SELECT Count(*) as Total FROM POSMain WITH(NOLOCK)", Me.Connection)
        Dim rs As SqlDataReader
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Not WhereStr Is Nothing AndAlso WhereStr.Trim.Length > 0 Then
            cmd.CommandText &= " Where " & WhereStr
        End If

        If Me.OpenConn Then cmd.Transaction = LockTrans

        rs = Nothing
        Try
            rs = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If rs.Read() Then
                If rs.IsDBNull(0) Then Return 0
                Return rs.GetInt32(0)
            Else
                Return 0
            End If
        Finally
            If Not rs Is Nothing Then rs.Close()
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Convenience overload that counts all detail rows and discards the sum.
    ''' </summary>
    Public Function GetCount() As Integer
        Dim V As Decimal
        Return Me.GetCount(V)
    End Function
    ''' <summary>
    ''' Formats the day as yyyy/MM/dd with the invariant culture and has SQL Server parse it with
    ''' style 111, which is that same layout. This makes the filter independent of client and server
    ''' language settings. The time of day is dropped, so the comparison is against midnight of that
    ''' day.
    ''' </summary>
    Public Function GetCount(ByRef SumValues As Decimal, ByVal TheDate As Date) As Integer
        Return Me.GetCount(SumValues, "[Date]= Convert(datetime,'" & TheDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function

    ''' <summary>
    ''' Like the dated overload but with &lt;=, so every detail row up to midnight of TheDate is
    ''' counted and summed.
    ''' </summary>
    Public Function GetCountUpto(ByRef SumValues As Decimal, ByVal TheDate As Date) As Integer
        Return Me.GetCount(SumValues, "[Date]<= Convert(datetime,'" & TheDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function

    ''' <summary>
    ''' Loads one invoice, its detail rows and its view rows into ds without clearing ds first.
    ''' OverwriteChanges replaces rows already present with the same key and discards their pending
    ''' edits.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Int64, ByVal ds As dsPOS)
        Dim cmd As New SqlCommand("", Me.Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = Me.LockTrans

        Try
            cmd.CommandText = "SELECT * FROM POSMain WITH(NOLOCK) WHERE ID=" & ID
            ds.POSMain.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            cmd.CommandText = "SELECT * FROM POSDetail WITH(NOLOCK) WHERE MainID=" & ID
            ds.POSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            cmd.CommandText = "SELECT * FROM ViwPOSDetail WITH(NOLOCK) WHERE MainID=" & ID
            ds.ViwPOSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            Me.CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Writes pending POSMain changes in ds to the database. Those changes join LockTrans only when
    ''' the connection was already open; otherwise the adapter opens its own connection for the
    ''' update.
    ''' </summary>
    Public Sub UpdateMain(ByVal ds As dsPOS)
        If Me.OpenConn Then Me.daPOSMain.Transaction = Me.LockTrans
        Me.daPOSMain.Connection = Me.myConnection

        Try
            Me.daPOSMain.Update(ds.POSMain)
        Finally
            ' The adapter is handed to SharedData.SetConnection whether or not the update
            ' succeeded.
            SharedData.SetConnection(Me.daPOSMain.Adapter)
            Me.CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the earliest POSMain Date, restricted by Filter when one is given. Filter must not
    ''' be Nothing, because Trim is called on it. When no row matches, Now is returned, so an empty
    ''' result cannot be told apart from a row dated the current moment.
    ''' </summary>
    Public Function GetFirstDate(Optional ByVal Filter As String = "") As Date
        Dim comm As New SqlClient.SqlCommand("SELECT Top 1 [Date] FROM POSMain WITH(NOLOCK) ORDER BY [Date] ASC", Me.Connection)

        If Filter.Trim.Length > 0 Then comm.CommandText = "SELECT Top 1 [Date] FROM POSMain WITH(NOLOCK) WHERE " & Filter & " ORDER BY [Date] ASC"

        If Me.OpenConn Then comm.Transaction = Me.LockTrans

        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return Now
            Return CType(val, Date)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the smallest ID among rows with Status 0, or 0 when there are none.
    ''' </summary>
    Public Function GetFirstID() As Int64
        Dim comm As New SqlClient.SqlCommand("SELECT Top 1 [ID] FROM POSMain WITH(NOLOCK) WHERE Status=0 ORDER BY ID ASC", Me.Connection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout

        If Me.OpenConn Then comm.Transaction = Me.LockTrans

        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return 0
            Return CType(val, Int64)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the latest POSMain Date, or Now when the table is empty, as GetFirstDate does.
    ''' </summary>
    Public Function GetLastDate() As Date
        Dim comm As New SqlClient.SqlCommand("SELECT Top 1 [Date] FROM POSMain WITH(NOLOCK) ORDER BY [Date] DESC", Me.Connection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout

        If Me.OpenConn Then comm.Transaction = Me.LockTrans

        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return Now
            Return CType(val, Date)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest Number among Status 0 invoices whose three cash IDs are either all NULL
    ''' or all zero or below. The result is a String; "0" is returned when no row matches. Callers
    ''' that write GetLastNumber + 1 rely on implicit numeric conversion, so "57" + 1 gives 58.
    ''' </summary>
    Public Function GetLastNumber() As String
        Dim comm As New SqlClient.SqlCommand("SELECT Top 1 Number FROM POSMain WITH(NOLOCK) WHERE ((CashIDPay is null and CashIDPos is null and CashIDCredit is null) or (CashIDPay <= 0 and CashIDPos <= 0 and CashIDCredit <= 0)) and Status=0 ORDER BY Number DESC", Me.Connection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout

        If Me.OpenConn Then comm.Transaction = Me.LockTrans

        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return 0
            Return CType(val, String)

        Finally
            Me.CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Returns the Date of the POSDetail row with the highest ID, or Now when the table is empty.
    ''' </summary>
    Public Function GetLastRecDate() As Date
        Dim comm As New SqlClient.SqlCommand("SELECT Top 1 [Date] FROM POSDetail WITH(NOLOCK) ORDER BY ID DESC", Me.Connection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout

        If Me.OpenConn Then comm.Transaction = Me.LockTrans

        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return Now
            Return CType(val, Date)

        Finally
            Me.CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Returns the Number of the POSDetail row with the highest ID as a String, or "0" when the
    ''' table is empty.
    ''' </summary>
    Public Function GetLastRecNumber() As String
        Dim comm As New SqlClient.SqlCommand("SELECT Top 1 Number FROM POSDetail WITH(NOLOCK) ORDER BY ID DESC", Me.Connection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout

        If Me.OpenConn Then comm.Transaction = Me.LockTrans
        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return 0
            Return CType(val, String)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Finds an invoice ID by Number among rows whose cash IDs are all NULL or all zero or below,
    ''' with no Status condition. It returns -1 when none exists. Save treats any result above 0 as
    ''' a number already taken.
    ''' </summary>
    Public Function GetIDByNumber(ByVal Number As Int32) As Int64
        Dim comm As New SqlClient.SqlCommand("SELECT ID FROM POSMain WITH(NOLOCK) WHERE ((CashIDPay is null and CashIDPos is null and CashIDCredit is null) or (CashIDPay <= 0 and CashIDPos <= 0 and CashIDCredit <= 0)) and Number=" & Number, Me.myConnection)
        If Me.OpenConn Then comm.Transaction = Me.LockTrans
        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return -1
            Return CType(val, Int64)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the Number of the invoice with the given ID, or -1 when that ID does not exist.
    ''' </summary>
    Public Function GetNumberByID(ByVal ID As Int64) As Int32
        Dim comm As New SqlClient.SqlCommand("SELECT Number FROM POSMain WITH(NOLOCK) WHERE ID=" & ID, Me.myConnection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout
        If Me.OpenConn Then comm.Transaction = Me.LockTrans
        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return -1
            Return CType(val, Int32)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the MainID that owns a detail row, or -1 when the detail ID does not exist.
    ''' </summary>
    Public Function GetIDByDetailID(ByVal DetailID As Int64) As Int64
        Dim comm As New SqlClient.SqlCommand("SELECT MainID FROM POSDetail WITH(NOLOCK) WHERE ID=" & DetailID, Me.myConnection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout
        If Me.OpenConn Then comm.Transaction = Me.LockTrans
        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return -1
            Return CType(val, Int64)

        Finally
            Me.CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Returns MAX of the named column over POSMain, or 0 for an empty table. Filed is spliced into
    ''' the SQL as a column name.
    ''' </summary>
    Private Function GetMax(ByVal Filed As String) As Int32
        Dim comm As New SqlClient.SqlCommand("SELECT Max(" & Filed & ") FROM POSMain WITH(NOLOCK)", Me.Connection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout

        If Me.OpenConn Then comm.Transaction = Me.LockTrans

        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return 0
            Return CType(val, Int32)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Navigates backward: returns the ID of the Status 0 invoice with no cash IDs whose Number is
    ''' the nearest below the given one. For example, with Numbers 10, 12 and 15, passing 12 returns
    ''' the ID of 10, and passing 10 returns -1.
    ''' </summary>
    Public Function GetPrevNumberID(ByVal Number As Int32) As Int64
        Dim comm As New SqlClient.SqlCommand("SELECT ID FROM POSMain WITH(NOLOCK) WHERE ((CashIDPay is null and CashIDPos is null and CashIDCredit is null) or (CashIDPay <= 0 and CashIDPos <= 0 and CashIDCredit <= 0)) and Status=0 AND Number <" & Number & " ORDER BY Number DESC", Me.Connection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout
        If Me.OpenConn Then comm.Transaction = Me.LockTrans

        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return -1
            Return CType(val, Int64)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Forward counterpart of GetPrevNumberID. With Numbers 10, 12 and 15, passing 12 returns the
    ''' ID of 15, and passing 15 returns -1.
    ''' </summary>
    Public Function GetNextNumberID(ByVal Number As Int32) As Int64
        Dim comm As New SqlClient.SqlCommand("SELECT ID FROM POSMain WITH(NOLOCK) WHERE ((CashIDPay is null and CashIDPos is null and CashIDCredit is null) or (CashIDPay <= 0 and CashIDPos <= 0 and CashIDCredit <= 0)) and Status=0 AND Number >" & Number & " ORDER BY Number ASC", Me.Connection)
        If Me.OpenConn Then comm.Transaction = Me.LockTrans
        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return -1
            Return CType(val, Int64)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Detects a row that another transaction holds locked. Table is spliced into the SQL and
    ''' defaults to POSMain. The result is False both for an unlocked row and for an ID that does
    ''' not exist.
    ''' </summary>
    Public Function IsLocked(ByVal ID As Int64, Optional ByVal Table As String = "POSMain") As Boolean
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        Dim val As Object

        If Me.OpenConn Then cmd.Transaction = LockTrans
        Try
            ' READPAST skips rows locked by other transactions. If the row exists but is missing
            ' from this read, someone else holds it.
            cmd.CommandText = "SELECT ID FROM " & Table & " WITH(READPAST) WHERE ID=" & ID
            val = cmd.ExecuteScalar

            If val Is Nothing OrElse val Is DBNull.Value Then
                ' The NOLOCK re-read ignores locks, so a row found here but not by READPAST is
                ' locked. For example, invoice 7 held by FillByID in another session is missed by
                ' READPAST and found here, giving True. Locks held by this instance's own
                ' LockTrans do not hide the row when the command is enlisted in it.
                cmd.CommandText = "SELECT ID FROM " & Table & " WITH(NOLOCK) WHERE ID=" & ID
                val = cmd.ExecuteScalar
                If Not val Is Nothing AndAlso Not val Is DBNull.Value Then Return True
            End If

            Return False
        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the POSMain row that the given user updated most recently. It is loaded into a fresh
    ''' standalone table, so it is not part of any caller's dataset. Nothing is returned when the
    ''' user has no rows.
    ''' </summary>
    Public Function GetLastPOS(ByVal UserID As Int64) As dsPOS.POSMainRow
        Dim cmd As New SqlCommand("SELECT TOP 1 * FROM POSMain WITH(NOLOCK) WHERE Updater=" & UserID & " ORDER BY UpdateDate DESC", Me.Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        Dim DT As New dsPOS.POSMainDataTable

        If Me.OpenConn Then cmd.Transaction = LockTrans
        Try
            DT.Load(cmd.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)
            If DT.Count > 0 Then Return DT(0) Else Return Nothing
        Finally
            Me.CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Loads the matching invoices into a new dsPOS and returns them as a typed row array.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As dsPOS.POSMainRow()
        Dim ds As New dsPOS
        Me.Select(WhereStr, ds)
        Return CType(ds.POSMain.Select(), dsPOS.POSMainRow())
    End Function
    ''' <summary>
    ''' WhereStr is required and is appended verbatim after WHERE, so an empty string produces
    ''' invalid SQL. Rows are merged into ds, overwriting rows that share a key.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As dsPOS)
        Dim cmd As New SqlCommand("SELECT * FROM POSMain WITH(NOLOCK) WHERE " & WhereStr, Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = LockTrans
        Try
            ds.POSMain.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            Me.CloseConn()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Fills ds in stages. First the POSMain rows matching Filter, then their details, narrowed by
    ''' FilterDetail. When FilterDetail is given, POSMain is reloaded with only the invoices that
    ''' still have details. Then the view rows for the loaded details and all POSCash rows. Each
    ''' later query reuses the text of an earlier one as a subquery.
    ''' </summary>
    Public Sub Fill(ByVal ds As dsPOS, Optional ByVal Filter As String = "", Optional ByVal FilterDetail As String = "")
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = LockTrans

        Try
            Me.ClearErrorData(Me.Connection)

            ' All tables in ds are emptied first, so nothing from a previous fill survives.
            ds.Clear()
            ' Constraints are turned off because POSMain may be cleared and reloaded while
            ' POSDetail already holds rows, and view rows may lack matching parents. With
            ' constraints on, those loads would fail.
            ds.EnforceConstraints = False
            cmd.CommandText = "SELECT * FROM POSMain WITH(NOLOCK) "
            If Filter.Trim.Length > 0 Then cmd.CommandText &= " where " & Filter

            ds.POSMain.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

            'load data
            cmd.CommandText = "SELECT * FROM POSDetail WITH(NOLOCK) where MainID in (" & cmd.CommandText.Replace("* FROM", "ID FROM") & ")"
            If FilterDetail.Trim.Length > 0 Then cmd.CommandText &= " AND " & FilterDetail
            ds.POSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            ' Saved before CommandText is overwritten by the POSMain reload, because the view
            ' query below needs the detail query.
            Dim DetailQuery As String = cmd.CommandText
            If FilterDetail.Trim.Length > 0 Then
                ds.POSMain.Clear()
                cmd.CommandText = "SELECT * FROM POSMain WITH(NOLOCK) "
                If Filter.Trim.Length > 0 Then cmd.CommandText &= " where " & Filter
                ' Common.GetIDList builds the IN list from the MainID values of the loaded
                ' details, so only invoices with at least one detail matching FilterDetail remain.
                cmd.CommandText &= " AND ID in " & Common.GetIDList(ds.POSDetail, "MainID", False)
                ds.POSMain.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            End If

            ' Uses the detail query as an ID subquery, so view rows are selected by detail ID
            ' rather than by MainID. They therefore follow FilterDetail exactly.
            cmd.CommandText = "SELECT * FROM ViwPOSDetail WITH(NOLOCK) where ID in (" & DetailQuery.Replace("SELECT * FROM", "SELECT ID FROM") & ")"
            ds.ViwPOSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

            ' Cash rows are loaded without any filter.
            cmd.CommandText = "SELECT * FROM POSCash WITH(NOLOCK) "
            ds.POSCash.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            Me.CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Clears ds and loads POSMain alone. A positive Top limits the row count, but there is no
    ''' ORDER BY, so the server chooses which rows come back.
    ''' </summary>
    Public Sub FillMain(ByVal ds As dsPOS, Optional ByVal Top As Int32 = 0)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = LockTrans

        Try
            Me.ClearErrorData(Me.Connection)

            ds.Clear()
            ds.EnforceConstraints = False
            cmd.CommandText = "SELECT * FROM POSMain WITH(NOLOCK) "
            If Top > 0 Then cmd.CommandText = "SELECT top " & Top & " * FROM POSMain WITH(NOLOCK) "

            ds.POSMain.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            Me.CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Clears ds and loads POSCash alone, with the same Top behaviour as FillMain.
    ''' </summary>
    Public Sub FillCash(ByVal ds As dsPOS, Optional ByVal Top As Int32 = 0)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = LockTrans

        Try
            Me.ClearErrorData(Me.Connection)

            ds.Clear()
            ds.EnforceConstraints = False
            cmd.CommandText = "SELECT * FROM POSCash WITH(NOLOCK) "
            If Top > 0 Then cmd.CommandText = "SELECT top " & Top & " * FROM POSCash WITH(NOLOCK) "

            ds.POSCash.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            Me.CloseConn()
        End Try
    End Sub

    Private Sub ClearErrorData(ByVal Connection As SqlConnection)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Loads invoices whose three cash IDs are all NULL or all zero or below, with their details,
    ''' view rows, the POSCash rows of the configured cash name, and the accounting documents those
    ''' rows point to. Filter is appended after AND, wrapped in parentheses.
    ''' </summary>
    Public Sub FillForCash(ByVal ds As dsPOS, Optional ByVal Filter As String = "")
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = LockTrans

        Try
            Me.ClearErrorData(Me.Connection)
            ds.Clear()
            ds.EnforceConstraints = False
            cmd.CommandText = "SELECT * FROM POSMain WITH(NOLOCK) where (CashIDPay is null and CashIDPos is null and CashIDCredit is null) or (CashIDPay <= 0 and CashIDPos <= 0 and CashIDCredit <= 0)"
            If Filter.Trim.Length > 0 Then
                cmd.CommandText &= " AND (" & Filter & ")"
            End If

            ds.POSMain.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

            'load data
            Dim MainIDQuery As String
            ' The main query, with its filter, becomes an ID subquery shared by the detail and
            ' view loads, so both follow the same invoice set.
            MainIDQuery = cmd.CommandText.Replace("* FROM", "ID FROM")
            cmd.CommandText = "SELECT * FROM POSDetail WITH(NOLOCK) where MainID in (" & MainIDQuery & ")"
            ds.POSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            cmd.CommandText = "SELECT * FROM ViwPOSDetail WITH(NOLOCK) where MainID in (" & MainIDQuery & ")"
            ds.ViwPOSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            ' The cash name is passed as a parameter. RTRIM removes trailing spaces stored in the
            ' column before the comparison.
            cmd.CommandText = "SELECT * FROM POSCash WITH(NOLOCK) where RTRIM(CashName) = @CashName"
            cmd.Parameters.AddWithValue("@CashName", My.MySettings.Default.CashName)
            ds.POSCash.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            ' Loads document items referenced by either the cash rows or the invoices, so the next
            ' query can also reach their headers.
            cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) where ID in " & Common.GetIDList(ds.POSCash, "DocItemID", False) & " OR id in " & Common.GetIDList(ds.POSMain, "DocItemID", False)
            ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            ' Loads headers referenced directly by cash rows or invoices, or indirectly through
            ' the items just loaded. This query must therefore run after the AccDocItem load.
            cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) where ID in " & Common.GetIDList(ds.POSCash, "DocHeaderID", False) & " OR id in " & Common.GetIDList(ds.POSMain, "DocHeaderID", False) & " OR id in " & Common.GetIDList(ds.AccDocItem, "HeaderID", False)
            ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            Me.CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Clears ds and loads POSCash with an optional WHERE filter. A blank Filter loads every cash
    ''' row.
    ''' </summary>
    Public Sub FillCash(ByVal ds As dsPOS, ByVal Filter As String)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = LockTrans
        Try
            Me.ClearErrorData(Me.Connection)
            ds.Clear()
            ds.EnforceConstraints = False
            cmd.CommandText = "SELECT * FROM POSCash WITH(NOLOCK) "
            If Filter.Trim.Length > 0 Then cmd.CommandText &= " WHERE " & Filter
            ds.POSCash.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            Me.CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Loads one cash row, the invoices whose CashID points to it, and their details. ViwPOSDetail
    ''' is not loaded here.
    ''' </summary>
    Public Sub FillCash(ByVal ds As dsPOS, ByVal CashID As Int64)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = LockTrans
        Try
            Me.ClearErrorData(Me.Connection)

            ds.Clear()
            ds.EnforceConstraints = False
            cmd.CommandText = "SELECT * FROM POSCash WITH(NOLOCK) where ID =" & CashID
            ds.POSCash.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

            cmd.CommandText = "SELECT * FROM POSMain WITH(NOLOCK) where CashID =" & CashID
            ds.POSMain.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            cmd.CommandText = "SELECT * FROM POSDetail WITH(NOLOCK) where MainID in " & Common.GetIDList(ds.POSMain, "ID", False)
            ds.POSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            Me.CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads POSMain and POSDetail for a date window while leaving ds's other tables intact.
    ''' DateFrom is exclusive and DateTo inclusive, both compared at midnight. For rows stamped at
    ''' midnight, DateFrom day 1 and DateTo day 3 return days 2 and 3. POSNumbers is a
    ''' comma-separated list inserted into IN verbatim.
    ''' </summary>
    Public Sub FillByDate(ByVal ds As dsPOS, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal POSNumbers As String, ByVal Type As Int32)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = LockTrans

        Try
            Me.ClearErrorData(Me.Connection)
            ds.EnforceConstraints = False
            ds.POSDetail.Clear()
            ds.POSMain.Clear()
            cmd.CommandText = "SELECT * FROM POSMain WITH(NOLOCK) where [Date] >  Convert(datetime,'" & DateFrom.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND [Date] <=  Convert(datetime,'" & DateTo.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) "
            If POSNumbers.Trim.Length > 0 Then cmd.CommandText &= " AND POSNo in (" & POSNumbers & ")"
            ' Type 1 or 2 selects stored Type 0 or 1 respectively; for example, Type=2 appends
            ' "AND Type =1". Any other value, such as 0, applies no type filter.
            If Type = 1 Or Type = 2 Then
                cmd.CommandText &= " AND Type =" & Type - 1
            End If

            ds.POSMain.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            Dim MainIDs As String
            ' Details are selected from the IDs of the invoices actually loaded, not from a
            ' subquery.
            MainIDs = Common.GetIDList(ds.POSMain, "ID", False)
            cmd.CommandText = "SELECT * FROM POSDetail WITH(NOLOCK) where MainID in " & MainIDs
            ds.POSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            Me.CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Loads one invoice. With Lock on an owned instance, it also writes to the invoice inside a
    ''' new transaction so the row stays exclusively locked until Save, DocSave, SaveCash or Clear
    ''' ends that transaction. Other sessions then see it through IsLocked. ID 0 or below loads
    ''' nothing.
    ''' </summary>
    Public Function FillByID(ByVal ID As Int64, ByVal ds As dsPOS, ByVal Lock As Boolean, Optional ByVal CloseConnection As Boolean = False) As Boolean
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        ' Any earlier transaction is rolled back and the connection is reopened, so each lock
        ' starts from a clean transaction. Locking a new invoice therefore releases the previous
        ' one, along with any unsaved database work.
        If Me.TransIsMyOwn AndAlso Lock <> False Then
            If Not Me.LockTrans Is Nothing Then
                Me.LockTrans.Rollback()
                Me.LockTrans.Dispose()
                Me.LockTrans = Nothing
            End If
            If Me.myConnection.State = ConnectionState.Open Then Me.myConnection.Close()

            Me.myConnection.Open()
            Me.LockTrans = Me.myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            cmd.Transaction = Me.LockTrans
        Else
            ' Without a lock, or with a borrowed transaction, this behaves like the other queries
            ' and enlists only if the connection was already open.
            If Me.OpenConn Then cmd.Transaction = Me.LockTrans
        End If

        Try

            ds.EnforceConstraints = False
            ' An owned instance replaces the four tables. A borrowed instance merges into the
            ' caller's dataset instead.
            If Me.TransIsMyOwn Then
                ds.POSMain.Clear()
                ds.POSDetail.Clear()
                ds.ViwPOSDetail.Clear()
                ds.POSCash.Clear()
            End If
            If ID > 0 Then
                ' Each query also brings back rows whose ID is 0, besides the requested invoice
                ' and its rows.
                cmd.CommandText = "SELECT * FROM POSMain WITH(NOLOCK) WHERE ID=0 or ID=" & ID
                ds.POSMain.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM POSDetail WITH(NOLOCK) WHERE ID=0 OR MainID = " & ID
                ds.POSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM ViwPOSDetail WITH(NOLOCK) WHERE ID=0 OR MainID = " & ID
                ds.ViwPOSDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)


                Me.daPOSMain.Transaction = LockTrans
                Me.daPOSMain.Connection = Me.myConnection

                ' The lock is taken by toggling a trailing space on the first loaded POSMain row's
                ' Description and saving it. For example, "abc" becomes "abc " and "abc " becomes
                ' "abc". The value therefore always differs, the row is marked Modified, and
                ' Update sends an UPDATE that holds an exclusive lock inside LockTrans. Trim
                ' removes every surrounding space, not just one.
                If Lock AndAlso Me.TransIsMyOwn AndAlso ds.POSMain.DefaultView.Count > 0 Then
                    Try
                        If ds.POSMain.Item(0).Description.EndsWith(" ") Then
                            ds.POSMain.Item(0).Description = ds.POSMain.Item(0).Description.Trim()
                        Else
                            ds.POSMain.Item(0).Description &= " "
                        End If
                        Me.daPOSMain.Update(ds.POSMain)
                    Finally
                        ' Whether or not the update succeeded, the adapter is pointed back at
                        ' SharedData.MainConnection.
                        Me.daPOSMain.Connection = SharedData.MainConnection
                    End Try
                End If
            End If

            ds.EnforceConstraints = False
        Finally
            ' Closing the connection ends any open LockTrans on it, which releases the lock. Pass
            ' CloseConnection only when no lock needs to be kept.
            If CloseConnection Then Me.Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reports whether any invoice references one of the given document item IDs. DocItemIDs
    ''' follows IN directly, so it must be a parenthesized list such as "(5,9)".
    ''' </summary>
    Public Function IsDocItemForAccPOS(ByVal DocItemIDs As String) As Boolean
        Dim cmd As New SqlCommand("", Me.Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

        If Me.OpenConn Then cmd.Transaction = LockTrans
        Dim val As Object
        Try
            cmd.CommandText = "SELECT Count(*) FROM POSMain WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs
            val = cmd.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return False
            Return CType(val, Int32) > 0

        Finally
            Me.CloseConn()
        End Try
    End Function

#Region "Save"
    ''' <summary>
    ''' Saves invoice changes, together with any accounting rows in ds, in one transaction. Returns
    ''' False without saving when ds has no POSMain row. With no transaction yet, it opens the
    ''' connection and begins one, so the connection must be closed on entry. A transaction whose
    ''' connection has since closed produces a message and False.
    ''' </summary>
    Public Function Save(ByVal ds As dsPOS, ByVal Deleted As Boolean, Optional ByVal CloseTrans As Boolean = False) As Boolean
        If ds.POSMain.Count <= 0 Then Return False

        If Me.LockTrans Is Nothing Then
            Me.myConnection.Open()
            LockTrans = myConnection.BeginTransaction(MyIsolation)
        ElseIf Me.myConnection.State <> ConnectionState.Open Then
            AzMsgBox.Show("ارتباط با بانك اطلاعاتي وجود ندارد", "خطاي داخلي")
            Return False
        End If

        ' The two POS adapters and the two shared document adapters are all given the same
        ' transaction and connection, so every update below commits or rolls back together.
        Me.daPOSMain.Transaction = Me.LockTrans
        Me.daPOSDetail.Transaction = Me.LockTrans
        Common.SetDataAdapterTransaction(SharedData.daDocHeader, LockTrans)
        Common.SetDataAdapterTransaction(SharedData.daDocItem, LockTrans)

        Me.daPOSMain.Connection = myConnection
        Me.daPOSDetail.Connection = myConnection
        SharedData.SetConnection(SharedData.daDocHeader, myConnection)
        SharedData.SetConnection(SharedData.daDocItem, myConnection)


        Dim LastNumber As Integer = -1
        Dim OldNumber As Int32
        ' For a save that is not a delete, the number typed on the first invoice row is remembered
        ' so a collision can be detected and reported.
        If Not Deleted Then OldNumber = ds.POSMain.Item(0).Number

        Try
            ' Details are written before their invoice, so deleted detail rows leave the database
            ' before their parent. The second detail pass writes any detail changes still pending
            ' after the invoice update. Rows already written by the first pass are no longer
            ' pending.
            If Deleted Then
                Me.daPOSDetail.Update(ds.POSDetail)
                Me.daPOSMain.Update(ds.POSMain)
                Me.daPOSDetail.Update(ds.POSDetail)

                SharedData.daDocHeader.Update(ds.AccDocHeader)
                SharedData.daDocItem.Update(ds.AccDocItem)
            Else
                ' A new invoice whose number is already used by an invoice with no cash IDs is
                ' renumbered to GetLastNumber + 1. For example, if 41 is taken and the highest
                ' such Status 0 number is 57, the invoice is saved as 58. Both lookups run inside
                ' LockTrans because the connection is open.
                If ds.POSMain.Item(0).RowState = DataRowState.Added Then
                    If Me.GetIDByNumber(OldNumber) > 0 Then
                        LastNumber = Me.GetLastNumber + 1
                        ds.POSMain.Item(0).Number = LastNumber
                    Else
                        LastNumber = OldNumber
                    End If
                End If


                ' Accounting headers and items are written before POSMain and POSDetail, whose
                ' rows carry DocHeaderID and DocItemID values pointing at them.
                SharedData.daDocHeader.Update(ds.AccDocHeader)
                SharedData.daDocItem.Update(ds.AccDocItem)
                Me.daPOSMain.Update(ds.POSMain)
                Me.daPOSDetail.Update(ds.POSDetail)
            End If

            ' ViwPOSDetail has no adapter, so its pending changes are accepted locally and no
            ' longer show as changes in ds.
            ds.ViwPOSDetail.AcceptChanges()
            ' Only an owned transaction is committed. A borrowed one is committed by its owner.
            If Me.TransIsMyOwn Then Me.LockTrans.Commit()
            If Not Deleted Then
                Dim tm As New TimeMessage
                ' LastNumber equals OldNumber only for a new invoice whose number was free, and
                ' the new number is shown. A larger LastNumber means the invoice was renumbered,
                ' and both numbers are shown. An edited invoice leaves LastNumber at -1, so no
                ' message appears.
                If LastNumber = OldNumber Then
                    tm.Show(AccToolsSettings.WaitMessageTime, "شماره جديد: <RED>" & OldNumber & "</RED>")
                ElseIf LastNumber > 0 Then
                    tm.Show(AccToolsSettings.WaitMessageTime, "شماره " & OldNumber & " وجود داشت." & vbCrLf & " شماره «<RED> " & LastNumber & "</RED> » ايجاد گرديد.")
                End If
            End If

            Return True
        Catch ex As SqlClient.SqlException When ex.Number = -2
            Common.ReportErrors(ex, "", True)
            AzExceptionShow.Show(ex, "", "اين فاكتور توسط فرد ديگري اصلاح شده است." & vbCrLf & "لطفاً جهت انجام اصلاحات لازم، اين مورد را گزارش نماييد.")
            Return False
        Catch ex As Exception
            ' Any other failure rolls back LockTrans, whether it is owned or borrowed, so the
            ' caller's transaction is ended as well.
            Me.LockTrans.Rollback()
            AzExceptionShow.Show(ex, "خطاي ذخيره", "")
            Common.ReportErrors(ex, "", True)
            Return False
        Finally
            ' An owned transaction is disposed and the connection closed on every exit path, after
            ' a commit or a failure. This releases any lock taken by FillByID. A borrowed
            ' transaction is left open.
            If Me.TransIsMyOwn Then 'commit transaction and close connection
                Me.LockTrans.Dispose()
                Me.LockTrans = Nothing
                myConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves cash movements and their invoices in one transaction. Returns False when ds has no
    ''' POSCash row. Unlike Save, it closes an open connection before beginning a new transaction,
    ''' so it can be called with the connection in either state.
    ''' </summary>
    Public Function SaveCash(ByVal ds As dsPOS, ByVal Deleted As Boolean, Optional ByVal CloseTrans As Boolean = False, Optional ByVal Unlock As Boolean = True) As Boolean

        If ds.POSCash.Count <= 0 Then Return False

        Dim Multi As Boolean = AccToolsSettings.StandardizeText

        If Me.LockTrans Is Nothing Then
            If Me.myConnection.State = ConnectionState.Open Then Me.myConnection.Close()

            Me.myConnection.Open()
            LockTrans = myConnection.BeginTransaction(MyIsolation)

        ElseIf Me.myConnection.State <> ConnectionState.Open Then
            AzMsgBox.Show("ارتباط با بانك اطلاعاتي وجود ندارد", "خطاي داخلي")
            Return False
        End If

        If Unlock Then
            Dim txt As String = ""
            Dim Numbers As String = ""
            Dim Count As Integer = 0

            If Count > 0 Then
                txt = txt.Substring(0, txt.Length - 11)
                Numbers = Numbers.Substring(0, Numbers.Length - 3)
                If Count > 1 Then
                    txt = "اشخاص ديگري در حال اصلاح اسناد <RED><B>" & txt & " هستند." & vbCrLf & vbCrLf & " براي ذخيره بايد اسناد " & Numbers & " آزاد شوند."
                Else
                    txt = "شخـص ديگري در حال اصلاح سند <RED><B>" & txt & " است." & vbCrLf & vbCrLf & "براي ذخيره بايد سند " & Numbers & " آزاد شود."
                End If
                AzMsgBox.Show(txt)
                Return False
            End If


        End If

        ' All four adapters are pointed at LockTrans and myConnection. Only the POSMain and
        ' POSCash adapters are updated below.
        Me.daPOSMain.Transaction = Me.LockTrans
        Me.daPOSCash.Transaction = Me.LockTrans
        Common.SetDataAdapterTransaction(SharedData.daDocHeader, LockTrans)
        Common.SetDataAdapterTransaction(SharedData.daDocItem, LockTrans)

        Me.daPOSMain.Connection = myConnection
        Me.daPOSCash.Connection = myConnection
        SharedData.SetConnection(SharedData.daDocHeader, myConnection)
        SharedData.SetConnection(SharedData.daDocItem, myConnection)

        SharedData.SetConnection(SharedData.daDocHeader, myConnection)
        SharedData.SetConnection(SharedData.daDocItem, myConnection)

        Common.SetDataAdapterTransaction(SharedData.daDocHeader, LockTrans)
        Common.SetDataAdapterTransaction(SharedData.daDocItem, LockTrans)

        Try
            ' When deleting, invoices go before the cash rows; otherwise, cash rows go first.
            ' Invoices carry a CashID that points at POSCash, so a cash row must exist before
            ' invoices reference it and must outlive them on delete.
            If Deleted Then
                Me.daPOSMain.Update(ds.POSMain)
                Me.daPOSCash.Update(ds.POSCash)
            Else
                Me.daPOSCash.Update(ds.POSCash)
                Me.daPOSMain.Update(ds.POSMain)
            End If

            ' Passing Unlock False leaves the transaction and connection open, so later saves on
            ' this instance, such as DocSave, run in the same transaction. Whichever call passes
            ' Unlock True commits it.
            If Unlock AndAlso Me.TransIsMyOwn Then Me.LockTrans.Commit()
            Return True
        Catch ex As SqlClient.SqlException When ex.Number = -2
            Common.ReportErrors(ex, "", True)
            AzExceptionShow.Show(ex, "", "اين اطلاعات توسط فرد ديگري اصلاح شده است." & vbCrLf & "لطفاً جهت انجام اصلاحات لازم، اين مورد را گزارش نماييد.")
            Return False
        Catch ex As Exception
            Me.LockTrans.Rollback()
            AzExceptionShow.Show(ex, "خطاي ذخيره", "")
            Common.ReportErrors(ex, "", True)
            Return False

        Finally
            ' Cleanup happens only when this call is the one that finishes the transaction. With
            ' Unlock False, the transaction stays alive, even after a failure.
            If Unlock AndAlso Me.TransIsMyOwn Then 'commit transaction and close connection
                Me.LockTrans.Dispose()
                Me.LockTrans = Nothing
                myConnection.Close()
            End If
        End Try
    End Function
    Public Shared Sub UpdateRelationTableIDs(ByVal ds As dsPOS)
    End Sub
#End Region

#Region "Article Functions"
#Region "Document Description"
    ''' <summary>
    ''' Builds an accounting description for one detail row from its quantity, unit, item title,
    ''' rounded net price, invoice number, Persian-calendar invoice date and invoice description.
    ''' The row must have at least one ViwPOSDetail child, because the first child is read without a
    ''' check.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal dr As dsPOS.POSDetailRow) As String
        Dim strB As New System.Text.StringBuilder(10000)

        strB.Append("بابت ")
        strB.Append(dr.Request)
        strB.Append(" ")
        If Not dr.GetViwPOSDetailRows(0).IsUnitNameNull Then strB.Append(dr.GetViwPOSDetailRows(0).UnitName)
        strB.Append(" ")
        strB.Append(dr.GetViwPOSDetailRows(0).OrderTitle)
        strB.Append(" في ")
        ' Common.ActualPrecision picks the number of decimals for rounding the net price, using
        ' the warehouse decimals setting.
        strB.Append(Math.Round(dr.NetPrice, Common.ActualPrecision(dr.NetPrice, SharedData.AppConfig.Warehouse.Decimals)))
        strB.Append("فروش")
        strB.Append(" شماره ")
        strB.Append(dr.POSMainRow.Number)
        strB.Append(" تاريخ ")
        ' PersianDate formats the invoice date according to the company and global date settings,
        ' with "/" as separator.
        strB.Append(New PersianDate(dr.POSMainRow._Date).Value(SharedData.AppConfig.Company.TarikhShamsi, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))
        strB.Append(" ")
        strB.Append(dr.POSMainRow.Description.Trim)
        ' The text is cut to at most 2000 characters before Language.StandardText normalizes it; a
        ' 2350-character build keeps its first 2000. The StringBuilder capacity of 10000 is only
        ' the initial buffer size.
        Dim l As Integer = strB.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(strB.ToString(0, l), False, SharedData.AppConfig.Global.ChangeDigitShapes)


    End Function
    ''' <summary>
    ''' Builds an invoice-level description from Start, the invoice number and date, an optional
    ''' recipient name and the invoice description. The name and description are appended only when
    ''' they are not blank. The invoice number is read from fa.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal Start As String, ByVal Number As Int32, ByVal fa As dsPOS.POSMainRow, ByVal Name As String) As String
        Dim strB As New System.Text.StringBuilder(10000)

        strB.Append(Start)
        strB.Append("فروش")
        strB.Append(" شماره ")
        strB.Append(fa.Number)
        strB.Append(" تاريخ ")
        strB.Append(New PersianDate(fa._Date).Value(SharedData.AppConfig.Company.TarikhShamsi, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))
        If Name.Trim.Length > 0 Then
            strB.Append(" به ")
            strB.Append(Name)
        End If

        If fa.Description.Trim.Length > 0 Then
            strB.Append(" ")
            strB.Append(fa.Description.Trim)
        End If
        Dim l As Integer = strB.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(strB.ToString(0, l), False, SharedData.AppConfig.Global.ChangeDigitShapes)
    End Function
    ''' <summary>
    ''' Uses the default prefix for an invoice-level description.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal Number As Int32, ByVal fa As dsPOS.POSMainRow, ByVal Name As String) As String
        Return GenerateDocDescription("بابت ", Number, fa, Name)
    End Function

    ''' <summary>
    ''' Builds the description for an invoice's discount line, in the same layout as the
    ''' invoice-level description but with no recipient name. The same 2000-character limit applies.
    ''' </summary>
    Public Function GenerateDiscontDocDescription(ByVal Number As Int32, ByVal fa As dsPOS.POSMainRow) As String
        Dim strB As New System.Text.StringBuilder(10000)

        strB.Append("بابت تخفيف ")
        strB.Append("فروش")
        strB.Append(" شماره ")
        strB.Append(fa.Number)
        strB.Append(" تاريخ ")
        strB.Append(New PersianDate(fa._Date).Value(SharedData.AppConfig.Company.TarikhShamsi, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))

        If fa.Description.Trim.Length > 0 Then
            strB.Append(" ")
            strB.Append(fa.Description.Trim)
        End If
        Dim l As Integer = strB.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(strB.ToString(0, l), False, SharedData.AppConfig.Global.ChangeDigitShapes)
    End Function

    ''' <summary>
    ''' Summarizes all details of one invoice into a single description. Totalprice is ByRef and is
    ''' added to, not reset, so pass 0 to receive just this invoice's total. Every detail needs a
    ''' ViwPOSDetail child.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal MainRow As dsPOS.POSMainRow, ByRef Totalprice As Decimal) As String
        Dim strB As New System.Text.StringBuilder(10000)

        Dim Unit As String = ""
        Dim OrderName As String = ""
        Dim Price1 As Decimal = 0
        Dim Request As Decimal = 0
        For Each dr As dsPOS.POSDetailRow In MainRow.GetPOSDetailRows
            Dim vr As dsPOS.ViwPOSDetailRow = dr.GetViwPOSDetailRows(0)

            ' A single unit name is kept while all details agree; the first differing name
            ' switches Unit to a fixed placeholder. Details with no unit name are skipped.
            If Not vr.IsUnitNameNull AndAlso Unit <> vr.UnitName Then
                If Unit = "" Then Unit = vr.UnitName Else Unit = "«واحدهاي مختلف»"
            End If
            ' The item title follows the same rule as the unit: one shared title is kept, and any
            ' difference switches to a placeholder.
            If OrderName <> vr.OrderTitle Then
                If OrderName = "" Then OrderName = vr.OrderTitle Else OrderName = "«كالاهاي مختلف»"
            End If
            ' Price1 becomes -1 once two prices differ. For example, 10 and 10 keep 10, while 10
            ' and 12 give -1, which prints a placeholder instead of a price. Because 0 means no
            ' price seen yet, a 0 price followed by 5 yields 5.
            If Price1 <> vr.NetPrice Then
                If Price1 = 0 Then Price1 = vr.NetPrice Else Price1 = -1
            End If


            Totalprice += dr.TotalPrice
            Request += dr.Request
        Next

        strB.Append("بابت ")
        strB.Append(Request)
        strB.Append(" ")
        strB.Append(Unit)
        strB.Append(" ")
        strB.Append(OrderName)
        strB.Append(" في ")
        strB.Append(IIf(Price1 >= 0, Math.Round(Price1, Common.ActualPrecision(Price1, SharedData.AppConfig.Warehouse.Decimals)).ToString, "«چند في»"))
        strB.Append("فروش")
        strB.Append(" شماره ")
        strB.Append(MainRow.Number)
        strB.Append(" تاريخ ")
        strB.Append(New PersianDate(MainRow._Date).Value(SharedData.AppConfig.Company.TarikhShamsi, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))
        strB.Append(" ")
        strB.Append(MainRow.Description.Trim)
        Dim l As Integer = strB.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(strB.ToString(0, l), False, SharedData.AppConfig.Global.ChangeDigitShapes)


    End Function

#End Region

    ''' <summary>
    ''' Builds a balanced two-row item table for one detail row. The sale account comes from
    ''' Common.GetCorespondAcc, with Debit set to the line's TotalPrice. The invoice's person
    ''' account gets Credit set to the same amount. HeaderID, RelationID and ShowOrder are left at
    ''' 0.
    ''' </summary>
    Public Function GenerateDetailedArticle(ByVal tr As dsPOS.POSDetailRow) As dsPOS.AccDocItemDataTable
        Dim Desc As String = GenerateDocDescription(tr)

        Dim dtbItems As New dsPOS.AccDocItemDataTable

        Dim drItem As dsPOS.AccDocItemRow
        drItem = dtbItems.NewAccDocItemRow

        With Common.GetCorespondAcc(Common.AccountType.Sell, tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2)
            drItem.TotalID = .TotalID
            drItem.ControlID = .ControlID
            drItem.DetailID1 = .DetailID1
            drItem.DetailID2 = .DetailID2
        End With

        drItem.Credit = 0
        drItem.Debit = tr.TotalPrice
        drItem.Description = Desc
        drItem.RelationID = 0
        drItem.HeaderID = 0
        drItem.ShowOrder = 0
        drItem.UpdateDate = Now
        drItem.Updater = 0
        dtbItems.AddAccDocItemRow(drItem)

        'Kharidar
        drItem = dtbItems.NewAccDocItemRow
        drItem.TotalID = tr.POSMainRow.PersonTotalID
        drItem.ControlID = tr.POSMainRow.PersonControlID
        drItem.DetailID1 = tr.POSMainRow.PersonDetailID1
        drItem.DetailID2 = tr.POSMainRow.PersonDetailID2
        drItem.Credit = tr.TotalPrice
        drItem.Debit = 0
        drItem.Description = Desc
        drItem.RelationID = 0
        drItem.HeaderID = 0
        drItem.ShowOrder = 0
        drItem.UpdateDate = Now
        drItem.Updater = 0
        dtbItems.AddAccDocItemRow(drItem)

        Return dtbItems
    End Function

    Public Function GenerateBriefArticle(ByVal Row As dsPOS.POSMainRow) As dsPOS.AccDocItemDataTable
        Return Nothing
    End Function

    Public Function GenerateTemp2Article(ByVal Number As Int32, ByVal trs() As dsPOS.POSDetailRow) As dsPOS.AccDocItemDataTable
        Return Nothing
    End Function

#End Region

#Region "Create Article"


    ''' <summary>
    ''' Posts a batch of invoices into the existing accounting document numbered DocNum and saves it
    ''' through DocSave. ds must hold the invoices, their details and, as needed, the document rows.
    ''' Temp2 merges sale rows per account; Brief writes one row per detail line. Returns False when
    ''' there are no details, the document is missing, or anything fails.
    ''' </summary>
    Public Function CreateArticle(ByVal Type As AccConfigurationValues.WarehouseDocGenerationTypes, ByVal DocNum As Int64, ByVal ds As dsPOS) As Boolean
        If ds.POSDetail.Count <= 0 Then Return False

        Select Case Type
            Case AccConfigurationValues.WarehouseDocGenerationTypes.Temp2
                Try
                    ' AddDocHeader does not create a header. It finds the header numbered DocNum
                    ' in ds, or loads it and its items from the database, and returns 0 when there
                    ' is none.
                    Dim HeadID As Int64 = Me.AddDocHeader(DocNum, ds)
                    If HeadID <= 0 Then
                        AzMsgBox.Show("سند شماره «" & DocNum & "» يافت نشد.", "توجه")
                        Return False
                    End If
                    Dim dr As dsPOS.AccDocItemRow = Nothing
                    ' Memo shared by every item posted in this call. It names the configured cash,
                    ' the current time and today's Persian-calendar date.
                    Dim StrMemo As String = "فروشگاه: بابت فروش صندوق «" & My.MySettings.Default.CashName & "» در شيفت منتهي به ساعت " & Date.Now.ToShortTimeString & " تاريخ " & New FenletorLib.PersianDate().Value(SharedData.AppConfig.Company.TarikhShamsi, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    Dim Total As Decimal = 0

                    ' Invoices that already point at a document lose both references, so the loop
                    ' below reassigns them to the rows of this document.
                    For Each drv As DataRowView In ds.POSMain.DefaultView
                        Dim PosRow As dsPOS.POSMainRow = CType(drv.Row, dsPOS.POSMainRow)
                        If PosRow.IsDocHeaderIDNull Then Continue For
                        PosRow.SetDocHeaderIDNull()
                        PosRow.SetDocItemIDNull()

                    Next

                    For Each drv As DataRowView In ds.POSDetail.DefaultView
                        Dim fdr As dsPOS.POSDetailRow = CType(drv.Row, dsPOS.POSDetailRow)
                        Total += fdr.TotalPrice
                        ' GetMaxRelationID and GetDocItemCount read saved rows only. Within one
                        ' call, every new sale row gets the same RelationID and ShowOrder; for
                        ' example, a saved maximum of 4 gives 5 each time.
                        Dim MaxRelationID As Int32 = Me.GetMaxRelationID(HeadID) + 1

                        ' Sale rows are merged per account: a detail whose four account IDs match
                        ' an existing row with nonzero Debit adds its price to that row's Debit
                        ' instead of creating a new row.
                        Dim Found() As dsPOS.AccDocItemRow = CType(ds.AccDocItem.Select("Debit <> 0 and TotalID=" & fdr.OrderTotalID & " AND ControlID=" & fdr.OrderControlID & " AND DetailID1=" & fdr.OrderDetailID1 & " AND  DetailID2=" & fdr.OrderDetailID2), dsPOS.AccDocItemRow())
                        If Found.Length > 0 Then
                            dr = Found(0)
                            dr.Debit += fdr.TotalPrice
                        Else
                            With Common.GetCorespondAcc(Common.AccountType.Sell, fdr.OrderTotalID, fdr.OrderControlID, fdr.OrderDetailID1, fdr.OrderDetailID2)
                                dr = ds.AccDocItem.AddAccDocItemRow( _
                                ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                                0, fdr.TotalPrice, StrMemo, Me.GetDocItemCount(DocNum) + 1, MaxRelationID, _
                                Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.POS, fdr.ID, 0)
                            End With
                        End If
                        ' Each invoice takes the first document item and header it meets, and
                        ' keeps them for its later details.
                        If fdr.POSMainRow.IsDocItemIDNull Then fdr.POSMainRow.DocItemID = dr.ID
                        If fdr.POSMainRow.IsDocHeaderIDNull Then fdr.POSMainRow.DocHeaderID = HeadID

                    Next
                    ' Totals of cash, card and discount amounts across all loaded invoices, used
                    ' for the settlement rows below.
                    Dim pay As Decimal = 0
                    Dim paypos As Decimal = 0
                    Dim discont As Decimal = 0
                    For Each drv As DataRowView In ds.POSMain.DefaultView
                        Dim fr As dsPOS.POSMainRow = CType(drv.Row, dsPOS.POSMainRow)
                        pay += fr.PayCash
                        paypos += fr.PayPOS
                        discont += fr.Discont
                    Next
                    ' The discount is recomputed as the balancing figure. For example, with Total
                    ' 1000, pay 700, paypos 250 and a recorded discount of 30, 980 does not equal
                    ' 1000, so discont becomes 50.
                    If Total <> pay + discont + paypos Then
                        discont = Total - pay - paypos
                    End If

                    ' The settlement rows go on the opposite side from the sale rows and reuse the
                    ' RelationID of the last row added, which links them to the sale rows.
                    If discont > 0 Then
                        With SharedData.AppConfig.POS.DiscontAccount
                            dr = ds.AccDocItem.AddAccDocItemRow( _
                            ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                            IIf(discont > 0, discont, 0), IIf(discont > 0, 0, discont), StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                                                      Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, 0, 0)
                        End With
                    End If


                    If pay > 0 Then
                        With SharedData.AppConfig.POS.CashAccount
                            dr = ds.AccDocItem.AddAccDocItemRow( _
                            ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                            pay, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                            Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, 0, 0)
                        End With
                    End If
                    If paypos > 0 Then
                        With SharedData.AppConfig.POS.BankPOSAccount
                            dr = ds.AccDocItem.AddAccDocItemRow( _
                            ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                            paypos, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                                                      Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, 0, 0)
                        End With
                    End If

                    ' On a mismatch, a message is shown and the document is still saved, but the
                    ' call returns False.
                    If Total <> pay + discont + paypos Then
                        AzMsgBox.Show("وضعيت پيش بيني نشده بوجود آمده است: سند توليد شده تراز نيست.", "خطا در توليد سند")
                        Me.DocSave(ds, False, True)
                        Return False
                    End If
                    ' UnLock True lets DocSave check for header locks held by other sessions and
                    ' commit an owned transaction.
                    If Not Me.DocSave(ds, False, True) Then Return False
                    Return True
                Catch ex As Exception
                    Common.ReportErrors(ex, "", True)
                    AzExceptionShow.Show(ex, "", "")

                    Return False
                End Try
            ' Brief posting writes one sale row per detail line, with no merging. Each invoice's
            ' DocItemID ends up as the row of its last detail, and its DocHeaderID is cleared.
            Case AccConfigurationValues.WarehouseDocGenerationTypes.Brief
                Try
                    Dim HeadID As Int64 = Me.AddDocHeader(DocNum, ds)
                    If HeadID <= 0 Then
                        AzMsgBox.Show("سند شماره «" & DocNum & "» يافت نشد.", "توجه")
                        Return False
                    End If
                    Dim dr As dsPOS.AccDocItemRow = Nothing
                    Dim StrMemo As String = "فروشگاه: بابت فروش صندوق «" & My.MySettings.Default.CashName & "» در شيفت منتهي به ساعت " & Date.Now.ToShortTimeString & " تاريخ " & New FenletorLib.PersianDate().Value(SharedData.AppConfig.Company.TarikhShamsi, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    Dim SellTotalPrice As Decimal = 0

                    For Each drv As DataRowView In ds.POSDetail.DefaultView
                        Dim fdr As dsPOS.POSDetailRow = CType(drv.Row, dsPOS.POSDetailRow)
                        If Not fdr.POSMainRow.IsDocHeaderIDNull Then fdr.POSMainRow.SetDocHeaderIDNull()
                        SellTotalPrice += fdr.TotalPrice
                        Dim MaxRelationID As Int32 = Me.GetMaxRelationID(HeadID) + 1
                        With Common.GetCorespondAcc(Common.AccountType.Sell, fdr.OrderTotalID, fdr.OrderControlID, fdr.OrderDetailID1, fdr.OrderDetailID2)
                            dr = ds.AccDocItem.AddAccDocItemRow( _
                            ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                            0, fdr.TotalPrice, StrMemo, Me.GetDocItemCount(DocNum) + 1, MaxRelationID, _
                            Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.POS, fdr.ID, 0)
                        End With
                        fdr.POSMainRow.DocItemID = dr.ID
                    Next

                    Dim pay As Decimal = 0
                    Dim paypos As Decimal = 0
                    Dim discont As Decimal = 0
                    For Each drv As DataRowView In ds.POSMain.DefaultView
                        Dim fr As dsPOS.POSMainRow = CType(drv.Row, dsPOS.POSMainRow)
                        pay += fr.PayCash
                        paypos += fr.PayPOS
                        discont += fr.Discont
                    Next

                    ' Unlike Temp2, the discount is taken as recorded, not recomputed, so the
                    ' balance check below can fail.
                    If discont > 0 Then
                        With SharedData.AppConfig.POS.DiscontAccount
                            dr = ds.AccDocItem.AddAccDocItemRow( _
                            ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                             discont, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                             Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, 0, 0)
                        End With
                    End If


                    If pay > 0 Then
                        With SharedData.AppConfig.POS.CashAccount
                            dr = ds.AccDocItem.AddAccDocItemRow( _
                            ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                            pay, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                            Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, 0, 0)
                        End With
                    End If
                    If paypos > 0 Then
                        With SharedData.AppConfig.POS.BankPOSAccount
                            dr = ds.AccDocItem.AddAccDocItemRow( _
                            ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                            paypos, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                                                      Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, 0, 0)
                        End With
                    End If

                    ' For example, sales of 1000 against pay 700, card 250 and discount 30 total
                    ' 980: the message is shown, the document is saved anyway, and the call
                    ' returns False.
                    If SellTotalPrice <> discont + pay + paypos Then
                        AzMsgBox.Show("وضعيت پيش بيني نشده بوجود آمده است: سند توليد شده تراز نيست.", "خطا در توليد سند")
                        Me.DocSave(ds, False, True)
                        Return False
                    End If
                    If Not Me.DocSave(ds, False, True) Then Return False
                    Return True
                Catch ex As Exception
                    Common.ReportErrors(ex, "", True)
                    AzExceptionShow.Show(ex, "", "")

                    Return False
                End Try
            Case AccConfigurationValues.WarehouseDocGenerationTypes.Detailed
        End Select
        Return False
    End Function
    ''' <summary>
    ''' Posts one cash movement as a balanced pair of items in document DocNum, chosen by
    ''' Row.Action, then saves through DocSave. An account whose TotalID is 0 counts as not
    ''' configured and stops the call with a message. An action not listed adds no items, but
    ''' DocSave still runs.
    ''' </summary>
    Public Function CreateArticle(ByVal ds As dsPOS, ByVal DocNum As Int64, ByVal Row As dsPOS.POSCashRow) As Boolean
        Try
            Dim HeadID As Int64 = Me.AddDocHeader(DocNum, ds)
            If HeadID <= 0 Then
                AzMsgBox.Show("سند شماره «" & DocNum & "» يافت نشد.", "توجه")
                Return False
            End If
            ' Row is linked to the header before the account checks, so it keeps this header ID
            ' even when a check below returns False.
            Row.DocHeaderID = HeadID

            Dim dr As dsPOS.AccDocItemRow = Nothing
            Dim StrMemo As String = "فروشگاه: بابت " & Row.ActionName
            Select Case Row.Action
                ' Cash added: the cash account takes the amount in the second amount slot, and the
                ' add account takes it in the first. Both share a new RelationID, and the row
                ' remembers the first item.
                Case POS.POSCash.CashTypes.CashAdd
                    If SharedData.AppConfig.POS.CashAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب صندوق»</RED> را مشخص نماييد!")
                        Return False
                    End If
                    If SharedData.AppConfig.POS.AddAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب واريز به صندوق»</RED> را مشخص نماييد!")
                        Return False
                    End If

                    With SharedData.AppConfig.POS.CashAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        0, Row.Value, StrMemo, Me.GetDocItemCount(DocNum) + 1, Me.GetMaxRelationID(HeadID) + 1, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                        Row.DocItemID = dr.ID
                    End With
                    With SharedData.AppConfig.POS.AddAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        Row.Value, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                    End With

                ' Cash missed: the missed account and the cash account form the pair, with the
                ' cash account in the first amount slot.
                Case POS.POSCash.CashTypes.CashMissed
                    If SharedData.AppConfig.POS.CashAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب صندوق»</RED> را مشخص نماييد!")
                        Return False
                    End If
                    If SharedData.AppConfig.POS.MissedAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب كسور از صندوق»</RED> را مشخص نماييد!")
                        Return False
                    End If

                    With SharedData.AppConfig.POS.MissedAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        0, Row.Value, StrMemo, Me.GetDocItemCount(DocNum) + 1, Me.GetMaxRelationID(HeadID) + 1, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                        Row.DocItemID = dr.ID
                    End With
                    With SharedData.AppConfig.POS.CashAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        Row.Value, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                    End With

                ' Cash taken out: the out account and the cash account form the pair, with the
                ' cash account in the first amount slot.
                Case POS.POSCash.CashTypes.CashOut
                    If SharedData.AppConfig.POS.CashAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب صندوق»</RED> را مشخص نماييد!")
                        Return False
                    End If
                    If SharedData.AppConfig.POS.OutAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب برداشت از صندوق»</RED> را مشخص نماييد!")
                        Return False
                    End If

                    With SharedData.AppConfig.POS.OutAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        0, Row.Value, StrMemo, Me.GetDocItemCount(DocNum) + 1, Me.GetMaxRelationID(HeadID) + 1, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                        Row.DocItemID = dr.ID
                    End With
                    With SharedData.AppConfig.POS.CashAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        Row.Value, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                    End With


                ' Cash sale: the cash account takes the second amount slot and the sell account
                ' the first.
                Case POS.POSCash.CashTypes.PayCash
                    If SharedData.AppConfig.POS.CashAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب صندوق»</RED> را مشخص نماييد!")
                        Return False
                    End If
                    If SharedData.AppConfig.POS.SellAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب فروش»</RED> را مشخص نماييد!")
                        Return False
                    End If

                    With SharedData.AppConfig.POS.CashAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        0, Row.Value, StrMemo, Me.GetDocItemCount(DocNum) + 1, Me.GetMaxRelationID(HeadID) + 1, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                        Row.DocItemID = dr.ID
                    End With
                    With SharedData.AppConfig.POS.SellAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        Row.Value, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                    End With


                ' Credit sale: the bank account and the sell account form the pair.
                Case POS.POSCash.CashTypes.PayCredit
                    If SharedData.AppConfig.POS.BankAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب فروش اعتباري(بانك)»</RED> را مشخص نماييد!")
                        Return False
                    End If
                    If SharedData.AppConfig.POS.OutAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب برداشت از فروش»</RED> را مشخص نماييد!")
                        Return False
                    End If

                    With SharedData.AppConfig.POS.BankAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        0, Row.Value, StrMemo, Me.GetDocItemCount(DocNum) + 1, Me.GetMaxRelationID(HeadID) + 1, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                        Row.DocItemID = dr.ID
                    End With
                    With SharedData.AppConfig.POS.SellAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        Row.Value, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                    End With


                ' Card sale: the card account and the sell account form the pair.
                Case POS.POSCash.CashTypes.PayPOS
                    If SharedData.AppConfig.POS.BankPOSAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب كارت بانكي»</RED> را مشخص نماييد!")
                        Return False
                    End If
                    If SharedData.AppConfig.POS.SellAccount.TotalID = 0 Then
                        AzMsgBox.Show("لطفاً در بخش «كليات» تنظيمات سيستم فروش فروشگاهي <RED>«حساب فروش»</RED> را مشخص نماييد!")
                        Return False
                    End If

                    With SharedData.AppConfig.POS.BankPOSAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        0, Row.Value, StrMemo, Me.GetDocItemCount(DocNum) + 1, Me.GetMaxRelationID(HeadID) + 1, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                        Row.DocItemID = dr.ID
                    End With
                    With SharedData.AppConfig.POS.SellAccount
                        dr = ds.AccDocItem.AddAccDocItemRow( _
                        ds.AccDocHeader.FindByID(HeadID), .TotalID, .ControlID, .DetailID1, .DetailID2, _
                        Row.Value, 0, StrMemo, Me.GetDocItemCount(DocNum) + 1, dr.RelationID, _
                        Now, PublicValues.CurUser.ID, 0, AccConfigurationValues.DocumentTypes.Sell, Row.ID, 0)
                    End With
            End Select
            If Not Me.DocSave(ds, False, True) Then Return False
            Return True
        Catch ex As Exception
            Common.ReportErrors(ex, "", True)
            AzExceptionShow.Show(ex, "", "")
            Return False
        End Try
    End Function
#End Region

#Region "Articles"
#Region "Select"

    ''' <summary>
    ''' Counts items across all headers with the given Number; returns 0 when none exist. Callers
    ''' add 1 to get the next ShowOrder.
    ''' </summary>
    Public Function GetDocItemCount(ByVal DocNumber As Int64) As Integer
        Dim cmd As SqlCommand = New SqlCommand("SELECT Count(*) FROM AccDocItem WITH(NOLOCK) WHERE HeaderID IN (Select ID from AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNumber & ")", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If Me.OpenConn Then cmd.Transaction = LockTrans
        Dim val As Object
        Try
            val = cmd.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return 0
            Return CType(val, Int32)

        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' CType(Nothing, Integer) is 0, so an empty AccDocHeader gives 0.
    ''' </summary>
    Public Function GetDocLastNumber() As Integer
        Return CType(Me.GetDocHeaderLast("Number"), Integer)
    End Function
    Public Function GetDocHeaderLast(ByVal Field As String) As Object
        Return Me.GetDocLast("AccDocHeader", Field)
    End Function
    ''' <summary>
    ''' Returns the largest value of Field in Table among rows with ID above 0, or Nothing when
    ''' there are none. Both names are spliced into the SQL.
    ''' </summary>
    Public Function GetDocLast(ByVal Table As String, ByVal Field As String) As Object
        Dim comm As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT Top 1 " & Field & " FROM " & Table & " WITH(NOLOCK) WHERE ID > 0 ORDER BY " & Field & " DESC", myConnection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout
        If Me.OpenConn Then comm.Transaction = LockTrans
        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return Nothing
            Return val
        Finally
            Me.CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the ID of the header numbered DocNum. It looks in ds first and otherwise loads the
    ''' header and all its items from the database. It returns 0 when the number exists in neither.
    ''' </summary>
    Public Function AddDocHeader(ByVal DocNum As Int64, ByVal ds As dsPOS) As Int64
        Dim cmd As New SqlCommand("", myConnection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        Dim drs() As dsPOS.AccDocHeaderRow = CType(ds.AccDocHeader.Select("Number=" & DocNum), dsPOS.AccDocHeaderRow())

        If drs.Length <= 0 Then
            If Me.OpenConn Then cmd.Transaction = LockTrans
            Try
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNum

                Dim Count As Integer = ds.AccDocHeader.Count
                ' SingleRow loads at most one header even if several share the number. Comparing
                ' row counts before and after tells whether one was found.
                ds.AccDocHeader.Load(cmd.ExecuteReader(CommandBehavior.SingleRow), LoadOption.OverwriteChanges)

                If ds.AccDocHeader.Count > Count Then
                    ' The loaded header is the last row, because the search above found no row
                    ' with this number already in the table.
                    cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & ds.AccDocHeader(ds.AccDocHeader.Count - 1).ID
                    ds.AccDocItem.Load(cmd.ExecuteReader(CommandBehavior.Default), LoadOption.OverwriteChanges)

                    Return ds.AccDocHeader(ds.AccDocHeader.Count - 1).ID
                Else
                    Return 0
                End If
            Finally
                Me.CloseConn()
            End Try
        Else
            Return drs(0).ID
        End If

    End Function
    ''' <summary>
    ''' Returns the highest RelationID among the header's saved items, or 0 when it has none, so
    ''' callers start at 1.
    ''' </summary>
    Public Function GetMaxRelationID(ByVal HeaderID As Int64) As Int32
        Dim comm As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT Top 1 RelationID FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & HeaderID & " ORDER BY RelationID DESC", myConnection)
        comm.CommandTimeout = comm.Connection.ConnectionTimeout
        If Me.OpenConn Then comm.Transaction = LockTrans
        Try
            Dim val As Object = comm.ExecuteScalar
            If val Is Nothing OrElse val Is DBNull.Value Then Return 0
            Return CType(val, Int32)
        Finally
            Me.CloseConn()
        End Try
    End Function

#End Region

#Region "Save"
    ''' <summary>
    ''' Saves the accounting document rows and all POS tables in ds in one transaction. Returns
    ''' False when ds has no header row. With UnLock True, it first refuses to save if another
    ''' session holds any of the headers, and afterwards commits and releases an owned transaction.
    ''' With UnLock False, the transaction stays open for the caller.
    ''' </summary>
    Public Function DocSave(ByVal ds As dsPOS, ByVal Deleted As Boolean, ByVal UnLock As Boolean) As Boolean
        If ds.AccDocHeader.Count <= 0 Then Return False


        If LockTrans Is Nothing Then
            ' An open connection is closed before a new transaction begins, so this works whether
            ' or not an earlier query left it open.
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
        ElseIf myConnection.State <> ConnectionState.Open Then
            AzMsgBox.Show("ارتباط با بانك اطلاعاتي وجود ندارد", "خطاي داخلي")
            Return False
        End If

        If UnLock Then
            Dim txt As String = ""
            Dim Numbers As String = ""
            Dim Count As Integer = 0

            For Each dr As dsPOS.AccDocHeaderRow In ds.AccDocHeader
                ' IsLocked runs inside this instance's transaction, so only locks held by other
                ' sessions count.
                If Me.IsLocked(dr.ID, "AccDocHeader") Then
                    Count += 1
                    txt &= dr.Number & "</B></RED> و <RED><B>"
                    Numbers &= dr.Number & " و "
                End If
            Next

            If Count > 0 Then
                ' The last joiner is trimmed to leave the closing tags. For numbers 12 and 15, the
                ' 21-character joiner leaves "12...joiner...15</B></RED>" plus a trailing space, a
                ' 3-character word and "<RED><B>" (11 characters), which are cut. Numbers loses
                ' its final 3-character joiner the same way.
                txt = txt.Substring(0, txt.Length - 11)
                Numbers = Numbers.Substring(0, Numbers.Length - 3)
                If Count > 1 Then
                    txt = "اشخاص ديگري در حال اصلاح اسناد <RED><B>" & txt & " هستند." & vbCrLf & vbCrLf & " براي ذخيره بايد اسناد " & Numbers & " آزاد شوند."
                Else
                    txt = "شخـص ديگري در حال اصلاح سند <RED><B>" & txt & " است." & vbCrLf & vbCrLf & "براي ذخيره بايد سند " & Numbers & " آزاد شود."
                End If
                AzMsgBox.Show(txt)
                Return False
            End If
        End If

        ' All five adapters are pointed at the same connection and transaction, so the document
        ' and POS writes commit together.
        SharedData.SetConnection(SharedData.daDocHeader, myConnection)
        SharedData.SetConnection(SharedData.daDocItem, myConnection)

        Me.daPOSCash.Connection = myConnection
        Me.daPOSMain.Connection = myConnection
        Me.daPOSDetail.Connection = myConnection

        Common.SetDataAdapterTransaction(SharedData.daDocHeader, LockTrans)
        Common.SetDataAdapterTransaction(SharedData.daDocItem, LockTrans)

        Me.daPOSCash.Transaction = Me.LockTrans
        Me.daPOSMain.Transaction = Me.LockTrans
        Me.daPOSDetail.Transaction = Me.LockTrans

        Dim LastNumber As Integer = -1
        Dim OldNumber As Int32 = 0
        Dim I As Integer = 0
        Do While I <= ds.AccDocHeader.Count - 1
            If ds.AccDocHeader.Item(I).RowState = DataRowState.Added Then
                Exit Do
            End If
            I = I + 1
        Loop
        If Not Deleted AndAlso I < ds.AccDocHeader.Count AndAlso ds.AccDocHeader.Item(I).RowState = DataRowState.Added Then OldNumber = ds.AccDocHeader.Item(I).Number

        Try
            ' For more than 1000 items a wait message is shown; the same test in Finally hides it.
            If ds.AccDocItem.Count > 1000 Then WaitMessage.Show("در حال ذخيره سند", "")
            ' For deletes, children go before parents: details, invoices, cash rows, items, then
            ' headers.
            If Deleted Then
                Me.daPOSDetail.Update(ds.POSDetail)
                Me.daPOSMain.Update(ds.POSMain)
                Me.daPOSCash.Update(ds.POSCash)
                SharedData.daDocItem.Update(ds.AccDocItem)
                SharedData.daDocHeader.Update(ds.AccDocHeader)
            Else
                ' A new header is renumbered to GetLastNumber + 1 when GetIDByNumber finds its
                ' number; both lookups run inside LockTrans.
                If I < ds.AccDocHeader.Count AndAlso ds.AccDocHeader.Item(I).RowState = DataRowState.Added Then
                    If Me.GetIDByNumber(OldNumber) > 0 Then
                        LastNumber = Me.GetLastNumber + 1
                        ds.AccDocHeader.Item(I).Number = LastNumber
                    End If
                End If


                ' Headers are written before their items, and the document before the POS rows
                ' that reference it.
                SharedData.daDocHeader.Update(ds.AccDocHeader)
                SharedData.daDocItem.Update(ds.AccDocItem)

                Me.daPOSCash.Update(ds.POSCash)
                Me.daPOSMain.Update(ds.POSMain)
                Me.daPOSDetail.Update(ds.POSDetail)
            End If

            Me.UpdateRelationTableIDs(ds)

            If UnLock AndAlso Me.TransIsMyOwn Then Me.LockTrans.Commit()
            If Not Deleted AndAlso LastNumber > 0 Then AzMsgBox.Show("سند شماره " & OldNumber & " قبلاً ذخيره شده بود." & vbCrLf & vbCrLf & " سند جديد شما با شماره «" & LastNumber & "» ذخيره گرديد." & vbCrLf & vbCrLf & "لطفاً كنترل نماييد تا اطلاعات تكراري يا اشتباه ذخيره نشود.", "شماره تكراري", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        Catch ex As SqlClient.SqlException When ex.Number = -2
            Common.ReportErrors(ex, "", True)
            AzExceptionShow.Show(ex, "", "سند شماره " & OldNumber & "توسط فرد ديگري اصلاح شده است." & vbCrLf & "لطفاً جهت انجام اصلاحات لازم، اين مورد را گزارش نماييد.")
            Return False
        Catch ex As Exception
            AzExceptionShow.Show(ex, "خطاي ذخيره", "")
            Common.ReportErrors(ex, "", True)
            Return False
        Finally
            If ds.AccDocItem.Count > 1000 Then WaitMessage.Hide()
            If UnLock AndAlso Me.TransIsMyOwn Then 'commit transaction and close connection
                Me.LockTrans.Dispose()
                Me.LockTrans = Nothing
                Me.myConnection.Close()
            End If
            ' Whatever the outcome, both shared adapters are passed back to
            ' SharedData.SetConnection with no connection argument.
            SharedData.SetConnection(SharedData.daDocItem)
            SharedData.SetConnection(SharedData.daDocHeader)
        End Try
    End Function
#End Region

#End Region
End Class
