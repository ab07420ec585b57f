' Shows a grid of request and delivery remainders read from the ViwAccWarehouseRem2 view, filtered
' by two groups of sign checkboxes and a list of warehouse numbers. On load the quantity columns
' get the configured decimal format, colors and the warehouse combo are set up, and then
' RefreshList runs. RefreshList unbinds the grid and calls PrepareData, which builds the WHERE
' clause and fills the table. It then adds order titles and row colors and binds the grid again.
' Checkbox changes, the refresh button and the auto-refresh timer all reload through RefreshList,
' while the search box only sets a RowFilter on rows already loaded.
Imports AccWin.AccTools
Imports AccWinData
Imports AccWinData.dsReports2
Imports FenletorLib

Public Class WarehouseRem2

    Private Sub grdMain_Paint(sender As Object, e As PaintEventArgs) Handles grdMain.Paint
        ' Runs on every repaint. After filtering shrinks the view, the current row index can point
        ' past its end, so it is pulled back to the last row. btnSelect stays enabled only while
        ' the view has rows and a row is current.
        If dsMain.ViwAccWarehouseRem.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            If grdMain.CurrentRowIndex >= dsMain.ViwAccWarehouseRem.DefaultView.Count Then grdMain.CurrentRowIndex = dsMain.ViwAccWarehouseRem.DefaultView.Count - 1
            btnSelect.Enabled = True
        Else
            btnSelect.Enabled = False
        End If
    End Sub

    Private Sub grdMain_CurrentCellChanged(sender As Object, e As EventArgs) Handles grdMain.CurrentCellChanged
    End Sub
    Private Sub grdMain_RowSelected(sender As Object, e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected

    End Sub

    Private Sub grdMain_DoubleClick(sender As Object, e As System.EventArgs) Handles grdMain.DoubleClick
        ' For a double click on the grid itself, only data cells go on to btnShowDoc_Click.
        ' Headers, empty area and the column bound to "selected" are ignored. Calls from any other
        ' sender are passed on without this check.
        If sender Is grdMain Then
            Dim Info As DataGridView.HitTestInfo = grdMain.HitTest(grdMain.PointToClient(MousePosition).X, grdMain.PointToClient(MousePosition).Y)
            If Info.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(Info.ColumnIndex).DataPropertyName.ToLower = "selected" Then Return
        End If
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub WarehouseRem2_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        grdMain.Focus()
    End Sub

    Private Sub Warehouse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' A single format string built from the configured decimal count is shared by all nine
        ' quantity columns.
        Dim MFormat As String = Common.NumberFormat(SharedData.AppConfig.Warehouse.Decimals)
        dgcRequest.DefaultCellStyle.Format = MFormat
        dgcDeliveryValue.DefaultCellStyle.Format = MFormat
        dgcRequestRem.DefaultCellStyle.Format = MFormat
        dgcRequestIn.DefaultCellStyle.Format = MFormat
        dgcRequestOut.DefaultCellStyle.Format = MFormat
        dgcWareRem.DefaultCellStyle.Format = MFormat
        dgcTotalDiff.DefaultCellStyle.Format = MFormat
        dgcDeliveryRem.DefaultCellStyle.Format = MFormat
        dgcDiff.DefaultCellStyle.Format = MFormat
        ' btnShowAll flips the four detail columns relative to their current visibility and sets
        ' its own text to match.
        btnShowAll.PerformClick()

        pnlUp.BackColor = AccToolsSettings.ReportBackColor
        pnlDown.BackColor = AccToolsSettings.ReportBackColor
        Label10.BackColor = AccToolsSettings.ReportBackColor
        lblCoName.BackColor = AccToolsSettings.ReportBackColor
        lblTotalItem.BackColor = AccToolsSettings.ReportBackColor

        Label10.ForeColor = AccToolsSettings.ReportLabel
        lblCoName.ForeColor = AccToolsSettings.ReportValue
        cbRemPlus.ForeColor = AccToolsSettings.ReportValue
        cbRemZero.ForeColor = AccToolsSettings.ReportValue
        cbRemMinus.ForeColor = AccToolsSettings.ReportValue
        cbDiffPlus.ForeColor = AccToolsSettings.ReportValue
        cbDiffZero.ForeColor = AccToolsSettings.ReportValue
        cbDiffMinus.ForeColor = AccToolsSettings.ReportValue
        lblTotalItem.ForeColor = AccToolsSettings.ReportValue
        lblCoName.Text = SharedData.AppConfig.Company.Title
        Warehouse.FillWarehouseList(cbWarehouse, True, False, "")
        ' This is set before the index, because assigning SelectedIndex = 0 may not raise
        ' SelectedIndexChanged when the index is already 0.
        txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
        Me.cbWarehouse.SelectedIndex = 0

        ' LastRefreshTik starts at 0, so this first call always passes the throttle in
        ' RefreshList.
        RefreshList()
        cbWarehouse.Searchable = SharedData.AppConfig.Warehouse.SearchWareNames
        grdMain.Focus()
        Me.Cursor = Cursors.Default
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub cbWarehouse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbWarehouse.SelectedIndexChanged

        ' Index 0 stands for every warehouse the user may access, so txtWarehouse gets the user's
        ' access list. Any other index is used as the warehouse number itself. When access is
        ' refused, the index is reset to 0, which re-enters this handler and restores the access
        ' list.
        If cbWarehouse.SelectedIndex = 0 Then
            txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
            Exit Sub
        Else
            If Not Common.HasWarehouseAccess(cbWarehouse.SelectedIndex) Then
                AzMsgBox.Show("شما فقط به انبارهای «" & PublicValues.CurUser.Access.Warehouses.Trim & "» دسترسی دارید", "دسترسی")
                cbWarehouse.SelectedIndex = 0
                Exit Sub
            End If
        End If
        txtWarehouse.Text = cbWarehouse.SelectedIndex.ToString
    End Sub


    ''' <summary>
    ''' Each sign group adds an OR group only when at least one of its boxes is cleared. Each piece
    ''' starts with " OR ", and Substring(3) drops the leading " OR". For example, with Plus and
    ''' Zero checked and Minus cleared, this adds "( RequestRem &gt; 0 OR RequestRem = 0) AND ".
    ''' With all three boxes checked, or none, the group adds no condition.
    ''' </summary>
    Public Sub PrepareData(ByRef ds As dsReports2, Summary As Boolean)
        If ViwAccWarehouseRem2.SelectCommand IsNot Nothing Then
            Me.Cursor = Cursors.WaitCursor
            Dim con As SqlClient.SqlConnection = PublicValues.GetConnection(600)
            ViwAccWarehouseRem2.SelectCommand.Connection = con
            ' The command is given the same timeout as the connection.
            ViwAccWarehouseRem2.SelectCommand.CommandTimeout = con.ConnectionTimeout
            ViwAccWarehouseRem2.SelectCommand.CommandText = "select * from ViwAccWarehouseRem2 with(nolock) WHERE "
            Dim S As String = ""
            If Not cbRemPlus.Checked OrElse Not cbRemMinus.Checked OrElse Not cbRemZero.Checked Then
                If cbRemPlus.Checked Then S &= " OR RequestRem > 0"
                If cbRemZero.Checked Then S &= " OR RequestRem = 0"
                If cbRemMinus.Checked Then S &= " OR RequestRem < 0"
            End If
            If S.Length > 2 Then ViwAccWarehouseRem2.SelectCommand.CommandText &= "(" & S.Substring(3) & ") AND " : S = ""
            If Not cbDiffPlus.Checked OrElse Not cbDiffMinus.Checked OrElse Not cbDiffZero.Checked Then

                If cbDiffPlus.Checked Then S &= " OR TotalDiff > 0"
                If cbDiffZero.Checked Then S &= " OR TotalDiff = 0"
                If cbDiffMinus.Checked Then S &= " OR TotalDiff < 0"
            End If
            If S.Length > 2 Then ViwAccWarehouseRem2.SelectCommand.CommandText &= "(" & S.Substring(3) & ") AND "

            ' A blank text or "0" means no warehouse filter. Otherwise spaces are removed, "و"
            ' counts as a comma, and each part is parsed as an integer, so "1 و 3,x" becomes
            ' "WarehouseNo in (1,3)". If no part parses, "1 = 0" makes the query return no rows.
            If txtWarehouse.Text.Trim.Length > 0 AndAlso txtWarehouse.Text.Trim <> "0" Then
                Dim Nos As New List(Of String)
                For Each No As String In txtWarehouse.Text.Replace(" ", "").Replace("و", ",").Split(","c)
                    Dim N As Integer
                    If Integer.TryParse(No, N) Then Nos.Add(N.ToString)
                Next
                If Nos.Count = 0 Then
                    ViwAccWarehouseRem2.SelectCommand.CommandText &= " 1 = 0"
                Else
                    ViwAccWarehouseRem2.SelectCommand.CommandText &= " WarehouseNo in (" & String.Join(",", Nos) & ")"
                End If
            End If
            ' Cutting 4 characters leaves "... ) " without the trailing AND. When no condition was
            ' added, the next check cuts "WHERE " so the query runs unfiltered.
            If ViwAccWarehouseRem2.SelectCommand.CommandText.EndsWith(" AND ") Then ViwAccWarehouseRem2.SelectCommand.CommandText = ViwAccWarehouseRem2.SelectCommand.CommandText.Substring(0, ViwAccWarehouseRem2.SelectCommand.CommandText.Length - 4)
            If ViwAccWarehouseRem2.SelectCommand.CommandText.EndsWith(" WHERE ") Then ViwAccWarehouseRem2.SelectCommand.CommandText = ViwAccWarehouseRem2.SelectCommand.CommandText.Substring(0, ViwAccWarehouseRem2.SelectCommand.CommandText.Length - 6)

            ds.ViwAccWarehouseRem.Clear()
            ds.ViwAccWarehouseRem.Dispose()
            ViwAccWarehouseRem2.Fill(ds.ViwAccWarehouseRem)

            ' Warehouse names are looked up by number only while a warehouse filter applies. This
            ' matches the visibility of dgcWarehouseName set in RefreshList.
            If txtWarehouse.Text.Trim.Length > 0 AndAlso txtWarehouse.Text.Trim <> "0" Then
                For Each R As ViwAccWarehouseRemRow In dsMain.ViwAccWarehouseRem
                    R.WarehouseName = Warehouse.WareNames(R.WarehouseNo)
                Next
            End If

            ' The largest remaining request comes first.
            ds.ViwAccWarehouseRem.DefaultView.Sort = "RequestRem desc"
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private LastNumber As Long = 0
    ''' <summary>
    ''' Ticks recorded when the last refresh finished.
    ''' </summary>
    Private LastRefreshTik As Long
    Private Function RefreshList() As Boolean
        ' Ticks are 100-nanosecond units, so only a call within 10 microseconds of the last
        ' refresh's end is skipped. Such a call returns False.
        If DateAndTime.Now.Ticks - LastRefreshTik < 100 Then Return False
        ' The timer is paused while loading and re-enabled at the end when auto-refresh is on, so
        ' the interval counts from the end of the refresh.
        Timer1.Enabled = False
        dsMain.ViwAccWarehouseRem.Clear()
        ' Unbinding stops the grid from redrawing while rows are refilled and edited.
        grdMain.DataSource = Nothing

        WaitMessage.Show("در حال تهیه گزارش...", "")
        PrepareData(dsMain, False)
        ' This counts all loaded rows, not only those that pass the search filter.
        lblTotalItem.Value = dsMain.ViwAccWarehouseRem.Count
        For Each R As ViwAccWarehouseRemRow In dsMain.ViwAccWarehouseRem
            If R.IsOrderTotalIDNull Then
                R.OrderTitle = ""
            Else
                ' If the account lookup finds nothing, OrderTitle keeps whatever value the query
                ' returned.
                Dim A As dsAccounts.AccListRow = SharedData.FindAccListRow(R.OrderTotalID, R.OrderControlID, R.OrderDetailID1, R.OrderDetailID2, False, True)
                If A IsNot Nothing Then R.OrderTitle = A.Title
            End If
            ' Checks run in order: any negative value wins, then both zero, then exactly one zero.
            ' Rows with both values positive keep the default colors. For example, TotalDiff = 0
            ' with RequestRem = -2 gets ListSelectionColor2. Each background is its foreground
            ' color with brightness changed by 0.6.
            If R.TotalDiff < 0 OrElse R.RequestRem < 0 Then
                R.ForeColor = AccToolsSettings.ListSelectionColor2.ToArgb
                R.BackColor = Common.ChangeColorBrightness(AccToolsSettings.ListSelectionColor2, 0.6).ToArgb
                Continue For
            ElseIf R.TotalDiff = 0 AndAlso R.RequestRem = 0 Then
                R.ForeColor = AccToolsSettings.ListSelectionColor1.ToArgb
                R.BackColor = Common.ChangeColorBrightness(AccToolsSettings.ListSelectionColor1, 0.6).ToArgb
                Continue For
            ElseIf R.TotalDiff = 0 OrElse R.RequestRem = 0 Then
                R.ForeColor = AccToolsSettings.ListSelectionColor3.ToArgb
                R.BackColor = Common.ChangeColorBrightness(AccToolsSettings.ListSelectionColor3, 0.6).ToArgb
                Continue For
            End If
        Next
        dgcWarehouseName.Visible = txtWarehouse.Text.Trim.Length > 0 AndAlso txtWarehouse.Text.Trim <> "0"


        grdMain.DataSource = dsMain.ViwAccWarehouseRem.DefaultView
        WaitMessage.Hide()
        LastRefreshTik = DateAndTime.Now.Ticks
        ' The indeterminate state also counts as auto-refresh on.
        If cbRefresh.CheckState <> CheckState.Unchecked Then
            Timer1.Enabled = True
        End If
        Return True
    End Function

    Private Sub grdMainNoAutoSize_EnterPressed(sender As Object, e As KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub btnShowDoc_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' Selection is done by sending Insert to the grid's own key handling.
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub
    Private Sub miSelect_Click(sender As Object, e As EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnSaveList_Click(sender As Object, e As EventArgs) Handles btnSaveList.Click
        grdMain.Export(Me.Text, True, True)
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim <> "" Then
            Dim Search As String = EscapeLike(FenletorLib.Language.StandardText(txtSearch.Text.Trim, True, False))
            Dim SearchT As String = EscapeLike(FenletorLib.Language.StandardText(txtSearch.Text.Trim, True, True))
            ' Quotes are doubled and like wildcards and brackets bracketed for the DataView filter
            ' syntax. The title is matched anywhere, in both standardized forms of the search text.
            ' DeliveryValue, Request and RequestRem match only when their text starts with the raw
            ' input.
            Dim F As String = "OrderTitle like '%" & SearchT & "%' OR OrderTitle like '%" & Search & "%' OR Convert(DeliveryValue, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%'  OR Convert(Request, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%'  OR Convert(RequestRem, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%' "
            ' Only the rows already loaded are filtered, with no new query.
            dsMain.ViwAccWarehouseRem.DefaultView.RowFilter = F
        Else
            dsMain.ViwAccWarehouseRem.DefaultView.RowFilter = ""
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped first, and RefreshList decides whether to start it again.
        Timer1.Stop()
        RefreshList()
    End Sub

    Private Sub cbRefresh_CheckStateChanged(sender As Object, e As EventArgs) Handles cbRefresh.CheckStateChanged
        ' Checked and indeterminate both enable the timer, each with its own interval, and refresh
        ' at once. Unchecked only stops the timer.
        If cbRefresh.CheckState = CheckState.Checked Then
            Timer1.Enabled = True
            Timer1.Interval = 50000
            cbRefresh.Text = "بازسازی هر 5 دقیقه"
            RefreshList()
        ElseIf cbRefresh.CheckState = CheckState.Indeterminate Then
            Timer1.Enabled = True
            Timer1.Interval = 10000
            cbRefresh.Text = "بازسازی هر 1 دقیقه"
            RefreshList()
        Else
            Timer1.Enabled = False
            cbRefresh.Text = "بازسازی خودکار"
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all six sign checkboxes, and every change reruns the query with the new
    ''' conditions.
    ''' </summary>
    Private Sub cbType_CheckedChanged(sender As Object, e As EventArgs) Handles cbDiffPlus.CheckedChanged, _
                  cbRemPlus.CheckedChanged, cbRemZero.CheckedChanged, cbRemMinus.CheckedChanged, _
                  cbDiffZero.CheckedChanged, cbDiffMinus.CheckedChanged
        Me.Text = "آمار کلی وضعیت تحویل"
        RefreshList()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    Private Sub btnShowAll_Click(sender As Object, e As EventArgs) Handles btnShowAll.Click
        ' The new state is taken from dgcRequest alone, and all four detail columns follow it.
        Dim MVisible As Boolean = Not dgcRequest.Visible
        dgcDeliveryValue.Visible = MVisible
        dgcRequest.Visible = MVisible
        dgcRequestIn.Visible = MVisible
        dgcRequestOut.Visible = MVisible
        If MVisible Then
            btnShowAll.Text = "نمایش خلاصه"
        Else
            btnShowAll.Text = "نمایش همه ستون‌ها"
        End If
    End Sub
End Class
