Imports AccWin.AccTools
Imports AccWin.AccTools.AccTypes
Imports AccWin.AccTools.Common
Imports AccWin.AccTools.SharedData
Imports AccWinData
Imports AccWinData.dsDoc
Imports FenletorLib
Imports System.Data.SqlClient

''' <summary>
''' Reads and writes outgoing-cheque records (AccChequeOut headers with their AccChequeOutItemInfo
''' and AccChequeOutDebit rows) in SQL Server. It loads them into a typed dsDoc and writes changes
''' back through the shared daChequeOut, daChequeOutItemInfo and daChequeOutDebit adapters. Most
''' methods wrap their work in OpenConn and CloseConn, so a connection that was already open stays
''' open and one opened here is closed again; when it was already open, the command joins LockTrans.
''' FillByID starts that transaction and keeps it pending as an edit lock on one cheque; Save
''' commits or rolls it back, and Clear or Dispose roll back whatever is still pending. Most reads
''' use NOLOCK, while IsLocked compares READPAST with NOLOCK to tell whether a row is held by
''' another transaction.
''' </summary>
Public Class ChequeOut
  Implements IDisposable

#Region "Dispose declarations"
  ''' <summary>
  ''' Pending transaction started by FillByID or Save. SqlClient refuses to run a command on a
  ''' connection with a pending local transaction unless the command's Transaction is set to it,
  ''' which is why each method assigns LockTrans when it finds the connection already open.
  ''' </summary>
  Private LockTrans As SqlTransaction
  ''' <summary>
  ''' Isolation used for every LockTrans. The row update made inside it keeps its lock until the
  ''' transaction is committed or rolled back.
  ''' </summary>
  Const MyIsolation As System.Data.IsolationLevel = System.Data.IsolationLevel.ReadCommitted
  ''' <summary>
  ''' True only when the parameterless constructor created the connection. A caller-supplied
  ''' connection is neither closed by Clear nor disposed by Dispose.
  ''' </summary>
  Private ConnIsMine As Boolean = True
  Protected disposed As Boolean = False
  ''' <summary>
  ''' Cleanup runs once. Clear rolls back any pending lock transaction before an owned connection is
  ''' disposed. The disposed flag is set even when disposing is False, so later calls do nothing.
  ''' </summary>
  Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
    ' Check to see if Dispose has already been called.
    If Not Me.disposed Then
      ' If disposing equals true, dispose all managed 
      ' and unmanaged resources.
      If disposing Then
        ' Dispose managed resources.
        Clear()
        If ConnIsMine Then
          myConnection.Dispose()
        End If
      End If
    End If
    Me.disposed = True
  End Sub
  Overloads Sub Dispose() Implements IDisposable.Dispose
    ' Do not change this code.  Put cleanup code in 
    ' Dispose(ByVal disposing As Boolean) above.
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
  ''' <summary>
  ''' Can be called without disposing to release an edit lock. Rolling back also undoes the
  ''' Description change that FillByID wrote to take the lock.
  ''' </summary>
  Sub Clear()
    If LockTrans IsNot Nothing Then
      LockTrans.Rollback()
      LockTrans.Dispose()
      LockTrans = Nothing
    End If
    ' A borrowed connection is left open here, even after its transaction has been rolled back.
    If ConnIsMine AndAlso myConnection.State = ConnectionState.Open Then myConnection.Close()
  End Sub
#End Region

#Region "Constructors And Destructors"
  ''' <summary>
  ''' Owned connection, built by GetConnection; Dispose disposes it.
  ''' </summary>
  Sub New()
    ConnIsMine = True
    myConnection = GetConnection(240)
  End Sub
  ''' <summary>
  ''' Borrowed connection: the caller keeps ownership, and only Save, FillByID and CloseConn close
  ''' it.
  ''' </summary>
  Sub New(ByVal Conn As SqlConnection)
    ConnIsMine = False
    myConnection = Conn
  End Sub
#End Region

#Region "Properties"
  Private myConnection As SqlConnection
  ''' <summary>
  ''' Replacing the connection leaves ConnIsMine and LockTrans unchanged, so a pending LockTrans
  ''' stays bound to the connection it was begun on.
  ''' </summary>
  Public Property Connection() As SqlConnection
    Get
      Return myConnection
    End Get
    Set(ByVal value As SqlConnection)
      myConnection = value
    End Set
  End Property
#End Region

#Region "Functions and Subs"
  ''' <summary>
  ''' Shared between every OpenConn/CloseConn pair, so it is only meaningful between one OpenConn
  ''' and the CloseConn that follows it.
  ''' </summary>
  Private ConnIsOpen As Boolean
  ''' <summary>
  ''' Returns True when the connection was already open, which tells the caller to enlist in
  ''' LockTrans. Returns False when it opened the connection itself, so CloseConn will close it
  ''' again.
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
  ''' Closes only a connection that OpenConn opened. One that was already open, for example one
  ''' holding FillByID's transaction, stays open.
  ''' </summary>
  Private Sub CloseConn()
    If Not ConnIsOpen Then Connection.Close()
  End Sub
  ''' <summary>
  ''' Counts cheque items and totals their ChequeValue. SUM over no rows gives NULL, so SumValues
  ''' falls back to 0; for example, items worth 100 and 250 return 2 with SumValues 350.
  ''' </summary>
  Overloads Function GetCount(ByRef SumValues As Decimal, Optional ByVal WhereStr As String = Nothing) As Integer
    Dim Com As New SqlCommand("SELECT Count(*) as Total, CAST(Sum(ChequeValue) as DECIMAL) as SumValues FROM AccChequeOutItemInfo WITH(NOLOCK)", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    ' A Nothing or whitespace-only filter is ignored. Any other text is appended verbatim after
    ' WHERE, so it must be valid SQL over AccChequeOutItemInfo columns.
    If WhereStr IsNot Nothing AndAlso WhereStr.Trim.Length > 0 Then Com.CommandText &= " Where " & WhereStr
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      ' An aggregate with no GROUP BY yields one row, so the Else branch only covers a read that
      ' returns nothing.
      Using DR As SqlDataReader = Com.ExecuteReader(CommandBehavior.SingleRow)
      If DR.Read Then
        If DR.IsDBNull(1) Then
          SumValues = 0
        Else
          SumValues = DR.GetDecimal(1)
        End If
        If DR.IsDBNull(0) Then Return 0 Else Return DR.GetInt32(0)
      Else
        SumValues = 0
        Return 0
      End If
      End Using
    Finally
      CloseConn()
    End Try
  End Function
  Overloads Function GetCount() As Integer
    ' DirectCast selects the string-filter overload instead of the Date one. The sum is computed
    ' into a temporary and discarded.
    Return GetCount(Nothing, DirectCast(Nothing, String))
  End Function
  ''' <summary>
  ''' The date is formatted with en-US culture as yyyy/MM/dd and parsed back by SQL style 111
  ''' (yyyy/mm/dd), so the literal does not depend on the thread's culture. The literal carries no
  ''' time, so it matches only ChequeDate values stored at midnight. UnCashed adds a filter on the
  ''' UnCashed status.
  ''' </summary>
  Overloads Function GetCount(ByRef SumValues As Decimal, ByVal ChequeDate As Date, Optional ByVal UnCashed As Boolean = False) As Integer
    If UnCashed Then
      Return GetCount(SumValues, "ChequeDate= Convert(datetime,'" + ChequeDate.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.GetCultureInfo("en-us", "en")) + "', 111) AND Status=" & ChequeStatus.UnCashed)
    Else
      Return GetCount(SumValues, "ChequeDate= Convert(datetime,'" + ChequeDate.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.GetCultureInfo("en-us", "en")) + "', 111)")
    End If
  End Function
  ''' <summary>
  ''' Cumulative form of the date count: all items up to the given date. Because the literal is
  ''' midnight, a value later in that same day falls outside the range.
  ''' </summary>
  Overloads Function GetCountUpto(ByRef SumValues As Decimal, ByVal ChequeDate As Date, Optional ByVal UnCashed As Boolean = False) As Integer
    If UnCashed Then
      Return GetCount(SumValues, "ChequeDate<= Convert(datetime,'" + ChequeDate.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.GetCultureInfo("en-us", "en")) + "', 111) AND Status=" & ChequeStatus.UnCashed)
    Else
      Return GetCount(SumValues, "ChequeDate<= Convert(datetime,'" + ChequeDate.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.GetCultureInfo("en-us", "en")) + "', 111)")
    End If
  End Function
  ''' <summary>
  ''' OverwriteChanges replaces any row already in ds with the same key, discarding its local edits.
  ''' </summary>
  Sub FindByID(ByVal ID As Long, ByVal ds As dsDoc)
    Dim Com As New SqlCommand("", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Com.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE ID=" & ID
      ds.AccChequeOut.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
    Finally
      CloseConn()
    End Try
  End Sub
  ''' <summary>
  ''' Writes only the header table. It joins LockTrans only when the connection was already open,
  ''' which is the state FillByID leaves it in.
  ''' </summary>
  Sub UpdateMain(ByVal ds As dsDoc)
    If OpenConn() Then SetDataAdapterTransaction(daChequeOut, LockTrans)
    SetConnection(daChequeOut, myConnection)
    Try
      daChequeOut.Update(ds.AccChequeOut)
    Finally
      ' Runs on success and on failure, before the connection is released.
      SetConnection(daChequeOut)
      CloseConn()
    End Try
  End Sub
  ''' <summary>
  ''' Returns the earliest ChequeDate across issued cheque items and AccChequeFree, or Now when both
  ''' are empty. When only one source has a date, that date is returned. A positive day difference
  ''' means ch is earlier: ch on day 10 and ch2 on day 12 give 2, so ch is returned; on the same day
  ''' ch2 wins.
  ''' </summary>
  Function GetFirstDate() As Date
    Dim Com As New SqlCommand("SELECT Top 1 ChequeDate FROM AccChequeOutItemInfo WITH(NOLOCK) ORDER BY ChequeDate ASC", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Dim ch, ch2 As Object
      ch = Com.ExecuteScalar
      ' The same command, and so the same transaction, is reused for the second table.
      Com.CommandText = "SELECT Top 1 ChequeDate FROM AccChequeFree WITH(NOLOCK) ORDER BY ChequeDate ASC"
      ch2 = Com.ExecuteScalar
      If (Ch Is Nothing OrElse Ch Is DBNull.Value) AndAlso (Ch2 Is Nothing OrElse Ch2 Is DBNull.Value) Then Return Now
      If Ch Is Nothing OrElse Ch Is DBNull.Value Then Return CDate(Ch2)
      If Ch2 Is Nothing OrElse Ch2 Is DBNull.Value Then Return CDate(ch)
      If DateDiff(DateInterval.Day, Ch.date, Ch2.date) > 0 Then Return CDate(ch) Else Return CDate(ch2)
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Mirror of GetFirstDate for the latest date. A positive difference means ch2 is later, so ch2
  ''' is returned; on the same day ch wins.
  ''' </summary>
  Function GetLastDate() As Date
    Dim Com As New SqlCommand("SELECT Top 1 ChequeDate FROM AccChequeOutItemInfo WITH(NOLOCK) ORDER BY ChequeDate DESC", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Dim ch, ch2 As Object
      ch = Com.ExecuteScalar
      Com.CommandText = "SELECT Top 1 ChequeDate FROM AccChequeFree WITH(NOLOCK) ORDER BY ChequeDate DESC"
      ch2 = Com.ExecuteScalar
      If (Ch Is Nothing OrElse Ch Is DBNull.Value) AndAlso (Ch2 Is Nothing OrElse Ch2 Is DBNull.Value) Then Return Now
      If Ch Is Nothing OrElse Ch Is DBNull.Value Then Return CDate(Ch2)
      If Ch2 Is Nothing OrElse Ch2 Is DBNull.Value Then Return CDate(ch)
      If DateDiff(DateInterval.Day, Ch.date, Ch2.date) > 0 Then Return CDate(ch2) Else Return CDate(ch)
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Highest ChequeNo by the column's own ordering. When the table is empty, the integer 0 is
  ''' converted implicitly and returned as "0".
  ''' </summary>
  Function GetLastNumber() As String
    Dim Com As New SqlCommand("SELECT Top 1 ChequeNo FROM AccChequeOutItemInfo WITH(NOLOCK) ORDER BY ChequeNo DESC", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Dim ch As Object
      ch = Com.ExecuteScalar
      If ch Is Nothing OrElse ch Is DBNull.Value Then Return 0
      Return CStr(ch)
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Date of the most recently inserted item, chosen by highest ID rather than latest date. Returns
  ''' Now when there are no items.
  ''' </summary>
  Function GetLastRecDate() As Date
    Dim Com As New SqlCommand("SELECT Top 1 ChequeDate FROM AccChequeOutItemInfo WITH(NOLOCK) ORDER BY ID DESC", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Dim ch As Object
      ch = Com.ExecuteScalar
      If ch Is Nothing OrElse ch Is DBNull.Value Then Return Now
      Return CDate(ch)
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Cheque number of the highest-ID item, or "0" when the table is empty.
  ''' </summary>
  Function GetLastRecNumber() As String
    Dim Com As New SqlCommand("SELECT Top 1 ChequeNo FROM AccChequeOutItemInfo WITH(NOLOCK) ORDER BY ID DESC", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Dim ch As Object
      ch = Com.ExecuteScalar
      If ch Is Nothing OrElse ch Is DBNull.Value Then Return 0
      Return CStr(ch)
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' The argument is concatenated into the SQL as a column name of AccChequeOut. An empty table
  ''' gives NULL, which returns 0.
  ''' </summary>
  Private Function GetMax(ByVal Filed As String) As Integer
    Dim Com As New SqlCommand("SELECT Max(" & Filed & ") FROM AccChequeOut WITH(NOLOCK)", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Dim ch As Object
      ch = Com.ExecuteScalar
      If ch Is Nothing OrElse ch Is DBNull.Value Then Return 0
      Return CInt(ch)
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' ExecuteScalar takes the first row, so descending order yields the nearest smaller Number. With
  ''' Numbers 3, 5 and 8, passing 6 returns the ID of 5, and passing 3 returns -1.
  ''' </summary>
  Function GetPrevNumberID(ByVal Number As Integer) As Long
    Dim Com As New SqlCommand("SELECT ID FROM AccChequeOut WITH(NOLOCK) WHERE Number <" & Number & " ORDER BY Number DESC", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Dim ch As Object
      ch = Com.ExecuteScalar
      If ch Is Nothing OrElse ch Is DBNull.Value Then Return -1
      Return CLng(ch)
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Ascending order yields the nearest larger Number. With Numbers 3, 5 and 8, passing 6 returns
  ''' the ID of 8, and passing 8 returns -1.
  ''' </summary>
  Function GetNextNumberID(ByVal Number As Integer) As Long
    Dim Com As New SqlCommand("SELECT ID FROM AccChequeOut WITH(NOLOCK) WHERE Number >" & Number & " ORDER BY Number ASC", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Dim ch As Object
      ch = Com.ExecuteScalar
      If ch Is Nothing OrElse ch Is DBNull.Value Then Return -1
      Return CLng(ch)
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' READPAST skips rows locked by other transactions, while NOLOCK still sees them. So a row
  ''' missing under READPAST but present under NOLOCK is held elsewhere, for example by another
  ''' session's FillByID. A row that is absent entirely, or readable, returns False; locks held by
  ''' this object's own enlisted LockTrans do not count.
  ''' </summary>
  Function IsLocked(ByVal ID As Long) As Boolean
    Dim Com As New SqlCommand("", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Com.CommandText = "SELECT ID FROM AccChequeOut WITH(READPAST) WHERE ID=" & ID
      Dim ch As Object
      ch = Com.ExecuteScalar
      If ch Is Nothing OrElse ch Is DBNull.Value Then
        Com.CommandText = "SELECT ID FROM AccChequeOut WITH(NOLOCK) WHERE ID=" & ID
        ch = Com.ExecuteScalar
        If (ch IsNot Nothing AndAlso ch IsNot DBNull.Value) Then Return True
      End If
      Return False
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Most recently updated header, loaded into a standalone table. Returns Nothing when
  ''' AccChequeOut is empty.
  ''' </summary>
  Function GetLastCheque() As dsDoc.AccChequeOutRow
    Dim Com As New SqlCommand("SELECT TOP 1 * FROM AccChequeOut WITH(NOLOCK) ORDER BY UpdateDate DESC", Connection), dt As New dsDoc.AccChequeOutDataTable
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      dt.Load(Com.ExecuteReader(CommandBehavior.SequentialAccess), Data.LoadOption.OverwriteChanges)
      If dt.Count > 0 Then
        Return dt(0)
      Else
        Return Nothing
      End If
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Fills a fresh dsDoc and returns all of its header rows. The dataset itself is not handed back.
  ''' </summary>
  Function [Select](ByVal WhereStr As String) As dsDoc.AccChequeOutRow()
    Dim ds As New dsDoc
    [Select](WhereStr, ds)
    Return CType(ds.AccChequeOut.Select, AccChequeOutRow())
  End Function
  ''' <summary>
  ''' WhereStr is required; empty text leaves a bare WHERE and the query fails.
  ''' </summary>
  Sub [Select](ByVal WhereStr As String, ByVal ds As dsDoc)
    Dim Com As New SqlCommand("SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE " & WhereStr, Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      ds.AccChequeOut.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
    Finally
      CloseConn()
    End Try
  End Sub
  ''' <summary>
  ''' Loads the items of one ChequeInfoID into the AccChequeOut table with constraints off, so only
  ''' shared columns such as ChequeNo matter. It then builds a ChequeNo list through GetIDList.
  ''' </summary>
  Function GetUsedNumbers(ByVal ID As Long) As String
    Dim Com As New SqlCommand("SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE ChequeInfoID=" & ID & " Order By ChequeNo", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Using ds As New dsDoc
        ds.EnforceConstraints = False
        ds.AccChequeOut.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
        Dim Out As String = GetIDList(ds.AccChequeOut, "ChequeNo", False)
        ' "-1," is removed before a bare "-1" so that no stray comma remains. Remaining commas
        ' become the word separator, and the next line drops the first and last character of the
        ' text.
        Out = Out.Replace("-1,", "").Replace("-1", "").Replace(",", " و ")
        Return Out.Substring(1, Out.Length - 2)
      End Using
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Sets each cheque-info row's Title from the account list entry matching its four-part account
  ''' key. A null IsComplete becomes False. If the account is missing, the error is reported, Title
  ''' is left blank and the loop goes on to the next row.
  ''' </summary>
  Shared Sub SetChequeInfoTitle(ByVal dt As dsDoc.AccChequeInfoDataTable)
    For Each Row As dsDoc.AccChequeInfoRow In dt
      If Row.IsIsCompleteNull Then Row.IsComplete = False
      Dim List As dsAccounts.AccListRow = SharedData.FindAccListRow(Row.TotalID, Row.ControlID, Row.DetailID1, Row.DetailID2, True, False)
      If List Is Nothing Then
        ReportErrors(New Exception("خطای داخلی، حساب موجود نیست (" & Row.TotalID & "," & Row.ControlID & "," & Row.DetailID1 & "," & Row.DetailID2 & ")"), "", True)
        Row.Title = ""
      Else
        Row.Title = List.Title
      End If
    Next
  End Sub
  ''' <summary>
  ''' Reloads cheque-out data for reporting. The three cheque-out tables are always emptied, and the
  ''' whole dataset is emptied when Clear is set. AccChequeInfo is merged in again with its titles.
  ''' Document headers, and items whose Description contains a fixed word, load only when LoadDocs
  ''' is set and no headers are present yet, so they load once per dataset.
  ''' </summary>
  Sub Fill(ByVal ds As dsDoc, Optional ByVal Status As ChequeStatus = ChequeStatus.UnCashed Or ChequeStatus.Removed, _
    Optional ByVal Filter As String = "", Optional ByVal LoadDocs As Boolean = False, Optional ByVal Clear As Boolean = False)
    Dim Com As New SqlCommand("", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      ' The tables are loaded one at a time and document items come without a matching subset of
      ' headers, so constraint checks are turned off. They are not turned back on before
      ' returning.
      ds.EnforceConstraints = False
      If Clear Then ds.Clear()
      ds.AccChequeOut.Clear()
      ds.AccChequeOutDebit.Clear()
      ds.AccChequeOutItemInfo.Clear()
      Com.CommandText = "SELECT * FROM AccChequeInfo WITH(NOLOCK)"
      ds.AccChequeInfo.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
      SetChequeInfoTitle(ds.AccChequeInfo)
      If LoadDocs AndAlso ds.AccDocHeader.Count <= 0 Then
        Com.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK)"
        ds.AccDocHeader.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
        Com.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE Description Like '%چك%'"
        ds.AccDocItem.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
      End If
      ' Only an exact match with Removed or All skips the status filter. Any other value, flag
      ' combinations such as the default included, is written as its number and compared with
      ' Status=.
      If Status = ChequeStatus.Removed OrElse Status = ChequeStatus.All Then
        If Filter.Trim = "" Then
          Com.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK)"
          ds.AccChequeOut.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
          Com.CommandText = "SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK)"
          ds.AccChequeOutItemInfo.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
          Com.CommandText = "SELECT * FROM AccChequeOutDebit WITH(NOLOCK)"
          ds.AccChequeOutDebit.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
        Else
          ' Filter is written against item columns. Headers and debits are picked by ChequeOutID
          ' subqueries over the same filter, so all three tables describe the same cheques.
          Com.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE ID IN (SELECT ChequeOutID FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE " & Filter & ")"
          ds.AccChequeOut.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
          Com.CommandText = "SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE " & Filter
          ds.AccChequeOutItemInfo.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
          Com.CommandText = "SELECT * FROM AccChequeOutDebit WITH(NOLOCK) WHERE ChequeOutID in (SELECT ChequeOutID FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE " & Filter & ")"
          ds.AccChequeOutDebit.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
        End If
      Else
        If Filter.Trim = "" Then
          Com.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE ID in (SELECT ChequeOutID FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE Status=" & Status & ")"
          ds.AccChequeOut.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
          Com.CommandText = "SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE Status=" & Status
          ds.AccChequeOutItemInfo.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
          Com.CommandText = "SELECT * FROM AccChequeOutDebit WITH(NOLOCK) WHERE ChequeOutID in (SELECT ChequeOutID FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE Status=" & Status & ")"
          ds.AccChequeOutDebit.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
        Else
          Com.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE ID in (SELECT ChequeOutID FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE Status=" & Status & " AND " & Filter & ")"
          ds.AccChequeOut.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
          Com.CommandText = "SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE " & Filter & " AND Status=" & Status
          ds.AccChequeOutItemInfo.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
          Com.CommandText = "SELECT * FROM AccChequeOutDebit WITH(NOLOCK) WHERE ChequeOutID in (SELECT ChequeOutID FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE " & Filter & " AND Status=" & Status & ")"
          ds.AccChequeOutDebit.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
        End If
      End If
    Finally
      CloseConn()
    End Try
  End Sub
  ''' <summary>
  ''' Converts rows of ViewChequeFreeReport that have no cash document into ChequeList rows, in date
  ''' and number order. Only ds.ChequeList is cleared; Filter, when given, is ANDed onto the view
  ''' query.
  ''' </summary>
  Sub FillChequeFree(ByVal ds As dsDoc, Optional ByVal Filter As String = "", Optional ByVal Status As ChequeStatus = ChequeStatus.UnCashed Or ChequeStatus.Removed)
    Dim Com As New SqlCommand("SELECT * FROM ViewChequeFreeReport WITH(NOLOCK) WHERE CashDocItemID=0", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      ds.EnforceConstraints = False
      ds.ChequeList.Clear()
      Dim dt As New dsReports.AccChequeReportDataTable, Ticks As Long = Now.Ticks
      If Filter.Trim <> "" Then Com.CommandText &= " AND " & Filter
      dt.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
      dt.DefaultView.Sort = "ChequeDate, ChequeNo"
      Dim i As Int32 = 0, Row As dsAccounts.AccListRow
      ' With Shift held, rows whose debit account is missing or not a Checking account are deleted
      ' first. A deleted row drops out of the view, so i advances only when a row is kept.
      If My.Computer.Keyboard.ShiftKeyDown Then
        While i < dt.DefaultView.Count
          Dim dr As dsReports.AccChequeReportRow = CType(dt.DefaultView.Item(i).Row, dsReports.AccChequeReportRow)
          With dr
            Row = SharedData.FindAccListRow(.DebitTotalID, .DebitControlID, .DebitDetailID1, .DebitDetailID2, True, False)
            If Row Is Nothing OrElse Row.Type <> AccTypes.AccType.Checking Then dr.Delete() Else i += 1
          End With
        End While
        i = 0
      End If
      ' Each row's credit account is set to its own debit account. When the next row has the same
      ' Persian date, number and value, the pair becomes one Deposit row: it takes the next row's
      ' cash document and debit account, and the next row is deleted. For rows A, B and C where A
      ' matches B, i=0 merges A and deletes B, leaving A and C, so i=1 reaches C.
      While i < dt.DefaultView.Count
        Dim NewRow As dsReports.AccChequeReportRow = CType(dt.DefaultView.Item(i).Row, dsReports.AccChequeReportRow), NextRow As dsReports.AccChequeReportRow = Nothing
        NewRow.CreditTotalID = NewRow.DebitTotalID
        NewRow.CreditControlID = NewRow.DebitControlID
        NewRow.CreditDetailID1 = NewRow.DebitDetailID1
        NewRow.CreditDetailID2 = NewRow.DebitDetailID2
        If i < dt.DefaultView.Count - 1 Then
          NextRow = CType(dt.DefaultView.Item(i + 1).Row, dsReports.AccChequeReportRow)
          NextRow.CreditTotalID = NextRow.DebitTotalID
          NextRow.CreditControlID = NextRow.DebitControlID
          NextRow.CreditDetailID1 = NextRow.DebitDetailID1
          NextRow.CreditDetailID2 = NextRow.DebitDetailID2
          If NewRow.ChequeDatePer = NextRow.ChequeDatePer AndAlso NewRow.ChequeNo = NextRow.ChequeNo AndAlso NewRow.ChequeValue = NextRow.ChequeValue Then
            NewRow.CashDocItemID = NextRow.DocItemID
            NewRow.CashDocNumber = NextRow.DocNumber
            NewRow.CashItemDescription = NextRow.ItemDescription
            NewRow.DebitTotalID = NextRow.DebitTotalID
            NewRow.DebitControlID = NextRow.DebitControlID
            NewRow.DebitDetailID1 = NextRow.DebitDetailID1
            NewRow.DebitDetailID2 = NextRow.DebitDetailID2
            NewRow.Status = ChequeStatus.Deposit
            NextRow.Delete()
          End If
        End If
        With NewRow
          Row = SharedData.FindAccListRow(.DebitTotalID, .DebitControlID, .DebitDetailID1, .DebitDetailID2, True, False)
          ' Keys are the view row ID plus 10000000. The title comes from the final debit account,
          ' blank when that account is not found.
          Dim NewChequeRow As AccWinData.dsDoc.ChequeListRow = ds.ChequeList.AddChequeListRow(.ID + 10000000, _
                .DebitTotalID, .DebitControlID, .DebitDetailID1, .DebitDetailID2, _
                .CreditTotalID, .CreditControlID, .CreditDetailID1, .CreditDetailID2, _
                0, 0, 0, 0, "", If(Row Is Nothing, "", Row.Title), "", _
                .ChequeNo, .ChequeDatePer, .ChequeValue, 0, 0, False, .Description, _
                .ChequeDatePer, .Status, .ChequeDate, .CostCenter, .Project)
          NewChequeRow.SetBackColorNull()
          NewChequeRow.SetForeColorNull()
        End With
        i += 1
      End While
    Finally
      CloseConn()
    End Try
  End Sub
  ''' <summary>
  ''' Merges all cheque-info rows into ds without clearing it first, then fills their titles.
  ''' </summary>
  Sub FillChequeInfo(ByVal ds As dsDoc)
    Dim Com As New SqlCommand("", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Com.CommandText = "SELECT * FROM AccChequeInfo WITH(NOLOCK)"
      ds.AccChequeInfo.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
      SetChequeInfoTitle(ds.AccChequeInfo)
    Finally
      CloseConn()
    End Try
  End Sub
  ''' <summary>
  ''' Takes an edit lock on one cheque. Any earlier lock transaction is rolled back, and the
  ''' connection is reopened, closing even a borrowed one, before a new transaction begins. The
  ''' dataset is cleared and reloaded with the cheque, its items and debits, plus any rows whose ID
  ''' is 0.
  ''' </summary>
  Sub FillByID(ByVal ID As Long, ByVal ds As dsDoc)
    Dim Com As New SqlCommand("", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If LockTrans IsNot Nothing Then
      LockTrans.Rollback()
      LockTrans.Dispose()
      LockTrans = Nothing
    End If
    If Connection.State = ConnectionState.Open Then Connection.Close()
    Connection.Open()
    LockTrans = Connection.BeginTransaction(MyIsolation)
    Com.Transaction = LockTrans
    ds.Clear()
    ' Has no NOLOCK hint, so under ReadCommitted this read waits for rows another transaction is
    ' changing.
    Com.CommandText = "SELECT * FROM AccChequeInfo "
    ds.AccChequeInfo.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
    SetChequeInfoTitle(ds.AccChequeInfo)
    Com.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE ID=0 or ID=" & ID
    ds.AccChequeOut.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
    Com.CommandText = "SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE ID=0 OR ChequeOutID = " & ID
    ds.AccChequeOutItemInfo.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
    Com.CommandText = "SELECT * FROM AccChequeOutDebit WITH(NOLOCK) WHERE ID=0 OR ChequeOutID = " & ID
    ds.AccChequeOutDebit.Load(Com.ExecuteReader, Data.LoadOption.OverwriteChanges)
    SetDataAdapterTransaction(daChequeOut, LockTrans)
    SetConnection(daChequeOut, myConnection)
    ' The Description gains or loses one trailing space, so "abc" becomes "abc " and "abc "
    ' becomes "abc". This makes a real change every time, so the adapter issues an UPDATE that
    ' locks the row until Save or Clear ends LockTrans; IsLocked in other sessions detects that
    ' lock. The connection and transaction are left open on purpose. When the ID is not found, the
    ' transaction is still begun but no row is locked.
    Dim Row As AccChequeOutRow = ds.AccChequeOut.FindByID(ID)
    If Row IsNot Nothing Then
      Try
        If Row.Description.EndsWith(" ") Then
          Row.Description = Row.Description.Trim
        Else
          Row.Description &= " "
        End If
        daChequeOut.Update(ds.AccChequeOut)
      Finally
        SetConnection(daChequeOut)
      End Try
    End If
  End Sub
  ''' <summary>
  ''' DocItemIDs goes straight after IN, so it must be a parenthesised list such as "(12,15)".
  ''' Returns True when any header references one of those document items.
  ''' </summary>
  Function IsDocItemForAccChequeOut(ByVal DocItemIDs As String) As Boolean
    Dim Com As New SqlCommand("", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Com.CommandText = "SELECT Count(*) FROM AccChequeOut WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs
      Dim ch As Object
      ch = Com.ExecuteScalar
      If ch Is Nothing OrElse ch Is DBNull.Value Then
        Return False
      Else
        Return CInt(ch) > 0
      End If
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Same test against the cash document item of cheque items.
  ''' </summary>
  Function IsDocItemForCashedAccChequeOut(ByVal DocItemIDs As String) As Boolean
    Dim Com As New SqlCommand("", Connection)
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Com.CommandText = "SELECT Count(*) FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE CashDocItemID in " & DocItemIDs
      Dim ch As Object
      ch = Com.ExecuteScalar
      If ch Is Nothing OrElse ch Is DBNull.Value Then
        Return False
      Else
        Return CInt(ch) > 0
      End If
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Saves all three cheque-out tables in one transaction and always ends it. With no header rows
  ''' it returns without touching the connection. Without a pending LockTrans, the connection must
  ''' be closed, because Open on an open connection throws.
  ''' </summary>
  Sub Save(ByVal ds As dsDoc, ByVal Deleted As Boolean)
    If ds.AccChequeOut.Count <= 0 Then Exit Sub
    If LockTrans Is Nothing Then
      Connection.Open()
      LockTrans = Connection.BeginTransaction(MyIsolation)
    Else
      If Connection.State <> ConnectionState.Open Then
        ' A transaction whose connection has gone away is reported and left pending here; Clear or
        ' Dispose releases it.
        FenletorLib.AzMsgBox.Show("ارتباط با بانك اطلاعاتی وجود ندارد", "خطای داخلی")
        Exit Sub
      End If
    End If
    SetDataAdapterTransaction(daChequeOut, LockTrans)
    SetDataAdapterTransaction(daChequeOutDebit, LockTrans)
    SetDataAdapterTransaction(daChequeOutItemInfo, LockTrans)
    SetConnection(daChequeOut, myConnection)
    SetConnection(daChequeOutDebit, myConnection)
    SetConnection(daChequeOutItemInfo, myConnection)
    Try
      ' Deletions run child tables first (debits, then items, then headers), and inserts and
      ' updates run parents first. Either way, a child row never points at a header that is
      ' missing.
      If Deleted Then
        daChequeOutDebit.Update(ds.AccChequeOutDebit)
        daChequeOutItemInfo.Update(ds.AccChequeOutItemInfo)
        daChequeOut.Update(ds.AccChequeOut)
      Else
        daChequeOut.Update(ds.AccChequeOut)
        daChequeOutItemInfo.Update(ds.AccChequeOutItemInfo)
        daChequeOutDebit.Update(ds.AccChequeOutDebit)
      End If
      LockTrans.Commit()
    Catch ex As SqlException When ex.Number = -2
      ReportErrors(ex, "", True)
      azExceptionShow.Show(ex, "", " چك شماره" & ds.AccChequeOutItemInfo(0).ChequeNo & "توسط فرد دیگری اصلاح شده است." & vbCrLf & "لطفاً جهت انجام اصلاحات لازم، این مورد را گزارش نمایید.")
    Catch ex As Exception
      LockTrans.Rollback()
      azExceptionShow.Show(ex, "خطای ذخیره", "")
      ReportErrors(ex, "", True)
    Finally
      ' The lock always ends here and the connection is closed, even a borrowed one. Editing again
      ' needs a new FillByID.
      LockTrans.Dispose()
      LockTrans = Nothing
      Connection.Close()
      SetConnection(daChequeOut)
      SetConnection(daChequeOutDebit)
      SetConnection(daChequeOutItemInfo)
    End Try
  End Sub
  ''' <summary>
  ''' For each warehouse document, the remainder is the sum of TotalPrice in AccWarehouseDetails
  ''' minus the ChequeValue already issued against it with ForType 1. Only documents with a positive
  ''' remainder are kept, joined to AccWarehouse, and restricted to ForID. For example, a total of
  ''' 1000 with 400 in cheques leaves 600; with 1000 in cheques the document is dropped and the
  ''' function returns False.
  ''' </summary>
  Function FindForChequeOutInfo(ByVal ForType As Integer, ByVal PersonRow As dsAccounts.AccListRow, ByVal ForID As Long, ByRef Number As Integer, ByRef Warehouse As Integer, ByRef RemValue As Decimal) As Boolean
    Dim Com As New SqlCommand("", myConnection), DR As SqlDataReader
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Com.CommandText = "Select distinct  " + _
                        "Ware.InOROut, Ware.Number, Ware.Date, Ware.WarehouseID ,  Detail.* " + _
                        "from " + _
                        " (select Ware.ForID, Ware.TotalPrice, ISNULL(Cheque.ChequeValue,0) as ChequeValue, " + _
                        "Ware.TotalPrice-isnull(Cheque.ChequeValue,0) as Remainder " + _
                        " from " + _
                        "(select WarehouseID as ForID, sum(TotalPrice) as TotalPrice from AccWarehouseDetails WITH(NOLOCK) group by WarehouseID) as Ware " + _
                        "left outer join " + _
                        "(Select ForID, Sum(ChequeValue) as ChequeValue FROM AccChequeOutItemInfo WITH(NOLOCK) where ForID>0 and ForType=1 GROUP BY ForID) as Cheque " + _
                        "on Cheque.ForID = Ware.ForID " + _
                        "where TotalPrice>0 and (Ware.TotalPrice-isnull(Cheque.ChequeValue,0)) >0 ) Detail " + _
                        "left outer join " + _
                        "dbo.AccWarehouse as Ware on Detail.ForID=Ware.id where Detail.ForID=" & ForID
      ' Narrows the match to the person's four-part account key.
      If PersonRow IsNot Nothing Then
        Com.CommandText &= " AND PersonTotalID =" & PersonRow.TotalID
        Com.CommandText &= " AND PersonControlID =" & PersonRow.ControlID
        Com.CommandText &= " AND PersonDetailID1 =" & PersonRow.DetailID1
        Com.CommandText &= " AND PersonDetailID2 =" & PersonRow.DetailID2
      End If
      DR = Com.ExecuteReader
      If DR.Read Then
        ' Columns 0 to 3 are the AccWarehouse fields, and 4 to 7 are Detail's ForID, TotalPrice,
        ' ChequeValue and Remainder, so column 7 is the remainder.
        Number = IIf(DR.IsDBNull(1), 0, DR.Item(1))
        Warehouse = IIf(DR.IsDBNull(3), 0, DR.Item(3))
        RemValue = IIf(DR.IsDBNull(7), 0, DR.Item(7))
        DR.Close()
        Return True
      Else
        DR.Close()
        Return False
      End If
    Finally
      CloseConn()
    End Try
  End Function
  ''' <summary>
  ''' Runs the same remainder query over documents whose InOROut is 0 or 2 and whose remainder is at
  ''' least the incoming RemValue. For example, 500 lists only documents with 500 or more left. It
  ''' shows the rows with Number above 0 in a selection dialog and returns the user's choice through
  ''' the ByRef arguments.
  ''' </summary>
  Function FindForChequeOut(ByRef ForType As Integer, ByVal PersonRow As dsAccounts.AccListRow, ByRef ForID As Long, ByRef Num As Integer, ByRef Warehouse As Integer, ByRef RemValue As Decimal) As Boolean
    Dim Com As New SqlCommand("", myConnection), DR As SqlDataReader
    Com.CommandTimeout = com.Connection.ConnectionTimeout
    If OpenConn() Then Com.Transaction = LockTrans
    Try
      Com.CommandText = "Select distinct  " + _
                        "Ware.InOROut, Ware.Number, Ware.Date, Ware.WarehouseID ,  Detail.* " + _
                        "from " + _
                        " (select Ware.ForID, Ware.TotalPrice, ISNULL(Cheque.ChequeValue,0) as ChequeValue, " + _
                        "Ware.TotalPrice-isnull(Cheque.ChequeValue,0) as Remainder " + _
                        " from " + _
                        "(select WarehouseID as ForID, sum(TotalPrice) as TotalPrice from AccWarehouseDetails WITH(NOLOCK) group by WarehouseID) as Ware " + _
                        "left outer join " + _
                        "(Select ForID, Sum(ChequeValue) as ChequeValue FROM AccChequeOutItemInfo WITH(NOLOCK) where ForID>0 and ForType=1 GROUP BY ForID) as Cheque " + _
                        "on Cheque.ForID = Ware.ForID " + _
                        "where TotalPrice>0 and (Ware.TotalPrice-isnull(Cheque.ChequeValue,0)) >0 ) Detail " + _
                        "left outer join " + _
                        "dbo.AccWarehouse as Ware on Detail.ForID=Ware.id where ware.InOROut in (0,2) and Detail.Remainder >=" & RemValue
      If PersonRow IsNot Nothing Then
        Com.CommandText &= " AND PersonTotalID =" & PersonRow.TotalID
        Com.CommandText &= " AND PersonControlID =" & PersonRow.ControlID
        Com.CommandText &= " AND PersonDetailID1 =" & PersonRow.DetailID1
        Com.CommandText &= " AND PersonDetailID2 =" & PersonRow.DetailID2
      End If
      DR = Com.ExecuteReader
      Dim InOROut As Integer, Num2 As Integer, DateVal As Date, WarehouseID As Integer, ForID2 As Long, _
            PersonTotalID As Decimal, PersonControlID As Decimal, PersonDetailID1 As Decimal, PersonDetailID2 As Decimal, _
            ChequeValue As Decimal, RemValue2 As Decimal
      Dim Counter As Integer = 0, MyFor As New ChequeForSelect
      While DR.Read
        If DR.Item(1) > 0 Then
          Counter += 1
          InOROut = IIf(DR.IsDBNull(0), 0, DR.Item(0))
          Num2 = IIf(DR.IsDBNull(1), 0, DR.Item(1))
          DateVal = IIf(DR.IsDBNull(2), Date.Now.Date, DR.Item(2))
          WarehouseID = IIf(DR.IsDBNull(3), 0, DR.Item(3))
          ForID2 = IIf(DR.IsDBNull(4), 0, DR.Item(4))
          ChequeValue = IIf(DR.IsDBNull(5), 0, DR.Item(5))
          PersonTotalID = IIf(DR.IsDBNull(6), 0, DR.Item(6))
          RemValue2 = IIf(DR.IsDBNull(7), 0, DR.Item(7))
          Dim MyDate As New PersianDate(DateVal)
          ' The date is shown as a Persian date under the company's date settings. InOROut 0
          ' selects the first label and any other value the second.
          MyFor.dsoTemp.ForChequeSelect.AddForChequeSelectRow(IIf(InOROut = 0, "رسید", "اول دوره"), Num2, MyDate.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), WarehouseID, ChequeValue, CStr(PersonTotalID), RemValue2, CStr(ForID2), ForType)
        End If
      End While
      ' The reader is closed before the modal dialog opens. CloseConn in Finally still runs after
      ' the dialog returns.
      DR.Close()
      If MyFor.ShowDialog <> DialogResult.Cancel Then
        Num = MyFor.Number
        RemValue = MyFor.Remainder
        ForID = MyFor.ForID
        ForType = MyFor.ForType
        Warehouse = MyFor.Warehouse
        MyFor.Dispose()
        DR.Close()
        Return True
      Else
        MyFor.Dispose()
        ForType = ChequeType.None
        ForID = 0
        Num = 0
        RemValue = 0
        Return False
      End If
    Finally
      CloseConn()
    End Try
  End Function
#End Region

End Class
