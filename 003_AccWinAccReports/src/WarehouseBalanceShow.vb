' Shows the warehouse balance report that a WarehouseBalancePanel prepares, in a grid with running
' totals and totals for the selected rows. The panel must be handed in through the Show or
' ShowDialog overload before the form loads, because Load, Activated, Paint and the buttons all
' read its options. Load has the panel fill dsMain, formats and relabels the columns, and binds
' the grid to the table's DefaultView. Moving the current cell recomputes totals up to that row,
' and ticking rows updates the selection totals. Opening a row either starts a detail
' WarehousePanel or a new panel-and-report pair for that account, and ShowDocument events from
' those forms are relayed upward.
Imports AccWin.AccTools
Imports AccWin.AccTools.Common
Imports FenletorLib.Language
Imports AccWinData


''' <summary>
''' A report form whose grid, totals labels and buttons all work on dsMain.AccWarehouseBalance
''' through its DefaultView, so every sort and RowFilter set here changes what the grid, the totals
''' and the row index refer to.
''' </summary>
Public Class WarehouseBalanceShow
    ''' <summary>
    ''' The options panel the report was built from; it is read for column visibility, ranges and
    ''' the selected account, and is Nothing until an overload of Show or ShowDialog sets it.
    ''' </summary>
    Private _BalanceForm As WarehouseBalancePanel
    ''' <summary>
    ''' Kept as a field so the same search dialog is reused, and its last entries are still there on
    ''' the next search.
    ''' </summary>
    Private frmSearch As New BalanceSearch

    ''' <summary>
    ''' Runs on every repaint, so button states follow the view even after a filter or search
    ''' changes the row count without moving the current cell.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        If dsMain.AccWarehouseBalance.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' A filter can shrink the view below the current index; clamping to the last row keeps
            ' later DefaultView(CurrentRowIndex) lookups in range.
            If grdMain.CurrentRowIndex >= dsMain.AccWarehouseBalance.DefaultView.Count Then grdMain.CurrentRowIndex = dsMain.AccWarehouseBalance.DefaultView.Count - 1
            ' The goods info button uses the account chosen on the panel, not the grid row, so it
            ' stays off when the panel has no account selected.
            btnGoods.Enabled = (_BalanceForm.acAccount.SelectedRow IsNot Nothing)
            btnShowDoc.Enabled = True
            btnPrint.Enabled = True
            btnSelect.Enabled = True
        Else
            btnGoods.Enabled = False
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Adds up the in, out, remaining and money columns in view order, from the first row through
    ''' EndRow, and shows the result in the totals labels. Passing Nothing never matches a row, so
    ''' the whole view is added up. A row whose code has more dash-separated parts than the row just
    ''' before it and starts with that row's code is treated as its child. The previous row's
    ''' amounts are then taken off again, so a parent row and its child just after it are not both
    ''' counted.
    ''' </summary>
    Private Sub SumUpTo(ByVal EndRow As dsReports2.AccWarehouseBalanceRow)
        Dim TmpRowIn, TmpRowOut, TmpRowRem, TmpRialRemRequest, FirstRowIn, FirstRowOut, FirstRowRem, FirstRialRemRequest As Decimal, r As dsReports2.AccWarehouseBalanceRow
        ' A starting level of 100 is more parts than any code can be expected to have, so the
        ' first row is never treated as a child.
        Dim r0Code As String = "", r0Lev As Integer = 100

        TmpRowIn = 0 : TmpRowOut = 0
        TmpRowRem = 0 : TmpRialRemRequest = 0
        ' Worked example: rows "1" (RequestIn 10) then "1-2" (RequestIn 4). After "1" the in total
        ' is 10. "1-2" adds 4 to make 14, and because it has 2 parts against 1 and starts with
        ' "1", the 10 is taken off, leaving 4.
        For Each RowView As DataRowView In dsMain.AccWarehouseBalance.DefaultView
            r = CType(RowView.Row, dsReports2.AccWarehouseBalanceRow)
            TmpRowIn += r.RequestIn
            TmpRowOut += r.RequestOut
            TmpRowRem += r.RemRequest
            TmpRialRemRequest += r.RialRemRequest

            'Revalue Parent Rows
            If r.AccCode.Split("-"c).Length > r0Lev AndAlso r.AccCode.StartsWith(r0Code) Then
                ' Only the row just before is compared, so each child cancels only what that one
                ' row added.
                TmpRowIn -= FirstRowIn
                TmpRowOut -= FirstRowOut
                TmpRowRem -= FirstRowRem
                TmpRialRemRequest -= FirstRialRemRequest
            End If

            ' Remember this row's level, code and amounts, so the next row can be compared with
            ' it.
            r0Lev = r.AccCode.Split("-"c).Length
            FirstRowIn = r.RequestIn
            FirstRowOut = r.RequestOut
            FirstRowRem = r.RemRequest
            FirstRialRemRequest = r.RialRemRequest
            r0Code = r.AccCode

            ' Compared by reference, so EndRow must be a row object from this same table.
            If r Is EndRow Then Exit For
        Next

        ' The fourth label is given the money total (RialRemRequest), not a second count.
        lblRequestInSum.Value = TmpRowIn
        lblRequestOutSum.Value = TmpRowOut
        lblRequestInRemSum.Value = TmpRowRem
        lblRequestOutRemSum.Value = TmpRialRemRequest

        ' Only one side of the balance is shown. In 30 and out 12 give 18 in the in-remainder and
        ' 0 in the out-remainder. Equal totals go to the else branch, and both show 0.
        If TmpRowIn > TmpRowOut Then
            lblRequestInRem.Value = TmpRowIn - TmpRowOut
            lblRequestOutRem.Value = 0
        Else
            lblRequestOutRem.Value = TmpRowOut - TmpRowIn
            lblRequestInRem.Value = 0
        End If


    End Sub

    ''' <summary>
    ''' Fires as the user moves through the grid, so the totals always run from the top of the
    ''' current sort and filter down to the current row.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        If dsMain.AccWarehouseBalance.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' The grid index is a position in the DefaultView, not in the table, so the row is
            ' taken from the view.
            Dim Row As dsReports2.AccWarehouseBalanceRow = dsMain.AccWarehouseBalance.DefaultView(grdMain.CurrentRowIndex).Row
            SumUpTo(Row)
            ' Shows the 1-based position against the number of visible rows, for example row index
            ' 4 of 20 visible rows shows 5 and 20.
            lblItem.Text = CStr((grdMain.CurrentRowIndex + 1)) & " از " & CStr(dsMain.AccWarehouseBalance.DefaultView.Count)
            If Row IsNot Nothing AndAlso Not Row.IsErrorTextNull Then
                pnlMsg.Visible = True
                lblMsg.Text = Row.ErrorText
            Else
                pnlMsg.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the selection totals up to date. An event with no argument means rebuild from scratch,
    ''' and an argument gives one row whose amounts are added or taken off.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        If e Is Nothing Then
            lblSelRequestInSum.Value = 0
            lblSelRequestOutSum.Value = 0
            ' Select works on the table, not the view, so selected rows hidden by the current
            ' filter still count in the totals.
            Dim AllSel = dsMain.AccWarehouseBalance.Select("Selected")
            For i = 0 To AllSel.Length - 1
                Dim Row As dsReports2.AccWarehouseBalanceRow = AllSel(i)
                lblSelRequestInSum.Value += Row.RequestIn
                lblSelRequestOutSum.Value += Row.RequestOut
            Next
        Else
            Dim Row As dsReports2.AccWarehouseBalanceRow = e.Row
            ' When Action is True the row's amounts are taken off; otherwise they are added. The
            ' running labels must start out in line with the table for this to stay correct.
            If e.Action = True Then
                lblSelRequestInSum.Value -= Row.RequestIn
                lblSelRequestOutSum.Value -= Row.RequestOut
            Else
                lblSelRequestInSum.Value += Row.RequestIn
                lblSelRequestOutSum.Value += Row.RequestOut
            End If
        End If

        ' The count comes from the grid itself, while the sums are kept in the labels.
        lblSelCount.Value = grdMain.SelectedCount
        If lblSelRequestInSum.Value > lblSelRequestOutSum.Value Then
            lblSelRequestInRem.Value = lblSelRequestInSum.Value - lblSelRequestOutSum.Value
            lblSelRequestOutRem.Value = 0
        Else
            lblSelRequestInRem.Value = 0
            lblSelRequestOutRem.Value = lblSelRequestOutSum.Value - lblSelRequestInSum.Value
        End If

        ' Hiding the panel when both sums are zero also fires pnlSelectionSum_VisibleChanged,
        ' which drops any row filter.
        pnlSelectionSum.Visible = (lblSelRequestInSum.Value + lblSelRequestOutSum.Value) <> 0
    End Sub

    ''' <summary>
    ''' Double-click opens the current row like the show-document button, except on the Selected
    ''' column, where a double-click only toggles the check box.
    ''' </summary>
    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            Dim HitT As DataGridView.HitTestInfo
            HitT = grdMain.HitTest(grdMain.PointToClient(Control.MousePosition).X, grdMain.PointToClient(Control.MousePosition).Y)
            If HitT.Type = DataGridViewHitTestType.Cell Then
                ' DataPropertyName is compared in lower case, so the column is found however the
                ' bound name is cased.
                If grdMain.Columns(HitT.ColumnIndex).DataPropertyName.ToLower = "selected" Then Exit Sub
            End If
        End If
        btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The report must be opened through this overload or ShowDialog below. A plain Show would
    ''' leave _BalanceForm as Nothing, and Load would fail on its first line.
    ''' </summary>
    Public Overloads Sub Show(ByVal ParentForm As WarehouseBalancePanel)
        _BalanceForm = ParentForm
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Same as the Show overload but modal; it sets the panel before the base dialog raises Load.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal ParentForm As WarehouseBalancePanel) As DialogResult
        _BalanceForm = ParentForm
        Return MyBase.ShowDialog()
    End Function

    Private Sub BalanceShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Adds up the widths of the columns that are visible under the current panel options, so
        ' the title column can take the space left over.
        Dim W As Integer = dgcSelected.Width + dgcCode.Width + dgcOut.Width + dgcIn.Width + dgcRem.Width
        If _BalanceForm.cbShowOrderPoint.Checked = True Then W += dgcOrderPoint.Width + dgcRemOrderPoint.Width
        If _BalanceForm.cbCountOnly.Checked = False Then W += dgcMean.Width + dgcRialRemRequest.Width
        ' Example: form width 1000 and other columns 600 give a title width of 380 (20 is kept
        ' back as a margin). A narrow form is held at a minimum of 200, and the grid then scrolls.
        dgcTitle.Width = Me.Width - W - 20
        If dgcTitle.Width < 200 Then dgcTitle.Width = 200
        grdMain.Focus()
    End Sub

    ''' <summary>
    ''' Builds the report. It sets column formats and headers from the panel options, asks the panel
    ''' to fill dsMain, copies its sort, fills the range labels and the totals, and only then binds
    ''' the grid.
    ''' </summary>
    Private Sub ME_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dgcWarehouseNo.Visible = _BalanceForm.cbGroupByWarehouse.Checked
        dgcWarehouseName.Visible = _BalanceForm.cbGroupByWarehouse.Checked
        btnGoods.Enabled = (_BalanceForm.acAccount.SelectedRow IsNot Nothing)


        ' Skipped in the designer, where no panel or application settings are available.
        If Not DesignMode Then
            Me.Cursor = Cursors.WaitCursor
            With SharedData.AppConfig
                ' Every numeric column uses the warehouse decimal setting, so counts and money
                ' show the same number of decimals.
                Dim ShowFormat As String = NumberFormat(SharedData.AppConfig.Warehouse.Decimals)
                dgcRialRemRequest.DefaultCellStyle.Format = ShowFormat
                dgcIn.DefaultCellStyle.Format = ShowFormat
                dgcMean.DefaultCellStyle.Format = ShowFormat
                dgcOut.DefaultCellStyle.Format = ShowFormat
                dgcRem.DefaultCellStyle.Format = ShowFormat
                dgcRialRemRequest.DefaultCellStyle.Format = ShowFormat
                dgcOrderPoint.DefaultCellStyle.Format = ShowFormat
                dgcRemOrderPoint.DefaultCellStyle.Format = ShowFormat
                dgcRialRemRequest.HeaderText = "موجودی " & SharedData.AppConfig.Company.PriceUnit & "ی"
            End With

            'Preferences
            pnlUp.BackColor = AccToolsSettings.ReportBackColor
            pnlDown.BackColor = AccToolsSettings.ReportBackColor
            Label8.BackColor = AccToolsSettings.ReportBackColor
            Label9.BackColor = AccToolsSettings.ReportBackColor
            Label10.BackColor = AccToolsSettings.ReportBackColor
            lblAccCode.BackColor = AccToolsSettings.ReportBackColor
            lblAccCodeLabel.BackColor = AccToolsSettings.ReportBackColor
            lblAccTitle.BackColor = AccToolsSettings.ReportBackColor
            lblAccType.BackColor = AccToolsSettings.ReportBackColor
            lblCoName.BackColor = AccToolsSettings.ReportBackColor
            lblFrom.BackColor = AccToolsSettings.ReportBackColor
            lblFromValue.BackColor = AccToolsSettings.ReportBackColor
            lblItem.BackColor = AccToolsSettings.ReportBackColor
            lblTitle.BackColor = AccToolsSettings.ReportBackColor
            lblTo.BackColor = AccToolsSettings.ReportBackColor
            lblToValue.BackColor = AccToolsSettings.ReportBackColor
            lblRequestInRem.BackColor = AccToolsSettings.ReportBackColor
            lblRequestInRemSum.BackColor = AccToolsSettings.ReportBackColor
            lblRequestInSum.BackColor = AccToolsSettings.ReportBackColor
            lblRequestOutRem.BackColor = AccToolsSettings.ReportBackColor
            lblRequestOutRemSum.BackColor = AccToolsSettings.ReportBackColor
            lblRequestOutSum.BackColor = AccToolsSettings.ReportBackColor

            Label8.ForeColor = AccToolsSettings.ReportLabel
            Label9.ForeColor = AccToolsSettings.ReportLabel
            Label10.ForeColor = AccToolsSettings.ReportLabel

            lblAccCode.ForeColor = AccToolsSettings.ReportValue
            lblAccCodeLabel.ForeColor = AccToolsSettings.ReportLabel
            lblAccTitle.ForeColor = AccToolsSettings.ReportValue
            lblAccType.ForeColor = AccToolsSettings.ReportLabel
            lblCoName.ForeColor = AccToolsSettings.ReportValue
            lblFrom.ForeColor = AccToolsSettings.ReportLabel
            lblFromValue.ForeColor = AccToolsSettings.ReportValue
            lblItem.ForeColor = AccToolsSettings.ReportValue
            lblTitle.ForeColor = AccToolsSettings.ReportValue
            lblTo.ForeColor = AccToolsSettings.ReportLabel
            lblToValue.ForeColor = AccToolsSettings.ReportValue
            lblRequestInRem.ForeColor = AccToolsSettings.ReportValue
            lblRequestInRemSum.ForeColor = AccToolsSettings.ReportValue
            lblRequestInSum.ForeColor = AccToolsSettings.ReportValue
            lblRequestOutRem.ForeColor = AccToolsSettings.ReportValue
            lblRequestOutRemSum.ForeColor = AccToolsSettings.ReportValue
            lblRequestOutSum.ForeColor = AccToolsSettings.ReportValue


            ' Unbinding first means the grid does not react to each change while the table is
            ' filled and WarehouseName is written for every row below.
            grdMain.DataSource = Nothing
            lblCoName.Text = SharedData.AppConfig.Company.Title
            lblAccCode.Visible = True
            lblAccCodeLabel.Visible = True
            lblAccTitle.Visible = True
            lblAccType.Visible = True

            With _BalanceForm
                dgcOrderPoint.Visible = .cbShowOrderPoint.Checked
                dgcRemOrderPoint.Visible = .cbShowOrderPoint.Checked
                dgcRialRemRequest.Visible = (.cbCountOnly.Checked = False)
                dgcMean.Visible = (.cbCountOnly.Checked = False)

                ' Users without detail access keep the default money header set above, whatever
                ' valuation option was chosen.
                If SharedData.HasSystemAccess(SharedData.SystemAccessType.ViewDetailAccess) Then
                    If .rbRialByOutput.Checked Then
                        dgcRialRemRequest.HeaderText = SharedData.AppConfig.Company.PriceUnit & "ی صادره‌ها"
                        dgcMean.HeaderText = "میانگین صادره‌ها"
                    ElseIf .rbRialByOutputMean.Checked Then
                        dgcRialRemRequest.HeaderText = SharedData.AppConfig.Company.PriceUnit & "ی مانده بر اساس صادره‌ها"
                        dgcMean.HeaderText = "میانگین صادره‌ها"
                    ElseIf .rbRialByWarePrice.Checked Then
                        dgcRialRemRequest.HeaderText = SharedData.AppConfig.Company.PriceUnit & "ی انبار"
                        dgcMean.HeaderText = "فی انبار"
                    ElseIf .rbRialBySellPrice.Checked Then
                        dgcRialRemRequest.HeaderText = SharedData.AppConfig.Company.PriceUnit & "ی فروش"
                        dgcMean.HeaderText = "فی فروش"
                    Else
                        dgcRialRemRequest.HeaderText = "موجودی " & SharedData.AppConfig.Company.PriceUnit & "ی"
                        dgcMean.HeaderText = "میانگین"
                    End If
                End If
                ' The in, out and remaining columns bind to the second-unit fields when asked. The
                ' totals in SumUpTo and the selection sums always use the first-unit fields.
                If .cbUseUnit2.Checked Then
                    dgcIn.DataPropertyName = "RequestIn2"
                    dgcOut.DataPropertyName = "RequestOut2"
                    dgcRem.DataPropertyName = "RemRequest2"
                Else
                    dgcIn.DataPropertyName = "RequestIn"
                    dgcOut.DataPropertyName = "RequestOut"
                    dgcRem.DataPropertyName = "RemRequest"
                End If
                ' The panel fills dsMain with the report rows. Everything below reads the filled
                ' table.
                .PrepareData(dsMain)
                ' The panel's sort is copied, so the row order and with it the parent-then-child
                ' order that SumUpTo depends on match what the panel set up.
                dsMain.AccWarehouseBalance.DefaultView.Sort = dsMain.ViwAccWarehouseSumAccount.DefaultView.Sort
                If .acAccount.SelectedRow IsNot Nothing Then
                    lblAccCode.Text = .acAccount.SelectedRow("Code")
                    lblAccTitle.Text = .acAccount.SelectedRow("Title")
                Else
                    lblAccCode.Text = "" : lblAccTitle.Text = ""
                End If
                If .rbByDate.Checked Then
                    lblFrom.Text = "از تاریخ: "
                    lblTo.Text = "تا تاریخ: "
                    lblFromValue.Text = .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    lblToValue.Text = .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                ElseIf .rbByNum.Checked Then
                    lblFrom.Text = "از شماره:"
                    lblTo.Text = "تا شماره:"
                    lblFromValue.Text = CStr(.txtNumFrom.Value)
                    lblToValue.Text = CStr(.txtNumTo.Value)
                Else
                    lblFrom.Text = "از سند:"
                    lblTo.Text = "تا سند:"
                    lblFromValue.Text = CStr(.txtDocFrom.Value)
                    lblToValue.Text = CStr(.txtDocTo.Value)
                End If

                ' Nothing never matches a row, so the labels start with the totals for the whole
                ' report.
                SumUpTo(Nothing)

                ' The names are looked up by warehouse number, so the name column and the search
                ' filter can work on text.
                For Each Row As dsReports2.AccWarehouseBalanceRow In dsMain.AccWarehouseBalance
                    Row.WarehouseName = Warehouse.WareNames(Row.WarehouseNo)
                Next

                ' Bound last, so the first CurrentCellChanged sees a fully filled and sorted view.
                grdMain.DataSource = dsMain.AccWarehouseBalance.DefaultView
            End With
            grdMain.Focus()
            Me.Cursor = Cursors.Default
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like the show-document button, but only while Paint has left it enabled, which
    ''' means the view has rows.
    ''' </summary>
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        If btnShowDoc.Enabled Then btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Raised again for document requests that come from detail or nested report forms opened here,
    ''' so a handler on the outermost report gets them all.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler
    ''' <summary>
    ''' Relay handler attached to every form opened by btnShowDoc_Click; it passes on the same
    ''' sender and arguments.
    ''' </summary>
    Private Sub frmWarehousePanel_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the current row in more detail, copying every range and option from this report's
    ''' panel so the new form covers the same period and warehouses.
    ''' </summary>
    Private Sub btnShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If dsMain.AccWarehouseBalance.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim _Row As dsReports2.AccWarehouseBalanceRow = dsMain.AccWarehouseBalance.DefaultView(grdMain.CurrentRowIndex).Row
            ' A leaf account, or any account when multilevel is on, opens the transaction-level
            ' WarehousePanel. Other accounts open another balance report one level further down.
            If IsAccountLeaf(_Row.AccCode) OrElse _BalanceForm.cbMultilevel.Checked Then
                Dim frm As New WarehousePanel()
                AddHandler frm.ShowDocument, AddressOf frmWarehousePanel_ShowDocument
                With frm
                    .acAccount.SetSelected(_Row.AccCode)
                    ' Each Maximum and Minimum is copied before its Value, because a NumericUpDown
                    ' throws when Value is set outside its current range.
                    .txtNumFrom.Maximum = _BalanceForm.txtNumFrom.Maximum
                    .txtNumFrom.Minimum = _BalanceForm.txtNumFrom.Minimum
                    .txtNumFrom.Value = _BalanceForm.txtNumFrom.Value
                    .txtNumTo.Maximum = _BalanceForm.txtNumTo.Maximum
                    .txtNumTo.Minimum = _BalanceForm.txtNumTo.Minimum
                    .txtNumTo.Value = _BalanceForm.txtNumTo.Value
                    .txtDocFrom.Maximum = _BalanceForm.txtDocFrom.Maximum
                    .txtDocFrom.Minimum = _BalanceForm.txtDocFrom.Minimum
                    .txtDocFrom.Value = _BalanceForm.txtDocFrom.Value
                    .txtDocTo.Maximum = _BalanceForm.txtDocTo.Maximum
                    .txtDocTo.Minimum = _BalanceForm.txtDocTo.Minimum
                    .txtDocTo.Value = _BalanceForm.txtDocTo.Value
                    .rbByDate.Checked = _BalanceForm.rbByDate.Checked
                    .rbByNum.Checked = _BalanceForm.rbByNum.Checked
                    .rbByDoc.Checked = _BalanceForm.rbByDoc.Checked
                    .txtDateFrom.DateValue = _BalanceForm.txtDateFrom.DateValue
                    .txtDateTo.DateValue = _BalanceForm.txtDateTo.DateValue
                    .cbIncludeSellAndBuy.Checked = _BalanceForm.cbIncludeSellAndBuy.Checked
                    .cbUseUnit2.Checked = _BalanceForm.cbUseUnit2.Checked
                    .txtWarehouse.Text = _BalanceForm.txtWarehouse.Value.ToString
                    ' An empty or zero warehouse means no filter, so the detail form falls back to
                    ' the list of warehouses the current user may access.
                    If .txtWarehouse.Text.Trim.Length = 0 OrElse .txtWarehouse.Text.Trim = "0" Then .txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
                    .MdiParent = Me.MdiParent
                    .cbCountOnly.Checked = _BalanceForm.cbCountOnly.Checked
                    .cbShowNote.CheckState = _BalanceForm.cbShowNote.CheckState
                    .ShowReport()
                End With
            Else
                ' A new panel that is never shown is used only to hold options. Its report, frm2,
                ' loads data through it when frm2.Show(frm) raises Load.
                Dim frm As New WarehouseBalancePanel(), frm2 As New WarehouseBalanceShow
                AddHandler frm2.ShowDocument, AddressOf frmWarehousePanel_ShowDocument
                frm.acAccount.SetSelected(_Row.AccCode)
                frm2.MdiParent = Me.MdiParent
