Imports System.Data.SqlClient
Imports AccWinData

''' <summary>
''' What the forms share while the program runs: the main connection to the company's database,
''' the company's configuration, the chart of accounts (dsoAccounts.AccList and its tables), the
''' voucher and application data sets, and the data adapters of the program's tables.
''' </summary>
Public Module SharedData

#Region " Data "
    ''' <summary>The connection the shared adapters use; the start opens it from its settings (Open).</summary>
    Public MainConnection As New SqlConnection
    ' The adapters by table, and the columns of each table (read once); declared before the adapters.
    Private ReadOnly Adapters As New Dictionary(Of String, SqlDataAdapter)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly DbColumns As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    ''' <summary>The company's configuration, read by LoadConfiguration.</summary>
    Public AppConfig As New AccConfigurationValues
    ''' <summary>The chart of accounts: AccList (every account of the four levels) and the level tables.</summary>
    Public dsoAccounts As New dsAccounts
    ''' <summary>Vouchers and what is written with them.</summary>
    Public dsoDoc As New dsDoc
    ''' <summary>Small lists and the other tables of the application.</summary>
    Public dsoApp As New dsApplication

    ' The adapters of the program's tables: "SELECT * FROM" the table; their insert, update and
    ' delete commands are made for each row from the table's columns (see NewAdapter).
    ' Total 0 and control 0, which hold the cost centers and projects (AccList rows (0, 0, ID, 0), as
    ' SetSelected(0, 0, ID, 0) chooses them), are added to the chart as it is read. They are not in the
    ' database, where an ID of 0 is no account.
    Public daTotal As SqlDataAdapter = NewAdapter("AccTotal", "SELECT * FROM AccTotal WITH(NOLOCK) UNION ALL SELECT 0, N'0', N'مراکز هزینه و پروژه‌ها', 0, 2, NULL, 0, 0, 0, GETDATE(), 0, NULL, N''")
    Public daControl As SqlDataAdapter = NewAdapter("AccControl", "SELECT * FROM AccControl WITH(NOLOCK) UNION ALL SELECT 0, N'0', N'مراکز هزینه و پروژه‌ها', 0, 2, NULL, 0, 0, GETDATE(), 0, CAST(1 AS bit), NULL, N''")
    Public daDetail As SqlDataAdapter = NewAdapter("AccDetail")
    Public daTotalControl As SqlDataAdapter = NewAdapter("AccTotalControl")
    Public daControlDetail As SqlDataAdapter = NewAdapter("AccControlDetail")
    Public daDetailDetail As SqlDataAdapter = NewAdapter("AccDetailDetail")
    Public daCommittee As SqlDataAdapter = NewAdapter("AccCommittee")
    Public daPersonInfo As SqlDataAdapter = NewAdapter("AccPersonInfo")
    Public daWarehouseInfo As SqlDataAdapter = NewAdapter("AccWarehouseInfo")
    Public daAccValuesInDocs As SqlDataAdapter = NewAdapter("AccValuesInDocs",
        "SELECT TotalID, ControlID, DetailID1, DetailID2, SUM(Debit) AS Debit, SUM(Credit) AS Credit FROM AccDocItem WITH(NOLOCK) GROUP BY TotalID, ControlID, DetailID1, DetailID2")
    Public daDocHeader As SqlDataAdapter = NewAdapter("AccDocHeader")
    Public daDocItem As SqlDataAdapter = NewAdapter("AccDocItem")
    Public daDocAttach As SqlDataAdapter = NewAdapter("AccDocAttach")
    Public daPayedFor As SqlDataAdapter = NewAdapter("AccPaiedFor")
    Public daSelAndBuyForm1 As SqlDataAdapter = NewAdapter("AccSelAndBuyForm1")
    Public daSmallLists As SqlDataAdapter = NewAdapter("SmallLists")
    Public daMelliCards As SqlDataAdapter = NewAdapter("MelliCards")
    Public daUserNotes As SqlDataAdapter = NewAdapter("UserNotes")
    Public daFactor As SqlDataAdapter = NewAdapter("AccFactor")
    Public daFactorDetail As SqlDataAdapter = NewAdapter("AccFactorDetail")
    Public daSellFactor As SqlDataAdapter = NewAdapter("AccSellFactor")
    Public daSellFactorShip As SqlDataAdapter = NewAdapter("AccSellFactorShip")
    Public daSellFactorTrucks As SqlDataAdapter = NewAdapter("AccSellFactorTrucks")
    Public daWarehouse As SqlDataAdapter = NewAdapter("AccWarehouse")
    Public daWarehouseDetails As SqlDataAdapter = NewAdapter("AccWarehouseDetails")
    Public daWarehouseDelivery As SqlDataAdapter = NewAdapter("AccWarehouseDelivery")
    Public daWareCount As SqlDataAdapter = NewAdapter("WareCount")
    Public daChequeIn As SqlDataAdapter = NewAdapter("AccChequeIn")
    Public daChequeInCredit As SqlDataAdapter = NewAdapter("AccChequeInCredit")
    Public daChequeInOwner As SqlDataAdapter = NewAdapter("AccChequeInOwner")
    Public daChequeOut As SqlDataAdapter = NewAdapter("AccChequeOut")
    Public daChequeOutDebit As SqlDataAdapter = NewAdapter("AccChequeOutDebit")
    Public daChequeOutItemInfo As SqlDataAdapter = NewAdapter("AccChequeOutItemInfo")
    Public daChequeFree As SqlDataAdapter = NewAdapter("AccChequeFree")
    Public daChequeInfo As SqlDataAdapter = NewAdapter("AccChequeInfo")
