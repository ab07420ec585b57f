Imports FenletorLib
Imports AccWin.AccTools
Imports AccWinData
Imports System.Data.SqlClient

''' <summary>
''' The range of the receipts and issues lists: a date or voucher range, the warehouses, the
''' kinds of form, an item and a person. Show opens WarehouseInOutShow (one row a line, with
''' verification and bulk delete), Summary opens WarehouseInOutSummaryShow (one row a kind of
''' form); both ask PrepareData for their rows.
''' </summary>
Public Class WarehouseInOutPanel

    ''' <summary>
    ''' Child list forms raise this event through frm_ShowDocument, which passes it on with the
    ''' child form as sender.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Both date boxes are reset only when the To box's mask differs from the company mask, so
        ' the From box is never checked on its own.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask

            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If

        ' The Warehouse object is used only to read the first and last dates and the last number,
        ' and is disposed at the end of this block.
        Using wh As New Warehouse
            txtDateTo.DateValue = New PersianDate(wh.GetLastDate(""))
            txtDateFrom.DateValue = New PersianDate(wh.GetFirstDate(""))
            ' A Year of 0 means no date came back; a new PersianDate replaces it.
            If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
            If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
            ' Both voucher boxes get the range 0 to the last number, and start at its two ends, so
            ' the default range covers every voucher.
            txtDocFrom.Minimum = 0
            txtDocFrom.Maximum = wh.GetLastNumber()
            txtDocTo.Minimum = txtDocFrom.Minimum
            txtDocTo.Maximum = txtDocFrom.Maximum
            txtDocFrom.Value = txtDocFrom.Minimum
            txtDocTo.Value = txtDocFrom.Maximum
        End Using
        ' This is the same access list that choosing index 0 in cbWarehouse puts back.
        txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
        acAccount.AccType = AccTypes.AccType.Warehouse
    End Sub

    Private Sub WarehouseInOutPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Setting SelectedIndex to 0 runs cbWarehouse_SelectedIndexChanged, which rewrites
            ' txtWarehouse. The text is saved first and restored afterwards.
            Dim warehouses As String = txtWarehouse.Text
            Warehouse.FillWarehouseList(cbWarehouse, True, False, "")
            cbWarehouse.SelectedIndex = 0
            txtWarehouse.Text = warehouses
            cbWarehouse.Searchable = SharedData.AppConfig.Warehouse.SearchWareNames
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons. PrepareData reads rbByDate to choose between the date
    ''' filter and the voucher filter.
    ''' </summary>
    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByDate.CheckedChanged, rbByDoc.CheckedChanged
        pnlByDate.Enabled = rbByDate.Checked
        pnlByDoc.Enabled = rbByDoc.Checked
    End Sub

    Private Sub frm_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    ''' <summary>
    ''' A new form is created on every click, so several lists can be open at once, each owned by
    ''' this panel.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click, miShow.Click
        Dim frm As New WarehouseInOutShow
        AddHandler frm.ShowDocument, AddressOf frm_ShowDocument
        frm.MdiParent = Me.MdiParent
        frm.Show(Me)
    End Sub

    Private Sub btnSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSummary.Click, miSummary.Click
        Dim frm As New WarehouseInOutSummaryShow
        AddHandler frm.ShowDocument, AddressOf frm_ShowDocument
        frm.MdiParent = Me.MdiParent
        frm.Show(Me)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cbWarehouse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbWarehouse.SelectedIndexChanged
        ' The index is the warehouse number; 0 is every warehouse the user may see.
        If cbWarehouse.SelectedIndex > 0 Then
            ' Resetting the index to 0 runs this handler again, which restores the access list
            ' before the Return.
            If Not AccWin.AccTools.Common.HasWarehouseAccess(cbWarehouse.SelectedIndex) Then
                AzMsgBox.Show("شما فقط به انبارهای «" & PublicValues.CurUser.Access.Warehouses.Trim() & "» دسترسی دارید", "دسترسی")
                cbWarehouse.SelectedIndex = 0
                Return
            End If
            ' A single number is written, and PrepareData parses it like any list.
            txtWarehouse.Text = cbWarehouse.SelectedIndex.ToString
        ElseIf cbWarehouse.SelectedIndex = 0 Then
            txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
        End If
    End Sub

    Private Sub cbInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbMoveFrom.KeyDown, cbInitial.KeyDown, cbMoveTo.KeyDown, cbInTolidReturn.KeyDown, cbAmaniOurReturn.KeyDown, cbSellReturn.KeyDown, cbInTolid.KeyDown, cbAmaniOur.KeyDown, cbSellOut.KeyDown, cbAmaniOtherReturn.KeyDown, cbOutReturn.KeyDown, cbOutput.KeyDown, cbAmaniOther.KeyDown, cbInReturn.KeyDown, cbInput.KeyDown
        ' Ctrl on a form-kind box leaves only that box checked, as the hint label says.
        If e.Control Then
            ' Only check boxes placed directly in gbFormType are cleared; then the one that got
            ' the key is checked.
            For Each cb As CheckBox In gbFormType.Controls.OfType(Of CheckBox)()
                cb.Checked = False
            Next
            CType(sender, CheckBox).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Fills ds.ViwAccWarehouse with the warehouse lines of this range in date and number order;
    ''' with Summary, one row a kind of form: its name in PersonTitle and the sums of its
    ''' quantities in and out (both units) and values.
    ''' </summary>
    Public Sub PrepareData(ByVal ds As dsReports2, ByVal Summary As Boolean)
        ' Cmd gathers the whole query. Whatever text AddAccountCondition leaves in Cmd.CommandText
        ' is appended to Where. CommandText is replaced later, but any parameters stay on Cmd.
        Dim Cmd As New SqlCommand("", SharedData.MainConnection)
        Cmd.CommandTimeout = SharedData.MainConnection.ConnectionTimeout
        ' "ID<>0" lets every later condition start with AND, and it also drops rows whose ID is
        ' zero.
        Dim Where As String = "ID<>0"
        Dim item As dsAccounts.AccListRow = CType(acAccount.SelectedRow, dsAccounts.AccListRow)
        Dim person As dsAccounts.AccListRow = CType(acPerson.SelectedRow, dsAccounts.AccListRow)
        If item IsNot Nothing Then WarehousePanel.AddAccountCondition(Cmd, item, "Order")
        If person IsNot Nothing Then WarehousePanel.AddAccountCondition(Cmd, person, "Person")
        Where &= Cmd.CommandText

        If rbByDate.Checked Then
            Where &= " AND [Date] BETWEEN @StartDate AND @EndDate"
            Cmd.Parameters.AddWithValue("@StartDate", txtDateFrom.DateValue.GeorgianValue.Date)
            ' The end is one second before the next midnight, so lines on the To day up to
            ' 23:59:59 are included.
            Cmd.Parameters.AddWithValue("@EndDate", txtDateTo.DateValue.GeorgianValue.Date.AddDays(1).AddSeconds(-1))
        Else
            Where &= " AND ISNULL(DocNumber, 0) BETWEEN @StartNum AND @EndNum"
            Cmd.Parameters.AddWithValue("@StartNum", CLng(txtDocFrom.Value))
            Cmd.Parameters.AddWithValue("@EndNum", CLng(txtDocTo.Value))
        End If

        ' "1و3" or "1,3" lists the warehouses; empty or 0 is every warehouse.
        Dim warehouses As New List(Of String)
        ' Example: "2, x, 5" becomes "2,x,5". "x" fails to parse and is skipped, which gives
        ' @w0=2, @w1=5 and "WarehouseNo in (@w0,@w1)". Zero and negative numbers are also skipped.
        For Each w As String In txtWarehouse.Text.Replace(" ", "").Replace("و", ",").Split(","c)
            Dim n As Long
            If Long.TryParse(w, n) AndAlso n > 0 Then
                ' The name uses the count before the Add, so each placeholder matches the
                ' parameter added on the next line.
                warehouses.Add("@w" & warehouses.Count)
                Cmd.Parameters.AddWithValue("@w" & (warehouses.Count - 1), n)
            End If
        Next
        If warehouses.Count > 0 Then Where &= " AND WarehouseNo in (" & String.Join(",", warehouses) & ")"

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
        ' This one box adds two FormType codes.
        If cbSellReturn.Checked Then types.Add("13") : types.Add("121")
        ' Without this, an unchecked group would leave "FormType in ()", which is not valid SQL.
        If types.Count = 0 Then types.Add("-1")
        Where &= " AND FormType in (" & String.Join(",", types) & ")"

        If Summary Then
            ' FormType fills both ID and InOrOut, so each summary row gets a distinct key. The
            ' loop below turns InOrOut into the form name.
            Cmd.CommandText = "SELECT FormType AS ID, FormType AS InOrOut, MAX(IsInOrOut) AS IsInOrOut, SUM(Request) AS Request, " &
                "SUM(RequestIn) AS RequestIn, SUM(RequestOut) AS RequestOut, SUM(RequestIn2) AS RequestIn2, SUM(RequestOut2) AS RequestOut2, " &
                "SUM(TotalPrice) AS TotalPrice, SUM(ISNULL(VRequest, 0)) AS VRequest " &
                "FROM ViwAccWareHouse WITH(NOLOCK) WHERE " & Where & " GROUP BY FormType ORDER BY FormType"
        Else
            ' ID comes last in the sort, so lines with the same date and number keep a fixed
            ' order.
            Cmd.CommandText = "SELECT * FROM ViwAccWareHouse WITH(NOLOCK) WHERE " & Where & " ORDER BY [Date], Number, ID"
        End If

        ' Constraints stay off after this method returns. Clearing first means a second call
        ' replaces the rows instead of adding to them.
        ds.EnforceConstraints = False
        ds.ViwAccWarehouse.Clear()
        Using da As New SqlDataAdapter(Cmd)
            da.Fill(ds.ViwAccWarehouse)
        End Using
        For Each row As dsReports2.ViwAccWarehouseRow In ds.ViwAccWarehouse
            ' Grouped rows have no person, so PersonTitle holds the name of the form kind instead.
            If Summary Then row.PersonTitle = Warehouse.WareFormName(CType(row.InOrOut, AccTypes.WarehouseType))
            ' Null VRequest and Selected get defaults so later readers need no null checks.
            ' Decrease is set to 0 on every row.
            If row.IsNull("VRequest") Then row.VRequest = 0
            If row.IsNull("Selected") Then row.Selected = False
            row.Decrease = 0
        Next
    End Sub

End Class
