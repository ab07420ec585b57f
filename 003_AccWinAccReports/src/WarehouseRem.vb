' A Windows Forms report that loads rows from the ViwAccWarehouseRem view into a grid, filtered by
' the sign of RequestRem and TotalDiff and by a list of warehouse numbers. Loading the form, the
' six sign check boxes, the refresh button and the timer all go through RefreshList, which unbinds
' the grid, calls PrepareData to build and run the query, then fills order titles and row colors
' before rebinding. The search box only sets a RowFilter on the loaded DefaultView and does not
' query the database again. LastRefreshTik is shared between RefreshList calls so that calls
' arriving too close together are dropped.
Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

Public Class WarehouseRem
    Dim LastNumber As Long = 0
    ''' <summary>
    ''' Time of the last finished refresh in DateTime ticks; RefreshList compares against it to skip
    ''' back-to-back refreshes.
    ''' </summary>
    Dim LastRefreshTik As Long

    ''' <summary>
    ''' When the view shrinks, for example after a search filter, the current row index can point
    ''' past the end; with 5 visible rows and index 7 it is pulled back to 4. The select button is
    ''' enabled only while a current row exists.
    ''' </summary>
    Private Sub grdMain_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        If dsMain.ViwAccWarehouseRem.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            If grdMain.CurrentRowIndex >= dsMain.ViwAccWarehouseRem.DefaultView.Count Then
                grdMain.CurrentRowIndex = dsMain.ViwAccWarehouseRem.DefaultView.Count - 1
            End If
            btnSelect.Enabled = True
        Else
            btnSelect.Enabled = False
        End If
    End Sub

    Private Sub grdMain_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles grdMain.CurrentCellChanged
    End Sub

    Private Sub grdMain_RowSelected(sender As Object, e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
    End Sub

    Private Sub grdMain_DoubleClick(sender As Object, e As System.EventArgs) Handles grdMain.DoubleClick
        ' Only double clicks raised by the grid are checked against the mouse position; they are
        ' ignored outside a cell or on the column bound to "selected", so toggling a selection
        ' does not also open a document.
        If sender Is grdMain Then
            Dim h = grdMain.HitTest(grdMain.PointToClient(MousePosition).X, grdMain.PointToClient(MousePosition).Y)
            If h.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(h.ColumnIndex).DataPropertyName.ToLower = "selected" Then Exit Sub
        End If
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub WarehouseRem_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        grdMain.Focus()
    End Sub

    Private Sub Warehouse_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The body runs only at run time, so the designer does not open a connection or touch
        ' settings.
        If Not Me.DesignMode Then
            Cursor = Cursors.WaitCursor
            ' All nine numeric columns share one format string built from the configured warehouse
            ' decimals.
            Dim n$ = Common.NumberFormat(SharedData.AppConfig.Warehouse.Decimals)
            dgcRequest.DefaultCellStyle.Format = n
            dgcDeliveryValue.DefaultCellStyle.Format = n
            dgcRequestRem.DefaultCellStyle.Format = n
            dgcRequestIn.DefaultCellStyle.Format = n
            dgcRequestOut.DefaultCellStyle.Format = n
            dgcWareRem.DefaultCellStyle.Format = n
            dgcTotalDiff.DefaultCellStyle.Format = n
            dgcDeliveryRem.DefaultCellStyle.Format = n
            dgcDiff.DefaultCellStyle.Format = n
            ' Flips the visibility of the four detail columns once and sets the button caption to
            ' match.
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
            ' The list is filled and txtWarehouse set before index 0 is chosen; the index change
            ' handler then writes the user's permitted warehouses again, and RefreshList runs with
            ' that filter in place.
            Warehouse.FillWarehouseList(cbWarehouse, True, False, "")
            txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
            cbWarehouse.SelectedIndex = 0
            RefreshList()
            cbWarehouse.Searchable = SharedData.AppConfig.Warehouse.SearchWareNames
            grdMain.Focus()
            Cursor = Cursors.Default
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub cbWarehouse_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbWarehouse.SelectedIndexChanged
        ' Index 0 means every warehouse the user may access. Otherwise the list position itself is
        ' written as the warehouse number, so positions must match warehouse numbers. A denied
        ' choice shows a message and resets to 0, which re-enters this handler through the first
        ' branch.
        If cbWarehouse.SelectedIndex = 0 Then
            txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
        ElseIf Common.HasWarehouseAccess(cbWarehouse.SelectedIndex) = False Then
            AzMsgBox.Show("شما فقط به انبارهای «" & PublicValues.CurUser.Access.Warehouses.Trim & "» دسترسی دارید", "دسترسی")
            cbWarehouse.SelectedIndex = 0
        Else
            txtWarehouse.Text = cbWarehouse.SelectedIndex.ToString
        End If
    End Sub

    ''' <summary>
    ''' Builds a WHERE clause from the check boxes and txtWarehouse, then fills ds from the view.
    ''' Nothing happens if the adapter has no select command.
    ''' </summary>
    Public Sub PrepareData(ByRef ds As dsReports2, Summary As Boolean)
        If ViwAccWarehouseRem.SelectCommand Is Nothing = False Then
            Cursor = Cursors.WaitCursor
            Dim Conn As SqlConnection = PublicValues.GetConnection(600)
            ViwAccWarehouseRem.SelectCommand.Connection = Conn
            ' The command timeout reuses the timeout of the connection obtained with 600.
            ViwAccWarehouseRem.SelectCommand.CommandTimeout = Conn.ConnectionTimeout
            ViwAccWarehouseRem.SelectCommand.CommandText = "select * from ViwAccWarehouseRem with(nolock) WHERE "
            ViwAccWarehouseRem.SelectCommand.Parameters.Clear()

            Dim fi$ = ""
            ' A sign filter is added only when at least one box is unchecked. With Plus and Zero
            ' checked, fi is " OR RequestRem > 0 OR RequestRem = 0", and Substring(3) drops the
            ' leading " OR". If all three are unchecked, fi stays empty and no restriction is
            ' added, the same as all checked.
            If cbRemPlus.Checked = False OrElse cbRemMinus.Checked = False OrElse cbRemZero.Checked = False Then
                If cbRemPlus.Checked Then fi &= " OR RequestRem > 0"
                If cbRemZero.Checked Then fi &= " OR RequestRem = 0"
                If cbRemMinus.Checked Then fi &= " OR RequestRem < 0"
            End If
            ' fi is cleared here so the TotalDiff block below starts empty.
            If fi.Length > 2 Then ViwAccWarehouseRem.SelectCommand.CommandText &= "(" & fi.Substring(3) & ") AND " : fi = ""

            If cbDiffPlus.Checked = False OrElse cbDiffMinus.Checked = False OrElse cbDiffZero.Checked = False Then
                If cbDiffPlus.Checked Then fi &= " OR TotalDiff > 0"
                If cbDiffZero.Checked Then fi &= " OR TotalDiff = 0"
                If cbDiffMinus.Checked Then fi &= " OR TotalDiff < 0"
            End If
            If fi.Length > 2 Then ViwAccWarehouseRem.SelectCommand.CommandText &= "(" & fi.Substring(3) & ") AND "

            ' A blank box or "0" means no warehouse restriction.
            If txtWarehouse.Text.Trim.Length > 0 AndAlso txtWarehouse.Text.Trim <> "0" Then
                Dim wareParams As New List(Of String)
                ' Spaces are removed and the Persian "و" is treated as a comma, so "1 و 3" becomes
                ' "1,3" and gives @w0 = "1" and @w1 = "3". The numbers are passed as parameters
                ' rather than placed in the SQL text.
                For Each wareNo In txtWarehouse.Text.Replace(" ", "").Replace("و", ",").Split(","c)
                    If wareNo <> "" Then
                        wareParams.Add("@w" & wareParams.Count)
                        ViwAccWarehouseRem.SelectCommand.Parameters.AddWithValue(wareParams(wareParams.Count - 1), wareNo)
                    End If
                Next
                ViwAccWarehouseRem.SelectCommand.CommandText &= " WarehouseNo in (" & String.Join(",", wareParams) & ")"
            End If

            ' Removing 4 of the 5 characters of " AND " leaves a trailing space, so the SQL stays
            ' valid. The same applies to " WHERE " below when no condition was added.
            If ViwAccWarehouseRem.SelectCommand.CommandText.EndsWith(" AND ") Then
                ViwAccWarehouseRem.SelectCommand.CommandText = ViwAccWarehouseRem.SelectCommand.CommandText.Substring(0, ViwAccWarehouseRem.SelectCommand.CommandText.Length - 4)
            End If

            If ViwAccWarehouseRem.SelectCommand.CommandText.EndsWith(" WHERE ") Then
                ViwAccWarehouseRem.SelectCommand.CommandText = ViwAccWarehouseRem.SelectCommand.CommandText.Substring(0, ViwAccWarehouseRem.SelectCommand.CommandText.Length - 6)
            End If

            ds.ViwAccWarehouseRem.Clear()
            ds.ViwAccWarehouseRem.Dispose()
            ViwAccWarehouseRem.Fill(ds.ViwAccWarehouseRem)

            ' Warehouse names are filled from Warehouse.WareNames by WarehouseNo only under the
            ' same condition that makes dgcWarehouseName visible in RefreshList.
            If txtWarehouse.Text.Trim.Length > 0 AndAlso txtWarehouse.Text.Trim <> "0" Then
                For Each r As Global.AccWinData.dsReports2.ViwAccWarehouseRemRow In dsMain.ViwAccWarehouseRem
                    r.WarehouseName = Warehouse.WareNames(r.WarehouseNo)
                Next
            End If
            ' Largest remaining requests are listed first.
            ds.ViwAccWarehouseRem.DefaultView.Sort = "RequestRem desc"
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Returns False when the call is skipped and True after a full reload.
    ''' </summary>
    Private Function RefreshList() As Boolean
        RefreshList = False
        ' Ticks are 100 ns, so 100 ticks is 10 microseconds. Only calls made within that span of
        ' the last finished refresh are skipped.
        If Now.Ticks - LastRefreshTik < 100 Then Exit Function
        ' The timer is stopped during the reload and turned back on at the end only while auto
        ' refresh is checked or indeterminate.
        Timer1.Enabled = False
        dsMain.ViwAccWarehouseRem.Clear()
        ' The grid is unbound while the table is cleared, refilled and edited, and it is rebound
        ' to the sorted DefaultView at the end.
        grdMain.DataSource = Nothing
        WaitMessage.Show("در حال تهیه گزارش...", "")
        PrepareData(dsMain, False)
        ' The count covers all loaded rows, before any search filter.
        lblTotalItem.Value = dsMain.ViwAccWarehouseRem.Count
        For Each r As Global.AccWinData.dsReports2.ViwAccWarehouseRemRow In dsMain.ViwAccWarehouseRem
            ' If no matching list row is found, OrderTitle keeps the value it was loaded with.
            If r.IsOrderTotalIDNull Then
                r.OrderTitle = ""
            Else
                Dim tr = SharedData.FindAccListRow(r.OrderTotalID, r.OrderControlID, r.OrderDetailID1, r.OrderDetailID2, False, True)
                If tr Is Nothing = False Then r.OrderTitle = tr.Title
            End If
            ' Any negative value uses color 2, both zero uses color 1, and exactly one zero uses
            ' color 3; for example TotalDiff = 0 with RequestRem = 5 gives color 3. Rows with both
            ' values positive keep their loaded colors. The back color is the fore color with
            ' brightness changed by 0.6.
            If r.TotalDiff < 0 OrElse r.RequestRem < 0 Then
                r.ForeColor = AccToolsSettings.ListSelectionColor2.ToArgb
                r.BackColor = Common.ChangeColorBrightness(AccToolsSettings.ListSelectionColor2, 0.6).ToArgb
            ElseIf r.TotalDiff = 0 AndAlso r.RequestRem = 0 Then
                r.ForeColor = AccToolsSettings.ListSelectionColor1.ToArgb
                r.BackColor = Common.ChangeColorBrightness(AccToolsSettings.ListSelectionColor1, 0.6).ToArgb
            ElseIf r.TotalDiff = 0 OrElse r.RequestRem = 0 Then
                r.ForeColor = AccToolsSettings.ListSelectionColor3.ToArgb
                r.BackColor = Common.ChangeColorBrightness(AccToolsSettings.ListSelectionColor3, 0.6).ToArgb
            End If
        Next
        dgcWarehouseName.Visible = txtWarehouse.Text.Trim.Length > 0 AndAlso txtWarehouse.Text.Trim <> "0"
        grdMain.DataSource = dsMain.ViwAccWarehouseRem.DefaultView
        WaitMessage.Hide()
        LastRefreshTik = Now.Ticks
        If cbRefresh.CheckState <> CheckState.Unchecked Then Timer1.Enabled = True
        RefreshList = True
    End Function

    Private Sub grdMainNoAutoSize_EnterPressed(sender As Object, e As KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub btnShowDoc_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click
        ' Selection is delegated to the grid's own Insert key handling.
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    Private Sub miSelect_Click(sender As System.Object, e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub btnEnd_Click(sender As System.Object, e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnSaveList_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveList.Click
        grdMain.Export(Me.Text, True, True)
    End Sub

    Private Sub txtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim() <> "" Then
            ' The title is matched against two standardized forms of the text. Quotes are doubled
            ' and like wildcards and brackets bracketed because the text ends up inside a RowFilter
            ' string literal. The numeric columns are matched by prefix on their string form.
            Dim ss1 = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, False))
            Dim ss2 = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, True))
            Dim s = "OrderTitle like '%" & ss2 & "%' OR OrderTitle like '%" & ss1 & "%' OR Convert(DeliveryValue, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%' " & _
                " OR Convert(Request, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%' " & _
                " OR Convert(RequestRem, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%' "
            dsMain.ViwAccWarehouseRem.DefaultView.RowFilter = s
        Else
            dsMain.ViwAccWarehouseRem.DefaultView.RowFilter = ""
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer stops itself so ticks do not pile up during a slow reload; RefreshList
        ' restarts it.
        Timer1.Stop()
        RefreshList()
    End Sub

    Private Sub cbRefresh_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles cbRefresh.CheckStateChanged
        ' Checked refreshes every 300000 ms (5 minutes) and indeterminate every 60000 ms (1
        ' minute); both also reload at once.
        If cbRefresh.CheckState = CheckState.Checked Then
            Timer1.Enabled = True
            Timer1.Interval = 300000
            cbRefresh.Text = "بازسازی هر 5 دقیقه"
            RefreshList()
        ElseIf cbRefresh.CheckState = CheckState.Indeterminate Then
            Timer1.Enabled = True
            Timer1.Interval = 60000
            cbRefresh.Text = "بازسازی هر 1 دقیقه"
            RefreshList()
        Else
            Timer1.Enabled = False
            cbRefresh.Text = "بازسازی خودکار"
        End If
    End Sub

    ''' <summary>
    ''' Any change to the six sign boxes reruns the database query, not just the row filter.
    ''' </summary>
    Private Sub cbType_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbRemPlus.CheckedChanged, cbRemZero.CheckedChanged, cbRemMinus.CheckedChanged, _
                                                                                             cbDiffPlus.CheckedChanged, cbDiffZero.CheckedChanged, cbDiffMinus.CheckedChanged
        Me.Text = "آمار کلی وضعیت تحویل"
        RefreshList()
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    Private Sub btnShowAll_Click(sender As System.Object, e As System.EventArgs) Handles btnShowAll.Click
        ' v is True when dgcRequest is hidden, so each click flips the four detail columns
        ' together based on dgcRequest alone.
        Dim v = dgcRequest.Visible = False
        dgcDeliveryValue.Visible = v
        dgcRequest.Visible = v
        dgcRequestIn.Visible = v
        dgcRequestOut.Visible = v
        If v Then
            btnShowAll.Text = "نمایش خلاصه"
        Else
            ' ChrW(&H200C) is a zero-width non-joiner that keeps the Persian plural suffix
            ' correctly joined.
            btnShowAll.Text = "نمایش همه ستون" & ChrW(&H200C) & "ها"
        End If
    End Sub
End Class
