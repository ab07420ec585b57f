Imports AccWinData
Imports AccWin.AccTools
Imports FenletorLib.AzMsgBoxInput

''' <summary>
''' Data access for received cheques in the AccChequeIn table and their AccChequeInCredit and
''' AccChequeInOwner child rows. The connection is either created by this object or passed in. Most
''' methods open the connection only if it is closed and close only what they opened. A transaction
''' started by FillByID or Save is held in LockTrans, and other methods attach it to their commands
''' while it keeps the connection open.
''' </summary>
Public Class ChequeIn
    Implements IDisposable
    ''' <summary>
    ''' Set by FillByID and Save and kept after FillByID returns, so the connection stays open with
    ''' a row lock held. OpenConn then reports the connection as already open, which is how other
    ''' methods know to enlist their commands in it. It ends in Save's Finally, in Clear, or at the
    ''' next FillByID.
    ''' </summary>
    Private LockTrans As SqlClient.SqlTransaction
    Private Const MyIsolation As IsolationLevel = IsolationLevel.ReadCommitted
    ''' <summary>
    ''' True only for the two constructors that build their own connection. Clear closes the
    ''' connection and Dispose disposes it only in that case, so a connection passed in by the
    ''' caller is left to the caller.
    ''' </summary>
    Private ConnIsMine As Boolean = False
    Protected disposed As Boolean = False

    ''' <summary>
    ''' The disposed flag makes repeated calls do nothing. Disposing first calls Clear, so a
    ''' transaction still open from FillByID is rolled back before an owned connection is disposed.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Check to see if Dispose has already been called.
        If Not Me.disposed Then
            ' If disposing equals true, dispose all managed
            ' and unmanaged resources.
            If disposing Then
                ' Dispose managed resources.
                Clear()
                If ConnIsMine Then myConnection.Dispose()
            End If
        End If
        Me.disposed = True
    End Sub
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' بستن ارتباط و پاک کردن تراکنش
    ''' </summary>
    Public Sub Clear()
        ' A transaction still pending here was never committed by Save. Rolling it back discards
        ' uncommitted work, including the Description touch made by FillByID, and releases its row
        ' lock.
        If LockTrans IsNot Nothing Then
            LockTrans.Rollback()
            LockTrans.Dispose()
            LockTrans = Nothing
        End If
        ' A borrowed connection is never closed here, even when it is open.
        If ConnIsMine AndAlso myConnection.State = ConnectionState.Open Then myConnection.Close()
    End Sub
    Public Sub New()
        ' The connection is marked as owned before it is created, so Dispose will release it.
        ConnIsMine = True
        myConnection = GetConnection(240)
    End Sub
    Public Sub New(ByVal DataBaseName As String)
        ConnIsMine = True
        myConnection = GetConnection(DataBaseName, 240)
    End Sub
    ''' <summary>
    ''' The caller keeps ownership: Clear and Dispose leave this connection open, although FillByID
    ''' and Save still close and reopen it.
    ''' </summary>
    Public Sub New(ByVal Conn As SqlClient.SqlConnection)
        ConnIsMine = False
        myConnection = Conn
    End Sub

    Private myConnection As SqlClient.SqlConnection
    ''' <summary>
    ''' اطلاعات ارتباط با سرور پایگاه داده شامل رمز و یوزر و نام سرور که می باید توسط سازنده مقدار دهی شود
    ''' </summary>
    ''' <value>SqlClient.SqlConnection</value>
    ''' <returns>SqlClient.SqlConnection</returns>
    Public Property Connection() As SqlClient.SqlConnection
        Get
            Return myConnection
        End Get
        Set(ByVal Value As SqlClient.SqlConnection)
            myConnection = Value
        End Set
    End Property
    ''' <summary>
    ''' A single flag records whether the last OpenConn found the connection already open. Each
    ''' OpenConn must be followed by its CloseConn before another method calls OpenConn, or the flag
    ''' is overwritten.
    ''' </summary>
    Dim ConnIsOpen As Boolean
    ''' <summary>
    ''' Returns True when the connection was already open, which is the normal state while LockTrans
    ''' is active, and callers attach LockTrans only in that case. Returns False after opening the
    ''' connection itself, so the command then runs outside any transaction.
    ''' </summary>
    Private Function OpenConn() As Boolean
        If Connection.State = ConnectionState.Open Then
            Me.ConnIsOpen = True
            Return True
        End If
        Me.ConnIsOpen = False
        Connection.Open()
        Return False
    End Function
    ''' <summary>
    ''' Closes only a connection that OpenConn opened, so a connection held open for LockTrans
    ''' survives read calls.
    ''' </summary>
    Private Sub CloseConn()
        If Me.ConnIsOpen Then Exit Sub
        Connection.Close()
    End Sub
    ''' <summary>
    '''  تعداد آیتم های موجود در چک  ها را بر می گرداند
    ''' </summary>
    ''' <param name="SumValues">جمع چک ها</param>
    ''' <param name="WhereStr">شرط انتخاب</param>
    Public Overloads Function GetCount(ByRef SumValues As Decimal, Optional ByVal WhereStr As String = Nothing) As Integer
        ' CAST to DECIMAL without a precision gives SQL Server's default DECIMAL(18,0), so the
        ' returned sum carries no fractional part.
        Dim cmd As New SqlClient.SqlCommand("SELECT Count(*) as Total, CAST(Sum(ChequeValue) as DECIMAL) as SumValues FROM AccChequeIn WITH(NOLOCK)", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If WhereStr IsNot Nothing AndAlso WhereStr.Trim.Length > 0 Then
            cmd.CommandText &= " Where " & WhereStr
        End If
        If OpenConn() Then cmd.Transaction = LockTrans
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            ' An aggregate query without GROUP BY yields exactly one row, so the Else branch is
            ' reached only when the reader returns nothing. Count(*) is never NULL, so the check
            ' on column 0 is only a fallback.
            dr = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If dr.Read Then
                If dr.IsDBNull(1) Then SumValues = Decimal.Zero Else SumValues = dr.GetDecimal(1)
                If dr.IsDBNull(0) Then Return 0
                Return dr.GetInt32(0)
            Else
                SumValues = Decimal.Zero
                Return 0
            End If
        Finally
            If dr IsNot Nothing Then dr.Close()
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' تعداد آیتم های موجود در چک  ها را بر می گرداند
    ''' </summary>
    Public Overloads Function GetCount() As Integer
        ' Nothing binds to the ByRef Decimal of the first overload as a temporary zero. The sum is
        ' therefore computed and discarded, and with no WhereStr all rows are counted.
        Return GetCount(Nothing)
    End Function

    ''' <summary>
    ''' The date is formatted with the en-US culture as yyyy/MM/dd so the year stays Gregorian
    ''' whatever the current culture is. SQL Server's Convert style 111 then parses that yyyy/mm/dd
    ''' text; for example, 5 March 2024 becomes '2024/03/05'. Setting UnCashed adds a Status
    ''' equality on the UnCashed enum value.
    ''' </summary>
    Public Overloads Function GetCount(ByRef SumValues As Decimal, ByVal ChequeDate As Date, Optional ByVal UnCashed As Boolean = False) As Integer
        If UnCashed Then
            Return GetCount(SumValues, "ChequeDate= Convert(datetime,'" & ChequeDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.GetCultureInfo("en-us", "en")) & "', 111) AND Status=" & AccTypes.ChequeStatus.UnCashed)
        End If
        Return GetCount(SumValues, "ChequeDate= Convert(datetime,'" & ChequeDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.GetCultureInfo("en-us", "en")) & "', 111)")
    End Function

    ''' <summary>
    ''' Same as the date overload of GetCount, but matches every cheque dated on or before
    ''' ChequeDate rather than on that day.
    ''' </summary>
    Public Overloads Function GetCountUpto(ByRef SumValues As Decimal, ByVal ChequeDate As Date, Optional ByVal UnCashed As Boolean = False) As Integer
        If UnCashed Then
            Return GetCount(SumValues, "ChequeDate<= Convert(datetime,'" & ChequeDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.GetCultureInfo("en-us", "en")) & "', 111) AND Status=" & AccTypes.ChequeStatus.UnCashed)
        End If
        Return GetCount(SumValues, "ChequeDate<= Convert(datetime,'" & ChequeDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.GetCultureInfo("en-us", "en")) & "', 111)")
    End Function

    ''' <summary>
    ''' Only the AccChequeIn table of ds is cleared; other tables keep their rows. Filter is joined
    ''' with AND after ID&gt;=0, so it must be a non-empty SQL condition.
    ''' </summary>
    Public Sub FillByFilter(ByVal ds As AccWinData.dsDoc, ByVal Filter As String)
        Dim cmd As New SqlClient.SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            ds.AccChequeIn.Clear()
            cmd.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK) WHERE ID>=0 AND " & Filter
            ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' ds is not cleared: the row is added, or overwrites a loaded row with the same key because of
    ''' OverwriteChanges.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Dim cmd As New SqlClient.SqlCommand("", Connection)
        If OpenConn() Then cmd.Transaction = LockTrans
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        Try
            cmd.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK) WHERE ID=" & ID
            ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Writes pending AccChequeIn changes through the shared adapter. The adapter joins LockTrans
    ''' only when the connection was already open. It is pointed at this connection for the call,
    ''' and the argument-less SetConnection in Finally hands it back afterwards.
    ''' </summary>
    Public Sub UpdateMain(ByVal ds As AccWinData.dsDoc)
        If OpenConn() Then Common.SetDataAdapterTransaction(SharedData.daChequeIn, LockTrans)
        SharedData.SetConnection(SharedData.daChequeIn, myConnection)
        Try
            SharedData.daChequeIn.Update(ds.AccChequeIn)
        Finally
            SharedData.SetConnection(SharedData.daChequeIn)
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' کمترین تاریخ موجود را بر می گرداند
    ''' </summary>
    Public Function GetFirstDate() As Date
        Dim cmd As New SqlClient.SqlCommand("SELECT Top 1 ChequeDate FROM AccChequeIn WITH(NOLOCK) ORDER BY ChequeDate ASC", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            Dim obj1 As Object = cmd.ExecuteScalar
            ' The same command object, and so the same transaction, is reused for the second
            ' table.
            cmd.CommandText = "SELECT Top 1 ChequeDate FROM AccChequeFree WITH(NOLOCK) ORDER BY ChequeDate ASC"
            Dim obj2 As Object = cmd.ExecuteScalar
            If obj1 Is Nothing OrElse obj1 Is DBNull.Value Then
                If obj2 Is Nothing OrElse obj2 Is DBNull.Value Then
                    Return Now
                End If
            End If
            If obj1 Is Nothing OrElse obj1 Is DBNull.Value Then
                Return obj2
            ElseIf obj2 Is Nothing OrElse obj2 Is DBNull.Value Then
                Return obj1
            Else
                If DateDiff(DateInterval.Day,
                                   CDate(obj1.date),
                                   CDate(obj2.date)) > 0 Then
                    Return obj1
                End If
                Return obj2
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    '''  بالاترین تاریخ موجود را بر می گرداند
    ''' </summary>
    Public Function GetLastDate() As Date
        Dim cmd As New SqlClient.SqlCommand("SELECT Top 1 ChequeDate FROM AccChequeIn WITH(NOLOCK) ORDER BY ChequeDate DESC", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            Dim obj1 As Object = cmd.ExecuteScalar
            cmd.CommandText = "SELECT Top 1 ChequeDate FROM AccChequeFree WITH(NOLOCK) ORDER BY ChequeDate DESC"
            Dim obj2 As Object = cmd.ExecuteScalar
            If obj1 Is Nothing OrElse obj1 Is DBNull.Value Then
                If obj2 Is Nothing OrElse obj2 Is DBNull.Value Then
                    Return Now
                End If
            End If
            If obj1 Is Nothing OrElse obj1 Is DBNull.Value Then
                Return obj2
            ElseIf obj2 Is Nothing OrElse obj2 Is DBNull.Value Then
                Return obj1
            Else
                If DateDiff(DateInterval.Day,
                                   CDate(obj1.date),
                                   CDate(obj2.date)) > 0 Then
                    Return obj2
                End If
                Return obj1
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Filed is inserted as a column name in the SQL. When the table is empty the Max is NULL, and
    ''' Return Nothing becomes 0 for an Integer result.
    ''' </summary>
    Private Function GetMax(ByVal Filed As String) As Integer
        Dim cmd As New SqlClient.SqlCommand("SELECT Max(" & Filed & ") FROM AccChequeIn WITH(NOLOCK)", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            Dim obj As Object = cmd.ExecuteScalar
            If obj Is Nothing OrElse obj Is DBNull.Value Then Return Nothing
            Return obj
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' شماره آی دی چک قبلی را برمی گرداند
    ''' </summary>
    Public Function GetPrevNumberID(ByVal Number As Integer) As Long
        Dim cmd As New SqlClient.SqlCommand("SELECT ID FROM AccChequeIn WITH(NOLOCK) WHERE Number <" & Number & " ORDER BY Number DESC", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            Dim obj As Object = cmd.ExecuteScalar
            If obj Is Nothing OrElse obj Is DBNull.Value Then Return -1
            Return obj
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' شماره آی دی چک بعدی را برمی گرداند
    ''' </summary>
    Public Function GetNextNumberID(ByVal Number As Integer) As Long
        Dim cmd As New SqlClient.SqlCommand("SELECT ID FROM AccChequeIn WITH(NOLOCK) WHERE Number >" & Number & " ORDER BY Number ASC", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            Dim obj As Object = cmd.ExecuteScalar
            If obj Is Nothing OrElse obj Is DBNull.Value Then Return -1
            Return obj
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' READPAST skips rows locked by other transactions, such as a row touched by FillByID on
    ''' another connection. If the row is invisible with READPAST but found with NOLOCK, it exists
    ''' and is locked, so True is returned. A row that does not exist gives False both times.
    ''' </summary>
    Public Function IsLocked(ByVal ID As Long) As Boolean
        Dim cmd As New SqlClient.SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            cmd.CommandText = "SELECT ID FROM AccChequeIn WITH(READPAST) WHERE ID=" & ID
            Dim obj As Object = cmd.ExecuteScalar
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                cmd.CommandText = "SELECT ID FROM AccChequeIn WITH(NOLOCK) WHERE ID=" & ID
                obj = cmd.ExecuteScalar
                If Not (obj Is Nothing OrElse obj Is DBNull.Value) Then Return True
            End If
            Return False
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' آخرین چک ثبت شده اضافه یا اصلاح شده را را برمی گرداند
    ''' </summary>
    Public Function GetLastCheque() As AccWinData.dsDoc.AccChequeInRow
        Dim cmd As New SqlClient.SqlCommand("SELECT TOP 1 * FROM AccChequeIn WITH(NOLOCK) ORDER BY UpdateDate DESC", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        Dim tbl As New AccWinData.dsDoc.AccChequeInDataTable
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            tbl.Load(cmd.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)
            If tbl.Count > 0 Then Return tbl(0)
            Return Nothing
        Finally
            CloseConn()
        End Try
    End Function


    ''' <summary>
    ''' Runs the query into a fresh dsDoc and returns all of its AccChequeIn rows as a typed array,
    ''' unsorted.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As AccWinData.dsDoc.AccChequeInRow()
        Dim Table As New AccWinData.dsDoc
        [Select](WhereStr, Table)
        Return CType(Table.AccChequeIn.Select, AccWinData.dsDoc.AccChequeInRow())
    End Function
    ''' <summary>
    ''' WhereStr is required and is appended as raw SQL. Rows are added to ds without clearing it
    ''' first.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As AccWinData.dsDoc)
        Dim cmd As New SqlClient.SqlCommand("SELECT * FROM AccChequeIn WITH(NOLOCK) WHERE " & WhereStr, Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Opens a cheque for editing under a lock that outlives this call. Any earlier transaction is
    ''' rolled back, and the connection is closed and reopened, even a borrowed one. A ReadCommitted
    ''' transaction is started and the cheque is loaded with its credit and owner rows. The cheque
    ''' row is then written back inside the transaction, which takes a row lock held until Save
    ''' commits or Clear or another FillByID rolls it back. IsLocked detects this lock from other
    ''' connections.
    ''' </summary>
    Public Sub FillByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Dim cmd As New SqlClient.SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If LockTrans IsNot Nothing Then
            LockTrans.Rollback()
            LockTrans.Dispose()
            LockTrans = Nothing
        End If
        If Connection.State = ConnectionState.Open Then Connection.Close()
        Connection.Open()
        LockTrans = Connection.BeginTransaction(MyIsolation)
        cmd.Transaction = LockTrans
        ' Every table in ds is cleared, not only the three cheque tables.
        ds.Clear()
        ' Each of the three queries also returns rows whose ID is 0, alongside the rows for the
        ' requested cheque.
        cmd.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK) WHERE ID=0 or ID=" & ID
        ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        cmd.CommandText = "SELECT * FROM AccChequeInCredit WITH(NOLOCK) WHERE ID=0 OR ChequeInID = " & ID
        ds.AccChequeInCredit.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        cmd.CommandText = "SELECT * FROM AccChequeInOwner WITH(NOLOCK) WHERE ID=0 OR ChequeInID = " & ID
        ds.AccChequeInOwner.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

        ' The adapter's transaction is set here but not reset in Finally; Save sets it again
        ' before using the adapter.
        Common.SetDataAdapterTransaction(SharedData.daChequeIn, LockTrans)
        SharedData.SetConnection(SharedData.daChequeIn, myConnection)
        Dim IDRows() As DataRow = ds.AccChequeIn.Select("ID=" & ID)
        If IDRows.Length > 0 Then
            Dim Row As AccWinData.dsDoc.AccChequeInRow = CType(IDRows(0), AccWinData.dsDoc.AccChequeInRow)
            Try
                ' Toggling a trailing space guarantees a real change so that Update issues a write
                ' and acquires the lock. For example, "Rent" becomes "Rent " and "Rent " becomes
                ' "Rent". If the cheque ID is not found, nothing is written and only the
                ' transaction is held.
                If Row.Description.EndsWith(" ") Then
                    Row.Description = Row.Description.Trim
                Else
                    Row.Description &= " "
                End If
                SharedData.daChequeIn.Update(ds.AccChequeIn)
            Finally
                SharedData.SetConnection(SharedData.daChequeIn)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Loads cheques and their credit and owner rows. Each child query repeats the parent condition
    ''' inside an IN subquery, so the child rows match the loaded cheques. Status All applies no
    ''' status condition. Filter and the status condition are combined with AND. Clear defaults to
    ''' emptying the whole dataset first. LoadDocs loads document headers and items only when no
    ''' headers are loaded yet.
    ''' </summary>
    Public Sub Fill(ByVal ds As AccWinData.dsDoc, Optional ByVal Status As AccTypes.ChequeStatus = AccTypes.ChequeStatus.All,
                    Optional ByVal Filter As String = "", Optional ByVal LoadDocs As Boolean = False,
                    Optional ByVal Clear As Boolean = True)
        Dim cmd As New SqlClient.SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            If Clear Then ds.Clear()
            If LoadDocs AndAlso ds.AccDocHeader.Count <= 0 Then
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK)"
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' Only document items whose Description contains either of the two Persian
                ' phrases, plus the ID 0 row, are loaded, not every item.
                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE Description Like N'%چك%' OR Description Like N'%در جریان وصول%' OR ID=0"
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            End If
            If Status = AccTypes.ChequeStatus.All Then
                If Filter.Trim = "" Then
                    ' Constraints are suspended while all three tables load unfiltered. Setting
                    ' them back to True re-validates every row and throws if any row breaks a
                    ' dataset constraint; the filtered branches load with constraints on.
                    ds.EnforceConstraints = False
                    cmd.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK)"
                    ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccChequeInCredit WITH(NOLOCK)"
                    ds.AccChequeInCredit.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccChequeInOwner WITH(NOLOCK)"
                    ds.AccChequeInOwner.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    ds.EnforceConstraints = True
                Else
                    cmd.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK) WHERE " & Filter
                    ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccChequeInCredit WITH(NOLOCK) WHERE ChequeInID in (SELECT ID FROM AccChequeIn WITH(NOLOCK) WHERE " & Filter & ")"
                    ds.AccChequeInCredit.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccChequeInOwner WITH(NOLOCK) WHERE ChequeInID in (SELECT ID FROM AccChequeIn WITH(NOLOCK) WHERE " & Filter & ")"
                    ds.AccChequeInOwner.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                End If
            Else
                Dim StrStatus As String = "Status=" & Status
                ' Asking for UnCashed also returns Fraudulent cheques; the enum values are
                ' concatenated as numbers, giving "(Status=x OR Status=y)".
                If Status = AccTypes.ChequeStatus.UnCashed Then StrStatus = "(" & StrStatus & " OR Status=" & AccTypes.ChequeStatus.Fraudulent & ")"
                If Filter.Trim = "" Then
                    cmd.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK) WHERE " & StrStatus
                    ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccChequeInCredit WITH(NOLOCK) WHERE ChequeInID in (SELECT ID FROM AccChequeIn WITH(NOLOCK) WHERE " & StrStatus & ")"
                    ds.AccChequeInCredit.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccChequeInOwner WITH(NOLOCK) WHERE ChequeInID in (SELECT ID FROM AccChequeIn WITH(NOLOCK) WHERE " & StrStatus & ")"
                    ds.AccChequeInOwner.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                Else
                    cmd.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK) WHERE " & Filter & " AND " & StrStatus
                    ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccChequeInCredit WITH(NOLOCK) WHERE ChequeInID in (SELECT ID FROM AccChequeIn WITH(NOLOCK) WHERE " & Filter & " AND " & StrStatus & ")"
                    ds.AccChequeInCredit.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccChequeInOwner WITH(NOLOCK) WHERE ChequeInID in (SELECT ID FROM AccChequeIn WITH(NOLOCK) WHERE " & Filter & " AND " & StrStatus & ")"
                    ds.AccChequeInOwner.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                End If
            End If
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds ds.ChequeList from rows of ViewChequeFreeReport where CashDocItemID is 1, with
    ''' Filter added by AND when it is not blank. Rows that share a date, number and value are
    ''' merged as received and freed halves of one cheque. Each remaining row then becomes one
    ''' ChequeList entry.
    ''' </summary>
    Public Sub FillChequeFree(ByVal ds As AccWinData.dsDoc, Optional ByVal Filter As String = "", Optional ByVal Status As AccTypes.ChequeStatus = AccTypes.ChequeStatus.All)
        Dim cmd As New SqlClient.SqlCommand("SELECT * FROM ViewChequeFreeReport WITH(NOLOCK) WHERE CashDocItemID=1", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            ds.EnforceConstraints = False
            ds.ChequeList.Clear()
            Dim tblChequeIn As New AccWinData.dsReports.AccChequeReportDataTable
            Dim start As Long = Now.Ticks
            If Filter.Trim <> "" Then cmd.CommandText &= " AND " & Filter
            tblChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            Dim AccList As AccWinData.dsAccounts.AccListRow
            ' An empty sort keeps load order while the optional Shift filter removes rows.
            tblChequeIn.DefaultView.Sort = ""
            Dim i As Integer = 0
            ' Checked at the moment of the call. While Shift is held, only rows whose debit
            ' account resolves to an AccList row of type Checking are kept. Deleting a row drops
            ' it from DefaultView, so i advances only when a row is kept.
            If My.Computer.Keyboard.ShiftKeyDown Then
                While i < tblChequeIn.DefaultView.Count
                    With CType(tblChequeIn.DefaultView(i).Row, AccWinData.dsReports.AccChequeReportRow)
                        AccList = SharedData.FindAccListRow(.DebitTotalID, .DebitControlID, .DebitDetailID1, .DebitDetailID2, True, False)
                    End With
                    If AccList IsNot Nothing AndAlso AccList.Type = AccTypes.AccType.Checking Then
                        i += 1
                    Else
                        CType(tblChequeIn.DefaultView(i).Row, AccWinData.dsReports.AccChequeReportRow).Delete()
                    End If
                End While
            End If
            ' Sorting by date, number and ID makes the rows of a matching pair adjacent, with the
            ' lower ID first, which the loop treats as the received cheque.
            tblChequeIn.DefaultView.Sort = "ChequeDate, ChequeNo, ID"
            i = 0
            While i < tblChequeIn.DefaultView.Count
                Dim ChequeInRow As AccWinData.dsReports.AccChequeReportRow = tblChequeIn.DefaultView(i).Row
                Dim ChequeFreeRow As AccWinData.dsReports.AccChequeReportRow = Nothing
                ' i moves to the candidate partner before any deletion. If that partner is
                ' deleted, the next row slides into position i, so the following pass starts just
                ' after the pair.
                i += 1
                If i < tblChequeIn.DefaultView.Count Then
                    ChequeFreeRow = tblChequeIn.DefaultView(i).Row
                    ' Example: rows with ID 7 and ID 9 share date, cheque 1234 and value 500. Row
                    ' 7 takes row 9's document item, number and description, and row 9's debit
                    ' accounts become row 7's credit accounts. Row 7 is marked Cashed and row 9 is
                    ' deleted.
                    If ChequeInRow.ChequeDatePer = ChequeFreeRow.ChequeDatePer AndAlso
                            ChequeInRow.ChequeNo = ChequeFreeRow.ChequeNo AndAlso
                            ChequeInRow.ChequeValue = ChequeFreeRow.ChequeValue Then
                        ChequeInRow.CashDocItemID = ChequeFreeRow.DocItemID
                        ChequeInRow.CashDocNumber = ChequeFreeRow.DocNumber
                        ChequeInRow.CashItemDescription = ChequeFreeRow.ItemDescription
                        ChequeInRow.CreditTotalID = ChequeFreeRow.DebitTotalID
                        ChequeInRow.CreditControlID = ChequeFreeRow.DebitControlID
                        ChequeInRow.CreditDetailID1 = ChequeFreeRow.DebitDetailID1
                        ChequeInRow.CreditDetailID2 = ChequeFreeRow.DebitDetailID2
                        ChequeInRow.Status = AccTypes.ChequeStatus.Cashed
                        ChequeFreeRow.Delete()
                    End If
                End If
                ' The debit account is looked up to supply the title, with an empty string when no
                ' AccList row matches.
                With ChequeInRow
                    AccList = SharedData.FindAccListRow(.DebitTotalID, .DebitControlID, .DebitDetailID1, .DebitDetailID2, True, False)
                End With
                With ds.ChequeList
                    ' ChequeList IDs are the source ID plus 10000000; for example, 7 becomes
                    ' 10000007.
                    Dim row As AccWinData.dsDoc.ChequeListRow = .AddChequeListRow(
                    ChequeInRow.ID + 10000000, ' ByVal ID As Long, 
                    ChequeInRow.DebitTotalID, ' ByVal DebitTotalID As Long, 
                    ChequeInRow.DebitControlID, ' ByVal DebitControlID As Long, 
                    ChequeInRow.DebitDetailID1, ' ByVal DebitDetailID1 As Long, 
                    ChequeInRow.DebitDetailID2, ' ByVal DebitDetailID2 As Long, 
                    ChequeInRow.CreditTotalID, ' ByVal CreditTotalID As Long, 
                    ChequeInRow.CreditControlID, ' ByVal CreditControlID As Long, 
                    ChequeInRow.CreditDetailID1, ' ByVal CreditDetailID1 As Long, 
                    ChequeInRow.CreditDetailID2, ' ByVal CreditDetailID2 As Long, 
                    0, ' ByVal PrimaryTotalID As Long, 
                    0, ' ByVal PrimaryControlID As Long, 
                    0, ' ByVal PrimaryDetailID1 As Long, 
                    0, ' ByVal PrimaryDetailID2 As Long, 
                    If(AccList Is Nothing, "", AccList.Title), ' ByVal PrimaryTitle As String, 
                    "",
                    "",
                    ChequeInRow.ChequeNo, ' ByVal ChequeNo As Integer, 
                    ChequeInRow.ChequeDatePer, ' ByVal ChequeDatePer As String, 
                    ChequeInRow.ChequeValue, ' ByVal ChequeValue As Decimal, 
                    0, ' ByVal ChequeTypeID As Integer, 
                    0, ' ByVal ChequeType As Integer, 
                    False, ' ByVal EO As Boolean, 
                    ChequeInRow.Description, ' ByVal ItemDescription As String, 
                    ChequeInRow.ChequeDatePer, ' ByVal Kind As String, 
                    ChequeInRow.Status, ' ByVal Status As Integer, 
                    ChequeInRow.ChequeDate, ' ByVal DocDate As Date, 
                    ChequeInRow.CostCenter, ' ByVal CostCenter As Integer, 
                    ChequeInRow.Project)
                    row.SetBackColorNull()
                    row.SetForeColorNull()
                End With
            End While
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' DocItemIDs is placed directly after IN, so it must be a parenthesized SQL list such as
    ''' "(12,15)". Returns True if any cheque was received through one of these document items.
    ''' </summary>
    Public Function IsDocItemForAccChequeIn(ByVal DocItemIDs As String) As Boolean
        Dim cmd As New SqlClient.SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            cmd.CommandText = "SELECT Count(*) FROM AccChequeIn WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs
            Dim obj As Object = cmd.ExecuteScalar
            If obj Is Nothing OrElse obj Is DBNull.Value Then Return False
            Return CInt(obj) > 0
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Same as IsDocItemForAccChequeIn, but tested against CashDocItemID, the document item
    ''' recorded when a cheque is cashed.
    ''' </summary>
    Public Function IsDocItemForCashedAccChequeIn(ByVal DocItemIDs As String) As Boolean
        Dim cmd As New SqlClient.SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            cmd.CommandText = "SELECT Count(*) FROM AccChequeIn WITH(NOLOCK) WHERE CashDocItemID in " & DocItemIDs
            Dim obj As Object = cmd.ExecuteScalar
            If obj Is Nothing OrElse obj Is DBNull.Value Then Return False
            Return CInt(obj) > 0
        Finally
            CloseConn()
        End Try
    End Function
#Region "Save & Update"
    ''' <summary>
    ''' Returns the ID of the document header with the given Number. Already loaded rows are
    ''' searched first. Otherwise the header is loaded from the database and appended, and its ID is
    ''' returned only if the load raised the row count. The result is 0 when no header exists.
    ''' </summary>
    Public Function AddDocHeader(ByVal DocNum As Long, ByVal ds As AccWinData.dsDoc) As Long
        Dim cmd As New SqlClient.SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        Dim Rows() As AccWinData.dsDoc.AccDocHeaderRow = ds.AccDocHeader.Select("Number=" & DocNum)
        If Rows.Length <= 0 Then
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNum
                Dim Count As Integer = ds.AccDocHeader.Count
                ds.AccDocHeader.Load(cmd.ExecuteReader(CommandBehavior.SingleRow), LoadOption.OverwriteChanges)
                If ds.AccDocHeader.Count > Count Then
                    Return ds.AccDocHeader(ds.AccDocHeader.Count - 1).ID
                Else
                    Return 0
                End If
            Finally
                CloseConn()
            End Try
        Else
            Return Rows(0).ID
        End If
    End Function
    ''' <summary>
    ''' Does nothing when ds has no cheque rows. Without a pending transaction it opens the
    ''' connection and starts one. With a pending transaction it requires the connection to be open,
    ''' otherwise it shows a message and exits without saving.
    ''' </summary>
    Public Sub Save(ByVal ds As AccWinData.dsDoc, ByVal Deleted As Boolean)
        If ds.AccChequeIn.Count <= 0 Then Exit Sub
        If LockTrans Is Nothing Then
            Connection.Open()
            LockTrans = Connection.BeginTransaction(MyIsolation)
        Else
            If Connection.State <> ConnectionState.Open Then
                FenletorLib.AzMsgBox.Show("ارتباط با بانك اطلاعاتی وجود ندارد", "خطای داخلی")
                Exit Sub
            End If
        End If
        ' Set Save SharedData
        Common.SetDataAdapterTransaction(SharedData.daChequeIn, LockTrans)
        Common.SetDataAdapterTransaction(SharedData.daChequeInCredit, LockTrans)
        Common.SetDataAdapterTransaction(SharedData.daChequeInOwner, LockTrans)
        SharedData.SetConnection(SharedData.daChequeIn, myConnection)
        SharedData.SetConnection(SharedData.daChequeInCredit, myConnection)
        SharedData.SetConnection(SharedData.daChequeInOwner, myConnection)
        Try
            ' Deletions write the owner and credit tables before the cheque table, and other saves
            ' write the cheque table first. This way child rows that refer to a cheque by
            ' ChequeInID are removed before the cheque and inserted after it.
            If Deleted Then
                SharedData.daChequeInOwner.Update(ds.AccChequeInOwner)
                SharedData.daChequeInCredit.Update(ds.AccChequeInCredit)
                SharedData.daChequeIn.Update(ds.AccChequeIn)
            Else
                SharedData.daChequeIn.Update(ds.AccChequeIn)
                SharedData.daChequeInCredit.Update(ds.AccChequeInCredit)
                SharedData.daChequeInOwner.Update(ds.AccChequeInOwner)
            End If
            LockTrans.Commit()
        Catch ex As SqlClient.SqlException When ex.Number = -2
            Common.ReportErrors(ex, "", True)
            FenletorLib.azExceptionShow.Show(ex, "", " چك شماره" & ds.AccChequeIn(0).ChequeNo &
                                          "توسط فرد دیگری اصلاح شده است." &
                            vbNewLine & "لطفاً جهت انجام اصلاحات لازم، این مورد را گزارش نمایید.")
        Catch ex As Exception
            LockTrans.Rollback()
            FenletorLib.azExceptionShow.Show(ex, "خطای ذخیره")
            Common.ReportErrors(ex, "", True)
        Finally
            ' Whatever the outcome, the transaction ends, the connection is closed even if
            ' borrowed, and the adapters are handed back. The lock taken by FillByID is therefore
            ' gone after Save.
            LockTrans.Dispose()
            LockTrans = Nothing
            Connection.Close()
            SharedData.SetConnection(SharedData.daChequeIn)
            SharedData.SetConnection(SharedData.daChequeInCredit)
            SharedData.SetConnection(SharedData.daChequeInOwner)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Deletes owner rows belonging to cheques whose Status is 0 and returns the number of rows
    ''' deleted. The command timeout is 3 seconds, and any exception is swallowed so that 0 is
    ''' returned.
    ''' </summary>
    Public Function ClearErrors() As Integer
        Dim cmd As New SqlClient.SqlCommand("select id From AccChequeInOwner WITH(NoLock) WHERE ChequeInID IN (Select ID from AccChequeIn WITH(NoLock) where status=0)", Connection)
        cmd.CommandTimeout = 3
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            Dim Results As Object = cmd.ExecuteNonQuery
            If Results Is Nothing OrElse Results Is DBNull.Value Then Return 0
            If CInt(Results) = 0 Then Return 0
            cmd.CommandText = "DELETE AccChequeInOwner where id in (select id From AccChequeInOwner WITH(NoLock) WHERE ChequeInID IN (Select ID from AccChequeIn WITH(NoLock) where status=0))"
            Results = cmd.ExecuteNonQuery
            If Results Is Nothing OrElse Results Is DBNull.Value Then Return 0
            Return CInt(Results)
        Catch ex As Exception : Finally
            CloseConn()
        End Try
        Return 0
    End Function
End Class
