' Shows a warehouse balance report in a grid and keeps running and selection totals of the
' quantity columns in footer labels. A Warehouse8ColBalancePanel is handed in through Show or
' ShowDialog before the form loads. Load then reads that panel's options to set column headers and
' bindings, and lets the panel's PrepareData work on dsMain before the grid is bound to the
' table's DefaultView. Grid events recompute the totals from that view. A row can be opened from
' the grid: a leaf account opens a WarehousePanel report, and any other account opens a new
' balance form for that account. Both copy this panel's criteria, and their ShowDocument requests
' are passed on through this form's own ShowDocument event.
Imports FenletorLib.Language
Imports AccWinData.dsReports2
Imports AccWin.AccTools.AccTypes
Imports AccWin.AccTools
Imports AccWin.AccTools.Common
Public Class Warehouse8ColBalanceShow
    Inherits BaseForm

    ''' <summary>
    ''' The criteria panel that produced this report. Load, Activated, Paint, btnShowDoc_Click,
    ''' btnGoods_Click and btnPrint_Click all read it, so it must be set by Show or ShowDialog
    ''' before the form is displayed.
    ''' </summary>
    Private _BalanceForm As Warehouse8ColBalancePanel

    ''' <summary>
    ''' Runs on every repaint. It keeps the buttons in step with whether the view has rows, and
    ''' pulls the current row back inside the view after a filter shrinks it.
    ''' </summary>
    Private Sub grdMain_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        If dsMain.AccWarehouse8ColBalance.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' After a filter the old index can point past the end. For example, index 7 with 5
            ' rows left in the view moves to index 4.
            If grdMain.CurrentRowIndex >= dsMain.AccWarehouse8ColBalance.DefaultView.Count Then
                grdMain.CurrentRowIndex = dsMain.AccWarehouse8ColBalance.DefaultView.Count - 1
            End If
            ' The goods button depends on an account being chosen in the panel, not on the current
            ' grid row.
            btnGoods.Enabled = _BalanceForm.acAccount.SelectedRow IsNot Nothing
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
    ''' Totals the rows of the DefaultView, in view order, from the first row through EndRow
    ''' inclusive, and writes the totals to the footer labels. Passing Nothing never matches a row,
    ''' so every row in the view is summed.
    ''' </summary>
    Private Sub SumUpTo(EndRow As AccWarehouse8ColBalanceRow)
        Dim rowCur As AccWarehouse8ColBalanceRow
        Dim SumReqOutput As Decimal = 0, SumReqInput As Decimal = 0
        Dim SumReqRem As Decimal = 0
        Dim SumReqRemRial As Decimal = 0
        For Each rowVi As DataRowView In dsMain.AccWarehouse8ColBalance.DefaultView
            rowCur = rowVi.Row
            ' Opening balance counts as input, so the input total is RequestIn plus RequestFirst
            ' of each row.
            SumReqInput += rowCur.RequestIn + rowCur.RequestFirst
            SumReqOutput += rowCur.RequestOut
            SumReqRem += rowCur.RequestRem
            SumReqRemRial += rowCur.RequestRemRial
            If rowCur Is EndRow Then
                Exit For
            End If
        Next
        lblRequestInSum.Value = SumReqInput
        lblRequestOutSum.Value = SumReqOutput
        lblRequestRemSum.Value = SumReqRem
        lblRequestRemRialSum.Value = SumReqRemRial
        ' Only one side of the balance is shown as non-zero. For example, inputs of 5 and 3
        ' against outputs of 2 and 4 give 8 against 6, so the input remainder is 2 and the output
        ' remainder is 0. Equal totals take the Else branch and give 0 on both sides.
        If SumReqInput > SumReqOutput Then
            lblRequestInRem.Value = SumReqInput - SumReqOutput
            lblRequestOutRem.Value = 0
        Else
            lblRequestOutRem.Value = SumReqOutput - SumReqInput
            lblRequestInRem.Value = 0
        End If
    End Sub

#Region "export List"

    ''' <summary>
    ''' Each move to another row recomputes the running totals up to that row, so the footer shows
    ''' cumulative figures down to the cursor.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grdMain.CurrentCellChanged
        If dsMain.AccWarehouse8ColBalance.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim rowCur As AccWarehouse8ColBalanceRow = dsMain.AccWarehouse8ColBalance.DefaultView(grdMain.CurrentRowIndex).Row

            SumUpTo(rowCur)
            ' Shows the 1-based position and the view count. For example, index 2 in a view of 10
            ' rows shows 3, the Persian word, and 10.
            lblItem.Text = CStr(grdMain.CurrentRowIndex + 1) & " از " & CStr(dsMain.AccWarehouse8ColBalance.DefaultView.Count)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the selection totals panel current. A Nothing event argument means a full recount over
    ''' every row of the table whose Selected column is true, regardless of the view filter.
    ''' Otherwise only the changed row is added or subtracted.
    ''' </summary>
    Private Sub grdMain_RowSelected(sender As Object, e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        If e Is Nothing Then
            lblSelRequestInSum.Value = 0
            lblSelRequestOutSum.Value = 0
            For Each rowCur As AccWarehouse8ColBalanceRow In dsMain.AccWarehouse8ColBalance.Select("Selected")
                lblSelRequestInSum.Value += rowCur.RequestIn + rowCur.RequestFirst
                lblSelRequestOutSum.Value += rowCur.RequestOut
            Next
        Else
            Dim rowCur As AccWarehouse8ColBalanceRow = e.Row

            ' When Action is true the row's amounts are removed from the totals, and otherwise
            ' they are added. Correct totals depend on every change arriving once through this
            ' event.
            If e.Action Then
                lblSelRequestInSum.Value -= rowCur.RequestIn + rowCur.RequestFirst
                lblSelRequestOutSum.Value -= rowCur.RequestOut
            Else
                lblSelRequestInSum.Value += rowCur.RequestIn + rowCur.RequestFirst
                lblSelRequestOutSum.Value += rowCur.RequestOut
            End If
        End If
        lblSelCount.Value = grdMain.SelectedCount
        ' The selection remainder is split into input and output sides in the same way as in
        ' SumUpTo.
        If lblSelRequestInSum.Value > lblSelRequestOutSum.Value Then
            lblSelRequestInRem.Value = lblSelRequestInSum.Value - lblSelRequestOutSum.Value
            lblSelRequestOutRem.Value = 0
        Else
            lblSelRequestInRem.Value = 0
            lblSelRequestOutRem.Value = lblSelRequestOutSum.Value - lblSelRequestInSum.Value
        End If
        ' The panel hides when both selection sums add up to zero. Its VisibleChanged handler then
        ' clears any row filter, so unselecting every row while only the selected ones are shown
        ' brings all rows back.
        pnlSelectionSum.Visible = ((lblSelRequestInSum.Value + lblSelRequestOutSum.Value) <> 0)
    End Sub

    ''' <summary>
    ''' اجتناب از مشكل F2 اضافي بر اثر Click كردن دوبار بر روي يك خانه از جدول
    ''' feature 1445
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdMain_DoubleClick(sender As Object, e As EventArgs) Handles grdMain.DoubleClick
        ' Double-clicks from the grid only open a document when they land on a data cell outside
        ' the Selected column. Clicks on headers or empty space, and clicks that toggle selection,
        ' are ignored. Other senders pass straight through.
        If sender Is Me.grdMain Then
            Dim hti As DataGridView.HitTestInfo
            hti = grdMain.HitTest(grdMain.PointToClient(Control.MousePosition).X, Me.grdMain.PointToClient(Control.MousePosition).Y)

            If hti.Type = DataGridViewHitTestType.Cell Then
                If grdMain.Columns(hti.ColumnIndex).DataPropertyName.ToLower = "selected" Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If

        btnShowDoc_Click(sender, e)
    End Sub
    ''' <summary>
    ''' نمايش پنجره اصلي گزارش
    ''' </summary>
    ''' <param name="ParentForm"></param>
    ''' <remarks></remarks>
    Public Overloads Sub Show(ByVal ParentForm As Warehouse8ColBalancePanel)
        ' The panel has to be stored before MyBase.Show, because the Load handler that runs on
        ' first display dereferences it.
        _BalanceForm = ParentForm

        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Same contract as Show, but modal, and the dialog result is returned to the caller.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal ParentForm As Warehouse8ColBalancePanel) As DialogResult
        _BalanceForm = ParentForm
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Runs on each activation, so column visibility is re-evaluated whenever the form regains
    ''' focus.
    ''' </summary>
    Private Sub BalanceShow_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        If _BalanceForm.cbShowMean.Checked Then
            dgcMean.Visible = True
            dgcRialRemRequest.Visible = True
        Else
            dgcMean.Visible = False
            dgcRialRemRequest.Visible = False
        End If
        ' The price bit of the user's warehouse access is tested as a bit mask. Because
        ' dgcRialRemRequest is assigned again here, its final visibility follows this access bit
        ' rather than cbShowMean.
        Dim rial As Boolean = (CurUser.Access.Warehouse And FinancialAccess.Price) > 0
        dgcRialRemRequest.Visible = rial
        dgcFirstRial.Visible = rial
        dgcInRial.Visible = rial
        dgcOutRial.Visible = rial
        dgcRemRial.Visible = rial
        ' رفع مشكل نمایش نادرست ستون عنوان در حالت search
        If dgcTitle.Width < 200 Then
            dgcTitle.Width = 200
        End If
        grdMain.Focus()
    End Sub

    ''' <summary>
    ''' آماده سازی اولیه گزارش و پر کردن اطلاعات آن
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Balance_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Runs before the DesignMode check, so it also needs _BalanceForm set.
        btnGoods.Enabled = _BalanceForm.acAccount.SelectedRow IsNot Nothing

        If Not Me.DesignMode Then

            ' Every quantity and amount column, in both units, gets the same numeric format
            ' string.
            Dim NumFormat As String = NumberFormat()
            RequestFirstRialDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumFormat
            RequestFirstDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumFormat
            RequestInRialDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumFormat
            RequestInDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumFormat
            RequestOutRialDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumFormat
            RequestOutDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumFormat
            RequestRemRialDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumFormat
            RequestRemDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumFormat

            ' Amount headers are built from the company's configured price unit followed by a
            ' Persian label.
            dgcInternalCode.HeaderText = "میانگین (" & SharedData.AppConfig.Company.PriceUnit & ")"
            RequestFirstRialDataGridViewTextBoxColumn.HeaderText = SharedData.AppConfig.Company.PriceUnit & " اول دوره"
            RequestInRialDataGridViewTextBoxColumn.HeaderText = SharedData.AppConfig.Company.PriceUnit & " وارده"
            RequestOutRialDataGridViewTextBoxColumn.HeaderText = SharedData.AppConfig.Company.PriceUnit & " صادره"
            RequestRemRialDataGridViewTextBoxColumn.HeaderText = SharedData.AppConfig.Company.PriceUnit & " مانده"
            RequestFirstRialDataGridViewTextBoxColumn.HeaderText = SharedData.AppConfig.Company.PriceUnit & " اول دوره"
            Cursor = Cursors.WaitCursor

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
            lblRequestRemSum.BackColor = AccToolsSettings.ReportBackColor
            lblRequestInSum.BackColor = AccToolsSettings.ReportBackColor
            lblRequestOutRem.BackColor = AccToolsSettings.ReportBackColor
            lblRequestRemRialSum.BackColor = AccToolsSettings.ReportBackColor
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
            lblRequestRemSum.ForeColor = AccToolsSettings.ReportValue
            lblRequestInSum.ForeColor = AccToolsSettings.ReportValue
            lblRequestOutRem.ForeColor = AccToolsSettings.ReportValue
            lblRequestRemRialSum.ForeColor = AccToolsSettings.ReportValue
            lblRequestOutSum.ForeColor = AccToolsSettings.ReportValue

            ' The grid is unbound while the column bindings change and the data is prepared. It is
            ' rebound to the view only after the totals are computed.
            grdMain.DataSource = Nothing

            Dim w = _BalanceForm

            lblCoName.Text = SharedData.AppConfig.Company.Title

            lblAccCode.Visible = True
            lblAccCodeLabel.Visible = True
            lblAccTitle.Visible = True
            lblAccType.Visible = True

            ' The amount and mean column headers reflect which pricing option is checked on the
            ' panel. When none of the four listed options is checked, general headers are used.
            ' Headers are only changed when the user has warehouse system access.
            If SharedData.HasSystemAccess(SharedData.SystemAccessType.Warehouse) Then
                If w.rbRialByOutput.Checked Then
                    dgcRialRemRequest.HeaderText = SharedData.AppConfig.Company.PriceUnit & "ی صادره‌ها"
                    dgcMean.HeaderText = "میانگین صادره‌ها"
                ElseIf w.rbRialByOutputMean.Checked Then
                    dgcRialRemRequest.HeaderText = SharedData.AppConfig.Company.PriceUnit & "ی مانده بر اساس صادره‌ها"
                    dgcMean.HeaderText = "میانگین صادره‌ها"
                ElseIf w.rbRialByWarePrice.Checked Then
                    dgcRialRemRequest.HeaderText = SharedData.AppConfig.Company.PriceUnit & "ی انبار"
                    dgcMean.HeaderText = "فی انبار"
                ElseIf w.rbRialBySellPrice.Checked Then
                    dgcRialRemRequest.HeaderText = SharedData.AppConfig.Company.PriceUnit & "ی فروش"
                    dgcMean.HeaderText = "فی فروش"
                Else
                    dgcRialRemRequest.HeaderText = "موجودی " & SharedData.AppConfig.Company.PriceUnit & "ی"
                    dgcMean.HeaderText = "میانگین"
                End If
            End If
            ' Switches every quantity and amount column between the main-unit fields and the
            ' second-unit fields with the "2" suffix. Each column is checked for Nothing before it
            ' is rebound.
            If w.cbUseUnit2.Checked Then
                If dgcIn IsNot Nothing Then
                    dgcIn.DataPropertyName = "RequestIn2"
                End If
                If dgcOut IsNot Nothing Then
                    dgcOut.DataPropertyName = "RequestOut2"
                End If
                If dgcRem IsNot Nothing Then
                    dgcRem.DataPropertyName = "RequestRem2"
                End If
                If dgcFirst IsNot Nothing Then
                    dgcFirst.DataPropertyName = "RequestFirst2"
                End If
                If dgcInRial IsNot Nothing Then
                    dgcInRial.DataPropertyName = "RequestInRial2"
                End If
                If dgcOutRial IsNot Nothing Then
                    dgcOutRial.DataPropertyName = "RequestOutRial2"
                End If
                If dgcRemRial IsNot Nothing Then
                    dgcRemRial.DataPropertyName = "RequestRemRial2"
                End If
                If dgcFirstRial IsNot Nothing Then
                    dgcFirstRial.DataPropertyName = "RequestFirstRial2"
                End If
            Else
                If dgcIn IsNot Nothing Then
                    dgcIn.DataPropertyName = "RequestIn"
                End If
                If dgcOut IsNot Nothing Then
                    dgcOut.DataPropertyName = "RequestOut"
                End If
                If dgcRem IsNot Nothing Then
                    dgcRem.DataPropertyName = "RequestRem"
                End If
                If dgcFirst IsNot Nothing Then
                    dgcFirst.DataPropertyName = "RequestFirst"
                End If
                If dgcInRial IsNot Nothing Then
                    dgcInRial.DataPropertyName = "RequestInRial"
                End If
                If dgcOutRial IsNot Nothing Then
                    dgcOutRial.DataPropertyName = "RequestOutRial"
                End If
                If dgcRemRial IsNot Nothing Then
                    dgcRemRial.DataPropertyName = "RequestRemRial"
                End If
                If dgcFirstRial IsNot Nothing Then
                    dgcFirstRial.DataPropertyName = "RequestFirstRial"
                End If

            End If


            ' The panel's PrepareData receives dsMain here, before the totals are computed and the
            ' grid is bound.
            w.PrepareData(dsMain)

            If w.acAccount.SelectedRow IsNot Nothing Then
                lblAccCode.Text = CStr(w.acAccount.SelectedRow.Item("Code"))
                lblAccTitle.Text = CStr(w.acAccount.SelectedRow.Item("Title"))
            Else
                lblAccCode.Text = ""
                lblAccTitle.Text = ""
            End If

            ' The range labels follow the panel's range mode: dates, then numbers, and otherwise
            ' document numbers. Dates are formatted with the company's calendar, ordering and
            ' century settings and "/" as the separator.
            If w.rbByDate.Checked Then
                lblFrom.Text = "از تاریخ: "
                lblTo.Text = "تا تاریخ: "
                lblFromValue.Text = w.txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi,
                                                                 SharedData.AppConfig.Global.RevDate,
                                                                  Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                lblToValue.Text = w.txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi,
                                                                SharedData.AppConfig.Global.RevDate,
                                                                 Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            ElseIf w.rbByNum.Checked Then
                lblFrom.Text = "از شماره:"
                lblTo.Text = "تا شماره:"
                lblFromValue.Text = w.txtNumFrom.Value
                lblToValue.Text = w.txtNumTo.Value
            Else 'by Doc
                lblFrom.Text = "از سند:"
                lblTo.Text = "تا سند:"
                lblFromValue.Text = w.txtDocFrom.Value
                lblToValue.Text = w.txtDocTo.Value
            End If

            ' Nothing sums every row, so the footer starts with totals for the whole view.
            SumUpTo(Nothing)

            grdMain.DataSource = dsMain.AccWarehouse8ColBalance.DefaultView

            ' Only the local reference is cleared; _BalanceForm still holds the panel.
            w = Nothing
            grdMain.Focus()
            Cursor = Cursors.Default
            WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Enter opens a document only when Paint has enabled btnShowDoc, which means the view has rows
    ''' and a current row.
    ''' </summary>
    Private Sub grdMainNoAutoSize_EnterPressed(sender As Object, e As KeyEventArgs) Handles grdMain.EnterPressed
        If btnShowDoc.Enabled Then
            btnShowDoc_Click(sender, e)
        End If
    End Sub

#Region "Events"

    ''' <summary>
    ''' رويداد نمايش جزئيات سند انتخاب شده
    ''' </summary>
    ''' <remarks></remarks>
    Public Event ShowDocument As LedgerShow.ShowDocHandler


    ''' <summary>
    ''' Passes ShowDocument requests from child report forms on to this form's own subscribers.
    ''' Nested drill-downs therefore reach the outermost handler.
    ''' </summary>
    Private Sub frmWarehousePanel_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub
#End Region

    ''' <summary>
    ''' Opens the current row. A row without an account code shows a message and stops. A leaf
    ''' account opens a WarehousePanel detail report. Any other account opens a new balance form for
    ''' that account with the same criteria, so the user can drill down level by level.
    ''' </summary>
    Private Sub btnShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If dsMain.AccWarehouse8ColBalance.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim rowCur As AccWarehouse8ColBalanceRow = dsMain.AccWarehouse8ColBalance.DefaultView(grdMain.CurrentRowIndex).Row
            If rowCur.IsAccCodeNull() Then
                FenletorLib.AzMsgBox.Show("عدم وجود كد حساب غیر قابل قبول است." & vbCrLf &
                            "به نظر میرسد كد حسابی كه در انبار استفاده شده است دیگر وجود ندارد." & vbCrLf & vbCrLf &
                            "<GRN><B>" & "برای رفع مشكل، با پشتیبانی سیستم تماس بگیرید." & "</B></GRN>", "تذكر")
                Exit Sub
            End If
            If AccWin.AccTools.Common.IsAccountLeaf(rowCur.AccCode) Then
                ' The handler is attached before ShowReport, so document requests from the detail
                ' report are passed on through this form.
                Dim frm = New WarehousePanel
                AddHandler frm.ShowDocument, AddressOf frmWarehousePanel_ShowDocument
                With frm
                    .acAccount.SetSelected(rowCur.AccCode)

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

                    ' The detail report is always opened without sales and purchases.
                    .cbIncludeSellAndBuy.Checked = False
                    .cbUseUnit2.Checked = _BalanceForm.cbUseUnit2.Checked
                    .txtWarehouse.Text = _BalanceForm.txtWarehouse.Value.ToString
                    ' An empty or zero warehouse value falls back to the user's permitted
                    ' warehouses.
                    If .txtWarehouse.Text.Trim.Length = 0 OrElse .txtWarehouse.Text.Trim = "0" Then
                        .txtWarehouse.Text = CurUser.Access.Warehouses
                    End If

                    .cbInput.Checked = _BalanceForm.cbInput.Checked
                    .cbInitial.Checked = _BalanceForm.cbInitial.Checked
                    .cbInReturn.Checked = _BalanceForm.cbInReturn.Checked
                    .cbInTolid.Checked = _BalanceForm.cbInTolid.Checked
                    .cbInTolidReturn.Checked = _BalanceForm.cbInTolidReturn.Checked
                    .cbMoveFrom.Checked = _BalanceForm.cbMoveFrom.Checked
                    .cbMoveTo.Checked = _BalanceForm.cbMoveTo.Checked
                    .cbOutput.Checked = _BalanceForm.cbOutput.Checked
                    .cbOutReturn.Checked = _BalanceForm.cbOutReturn.Checked
                    .cbSellOut.Checked = _BalanceForm.cbSellOut.Checked
                    .cbSellReturn.Checked = _BalanceForm.cbSellReturn.Checked
                    .cbAmaniOther.Checked = _BalanceForm.cbAmaniOther.Checked
                    .cbAmaniOtherReturn.Checked = _BalanceForm.cbAmaniOtherReturn.Checked
                    .cbAmaniOur.Checked = _BalanceForm.cbAmaniOur.Checked
                    .cbAmaniOurReturn.Checked = _BalanceForm.cbAmaniOurReturn.Checked

                    ' Count-only mode in the detail report is the inverse of the panel's show-mean
                    ' option.
                    .cbCountOnly.Checked = Not _BalanceForm.cbShowMean.Checked
                    .cbShowNote.CheckState = _BalanceForm.cbShowNote.CheckState


                    .MdiParent = MdiParent
                    .ShowReport()
                End With

                frm = Nothing
            Else
                ' The new panel is never shown itself. It only carries criteria, and the new Show
                ' form reads it through its own Load.
                Dim frmBal As New Warehouse8ColBalancePanel
                Dim frmBalShow As New Warehouse8ColBalanceShow
                AddHandler frmBalShow.ShowDocument, AddressOf frmWarehousePanel_ShowDocument
                frmBal.acAccount.SetSelected(rowCur.AccCode)
                frmBalShow.MdiParent = MdiParent
                With _BalanceForm
                    ' Each range bound is widened first when needed, so the copied value already
                    ' lies within Minimum and Maximum when it is assigned. For example, a To value
                    ' of 900 against a new Maximum of 500 raises the Maximum to 900 first.
                    If frmBal.txtNumTo.Maximum < .txtNumTo.Value Then
                        frmBal.txtNumTo.Maximum = .txtNumTo.Value
                    End If
                    If frmBal.txtNumTo.Minimum > .txtNumTo.Value Then
                        frmBal.txtNumTo.Minimum = .txtNumTo.Value
                    End If
                    If frmBal.txtNumFrom.Maximum < .txtNumFrom.Value Then
                        frmBal.txtNumFrom.Maximum = .txtNumFrom.Value
                    End If
                    If frmBal.txtNumFrom.Minimum > .txtNumFrom.Value Then
                        frmBal.txtNumFrom.Minimum = .txtNumFrom.Value
                    End If

                    frmBal.txtNumFrom.Value = .txtNumFrom.Value
                    frmBal.txtNumTo.Value = .txtNumTo.Value

                    If frmBal.txtDocTo.Maximum < .txtDocTo.Value Then
                        frmBal.txtDocTo.Maximum = .txtDocTo.Value
                    End If
                    If frmBal.txtDocTo.Minimum > .txtDocTo.Value Then
                        frmBal.txtDocTo.Minimum = .txtDocTo.Value
                    End If
                    If frmBal.txtDocFrom.Maximum < .txtDocFrom.Value Then
                        frmBal.txtDocFrom.Maximum = .txtDocFrom.Value
                    End If
                    If frmBal.txtDocFrom.Minimum > .txtDocFrom.Value Then
                        frmBal.txtDocFrom.Minimum = .txtDocFrom.Value
                    End If

                    frmBal.txtDocFrom.Value = .txtDocFrom.Value
                    frmBal.txtDocTo.Value = .txtDocTo.Value

                    frmBal.txtWarehouse.Value = .txtWarehouse.Value

                    frmBal.rbByDate.Checked = .rbByDate.Checked
                    frmBal.rbByNum.Checked = .rbByNum.Checked
                    frmBal.rbByDoc.Checked = .rbByDoc.Checked

                    frmBal.txtDateFrom.DateValue = .txtDateFrom.DateValue
                    frmBal.txtDateTo.DateValue = .txtDateTo.DateValue

                    frmBal.cbUseUnit2.Checked = .cbUseUnit2.Checked
                    frmBal.rbRialByOutputMean.Checked = .rbRialByOutputMean.Checked
                    frmBal.rbRialByOutput.Checked = .rbRialByOutput.Checked
                    frmBal.rbRialByMean.Checked = .rbRialByMean.Checked
                    frmBal.rbRialByWarePrice.Checked = .rbRialByWarePrice.Checked
                    frmBal.rbRialBySellPrice.Checked = .rbRialBySellPrice.Checked

                    frmBal.cbInput.Checked = .cbInput.Checked
                    frmBal.cbInitial.Checked = .cbInitial.Checked
                    frmBal.cbInReturn.Checked = .cbInReturn.Checked
                    frmBal.cbInTolid.Checked = .cbInTolid.Checked
                    frmBal.cbInTolidReturn.Checked = .cbInTolidReturn.Checked
                    frmBal.cbMoveFrom.Checked = .cbMoveFrom.Checked
                    frmBal.cbMoveTo.Checked = .cbMoveTo.Checked
                    frmBal.cbOutput.Checked = .cbOutput.Checked
                    frmBal.cbOutReturn.Checked = .cbOutReturn.Checked
                    frmBal.cbSellOut.Checked = .cbSellOut.Checked
                    frmBal.cbSellReturn.Checked = .cbSellReturn.Checked
                    frmBal.cbAmaniOther.Checked = .cbAmaniOther.Checked
                    frmBal.cbAmaniOtherReturn.Checked = .cbAmaniOtherReturn.Checked
                    frmBal.cbAmaniOur.Checked = .cbAmaniOur.Checked
                    frmBal.cbAmaniOurReturn.Checked = .cbAmaniOurReturn.Checked

                    frmBal.cbShowMean.Checked = .cbShowMean.Checked
                    frmBal.rbRialByMean.Checked = .rbRialByMean.Checked
                    frmBal.rbRialByOutput.Checked = .rbRialByOutput.Checked
                    frmBal.rbRialByOutputMean.Checked = .rbRialByOutputMean.Checked
                    frmBal.cbMultilevel.Checked = .cbMultilevel.Checked

                    frmBal.cbShowNote.CheckState = .cbShowNote.CheckState
                End With
                ' Stores frmBal as the new form's panel and displays the new form as a child of
                ' this form's MDI parent.
                frmBalShow.Show(frmBal)
            End If
        End If
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Sends an Insert key press through the grid's key handling, so the button acts like the
        ' keyboard shortcut on the current row.
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    ''' <summary>
    ''' One search dialog is kept for the life of the form, so its fields keep the previous search
    ''' between uses.
    ''' </summary>
    Private frmSearch As New BalanceSearch

    ''' <summary>
    ''' Builds a Title LIKE filter from the search dialog. Depending on the global SearchSelect
    ''' setting, it either selects the matching rows in an unfiltered view or filters the view down
    ''' to them.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        With frmSearch

            If .ShowDialog = DialogResult.OK Then
                ' The filter starts with the always-true " 0=0 " clause, which is 5 characters
                ' long, so that conditions can be appended with AND.
                Dim Filter As String = " 0=0 "

                ' The typed title is normalized with StandardText and written back into the dialog
                ' before it is used.
                .txtTitle.Text = StandardText(.txtTitle.Text.Trim, True, SharedData.AppConfig.Global.ChangeDigitShapes)

                If .txtTitle.Text.Trim <> "" Then
                    If .cbSearchFromStart.Checked Then
                        Filter &= " AND Title like '" & EscapeLike(.txtTitle.Text) & "%'"
                    Else
                        Filter &= " AND Title like '%" & EscapeLike(.txtTitle.Text) & "%'"
                    End If
                End If
                ' A length of at most 5 means no condition was appended, so the filter is treated
                ' as empty.
                If Filter.Length <= 5 Then
                    Filter = String.Empty
                End If
                ' In select mode, the rows matching the filter are found in the whole table and
                ' marked selected, while the view filter is cleared. An empty filter unselects
                ' every row instead.
                If SharedData.AppConfig.Global.SearchSelect Then
                    dsMain.AccWarehouse8ColBalance.DefaultView.RowFilter = ""
                    If Filter <> String.Empty Then

                        For Each rowCur As AccWarehouse8ColBalanceRow In dsMain.AccWarehouse8ColBalance.Select(Filter)
                            grdMain.SelectRow(rowCur, True)
                        Next
                    Else
                        grdMain.UnSelectAll()
                    End If
                Else
                    dsMain.AccWarehouse8ColBalance.DefaultView.RowFilter = Filter
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Opens an account information dialog for the account chosen on the panel, not for the grid
    ''' row. The dialog is positioned using the current cell's rectangle.
    ''' </summary>
    Private Sub btnGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoods.Click
        If dsMain.AccWarehouse8ColBalance.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim frmInfo = New AccountInfo
            Dim rowCur As AccWarehouse8ColBalanceRow = dsMain.AccWarehouse8ColBalance.DefaultView(grdMain.CurrentRowIndex).Row
            Dim pnt As New Point
            Dim rc As Rectangle = grdMain.GetCellDisplayRectangle(1, grdMain.CurrentRowIndex, True)
            pnt = New Point(rc.Top, 0)
            frmInfo.Top = grdMain.PointToClient(pnt).Y

            With _BalanceForm
                If .acAccount.SelectedRow IsNot Nothing Then
                    Dim rowAcc As AccWinData.dsAccounts.AccListRow = .acAccount.SelectedRow
                    ' The ID chain is cut at the first zero level. For example, a non-zero
                    ' ControlID with a zero DetailID1 passes TotalID and ControlID and zeros for
                    ' the rest.
                    If rowAcc.ControlID = 0 Then
                        frmInfo.ShowDialog(rowAcc.TotalID, 0, 0, 0, 0, 0, 0, 0, "")
                    ElseIf rowAcc.DetailID1 = 0 Then
                        frmInfo.ShowDialog(rowAcc.TotalID, rowAcc.ControlID, 0, 0, 0, 0, 0, 0, "")
                    ElseIf rowAcc.DetailID2 = 0 Then
                        frmInfo.ShowDialog(rowAcc.TotalID, rowAcc.ControlID, rowAcc.DetailID1, 0, 0, 0, 0, 0, "")
                    Else
                        frmInfo.ShowDialog(rowAcc.TotalID, rowAcc.ControlID, rowAcc.DetailID1, rowAcc.DetailID2, 0, 0, 0, 0, "")
                    End If
                End If
            End With

        End If
    End Sub


    ''' <summary>
    ''' When rows are selected, prints this report on a landscape page through a printer options
    ''' dialog. Otherwise printing is delegated to the panel's own print handler.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If grdMain.IsAnySelected Then
            Dim PrintDialog1 As New PrinterOptions
            PrintDialog1.SetEnablePaper(PrinterOptions.PaperType.A4Landscape, True)
            PrintDialog1.SetEnablePaper(PrinterOptions.PaperType.A4Portrait, False)
            PrintDialog1.SetEnablePaper(PrinterOptions.PaperType.LetterLandscape, True)
            PrintDialog1.rbA4Landscape.IsChecked = True
            PrintDialog1.cbUseAlternate.Enabled = True
            PrintDialog1.cbMultiLine.Enabled = True
            PrintDialog1.gbPrintRegion.Enabled = True

            If PrintDialog1.ShowDialog = DialogResult.OK Then
                'Declaring the required variables to create a Report
                Dim Report As Warehouse8ColBalancePrint
                Dim Title As String = lblTitle.Text
                Dim FromDate As String = lblFrom.Text & lblFromValue.Text
                Dim ToDate As String = lblTo.Text & lblToValue.Text
                Dim AccTitle As String = lblAccType.Text & lblAccTitle.Text
                Dim AccCode As String = lblAccCodeLabel.Text & lblAccCode.Text
                Dim RialRequestRemTitle As String = dgcRialRemRequest.HeaderText
                Dim MeanTitle As String = dgcMean.HeaderText

                Report = New Warehouse8ColBalancePrint

                ' The view is sorted by AccCode before printing, and the sort stays on the grid
                ' afterwards. The whole table is passed to the report.
                dsMain.AccWarehouse8ColBalance.DefaultView.Sort = "AccCode"
                Report.ShowReport(Title, dsMain.AccWarehouse8ColBalance, FromDate, ToDate, AccTitle, AccCode, PrintDialog1, Me.MdiParent)
            End If
        Else
            _BalanceForm.btnPrint_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The menu items below reuse the button handlers, so each menu action follows the same checks
    ''' as its button.
    ''' </summary>
    Private Sub miShowDoc_Click(sender As Object, e As EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(sender As Object, e As EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub miSearch_Click(sender As Object, e As EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub

    Private Sub miGoods_Click(sender As Object, e As EventArgs) Handles miGoods.Click
        btnGoods_Click(sender, e)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Close()
    End Sub

    ''' <summary>
    ''' Toggles between showing only the rows whose Selected column is true and showing every row.
    ''' Any non-empty filter, including a search filter, counts as "on", so in that case the click
    ''' clears it.
    ''' </summary>
    Private Sub btnShowSelected_Click(sender As Object, e As EventArgs) Handles btnShowSelected.Click
        If dsMain.AccWarehouse8ColBalance.DefaultView.RowFilter = "" Then
            dsMain.AccWarehouse8ColBalance.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.AccWarehouse8ColBalance.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    ''' <summary>
    ''' Title is matched in two normalized forms, from the last argument of StandardText, so either
    ''' character variant finds the row. The numeric columns are converted to text and matched by
    ''' prefix. Title and ShowCode are matched anywhere in the text. Single quotes are doubled and
    ''' like wildcards and brackets bracketed for the DataView expression. This replaces any filter set by btnSearch or btnShowSelected.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' A blank search box clears the filter and shows every row.
        If txtSearch.Text.Trim <> "" Then
            Dim ArabicWord As String = EscapeLike(StandardText(txtSearch.Text.Trim, True, False))
            Dim PersianWord As String = EscapeLike(StandardText(txtSearch.Text.Trim, True, True))
            Dim SearchWord As String = EscapeLike(txtSearch.Text.Trim)
            dsMain.AccWarehouse8ColBalance.DefaultView.RowFilter = _
                "Title like '%" & ArabicWord & "%' OR Title like '%" & PersianWord & "%'" &
                " OR Convert(RequestFirst, 'System.String') like '" & SearchWord & "%' " &
                " OR Convert(RequestIn, 'System.String') like '" & SearchWord & "%' " &
                " OR Convert(RequestOut, 'System.String') like '" & SearchWord & "%' " &
                " OR Convert(RequestRem, 'System.String') like '" & SearchWord & "%' " &
                " OR Convert(RequestFirstRial, 'System.String') like '" & SearchWord & "%' " &
                " OR Convert(RequestInRial, 'System.String') like '" & SearchWord & "%' " &
                " OR Convert(RequestOutRial, 'System.String') like '" & SearchWord & "%' " &
                " OR Convert(RequestRemRial, 'System.String') like '" & SearchWord & "%' " &
                " OR ShowCode like '%" & SearchWord & "%' "

        Else
            dsMain.AccWarehouse8ColBalance.DefaultView.RowFilter = ""
        End If
    End Sub

    Private Sub btnSaveList_Click(sender As Object, e As EventArgs) Handles btnSaveList.Click
        ' Exports the grid's rows under a fixed Persian title, passing two option flags that are
        ' both true.
        grdMain.Export("گردش و موجودی انبار 8 ستونی", True, True)
    End Sub

    ''' <summary>
    ''' Hiding the panel also triggers pnlSelectionSum_VisibleChanged, which drops any active row
    ''' filter.
    ''' </summary>
    Private Sub btnCloseSum_Click(sender As Object, e As EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

    ''' <summary>
    ''' Turning the option on fills WarehouseAddress for every table row from its warehouse
    ''' account's info record. This happens each time the box is checked. Rows with no account or no
    ''' info keep whatever address they already had. Turning it off only hides the column.
    ''' </summary>
    Private Sub cbShowWarehouseAddress_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowWarehouseAddress.CheckedChanged
        If cbShowWarehouseAddress.Checked Then
            Me.dgcWarehouseAddress.Visible = True
            For Each row In dsMain.AccWarehouse8ColBalance
                Dim accRow As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(row.AccCode, AccTypes.AccType.Warehouse)
                If accRow IsNot Nothing Then
                    Dim rowAccInfo As AccWinData.dsAccounts.AccWarehouseInfoRow = GetWarehouseInfo(accRow)
                    If rowAccInfo IsNot Nothing Then
                        row.WarehouseAddress = rowAccInfo.WareAddress
                    End If
                End If
            Next
        Else
            Me.dgcWarehouseAddress.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Whenever the selection sums panel becomes hidden, by its close button or by the sums
    ''' dropping to zero, any view filter is removed and the show-selected button gets its default
    ''' Persian label back.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(sender As Object, e As EventArgs) Handles pnlSelectionSum.VisibleChanged
        If Not pnlSelectionSum.Visible AndAlso dsMain.AccWarehouse8ColBalance.DefaultView.RowFilter <> "" Then
            dsMain.AccWarehouse8ColBalance.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

End Class
