' Shows a cost-center or project balance report built from the filter settings of a
' BalanceCostCenterPanel. Show or ShowDialog stores that panel before the form loads. Load then
' copies the panel's controls into the parameters of two data adapters, fills
' dsMain.AccBalanceReport, and can merge an opening-period table into it through CombineTables. It
' prunes rows and binds the view, sorted by code, to grdMainNoAutoSize. Grid events keep position
' text, selection sums, the search filter and button states in step with that view. The book and
' balance buttons copy the panel's settings into ledger or balance panels for the current row, and
' document requests from those child forms are raised again through ShowDocument.
Imports AccWin.AccTools
Imports FenletorTools
Imports System.Data.SqlClient
Imports FenletorLib
Imports AccWinData
Imports AccWinData.dsReports
Imports AccWin.AccTools.AccToolsSettings

''' <summary>
''' نمایش تراز مراکز هزینه
''' </summary>
''' <remarks></remarks>
Public Class BalanceCostCenterShow

    ''' <summary>
    ''' Source of every filter that Load reads and that the book and balance actions copy. It must
    ''' be set through Show or ShowDialog before Load runs, because Load reads it without a null
    ''' check.
    ''' </summary>
    Dim _BalanceForm As BalanceCostCenterPanel
    ''' <summary>
    ''' Receives the opening-period rows only in six-column mode. It is cleared before each fill,
    ''' and CombineTables then merges its rows into dsMain.
    ''' </summary>
    Dim dsMainInitial As New dsReports
    Private _IsCostCenter As Boolean = True
    Dim dtTemp As New dsReports.AccBalanceReportDataTable
    Dim dtTemp2 As New dsReports.AccBalanceReportDataTable
    Dim dtTemp3 As New dsReports.AccBalanceReportDataTable
    Dim dtTemp4 As New dsReports.AccBalanceReportDataTable

    ''' <summary>
    ''' Keeps the six number columns at equal width: resizing one of them beyond 10 pixels copies
    ''' its width to the others. Each assignment raises this event again, but that nested call finds
    ''' every column already equal, so the chain stops. A column whose width is 0 is left alone.
    ''' </summary>
    Private Sub grdMain_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles grdMainNoAutoSize.ColumnWidthChanged
        If e.Column.Width > 10 Then
            If e.Column Is dgcCredit OrElse e.Column Is dgcDebit OrElse
               e.Column Is dgcFirstCredit OrElse e.Column Is dgcFirstDebit OrElse
               e.Column Is dgcRemCredit OrElse e.Column Is dgcRemDebit Then

                'آماده سازی عرض چاپ برای چاپ لاتین
                If dgcDebit.Width > 0 AndAlso dgcDebit.Width <> e.Column.Width Then _
                dgcDebit.Width = e.Column.Width

                If dgcCredit.Width > 0 AndAlso dgcCredit.Width <> e.Column.Width Then _
                dgcCredit.Width = e.Column.Width

                If dgcFirstDebit.Width > 0 AndAlso dgcFirstDebit.Width <> e.Column.Width Then _
                dgcFirstDebit.Width = e.Column.Width

                If dgcFirstCredit.Width > 0 AndAlso dgcFirstCredit.Width <> e.Column.Width Then _
                dgcFirstCredit.Width = e.Column.Width

                If dgcRemDebit.Width > 0 AndAlso dgcRemDebit.Width <> e.Column.Width Then _
                dgcRemDebit.Width = e.Column.Width

                If dgcRemCredit.Width > 0 AndAlso dgcRemCredit.Width <> e.Column.Width Then _
                dgcRemCredit.Width = e.Column.Width

            End If


        End If


    End Sub

    ''' <summary>
    ''' Runs on every repaint, so button states follow filtering, selection and reloads. It also
    ''' pulls the current index back inside the view when the view has shrunk. Book additionally
    ''' needs bit 2 of the user's Document access: access 3 gives 3 And 2 = 2, which enables it,
    ''' while access 1 gives 0, which disables it.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMainNoAutoSize.Paint
        If dsMain.AccBalanceReport.DefaultView.Count > 0 AndAlso
                    grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso
                    grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            If grdMainNoAutoSize.CurrentRowIndex >= dsMain.AccBalanceReport.DefaultView.Count Then grdMainNoAutoSize.CurrentRowIndex = dsMain.AccBalanceReport.DefaultView.Count - 1

            btnPrint.Enabled = True
            btnSelect.Enabled = True
            btnBook.Enabled = (CInt(PublicValues.CurUser.Access.Document) And 2) > 0
        Else
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnBook.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Type-to-search: a letter or digit moves focus to the search box, the box starts with that
    ''' character, and the caret goes to its end. Backspace empties the box, and through
    ''' txtSearch_TextChanged that removes the row filter.
    ''' </summary>
    Private Sub grdMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdMainNoAutoSize.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) = True Then
            txtSearch.Focus()
            txtSearch.Text = e.KeyChar
            txtSearch.SelectionStart = txtSearch.Text.Length
        ElseIf e.KeyChar = Chr(Keys.Back) Then
            txtSearch.Focus()
            txtSearch.Text = ""
        End If
    End Sub

