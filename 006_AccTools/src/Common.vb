Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports AccWinData

''' <summary>Whether an account's remainder is read as debit or as credit (AccTotal.CreditType).</summary>
Public Enum AccCreditType
    Debit = 0
    Credit = 1
End Enum

''' <summary>A group of the program's forms.</summary>
Public Enum Group
    Warehouse = 1
End Enum

''' <summary>The helpers the program's forms share: codes, lists, accounts, amounts and errors.</summary>
Public Module Common

    ''' <summary>
    ''' What joins the codes of an account's levels in its full code (AccList.Code): a dash kept
    ''' between left-to-right and right-to-left marks, so that "10", "02" read "10-02" in Persian text.
    ''' </summary>
    Public ReadOnly CodeSeparator As String = ChrW(&H202A) & "-" & ChrW(&H202B)

    ''' <summary>The account that answers to an account: its parent, or the same goods under the goods, sell or buy total.</summary>
    Public Enum AccountType
        Father = 0
        Goods = 1
        Sell = 2
        Buy = 3
    End Enum

    ''' <summary>How the time of a sell and buy form (AccSelAndBuyForm1.TimeType) is counted.</summary>
    Public Enum AccSelAndBuyFormTimeTypeEnum
        روزانه = 0
        ماهیانه = 1
    End Enum

#Region " Data "
    ''' <summary>Puts an adapter's commands in a transaction (and on its connection); Nothing takes them out of it.</summary>
    Public Sub SetDataAdapterTransaction(ByVal da As SqlDataAdapter, ByVal Transaction As SqlTransaction)
        If da Is Nothing Then Return
        For Each com As SqlCommand In {da.SelectCommand, da.InsertCommand, da.UpdateCommand, da.DeleteCommand}
            If com Is Nothing Then Continue For
            If Transaction IsNot Nothing Then com.Connection = Transaction.Connection
            com.Transaction = Transaction
        Next
    End Sub

    ''' <summary>The values of a column of a table's rows as an SQL list, e.g. "(1,2,3)"; "(0)" for none. Deleted rows count (with their original values) when IncludeDeleted.</summary>
    Public Function GetIDList(ByVal Table As DataTable, Optional ByVal Column As String = "ID", Optional ByVal IncludeDeleted As Boolean = False) As String
        Dim IDs As New List(Of String)
        For Each r As DataRow In Table.Rows
            Dim v As Object
            If r.RowState = DataRowState.Deleted Then
                If Not IncludeDeleted Then Continue For
                v = r(Column, DataRowVersion.Original)
            Else
                v = r(Column)
            End If
            If IsDBNull(v) Then Continue For
            Dim s As String = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
            If Not IDs.Contains(s) Then IDs.Add(s)
        Next
        If IDs.Count = 0 Then Return "(0)"
        Return "(" & String.Join(",", IDs) & ")"
    End Function

    ''' <summary>As GetIDList, for the rows that meet a row filter.</summary>
    Public Function GetIDListByFilter(ByVal Table As DataTable, ByVal Filter As String, Optional ByVal Column As String = "ID") As String
        Dim IDs As New List(Of String)
        For Each r As DataRow In Table.Select(Filter)
            If IsDBNull(r(Column)) Then Continue For
            Dim s As String = Convert.ToString(r(Column), Globalization.CultureInfo.InvariantCulture)
            If Not IDs.Contains(s) Then IDs.Add(s)
        Next
        If IDs.Count = 0 Then Return "(0)"
        Return "(" & String.Join(",", IDs) & ")"
    End Function

    ''' <summary>The title of a unit (SmallLists of type Unit) by its ID; "" for none. The units are read once into SharedData.dsoApp.</summary>
    Public Function GetUnitName(ByVal UnitID As Long) As String
        Dim Units As DataTable = SharedData.dsoApp.SmallLists
        If Units.Select("Type=" & CInt(AccTypes.SmallListTypes.Unit)).Length = 0 Then Units.Merge(GetSmallList(AccTypes.SmallListTypes.Unit))
        Dim Found() As DataRow = Units.Select("Type=" & CInt(AccTypes.SmallListTypes.Unit) & " AND ID=" & UnitID)
        If Found.Length = 0 OrElse Found(0).IsNull("Title") Then Return ""
        Return CStr(Found(0)("Title")).Trim
    End Function

    ''' <summary>Deletes a row (an added row leaves its table).</summary>
    Public Sub DeleteRow(ByVal Row As DataRow)
        If Row Is Nothing OrElse Row.RowState = DataRowState.Deleted OrElse Row.RowState = DataRowState.Detached Then Return
        Row.Delete()
    End Sub

    ''' <summary>The distinct values of a column of a table of the database, for a text box's completion list (at most Count thousand).</summary>
    Public Function GetList(ByVal Table As String, ByVal Column As String, Optional ByVal Count As Integer = 1) As AutoCompleteStringCollection
        Dim List As New AutoCompleteStringCollection
        Using cn As SqlConnection = PublicValues.GetConnection(60)
            Using com As New SqlCommand("SELECT DISTINCT TOP " & Math.Max(1, Count) * 1000 & " LTRIM(RTRIM([" & Column & "])) FROM [" & Table & "] WITH(NOLOCK) WHERE [" & Column & "] IS NOT NULL", cn)
                cn.Open()
                Using rd As SqlDataReader = com.ExecuteReader
                    While rd.Read
                        If Not rd.IsDBNull(0) AndAlso rd.GetString(0) <> "" Then List.Add(rd.GetString(0))
                    End While
                End Using
            End Using
        End Using
        Return List
    End Function

    ''' <summary>The rows of a small list (SmallLists of a type, e.g. 1 for the units), by title.</summary>
    Public Function GetSmallList(ByVal Type As Integer) As dsApplication.SmallListsDataTable
        Dim dt As New dsApplication.SmallListsDataTable
        Using cn As SqlConnection = PublicValues.GetConnection(60), da As New SqlDataAdapter("SELECT * FROM SmallLists WITH(NOLOCK) WHERE Type=@Type ORDER BY Title", cn)
            da.SelectCommand.Parameters.AddWithValue("@Type", Type)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>Fills a combo box with a small list: its titles shown, its IDs as values.</summary>
    Public Sub SetSmallListComboBox(ByVal cb As ComboBox, ByVal Type As AccTypes.SmallListTypes)
        Dim dt As dsApplication.SmallListsDataTable = GetSmallList(Type)
        cb.DataSource = Nothing
        cb.DisplayMember = "Title"
        cb.ValueMember = "ID"
        cb.DataSource = dt
    End Sub

    ''' <summary>Fills a combo box with the distinct values of a column of a table of the database.</summary>
    Public Sub SetSmallListComboBox(ByVal cb As ComboBox, ByVal Table As String, ByVal Column As String)
        Dim Values As AutoCompleteStringCollection = GetList(Table, Column)
        cb.DataSource = Nothing
        cb.Items.Clear()
        For Each v As String In Values
            cb.Items.Add(v)
        Next
    End Sub
#End Region

#Region " Accounts "
    Private Function CodeParts(ByVal Code As String) As String()
        Return If(Code, "").Trim.Split(New String() {CodeSeparator}, StringSplitOptions.None)
    End Function

    ''' <summary>The code of one level of a full code (0 total, 1 control, 2 first detail, 3 second detail); "" when it has no such level.</summary>
    Public Function CodeSplit(ByVal Code As String, ByVal Level As Integer) As String
        Dim p() As String = CodeParts(Code)
        If Level < 0 OrElse Level >= p.Length Then Return ""
        Return p(Level).Trim
    End Function

    ''' <summary>As CodeSplit: the part of a full code at an index from 0.</summary>
    Public Function GetCodePart(ByVal Code As String, ByVal Index As Integer) As String
        Return CodeSplit(Code, Index)
    End Function

    ''' <summary>A full code written so that it keeps its order inside right-to-left text.</summary>
    Public Function MakeCodeJoinable(ByVal Code As String) As String
        Return ChrW(&H202A) & If(Code, "").Trim.Replace(CodeSeparator, "-") & ChrW(&H202C)
    End Function

    ''' <summary>The parts of a text joined in the reverse order, e.g. "24/09/1404" gives "1404/09/24".</summary>
    Public Function StrRevBySeparator(ByVal Text As String, ByVal Separator As String) As String
        Dim p() As String = If(Text, "").Split(New String() {Separator}, StringSplitOptions.None)
        Array.Reverse(p)
        Return String.Join(Separator, p)
    End Function

    ''' <summary>The account of a full code has no account under it.</summary>
    Public Function IsAccountLeaf(ByVal Code As String) As Boolean
        Code = If(Code, "").Trim
        Dim Prefix As String = Code & CodeSeparator
        For Each r As DataRow In SharedData.dsoAccounts.AccList.Rows
            If r.RowState <> DataRowState.Deleted AndAlso Not r.IsNull("Code") AndAlso CStr(r("Code")).Trim.StartsWith(Prefix) Then Return False
        Next
        Return True
    End Function

    ''' <summary>A title without what ends it in parentheses, e.g. "Rice (10 kg bag)" gives "Rice".</summary>
    Public Function GetShortAccountName(ByVal Title As String) As String
        Title = If(Title, "").Trim
        If Title.EndsWith(")") AndAlso Title.LastIndexOf("("c) > 0 Then Title = Title.Substring(0, Title.LastIndexOf("("c)).Trim
        Return Title
    End Function

    ''' <summary>
    ''' The account that answers to an account: Father its parent (the lowest level cleared); Goods,
    ''' Sell and Buy the account with the same codes under the goods, sell or buy (final) account of
    ''' the warehouse settings, for an account under one of them. Nothing when there is none.
    ''' </summary>
    Public Function GetCorespondAcc(ByVal Type As AccountType, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long) As dsAccounts.AccListRow
        If Type = AccountType.Father Then
            If DetailID2 <> 0 Then Return SharedData.FindAccListRow(TotalID, ControlID, DetailID1, 0)
            If DetailID1 <> 0 Then Return SharedData.FindAccListRow(TotalID, ControlID, 0, 0)
            If ControlID <> 0 Then Return SharedData.FindAccListRow(TotalID, 0, 0, 0)
            Return Nothing
        End If
        Dim Own As dsAccounts.AccListRow = SharedData.FindAccListRow(TotalID, ControlID, DetailID1, DetailID2)
        If Own Is Nothing Then Return Nothing
        Dim OwnCode As String = CStr(Own("Code")).Trim
        With SharedData.AppConfig.Warehouse
            Dim Roots() As AccConfigurationValues.Account = {.TotalAccountGoods, .TotalAccountSell, .TotalAccountFinal}
            Dim Target As AccConfigurationValues.Account = If(Type = AccountType.Goods, .TotalAccountGoods, If(Type = AccountType.Sell, .TotalAccountSell, .TotalAccountFinal))
            Dim TargetRow As dsAccounts.AccListRow = If(Target.IsEmpty, Nothing, SharedData.FindAccListRow(Target))
            If TargetRow Is Nothing Then Return Nothing
            For Each Root As AccConfigurationValues.Account In Roots
                If Root.IsEmpty Then Continue For
                Dim RootRow As dsAccounts.AccListRow = SharedData.FindAccListRow(Root)
                If RootRow Is Nothing Then Continue For
                Dim RootCode As String = CStr(RootRow("Code")).Trim
                If OwnCode = RootCode OrElse OwnCode.StartsWith(RootCode & CodeSeparator) Then
                    Return SharedData.FindAccListRow(CStr(TargetRow("Code")).Trim & OwnCode.Substring(RootCode.Length), False)
                End If
            Next
        End With
        Return Nothing
    End Function

    ''' <summary>
    ''' The account that takes the second price of a seller or buyer: the account with the same
    ''' codes under the total of the person's account in the second-price (Price2) settings, that is
    ''' the sell total; Nothing when there is none (the person's own account is used).
    ''' </summary>
    Public Function GetSellBuy2Acc(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long) As dsAccounts.AccListRow
        If TotalID = SharedData.AppConfig.Warehouse.TotalAccountSell.TotalID Then Return Nothing
        Return GetCorespondAcc(AccountType.Sell, TotalID, ControlID, DetailID1, DetailID2)
    End Function

    ''' <summary>Whether the remainders of a total account are read as credit.</summary>
    Public Function GetCreditType(ByVal TotalID As Long) As AccCreditType
        For Each r As DataRow In SharedData.dsoAccounts.AccTotal.Rows
            If r.RowState <> DataRowState.Deleted AndAlso CLng(r("ID")) = TotalID Then
                If r.IsNull("CreditType") Then Return AccCreditType.Debit
                Return CType(CInt(r("CreditType")), AccCreditType)
            End If
        Next
        Return AccCreditType.Debit
    End Function

    ''' <summary>The level of an account row as the information tables keep it (AccLevels: total 0, control 1, detail 2, for the details of both levels, AccDetail) and its own ID.</summary>
    Private Sub LevelAndID(ByVal Row As DataRow, ByRef Level As Integer, ByRef ID As Long)
        Dim Names() As String = {"TotalID", "ControlID", "DetailID1", "DetailID2"}
        For i As Integer = 3 To 0 Step -1
            If CLng(Row(Names(i))) <> 0 Then
                Level = Math.Min(i, AccLevels.Level.Detail1) : ID = CLng(Row(Names(i)))
                Return
            End If
        Next
        Level = -1 : ID = 0
    End Sub

    ''' <summary>The person information of an account (AccPersonInfo of its level and ID); Nothing when there is none.</summary>
    Public Function FindPersonInfo(ByVal Row As DataRow) As dsAccounts.AccPersonInfoRow
        If Row Is Nothing Then Return Nothing
        Dim Level As Integer, ID As Long
        LevelAndID(Row, Level, ID)
        For Each r As dsAccounts.AccPersonInfoRow In SharedData.dsoAccounts.AccPersonInfo.Rows
            If r.RowState <> DataRowState.Deleted AndAlso CInt(r("Type")) = Level AndAlso CLng(r("AccID")) = ID Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The goods information of an account: the AccWarehouseInfo row kept by its four IDs (Type 255
    ''' or -1), or else by its level and ID. Nothing when there is none.
    ''' </summary>
    Public Function GetWarehouseInfo(ByVal Row As DataRow) As dsAccounts.AccWarehouseInfoRow
        If Row Is Nothing Then Return Nothing
        Dim Level As Integer, ID As Long
        LevelAndID(Row, Level, ID)
        Dim ByLevel As dsAccounts.AccWarehouseInfoRow = Nothing
        For Each r As dsAccounts.AccWarehouseInfoRow In SharedData.dsoAccounts.AccWarehouseInfo.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            Dim t As Integer = CInt(r("Type"))
            If t = 255 OrElse t = -1 Then
                If CLng(r("TotalID")) = CLng(Row("TotalID")) AndAlso CLng(r("ControlID")) = CLng(Row("ControlID")) AndAlso
                   CLng(r("DetailID1")) = CLng(Row("DetailID1")) AndAlso CLng(r("DetailID2")) = CLng(Row("DetailID2")) Then Return r
            ElseIf t = Level AndAlso CLng(r("AccID")) = ID AndAlso ByLevel Is Nothing Then
                ByLevel = r
            End If
        Next
        Return ByLevel
    End Function

    ''' <summary>The user may use a warehouse (by its number): the user's list is empty or holds it.</summary>
    Public Function HasWarehouseAccess(ByVal WarehouseNo As Integer) As Boolean
        Dim List As String = If(PublicValues.CurUser.Access.Warehouses, "").Trim
        If List = "" Then Return True
        For Each s As String In List.Split(New Char() {"و"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            If Val(s.Trim) = WarehouseNo Then Return True
        Next
        Return False
    End Function
    ''' <summary>The user's list of warehouses names a warehouse (an empty list names none).</summary>
    Public Function HasWarehouseAccessEx(ByVal WarehouseNo As Integer) As Boolean
        Dim List As String = If(PublicValues.CurUser.Access.Warehouses, "").Trim
        If List = "" Then Return False
        Return HasWarehouseAccess(WarehouseNo)
    End Function
#End Region

#Region " Texts and numbers "
    ''' <summary>The format of amounts with thousands separators and up to Decimals decimals.</summary>
    Public Function NumberFormat(Optional ByVal Decimals As Integer = 0) As String
        If Decimals <= 0 Then Return "#,##0"
        Return "#,##0." & New String("#"c, Decimals)
    End Function

    ''' <summary>How many decimals a value needs, at most MaxDecimals (e.g. 12.50 with 3 gives 1).</summary>
    Public Function ActualPrecision(ByVal Value As Decimal, ByVal MaxDecimals As Integer) As Integer
        If MaxDecimals <= 0 Then Return 0
        Dim v As Decimal = Math.Abs(Value)
        For d As Integer = 0 To MaxDecimals - 1
            If Math.Round(v, d) = v Then Return d
        Next
        Return MaxDecimals
    End Function

    ''' <summary>The name of an invoice kind as the company calls it (with TaxIns 1, the official form).</summary>
    Public Function FactorFormName(ByVal Type As AccTypes.FactorType, ByVal TaxIns As Integer) As String
        With SharedData.AppConfig.Factor
            Select Case Type
                Case AccTypes.FactorType.Sell : Return If(TaxIns = 1, .FactorName, .FactorGheiRasmiName)
                Case AccTypes.FactorType.Buy : Return .KharidName
                Case AccTypes.FactorType.ReturnFactor : Return .FactorReturnName
                Case AccTypes.FactorType.Refound : Return "برگشت از " & .KharidName
                Case AccTypes.FactorType.Pish : Return .PishFactorName
                Case AccTypes.FactorType.FakeFactor : Return .FactorGheiRasmiName
                Case AccTypes.FactorType.AmaniOrder : Return "امانی"
                Case Else : Return .FactorName
            End Select
        End With
    End Function

    ''' <summary>A colour made lighter (Factor above 0) or darker (below 0), e.g. 0.6 takes it 60% towards white.</summary>
    Public Function ChangeColorBrightness(ByVal Color As Color, ByVal Factor As Single) As Color
        Dim r As Single = Color.R, g As Single = Color.G, b As Single = Color.B
        If Factor < 0 Then
            Factor = 1 + Factor
            r *= Factor : g *= Factor : b *= Factor
        Else
            r += (255 - r) * Factor : g += (255 - g) * Factor : b += (255 - b) * Factor
        End If
        Return Drawing.Color.FromArgb(Color.A, CInt(r), CInt(g), CInt(b))
    End Function

    ''' <summary>
    ''' Reads the cheque number and due date that a voucher line's description holds (the number
    ''' after "شماره" or the word cheque, and the date after it, yyyy/MM/dd or dd-MM-yyyy). False when either is missing.
    ''' </summary>
    Public Function FindChequeInfoFromItemDescription(ByVal Description As String, ByRef ChequeNumber As Long, ByRef ChequeDate As FenletorLib.PersianDate) As Boolean
        Dim Text As String = FenletorLib.Language.ReversNumFromStandardText(If(Description, ""))
        ' The number follows "شماره" or the word cheque (چك/چک and the words of its kind), the date
        ' the number after a slash (/ or ⁄), written yyyy/MM/dd or dd-MM-yyyy.
        Dim Number As Match = Regex.Match(Text, "(?:شماره\s*:?|چ[كک][^\d/⁄]*)\s*(\d+)")
        Dim YearFirst As Match = Regex.Match(Text, "(\d{4})\s*/\s*(\d{1,2})\s*/\s*(\d{1,2})")
        Dim DayFirst As Match = Regex.Match(Text, "(\d{1,2})\s*-\s*(\d{1,2})\s*-\s*(\d{4})")
        If Not Number.Success OrElse Not (YearFirst.Success OrElse DayFirst.Success) Then Return False
        Dim pd As New FenletorLib.PersianDate()
        If YearFirst.Success Then
            pd.Value() = YearFirst.Groups(1).Value & "/" & YearFirst.Groups(2).Value & "/" & YearFirst.Groups(3).Value
        Else
            pd.Value() = DayFirst.Groups(3).Value & "/" & DayFirst.Groups(2).Value & "/" & DayFirst.Groups(1).Value
        End If
        If pd.ErrorValue <> 0 Then Return False
        If Not Long.TryParse(Number.Groups(1).Value, ChequeNumber) Then Return False
        ChequeDate = pd
        Return True
    End Function
#End Region

#Region " Errors "
    ''' <summary>Writes an error to the journal and, with Show, shows it to the user.</summary>
    Public Sub ReportErrors(ByVal ex As Exception, Optional ByVal Message As String = "", Optional ByVal Show As Boolean = True)
        SecLog.SaveLog("Error " & Message & " " & ex.ToString, SecLog.JournalSectioID.None, SecLog.JournalType.Error)
        If Show Then FenletorLib.AzMsgBox.Show(If(Message <> "", Message & vbCrLf, "") & ex.Message, "خطا")
    End Sub
#End Region
End Module
