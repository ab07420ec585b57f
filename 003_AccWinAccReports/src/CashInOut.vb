Imports AccWinData.dsDoc
Imports AccWin.AccTools
Imports System.Data.SqlClient
''' <summary>
''' Reads cash-in and cash-out entries from the ViwCashinoutList view into the typed dsDoc tables,
''' counts and sums them, finds their date range and proposes the next cash form number from
''' AccDocItem. Every query method except FillByID uses the same pattern. OpenConn records whether
''' the connection was already open, and the command joins LockTrans only in that case. In Finally,
''' CloseConn closes the connection only if that call opened it. FillByID starts a transaction and
''' leaves it and the connection open, so later calls enlist in it until Clear or Dispose rolls it
''' back.
''' </summary>
Public Class CashInOut
    Implements System.IDisposable

    ''' <summary>
    ''' Begun only by FillByID; other queries attach to it only when they find the connection
    ''' already open.
    ''' </summary>
    Private LockTrans As SqlTransaction
    Private Const MyIsolation As IsolationLevel = IsolationLevel.ReadCommitted
    ''' <summary>
    ''' True only for the two constructors that create their own connection; Clear closes and
    ''' Dispose disposes the connection only when this is set.
    ''' </summary>
    Private ConnIsMine As Boolean = False

    Protected disposed As Boolean = False
    Private myConnection As SqlConnection
    ''' <summary>
    ''' Written by each OpenConn call and read by the next CloseConn, so it reflects only the most
    ''' recent query.
    ''' </summary>
    Private ConnIsOpen As Boolean

    ''' <summary>
    ''' Runs cleanup at most once: rolls back any pending transaction through Clear and disposes the
    ''' connection only when this instance created it.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Check to see if Dispose has already been called.

        If Not (Me.disposed) Then
            If (disposing) Then
                Me.Clear()
                If ConnIsMine Then myConnection.Dispose()
            End If
        End If
        Me.disposed = True
    End Sub

    Public Overloads Sub Dispose() Implements System.IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in the above Dispose(disposing As Boolean) method
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub Clear()
        If LockTrans IsNot Nothing Then
            ' A committed or rolled-back SqlTransaction reports no Connection, so rollback is
            ' attempted only while the transaction is still live.
            If LockTrans.Connection IsNot Nothing Then LockTrans.Rollback()
            LockTrans.Dispose()
            LockTrans = Nothing
        End If
        ' A borrowed connection is left in whatever state it is in.
        If ConnIsMine AndAlso myConnection.State = ConnectionState.Open Then myConnection.Close()
    End Sub

    Public Sub New()
        ConnIsMine = True
        myConnection = PublicValues.GetConnection(240)
    End Sub

    Public Sub New(DataBaseName As String)
        ConnIsMine = True
        myConnection = PublicValues.GetConnection(DataBaseName, 240)
    End Sub

    ''' <summary>
    ''' The caller keeps ownership; this instance never disposes this connection.
    ''' </summary>
    Public Sub New(ByVal Conn As SqlConnection)
        MyBase.New()
        ConnIsMine = False
        myConnection = Conn
    End Sub

    ''' <summary>
    ''' Replacing the connection leaves ConnIsMine unchanged, so Dispose acts on whichever
    ''' connection is current.
    ''' </summary>
    Public Property Connection() As SqlConnection
        Get
            Return Me.myConnection
        End Get
        Set(ByVal Value As SqlConnection)
            Me.myConnection = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True when the connection was already open, which is the only case where a FillByID
    ''' transaction can exist on it. Returns False after opening it here.
    ''' </summary>
    Private Function OpenConn() As Boolean
        If Connection.State = ConnectionState.Open Then
            ConnIsOpen = True
            Return True
        Else
            ConnIsOpen = False
            Connection.Open()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Leaves open a connection that was open before the matching OpenConn call.
    ''' </summary>
    Private Sub CloseConn()
        If ConnIsOpen Then Exit Sub
        Connection.Close()
    End Sub

    ''' <summary>
    ''' Returns the row count and writes the summed Value into SumValues. When both flags are False,
    ''' no type filter is added. Example: WhereStr "X=1" with only CashIn gives "X=1 AND Type
    ''' In(0,1)".
    ''' </summary>
    Public Function GetCount(ByRef SumValues As Decimal, ByVal CashIn As Boolean, ByVal CashOut As Boolean, Optional ByVal WhereStr As String = Nothing) As Integer
        Dim Cmd As New SqlCommand("SELECT Count(*) as Total, CAST(Sum(Value) as DECIMAL) as SumValues FROM ViwCashinoutList WITH(NOLOCK)", Connection)
        ' Commands use the connection's timeout as their execution timeout.
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If CashIn Or CashOut Then
            If WhereStr IsNot Nothing AndAlso WhereStr.Trim.Length > 0 Then
                WhereStr &= " AND "
            Else
                WhereStr = ""
            End If
            ' The leading 0 keeps the list valid whichever flags are set, and it also admits Type
            ' 0 rows.
            WhereStr &= "Type In(0"
            If CashIn Then
                WhereStr &= ",1"
            End If
            If CashOut Then
                WhereStr &= ",2"
            End If
            WhereStr &= ")"
        End If

        If WhereStr IsNot Nothing AndAlso WhereStr.Trim.Length > 0 Then
            Cmd.CommandText &= " Where " & WhereStr
        End If

        If OpenConn() = True Then Cmd.Transaction = LockTrans
        Try
            Using R As SqlDataReader = Cmd.ExecuteReader(CommandBehavior.SingleRow)
                If R.Read Then
                    ' SUM yields NULL when no row matches, so SumValues becomes 0 instead of
                    ' throwing.
                    If R.IsDBNull(1) Then
                        SumValues = 0
                    Else
                        SumValues = R.GetDecimal(1)
                    End If
                    If R.IsDBNull(0) Then
                        Return 0
                    Else
                        Return R.GetInt32(0)
                    End If
                Else
                    SumValues = 0
                    Return 0
                End If
            End Using
        Finally
            CloseConn()
        End Try
    End Function

    Public Function GetCount() As Integer
        Dim SumValues As Decimal
        Return GetCount(SumValues, True, True)
    End Function

    Public Function GetCount(ByVal CashIn As Boolean, ByVal CashOut As Boolean) As Integer
        Dim SumValues As Decimal
        Return GetCount(SumValues, CashIn, CashOut)
    End Function

    Public Function GetCount(ByRef SumValues As Decimal, ByVal CashDate As Date, ByVal CashIn As Boolean, ByVal CashOut As Boolean) As Integer
        ' The yyyy/MM/dd text in the invariant culture matches SQL Server style 111, independent
        ' of the current culture's digits and calendar.
        Return GetCount(SumValues, CashIn, CashOut, "FormDate= Convert(datetime,'" & CashDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function

    Public Function GetCountUpto(ByRef SumValues As Decimal, ByVal CashDate As Date, ByVal CashIn As Boolean, ByVal CashOut As Boolean) As Integer
        ' Cumulative form: matches every FormDate up to and including the given date.
        Return GetCount(SumValues, CashIn, CashOut, "FormDate<= Convert(datetime,'" & CashDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function

    ''' <summary>
    ''' Clears the view table before loading. Filter is appended after "AND", so it must be a
    ''' non-empty SQL condition.
    ''' </summary>
    Public Sub FillByFilter(ByVal ds As AccWinData.dsDoc, ByVal Filter As String)
        Dim Cmd As New SqlCommand("", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            ds.viwCashInOutList.Clear()
            Cmd.CommandText = "SELECT * FROM ViwCashinoutList WITH(NOLOCK) WHERE ID>=0 AND " & Filter
            ds.viwCashInOutList.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Merges into the existing table without clearing it; OverwriteChanges replaces any row with
    ''' the same key.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Int64, ByVal ds As AccWinData.dsDoc)
        Dim Cmd As New SqlCommand("", Connection)
        If OpenConn() Then Cmd.Transaction = LockTrans
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        Try
            Cmd.CommandText = "SELECT * FROM ViwCashinoutList WITH(NOLOCK) WHERE ID=" & ID
            ds.viwCashInOutList.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    Public Function GetFirstDate() As DateTime
        Dim Cmd As New SqlClient.SqlCommand("SELECT Top 1 FormDate FROM ViwCashinoutList WITH(NOLOCK) ORDER BY FormDate ASC", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            Dim o As Object = Cmd.ExecuteScalar()
            ' An empty view yields the current time rather than an error.
            If o Is Nothing OrElse o Is DBNull.Value Then Return Now
            Return CDate(o)
        Finally
            CloseConn()
        End Try
    End Function

    Public Function GetLastDate() As DateTime
        Dim Cmd As New SqlCommand("SELECT Top 1 FormDate FROM ViwCashinoutList WITH(NOLOCK) ORDER BY FormDate DESC", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            Dim o As Object = Cmd.ExecuteScalar()
            ' An empty view yields the current time, as in GetFirstDate.
            If o Is Nothing OrElse o Is DBNull.Value Then Return Now
            Return CDate(o)
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Field is placed directly into the SQL as a column expression; an empty view gives 0.
    ''' </summary>
    Private Function GetMax(ByVal Field As String) As Integer
        Dim Cmd As New SqlCommand("SELECT Max(" & Field & ") FROM ViwCashinoutList WITH(NOLOCK)", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            Dim o As Object = Cmd.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return 0
            Else
                Return CInt(o)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Loads into a fresh dsDoc and returns every row it received.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As viwCashInOutListRow()
        Dim ds As New AccWinData.dsDoc
        [Select](WhereStr, ds)
        Return DirectCast(ds.viwCashInOutList.Select, viwCashInOutListRow())
    End Function

    ''' <summary>
    ''' WhereStr must be a non-empty condition; rows are added to ds without clearing it first.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As AccWinData.dsDoc)
        Dim Cmd As New SqlCommand("SELECT * FROM ViwCashinoutList WITH(NOLOCK) WHERE " & WhereStr, Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            ds.viwCashInOutList.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Discards any earlier transaction, reopens the connection (even a borrowed one) and begins a
    ''' ReadCommitted transaction. No CloseConn follows, so the connection stays open and later
    ''' queries on this instance enlist in LockTrans.
    ''' </summary>
    Public Sub FillByID(ByVal ID As Int64, ByVal ds As AccWinData.dsDoc)
        Dim Cmd As New SqlCommand("", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If LockTrans IsNot Nothing Then
            ' Unlike Clear, the rollback here is unconditional.
            LockTrans.Rollback()
            LockTrans.Dispose()
            LockTrans = Nothing
        End If
        If Connection.State = ConnectionState.Open Then Connection.Close()
        Connection.Open()
        LockTrans = Connection.BeginTransaction(MyIsolation)
        Cmd.Transaction = LockTrans
        ' Clears every table in ds, not only the view table.
        ds.Clear()
        ' The ID 0 row is loaded together with the requested ID.
        Cmd.CommandText = "SELECT * FROM ViwCashinoutList WITH(NOLOCK) WHERE ID=0 or ID=" & ID
        ds.viwCashInOutList.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
    End Sub

    Public Sub Fill(ByVal ds As AccWinData.dsDoc, Optional ByVal Status As AccTypes.ChequeStatus = AccTypes.ChequeStatus.All, Optional ByVal Filter As String = "", Optional ByVal LoadDocs As Boolean = False)
        Dim Cmd As New SqlCommand("", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            ds.Clear()
            ' With LoadDocs, headers are loaded too, and items are limited to ID 0 or FormData
            ' beginning with 'Cash'.
            If LoadDocs AndAlso ds.AccDocHeader.Count <= 0 Then
                Cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK)"
                ds.AccDocHeader.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
                Cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID=0 OR Left(FormData,4)='Cash'"
                ds.AccDocItem.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
            End If

            If Status = AccTypes.ChequeStatus.All Then
                If Filter.Trim = "" Then
                    ' Turning constraints back on checks all loaded rows at once and throws
                    ' ConstraintException if any row violates one.
                    ds.EnforceConstraints = False
                    Cmd.CommandText = "SELECT * FROM ViwCashinoutList WITH(NOLOCK)"
                    ds.viwCashInOutList.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
                    ds.EnforceConstraints = True
                Else
                    Cmd.CommandText = "SELECT * FROM ViwCashinoutList WITH(NOLOCK) WHERE " & Filter
                    ds.viwCashInOutList.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
                End If
                ' Leaving here still runs the Finally block and CloseConn.
                Exit Sub
            Else
                ' The status is matched by its numeric value.
                Dim F As String = "Status=" & CInt(Status)
                If Status = AccTypes.ChequeStatus.ERROR Then
                    ' For ERROR, TEMP rows are also included. The & operator renders the enum as
                    ' its number, giving "(Status=a OR Status=b)".
                    F = "(" & F & " OR Status=" & AccTypes.ChequeStatus.TEMP & ")"
                End If
                If Filter.Trim = "" Then
                    Cmd.CommandText = "SELECT * FROM ViwCashinoutList WITH(NOLOCK) WHERE " & F
                    ds.viwCashInOutList.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
                Else
                    ' The caller's Filter and the status condition are joined with AND.
                    Cmd.CommandText = "SELECT * FROM ViwCashinoutList WITH(NOLOCK) WHERE " & Filter & " AND " & F
                    ds.viwCashInOutList.Load(Cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
                End If
            End If
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' DocItemIDs is inserted after "IN", so it must be a parenthesised list such as "(3,7)".
    ''' Returns True when any listed ID appears in the view.
    ''' </summary>
    Public Function IsDocItemForViwCashinoutList(ByVal DocItemIDs As String) As Boolean
        Dim Cmd As New SqlCommand("", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            Cmd.CommandText = "SELECT Count(*) FROM ViwCashinoutList WITH(NOLOCK) WHERE ID in " & DocItemIDs
            Dim o As Object = Cmd.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then Return False
            Return CInt(o) > 0
        Finally
            CloseConn()
        End Try
    End Function

    Public Function AddDocHeader(DocNum As Long, ByVal ds As AccWinData.dsDoc) As Int64
        'از آنجا که در صدور فاکتور و رسید و ... یک شماره سند برای این جدول اختصاص داده میشود و سند ایجادشده(مانده حساب) ممکن است
        'چند ثانیه ای معلق بماند تا ساعت حساب شود بنابراین نباید در اینجا ساعت حساب شود
        Dim Cmd As New SqlCommand("", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        ' A header already in ds with this Number is returned without querying.
        Dim DocRow As AccDocHeaderRow() = DirectCast(ds.AccDocHeader.Select("Number=" & DocNum), AccDocHeaderRow())
        If DocRow.Length > 0 Then Return DocRow(0).ID
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            Cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNum
            ' The row count before loading shows whether the load added a row; if none was found,
            ' 0 is returned.
            Dim LastID As Integer = ds.AccDocHeader.Count
            ds.AccDocHeader.Load(Cmd.ExecuteReader(CommandBehavior.SingleRow), Data.LoadOption.OverwriteChanges)
            If ds.AccDocHeader.Count > LastID Then
                ' The newly loaded header is taken to be the last row of the table.
                Return ds.AccDocHeader(ds.AccDocHeader.Count - 1).ID
            Else
                Return 0
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Parses the last ';'-separated segment. Example: "a;b;42" gives 42, while "a;b;" gives 0
    ''' because the empty segment fails TryParse.
    ''' </summary>
    Public Shared Function GetNumber(ByVal value As String) As Long
        Dim a = value.Split(";"c)
        Dim res As Long
        If Int64.TryParse(a(a.Length - 1), res) Then
            Return res
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Shared by all instances in the process, so a number already handed out does not drop even if
    ''' the database maximum falls. Type 1 uses the first counter; every other type shares the
    ''' second.
    ''' </summary>
    Private Shared MaxNumber1 As Integer = 0, MaxNumber2 As Integer = 0

    ''' <summary>
    ''' Reads the largest value of FormData item 11 among items whose FormData starts with "Cash"
    ''' plus the type, and returns one more. Example: database max 17 and cached 12 give 18. Returns
    ''' 1 when no such item exists.
    ''' </summary>
    Public Function GetNewNumber(CashType As Integer) As Long
        Dim Cmd As New SqlClient.SqlCommand("", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            Cmd.CommandText = "Select" +
        " max(cast(dbo.GetFormdataItem(FormData, 11) as int))" +
        " from AccDocItem with(nolock)" +
        " where Left(FormData,5) = 'Cash" & CashType & "'"
            Dim O As Object = Cmd.ExecuteScalar
            If O Is Nothing OrElse O Is DBNull.Value Then
                Return 1
            Else
                If CashType = 1 Then
                    If MaxNumber1 < CLng(O) Then MaxNumber1 = CInt(CLng(O))
                    Return MaxNumber1 + 1
                Else
                    If MaxNumber2 < CLng(O) Then MaxNumber2 = CInt(CLng(O))
                    Return MaxNumber2 + 1
                End If
            End If
        Finally
            CloseConn()
        End Try
    End Function

End Class