#Region " Optimizing NumericUp Down"
                ' Each bound is widened only when the source value lies outside it, so the Value
                ' assignments that follow cannot go out of range.
                With _BalanceForm
                    If frm.txtNumTo.Maximum < .txtNumTo.Value Then frm.txtNumTo.Maximum = .txtNumTo.Value
                    If frm.txtNumTo.Minimum > .txtNumTo.Value Then frm.txtNumTo.Minimum = .txtNumTo.Value
                    If frm.txtNumFrom.Maximum < .txtNumFrom.Value Then frm.txtNumFrom.Maximum = .txtNumFrom.Value
                    If frm.txtNumFrom.Minimum > .txtNumFrom.Value Then frm.txtNumFrom.Minimum = .txtNumFrom.Value
                    frm.txtNumFrom.Value = .txtNumFrom.Value
                    frm.txtNumTo.Value = .txtNumTo.Value
                    If frm.txtDocTo.Maximum < .txtDocTo.Value Then frm.txtDocTo.Maximum = .txtDocTo.Value
                    If frm.txtDocTo.Minimum > .txtDocTo.Value Then frm.txtDocTo.Minimum = .txtDocTo.Value
                    If frm.txtDocFrom.Maximum < .txtDocFrom.Value Then frm.txtDocFrom.Maximum = .txtDocFrom.Value
                    If frm.txtDocFrom.Minimum > .txtDocFrom.Value Then frm.txtDocFrom.Minimum = .txtDocFrom.Value
                    frm.txtDocFrom.Value = .txtDocFrom.Value
                    frm.txtDocTo.Value = .txtDocTo.Value
                    frm.txtWarehouse.Value = .txtWarehouse.Value
