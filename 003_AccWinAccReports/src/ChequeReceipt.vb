Imports AccWin.AccTools
Imports AccWin.AccTools.AccTypes
Imports FenletorLib

''' <summary>
''' Data access for cheque receipts (table AccChequeReceipt) and their items (AccChequeReceiptItem)
''' over one SqlConnection. Each query method calls OpenConn first and CloseConn in its Finally
''' block, so a connection that was closed before the call is closed again afterwards and one that
''' was already open stays open.
''' </summary>
Public Class ChequeReceipt
    Implements IDisposable

    ''' <summary>
    ''' True when a constructor obtained the connection itself through PublicValues.GetConnection.
    ''' Only then do Clear and Dispose close or dispose it; a connection handed to the third
    ''' constructor is never disposed here.
    ''' </summary>
    Private ConnIsMine As Boolean = False
    Protected disposed As Boolean = False

    Private myConnection As SqlClient.SqlConnection
    ''' <summary>
    ''' Written by OpenConn and read by CloseConn to restore the connection to its state before the
    ''' call. It is a single field, so it reflects only the most recent OpenConn.
    ''' </summary>
    Private ConnIsOpen As Boolean
    ''' <summary>
    ''' CmdMainText and CmdItemText are the SelectCommand texts for the adapters in UpdateMain,
    ''' FillByID and Save. In Save, SqlCommandBuilder derives the INSERT, UPDATE and DELETE
    ''' statements from them, so they must return each table's key column.
    ''' </summary>
    Private Const CmdMainText As String = "Select * from AccChequeReceipt"
    Private Const CmdItemText As String = "Select * from AccChequeReceiptItem"

    ' Implement IDisposable.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The guard makes a second Dispose call do nothing.
        If Not Me.disposed Then
            If disposing Then
                ' An owned connection is closed first and then disposed.
                Me.Clear()
                ' Dispose of your managed resources.
                If Me.ConnIsMine Then myConnection.Dispose()
            End If
        End If
        ' Set even when disposing is False, so a later Dispose(True) will not release the
        ' connection.
        disposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not make this method overridable.
        ' A derived class should not be able to override this method.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub


    ''' <summary>
    ''' Closes only an owned, open connection. The object stays usable afterwards, because each
    ''' later query reopens the connection through OpenConn.
    ''' </summary>
    Public Sub Clear()
        If ConnIsMine AndAlso myConnection.State = ConnectionState.Open Then
            myConnection.Close()
        End If
    End Sub

    Public Sub New()
        MyBase.New()
        ConnIsMine = True
        myConnection = PublicValues.GetConnection(240)
    End Sub

    Public Sub New(ByVal DataBaseName As String)
        MyBase.New()
        ConnIsMine = True
        myConnection = PublicValues.GetConnection(DataBaseName, 240)
    End Sub

    ''' <summary>
    ''' A borrowed connection is not disposed by Dispose. CloseConn can still close it after a query
    ''' if it was closed when that query began.
    ''' </summary>
    Public Sub New(ByVal Conn As SqlClient.SqlConnection)
        MyBase.New()
        ConnIsMine = False
        myConnection = Conn
    End Sub

    Private Sub CreateDataAdaptor()

    End Sub

    ''' <summary>
    ''' The setter swaps the connection without changing ConnIsMine. On an owning instance, Dispose
    ''' will therefore dispose whichever connection was assigned last.
    ''' </summary>
    Public Property Connection() As SqlClient.SqlConnection
        Get
            Return myConnection
        End Get
        Set(ByVal myConnection As SqlClient.SqlConnection)
            ' Me. is required because the parameter has the same name as the field; without it the
            ' value would be assigned to the parameter.
            Me.myConnection = myConnection
        End Set
    End Property

    ''' <summary>
    ''' Returns True and leaves the connection alone if it is already open. Otherwise it opens the
    ''' connection and records False in ConnIsOpen, which tells CloseConn to close it again.
    ''' </summary>
    Private Function OpenConn() As Boolean
        If Me.Connection.State = ConnectionState.Open Then
            ConnIsOpen = True
            Return True
        Else
            ConnIsOpen = False
            Me.Connection.Open()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Closes only a connection that OpenConn opened, so a connection the caller left open is not
    ''' closed under it.
    ''' </summary>
    Private Sub CloseConn()
        If (Not ConnIsOpen) Then
            Me.Connection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the number of AccChequeReceiptItem rows and passes the sum of their ChequeValue back
    ''' through SumValues. WhereStr is appended as raw SQL after " Where "; Nothing or whitespace
    ''' counts every row.
    ''' </summary>
    Public Function GetCount(ByRef SumValues As Decimal, Optional ByVal WhereStr As String = Nothing) As Integer
        ' CAST to DECIMAL without a precision gives SQL Server's default decimal(18,0), so
        ' SumValues is a whole number.
        Dim SCmd As New SqlClient.SqlCommand("SELECT Count(*) as Total, CAST(Sum(ChequeValue) as DECIMAL) as SumValues FROM AccChequeReceiptItem WITH(NOLOCK)", Connection)
        ' The command timeout is set to the connection-open timeout from the connection string.
        ' The same pattern is used throughout the class.
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        If WhereStr IsNot Nothing AndAlso WhereStr.Trim.Length > 0 Then
            SCmd.CommandText &= " Where " & WhereStr
        End If
        OpenConn()
        Try
            Using Rdr As SqlClient.SqlDataReader = SCmd.ExecuteReader(CommandBehavior.SingleRow)
            If Rdr.Read Then
                ' SumValues is set before column 0 is read because either Return below leaves the
                ' function. Sum is NULL when no rows match, which becomes 0 here.
                If Rdr.IsDBNull(1) Then SumValues = 0D Else SumValues = Rdr.GetDecimal(1)
                If Rdr.IsDBNull(0) Then Return 0
                Return Rdr.GetInt32(0)
            Else
                SumValues = 0
                Return 0
            End If
            End Using
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Convenience overload that discards the sum.
    ''' </summary>
    Public Function GetCount() As Integer
        Dim Zero As Decimal
        Return GetCount(Zero)
    End Function

    ''' <summary>
    ''' Filters on one day. The date is formatted with the invariant culture as yyyy/MM/dd, which
    ''' SQL Server style 111 parses. Equality matches only ChequeDate values at midnight of that
    ''' day. With UnCashed set, the filter also requires Status to equal ChequeStatus.UnCashed.
    ''' </summary>
    Public Function GetCount(ByRef SumValues As Decimal, ByVal ChequeDate As Date, Optional ByVal UnCashed As Boolean = False) As Integer
        If Not UnCashed Then
            Return GetCount(SumValues, "ChequeDate= Convert(datetime,'" & ChequeDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
        Else
            Return GetCount(SumValues, "ChequeDate= Convert(datetime,'" & ChequeDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Status=" & ChequeStatus.UnCashed)
        End If
    End Function

    ''' <summary>
    ''' Same filters as the previous overload but with &lt;=, so all earlier rows and rows at
    ''' midnight of the given day are counted.
    ''' </summary>
    Public Function GetCountUpto(ByRef SumValues As Decimal, ByVal ChequeDate As Date, Optional ByVal UnCashed As Boolean = False) As Integer
        If Not UnCashed Then
            Return GetCount(SumValues, "ChequeDate<= Convert(datetime,'" & ChequeDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
        Else
            Return GetCount(SumValues, "ChequeDate<= Convert(datetime,'" & ChequeDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Status=" & ChequeStatus.UnCashed)
        End If
    End Function


    ''' <summary>
    ''' Clears only the AccChequeReceipt table and reloads it. Filter follows " AND " directly, so
    ''' it must be a non-empty SQL condition.
    ''' </summary>
    Public Sub FillByFilter(ByVal ds As AccWinData.dsDoc, ByVal Filter As String)
        Dim Cmd As New SqlClient.SqlCommand("", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            ds.AccChequeReceipt.Clear()
            Cmd.CommandText = "SELECT * FROM AccChequeReceipt WITH(NOLOCK) WHERE ID>=0 AND " & Filter
            ds.AccChequeReceipt.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Does not clear the table first. With OverwriteChanges, a row already held with the same key
    ''' is replaced by the database values and any local edits to it are lost.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Dim SCmd As New SqlClient.SqlCommand("", Connection)
        OpenConn()
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        Try
            SCmd.CommandText = "SELECT * FROM AccChequeReceipt WITH(NOLOCK) WHERE ID=" & ID
            ds.AccChequeReceipt.Load(SCmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' SharedData.SetConnection(da, myConnection) runs before Update, and the one-argument call
    ''' runs in Finally, so the second call happens even when Update throws.
    ''' </summary>
    Public Sub UpdateMain(ByVal ds As AccWinData.dsDoc)
        Using da As New SqlClient.SqlDataAdapter(CmdMainText, myConnection)
            OpenConn()
            SharedData.SetConnection(da, myConnection)
            Try
                da.Update(ds.AccChequeReceipt)
            Finally
                SharedData.SetConnection(da)
                CloseConn()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Returns the earliest ChequeDate across AccChequeReceipt and AccChequeFree. If both tables
    ''' are empty it returns Now; if one is empty it returns the other table's value.
    ''' </summary>
    Public Function GetFirstDate() As Date
        Dim SCmd As New SqlClient.SqlCommand("SELECT Top 1 ChequeDate FROM AccChequeReceipt WITH(NOLOCK) ORDER BY ChequeDate ASC", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            Dim Rcpt As Object = SCmd.ExecuteScalar
            ' The same command is reused with new text, and the connection stays open between the
            ' two scalar reads.
            SCmd.CommandText = "SELECT Top 1 ChequeDate FROM AccChequeFree WITH(NOLOCK) ORDER BY ChequeDate ASC"
            Dim fre As Object = SCmd.ExecuteScalar

            If (Rcpt Is Nothing OrElse Rcpt Is DBNull.Value) AndAlso (fre Is Nothing OrElse fre Is DBNull.Value) Then Return Now

            If Rcpt Is Nothing OrElse Rcpt Is DBNull.Value Then Return CDate(fre)
            If fre Is Nothing OrElse fre Is DBNull.Value Then Return CDate(Rcpt)

            ' Compares whole days. For example, a receipt on day 10 and a free cheque on day 12
            ' give a difference of 2, which is greater than 0, so the receipt date is returned. On
            ' the same day the AccChequeFree value wins.
            If DateDiff(DateInterval.Day, Rcpt.date, fre.date) > 0 Then Return CDate(Rcpt)
            Return CDate(fre)
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetFirstDate using the latest dates. When both values fall on the same day, the
    ''' AccChequeReceipt value is returned.
    ''' </summary>
    Public Function GetLastDate() As Date
        Dim SCmd As New SqlClient.SqlCommand("SELECT Top 1 ChequeDate FROM AccChequeReceipt WITH(NOLOCK) ORDER BY ChequeDate DESC", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            Dim Rcpt As Object = SCmd.ExecuteScalar
            SCmd.CommandText = "SELECT Top 1 ChequeDate FROM AccChequeFree WITH(NOLOCK) ORDER BY ChequeDate DESC"
            Dim fre As Object = SCmd.ExecuteScalar

            If (Rcpt Is Nothing OrElse Rcpt Is DBNull.Value) AndAlso (fre Is Nothing OrElse fre Is DBNull.Value) Then Return Now

            If Rcpt Is Nothing OrElse Rcpt Is DBNull.Value Then Return CDate(fre)
            If fre Is Nothing OrElse fre Is DBNull.Value Then Return CDate(Rcpt)

            If DateDiff(DateInterval.Day, Rcpt.date, fre.date) > 0 Then Return CDate(fre)
            Return CDate(Rcpt)
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Filed is inserted into the SQL as a column expression. An empty table yields 0, and the
    ''' scalar is converted implicitly to Integer on return.
    ''' </summary>
    Private Function GetMax(ByVal Filed As String) As Integer
        Dim SCmd As New SqlClient.SqlCommand("SELECT Max(" & Filed & ") FROM AccChequeReceipt WITH(NOLOCK)", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            Dim Obj As Object = SCmd.ExecuteScalar
            If Obj Is Nothing OrElse Obj Is DBNull.Value Then Return 0 Else Return Obj
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' ExecuteScalar reads the first row, so the descending order picks the nearest lower Numbr.
    ''' For example, with Numbrs 3, 5 and 8 and Number 6, the ID of the row with Numbr 5 is
    ''' returned. Returns -1 when there is no lower Numbr.
    ''' </summary>
    Public Function GetPrevNumberID(ByVal Number As Integer) As Long
        Dim SCmd As New SqlClient.SqlCommand("SELECT ID FROM AccChequeReceipt WITH(NOLOCK) WHERE Numbr <" & Number & " ORDER BY Numbr DESC", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            Dim Obj As Object = SCmd.ExecuteScalar
            If Obj Is Nothing OrElse Obj Is DBNull.Value Then Return -1 Else Return Obj
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' With the same data and Number 6, ascending order returns the ID of the row with Numbr 8.
    ''' Returns -1 when there is no higher Numbr.
    ''' </summary>
    Public Function GetNextNumberID(ByVal Number As Integer) As Long
        Dim SCmd As New SqlClient.SqlCommand("SELECT ID FROM AccChequeReceipt WITH(NOLOCK) WHERE Numbr >" & Number & " ORDER BY Numbr ASC", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            Dim Obj As Object = SCmd.ExecuteScalar
            If Obj Is Nothing OrElse Obj Is DBNull.Value Then Return -1 Else Return Obj
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' READPAST skips rows locked by other transactions, while NOLOCK still sees them. A row
    ''' missing under READPAST but present under NOLOCK is therefore treated as locked. A row absent
    ''' under both, or visible under READPAST, gives False.
    ''' </summary>
    Public Function IsLocked(ByVal ID As Long) As Boolean
        Dim SCmd As New SqlClient.SqlCommand("", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            SCmd.CommandText = "SELECT ID FROM AccChequeReceipt WITH(READPAST) WHERE ID=" & ID
            Dim Obj As Object = SCmd.ExecuteScalar
            If Obj Is Nothing OrElse Obj Is DBNull.Value Then
                SCmd.CommandText = "SELECT ID FROM AccChequeReceipt WITH(NOLOCK) WHERE ID=" & ID
                Obj = SCmd.ExecuteScalar
                If Obj IsNot Nothing AndAlso Obj IsNot DBNull.Value Then Return True
                Return False
            End If
            Return False
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Loads the receipt with the highest Numbr into a standalone table and returns that row, or
    ''' Nothing when the table is empty.
    ''' </summary>
    Public Function GetLastReceipt() As AccWinData.dsDoc.AccChequeReceiptRow
        Dim SCmd As New SqlClient.SqlCommand("SELECT TOP 1 * FROM AccChequeReceipt WITH(NOLOCK) ORDER BY Numbr DESC", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        Dim dt As New AccWinData.dsDoc.AccChequeReceiptDataTable
        OpenConn()
        Try
            dt.Load(SCmd.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)
            If dt.Count > 0 Then Return dt(0) Else Return Nothing
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Uses a fresh dsDoc and returns every AccChequeReceipt row loaded into it. WhereStr must be a
    ''' non-empty SQL condition.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As AccWinData.dsDoc.AccChequeReceiptRow()
        Dim ds As New AccWinData.dsDoc
        [Select](WhereStr, ds)
        Return ds.AccChequeReceipt.Select()
    End Function


    ''' <summary>
    ''' Does not clear ds, so the new rows are merged by key into whatever rows it already holds.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As AccWinData.dsDoc)
        Dim SCmd As New SqlClient.SqlCommand("SELECT * FROM AccChequeReceipt WITH(NOLOCK) WHERE " & WhereStr, Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            ds.AccChequeReceipt.Load(SCmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the whole dataset, then loads the requested header together with any row having ID 0,
    ''' followed by that header's items and any item with ID 0.
    ''' </summary>
    Public Sub FillByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Using daChequeReceipt As New SqlClient.SqlDataAdapter(CmdMainText, myConnection)
            Using daChequeReceiptItem As New SqlClient.SqlDataAdapter(CmdItemText, myConnection)
                Dim SCmd As New SqlClient.SqlCommand("", myConnection)
                SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
                OpenConn()
                Try
                ds.Clear()
                SCmd.CommandText = "SELECT * FROM AccChequeReceipt WITH(NOLOCK) WHERE ID=0 or ID=" & ID
                ds.AccChequeReceipt.Load(SCmd.ExecuteReader, LoadOption.OverwriteChanges)
                SCmd.CommandText = "SELECT * FROM AccChequeReceiptItem WITH(NOLOCK) WHERE ID=0 OR ChequeReceiptID = " & ID
                ds.AccChequeReceiptItem.Load(SCmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' FindByID relies on ID being the typed table's primary key. It returns Nothing if
                ' the receipt does not exist, and in that case nothing is written.
                Dim Row As AccWinData.dsDoc.AccChequeReceiptRow = ds.AccChequeReceipt.FindByID(ID)
                If Row IsNot Nothing Then
                    Try
                        ' Toggles a trailing space on Description: a description that ends in a
                        ' space is trimmed at both ends, otherwise a space is appended. Either way
                        ' the row becomes Modified, so the following Update writes it on every
                        ' load.
                        If Row.Description.EndsWith(" ") Then
                            Row.Description = Row.Description.Trim
                        Else
                            Row.Description &= " "
                        End If
                        daChequeReceipt.Update(ds.AccChequeReceipt)
                    Finally
                        SharedData.SetConnection(daChequeReceipt)
                    End Try
                End If
                Finally
                    CloseConn()
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Clears ds, optionally loads document headers and matching document items, then loads
    ''' receipts and their items filtered by Status and Filter. Filter is joined with AND, so it
    ''' must be valid SQL when it is not blank.
    ''' </summary>
    Public Sub Fill(ByVal ds As AccWinData.dsDoc, Optional ByVal Status As ChequeStatus = ChequeStatus.All, Optional ByVal Filter As String = "", Optional LoadDocs As Boolean = False)
        Dim Cmd As New SqlClient.SqlCommand("", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            ds.Clear()
            If LoadDocs AndAlso ds.AccDocHeader.Count <= 0 Then
                Cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK)"
                ds.AccDocHeader.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' Loads the document items whose Description contains either of the literal
                ' phrases, plus the row with ID 0.
                Cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE Description Like N'%چك%' OR Description Like N'%در جریان وصول%' OR ID=0"
                ds.AccDocItem.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
            End If
            If Status = ChequeStatus.All Then
                If Filter.Trim = "" Then
                    ' Constraints are off while all headers and items load and are switched back
                    ' on afterwards. Re-enabling them throws ConstraintException if the loaded
                    ' rows break a constraint.
                    ds.EnforceConstraints = False
                    Cmd.CommandText = "SELECT * FROM AccChequeReceipt WITH(NOLOCK)"
                    ds.AccChequeReceipt.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    Cmd.CommandText = "SELECT * FROM AccChequeReceiptItem WITH(NOLOCK)"
                    ds.AccChequeReceiptItem.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    ds.EnforceConstraints = True
                Else
                    Cmd.CommandText = "SELECT * FROM AccChequeReceipt WITH(NOLOCK) WHERE " & Filter
                    ds.AccChequeReceipt.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    ' Items are limited by the same Filter through an IN subquery, so each loaded
                    ' item's header is among the loaded headers.
                    Cmd.CommandText = "SELECT * FROM AccChequeReceiptItem WITH(NOLOCK) WHERE ChequeReceiptID in (SELECT ID FROM AccChequeReceipt WITH(NOLOCK) WHERE " & Filter & ")"
                    ds.AccChequeReceiptItem.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
                End If
            Else
                Dim Filt As String = "Status=" & CInt(Status)
                ' UnCashed also takes Fraudulent cheques. The parentheses keep the OR intact when
                ' the condition is combined with Filter by AND below.
                If Status = ChequeStatus.UnCashed Then Filt = "(" & Filt & " OR Status=" & CInt(ChequeStatus.Fraudulent) & ")"
                If Filter.Trim = "" Then
                    Cmd.CommandText = "SELECT * FROM AccChequeReceipt WITH(NOLOCK) WHERE " & Filt
                    ds.AccChequeReceipt.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    Cmd.CommandText = "SELECT * FROM AccChequeReceiptItem WITH(NOLOCK) WHERE ChequeReceiptID in (SELECT ID FROM AccChequeReceipt WITH(NOLOCK) WHERE " & Filt & ")"
                    ds.AccChequeReceiptItem.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
                Else
                    Cmd.CommandText = "SELECT * FROM AccChequeReceipt WITH(NOLOCK) WHERE " & Filter & " AND " & Filt
                    ds.AccChequeReceipt.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    Cmd.CommandText = "SELECT * FROM AccChequeReceiptItem WITH(NOLOCK) WHERE ChequeReceiptID in (SELECT ID FROM AccChequeReceipt WITH(NOLOCK) WHERE " & Filter & " AND " & Filt & ")"
                    ds.AccChequeReceiptItem.Load(Cmd.ExecuteReader, LoadOption.OverwriteChanges)
                End If
            End If
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Builds ds.ChequeList from ViewChequeFreeReport rows with CashDocItemID=1, optionally
    ''' narrowed by Filter. Adjacent matching rows are merged into one cashed entry, and each
    ''' remaining row becomes one ChequeList row.
    ''' </summary>
    Public Sub FillChequeFree(ByVal ds As AccWinData.dsDoc, Optional Filter As String = "", Optional ByVal Status As ChequeStatus = ChequeStatus.All)
        Dim SCmd As New SqlClient.SqlCommand("SELECT * FROM ViewChequeFreeReport WITH(NOLOCK) WHERE CashDocItemID=1", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            ' EnforceConstraints is left False when this method returns.
            ds.EnforceConstraints = False
            ds.ChequeList.Clear()
            Dim RptTbl As New AccWinData.dsReports.AccChequeReportDataTable
            If Filter.Trim <> "" Then
                SCmd.CommandText &= " AND " & Filter
            End If

            RptTbl.Load(SCmd.ExecuteReader, LoadOption.OverwriteChanges)
            RptTbl.DefaultView.Sort = ""

            Dim I As Integer = 0
            ' While the Shift key is held, the method keeps only rows whose debit account is found
            ' and has Type 1; all other rows are deleted.
            If My.Computer.Keyboard.ShiftKeyDown Then
                Do While I < RptTbl.DefaultView.Count
                    Dim r As AccWinData.dsReports.AccChequeReportRow = CType(RptTbl.DefaultView.Item(I).Row, AccWinData.dsReports.AccChequeReportRow)
                    With r
                        Dim accList As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(.DebitTotalID, .DebitControlID, .DebitDetailID1, .DebitDetailID2, True, False) ' در محاسبه گردش
                        If accList IsNot Nothing AndAlso accList.Type = 1 Then
                            I += 1
                        Else
                            r.Delete()
                        End If
                    End With
                Loop
            End If
            ' After sorting by ChequeDate, ChequeNo and ID, rows that belong together sit next to
            ' each other.
            RptTbl.DefaultView.Sort = "ChequeDate, ChequeNo, ID"
            I = 0
            Do While I < RptTbl.DefaultView.Count
                Dim r As AccWinData.dsReports.AccChequeReportRow = CType(RptTbl.DefaultView.Item(I).Row, AccWinData.dsReports.AccChequeReportRow)
                Dim r2 As AccWinData.dsReports.AccChequeReportRow = Nothing
                I += 1
                If I < RptTbl.DefaultView.Count Then
                    r2 = CType(RptTbl.DefaultView.Item(I).Row, AccWinData.dsReports.AccChequeReportRow)
                    ' A match requires the same ChequeDatePer, ChequeNo and ChequeValue. The
                    ' follower's document item, number and description fill r's cash fields, and
                    ' its debit accounts fill r's credit accounts. For example, in sorted rows A,
                    ' B, C where A matches B: B is deleted, the view becomes A, C, and I=1 now
                    ' points at C. Each row therefore absorbs at most one follower.
                    If r.ChequeDatePer = r2.ChequeDatePer AndAlso r.ChequeNo = r2.ChequeNo AndAlso r.ChequeValue = r2.ChequeValue Then
                        r.CashDocItemID = r2.DocItemID
                        r.CashDocNumber = r2.DocNumber
                        r.CashItemDescription = r2.ItemDescription
                        r.CreditTotalID = r2.DebitTotalID
                        r.CreditControlID = r2.DebitControlID
                        r.CreditDetailID1 = r2.DebitDetailID1
                        r.CreditDetailID2 = r2.DebitDetailID2
                        r.Status = ChequeStatus.Cashed
                        r2.Delete()
                    End If
                End If
                With r
                    Dim accList As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(.DebitTotalID, .DebitControlID, .DebitDetailID1, .DebitDetailID2, True, False) ' در محاسبه گردش
                    ' The ChequeList ID is the source ID plus 10,000,000. ChequeDatePer is passed
                    ' in two argument positions, and the title is blank when no account row is
                    ' found.
                    Dim p As AccWinData.dsDoc.ChequeListRow = ds.ChequeList.AddChequeListRow(.ID + 10000000L, .DebitTotalID, .DebitControlID, .DebitDetailID1, .DebitDetailID2, .CreditTotalID, .CreditControlID, .CreditDetailID1, .CreditDetailID2, 0, 0, 0, 0, If(accList IsNot Nothing, accList.Title, ""), "", "", .ChequeNo, .ChequeDatePer, .ChequeValue, 0, 0, False, .Description, .ChequeDatePer, .Status, .ChequeDate, .CostCenter, .Project)
                    p.SetBackColorNull()
                    p.SetForeColorNull()
                End With
            Loop
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' DocItemIDs follows IN directly, so it must be a parenthesised SQL list such as (12,15).
    ''' Returns True when any receipt references one of those items.
    ''' </summary>
    Public Function IsDocItemForAccChequeReceipt(ByVal DocItemIDs As String) As Boolean
        Dim SCmd As New SqlClient.SqlCommand("", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            SCmd.CommandText = "SELECT Count(*) FROM AccChequeReceipt WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs
            Dim Obj As Object = SCmd.ExecuteScalar
            If Obj Is Nothing OrElse Obj Is DBNull.Value Then Return False
            Return CInt(Obj) > 0
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Same check against CashDocItemID, the document item that cashed the cheque.
    ''' </summary>
    Public Function IsDocItemForCashedAccChequeReceipt(ByVal DocItemIDs As String) As Boolean
        Dim SCmd As New SqlClient.SqlCommand("", Connection)
        SCmd.CommandTimeout = SCmd.Connection.ConnectionTimeout
        OpenConn()
        Try
            SCmd.CommandText = "SELECT Count(*) FROM AccChequeReceipt WITH(NOLOCK) WHERE CashDocItemID in " & DocItemIDs
            Dim Obj As Object = SCmd.ExecuteScalar
            If Obj Is Nothing OrElse Obj Is DBNull.Value Then Return False
            Return CInt(Obj) > 0
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the ID of the document header with Numbr DocNum, looking in ds first and then in the
    ''' database. Returns 0 when the header is found in neither place. A header loaded from the
    ''' database stays in ds.AccDocHeader for later calls.
    ''' </summary>
    Public Function AddDocHeader(ByVal DocNum As Long, ByVal ds As AccWinData.dsDoc) As Long
        Dim Cmd As New SqlClient.SqlCommand("", Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        Dim rows As AccWinData.dsDoc.AccDocHeaderRow() = ds.AccDocHeader.Select("Numbr=" & DocNum)
        If rows.Length <= 0 Then
            OpenConn()
            Try
                Cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE Numbr=" & DocNum
                Dim LastCnt As Integer = ds.AccDocHeader.Count
                ' SingleRow loads at most one header even if several rows share the same Numbr.
                ' The count check then tells whether a row arrived, and that row is the last one
                ' in the table.
                ds.AccDocHeader.Load(Cmd.ExecuteReader(CommandBehavior.SingleRow), LoadOption.OverwriteChanges)
                If ds.AccDocHeader.Count > LastCnt Then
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
    ''' Writes the pending changes in both tables. It does nothing when ds holds no receipt header.
    ''' DataAdapter.Update opens a closed connection itself, so OpenConn is not called here.
    ''' </summary>
    Public Sub Save(ByVal ds As AccWinData.dsDoc, ByVal Deleted As Boolean)
        If ds.AccChequeReceipt.Count <= 0 Then Return
        ' Create the data adapters for the receipt and item tables.
        Using daMain As New SqlClient.SqlDataAdapter(CmdMainText, myConnection)
            Using daItem As New SqlClient.SqlDataAdapter(CmdItemText, myConnection)
                ' Create the command builders.
                Using cbDoerItems As New SqlClient.SqlCommandBuilder(daMain)
                    Using cbDoerMembership As New SqlClient.SqlCommandBuilder(daItem)
                        Try
                            ' For deletions, items are written before their header so that rows
                            ' referring to the header through ChequeReceiptID are removed first.
                            ' Otherwise headers are written first so that new items have their
                            ' header in place.
                            If Deleted Then
                                daItem.Update(ds.AccChequeReceiptItem)
                                daMain.Update(ds.AccChequeReceipt)
                            Else
                                daMain.Update(ds.AccChequeReceipt)
                                daItem.Update(ds.AccChequeReceiptItem)
                            End If
                        Catch ex As SqlClient.SqlException When ex.Number = -2
                            Common.ReportErrors(ex, "", True)
                            azExceptionShow.Show(ex, "", " رسید چک شماره" & ds.AccChequeReceipt(0).Numbr & "توسط فرد دیگری اصلاح شده است." & vbCrLf & "لطفاً جهت انجام اصلاحات لازم، این مورد را گزارش نمایید.")
                        Catch ex As Exception
                            azExceptionShow.Show(ex, "خطای ذخیره", "")
                            Common.ReportErrors(ex, "", True)
                        Finally
                            ' Closes the connection unconditionally, including one the caller had
                            ' opened, unlike CloseConn.
                            Connection.Close()
                        End Try
                    End Using
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Deletes AccChequeReceiptItem rows whose header has Status 0 and returns the number of rows
    ''' deleted. It returns 0 when the first command reports 0 or when any exception occurs.
    ''' </summary>
    Public Function ClearErrors() As Integer
        Dim CMM As New SqlClient.SqlCommand("select id From AccChequeReceiptItem WITH(NoLock) WHERE ChequeReceiptID IN (Select ID from AccChequeReceipt WITH(NoLock) where status=0)", Connection)
        ' A 3-second timeout applies here, unlike the connection-derived timeout used elsewhere in
        ' the class.
        CMM.CommandTimeout = 3
        Dim Results As Object
        OpenConn()
        Try
            Results = CMM.ExecuteNonQuery
            If Results Is Nothing OrElse Results Is DBNull.Value Then Return 0
            If CInt(Results) = 0 Then Return 0
            CMM.CommandText = "DELETE AccChequeReceiptItem where id in (select id From AccChequeReceiptItem WITH(NoLock) WHERE ChequeReceiptID IN (Select ID from AccChequeReceipt WITH(NoLock) where status=0))"
            Results = CMM.ExecuteNonQuery
            If Results Is Nothing OrElse Results Is DBNull.Value Then Return 0
            Return Results

        Catch ex As Exception
        Finally
            CloseConn()
        End Try
        ' Reached only after an exception, which is swallowed, so the caller sees 0 in that case.
        Return 0
    End Function

End Class