#Region "محاسبه جمع و تراز از اول تا سند ..."
    ''' <summary>
    ''' Sums the view from its first row down to EndRow, with EndRow included. If EndRow is not in
    ''' the view, every view row is summed. Period and opening amounts are added together, and the
    ''' result is shown as totals and as one net side.
    ''' </summary>
    Private Sub SumUpTo(ByVal EndRow As dsReports.AccBalanceReportRow)
        Dim sumCredit, sumDebit, sumCRem, sumDRem As Decimal
        sumCredit = 0
        sumDebit = 0
        sumCRem = 0
        sumDRem = 0

        ' This relies on the view being sorted by code, so that "up to EndRow" follows account
        ' order.
        For Each row As AccBalanceReportRow In dsMain.AccBalanceReport.DefaultView
            ' A row is counted only when no row in the whole table, including rows hidden by a
            ' filter, has a code that starts with this row's code followed by the separator built
            ' from ChrW(&H202A), "-" and ChrW(&H202B). Parent rows that have such children are
            ' therefore not added on top of their children.
            If dsMain.AccBalanceReport.Select("AccCode Like '" & row.AccCode.Trim & ChrW(&H202A) & "-" & ChrW(&H202B) & "%' ").Length = 0 Then
                sumDebit += row.Debit + row.FirstDebit
                sumCredit += row.Credit + row.FirstCredit
                sumDRem += row.RemDebit
                sumCRem += row.RemCredit
            End If
            If row Is EndRow Then Exit For
        Next
        lblDebitSum.Value = sumDebit
        lblCreditSum.Value = sumCredit
        lblDebitRemSum.Value = sumDRem
        lblCreditRemSum.Value = sumCRem

        ' The net goes to the larger side. For example, debit 500 and credit 300 give a debit net
        ' of 200 and a credit net of 0. Equal sums take the else branch, where both are 0.
        If sumDebit > sumCredit Then
            lblDebitRem.Value = sumDebit - sumCredit
            lblCreditRem.Value = 0
        Else
            lblCreditRem.Value = sumCredit - sumDebit
            lblDebitRem.Value = 0
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Shows the 1-based view position against the table's row count, not the view's. Under a
    ''' filter the total therefore still counts every loaded row. It does nothing until the form is
    ''' created and visible.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainNoAutoSize.CurrentCellChanged
        If Me.Created AndAlso Me.Visible Then
            If grdMainNoAutoSize.CurrentRowIndex >= 0 AndAlso
               dsMain.AccBalanceReport.DefaultView.Count > 0 AndAlso
                    grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso
                    grdMainNoAutoSize.CurrentRowIndex >= 0 Then
                lblItem.Text = grdMainNoAutoSize.CurrentRowIndex + 1 & " از " & dsMain.AccBalanceReport.Count
            End If
        End If

    End Sub

    ''' <summary>
    ''' A null event argument rebuilds the selection sums from every row whose Selected is true.
    ''' Otherwise the one row's period and opening amounts are subtracted when e.Action is true and
    ''' added when it is false.
    ''' </summary>
    Private Sub grdMain_RowSelected(sender As Object, e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMainNoAutoSize.RowSelected
        If e Is Nothing Then
            lblSelDebitSum.Value = 0
            lblSelCreditSum.Value = 0
            For Each row As AccBalanceReportRow In dsMain.AccBalanceReport.Select("Selected")
                lblSelDebitSum.Value += row.Debit + row.FirstDebit
                lblSelCreditSum.Value += row.Credit + row.FirstCredit
            Next
        Else
            Dim row As AccBalanceReportRow = CType(e.Row, AccBalanceReportRow)
            If e.Action Then
                lblSelDebitSum.Value -= (row.Debit + row.FirstDebit)
                lblSelCreditSum.Value -= (row.Credit + row.FirstCredit)
            Else
                lblSelDebitSum.Value += (row.Debit + row.FirstDebit)
                lblSelCreditSum.Value += (row.Credit + row.FirstCredit)
            End If
        End If
        BindingNavigatorCountItem.Text = grdMainNoAutoSize.SelectedCount
        ' The net goes to the larger side, as in SumUpTo. For example, selected debit 700 and
        ' credit 200 give a debit net of 500. When both sums are zero, the panel hides, and its
        ' VisibleChanged handler may then clear the row filter.
        If lblSelDebitSum.Value > lblSelCreditSum.Value Then
            lblSelDebitRem.Value = lblSelDebitSum.Value - lblSelCreditSum.Value
            lblSelCreditRem.Value = 0
        Else
            lblSelDebitRem.Value = 0
            lblSelCreditRem.Value = lblSelCreditSum.Value - lblSelDebitSum.Value
        End If

        pnlSelectionSum.Visible = (lblSelDebitSum.Value + lblSelCreditSum.Value) <> 0

    End Sub

    ''' <summary>
    ''' Acts only when combined reports are off. A double-click outside a cell, or on the Selected
    ''' column, returns early, so toggling a selection does not open a report. With Ctrl the ledger
    ''' opens, otherwise a nested balance opens, and each only while its button is enabled.
    ''' </summary>
    Private Sub grdMain_DoubleClick(sender As Object, e As EventArgs) Handles grdMainNoAutoSize.DoubleClick
        If Not AccToolsSettings.UseCombinedReports Then
            If sender Is grdMainNoAutoSize AndAlso (grdMainNoAutoSize.HitTest(grdMainNoAutoSize.PointToClient(Control.MousePosition).X, grdMainNoAutoSize.PointToClient(Control.MousePosition).Y).Type <> DataGridViewHitTestType.Cell OrElse
                       grdMainNoAutoSize.Columns(grdMainNoAutoSize.HitTest(grdMainNoAutoSize.PointToClient(Control.MousePosition).X, grdMainNoAutoSize.PointToClient(Control.MousePosition).Y).ColumnIndex).DataPropertyName.ToLower = "selected") Then Exit Sub
            If My.Computer.Keyboard.CtrlKeyDown Then
                If btnBook.Enabled Then btnBook_Click(sender, Nothing)
            Else
                If btnBalance.Enabled Then btnBalance_Click(sender, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both values are stored before Me.Show raises Load, which reads them.
    ''' </summary>
    Public Overloads Sub Show(ByVal IsCostCenter As Boolean, ByVal ParentForm As BalanceCostCenterPanel)
        _BalanceForm = ParentForm
        _IsCostCenter = IsCostCenter

        Me.Show()
    End Sub

    ''' <summary>
    ''' Stores only the panel. _IsCostCenter keeps whatever value it already had.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal ParentForm As BalanceCostCenterPanel) As DialogResult
        _BalanceForm = ParentForm
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Runs on each activation and is also called once at the end of Load after the form is
    ''' maximized, so the title column refits to the current width.
    ''' </summary>
    Private Sub BalanceShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The title column takes whatever form width the other columns leave, and never goes below
        ' its minimum width (a width below it is refused), for example with six readable number
        ' columns in a form that is not maximized.
        dgcTitle.Width = Math.Max(dgcTitle.MinimumWidth, Me.Width - (dgcSelected.Width + dgcCode.Width + dgcCredit.Width + dgcDebit.Width + dgcRemCredit.Width + dgcRemDebit.Width + dgcFirstCredit.Width + dgcFirstDebit.Width) - 0)
        ' Focus returns to the grid so keyboard navigation and type-to-search work at once.
        grdMainNoAutoSize.Focus()
    End Sub

    ''' <summary>
    ''' در مواقعی پیش اید که تراز اول دوره و تراز دوره با هم ادغام میشود
    ''' </summary>
    Public Shared Sub CombineTables(ByVal dtMain As dsReports.AccBalanceReportDataTable, ByVal dtInitial As dsReports.AccBalanceReportDataTable)
        ' Merges the opening-period table into the period table in place. BeginLoadData and
        ' EndLoadData wrap the loop so notifications and constraint checks are suspended while
        ' rows change and are added.
        dtMain.BeginLoadData()
        For Each RowInitial As dsReports.AccBalanceReportRow In dtInitial
            ' Keeps the UI responsive during a long merge, which also lets other queued events run
            ' between rows.
            Windows.Forms.Application.DoEvents()
            ' Opening rows with zero debit and zero credit are skipped entirely, even when they
            ' carry remainders.
            If RowInitial.Credit > 0 OrElse
               RowInitial.Debit > 0 Then
                ' A match needs both AccID and AccCode to be equal. If several rows match, only
                ' the first one is updated.
                Dim rows As AccBalanceReportRow() = dtMain.Select("AccID=" & RowInitial.AccID & " AND AccCode='" & RowInitial.AccCode & "'")
                If rows.Length > 0 Then
                    rows(0).FirstDebit = RowInitial.Debit
                    rows(0).FirstCredit = RowInitial.Credit

                    ' Remainders are netted. Same-side amounts add. Opposite sides subtract, and
                    ' the result flips side when the opening amount is larger. Example: RemDebit
                    ' 100 against an opening RemCredit of 150 gives RemCredit 50 and RemDebit 0.
                    ' When the matched row has no remainder on either side, it takes the opening
                    ' remainders.
                    If rows(0).RemCredit > 0 AndAlso RowInitial.RemCredit > 0 Then
                        rows(0).RemCredit += RowInitial.RemCredit

                    ElseIf rows(0).RemDebit > 0 AndAlso RowInitial.RemDebit > 0 Then
                        rows(0).RemDebit += RowInitial.RemDebit

                    ElseIf rows(0).RemDebit > 0 Then
                        If rows(0).RemDebit >= RowInitial.RemCredit Then
                            rows(0).RemDebit -= RowInitial.RemCredit
                        Else
                            rows(0).RemCredit = RowInitial.RemCredit - rows(0).RemDebit
                            rows(0).RemDebit = 0
                        End If
                    ElseIf rows(0).RemCredit > 0 Then
                        If rows(0).RemCredit >= RowInitial.RemDebit Then
                            rows(0).RemCredit -= RowInitial.RemDebit
                        Else
                            rows(0).RemDebit = RowInitial.RemDebit - rows(0).RemCredit
                            rows(0).RemCredit = 0
                        End If
                    Else
                        rows(0).RemDebit = RowInitial.RemDebit
                        rows(0).RemCredit = RowInitial.RemCredit
                    End If


                Else
                    ' An account present only in the opening table is appended. It keeps the
                    ' opening row's remainders, identity, title, selection, code, count, level and
                    ' debit and credit values, with zeros in the other amount arguments.
                    Dim newr As AccBalanceReportRow = dtMain.AddAccBalanceReportRow(
                        0,
                        0,
                        RowInitial.RemDebit,
                        RowInitial.RemCredit,
                        RowInitial.AccID,
                        RowInitial.Title,
                        RowInitial.Selected,
                        RowInitial.AccCode,
                        RowInitial.ReportCount,
                        RowInitial.Level,
                        RowInitial.Debit,
                        RowInitial.Credit,
                        0,
                        0
                        )
                    ' Colors are set to null so the new row carries no highlighting.
                    newr.SetForeColorNull()
                    newr.SetBackColorNull()

                End If

            End If
        Next

        dtMain.EndLoadData()
    End Sub


    ''' <summary>
    ''' The order of steps matters: parameters are set before the fills, the grid is unbound during
    ''' filling and pruning, and it is rebound only to the final view. The method returns at once in
    ''' the designer.
    ''' </summary>
    Private Sub Balance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        ' One number format serves all six money columns. Title wrapping follows the global
        ' multiline setting.
        Dim nf As String = NumberFormat()
        dgcDebit.DefaultCellStyle.Format = nf
        dgcCredit.DefaultCellStyle.Format = nf
        dgcFirstDebit.DefaultCellStyle.Format = nf
        dgcFirstCredit.DefaultCellStyle.Format = nf
        dgcRemDebit.DefaultCellStyle.Format = nf
        dgcRemCredit.DefaultCellStyle.Format = nf
        dgcTitle.DefaultCellStyle.WrapMode = IIf(
            SharedData.AppConfig.Global.UseMultilineDescription,
            DataGridViewTriState.True, DataGridViewTriState.False)

        ' Layout is suspended while styles and widths change, so the grid lays out once at
        ' ResumeLayout.
        grdMainNoAutoSize.SuspendLayout()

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
        lblCreditRem.BackColor = AccToolsSettings.ReportBackColor
        lblCreditRemSum.BackColor = AccToolsSettings.ReportBackColor
        lblCreditSum.BackColor = AccToolsSettings.ReportBackColor
        lblDebitRem.BackColor = AccToolsSettings.ReportBackColor
        lblDebitRemSum.BackColor = AccToolsSettings.ReportBackColor
        lblDebitSum.BackColor = AccToolsSettings.ReportBackColor
        lblFrom.BackColor = AccToolsSettings.ReportBackColor
        lblFromValue.BackColor = AccToolsSettings.ReportBackColor
        lblItem.BackColor = AccToolsSettings.ReportBackColor
        lblTitle.BackColor = AccToolsSettings.ReportBackColor
        lblTo.BackColor = AccToolsSettings.ReportBackColor
        lblToValue.BackColor = AccToolsSettings.ReportBackColor

        Label8.ForeColor = AccToolsSettings.ReportLabel
        Label9.ForeColor = AccToolsSettings.ReportLabel
        Label10.ForeColor = AccToolsSettings.ReportLabel
        Label14.ForeColor = AccToolsSettings.ReportLabel
        lblAccCode.ForeColor = AccToolsSettings.ReportValue
        lblAccCodeLabel.ForeColor = AccToolsSettings.ReportLabel
        lblAccTitle.ForeColor = AccToolsSettings.ReportValue
        lblAccType.ForeColor = AccToolsSettings.ReportLabel
        lblCoName.ForeColor = AccToolsSettings.ReportValue
        lblCreditRem.ForeColor = AccToolsSettings.ReportValue
        lblCreditRemSum.ForeColor = AccToolsSettings.ReportValue
        lblCreditSum.ForeColor = AccToolsSettings.ReportValue
        lblDebitRem.ForeColor = AccToolsSettings.ReportValue
        lblDebitRemSum.ForeColor = AccToolsSettings.ReportValue
        lblDebitSum.ForeColor = AccToolsSettings.ReportValue
        lblFrom.ForeColor = AccToolsSettings.ReportLabel
        lblFromValue.ForeColor = AccToolsSettings.ReportValue
        lblItem.ForeColor = AccToolsSettings.ReportValue
        lblTitle.ForeColor = AccToolsSettings.ReportValue
        lblTo.ForeColor = AccToolsSettings.ReportLabel
        lblToValue.ForeColor = AccToolsSettings.ReportValue

        ' Restores the widths saved in FormClosing. All six number columns share one saved width,
        ' which the ColumnWidthChanged handler keeps equal.
        dgcCredit.Width = My.Settings.NumberColumnWidth
        dgcDebit.Width = My.Settings.NumberColumnWidth
        dgcFirstCredit.Width = My.Settings.NumberColumnWidth
        dgcFirstDebit.Width = My.Settings.NumberColumnWidth
        dgcRemCredit.Width = My.Settings.NumberColumnWidth
        dgcRemDebit.Width = My.Settings.NumberColumnWidth
        dgcCode.Width = My.Settings.AccCodeColumnWidth

        grdMainNoAutoSize.ResumeLayout()

        lblCoName.Text = SharedData.AppConfig.Company.Title
        lblAccCode.Visible = True
        lblAccCodeLabel.Visible = True
        lblAccTitle.Visible = True
        lblAccType.Visible = True

        With _BalanceForm

            ' The title is built from the configured cost-center or project caption. A trailing
            ' colon on that caption is cut off.
            If _IsCostCenter Then
                lblTitle.Text = "تراز " & SharedData.AppConfig.DefDocument.CostCenter
            Else
                lblTitle.Text = "تراز " & SharedData.AppConfig.DefDocument.Project
            End If
            If lblTitle.Text.EndsWith(":") Then lblTitle.Text = lblTitle.Text.Substring(0, lblTitle.Text.Length - 1)

            ' Unbinding the grid stops it from repainting row by row while the table fills and
            ' shrinks.
            grdMainNoAutoSize.DataSource = Nothing

            ' The header shows the panel's selected account, or a fixed label for all accounts
            ' when none is chosen.
            If .acAccount.SelectedRow IsNot Nothing Then
                lblAccCode.Text = .acAccount.SelectedRow("Code")
                lblAccTitle.Text = .acAccount.SelectedRow("Title")

            Else
                lblAccCode.Text = ""
                lblAccTitle.Text = "همه"
            End If

            ' By-date and by-all both count as date mode and show formatted dates using the
            ' company's calendar settings. Document-number mode shows the number range instead.
            ' Both adapters get the same @ByDate value.
            If .rbByDate.Checked OrElse .rbByAll.Checked Then
                lblFrom.Text = "از تاریخ: "
                lblTo.Text = "تا تاریخ: "

                lblFromValue.Text = .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                lblToValue.Text = .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")

                daBalanceCostCenterReport.SelectCommand.Parameters("@ByDate").Value = 1
                daBalanceCostCenterReportInitial.SelectCommand.Parameters("@ByDate").Value = 1
            Else
                lblFrom.Text = "از سند:"
                lblTo.Text = "تا سند:"

                lblFromValue.Text = .txtDocFrom.Value
                lblToValue.Text = .txtDocTo.Value

                daBalanceCostCenterReport.SelectCommand.Parameters("@ByDate").Value = 0
                daBalanceCostCenterReportInitial.SelectCommand.Parameters("@ByDate").Value = 0
            End If

            Dim ShowSum As Boolean = .cbShowSum.Checked