#End Region
                    frm.cbGroupByWarehouse = .cbGroupByWarehouse
                    frm.rbByDate.Checked = .rbByDate.Checked
                    frm.rbByNum.Checked = .rbByNum.Checked
                    frm.rbByDoc.Checked = .rbByDoc.Checked
                    frm.txtDateFrom.DateValue = .txtDateFrom.DateValue
                    frm.txtDateTo.DateValue = .txtDateTo.DateValue
                    frm.cbIncludeSellAndBuy.Checked = .cbIncludeSellAndBuy.Checked
                    frm.cbUseUnit2.Checked = .cbUseUnit2.Checked
                    frm.cbShowOrderPoint.Checked = .cbShowOrderPoint.Checked
                    frm.cbCountOnly.Checked = .cbCountOnly.Checked
                    frm.rbRialByOutputMean.Checked = .rbRialByOutputMean.Checked
                    frm.rbRialByOutput.Checked = .rbRialByOutput.Checked
                    frm.rbRialByMean.Checked = .rbRialByMean.Checked
                    frm.rbRialByWarePrice.Checked = .rbRialByWarePrice.Checked
                    frm.rbRialBySellPrice.Checked = .rbRialBySellPrice.Checked
                    frm.cbMultilevel.Checked = .cbMultilevel.Checked
                    frm.cbShowNote.CheckState = .cbShowNote.CheckState
                End With
                ' This uses the overload above, so the new report's Load reads frm's copied
                ' options and calls frm.PrepareData.
                frm2.Show(frm)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends an Insert key press to the grid, so the button and menu item toggle the current row's
    ''' selection the same way the keyboard does.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        grdMain.ProcessKeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Insert), True)
    End Sub

    ''' <summary>
    ''' Runs the title search from the dialog, either as a row filter or, when the SearchSelect
    ''' setting is on, by ticking the matching rows.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With frmSearch
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The always-true " 0=0 " lets each condition start with AND. It is exactly 5
                ' characters long, so the length check below can tell that no condition was added.
                Dim StrFilter As String = " 0=0 "
                .txtTitle.Text = StandardText(.txtTitle.Text.Trim, True, SharedData.AppConfig.Global.ChangeDigitShapes)
                If .txtTitle.Text.Trim <> "" Then
                    If .cbSearchFromStart.Checked Then
                        ' Quotes are doubled and like wildcards and brackets bracketed to match the
                        ' DataView expression syntax.
                        StrFilter &= " AND Title like '" & EscapeLike(.txtTitle.Text) & "%'"
                    Else
                        StrFilter &= " AND Title like '%" & EscapeLike(.txtTitle.Text) & "%'"
                    End If
                End If

                ' Example: an empty title leaves the 5-character " 0=0 ", which becomes empty
                ' here, so the search clears the filter or the selection.
                If StrFilter.Length <= 5 Then StrFilter = String.Empty

                ' In select mode the filter is removed first, so every ticked match is visible.
                ' Select searches the whole table, and an empty search unticks every row.
                If SharedData.AppConfig.Global.SearchSelect Then
                    dsMain.AccWarehouseBalance.DefaultView.RowFilter = ""
                    If StrFilter <> String.Empty Then
                        For Each RF As dsReports2.AccWarehouseBalanceRow In dsMain.AccWarehouseBalance.Select(StrFilter)
                            grdMain.SelectRow(RF, True)
                        Next
                    Else
                        grdMain.UnSelectAll()
                    End If
                Else
                    ' In filter mode the grid just shows the matching rows, and the Paint handler
                    ' clamps the current index to the smaller view.
                    dsMain.AccWarehouseBalance.DefaultView.RowFilter = StrFilter
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the account info dialog for the account chosen on the panel, placed vertically from
    ''' the current grid row's display rectangle.
    ''' </summary>
    Private Sub btnGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoods.Click
        If dsMain.AccWarehouseBalance.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim _AccInfo As New AccountInfo
            Dim Row As dsReports2.AccWarehouseBalanceRow = dsMain.AccWarehouseBalance.DefaultView(grdMain.CurrentRowIndex).Row
            With _BalanceForm
                Dim ColRect As Rectangle = grdMain.GetCellDisplayRectangle(1, grdMain.CurrentRowIndex, True)
                Dim Pnt As New Point(ColRect.Top, 0)
                _AccInfo.Top = grdMain.PointToClient(Pnt).Y
                ' Nothing opens when the panel has no account selected, which is also when Paint
                ' disables the button.
                If .acAccount.SelectedRow IsNot Nothing Then
                    With CType(.acAccount.SelectedRow, dsAccounts.AccListRow)
                        ' IDs are passed down to the first level that is zero, and the deeper
                        ' levels are sent as zero. For example a row with TotalID 5, ControlID 7
                        ' and DetailID1 0 is shown as 5, 7.
                        If .ControlID = 0 Then
                            _AccInfo.ShowDialog(.TotalID, 0, 0, 0, 0, 0, 0, 0, "")
                        ElseIf .DetailID1 = 0 Then
                            _AccInfo.ShowDialog(.TotalID, .ControlID, 0, 0, 0, 0, 0, 0, "")
                        ElseIf .DetailID2 = 0 Then
                            _AccInfo.ShowDialog(.TotalID, .ControlID, .DetailID1, 0, 0, 0, 0, 0, "")
                        Else
                            _AccInfo.ShowDialog(.TotalID, .ControlID, .DetailID1, .DetailID2, 0, 0, 0, 0, "")
                        End If
                    End With
                End If
            End With
        End If
    End Sub


    ''' <summary>
    ''' Printing is done by the panel, which holds the report settings and data source.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        _BalanceForm.btnPrint_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The menu items below run the same handlers as their buttons, so both paths behave the same
    ''' way.
    ''' </summary>
    Private Sub miShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub miSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub

    Private Sub miGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miGoods.Click
        btnGoods_Click(sender, e)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches between showing only the ticked rows and showing all rows, and changes the caption
    ''' to match. Any other filter, such as a search, is replaced. When a filter is already set,
    ''' this clears it rather than showing the selected rows.
    ''' </summary>
    Private Sub btnShowSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        If dsMain.AccWarehouseBalance.DefaultView.RowFilter = "" Then
            dsMain.AccWarehouseBalance.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.AccWarehouseBalance.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    ''' <summary>
    ''' Live search as the user types. Clearing the box removes the filter, including a "Selected"
    ''' filter set by btnShowSelected.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim <> "" Then
            ' Two normalized forms of the text, with and without digit-shape conversion, are both
            ' tried against Title, so the search matches either digit style.
            Dim tmpS As String = EscapeLike(StandardText(txtSearch.Text.Trim, True, False)), tmpS2 As String = EscapeLike(StandardText(txtSearch.Text.Trim, True, True))
            ' Numeric columns are turned into strings and matched from the start, so typing 12
            ' finds 12 and 125 but not 312. Titles and account codes match anywhere in the text.
            dsMain.AccWarehouseBalance.DefaultView.RowFilter = "Title like '%" & tmpS2 & "%' OR Title like '%" & tmpS & "%' OR Convert(RequestIn, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%' " & _
             " OR Convert(RequestOut, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%' " & _
             " OR Convert(RemRequest, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%' " & _
             " OR Convert(Mean, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%' " & _
             " OR Convert(RialRemRequest, 'System.String') like '" & EscapeLike(txtSearch.Text.Trim) & "%' " & _
             " OR AccCode like '%" & EscapeLike(txtSearch.Text.Trim) & "%' "
        Else
            dsMain.AccWarehouseBalance.DefaultView.RowFilter = ""
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid as it is now shown, using the given title.
    ''' </summary>
    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        grdMain.Export("گردش و موجودی انبار", True, True)
    End Sub


    ''' <summary>
    ''' Addresses are filled in only when the column is turned on, and again each time it is turned
    ''' back on, so reading them costs nothing while the column is hidden.
    ''' </summary>
    Private Sub cbShowWarehouseAddress_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShowWarehouseAddress.CheckedChanged
        If cbShowWarehouseAddress.Checked Then
            dgcWarehouseAddress.Visible = True
            For Each i As dsReports2.AccWarehouseBalanceRow In dsMain.AccWarehouseBalance
                Dim AccRow As dsAccounts.AccListRow = SharedData.FindAccListRow(i.AccCode, AccTools.AccTypes.AccType.Warehouse)
                ' Rows with no matching warehouse account or warehouse info are skipped and keep
                ' the address they already had.
                If AccRow Is Nothing Then Continue For
                Dim WareInfo As dsAccounts.AccWarehouseInfoRow = GetWarehouseInfo(AccRow)
                If WareInfo Is Nothing Then Continue For
                i.WarehouseAddress = WareInfo.WareAddress
            Next
        Else
            dgcWarehouseAddress.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' When nothing is selected any more, the "Selected" filter would leave an empty grid, so the
    ''' filter is removed.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        ' Any row filter, including a search filter, is cleared when the panel hides. The caption
        ' goes back to its show-selected text to match.
        If pnlSelectionSum.Visible = False AndAlso dsMain.AccWarehouseBalance.DefaultView.RowFilter <> "" Then
            dsMain.AccWarehouseBalance.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub
End Class
