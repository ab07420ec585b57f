Imports FenletorLib
Imports AccWin.AccTools
Imports AccWinData
Imports System.Data.SqlClient

''' <summary>
''' The range of the goods book (دفتر كالا): an item, a person, a date, form-number or voucher
''' range, the warehouses and the kinds of form. Show opens WarehouseShow, which asks PrepareData
''' for the warehouse lines.
''' </summary>
Public Class WarehousePanel

    Private frmWarehouseShow As WarehouseShow

    ''' <summary>The item of the balance row this book was opened from (ShowReport); Nothing otherwise.</summary>
    Friend _AccountIDBalanceShow As dsAccounts.AccListRow

    Public Event ShowDocument As LedgerShow.ShowDocHandler

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask

            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If

        ' The ranges are set here, not on Load, so that a caller's values set before Show stay.
        Using wh As New Warehouse
            txtDateTo.DateValue = New PersianDate(wh.GetLastDate(""))
            txtDateFrom.DateValue = New PersianDate(wh.GetFirstDate(""))
            If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
            If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
            txtNumFrom.Minimum = 0
            txtNumFrom.Maximum = wh.GetLastNumber()
            txtNumTo.Minimum = txtNumFrom.Minimum
            txtNumTo.Maximum = txtNumFrom.Maximum
            txtNumFrom.Value = txtNumFrom.Minimum
            txtNumTo.Value = txtNumFrom.Maximum
            txtDocFrom.Minimum = 0
            txtDocFrom.Maximum = wh.GetLastNumber()
            txtDocTo.Minimum = txtDocFrom.Minimum
            txtDocTo.Maximum = txtDocFrom.Maximum
            txtDocFrom.Value = txtDocFrom.Minimum
            txtDocTo.Value = txtDocFrom.Maximum
        End Using
        txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
        acAccount.AccType = AccTypes.AccType.Warehouse
        ' Only a user with the price right sees the values.
        If (PublicValues.CurUser.Access.Warehouse And FinancialAccess.Price) = 0 Then
            cbCountOnly.Checked = True
            cbCountOnly.Enabled = False
        End If
    End Sub

    Private Sub WarehousePanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Dim warehouses As String = txtWarehouse.Text
            Warehouse.FillWarehouseList(cbWarehouse, True, False, "")
            cbWarehouse.SelectedIndex = 0
            txtWarehouse.Text = warehouses
            cbWarehouse.Searchable = SharedData.AppConfig.Warehouse.SearchWareNames
            If SharedData.HasSystemAccess(SharedData.SystemAccessType.Warehouse) Then
                gbFormType.Visible = True
            Else
                gbFormType.Visible = False
                Me.Height -= gbFormType.Height
            End If
        End If
    End Sub

    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByNum.CheckedChanged, rbByDate.CheckedChanged, rbByDoc.CheckedChanged
        pnlByDate.Enabled = rbByDate.Checked
        pnlByNum.Enabled = rbByNum.Checked
        pnlByDoc.Enabled = rbByDoc.Checked
    End Sub

    Private Sub frmWarehouseShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    ''' <summary>Opens a new goods book of this range; its ShowDocument is passed on.</summary>
    Public Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click, miShow.Click
        frmWarehouseShow = New WarehouseShow
        AddHandler frmWarehouseShow.ShowDocument, AddressOf frmWarehouseShow_ShowDocument
        frmWarehouseShow.MdiParent = Me.MdiParent
        frmWarehouseShow.Show(Me)
    End Sub

    ''' <summary>
    ''' The balance screens set the range and open the book of one of their items at once,
    ''' without showing this panel.
    ''' </summary>
    Public Sub ShowReport()
        _AccountIDBalanceShow = CType(acAccount.SelectedRow, dsAccounts.AccListRow)
        btnShow_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub WarehousePanel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        If acAccount.Enabled Then
            acAccount.txtTitle.Focus()
            Return
        End If
        txtDateFrom.Focus()
    End Sub

    Private Sub cbWarehouse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbWarehouse.SelectedIndexChanged
        ' The index is the warehouse number; 0 is every warehouse the user may see.
        If cbWarehouse.SelectedIndex > 0 Then
            If Not AccWin.AccTools.Common.HasWarehouseAccess(cbWarehouse.SelectedIndex) Then
                AzMsgBox.Show("شما فقط به انبارهای «" & PublicValues.CurUser.Access.Warehouses.Trim() & "» دسترسی دارید", "دسترسی")
                cbWarehouse.SelectedIndex = 0
                Return
            End If
            txtWarehouse.Text = cbWarehouse.SelectedIndex.ToString
        ElseIf cbWarehouse.SelectedIndex = 0 Then
            txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
        End If
    End Sub

    Private Sub cbInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbMoveFrom.KeyDown, cbInitial.KeyDown, cbMoveTo.KeyDown, cbInTolidReturn.KeyDown, cbAmaniOurReturn.KeyDown, cbSellReturn.KeyDown, cbInTolid.KeyDown, cbAmaniOur.KeyDown, cbSellOut.KeyDown, cbAmaniOtherReturn.KeyDown, cbOutReturn.KeyDown, cbOutput.KeyDown, cbAmaniOther.KeyDown, cbInReturn.KeyDown, cbInput.KeyDown
        ' Ctrl on a form-kind box leaves only that box checked, as the hint label says.
        If e.Control Then
            For Each cb As CheckBox In gbFormType.Controls.OfType(Of CheckBox)()
                cb.Checked = False
            Next
            CType(sender, CheckBox).Checked = True
        End If
    End Sub

    Private Sub cbShowNote_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShowNote.CheckStateChanged
        If cbShowNote.CheckState = CheckState.Unchecked Then
            cbShowNote.Text = "بدون تیک یاددا&شت"
        ElseIf cbShowNote.CheckState = CheckState.Checked Then
            cbShowNote.Text = "فقط با تیک یاددا&شت"
        Else
            cbShowNote.Text = "همه (با/بدون تیک یاددا&شت)"
        End If
    End Sub

    ''' <summary>
    ''' The form kinds (FormType) of the checked boxes, as "0,1,2" (the sale return as both 13, its
    ''' form name's index, and 121, the eight-column panel's number); empty when none is checked.
    ''' </summary>
    Private Function FormTypes() As String
        Dim types As New List(Of String)
        If cbInput.Checked Then types.Add("0")
        If cbOutput.Checked Then types.Add("1")
        If cbInitial.Checked Then types.Add("2")
        If cbInReturn.Checked Then types.Add("3")
        If cbOutReturn.Checked Then types.Add("4")
        If cbAmaniOur.Checked Then types.Add("5")
        If cbAmaniOurReturn.Checked Then types.Add("6")
        If cbAmaniOther.Checked Then types.Add("7")
        If cbAmaniOtherReturn.Checked Then types.Add("8")
        If cbInTolid.Checked Then types.Add("9")
        If cbInTolidReturn.Checked Then types.Add("10")
        If cbSellOut.Checked Then types.Add("11")
        If cbMoveFrom.Checked Then types.Add("12")
        If cbMoveTo.Checked Then types.Add("120")
        If cbSellReturn.Checked Then types.Add("13") : types.Add("121")
        Return String.Join(",", types)
    End Function

    ''' <summary>
    ''' Adds to Cmd's text the condition of an account chosen at any level: its own IDs, the lower
    ''' levels of a parent (ID 0) left free.
    ''' </summary>
    Friend Shared Sub AddAccountCondition(ByVal Cmd As SqlCommand, ByVal Row As dsAccounts.AccListRow, ByVal Prefix As String)
        Dim names() As String = {"TotalID", "ControlID", "DetailID1", "DetailID2"}
        Dim ids() As Long = {Row.TotalID, Row.ControlID, Row.DetailID1, Row.DetailID2}
        For i As Integer = 0 To 3
            If i = 0 OrElse ids(i) <> 0 Then
                Cmd.CommandText &= " AND " & Prefix & names(i) & "=@" & Prefix & names(i)
                Cmd.Parameters.AddWithValue("@" & Prefix & names(i), ids(i))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills ds.ViwAccWarehouse with the warehouse lines of this range, in date and number order
    ''' (WarehouseShow works out the running balance), and, with cbIncludeSellAndBuy, the goods
    ''' lines of the purchase and sale forms (F9) of the vouchers, with WarehouseID 0 and their
    ''' voucher line in DocItemID.
    ''' </summary>
    Public Sub PrepareData(ByRef ds As dsReports2)
        Dim Cmd As New SqlCommand("SELECT * FROM ViwAccWareHouse WITH(NOLOCK) WHERE ID<>0", SharedData.MainConnection)
        Cmd.CommandTimeout = SharedData.MainConnection.ConnectionTimeout
        Dim item As dsAccounts.AccListRow = CType(acAccount.SelectedRow, dsAccounts.AccListRow)
        Dim person As dsAccounts.AccListRow = CType(acPerson.SelectedRow, dsAccounts.AccListRow)
        If item IsNot Nothing Then AddAccountCondition(Cmd, item, "Order")
        If person IsNot Nothing Then AddAccountCondition(Cmd, person, "Person")

        Dim startDate As Date = txtDateFrom.DateValue.GeorgianValue.Date
        Dim endDate As Date = txtDateTo.DateValue.GeorgianValue.Date.AddDays(1).AddSeconds(-1)
        If rbByDate.Checked Then
            Cmd.CommandText &= " AND [Date] BETWEEN @StartDate AND @EndDate"
            Cmd.Parameters.AddWithValue("@StartDate", startDate)
            Cmd.Parameters.AddWithValue("@EndDate", endDate)
        ElseIf rbByNum.Checked Then
            Cmd.CommandText &= " AND Number BETWEEN @StartNum AND @EndNum"
            Cmd.Parameters.AddWithValue("@StartNum", CLng(txtNumFrom.Value))
            Cmd.Parameters.AddWithValue("@EndNum", CLng(txtNumTo.Value))
        Else
            Cmd.CommandText &= " AND ISNULL(DocNumber, 0) BETWEEN @StartNum AND @EndNum"
            Cmd.Parameters.AddWithValue("@StartNum", CLng(txtDocFrom.Value))
            Cmd.Parameters.AddWithValue("@EndNum", CLng(txtDocTo.Value))
        End If

        ' "1و3" or "1,3" lists the warehouses; empty or 0 is every warehouse.
        Dim warehouses As New List(Of String)
        For Each w As String In txtWarehouse.Text.Replace(" ", "").Replace("و", ",").Split(","c)
            Dim n As Long
            If Long.TryParse(w, n) AndAlso n > 0 Then
                warehouses.Add("@w" & warehouses.Count)
                Cmd.Parameters.AddWithValue("@w" & (warehouses.Count - 1), n)
            End If
        Next
        If warehouses.Count > 0 Then Cmd.CommandText &= " AND WarehouseNo in (" & String.Join(",", warehouses) & ")"

        Dim types As String = FormTypes()
        If types.Length = 0 Then types = "-1"
        Cmd.CommandText &= " AND FormType in (" & types & ")"

        If cbShowNote.CheckState = CheckState.Unchecked Then
            Cmd.CommandText &= " AND (ISNULL(Status, 0) & " & CLng(Warehouse.WareFlag.Note) & ")=0"
        ElseIf cbShowNote.CheckState = CheckState.Checked Then
            Cmd.CommandText &= " AND (ISNULL(Status, 0) & " & CLng(Warehouse.WareFlag.Note) & ")<>0"
        End If
        Cmd.CommandText &= " ORDER BY [Date], Number, ID"

        ds.EnforceConstraints = False
        ds.ViwAccWarehouse.Clear()
        Using da As New SqlDataAdapter(Cmd)
            da.Fill(ds.ViwAccWarehouse)
        End Using

        If cbIncludeSellAndBuy.Checked AndAlso item IsNot Nothing Then AddSellAndBuyLines(ds, item, startDate, endDate)

        For Each row As dsReports2.ViwAccWarehouseRow In ds.ViwAccWarehouse
            row.Decrease = 0
            If row.IsNull("Selected") Then row.Selected = False
        Next
    End Sub

    ''' <summary>
    ''' The F9 goods lines of the item: a voucher line that debits gives a receipt, one that
    ''' credits an issue. Where a form posts both legs of the item, only the leg on the item's own
    ''' account counts, as in the balance panel.
    ''' </summary>
    Private Sub AddSellAndBuyLines(ByVal ds As dsReports2, ByVal item As dsAccounts.AccListRow, ByVal startDate As Date, ByVal endDate As Date)
        Dim Cmd As New SqlCommand("SELECT * FROM ViwSellAndBuyForm1Document WITH(NOLOCK) WHERE 1=1", SharedData.MainConnection)
        Cmd.CommandTimeout = SharedData.MainConnection.ConnectionTimeout
        AddAccountCondition(Cmd, item, "")
        If rbByDate.Checked Then
            Cmd.CommandText &= " AND DocDate BETWEEN @StartDate AND @EndDate"
            Cmd.Parameters.AddWithValue("@StartDate", startDate)
            Cmd.Parameters.AddWithValue("@EndDate", endDate)
        Else
            Dim numFrom As Long = If(rbByNum.Checked, CLng(txtNumFrom.Value), CLng(txtDocFrom.Value))
            Dim numTo As Long = If(rbByNum.Checked, CLng(txtNumTo.Value), CLng(txtDocTo.Value))
            Cmd.CommandText &= " AND Number BETWEEN @StartNum AND @EndNum"
            Cmd.Parameters.AddWithValue("@StartNum", numFrom)
            Cmd.Parameters.AddWithValue("@EndNum", numTo)
        End If
        Cmd.CommandText &= " ORDER BY Number, ShowOrder, DocItemID"
        Dim lines As New DataTable
        Using da As New SqlDataAdapter(Cmd)
            da.Fill(lines)
        End Using

        Dim OnItem = Function(r As DataRow) CLng(r("DocTotalID")) = CLng(r("TotalID")) AndAlso CLng(r("DocControlID")) = CLng(r("ControlID")) AndAlso
                                                CLng(r("DocDetailID1")) = CLng(r("DetailID1")) AndAlso CLng(r("DocDetailID2")) = CLng(r("DetailID2"))
        For Each r As DataRow In lines.Rows
            If Not OnItem(r) AndAlso lines.Rows.Cast(Of DataRow)().Any(Function(o) o IsNot r AndAlso OnItem(o) AndAlso CLng(o("DocHeaderID")) = CLng(r("DocHeaderID")) AndAlso
                                                                       CLng(o("TotalID")) = CLng(r("TotalID")) AndAlso CLng(o("ControlID")) = CLng(r("ControlID")) AndAlso
                                                                       CLng(o("DetailID1")) = CLng(r("DetailID1")) AndAlso CLng(o("DetailID2")) = CLng(r("DetailID2"))) Then
                Continue For
            End If
            Dim value As Decimal = CDec(r("Value"))
            Dim value2 As Decimal = If(IsDBNull(r("Value2")), 0D, CDec(r("Value2")))
            Dim isIn As Boolean = CDec(r("Debit")) <> 0
            Dim amount As Decimal = If(isIn, CDec(r("Debit")), CDec(r("Credit")))
            If Not SharedData.AppConfig.Warehouse.F9ValuesInDocs Then amount = value * CDec(r("Price"))
            Dim row As dsReports2.ViwAccWarehouseRow = ds.ViwAccWarehouse.NewViwAccWarehouseRow()
            row.ID = -CLng(r("ID"))
            row.WarehouseID = 0
            row.DocItemID = CLng(r("DocItemID"))
            row.WarehouseNo = If(IsDBNull(r("WarehouseNo")), 0, CInt(r("WarehouseNo")))
            row._Date = CDate(r("DocDate"))
            row.DatePer = New PersianDate(row._Date).Value(SharedData.AppConfig.Company.TarikhShamsi, , Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            row.Number = CInt(r("Number"))
            row.InOrOut = -1
            row.IsInOrOut = If(isIn, 1, 0)
            row.OrderTotalID = CLng(r("TotalID"))
            row.OrderControlID = CLng(r("ControlID"))
            row.OrderDetailID1 = CLng(r("DetailID1"))
            row.OrderDetailID2 = CLng(r("DetailID2"))
            row.OrderTitle = item.Title
            row.Code = If(IsDBNull(r("AccCode")), "", CStr(r("AccCode")))
            row.PersonTitle = "سند " & CStr(r("Number"))
            row.Description = If(IsDBNull(r("DocDescription")), "", CStr(r("DocDescription")))
            row.DetailDescription = If(IsDBNull(r("Description")), "", CStr(r("Description")))
            row.Request = value
            row.RequestIn = If(isIn, value, 0D)
            row.RequestOut = If(isIn, 0D, value)
            row.RequestIn2 = If(isIn, value2, 0D)
            row.RequestOut2 = If(isIn, 0D, value2)
            row.TotalPrice = amount
            row.NetPrice = If(value = 0, 0D, amount / value)
            row.FactorID = 0
            ds.ViwAccWarehouse.AddViwAccWarehouseRow(row)
        Next
    End Sub

End Class
