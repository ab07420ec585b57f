' Shows a balance report in a grid, built from the options on a BalanceUpPanel that must be handed
' to Show or ShowDialog before the form loads. On load, LoadBalanceData sets the parameters of two
' data adapters from the panel and fills the report table. In six-column mode CombineTables merges
' the opening amounts into that table. When no account is chosen, the load loops over the account
' lists and adds a header row for each account that returned rows. AfterLoad then totals the rows
' whose code no other row extends, while grid events keep selection totals, a search filter on the
' view and equal widths for the amount columns.
Imports AccWin.AccTools
Imports AccWinData
Imports AccWinData.dsReports

Public Class BalanceUpShow
    Inherits AccWin.AccTools.BaseFormRad

    ''' <summary>
    ''' Panel whose controls hold the report options. Balance_Load and LoadBalanceData read it, and
    ''' printing is handed back to it, so it must be set before Load runs.
    ''' </summary>
    Private _BalanceForm As BalanceUpPanel

    ''' <summary>
    ''' Holds the opening-balance rows in six-column mode. It is cleared before each fill so that
    ''' rows from an earlier account do not carry over.
    ''' </summary>
    Private dsMainInitial As New AccWinData.dsReports
    Private dtTemp As New AccBalanceReportDataTable
    Private dtTemp2 As New AccBalanceReportDataTable
    Private dtTemp3 As New AccBalanceReportDataTable
    Private dtTemp4 As New AccBalanceReportDataTable
    ' The print right of the report type loaded, which the paint handler applies again.
    Private PrintAllowed As Boolean

    Public Sub New()
        InitializeComponent()
        ' Events raised by the ledger panel are passed on through this form's own ShowDocument
        ' event.
        AddHandler frmLedgerPanel.ShowDocument, AddressOf frmBalanceShow_ShowDocument
    End Sub

    Private Sub grdMain_ColumnWidthChanged(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) _
                                Handles grdMainNoAutoSize.ColumnWidthChanged

        ' A width of 10 or less is not copied to the other amount columns.
        If e.Column.Width <= 10 Then Exit Sub
        ' Only the six amount columns are kept in step. Other columns, such as code and title,
        ' size on their own.
        If Not (e.Column Is dgcCredit) AndAlso _
            Not (e.Column Is dgcDebit) AndAlso _
            Not (e.Column Is dgcFirstCredit) AndAlso _
            Not (e.Column Is dgcFirstDebit) AndAlso _
            Not (e.Column Is dgcRemCredit) AndAlso _
            Not (e.Column Is dgcRemDebit) _
                Then
            Exit Sub
        End If
        ' Each amount column whose width is above zero takes the new width. For example, dragging
        ' Debit to 120 sets the other five to 120. Setting a width raises this event again for
        ' that column, but each column then already equals the new width, so the inequality tests
        ' stop the chain.
        If dgcDebit.Width > 0 AndAlso dgcDebit.Width <> e.Column.Width Then dgcDebit.Width = e.Column.Width
        If dgcCredit.Width > 0 AndAlso dgcCredit.Width <> e.Column.Width Then dgcCredit.Width = e.Column.Width
        If dgcFirstDebit.Width > 0 AndAlso dgcFirstDebit.Width <> e.Column.Width Then dgcFirstDebit.Width = e.Column.Width
        If dgcFirstCredit.Width > 0 AndAlso dgcFirstCredit.Width <> e.Column.Width Then dgcFirstCredit.Width = e.Column.Width
        If dgcRemDebit.Width > 0 AndAlso dgcRemDebit.Width <> e.Column.Width Then dgcRemDebit.Width = e.Column.Width
        If dgcRemCredit.Width > 0 AndAlso dgcRemCredit.Width <> e.Column.Width Then dgcRemCredit.Width = e.Column.Width

    End Sub
    Private Sub grdMain_Paint(ByVal sender As Object, _
                          ByVal e As System.Windows.Forms.PaintEventArgs) _
                        Handles grdMainNoAutoSize.Paint
        ' Buttons that act on a row are enabled when the view has rows and the grid has a current
        ' row.
        If dsMain.AccBalanceReport.DefaultView.Count > 0 AndAlso _
            grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso _
            grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            ' A filter can shrink the view below the current index. With index 30 and a filter
            ' leaving 12 rows, the index is pulled back to 11.
            If grdMainNoAutoSize.CurrentRowIndex >= dsMain.AccBalanceReport.DefaultView.Count Then _
                grdMainNoAutoSize.CurrentRowIndex = dsMain.AccBalanceReport.DefaultView.Count - 1
            ' Print follows the right computed for the loaded report type, not simply True.
            btnPrint.Enabled = PrintAllowed
            btnSelect.Enabled = True
            ' Show-document depends on the bit with value 2 in the user's Document access.
            btnShowDoc.Enabled = (AccTools.PublicValues.CurUser.Access.Document And 2) > 0
        Else
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False
        End If
    End Sub

    Private Sub grdMain_KeyPress(ByVal sender As Object, _
                           ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                         Handles grdMainNoAutoSize.KeyPress
        ' Typing a letter or digit in the grid moves focus to the search box and starts the search
        ' with that character. The caret goes to the end so the next keystrokes append.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            txtSearch.Focus()
            txtSearch.Text = e.KeyChar
            txtSearch.SelectionStart = txtSearch.Text.Length
        ElseIf e.KeyChar = Chr(8) Then
            txtSearch.Focus()
            txtSearch.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Running totals written by AfterLoad. The credit total is not kept here; AfterLoad holds it
    ''' in its local ByCurRow.
    ''' </summary>
    Private LastDebitSum, LastRemDebitSum, LastRemCreditSum As Decimal


    ''' <summary>
    ''' Totals the view from its first row down to and including EndRow, in view order, and writes
    ''' the sums and the net remainder to the summary labels. It uses the same leaf rule as
    ''' AfterLoad but leaves the Last sum fields untouched.
    ''' </summary>
    Private Sub SumUpTo(ByVal EndRow As AccBalanceReportRow)
        Dim dr As AccBalanceReportRow
        Dim DebitSum As Decimal = 0
        Dim CreditSum As Decimal = 0

        Dim RemDebitSum As Decimal = 0
        Dim RemCreditSum As Decimal = 0

        Dim rv As DataRowView
        For Each rv In dsMain.AccBalanceReport.DefaultView
            dr = rv.Row

            ' A row counts only if no row in the table has a code that starts with this row's
            ' trimmed code followed by a hyphen wrapped in ChrW(8234) and ChrW(8235). Rows that
            ' another row's code extends in this way are left out, so amounts already spread over
            ' such extending rows are not added twice.
            If dsMain.AccBalanceReport.Select("AccCode Like '" & dr.AccCode.Trim & ChrW(8234) & "-" & ChrW(8235) & "%' ").Length = 0 Then
                DebitSum += dr.Debit + dr.FirstDebit
                CreditSum += dr.Credit + dr.FirstCredit
                RemDebitSum += dr.RemDebit
                RemCreditSum += dr.RemCredit
            End If
            If dr Is EndRow Then Exit For
        Next

        lblDebitSum.Value = DebitSum
        lblCreditSum.Value = CreditSum
        lblDebitRemSum.Value = RemDebitSum
        lblCreditRemSum.Value = RemCreditSum
        ' The net goes on one side only. Debit 900 and credit 400 give a debit remainder of 500
        ' and a credit remainder of 0; equal sums give 0 on both.
        If DebitSum > CreditSum Then
            lblDebitRem.Value = DebitSum - CreditSum
            lblCreditRem.Value = 0
        Else
            lblCreditRem.Value = CreditSum - DebitSum
            lblDebitRem.Value = 0
        End If

    End Sub

    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, _
                                                          ByVal e As System.EventArgs) _
                                   Handles grdMainNoAutoSize.CurrentCellChanged
        ' Nothing is updated until the form is created and visible, or while the view is empty or
        ' has no current row.
        If Not Me.Created OrElse Not Me.Visible Then Exit Sub
        If grdMainNoAutoSize.CurrentRowIndex < 0 Then Exit Sub
        If dsMain.AccBalanceReport.DefaultView.Count <= 0 Then
            Exit Sub
        Else
            If dsMain.AccBalanceReport.DefaultView.Count <= 0 Then Exit Sub
            If grdMainNoAutoSize.CurrentRow Is Nothing OrElse grdMainNoAutoSize.CurrentRowIndex < 0 Then
                Exit Sub
            End If
        End If

        ' The position is the 1-based current index. The total is the table's Count, which
        ' includes rows a filter hides.
        lblItem.Text = grdMainNoAutoSize.CurrentRowIndex + 1 & " از " & dsMain.AccBalanceReport.Count

    End Sub
    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As AccTools.azDataGridViw.AccGridRowSelectedEvent) _
        Handles grdMainNoAutoSize.RowSelected
        ' With no event data, the selection totals are rebuilt from every row whose Selected
        ' column is true.
        If e Is Nothing Then
            lblSelDebitSum.Value = 0
            lblSelCreditSum.Value = 0
            Dim drs As DataRow() = dsMain.AccBalanceReport.Select("Selected")
            For i As Integer = 0 To drs.Length - 1
                Dim dr As AccBalanceReportRow = drs(i)
                lblSelDebitSum.Value += dr.Debit + dr.FirstDebit
                lblSelCreditSum.Value += dr.Credit + dr.FirstCredit
            Next
        Else
            ' With event data, the totals change by this one row. When Action is True its amounts
            ' are subtracted, otherwise they are added, so the totals stay right without a rescan.
            Dim dr As AccBalanceReportRow = e.Row
            If e.Action Then
                lblSelDebitSum.Value -= dr.Debit + dr.FirstDebit
                lblSelCreditSum.Value -= dr.Credit + dr.FirstCredit
            Else
                lblSelDebitSum.Value += dr.Debit + dr.FirstDebit
                lblSelCreditSum.Value += dr.Credit + dr.FirstCredit
            End If
        End If
        BindingNavigatorCountItem.Text = grdMainNoAutoSize.SelectedCount
        ' Net of the selection. Selected debit 500 and credit 200 show a debit remainder of 300
        ' and a credit remainder of 0.
        If lblSelDebitSum.Value > lblSelCreditSum.Value Then
            lblSelDebitRem.Value = lblSelDebitSum.Value - lblSelCreditSum.Value
            lblSelCreditRem.Value = 0
        Else
            lblSelDebitRem.Value = 0
            lblSelCreditRem.Value = lblSelCreditSum.Value - lblSelDebitSum.Value
        End If

        ' The selection panel appears only while the selected sums are not both zero. Hiding it
        ' also clears a row filter (see pnlSelectionSum_VisibleChanged).
        pnlSelectionSum.Visible = (lblSelDebitSum.Value + lblSelCreditSum.Value) <> 0

    End Sub

    Private Sub grdMain_DoubleClick(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) _
                                    Handles grdMainNoAutoSize.DoubleClick
        ' Double-click does nothing when combined reports are in use.
        If AccToolsSettings.UseCombinedReports Then Exit Sub
        If sender Is grdMainNoAutoSize Then
            Dim hti As DataGridView.HitTestInfo = grdMainNoAutoSize.HitTest( _
                                                grdMainNoAutoSize.PointToClient(MousePosition).X, grdMainNoAutoSize.PointToClient(MousePosition).Y)
            ' On the grid, only a double-click on a cell counts, and not on the Selected checkbox
            ' column, so ticking a row does not also open it.
            If hti.Type <> DataGridViewHitTestType.Cell OrElse _
                grdMainNoAutoSize.Columns(hti.ColumnIndex).DataPropertyName.ToLower = "selected" Then Exit Sub
        End If
        btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Callers must use this overload rather than the base Show, because Balance_Load reads
    ''' _BalanceForm.
    ''' </summary>
    Public Shadows Sub Show(ByVal ParentForm As BalanceUpPanel)
        _BalanceForm = ParentForm
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Same rule as Show: the panel is stored before the dialog loads.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal ParentForm As BalanceUpPanel) As DialogResult
        _BalanceForm = ParentForm
        Return MyBase.ShowDialog()
    End Function

    Private Sub BalanceShow_Activated(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles MyBase.Activated

        ' The title column takes the form width left over after the other visible columns, but
        ' never less than its minimum width (a width below it is refused). The hidden ID column is
        ' not counted.
        dgcTitle.Width = Math.Max(dgcTitle.MinimumWidth, Me.Width - (dgcSelected.Width + _
                                     dgcCode.Width + _
                                     dgcCredit.Width + _
                                     dgcDebit.Width + _
                                     dgcRemCredit.Width + _
                                     dgcRemDebit.Width + _
                                     dgcFirstCredit.Width + _
                                     dgcFirstDebit.Width) - 0)

        ' The grid takes focus so keyboard navigation and type-to-search work at once.
        grdMainNoAutoSize.Focus()
    End Sub

    Private Sub LoadBalanceData()
        Call FenletorLib.AzMsgBox.ShowUnderConstruction()
    End Sub

    ''' <summary>
    ''' Loads the report rows for one account row acRow into ds, using the panel's options. Each
    ''' call sets every parameter it uses again, so Balance_Load can call it once per account in a
    ''' loop. Rows are added to ds.AccBalanceReport and then pruned by the account-list and
    ''' standard-report rules at the end.
    ''' </summary>
    Private Sub LoadBalanceData(ByVal acRow As DataRow, ByRef ds As dsReports)
        Dim bf As BalanceUpPanel = _BalanceForm
        ' The grid is detached while the table is refilled. Balance_Load binds it to the view
        ' again after loading.
        grdMainNoAutoSize.DataSource = Nothing

        ' The default filters, greater than -1, accept any non-negative cost center or project.
        ' They are narrowed only when the configuration shows that dimension.
        Dim csFilter As String = "CostCenter > -1"
        Dim prFilter As String = "Project > -1"
        If AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter Then
            ' The two radio buttons choose "has a value" (greater than 0) or "has none" (equal to
            ' 0). Otherwise a from/to selection picks one ID or an "in" list of IDs found between
            ' the two codes.
            If bf.rbCostCenterDar.Checked Then
                csFilter = "CostCenter > 0"
            ElseIf bf.rbCostCenterNaDar.Checked Then
                csFilter = "CostCenter = 0"
            ElseIf bf.acCostCenterFrom.SelectedRow IsNot Nothing Then
                If bf.acCostCenterTo.SelectedRow Is Nothing Then
                    csFilter = "CostCenter = " & bf.acCostCenterFrom.SelectedRow("ID")
                Else
                    csFilter = "CostCenter in (" & _
                        SharedData.FindCostCenterIDs(CStr(bf.acCostCenterFrom.SelectedRow("Code")), _
                                                    CStr(bf.acCostCenterTo.SelectedRow("Code"))) & ")"
                End If
            End If
        End If

        If AccTools.SharedData.AppConfig.DefDocument.ShowProject Then
            If bf.rbProjectDar.Checked Then
                prFilter = "Project > 0"
            ElseIf bf.rbProjectNaDar.Checked Then
                prFilter = "Project = 0"
            ElseIf bf.acProjectFrom.SelectedRow IsNot Nothing Then
                If bf.acProjectTo.SelectedRow Is Nothing Then
                    prFilter = "Project = " & bf.acProjectFrom.SelectedRow("ID")
                Else
                    prFilter = "Project in (" & _
                        SharedData.FindProjectIDs(CStr(bf.acProjectFrom.SelectedRow("Code")), _
                                                       CStr(bf.acProjectTo.SelectedRow("Code"))) & ")"
                End If
            End If
        End If

        ' The account code and title are shown only when one account is chosen on the panel. In
        ' the per-account loops of Balance_Load they stay blank.
        If bf.acAccount.SelectedRow IsNot Nothing Then
            lblAccCode.Text = CStr(acRow("Code"))
            lblAccTitle.Text = CStr(acRow("Title"))
        Else
            lblAccCode.Text = ""
            lblAccTitle.Text = ""
        End If

        ' Each report type sets the print right from its own bit in the user's Reports access,
        ' plus the titles. DetailTotal and the three Deep types share one bit.
        If bf.rbTypeControlTotal.Checked Then
            btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 2097152) > 0
            lblTitle.Text = "تـــراز دفتـــر کــل از معین"
            lblAccType.Text = "حساب معین:"
        ElseIf bf.rbTypeDetailControl.Checked Then
            btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 8388608) > 0
            lblTitle.Text = "تـــراز دفتـــر معین از تفصیلی"
            lblAccType.Text = "حساب معین:"
        ElseIf bf.rbTypeDetailTotal.Checked Then
            btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 33554432) > 0
            lblTitle.Text = "تـــراز دفتــر کــل از تفصیلی"
            lblAccType.Text = "حساب تفصیلی:"
        ElseIf bf.rbTypeDeepDetail.Checked Then
            btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 33554432) > 0
            lblTitle.Text = "تـــراز دفتــر تفصیلی از جـزء"
            lblAccType.Text = "حساب جزء:"
        ElseIf bf.rbTypeDeepControl.Checked Then
            btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 33554432) > 0
            lblTitle.Text = "تـــراز دفتــر معین از جـزء"
            lblAccType.Text = "حساب جزء:"
        ElseIf bf.rbTypeDeepTotal.Checked Then
            btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 33554432) > 0
            lblTitle.Text = "تـــراز دفتــر کــل از جـزء"
            lblAccType.Text = "حساب جزء:"
        End If
        PrintAllowed = btnPrint.Enabled


        ' Date mode and all-records mode both show date bounds and send @ByDate 1. Document-number
        ' mode shows the number bounds and sends 0.
        If bf.rbByDate.Checked OrElse bf.rbByAll.Checked Then
            lblFrom.Text = "از تاریخ: "
            lblTo.Text = "تا تاریخ: "
            lblFromValue.Text = bf.txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            lblToValue.Text = bf.txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")

            daBalanceUpReport.SelectCommand.Parameters.Item("@ByDate").Value = 1
            daBalanceUpReportInitial.SelectCommand.Parameters.Item("@ByDate").Value = 1
        Else
            lblFrom.Text = "از سند:"
            lblTo.Text = "تا سند:"
            lblFromValue.Text = CStr(bf.txtDocFrom.Value)
            lblToValue.Text = CStr(bf.txtDocTo.Value)

            daBalanceUpReport.SelectCommand.Parameters.Item("@ByDate").Value = 0
            daBalanceUpReportInitial.SelectCommand.Parameters.Item("@ByDate").Value = 0
        End If

        Dim WithSum As Boolean = bf.cbShowSum.Checked

        ' Both the date bounds and the document-number bounds are passed in every mode; only
        ' @ByDate differs between the modes.
        daBalanceUpReport.SelectCommand.Parameters.Item("@StartDate").Value = bf.txtDateFrom.DateValue.GeorgianValue
        ' The end bound passed is the chosen end day plus 86399.9 seconds, that is 23:59:59.9 on
        ' that day, the end of the day.
        daBalanceUpReport.SelectCommand.Parameters.Item("@EndDate").Value = bf.txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
        daBalanceUpReport.SelectCommand.Parameters.Item("@StartNum").Value = bf.txtDocFrom.Value
        daBalanceUpReport.SelectCommand.Parameters.Item("@EndNum").Value = bf.txtDocTo.Value
        daBalanceUpReportInitial.SelectCommand.Parameters.Item("@StartDate").Value = bf.txtDateFrom.DateValue.GeorgianValue
        daBalanceUpReportInitial.SelectCommand.Parameters.Item("@EndDate").Value = bf.txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
        daBalanceUpReportInitial.SelectCommand.Parameters.Item("@StartNum").Value = bf.txtDocFrom.Value
        daBalanceUpReportInitial.SelectCommand.Parameters.Item("@EndNum").Value = bf.txtDocTo.Value

        ' @UseNote is set only on the main adapter.
        If Not bf.cbNote.Checked Then
            daBalanceUpReport.SelectCommand.Parameters.Item("@UseNote").Value = 0
        Else
            daBalanceUpReport.SelectCommand.Parameters.Item("@UseNote").Value = 1

        End If

        ' The flag is inverted: a ticked Permanent box sends 0, an unticked one sends 1, to both
        ' adapters.
        If bf.cbPermanent.Checked Then
            daBalanceUpReport.SelectCommand.Parameters.Item("@UsePermanent").Value = 0
            daBalanceUpReportInitial.SelectCommand.Parameters.Item("@UsePermanent").Value = 0
        Else
            daBalanceUpReport.SelectCommand.Parameters.Item("@UsePermanent").Value = 1
            daBalanceUpReportInitial.SelectCommand.Parameters.Item("@UsePermanent").Value = 1
        End If

        ' In six-column mode the main query is told not to use initial amounts. Those come from
        ' the second adapter and are merged into FirstDebit and FirstCredit by CombineTables.
        If Not bf.cbInitial.Checked OrElse bf.cb6Col.Checked Then
            daBalanceUpReport.SelectCommand.Parameters.Item("@UseInitial").Value = 0
        Else
            daBalanceUpReport.SelectCommand.Parameters.Item("@UseInitial").Value = 1
        End If

        ' @UseFinal is set only on the main adapter.
        If Not bf.cbTerminator.Checked Then
            daBalanceUpReport.SelectCommand.Parameters.Item("@UseFinal").Value = 0
        Else
            daBalanceUpReport.SelectCommand.Parameters.Item("@UseFinal").Value = 1
        End If


        daBalanceUpReport.SelectCommand.Connection = AccTools.SharedData.MainConnection
        daBalanceUpReportInitial.SelectCommand.Connection = AccTools.SharedData.MainConnection

        ' All three ID parameters are reset to 0, so only the one chosen below is non-zero. This
        ' also clears an ID left over from the previous call in the loops.
        daBalanceUpReport.SelectCommand.Parameters("@ControlID").Value = 0
        daBalanceUpReport.SelectCommand.Parameters("@DetailID1").Value = 0
        daBalanceUpReport.SelectCommand.Parameters("@DetailID2").Value = 0

        daBalanceUpReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
        daBalanceUpReportInitial.SelectCommand.Parameters("@DetailID1").Value = 0
        daBalanceUpReportInitial.SelectCommand.Parameters("@DetailID2").Value = 0

        ' The report type picks which ID parameter receives acRow's ID and which column the rows
        ' are grouped by. For example, ControlTotal sets @ControlID and groups by TotalID, while
        ' DeepDetail sets @DetailID2 and groups by DetailID1.
        If bf.rbTypeControlTotal.Checked Then
            daBalanceUpReport.SelectCommand.Parameters("@ControlID").Value = acRow("ID")
            daBalanceUpReport.SelectCommand.Parameters("@GroupBy").Value = "TotalID"

            daBalanceUpReportInitial.SelectCommand.Parameters("@ControlID").Value = acRow("ID")
            daBalanceUpReportInitial.SelectCommand.Parameters("@GroupBy").Value = "TotalID"
        ElseIf bf.rbTypeDetailControl.Checked Then
            daBalanceUpReport.SelectCommand.Parameters("@DetailID1").Value = acRow("ID")
            daBalanceUpReport.SelectCommand.Parameters("@GroupBy").Value = "ControlID"

            daBalanceUpReportInitial.SelectCommand.Parameters("@DetailID1").Value = acRow("ID")
            daBalanceUpReportInitial.SelectCommand.Parameters("@GroupBy").Value = "ControlID"
        ElseIf bf.rbTypeDetailTotal.Checked Then
            daBalanceUpReport.SelectCommand.Parameters("@DetailID1").Value = acRow("ID")
            daBalanceUpReport.SelectCommand.Parameters("@GroupBy").Value = "TotalID"

            daBalanceUpReportInitial.SelectCommand.Parameters("@DetailID1").Value = acRow("ID")
            daBalanceUpReportInitial.SelectCommand.Parameters("@GroupBy").Value = "TotalID"
        ElseIf bf.rbTypeDeepDetail.Checked Then
            daBalanceUpReport.SelectCommand.Parameters("@DetailID2").Value = acRow("ID")
            daBalanceUpReport.SelectCommand.Parameters("@GroupBy").Value = "DetailID1"

            daBalanceUpReportInitial.SelectCommand.Parameters("@DetailID2").Value = acRow("ID")
            daBalanceUpReportInitial.SelectCommand.Parameters("@GroupBy").Value = "DetailID1"
        ElseIf bf.rbTypeDeepControl.Checked Then
            daBalanceUpReport.SelectCommand.Parameters("@DetailID2").Value = acRow("ID")
            daBalanceUpReport.SelectCommand.Parameters("@GroupBy").Value = "ControlID"

            daBalanceUpReportInitial.SelectCommand.Parameters("@DetailID2").Value = acRow("ID")
            daBalanceUpReportInitial.SelectCommand.Parameters("@GroupBy").Value = "ControlID"
        ElseIf bf.rbTypeDeepTotal.Checked Then
            daBalanceUpReport.SelectCommand.Parameters("@DetailID2").Value = acRow("ID")
            daBalanceUpReport.SelectCommand.Parameters("@GroupBy").Value = "TotalID"

            daBalanceUpReportInitial.SelectCommand.Parameters("@DetailID2").Value = acRow("ID")
            daBalanceUpReportInitial.SelectCommand.Parameters("@GroupBy").Value = "TotalID"
        End If

        ' The filters travel as text parameters, not as part of the command text.
        daBalanceUpReport.SelectCommand.Parameters("@CostCenterFilter").Value = csFilter
        daBalanceUpReport.SelectCommand.Parameters("@ProjectFilter").Value = prFilter

        ' Fill adds the results to rows already in the table; it does not replace them. In the
        ' Balance_Load loops, each account's rows therefore pile up in the same table.
        daBalanceUpReport.Fill(ds.AccBalanceReport)


        ' Six-column mode fetches the opening amounts for the same account and filters, then
        ' merges them into the main rows.
        If bf.cb6Col.Checked Then
            dsMainInitial.AccBalanceReport.Clear()

            daBalanceUpReportInitial.SelectCommand.Parameters.Item("@CostCenterFilter").Value = csFilter
            daBalanceUpReportInitial.SelectCommand.Parameters.Item("@ProjectFilter").Value = prFilter
            daBalanceUpReportInitial.Fill(dsMainInitial.AccBalanceReport)

            CombineTables(ds.AccBalanceReport, dsMainInitial.AccBalanceReport)
        End If


        ' Any account in the shared account list with a null RemSumCredit has every report row
        ' whose code begins with its code removed. This is a prefix match, so the rows below that
        ' code are removed too.
        Dim dr As dsAccounts.AccListRow
        Dim acs As dsAccounts.AccListRow() = _
                AccTools.SharedData.dsoAccounts.AccList.Select("RemSumCredit is Null")
        If acs.Length > 0 Then
            For Each dr In acs
                Dim brs As DataRow() = ds.AccBalanceReport.Select( _
                                "AccCode Like '" & dr.Code & "%'")
                Dim br As AccBalanceReportRow
                For Each br In brs
                    ds.AccBalanceReport.RemoveAccBalanceReportRow(br)
                Next
            Next
        End If


        ' With the standard balance setting, only Level 1 rows are kept. DoEvents keeps the window
        ' responsive during the removals.
        If AccTools.SharedData.AppConfig.Global.StandardBalancReport Then
            Dim fdr As AccBalanceReportRow

            Dim rs As AccBalanceReportRow()
            rs = ds.AccBalanceReport.Select("Level > 1")
            If rs IsNot Nothing Then
                For Each fdr In rs
                    System.Windows.Forms.Application.DoEvents()
                    ds.AccBalanceReport.RemoveAccBalanceReportRow(fdr)
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Merges the opening-balance table into the main one, matching rows on both AccID and AccCode.
    ''' A matched row gets the opening amounts in FirstDebit and FirstCredit and has its remainder
    ''' netted with the opening remainder. An unmatched opening row is added as a new row.
    ''' BeginLoadData and EndLoadData bracket the loop so the table's notifications and index upkeep
    ''' are held until the merge ends.
    ''' </summary>
    Public Shared Sub CombineTables(ByVal dtMain As AccBalanceReportDataTable, ByVal dtInitial As AccBalanceReportDataTable)
        Dim Matches As AccBalanceReportRow()
        Dim InitialRow As AccBalanceReportRow
        dtMain.BeginLoadData()

        For Each InitialRow In dtInitial
            System.Windows.Forms.Application.DoEvents()
            ' Opening rows with neither a positive debit nor a positive credit are skipped.
            If InitialRow.Credit <= 0 AndAlso InitialRow.Debit <= 0 Then Continue For
            Matches = dtMain.Select("AccID=" & InitialRow.AccID & _
                                   " AND AccCode='" & InitialRow.AccCode & "'")
            If Matches.Length > 0 Then
                ' The opening debit passes through CLng before it is stored; the credit is stored
                ' as is.
                Matches(0).FirstDebit = CLng(InitialRow.Debit)
                Matches(0).FirstCredit = InitialRow.Credit
                ' Remainders on the same side are added; remainders on opposite sides are netted
                ' onto the larger side. For example, main RemDebit 100 against opening RemCredit
                ' 150 gives RemCredit 50 and RemDebit 0. When the main row has no remainder, the
                ' opening remainders are copied over.
                If Matches(0).RemCredit > 0 AndAlso InitialRow.RemCredit > 0 Then
                    Matches(0).RemCredit += InitialRow.RemCredit
                ElseIf Matches(0).RemDebit > 0 AndAlso InitialRow.RemDebit > 0 Then
                    Matches(0).RemDebit += InitialRow.RemDebit
                ElseIf Matches(0).RemDebit > 0 Then
                    If Matches(0).RemDebit >= InitialRow.RemCredit Then
                        Matches(0).RemDebit -= InitialRow.RemCredit
                    Else
                        Matches(0).RemCredit = InitialRow.RemCredit - Matches(0).RemDebit
                        Matches(0).RemDebit = 0
                    End If
                ElseIf Matches(0).RemCredit > 0 Then
                    If Matches(0).RemCredit >= InitialRow.RemDebit Then
                        Matches(0).RemCredit -= InitialRow.RemDebit
                    Else
                        Matches(0).RemDebit = InitialRow.RemDebit - Matches(0).RemCredit
                        Matches(0).RemCredit = 0
                    End If
                Else
                    Matches(0).RemDebit = InitialRow.RemDebit
                    Matches(0).RemCredit = InitialRow.RemCredit
                End If
            Else
                ' A new row carries the opening amounts and remainders with zeros in the other
                ' amount positions. Its fore and back colours are set to null.
                Dim ndr As AccBalanceReportRow = dtMain.AddAccBalanceReportRow(0, 0, InitialRow.RemDebit, InitialRow.RemCredit, InitialRow.AccID, InitialRow.Title, InitialRow.Selected, InitialRow.AccCode, InitialRow.ReportCount, InitialRow.Level, CLng(InitialRow.Debit), InitialRow.Credit, 0, 0)
                ndr.SetForeColorNull()
                ndr.SetBackColorNull()
            End If
        Next
        dtMain.EndLoadData()
    End Sub

    ''' <summary>
    ''' Builds the whole report at load time. It applies formats, colours and the saved column
    ''' widths, loads the rows for one account or for all accounts, sorts and totals the view, binds
    ''' the grid and sizes the columns. It needs _BalanceForm, which is set by the Show and
    ''' ShowDialog overloads.
    ''' </summary>
    Private Sub Balance_Load(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        ' The wait cursor is set back to the default near the end of this method.
        Cursor = Cursors.WaitCursor
        Dim NumFormat As String = Common.NumberFormat()
        dgcDebit.DefaultCellStyle.Format = NumFormat
        dgcCredit.DefaultCellStyle.Format = NumFormat
        dgcFirstDebit.DefaultCellStyle.Format = NumFormat
        dgcFirstCredit.DefaultCellStyle.Format = NumFormat
        dgcRemDebit.DefaultCellStyle.Format = NumFormat
        dgcRemCredit.DefaultCellStyle.Format = NumFormat
        dgcTitle.DefaultCellStyle.WrapMode = IIf(SharedData.AppConfig.Global.UseMultilineDescription, _
                                                 DataGridViewTriState.True, DataGridViewTriState.False)


        ' Layout is suspended while the colours and widths are applied, then resumed once.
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

        ' The six amount columns share one saved width, written back in FormClosing.
        dgcCredit.Width = My.Settings.NumberColumnWidth
        dgcDebit.Width = My.Settings.NumberColumnWidth
        dgcFirstCredit.Width = My.Settings.NumberColumnWidth
        dgcFirstDebit.Width = My.Settings.NumberColumnWidth
        dgcRemCredit.Width = My.Settings.NumberColumnWidth
        dgcRemDebit.Width = My.Settings.NumberColumnWidth
        dgcCode.Width = My.Settings.AccCodeColumnWidth

        grdMainNoAutoSize.ResumeLayout()


        lblCoName.Text = AccTools.SharedData.AppConfig.Company.Title

        lblAccCode.Visible = True
        lblAccCodeLabel.Visible = True
        lblAccTitle.Visible = True
        lblAccType.Visible = True

        If AccToolsSettings.UseCombinedReports Then
            LoadBalanceData()
        Else
            With _BalanceForm
                ' With one account chosen, a single load fills the table. Otherwise the load runs
                ' for every control account (ControlTotal) or every detail account (the other
                ' types).
                If .acAccount.SelectedRow IsNot Nothing Then
                    LoadBalanceData(.acAccount.SelectedRow, dsMain)
                ElseIf .rbTypeControlTotal.Checked Then
                    Dim cnt As Integer = 0
                    Dim acr As dsAccounts.AccControlRow
                    For Each acr In AccTools.SharedData.dsoAccounts.AccControl
                        LoadBalanceData(acr, dsMain)
                        Dim DR As dsReports.AccBalanceReportRow, r As dsReports.AccBalanceReportRow
                        ' Fill accepts changes, so freshly loaded rows are Unchanged. The header
                        ' rows added earlier are Added, and earlier rows became Modified when
                        ' their Level was set. Selecting Unchanged rows therefore returns just the
                        ' current account's rows.
                        If dsMain.AccBalanceReport.Select("", "", DataViewRowState.Unchanged).Length > 0 Then
                            cnt += 1
                            ' The header row gets the next level and its rows the level after it.
                            ' The first account with data uses levels 1 and 2, the next uses 3 and
                            ' 4, so sorting by Level keeps each header directly above its own
                            ' rows.
                            r = dsMain.AccBalanceReport.AddAccBalanceReportRow(0, 0, 0, 0, acr.ID, acr.Title, False, acr.Code, 0, cnt, 0, 0, 0, AccToolsSettings.ListSelectionColor4.ToArgb)
                            r.SetBackColorNull()
                            cnt += 1
                            For Each DR In dsMain.AccBalanceReport.Select("", "", DataViewRowState.Unchanged)
                                DR.Level = cnt
                                r.Debit += DR.Debit
                                r.Credit += DR.Credit
                            Next
                            ' The header's remainder is credit minus debit, moved to the debit
                            ' side when negative. Debit 700 and credit 400 give -300, so RemDebit
                            ' becomes 300 and RemCredit 0.
                            r.RemCredit = r.Credit - r.Debit
                            If r.RemCredit < 0 Then
                                r.RemDebit = -r.RemCredit
                                r.RemCredit = 0
                            End If
                        End If
                    Next
                Else
                    Dim cnt As Integer = 0
                    Dim acr As dsAccounts.AccDetailRow
                    ' Same grouping as the control-account loop, here over the detail accounts.
                    For Each acr In AccTools.SharedData.dsoAccounts.AccDetail
                        LoadBalanceData(acr, dsMain)
                        Dim DR As dsReports.AccBalanceReportRow, r As dsReports.AccBalanceReportRow
                        If dsMain.AccBalanceReport.Select("", "", DataViewRowState.Unchanged).Length > 0 Then
                            cnt += 1
                            r = dsMain.AccBalanceReport.AddAccBalanceReportRow(0, 0, 0, 0, acr.ID, acr.Title, False, acr.Code, 0, cnt, 0, 0, 0, AccToolsSettings.ListSelectionColor4.ToArgb)
                            r.SetBackColorNull()
                            cnt += 1
                            For Each DR In dsMain.AccBalanceReport.Select("", "", DataViewRowState.Unchanged)
                                DR.Level = cnt
                                r.Debit += DR.Debit
                                r.Credit += DR.Credit
                            Next
                            r.RemCredit = r.Credit - r.Debit
                            If r.RemCredit < 0 Then
                                r.RemDebit = -r.RemCredit
                                r.RemCredit = 0
                            End If
                        End If
                    Next
                End If
            End With
        End If
        ' The view is sorted by Level and then AccCode. The totals in AfterLoad follow this order.
        dsMain.AccBalanceReport.DefaultView.Sort = "Level, AccCode"
        ' Totals are computed before the grid is bound to the view.
        AfterLoad()
        grdMainNoAutoSize.DataSource = dsMain.AccBalanceReport.DefaultView
        ' The opening columns are shown only in six-column mode and take the debit column's width.
        ' Otherwise they shrink to their minimum and are hidden.
        If _BalanceForm.cb6Col.Checked Then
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

        ' Moving to the last row starts the user at the end of the report.
        grdMainNoAutoSize.MoveLast()

        Cursor = Cursors.Default

        WindowState = FormWindowState.Maximized
        ' The title column is sized here directly because the form has just been maximized.
        BalanceShow_Activated(Nothing, Nothing)

    End Sub

    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.KeyEventArgs) _
                                Handles grdMainNoAutoSize.EnterPressed
        ' Enter acts like the show-document button, but only while that button is enabled.
        If btnShowDoc.Enabled Then btnShowDoc_Click(sender, Nothing)
    End Sub

    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private frmLedgerPanel As New LedgerPanel
    Private Sub frmBalanceShow_ShowDocument(ByVal sender As Object, _
                                         ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    Private frmSearch As New BalanceSearch

    Private Sub btnShowDoc_Click(ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles btnShowDoc.Click
    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Selecting is done by sending the Insert key to the grid, which ticks the current row.
        grdMainNoAutoSize.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Printing is done by the panel, which receives the current sort and the description's
        ' RTF.
        _BalanceForm.PrintReport(btnPrint, dsMain.AccBalanceReport.DefaultView.Sort, txtDescrition.Rtf)
    End Sub

    Private Sub miShowDoc_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnShowSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        ' Toggles the view between all rows and the ticked rows. If a search filter is active, the
        ' filter text is not empty, so a click clears it instead.
        If dsMain.AccBalanceReport.DefaultView.RowFilter = "" Then
            dsMain.AccBalanceReport.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.AccBalanceReport.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If

    End Sub

    Private Sub BindingNavigator1_RefreshItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigator1.RefreshItems
        ' The navigator buttons move among selected rows, not the binding position, so they are
        ' forced back to enabled whenever the navigator refreshes them.
        BindingNavigatorMoveFirstItem.Enabled = True
        BindingNavigatorMovePreviousItem.Enabled = True
        BindingNavigatorMoveNextItem.Enabled = True
        BindingNavigatorMoveLastItem.Enabled = True
        BindingNavigatorCountItem.Enabled = True
    End Sub


    Private Sub BindingNavigatorMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveFirstItem.Click
        grdMainNoAutoSize.MoveFirstSelected()
    End Sub

    Private Sub BindingNavigatorMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveLastItem.Click
        grdMainNoAutoSize.MoveLastSelected()
    End Sub

    Private Sub BindingNavigatorMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveNextItem.Click
        grdMainNoAutoSize.MoveNextSelected()
    End Sub

    Private Sub BindingNavigatorMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        grdMainNoAutoSize.MovePrevSelected()
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' An empty or blank search removes the filter. Otherwise a row matches if its title
        ' contains either normalised form of the text, or if any amount column, turned into a
        ' string, or the code contains the raw text.
        If txtSearch.Text.Trim <> "" Then
            ' The two normalised variants and the raw text all have single quotes doubled and like
            ' wildcards and brackets bracketed. Without that, such a character in the search text
            ' would break the RowFilter expression.
            Dim SearchText As String = EscapeLike(FenletorLib.Language.StandardText(txtSearch.Text.Trim, True, False))
            Dim SearchText2 As String = EscapeLike(FenletorLib.Language.StandardText(txtSearch.Text.Trim, True, True))
            Dim RawText As String = EscapeLike(txtSearch.Text.Trim)
            dsMain.AccBalanceReport.DefaultView.RowFilter = "Title like '%" & SearchText & "%' OR " & _
                "Title like '%" & SearchText2 & "%' OR " & _
                "Convert(Debit, 'System.String') like '%" & RawText & "%' " & _
                " OR Convert(Credit, 'System.String') like '%" & RawText & "%' " & _
                " OR Convert(RemDebit, 'System.String') like '%" & RawText & "%' " & _
                " OR Convert(RemCredit, 'System.String') like '%" & RawText & "%' " & _
                " OR AccCode like '%" & RawText & "%' "
        Else
            dsMain.AccBalanceReport.DefaultView.RowFilter = ""
        End If
    End Sub

    Private Sub btnUnselectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnselectAll.Click
        grdMainNoAutoSize.UnSelectAll()
    End Sub

    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        ' Exports the grid's rows under the given sheet title.
        grdMainNoAutoSize.Export("تراز", True, True)
    End Sub

    ''' <summary>
    ''' Sets the show-document caption from the current row, then totals the sorted view from the
    ''' top down to the current row, or to the end when there is none. The results go to the summary
    ''' labels and the Last sum fields.
    ''' </summary>
    Private Sub AfterLoad()
        Dim ByCurRow As Decimal = -1
        ' The computing label is shown only when the current index is above 500 and the label is
        ' not already visible.
        If grdMainNoAutoSize.CurrentRowIndex > 500 AndAlso Not lblComputing.Visible Then
            lblComputing.Visible = True
        Else
            lblComputing.Visible = False
        End If
        If dsMain.AccBalanceReport.DefaultView.Count > 0 Then
            Dim CurRow As AccBalanceReportRow
            CurRow = Nothing
            If grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
                CurRow = CType(CType(grdMainNoAutoSize.CurrentRow.DataBoundItem, DataRowView).Row, AccBalanceReportRow)
            End If
            If CurRow IsNot Nothing Then
                btnShowDoc.Text = "Enter: دفتر "
                ' The caption depends on how many hyphen-separated parts the code has. "1-01-003"
                ' has 3 parts and names the third level; codes with more than 4 parts keep the
                ' bare prefix.
                Select Case CurRow.AccCode.Split("-"c).Length
                    Case 1
                        btnShowDoc.Text &= "كل"
                    Case 2
                        btnShowDoc.Text &= "معین"
                    Case 3
                        btnShowDoc.Text &= "تفصیلی"
                    Case 4
                        btnShowDoc.Text &= "جزء"
                End Select
            Else
                btnShowDoc.Text = "Enter: تراز "
            End If

            ' ByCurRow holds the credit total and also serves as a flag. It stays at -1 only when
            ' the view is empty, and in that case the labels keep their previous values.
            ByCurRow = 0
            LastDebitSum = 0
            LastRemDebitSum = 0
            LastRemCreditSum = 0

            Dim d As DataRowView, rs As AccBalanceReportRow

            For Each d In dsMain.AccBalanceReport.DefaultView
                System.Windows.Forms.Application.DoEvents()
                rs = d.Row
                ' Same leaf rule as SumUpTo, so amounts already spread over rows that extend a
                ' code are not counted twice.
                If dsMain.AccBalanceReport.Select("AccCode Like '" & rs.AccCode.Trim & ChrW(8234) & "-" & ChrW(8235) & "%' ").Length = 0 Then
                    LastDebitSum += rs.Debit + rs.FirstDebit
                    ByCurRow += rs.Credit + rs.FirstCredit

                    LastRemDebitSum += rs.RemDebit
                    LastRemCreditSum += rs.RemCredit
                End If
                ' CurRow is Nothing when there is no current row, so the loop never exits early and
                ' every row in the view is summed.
                If rs Is CurRow Then Exit For
            Next
        End If

        If ByCurRow <> -1 Then
            lblDebitSum.Value = LastDebitSum
            lblCreditSum.Value = ByCurRow
            lblDebitRemSum.Value = LastRemDebitSum
            lblCreditRemSum.Value = LastRemCreditSum
            ' Debit 900 against credit 400 shows a debit remainder of 500 and a credit remainder
            ' of 0.
            If LastDebitSum > ByCurRow Then
                lblDebitRem.Value = LastDebitSum - ByCurRow
                lblCreditRem.Value = 0
            Else
                lblCreditRem.Value = ByCurRow - LastDebitSum
                lblDebitRem.Value = 0
            End If
            lblComputing.Visible = False
        End If

    End Sub

    Private Sub BalanceShow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The amount columns are kept equal by the width handler, so the debit column's width
        ' stands for all six.
        My.Settings.NumberColumnWidth = dgcDebit.Width
        My.Settings.AccCodeColumnWidth = dgcCode.Width
        My.Settings.Save()
    End Sub

    Private Sub btnCloseSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

    Private Sub miShowFull_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles miShowFull.Click
        ' Hides or shows the upper and lower panels together. The menu text is chosen from pnlUp's
        ' new state.
        pnlUp.Visible = Not pnlUp.Visible
        pnlDown.Visible = Not pnlDown.Visible
        miShowFull.Text = IIf(pnlUp.Visible, "نمایش تمام صفحه لیست", "نمایش عادی لیست")
    End Sub

    Private Sub miSaveExcel_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles miSaveExcel.Click
        btnSaveList_Click(sender, e)
    End Sub

    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        ' Hiding the selection panel removes any row filter, including a search filter, and resets
        ' the toggle button's text.
        If Not pnlSelectionSum.Visible AndAlso dsMain.AccBalanceReport.DefaultView.RowFilter <> "" Then
            dsMain.AccBalanceReport.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub
End Class