#End Region

#Region " Start-up "
    ''' <summary>
    ''' Opens the main connection to the company's database. The connection string is also kept
    ''' in PublicValues.ConnectionString (for PublicValues.GetConnection) and handed to the typed
    ''' TableAdapters (AccWinData.DataSettings).
    ''' </summary>
    Public Sub Open(ByVal ConnectionString As String)
        PublicValues.ConnectionString = ConnectionString
        DataSettings.ConnectionString = ConnectionString
        If MainConnection.State <> ConnectionState.Closed Then MainConnection.Close()
        MainConnection.ConnectionString = ConnectionString
        ' Opened once to check the settings, then closed: each job opens it as it needs it.
        MainConnection.Open()
        MainConnection.Close()
        For Each da As SqlDataAdapter In Adapters.Values
            SetConnection(da)
        Next
    End Sub

    ''' <summary>Reads the company's configuration (AppConfig) from the database.</summary>
    Public Sub LoadConfiguration()
        AppConfig.Load(MainConnection)
    End Sub

    ''' <summary>
    ''' Signs a user in: reads the user's row of SecUser by user name and sets PublicValues.CurUser
    ''' (ID, Title and Access). False when there is no such user.
    ''' </summary>
    Public Function SetCurrentUser(ByVal UserName As String) As Boolean
        Using com As New SqlCommand("SELECT ID, UserName, Title, Access FROM SecUser WHERE UserName=@UserName", MainConnection)
            com.Parameters.AddWithValue("@UserName", UserName)
            Dim WasOpen As Boolean = MainConnection.State = ConnectionState.Open
            If Not WasOpen Then MainConnection.Open()
            Try
                Using rd As SqlDataReader = com.ExecuteReader
                    If Not rd.Read Then Return False
                    Dim User As New PublicValues.UserInfo
                    User.ID = CInt(rd("ID"))
                    User.UserName = CStr(rd("UserName")).Trim
                    User.Title = CStr(rd("Title")).Trim
                    If Not IsDBNull(rd("Access")) Then ReadAccess(User.Access, CStr(rd("Access")))
                    PublicValues.CurUser = User
                    Threading.Thread.CurrentPrincipal = New System.Security.Principal.GenericPrincipal(New AccIIdentity(User), Nothing)
                    Return True
                End Using
            Finally
                If Not WasOpen Then MainConnection.Close()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Reads a user's rights as SecUser.Access holds them: "Name=Value" pairs separated by ";"
    ''' (e.g. "Reports=786432;Warehouses=1و3"), one pair per field of UserAccess.
    ''' </summary>
    Private Sub ReadAccess(ByVal Access As PublicValues.UserAccess, ByVal Text As String)
        For Each Pair As String In Text.Split(";"c)
            Dim i As Integer = Pair.IndexOf("="c)
            If i <= 0 Then Continue For
            Dim f = GetType(PublicValues.UserAccess).GetField(Pair.Substring(0, i).Trim)
            If f Is Nothing Then Continue For
            Dim Value As String = Pair.Substring(i + 1).Trim
            If f.FieldType Is GetType(String) Then
                f.SetValue(Access, Value)
            Else
                f.SetValue(Access, CLng(Val(Value)))
            End If
        Next
    End Sub