#Region "Set Parameters"

            ' Date bounds and document bounds are always passed to both adapters, whatever the
            ' mode.
            daBalanceCostCenterReport.SelectCommand.Parameters("@StartDate").Value = .txtDateFrom.DateValue.GeorgianValue
            ' 24 * 3600 - 0.1 seconds is 86399.9 s, so from the start of the end day the bound
            ' becomes 23:59:59.9 of that day.
            daBalanceCostCenterReport.SelectCommand.Parameters("@EndDate").Value = .txtDateTo.DateValue.GeorgianValue.AddSeconds(24 * 3600 - 0.1)
            daBalanceCostCenterReport.SelectCommand.Parameters("@StartNum").Value = .txtDocFrom.Value
            daBalanceCostCenterReport.SelectCommand.Parameters("@EndNum").Value = .txtDocTo.Value

            daBalanceCostCenterReportInitial.SelectCommand.Parameters("@StartDate").Value = .txtDateFrom.DateValue.GeorgianValue
            daBalanceCostCenterReportInitial.SelectCommand.Parameters("@EndDate").Value = .txtDateTo.DateValue.GeorgianValue.AddSeconds(24 * 3600 - 0.1)
            daBalanceCostCenterReportInitial.SelectCommand.Parameters("@StartNum").Value = .txtDocFrom.Value
            daBalanceCostCenterReportInitial.SelectCommand.Parameters("@EndNum").Value = .txtDocTo.Value


            ' @UseNote, @UseInitial, @UseFinal, @ByProject and @WhereStr are set on the main
            ' adapter only.
            If Not .cbNote.Checked Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseNote").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseNote").Value = 1
            End If

            ' The mapping is inverted: a checked box sends 0 and an unchecked box sends 1, to both
            ' adapters.
            If .cbPermanent.Checked Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@UsePermanent").Value = 0
                daBalanceCostCenterReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@UsePermanent").Value = 1
                daBalanceCostCenterReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 1
            End If

            ' Six-column mode forces 0, because the opening figures then come from the second
            ' adapter through CombineTables.
            If Not .cbInitial.Checked OrElse .cb6Col.Checked Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseInitial").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseInitial").Value = 1
            End If

            If Not .cbTerminator.Checked Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseFinal").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseFinal").Value = 1
            End If

            If _IsCostCenter Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@ByProject").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@ByProject").Value = 1
            End If

            ' Builds a filter from the selected account, adding each deeper level only when its ID
            ' is above 0. For example, TotalID 5, ControlID 12 and DetailID1 0 give
            ' "Docs.TotalID=5 AND Docs.ControlID=12". With no account the filter is "1=1".
            If .acAccount.SelectedRow Is Nothing Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@WhereStr").Value = "1=1"
            Else
                Dim AccWhere As String = "Docs.TotalID=" & .acAccount.SelectedAcc.TotalID
                If .acAccount.SelectedAcc.ControlID > 0 Then AccWhere &= " AND Docs.ControlID=" & .acAccount.SelectedAcc.ControlID
                If .acAccount.SelectedAcc.DetailID1 > 0 Then AccWhere &= " AND Docs.DetailID1=" & .acAccount.SelectedAcc.DetailID1
                If .acAccount.SelectedAcc.DetailID2 > 0 Then AccWhere &= " AND Docs.DetailID2=" & .acAccount.SelectedAcc.DetailID2
                daBalanceCostCenterReport.SelectCommand.Parameters("@WhereStr").Value = AccWhere
            End If

