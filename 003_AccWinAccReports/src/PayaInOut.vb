Imports AccWin.AccTools
Imports System.Data.SqlClient
Imports AccWinData.dsDoc
Imports AccWin.AccTools.PublicValues
Imports AccWin.AccPublic
''' <summary>
''' Wraps read access to the ViwPayainoutList view and the AccDocHeader and AccDocItem tables on a
''' single SqlConnection, loading rows into a dsDoc dataset or returning counts, dates and next
''' numbers.
''' </summary>
Public Class PayaInOut
    Implements IDisposable
    ''' <summary>
    ''' Transaction opened by FillByID and kept open across calls; every query method attaches it
    ''' only when the connection was already open, and Clear, Dispose or the next FillByID rolls it
    ''' back.
    ''' </summary>
    Private LockTrans As SqlTransaction
    ''' <summary>
    ''' ReadCommitted is the isolation level FillByID passes to BeginTransaction.
    ''' </summary>
    Private Const MyIsolation As IsolationLevel = IsolationLevel.ReadCommitted
    Private ConnIsMine As Boolean = False ' Connection is created or external class object
    ''' <summary>
    ''' Set once Dispose has run so a second Dispose call does nothing.
    ''' </summary>
    Protected disposed As Boolean = False
    Private myConnection As SqlClient.SqlConnection
    Private ConnIsOpen As Boolean ' فقط برای چک کردن می باشد که اگر زمانی کانکشن باز شده بود دیگر بسته نشود و در ضمن بی دلیل باز و بسته نشود

    ''' <summary>
    ''' With disposing True, Clear rolls back any pending transaction and closes an owned
    ''' connection, then only an owned connection is disposed; a connection passed in from outside
    ''' stays usable by its owner.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposed Then
            If disposing Then
                Clear()
                If ConnIsMine Then
                    myConnection.Dispose()
                End If
            End If

            ' Note that this is not thread safe.
        End If
        ' Set even when disposing is False, so a later call with True will skip cleanup.
        Me.disposed = True
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Dispose(True) has already released the connection and transaction, so finalization is
        ' skipped.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Because the transaction is rolled back rather than committed, nothing run under LockTrans is
    ''' ever saved through this class.
    ''' </summary>
    Public Sub Clear()
        If (LockTrans IsNot Nothing) Then
            LockTrans.Rollback()
            LockTrans.Dispose()
            LockTrans = Nothing
        End If
        ' An external connection is never closed here, even when this instance opened it.
        If ConnIsMine AndAlso myConnection.State = ConnectionState.Open Then
            myConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' These two constructors create their own connection, so Dispose later disposes it.
    ''' </summary>
    Public Sub New()
        ConnIsMine = True
        myConnection = GetConnection(240)
    End Sub

    Public Sub New(ByVal DataBaseName As String)
        ConnIsMine = True
        myConnection = GetConnection(DataBaseName, 240)
    End Sub

    ''' <summary>
    ''' The caller keeps ownership of Conn; Clear and Dispose leave it open and undisposed.
    ''' </summary>
    Public Sub New(ByVal Conn As SqlClient.SqlConnection)
        ConnIsMine = False
        myConnection = Conn
    End Sub

    ''' <summary>
    ''' Setting a new connection does not change ConnIsMine, so ownership still follows the
    ''' constructor that was used.
    ''' </summary>
    Public Property Connection() As SqlClient.SqlConnection
        Get
            Return myConnection
        End Get
        Set(ByVal value As SqlClient.SqlConnection)
            myConnection = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True when the connection was already open, which callers treat as a sign that
    ''' LockTrans may be active; when it opens the connection itself it returns False and records
    ''' that CloseConn must close it.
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
    ''' Closes only a connection that OpenConn opened, so a connection held open by FillByID and its
    ''' transaction stays open.
    ''' </summary>
    Private Sub CloseConn()
        If Not ConnIsOpen Then
            Connection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the row count and fills SumValues with the cast sum of Value, both taken from the
    ''' first row; a NULL sum, as on an empty result, gives zero.
    ''' </summary>
    Public Function GetCount(ByRef SumValues As Decimal, ByVal PayaIn As Boolean, ByVal PayaOut As Boolean, Optional ByVal WhereStr As String = Nothing) As Integer ' با شرط حذف
        Dim Com As New SqlClient.SqlCommand("SELECT Count(*) as Total, " & _
                                            "CAST(Sum(Value) as DECIMAL) as SumValues " & _
                                            "FROM ViwPayainoutList WITH(NOLOCK)", Connection)
        Dim drd As SqlClient.SqlDataReader = Nothing
        ' The command timeout is copied from the connection's timeout setting.
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        ' When neither flag is set, no Type condition is added and every type is counted.
        If PayaIn = True Or PayaOut = True Then
            If WhereStr IsNot Nothing AndAlso WhereStr.Trim.Length > 0 Then
                WhereStr &= " AND "
            Else
                WhereStr = ""
            End If
            ' Type 0 is always included. For example, with WhereStr "X=1" and PayaIn only, the
            ' clause becomes "X=1 AND Type In(0,1)"; with both flags and no WhereStr it becomes
            ' "Type In(0,1,2)".
            WhereStr &= "Type In(0"
            If PayaIn Then
                WhereStr &= ",1"
            End If
            If PayaOut Then
                WhereStr &= ",2"
            End If
            WhereStr &= ")"
        End If
        If WhereStr IsNot Nothing AndAlso WhereStr.Trim.Length > 0 Then
            Com.CommandText &= " Where " & WhereStr
        End If
        ' Enlisting in LockTrans is needed on a connection that already has an open transaction,
        ' because SqlClient rejects commands run there without it.
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Try
            drd = Com.ExecuteReader(CommandBehavior.SingleRow)
            If drd.Read Then
                If drd.IsDBNull(1) Then
                    SumValues = 0
                Else
                    SumValues = drd.GetDecimal(1)
                End If
                If drd.IsDBNull(0) Then
                    Return 0
                Else
                    ' GetInt32 matches the int type that Count(*) returns.
                    Return drd.GetInt32(0)
                End If
            Else
                SumValues = 0
                Return 0
            End If
        Finally
            If drd IsNot Nothing Then drd.Close()
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Counts all types without any extra condition and discards the sum.
    ''' </summary>
    Public Function GetCount() As Integer
        Dim SumValues As Decimal
        Return GetCount(SumValues, True, True)
    End Function

    Public Function GetCount(ByVal PayaIn As Boolean, ByVal PayaOut As Boolean) As Integer
        Dim SumValues As Decimal
        Return GetCount(SumValues, PayaIn, PayaOut)
    End Function

    ''' <summary>
    ''' The date is written as yyyy/MM/dd with the invariant culture, which SQL Server's Convert
    ''' style 111 reads, so the result does not depend on the local calendar or separators.
    ''' </summary>
    Public Function GetCount(ByRef SumValues As Decimal, ByVal PayaDate As Date, ByVal PayaIn As Boolean, ByVal PayaOut As Boolean) As Integer ' با شرط حذف
        Return GetCount(SumValues, PayaIn, PayaOut, "FormDate= Convert(datetime,'" & PayaDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function

    ''' <summary>
    ''' Same as the single-date overload, but counts every row up to and including PayaDate.
    ''' </summary>
    Public Function GetCountUpto(ByRef SumValues As Decimal, ByVal PayaDate As Date, ByVal PayaIn As Boolean, ByVal PayaOut As Boolean) As Integer ' با شرط حذف
        Return GetCount(SumValues, PayaIn, PayaOut, "FormDate<= Convert(datetime,'" & PayaDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function

    ''' <summary>
    ''' Empties only viwPayaInOutList before loading. Filter must be a non-empty condition because
    ''' it is appended after "AND".
    ''' </summary>
    Public Sub FillByFilter(ByVal ds As AccWinData.dsDoc, ByVal Filter As String)
        Dim Com As New SqlCommand("", Connection)
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Try
            ds.viwPayaInOutList.Clear()
            Com.CommandText = "SELECT * FROM ViwPayainoutList WITH(NOLOCK) WHERE ID>=0 AND " & Filter
            ds.viwPayaInOutList.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Does not clear the table first, so loaded rows are added to the existing ones or overwrite
    ''' those with the same key.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Dim Com As New SqlCommand("", Connection)
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        Try
            Com.CommandText = "SELECT * FROM ViwPayainoutList" & " WITH(NOLOCK) WHERE ID=" & ID
            ds.viwPayaInOutList.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the current time instead of a stored date when the view has no rows or the first
    ''' FormDate is NULL.
    ''' </summary>
    Public Function GetFirstDate() As Date
        Dim Com As New SqlClient.SqlCommand("SELECT Top 1 FormDate FROM ViwPayainoutList WITH(NOLOCK) ORDER BY FormDate ASC", Connection)
        Dim objVal As Object
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Try
            objVal = Com.ExecuteScalar()
            If objVal Is Nothing OrElse objVal Is DBNull.Value Then
                Return Now
            Else
                Return CDate(objVal)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetFirstDate sorted descending; an empty view again yields the current time.
    ''' </summary>
    Public Function GetLastDate() As Date
        Dim Com As New SqlClient.SqlCommand("SELECT Top 1 FormDate FROM ViwPayainoutList WITH(NOLOCK) ORDER BY FormDate DESC", Connection)
        Dim objVal As Object
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Try
            objVal = Com.ExecuteScalar()
            If objVal Is Nothing OrElse objVal Is DBNull.Value Then
                Return Now
            Else
                Return CDate(objVal)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Shared by all instances in the process: the highest number GetNewNumber has seen for type 1
    ''' and for other types, respectively.
    ''' </summary>
    Private Shared MaxNumber1 As Integer = 0
    Private Shared MaxNumber2 As Integer = 0

    ''' <summary>
    ''' Returns the largest value of the named column, or 0 when the view is empty.
    ''' </summary>
    Private Function GetMax(ByVal Field As String) As Integer
        Dim Com As New SqlClient.SqlCommand("SELECT Max(" & Field & ") FROM ViwPayainoutList WITH(NOLOCK)", Connection)
        Dim objVal As Object
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Try
            objVal = Com.ExecuteScalar()
            If objVal Is Nothing OrElse objVal Is DBNull.Value Then
                Return 0
            Else
                Return CInt(objVal)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Loads into a fresh dataset and returns all of its viwPayaInOutList rows as typed rows.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As viwPayaInOutListRow()
        Dim ds As New AccWinData.dsDoc
        [Select](WhereStr, ds)
        Return CType(ds.viwPayaInOutList.Select, AccWinData.dsDoc.viwPayaInOutListRow())
    End Function

    ''' <summary>
    ''' WhereStr is required, since it follows "WHERE" directly; the target table is not cleared
    ''' first.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As AccWinData.dsDoc)
        Dim Com As New SqlClient.SqlCommand("SELECT * FROM ViwPayainoutList WITH(NOLOCK) WHERE " & WhereStr, Connection)
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Try
            ds.viwPayaInOutList.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new locking session: any earlier transaction is rolled back, the connection is
    ''' reopened, and a transaction is begun that stays open after return so later calls on this
    ''' instance run inside it until Clear or Dispose.
    ''' </summary>
    Public Sub FillByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Dim Com As New SqlClient.SqlCommand("", Connection)
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        If LockTrans IsNot Nothing Then
            LockTrans.Rollback()
            LockTrans.Dispose()
            LockTrans = Nothing
        End If
        ' Closing first makes sure BeginTransaction runs on a connection with no other open
        ' transaction.
        If Connection.State = ConnectionState.Open Then
            Connection.Close()
        End If
        Connection.Open()
        LockTrans = Connection.BeginTransaction(MyIsolation)
        Com.Transaction = LockTrans
        ' Clears every table in the dataset, not only the view table.
        ds.Clear()
        ' The row with ID 0 is loaded together with the requested ID; passing 0 loads only that
        ' row.
        Com.CommandText = "SELECT * FROM ViwPayainoutList WITH(NOLOCK) WHERE ID=0 or ID=" & ID
        ds.viwPayaInOutList.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)
    End Sub

    ''' <summary>
    ''' Clears the whole dataset and then loads view rows by cheque status and an optional extra
    ''' filter, optionally after loading document headers and items.
    ''' </summary>
    Public Sub Fill(ByVal ds As AccWinData.dsDoc, Optional ByVal Status As AccTypes.ChequeStatus = AccTypes.ChequeStatus.All, Optional ByVal Filter As String = "", Optional ByVal LoadDocs As Boolean = False)
        Dim Com As New SqlClient.SqlCommand("", Connection)
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        Dim SqlWhere As String
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Try
            ' Because every table is emptied here, the header count check below passes whenever
            ' LoadDocs is True.
            ds.Clear()
            If LoadDocs AndAlso ds.AccDocHeader.Count <= 0 Then
                Com.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK)"
                ds.AccDocHeader.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)

                ' Item rows are limited to ID 0 and those whose FormData starts with "Paya".
                Com.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID=0 OR Left(FormData,4)='Paya'"
                ds.AccDocItem.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)
            End If
            If Status = AccTypes.ChequeStatus.All Then
                If Filter.Trim = "" Then
                    ' Constraint checking is off only for the unfiltered full load; turning it
                    ' back on checks the loaded rows and throws if they break a constraint.
                    ds.EnforceConstraints = False
                    Com.CommandText = "SELECT * FROM ViwPayainoutList WITH(NOLOCK)"
                    ds.viwPayaInOutList.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)
                    ds.EnforceConstraints = True
                Else
                    Com.CommandText = "SELECT * FROM ViwPayainoutList WITH(NOLOCK) WHERE " & Filter
                    ds.viwPayaInOutList.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)
                End If
            Else
                SqlWhere = "Status=" & Status
                ' UnCashed also takes in Cashed cheques, giving "(Status=a OR Status=b)" with the
                ' numeric values of both statuses.
                If Status = AccTypes.ChequeStatus.UnCashed Then
                    SqlWhere = "(" & SqlWhere & " OR Status=" & AccTypes.ChequeStatus.Cashed & ")"
                End If
                If Filter.Trim = "" Then
                    Com.CommandText = "SELECT * FROM ViwPayainoutList WITH(NOLOCK) WHERE " & SqlWhere
                    ds.viwPayaInOutList.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)
                Else
                    Com.CommandText = "SELECT * FROM ViwPayainoutList WITH(NOLOCK) WHERE " & Filter & " AND " & SqlWhere
                    ds.viwPayaInOutList.Load(Com.ExecuteReader, LoadOption.OverwriteChanges)
                End If
            End If
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' DocItemIDs must be a parenthesised list such as "(5,7)", since it is appended after "ID in";
    ''' returns True when at least one of those IDs is in the view.
    ''' </summary>
    Public Function IsDocItemForViwPayainoutList(ByVal DocItemIDs As String) As Boolean
        Dim Com As New SqlClient.SqlCommand("", Connection)
        Dim objVal As Object
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Try
            Com.CommandText = "SELECT Count(*) FROM ViwPayainoutList WITH(NOLOCK) WHERE ID in " & DocItemIDs
            objVal = Com.ExecuteScalar()
            If objVal Is Nothing OrElse objVal Is DBNull.Value Then
                Return False
            Else
                Return CInt(objVal) > 0
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the ID of the header with this number, reading it from the dataset if it is already
    ''' there and otherwise loading it from the database; returns 0 when the database has none.
    ''' </summary>
    Public Function AddDocHeader(ByVal DocNum As Long, ByVal ds As AccWinData.dsDoc) As Long
        Dim Com As New SqlClient.SqlCommand("", Connection)
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        Dim rows As AccWinData.dsDoc.AccDocHeaderRow()
        Dim OldRowsCount As Integer

        rows = CType(ds.AccDocHeader.Select("Number=" & DocNum), AccWinData.dsDoc.AccDocHeaderRow())
        If rows.Length <= 0 Then
            If OpenConn() Then
                Com.Transaction = LockTrans
            End If
            Try
                Com.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNum
                OldRowsCount = ds.AccDocHeader.Count
                ds.AccDocHeader.Load(Com.ExecuteReader(CommandBehavior.SingleRow), LoadOption.OverwriteChanges)
                ' A row count that grew shows the header was found, and Load adds it at the end of
                ' the table, so the last row is the new one.
                If ds.AccDocHeader.Count > OldRowsCount Then
                    Return ds.AccDocHeader(ds.AccDocHeader.Count - 1).ID
                Else
                    Return 0
                End If
            Finally
                CloseConn()
            End Try
        Else
            Return rows(0).ID
        End If
    End Function

    ''' <summary>
    ''' Parses the part after the last semicolon. For example, "a;b;42" gives 42, while "a;" or a
    ''' non-numeric tail gives 0; a value with no semicolon is parsed whole.
    ''' </summary>
    Public Shared Function GetNumber(ByVal value As String) As Long
        Dim Arr As String() = value.Split(";"c)
        Dim num As Long
        If Long.TryParse(Arr(Arr.Length - 1), num) Then
            Return num
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Gives the next number for a Paya type from item 11 of FormData, on items whose FormData
    ''' starts with "Paya" followed by the type, for example "Paya1".
    ''' </summary>
    Public Function GetNewNumber(ByVal PayaType As Integer) As Long
        Dim Com As New SqlClient.SqlCommand("", Connection)
        Dim objVal As Object
        Com.CommandTimeout = Com.Connection.ConnectionTimeout
        If OpenConn() Then
            Com.Transaction = LockTrans
        End If
        Try
            Com.CommandText = "Select max(cast(dbo.GetFormdataItem(FormData, 11) as int)) from AccDocItem with(nolock) where Left(FormData,5) = 'Paya" & PayaType & "'"
            objVal = Com.ExecuteScalar()
            If objVal Is Nothing OrElse objVal Is DBNull.Value Then
                ' With no matching items, 1 is returned and the shared maximum is not consulted.
                Return 1
            End If
            ' The shared maximum only rises to the database value, so within one process a
            ' returned number is never below the highest one already seen.
            If PayaType = 1 Then
                If MaxNumber1 < CLng(objVal) Then MaxNumber1 = CInt(CLng(objVal))
                Return MaxNumber1 + 1
            End If
            ' Every type other than 1 shares MaxNumber2.
            If MaxNumber2 < CLng(objVal) Then MaxNumber2 = CInt(CLng(objVal))
            Return MaxNumber2 + 1
        Finally
            CloseConn()
        End Try
    End Function
End Class