#End Region

#Region " Adapters "

    ''' <summary>
    ''' An adapter of a table: its select command reads the table (or SelectText), and when it
    ''' updates, each changed row gets an INSERT, UPDATE or DELETE of the table's own columns, keyed
    ''' by ID; an inserted row reads back its new ID.
    ''' </summary>
    Private Function NewAdapter(ByVal Table As String, Optional ByVal SelectText As String = Nothing) As SqlDataAdapter
        Dim da As New SqlDataAdapter(If(SelectText, "SELECT * FROM " & Table & " WITH(NOLOCK)"), MainConnection)
        da.TableMappings.Add("Table", Table)
        AddHandler da.RowUpdating, Sub(sender, e) MakeRowCommand(Table, e)
        Adapters(Table) = da
        Return da
    End Function

    ''' <summary>The columns the database table has (read once).</summary>
    Private Function TableColumns(ByVal Table As String, ByVal Connection As SqlConnection, ByVal Transaction As SqlTransaction) As List(Of String)
        SyncLock DbColumns
            Dim Cols As List(Of String) = Nothing
            If DbColumns.TryGetValue(Table, Cols) Then Return Cols
            Cols = New List(Of String)
            Dim WasClosed As Boolean = Connection.State = ConnectionState.Closed
            If WasClosed Then Connection.Open()
            Try
                Using com As New SqlCommand("SELECT TOP 0 * FROM " & Table, Connection, Transaction)
                    Using rd As SqlDataReader = com.ExecuteReader
                        For i As Integer = 0 To rd.FieldCount - 1
                            Cols.Add(rd.GetName(i))
                        Next
                    End Using
                End Using
            Finally
                If WasClosed Then Connection.Close()
            End Try
            DbColumns(Table) = Cols
            Return Cols
        End SyncLock
    End Function

    Private Sub MakeRowCommand(ByVal Table As String, ByVal e As SqlRowUpdatingEventArgs)
        Dim AdapterCommand As SqlCommand = e.Command
        Dim da As SqlDataAdapter = Adapters(Table)
        Dim cn As SqlConnection = If(AdapterCommand IsNot Nothing, AdapterCommand.Connection, da.SelectCommand.Connection)
        Dim tr As SqlTransaction = If(AdapterCommand IsNot Nothing, AdapterCommand.Transaction, da.SelectCommand.Transaction)
        If cn Is Nothing Then cn = da.SelectCommand.Connection
        If tr Is Nothing Then tr = da.SelectCommand.Transaction
        Dim Row As DataRow = e.Row
        Dim DbCols As List(Of String) = TableColumns(Table, cn, tr)
        Dim Cols As New List(Of DataColumn)
        For Each c As DataColumn In Row.Table.Columns
            If c.Expression = "" AndAlso DbCols.Exists(Function(n) n.Equals(c.ColumnName, StringComparison.OrdinalIgnoreCase)) Then Cols.Add(c)
        Next
        Dim Key As DataColumn = Row.Table.Columns("ID")
        Dim com As New SqlCommand("", cn, tr)
        com.CommandTimeout = If(AdapterCommand IsNot Nothing, AdapterCommand.CommandTimeout, 240)
        Select Case e.StatementType
            Case StatementType.Insert
                Dim Names As New List(Of String), Values As New List(Of String)
                For Each c As DataColumn In Cols
                    If c Is Key Then Continue For
                    If Row.IsNull(c) Then Continue For
                    Names.Add("[" & c.ColumnName & "]")
                    Values.Add("@p" & Values.Count)
                    com.Parameters.AddWithValue("@p" & (Values.Count - 1), Row(c))
                Next
                com.CommandText = "INSERT INTO " & Table & " (" & String.Join(", ", Names) & ") VALUES (" & String.Join(", ", Values) & ")"
                If Key IsNot Nothing Then
                    com.CommandText &= "; SELECT * FROM " & Table & " WHERE ID = SCOPE_IDENTITY()"
                    com.UpdatedRowSource = UpdateRowSource.FirstReturnedRecord
                Else
                    com.UpdatedRowSource = UpdateRowSource.None
                End If
            Case StatementType.Update
                If Key Is Nothing Then Return
                Dim Sets As New List(Of String)
                For Each c As DataColumn In Cols
                    If c Is Key Then Continue For
                    Sets.Add("[" & c.ColumnName & "] = @p" & Sets.Count)
                    com.Parameters.AddWithValue("@p" & (Sets.Count - 1), Row(c))
                Next
                com.CommandText = "UPDATE " & Table & " SET " & String.Join(", ", Sets) & " WHERE ID = @Original_ID"
                com.Parameters.AddWithValue("@Original_ID", Row(Key, DataRowVersion.Original))
                com.UpdatedRowSource = UpdateRowSource.None
            Case StatementType.Delete
                If Key Is Nothing Then Return
                com.CommandText = "DELETE FROM " & Table & " WHERE ID = @Original_ID"
                com.Parameters.AddWithValue("@Original_ID", Row(Key, DataRowVersion.Original))
                com.UpdatedRowSource = UpdateRowSource.None
            Case Else
                Return
        End Select
        For Each p As SqlParameter In com.Parameters
            If p.Value Is Nothing Then p.Value = DBNull.Value
        Next
        e.Command = com
    End Sub

    ''' <summary>Points an adapter's commands at a connection (the main connection when none is given), with no transaction.</summary>
    Public Sub SetConnection(ByVal da As SqlDataAdapter, Optional ByVal Connection As SqlConnection = Nothing)
        If da Is Nothing Then Return
        If Connection Is Nothing Then Connection = MainConnection
        For Each com As SqlCommand In {da.SelectCommand, da.InsertCommand, da.UpdateCommand, da.DeleteCommand}
            If com IsNot Nothing Then
                If com.Transaction IsNot Nothing AndAlso com.Transaction.Connection IsNot Connection Then com.Transaction = Nothing
                com.Connection = Connection
            End If
        Next
    End Sub
#End Region

#Region " Chart of accounts "
    ''' <summary>The AccList row of an account given by its four IDs; Nothing when there is none.</summary>
    ''' <param name="AllowParent">When the account itself is not in the list, its nearest parent (the same IDs with the lowest levels cleared) is given.</param>
    ''' <param name="ActiveOnly">Rows of inactive accounts (Active = False) are passed over.</param>
    Public Function FindAccListRow(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long,
                                   Optional ByVal AllowParent As Boolean = False, Optional ByVal ActiveOnly As Boolean = False) As dsAccounts.AccListRow
        Dim IDs() As Long = {TotalID, ControlID, DetailID1, DetailID2}
        For Level As Integer = 3 To 0 Step -1
            If Level < 3 AndAlso Not AllowParent Then Exit For
            If Level < 3 Then IDs(Level + 1) = 0
            ' All four 0 is no account (the chart's total 0 only holds the cost centers and projects).
            If IDs.All(Function(ID) ID = 0) Then Exit For
            For Each r As dsAccounts.AccListRow In dsoAccounts.AccList.Rows
                If r.RowState = DataRowState.Deleted Then Continue For
                If CLng(r("TotalID")) = IDs(0) AndAlso CLng(r("ControlID")) = IDs(1) AndAlso CLng(r("DetailID1")) = IDs(2) AndAlso CLng(r("DetailID2")) = IDs(3) Then
                    If ActiveOnly AndAlso r.Table.Columns.Contains("Active") AndAlso Not r.IsNull("Active") AndAlso Not CBool(r("Active")) Then Continue For
                    Return r
                End If
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>The AccList row of a configured account.</summary>
    Public Function FindAccListRow(ByVal Account As AccConfigurationValues.Account, Optional ByVal AllowParent As Boolean = False, Optional ByVal ActiveOnly As Boolean = False) As dsAccounts.AccListRow
        Return FindAccListRow(Account.TotalID, Account.ControlID, Account.DetailID1, Account.DetailID2, AllowParent, ActiveOnly)
    End Function

    ''' <summary>
    ''' The AccList row of a code. A code starting with "%" is matched at its end (e.g. the goods
    ''' code typed at the cash desk). Nothing when there is none.
    ''' </summary>
    Public Function FindAccListRow(ByVal Code As String, Optional ByVal AllowParent As Boolean = False, Optional ByVal ActiveOnly As Boolean = False) As dsAccounts.AccListRow
        Return FindAccListRow(Code, AccTypes.AccType.Undefined, ActiveOnly)
    End Function

    ''' <summary>The AccList row of a code among the accounts of a kind (AccList.Type); Undefined takes every kind.</summary>
    Public Function FindAccListRow(ByVal Code As String, ByVal Type As AccTypes.AccType, Optional ByVal ActiveOnly As Boolean = False) As dsAccounts.AccListRow
        If Code Is Nothing Then Return Nothing
        Code = Code.Trim
        Dim EndsWith As Boolean = Code.StartsWith("%")
        If EndsWith Then Code = Code.Substring(1)
        If Code = "" Then Return Nothing
        For Each r As dsAccounts.AccListRow In dsoAccounts.AccList.Rows
            If r.RowState = DataRowState.Deleted OrElse r.IsNull("Code") Then Continue For
            If Type <> AccTypes.AccType.Undefined AndAlso (r.IsNull("Type") OrElse CInt(r("Type")) <> Type) Then Continue For
            Dim c As String = CStr(r("Code")).Trim
            If (EndsWith AndAlso c.EndsWith(Code)) OrElse (Not EndsWith AndAlso c = Code) Then
                If ActiveOnly AndAlso r.Table.Columns.Contains("Active") AndAlso Not r.IsNull("Active") AndAlso Not CBool(r("Active")) Then Continue For
                Return r
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The AccList rows under an account: 0 in a level takes every account of that level. With
    ''' OwnLevelOnly only the rows of the lowest level given (none below it) are taken.
    ''' </summary>
    Public Function FindAccListRows(ByVal TotalID As Long, Optional ByVal ControlID As Long = 0, Optional ByVal DetailID1 As Long = 0, Optional ByVal DetailID2 As Long = 0, Optional ByVal OwnLevelOnly As Boolean = False) As dsAccounts.AccListRow()
        Dim IDs() As Long = {TotalID, ControlID, DetailID1, DetailID2}
        Dim Names() As String = {"TotalID", "ControlID", "DetailID1", "DetailID2"}
        Dim Lowest As Integer = -1
        For i As Integer = 0 To 3
            If IDs(i) <> 0 Then Lowest = i
        Next
        Dim Found As New List(Of dsAccounts.AccListRow)
        For Each r As dsAccounts.AccListRow In dsoAccounts.AccList.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            Dim Match As Boolean = True
            For i As Integer = 0 To 3
                Dim v As Long = CLng(r(Names(i)))
                If (IDs(i) <> 0 AndAlso v <> IDs(i)) OrElse (OwnLevelOnly AndAlso i > Lowest AndAlso v <> 0) Then Match = False : Exit For
            Next
            If Match Then Found.Add(r)
        Next
        Return Found.ToArray
    End Function

    ''' <summary>The own ID of an AccList row: the ID of its lowest level.</summary>
    Private Function OwnID(ByVal r As DataRow) As Long
        For Each c As String In {"DetailID2", "DetailID1", "ControlID", "TotalID"}
            If CLng(r(c)) <> 0 Then Return CLng(r(c))
        Next
        Return 0
    End Function

    ''' <summary>The IDs (comma separated) of the accounts of a kind whose codes lie between two codes; "0" when there is none.</summary>
    Private Function FindIDsByCode(ByVal Type As AccTypes.AccType, ByVal CodeFrom As String, ByVal CodeTo As String) As String
        CodeFrom = If(CodeFrom, "").Trim
        CodeTo = If(CodeTo, "").Trim
        If CodeTo = "" Then CodeTo = CodeFrom
        If String.CompareOrdinal(CodeFrom, CodeTo) > 0 Then
            Dim t As String = CodeFrom : CodeFrom = CodeTo : CodeTo = t
        End If
        Dim IDs As New List(Of String)
        For Each r As dsAccounts.AccListRow In dsoAccounts.AccList.Rows
            If r.RowState = DataRowState.Deleted OrElse r.IsNull("Code") OrElse r.IsNull("Type") OrElse CInt(r("Type")) <> Type Then Continue For
            Dim c As String = CStr(r("Code")).Trim
            If String.CompareOrdinal(c, CodeFrom) >= 0 AndAlso String.CompareOrdinal(c, CodeTo) <= 0 Then IDs.Add(OwnID(r).ToString)
        Next
        If IDs.Count = 0 Then Return "0"
        Return String.Join(",", IDs)
    End Function

    ''' <summary>The IDs of the cost centers whose codes lie between two codes, for an "IN (...)" filter.</summary>
    Public Function FindCostCenterIDs(ByVal CodeFrom As String, ByVal CodeTo As String) As String
        Return FindIDsByCode(AccTypes.AccType.CostCenterCostCenter, CodeFrom, CodeTo)
    End Function

    ''' <summary>The IDs of the projects whose codes lie between two codes, for an "IN (...)" filter.</summary>
    Public Function FindProjectIDs(ByVal CodeFrom As String, ByVal CodeTo As String) As String
        Return FindIDsByCode(AccTypes.AccType.CostCenterProject, CodeFrom, CodeTo)
    End Function

    ''' <summary>The ID of the cost center with a code; 0 when there is none.</summary>
    Public Function FindCostCenter(ByVal Code As String) As Long
        Dim r As dsAccounts.AccListRow = FindAccListRow(Code, AccTypes.AccType.CostCenterCostCenter)
        If r Is Nothing Then Return 0
        Return OwnID(r)
    End Function

    ''' <summary>The code of the cost center with an ID; "" when there is none.</summary>
    Public Function FindCostCenter(ByVal ID As Long) As String
        If ID = 0 Then Return ""
        For Each r As dsAccounts.AccListRow In dsoAccounts.AccList.Rows
            If r.RowState = DataRowState.Deleted OrElse r.IsNull("Type") OrElse CInt(r("Type")) <> AccTypes.AccType.CostCenterCostCenter Then Continue For
            If OwnID(r) = ID Then Return CStr(r("Code")).Trim
        Next
        Return ""
    End Function
#End Region

#Region " Amounts "
    ''' <summary>
    ''' The sums of an account (with every account under it: 0 in a level takes every account of
    ''' that level) from the voucher lines: from a table of sums per account (daAccValuesInDocs) or,
    ''' when Values is Nothing, from the database. DebitFirst gives (debit, credit) in (First,
    ''' Second), as the chart of accounts reads them; without it (credit, debit), as the special
    ''' balances read them.
    ''' </summary>
    Public Sub FindValues(ByVal Values As DataTable, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long,
                          ByRef First As Decimal, ByRef Second As Decimal, ByVal DebitFirst As Boolean)
        Dim Debit As Decimal = 0, Credit As Decimal = 0
        If Values Is Nothing Then
            Values = New DataTable
            Dim da As New SqlDataAdapter(daAccValuesInDocs.SelectCommand.CommandText, PublicValues.GetConnection(240))
            da.Fill(Values)
        End If
        Dim IDs() As Long = {TotalID, ControlID, DetailID1, DetailID2}
        Dim Names() As String = {"TotalID", "ControlID", "DetailID1", "DetailID2"}
        For Each r As DataRow In Values.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            Dim Match As Boolean = True
            For i As Integer = 0 To 3
                Dim v As Long = If(r.IsNull(Names(i)), 0, CLng(r(Names(i))))
                If IDs(i) = 0 Then Continue For
                If v <> IDs(i) Then Match = False : Exit For
            Next
            If Not Match Then Continue For
            If Not r.IsNull("Debit") Then Debit += CDec(r("Debit"))
            If Not r.IsNull("Credit") Then Credit += CDec(r("Credit"))
        Next
        If DebitFirst Then
            First = Debit : Second = Credit
        Else
            First = Credit : Second = Debit
        End If
    End Sub

    ''' <summary>The debit and credit of an account (with every account under it) in all the vouchers; 0 in a level takes every account of it.</summary>
    Public Sub FindAccValue(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByRef Debit As Decimal, ByRef Credit As Decimal)
        Debit = 0 : Credit = 0
        Using cn As SqlConnection = PublicValues.GetConnection(240), com As New SqlCommand("", cn)
            Dim Sql As String = "SELECT ISNULL(SUM(Debit), 0), ISNULL(SUM(Credit), 0) FROM AccDocItem WITH(NOLOCK) WHERE 1=1"
            Dim IDs() As Long = {TotalID, ControlID, DetailID1, DetailID2}
            Dim Names() As String = {"TotalID", "ControlID", "DetailID1", "DetailID2"}
            For i As Integer = 0 To 3
                If IDs(i) <> 0 Then
                    Sql &= " AND " & Names(i) & " = @" & Names(i)
                    com.Parameters.AddWithValue("@" & Names(i), IDs(i))
                End If
            Next
            com.CommandText = Sql
            cn.Open()
            Using rd As SqlDataReader = com.ExecuteReader
                If rd.Read Then
                    Debit = rd.GetDecimal(0)
                    Credit = rd.GetDecimal(1)
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The debit and credit of an account (by its code; with every account under it) in the
    ''' vouchers of a period, of a cost center and a project when they are not 0. IncludeNotes also
    ''' counts notes (vouchers with Flags 0); with IncludeFrom the first day counts. A DateFrom of
    ''' Nothing (Date.MinValue) takes every voucher up to DateTo.
    ''' </summary>
    Public Sub GetAccountValues(ByVal Code As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal CostCenter As Long, ByVal Project As Long,
                                ByRef Debit As Decimal, ByRef Credit As Decimal, Optional ByVal IncludeNotes As Boolean = True, Optional ByVal IncludeFrom As Boolean = True)
        Debit = 0 : Credit = 0
        Dim Acc As dsAccounts.AccListRow = FindAccListRow(Code, False)
        If Acc Is Nothing Then Return
        Dim Sql As String = "SELECT ISNULL(SUM(i.Debit), 0), ISNULL(SUM(i.Credit), 0) FROM AccDocItem i WITH(NOLOCK) INNER JOIN AccDocHeader h WITH(NOLOCK) ON h.ID = i.HeaderID " &
            "WHERE i.TotalID = @TotalID AND h.DocDate < @DateTo"
        If DateFrom <> Date.MinValue Then Sql &= " AND h.DocDate " & If(IncludeFrom, ">=", ">") & " @DateFrom"
        Using cn As SqlConnection = PublicValues.GetConnection(240), com As New SqlCommand("", cn)
            com.Parameters.AddWithValue("@TotalID", CLng(Acc("TotalID")))
            For Each c As String In {"ControlID", "DetailID1", "DetailID2"}
                If CLng(Acc(c)) <> 0 Then
                    Sql &= " AND i." & c & " = @" & c
                    com.Parameters.AddWithValue("@" & c, CLng(Acc(c)))
                End If
            Next
            If CostCenter <> 0 Then
                Sql &= " AND i.CostCenter = @CostCenter"
                com.Parameters.AddWithValue("@CostCenter", CostCenter)
            End If
            If Project <> 0 Then
                Sql &= " AND i.Project = @Project"
                com.Parameters.AddWithValue("@Project", Project)
            End If
            If Not IncludeNotes Then Sql &= " AND h.Flags <> 0"
            If DateFrom <> Date.MinValue Then com.Parameters.AddWithValue("@DateFrom", DateFrom.Date)
            ' Before the next day: a datetime parameter of the day's last tick would round up to the next day.
            com.Parameters.AddWithValue("@DateTo", DateTo.Date.AddDays(1))
            com.CommandText = Sql
            cn.Open()
            Using rd As SqlDataReader = com.ExecuteReader
                If rd.Read Then
                    Debit = rd.GetDecimal(0)
                    Credit = rd.GetDecimal(1)
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Reads the zero rows (ID = 0) of the data set's tables from the database, so that relations
    ''' and joins that point at 0 find their row. Each table of the data set that the database holds
    ''' gets its row of ID 0, when it has none yet.
    ''' </summary>
    Public Sub FillZeroIDs(ByVal ds As DataSet, ByVal com As SqlCommand)
        Dim OldText As String = com.CommandText
        Try
            For Each t As DataTable In ds.Tables
                If Not t.Columns.Contains("ID") OrElse t.Select("ID = 0").Length > 0 Then Continue For
                com.CommandText = "SELECT * FROM " & t.TableName & " WHERE ID = 0"
                Try
                    Using rd As SqlDataReader = com.ExecuteReader
                        t.Load(rd, LoadOption.PreserveChanges)
                    End Using
                Catch ex As SqlException
                    ' A table of the data set that the database does not hold has no zero row.
                End Try
            Next
        Finally
            com.CommandText = OldText
        End Try
    End Sub
#End Region

#Region " Systems and help "
    ''' <summary>The parts of the program a company may use (bits of AppConfig.Company.SystemAccess).</summary>
    <Flags()>
    Public Enum SystemAccessType As Long
        Warehouse = 1
        SellFactor = 2
        SellInvoice = 4
        News = 8
        ShowSellfactorTotals = 16
        AccWarehouseMean = 32
        ViewDetailAccess = 64
    End Enum

    ''' <summary>The company uses that part of the program (its bit is set in AppConfig.Company.SystemAccess).</summary>
    Public Function HasSystemAccess(ByVal System As SystemAccessType) As Boolean
        Return (AppConfig.Company.SystemAccess And System) = System
    End Function

    ''' <summary>The help page shown for F1 (a path under the program's Help folder).</summary>
    Public Property HelpFile As String = ""

    ''' <summary>Sets the help page of the form being shown.</summary>
    Public Sub SetHelpFile(ByVal File As String)
        HelpFile = File
    End Sub
#End Region
End Module