#End Region

            daBalanceCostCenterReport.SelectCommand.Connection = SharedData.MainConnection
            daBalanceCostCenterReportInitial.SelectCommand.Connection = SharedData.MainConnection

            ' In six-column mode the opening table is emptied and refilled before merging, so it
            ' holds only this query's rows.
            daBalanceCostCenterReport.Fill(dsMain.AccBalanceReport)
            If .cb6Col.Checked Then
                dsMainInitial.AccBalanceReport.Clear()
                daBalanceCostCenterReportInitial.Fill(dsMainInitial.AccBalanceReport)

                CombineTables(dsMain.AccBalanceReport, dsMainInitial.AccBalanceReport)
            End If

            ' Sorting by code puts each code before the codes that extend it. Both SumUpTo and the
            ' grid order depend on this.
            dsMain.AccBalanceReport.DefaultView.Sort = "AccCode"

            ' For each account in the shared list with a null RemSumCredit, every report row whose
            ' code starts with that account's code is removed. This is a prefix match, so code
            ' "11" also removes "110" and "1101".
            Dim RemCols As AccWinData.dsAccounts.AccListRow() = SharedData.dsoAccounts.AccList.Select("RemSumCredit is Null")
            If RemCols.Length > 0 Then
                For Each acc As AccWinData.dsAccounts.AccListRow In RemCols
                    Dim rows As AccBalanceReportRow() = dsMain.AccBalanceReport.Select("AccCode Like '" & acc.Code & "%'")
                    For Each row As AccBalanceReportRow In rows
                        dsMain.AccBalanceReport.Rows.Remove(row)
                    Next
                Next

            End If

            'حذف ردیفهای مهیچم
            If SharedData.AppConfig.Global.StandardBalancReport Then
                ' In standard balance mode only rows of level 1 remain.
                Dim rows As AccBalanceReportRow() = dsMain.AccBalanceReport.Select("Level > 1")
                If rows IsNot Nothing Then
                    For Each row As AccBalanceReportRow In rows
                        Windows.Forms.Application.DoEvents()
                        dsMain.AccBalanceReport.RemoveAccBalanceReportRow(row)
                    Next
                End If
            End If


        End With
        ' Binding the view instead of the table lets the sort and row filters drive the grid.
        grdMainNoAutoSize.DataSource = dsMain.AccBalanceReport.DefaultView

        ' The opening columns show only in six-column mode. Otherwise they shrink to their minimum
        ' width and hide, and Activated's width sum still counts them at that minimum.
        If _BalanceForm.cb6Col.Checked Then
            ' The opening columns take the width of the other number columns.
            dgcFirstDebit.Width = dgcDebit.Width
            dgcFirstCredit.Width = dgcDebit.Width

            dgcFirstDebit.Visible = True
            dgcFirstCredit.Visible = True
        Else
            dgcFirstDebit.Width = dgcFirstDebit.MinimumWidth
            dgcFirstCredit.Width = dgcFirstCredit.MinimumWidth
            dgcFirstDebit.Visible = False
            dgcFirstCredit.Visible = False
        End If

        txtSearch.Tag = grdMainNoAutoSize

        ' Starting on the last row sets the position text and button states from the end of the
        ' list.
        grdMainNoAutoSize.MoveLast()
        Me.Cursor = Cursors.Default

        ' Activated is called directly so the title column fits the maximized width before the
        ' first activation.
        Me.WindowState = FormWindowState.Maximized
        BalanceShow_Activated(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Uses the same Ctrl dispatch as a double-click, but without the combined-reports and column
    ''' checks.
    ''' </summary>
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdMainNoAutoSize.EnterPressed
        If My.Computer.Keyboard.CtrlKeyDown Then
            If btnBook.Enabled Then btnBook_Click(sender, Nothing)
        Else
            If btnBalance.Enabled Then btnBalance_Click(sender, Nothing)
        End If
    End Sub

#Region "Show Doc"

    ''' <summary>
    ''' Raised again for document requests from ledger panels, balance panels and nested balance
    ''' forms, so a request from any depth reaches this form's own handler.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler

    ''' <summary>
    ''' The panels are created lazily and reused until disposed. The handler is attached only on
    ''' creation, so it is never added twice.
    ''' </summary>
    Private frmLedgerPanel As LedgerPanel = Nothing
    Private frmSearch As New BalanceSearch
    Private frmBalancePanel As BalancePanel = Nothing

    Private Sub frmBalanceShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub
#End Region

    ''' <summary>
    ''' Opens a ledger for the current row, carrying over every filter from the balance panel.
    ''' </summary>
    Private Sub btnBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBook.Click

        If dsMain.AccBalanceReport.DefaultView.Count > 0 AndAlso
            grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso
            grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            ' The current index is applied to DefaultView, so it follows the active sort and
            ' filter.
            Dim drRow As AccBalanceReportRow = CType(dsMain.AccBalanceReport.DefaultView(grdMainNoAutoSize.CurrentRowIndex).Row, AccBalanceReportRow)

            If frmLedgerPanel Is Nothing OrElse frmLedgerPanel.IsDisposed Then

                frmLedgerPanel = New LedgerPanel
                AddHandler frmLedgerPanel.ShowDocument, AddressOf frmBalanceShow_ShowDocument
            End If

            With frmLedgerPanel
                ' The ledger type follows the depth of the panel's selected account: Total by
                ' default, then Control, Detail1 and Detail2 as ControlID, DetailID1 and DetailID2
                ' are above 0. For example, ControlID 3, DetailID1 7 and DetailID2 0 give Detail1.
                .Type = AccTypes.BookType.Total

                .acAccount.SetSelected(_BalanceForm.acAccount.SelectedRow)
                If _BalanceForm.acAccount.SelectedRow IsNot Nothing AndAlso
                   _BalanceForm.acAccount.SelectedRow("ControlID") > 0 Then
                    .Type = AccTypes.BookType.Control
                    If _BalanceForm.acAccount.SelectedRow("DetailID1") > 0 Then
                        .Type = AccTypes.BookType.Detail1
                        If _BalanceForm.acAccount.SelectedRow("DetailID2") > 0 Then
                            .Type = AccTypes.BookType.Detail2
                        End If
                    End If
                End If

                .rbByDate.Checked = _BalanceForm.rbByDate.Checked
                .rbByDocNo.Checked = _BalanceForm.rbByDocNo.Checked
                .rbByAll.Checked = _BalanceForm.rbByAll.Checked

                ' Limits are copied before the value, so the value is set inside the source
                ' panel's range.
                .txtDocFrom.Maximum = _BalanceForm.txtDocFrom.Maximum
                .txtDocFrom.Minimum = _BalanceForm.txtDocFrom.Minimum
                .txtDocFrom.Value = _BalanceForm.txtDocFrom.Value
                .txtDocTo.Maximum = _BalanceForm.txtDocTo.Maximum
                .txtDocTo.Minimum = _BalanceForm.txtDocTo.Minimum
                .txtDocTo.Value = _BalanceForm.txtDocTo.Value


                .cbInitial.Checked = _BalanceForm.cbInitial.Checked
                .cbPermanent.Checked = _BalanceForm.cbPermanent.Checked
                .cbNote.Checked = _BalanceForm.cbNote.Checked
                .cbSumOfPreviusePage.Checked = _BalanceForm.cbShowSum.Checked
                .cbTerminator.Checked = _BalanceForm.cbTerminator.Checked

                .txtDateFrom.DateValue = _BalanceForm.txtDateFrom.DateValue
                .txtDateTo.DateValue = _BalanceForm.txtDateTo.DateValue
                ' The row's AccID becomes the cost center or project to report on, passed as the
                ' third argument of SetSelected.
                If _IsCostCenter Then
                    .acCostCenterFrom.SetSelected(0, 0, drRow.AccID, 0)
                Else
                    .acProjectFrom.SetSelected(0, 0, drRow.AccID, 0)
                End If

                ' With Shift held, the ledger panel opens standalone, with no MDI parent.
                ' Otherwise it joins this form's MDI parent and runs its report directly.
                If My.Computer.Keyboard.ShiftKeyDown Then
                    .MdiParent = Nothing
                    .Show(.Type, Nothing)
                Else
                    .MdiParent = MdiParent
                    .ShowReport()
                End If

            End With
        End If
    End Sub

    ''' <summary>
    ''' Selection goes through the grid's own Insert-key handling instead of changing rows here.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        grdMainNoAutoSize.ProcessKeyDown(sender, New KeyEventArgs(Windows.Forms.Keys.Insert), True)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Printing is delegated to the panel, passing the current sort and the description as RTF.
        _BalanceForm.PrintReport(btnPrint, dsMain.AccBalanceReport.DefaultView.Sort, txtDescrition.Rtf)
    End Sub

    ''' <summary>
    ''' The menu item reuses the book button's checks and dispatch.
    ''' </summary>
    Private Sub miShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBook.Click
        btnBook_Click(sender, e)

    End Sub

    ''' <summary>
    ''' The menu item reuses the select button.
    ''' </summary>
    Private Sub miSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Closing raises FormClosing, which saves the column widths.
    ''' </summary>
    Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Close()
    End Sub


    ''' <summary>
    ''' Switches the view between all rows and rows whose Selected is true. Any search filter counts
    ''' as non-empty, so a click while searching clears the filter instead.
    ''' </summary>
    Private Sub btnShowSelected_Click(sender As Object, e As EventArgs) Handles btnShowSelected.Click
        If dsMain.AccBalanceReport.DefaultView.RowFilter = "" Then
            dsMain.AccBalanceReport.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.AccBalanceReport.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If

    End Sub

    ''' <summary>
    ''' Navigator buttons are forced enabled after each refresh, because they move between selected
    ''' rows and not along the binding position.
    ''' </summary>
    Private Sub BindingNavigator1_RefreshItems(sender As Object, e As EventArgs) Handles BindingNavigator1.RefreshItems
        BindingNavigatorMoveFirstItem.Enabled = True
        BindingNavigatorMovePreviousItem.Enabled = True
        BindingNavigatorMoveNextItem.Enabled = True
        BindingNavigatorMoveLastItem.Enabled = True

        BindingNavigatorCountItem.Enabled = True
    End Sub

    ''' <summary>
    ''' These four buttons step through selected rows only.
    ''' </summary>
    Private Sub BindingNavigatorMoveFirstItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveFirstItem.Click
        grdMainNoAutoSize.MoveFirstSelected()
    End Sub

    Private Sub BindingNavigatorMoveLastItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveLastItem.Click
        grdMainNoAutoSize.MoveLastSelected()
    End Sub

    Private Sub BindingNavigatorMoveNextItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveNextItem.Click
        grdMainNoAutoSize.MoveNextSelected()
    End Sub

    Private Sub BindingNavigatorMovePreviousItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        grdMainNoAutoSize.MovePrevSelected()
    End Sub

    ''' <summary>
    ''' Matching is by substring. A new search replaces any Selected filter, and an empty box
    ''' removes all filtering. Opening amounts are not searched.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim <> "" Then
            ' Two normalized forms of the text plus the raw text are tried. Quotes are doubled and
            ' like wildcards and brackets bracketed for the filter syntax.
            Dim stxt As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, False))
            Dim stxt2 As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, True))
            Dim stxtRaw As String = EscapeLike(txtSearch.Text.Trim)
            dsMain.AccBalanceReport.DefaultView.RowFilter =
                "Title like '%" & stxt & "%' OR Title like '%" & stxt2 & "%' " &
                "OR Convert(Debit, 'System.String') like '%" & stxtRaw & "%' " &
                " OR Convert(Credit, 'System.String') like '%" & stxtRaw & "%' " &
                " OR Convert(RemDebit, 'System.String') like '%" & stxtRaw & "%' " &
                " OR Convert(RemCredit, 'System.String') like '%" & stxtRaw & "%' " &
                " OR AccCode like '%" & stxtRaw & "%' "
        Else
            dsMain.AccBalanceReport.DefaultView.RowFilter = ""
        End If

    End Sub

    ''' <summary>
    ''' Clearing the selection is left to the grid.
    ''' </summary>
    Private Sub btnUnselectAll_Click(sender As Object, e As EventArgs) Handles btnUnselectAll.Click
        grdMainNoAutoSize.UnSelectAll()
    End Sub

    ''' <summary>
    ''' Export is left to the grid.
    ''' </summary>
    Private Sub btnSaveList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        grdMainNoAutoSize.Export("تراز", True, True)
    End Sub

    ''' <summary>
    ''' The debit column's width is saved as the shared width for all six number columns, since they
    ''' are kept equal. Load restores it.
    ''' </summary>
    Private Sub BalanceShow_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.NumberColumnWidth = dgcDebit.Width
        My.Settings.AccCodeColumnWidth = dgcCode.Width
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Hiding the panel triggers its VisibleChanged handler, which clears an active row filter.
    ''' </summary>
    Private Sub btnCloseSum_Click(sender As Object, e As EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

    ''' <summary>
    ''' Hides or shows both header panels together. The menu text names the mode the next click
    ''' switches to.
    ''' </summary>
    Private Sub miShowFull_Click(sender As Object, e As EventArgs) Handles miShowFull.Click
        pnlUp.Visible = Not pnlUp.Visible
        pnlDown.Visible = Not pnlDown.Visible
        miShowFull.Text = IIf(pnlUp.Visible, "نمایش تمام صفحه لیست", "نمایش عادی لیست")
    End Sub

    ''' <summary>
    ''' The menu item reuses the save-list button.
    ''' </summary>
    Private Sub miSaveExcel_Click(sender As Object, e As EventArgs) Handles miSaveExcel.Click
        btnSaveList_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Hiding the selection panel, whether by its close button or because the sums reached zero,
    ''' clears any row filter, including a search filter, and resets the button text.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(sender As Object, e As EventArgs) Handles pnlSelectionSum.VisibleChanged
        If Not pnlSelectionSum.Visible AndAlso dsMain.AccBalanceReport.DefaultView.RowFilter <> "" Then
            dsMain.AccBalanceReport.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    ''' <summary>
    ''' Opens a nested balance for the current row, reusing one BalancePanel to carry the filters.
    ''' </summary>
    Private Sub btnBalance_Click(sender As Object, e As EventArgs) Handles btnBalance.Click
        If dsMain.AccBalanceReport.DefaultView.Count > 0 AndAlso
            grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso
            grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            Dim drRow As AccBalanceReportRow = CType(dsMain.AccBalanceReport.DefaultView(grdMainNoAutoSize.CurrentRowIndex).Row, AccBalanceReportRow)

            If frmBalancePanel Is Nothing OrElse frmBalancePanel.IsDisposed Then

                frmBalancePanel = New BalancePanel
                AddHandler frmBalancePanel.ShowDocument, AddressOf frmBalanceShow_ShowDocument
            End If


            With frmBalancePanel
                ' Here the type is one level deeper than in btnBook_Click: TotalID above 0 gives
                ' Control, ControlID gives Detail1, and DetailID1 gives Detail2. When DetailID2 is
                ' also above 0, the method returns without opening anything.
                .type = AccTypes.BookType.Total

                .acAccount.SetSelected(_BalanceForm.acAccount.SelectedRow)
                If _BalanceForm.acAccount.SelectedRow IsNot Nothing AndAlso
                   _BalanceForm.acAccount.SelectedRow("TotalID") > 0 Then
                    .type = AccTypes.BookType.Control
                    If _BalanceForm.acAccount.SelectedRow("ControlID") > 0 Then
                        .type = AccTypes.BookType.Detail1
                        If _BalanceForm.acAccount.SelectedRow("DetailID1") > 0 Then
                            .type = AccTypes.BookType.Detail2
                            If _BalanceForm.acAccount.SelectedRow("DetailID2") > 0 Then
                                Exit Sub
                            End If
                        End If
                    End If
                End If

                ' This panel's radio buttons are set through IsChecked, not Checked.
                .rbByDate.IsChecked = _BalanceForm.rbByDate.Checked
                .rbByDocNo.IsChecked = _BalanceForm.rbByDocNo.Checked
                .rbByAll.IsChecked = _BalanceForm.rbByAll.Checked

                ' Limits are copied before the value, as in btnBook_Click.
                .txtDocFrom.Maximum = _BalanceForm.txtDocFrom.Maximum
                .txtDocFrom.Minimum = _BalanceForm.txtDocFrom.Minimum
                .txtDocFrom.Value = _BalanceForm.txtDocFrom.Value
                .txtDocTo.Maximum = _BalanceForm.txtDocTo.Maximum
                .txtDocTo.Minimum = _BalanceForm.txtDocTo.Minimum
                .txtDocTo.Value = _BalanceForm.txtDocTo.Value

                .cbInitial.Checked = _BalanceForm.cbInitial.Checked
                .cbPermanent.Checked = _BalanceForm.cbPermanent.Checked
                .cbNote.Checked = _BalanceForm.cbNote.Checked
                .cbShowAll.Checked = _BalanceForm.cbShowAll.Checked
                .cbShowSum.Checked = _BalanceForm.cbShowSum.Checked
                .cb6Col.Checked = _BalanceForm.cb6Col.Checked
                .cbTerminator.Checked = _BalanceForm.cbTerminator.Checked

                .txtDateFrom.DateValue = _BalanceForm.txtDateFrom.DateValue
                .txtDateTo.DateValue = _BalanceForm.txtDateTo.DateValue
                ' The row's AccID becomes the cost center or project to report on.
                If _IsCostCenter Then
                    .acCostCenterFrom.SetSelected(0, 0, drRow.AccID, 0)
                Else
                    .acProjectFrom.SetSelected(0, 0, drRow.AccID, 0)
                End If

                .MdiParent = MdiParent

            End With

            ' A new BalanceShow is opened on each click with the prepared panel, and its document
            ' requests are forwarded through this form's event.
            Dim balshw As New BalanceShow
            AddHandler balshw.ShowDocument, AddressOf frmBalanceShow_ShowDocument
            balshw.Show(frmBalancePanel)


        End If


    End Sub

    ''' <summary>
    ''' The menu item reuses the balance button's checks and dispatch.
    ''' </summary>
    Private Sub miBalance_Click(sender As Object, e As EventArgs) Handles miBalance.Click
        btnBalance_Click(sender, e)
    End Sub

End Class
