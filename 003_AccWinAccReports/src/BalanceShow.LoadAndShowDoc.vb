' Shows a balance report grid, styles it on load and lets the user drill down from the current row
' or search within the rows. Load reads the source panel _BalanceForm and the company settings,
' formats and colours the labels and grid columns, then calls LoadData and moves to the last row.
' Enter or the show-document button opens one of three views from the current row, copying
' _BalanceForm's filters into it: a cost-center or project balance, a ledger, or a balance one
' account level deeper. Each new report form has its ShowDocument event wired back to this form's
' ShowDocument event, so document requests from any depth of drill-down surface here. Search
' either filters the report's DefaultView or selects the matching rows, depending on a global
' setting.
Partial Public Class BalanceShow
    Inherits AccWin.AccTools.BaseFormRad

    Private Sub Balance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The goods button depends only on whether the source panel had an account selected, so it
        ' is set before the DesignMode check and runs in the designer too.
        Me.btnGoods.Enabled = (_BalanceForm.acAccount.SelectedRow IsNot Nothing)

        If Not DesignMode Then
            Cursor = Cursors.WaitCursor
            If AccTools.SharedData.HasSystemAccess(AccTools.SharedData.SystemAccessType.ShowSellfactorTotals) Then
                Me.cbShowSellfactor.Visible = True
                Me.btnShowSellfactor.Visible = True
                ' The flags are parsed from the hidden label's text, so that label must hold an
                ' integer before Load runs. Bits 1 through 512 map in order to list items 1
                ' through 10 (bit value 2^(i-1) checks item i), and bit 1024 maps to item 12.
                Dim flags As Integer = CInt(lblShowSellfactorFlags.Text)
                If (flags And 1) > 0 Then lvShowSellfactor.Items(1).Checked = True
                If (flags And 2) > 0 Then lvShowSellfactor.Items(2).Checked = True
                If (flags And 4) > 0 Then lvShowSellfactor.Items(3).Checked = True
                If (flags And 8) > 0 Then lvShowSellfactor.Items(4).Checked = True
                If (flags And 16) > 0 Then lvShowSellfactor.Items(5).Checked = True
                If (flags And 32) > 0 Then lvShowSellfactor.Items(6).Checked = True
                If (flags And 64) > 0 Then lvShowSellfactor.Items(7).Checked = True
                If (flags And 128) > 0 Then lvShowSellfactor.Items(8).Checked = True
                If (flags And 256) > 0 Then lvShowSellfactor.Items(9).Checked = True
                If (flags And 512) > 0 Then lvShowSellfactor.Items(10).Checked = True
                If (flags And 1024) > 0 Then lvShowSellfactor.Items(12).Checked = True

                ' Items 0 and 11 depend only on the ten low bits. Item 11 is checked when none of
                ' them is set (0, or 1024 alone). Item 0 is checked when all ten are set (1023, or
                ' 2047 with bit 1024). For example, flags = 5 checks items 1 and 3 and clears both
                ' 0 and 11.
                If flags = 0 OrElse flags = 1024 Then
                    lvShowSellfactor.Items(11).Checked = True
                ElseIf flags = 1023 OrElse flags = 2047 Then
                    lvShowSellfactor.Items(0).Checked = True
                Else
                    lvShowSellfactor.Items(11).Checked = False
                    lvShowSellfactor.Items(0).Checked = False
                End If
            Else
                Me.cbShowSellfactor.Visible = False
                Me.btnShowSellfactor.Visible = False
            End If

            ' This runs whether or not the user has access, and it replaces whatever bit 1024 set
            ' on item 12, so item 12 always ends up as the inverse of the company's GenFullDoc
            ' setting.
            lvShowSellfactor.Items(12).Checked = Not AccTools.SharedData.AppConfig.Company.SellFactor.GenFullDoc

            ' Every debit and credit column, including the opening and remaining ones, uses the
            ' same shared number format, so amounts line up across columns.
            Dim numformt As String = AccTools.Common.NumberFormat()
            dgcDebit.DefaultCellStyle.Format = numformt
            dgcCredit.DefaultCellStyle.Format = numformt
            dgcFirstDebit.DefaultCellStyle.Format = numformt
            dgcFirstCredit.DefaultCellStyle.Format = numformt
            dgcRemDebit.DefaultCellStyle.Format = numformt
            dgcRemCredit.DefaultCellStyle.Format = numformt

            If AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter AndAlso My.Computer.Keyboard.AltKeyDown OrElse
                AccTools.SharedData.AppConfig.DefDocument.ShowProject AndAlso My.Computer.Keyboard.CtrlKeyDown Then
                Dim msg As String = "با Shit برای نمایش دفتر"
                If AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter Then msg += ControlChars.CrLf & "با Alt برای نمایش " & AccTools.SharedData.AppConfig.DefDocument.CostCenter
                If AccTools.SharedData.AppConfig.DefDocument.ShowProject Then msg += ControlChars.CrLf & "با Ctrl برای نمایش " & AccTools.SharedData.AppConfig.DefDocument.Project
            End If

            ' IIf returns Object, and the result is converted back to the tri-state enum when
            ' assigned. Multiline descriptions wrap the title cells; otherwise they stay on one
            ' line.
            dgcTitle.DefaultCellStyle.WrapMode = IIf(AccTools.SharedData.AppConfig.Global.UseMultilineDescription, DataGridViewTriState.True, DataGridViewTriState.False)
            ' Layout is suspended while column widths change, and resumed after the width block so
            ' the grid lays out only once.
            grdMainNoAutoSize.SuspendLayout()

            pnlUp.BackColor = AccTools.AccToolsSettings.ReportBackColor
            pnlDown.BackColor = AccTools.AccToolsSettings.ReportBackColor
            ' The flags label gets the same fore colour as the panel background, so its text is
            ' invisible yet still readable by the code above.
            lblShowSellfactorFlags.ForeColor = AccTools.AccToolsSettings.ReportBackColor

            Me.cbShowSellfactor.ForeColor = AccTools.AccToolsSettings.ReportLabel

            Label8.BackColor = AccTools.AccToolsSettings.ReportBackColor
            Label9.BackColor = AccTools.AccToolsSettings.ReportBackColor
            Label10.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblAccCode.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblAccCodeLabel.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblAccTitle.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblAccType.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblCoName.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblCreditRem.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblCreditRemSum.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblCreditSum.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblDebitRem.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblDebitRemSum.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblDebitSum.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblFrom.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblFromValue.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblItem.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblTitle.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblTo.BackColor = AccTools.AccToolsSettings.ReportBackColor
            lblToValue.BackColor = AccTools.AccToolsSettings.ReportBackColor

            Label8.ForeColor = AccTools.AccToolsSettings.ReportLabel
            Label9.ForeColor = AccTools.AccToolsSettings.ReportLabel
            Label10.ForeColor = AccTools.AccToolsSettings.ReportLabel
            Label14.ForeColor = AccTools.AccToolsSettings.ReportLabel
            lblAccCode.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblAccCodeLabel.ForeColor = AccTools.AccToolsSettings.ReportLabel
            lblAccTitle.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblAccType.ForeColor = AccTools.AccToolsSettings.ReportLabel
            lblCoName.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblCreditRem.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblCreditRemSum.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblCreditSum.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblDebitRem.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblDebitRemSum.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblDebitSum.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblFrom.ForeColor = AccTools.AccToolsSettings.ReportLabel
            lblFromValue.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblItem.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblTitle.ForeColor = AccTools.AccToolsSettings.ReportValue
            lblTo.ForeColor = AccTools.AccToolsSettings.ReportLabel
            lblToValue.ForeColor = AccTools.AccToolsSettings.ReportValue

            dgcCredit.Width = My.Settings.NumberColumnWidth
            dgcDebit.Width = My.Settings.NumberColumnWidth
            dgcFirstCredit.Width = My.Settings.NumberColumnWidth
            dgcFirstDebit.Width = My.Settings.NumberColumnWidth
            dgcRemCredit.Width = My.Settings.NumberColumnWidth
            dgcRemDebit.Width = My.Settings.NumberColumnWidth
            dgcCode.Width = My.Settings.AccCodeColumnWidth

            grdMainNoAutoSize.ResumeLayout()
            lblCoName.Text = AccTools.SharedData.AppConfig.Company.Title
            ' The account labels are forced visible here every time, whatever state the designer
            ' left them in.
            lblAccCode.Visible = True : lblAccCodeLabel.Visible = True : lblAccTitle.Visible = True : lblAccType.Visible = True
            ' Data must load before MoveLast so there is a last row to move to. The Activated
            ' handler is then called directly so its work also runs for this first display.
            LoadData()
            grdMainNoAutoSize.MoveLast()
            Cursor = Cursors.Default
            WindowState = FormWindowState.Maximized
            Me.BalanceShow_Activated(Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Enter in the grid behaves like the show-document button, but only while that button is
    ''' enabled, so a disabled button also blocks the shortcut.
    ''' </summary>
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMainNoAutoSize.EnterPressed
        If btnShowDoc.Enabled Then
            Me.btnShowDoc_Click(sender, Nothing)
        End If
    End Sub

    Public Event ShowDocument As LedgerShow.ShowDocHandler
    ''' <summary>
    ''' Relays a ShowDocument raised by a child report form through this form's own event, keeping
    ''' the original sender and arguments.
    ''' </summary>
    Private Sub frmBalanceShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub
    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        ' All three guards are needed before indexing: the view must be non-empty, a current row
        ' must exist and its index must be non-negative. The row is taken from DefaultView by the
        ' grid's index, so it matches what the user sees after any filter or sort.
        If Me.dsMain.AccBalanceReport.DefaultView.Count > 0 AndAlso grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            Dim cRow As AccWinData.dsReports.AccBalanceReportRow = DirectCast(dsMain.AccBalanceReport.DefaultView.Item(grdMainNoAutoSize.CurrentRowIndex).Row, AccWinData.dsReports.AccBalanceReportRow)

            ' AndAlso binds tighter than OrElse, so this reads as (cost center shown and Alt held)
            ' or (project shown and Ctrl held). Holding Alt with cost centers disabled falls
            ' through to the ledger/balance path.
            If AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter AndAlso My.Computer.Keyboard.AltKeyDown OrElse
               AccTools.SharedData.AppConfig.DefDocument.ShowProject AndAlso My.Computer.Keyboard.CtrlKeyDown Then

                ' The Alt key state is read again for the panel and for Show, so these calls
                ' reflect the keys held at those moments rather than when the condition above was
                ' checked.
                Dim frmPanel As New BalanceCostCenterPanel(My.Computer.Keyboard.AltKeyDown)
                Dim frmShow As New BalanceCostCenterShow

                AddHandler frmShow.ShowDocument, AddressOf frmBalanceShow_ShowDocument
                frmPanel.acAccount.SetSelected(cRow.AccCode)
                frmShow.MdiParent = Me.MdiParent

                ' Copies the period and option settings from the source panel, so the cost-center
                ' or project view covers the same date or document range as this report.
                With _BalanceForm
                    frmPanel.rbByAll.Checked = .rbByAll.IsChecked
                    frmPanel.rbByDate.Checked = .rbByDate.IsChecked
                    frmPanel.rbByDocNo.Checked = .rbByDocNo.IsChecked
                    frmPanel.txtDocFrom.Value = .txtDocFrom.Value
                    frmPanel.txtDocTo.Value = .txtDocTo.Value
                    frmPanel.txtDateFrom.DateValue = .txtDateFrom.DateValue
                    frmPanel.txtDateTo.DateValue = .txtDateTo.DateValue
                    frmPanel.cbInitial.Checked = .cbInitial.Checked
                    frmPanel.cbPermanent.Checked = .cbPermanent.Checked
                    frmPanel.cbNote.Checked = .cbNote.Checked
                    frmPanel.cbShowAll.Checked = .cbShowAll.Checked
                    frmPanel.cbShowSum.Checked = .cbShowSum.Checked
                    frmPanel.cbTerminator.Checked = .cbTerminator.Checked
                    frmPanel.cb6Col.Checked = .cb6Col.Checked
                End With

                frmShow.Show(My.Computer.Keyboard.AltKeyDown, frmPanel)
            Else
                ' Or evaluates both sides. A leaf account always opens its ledger; Shift forces a
                ' ledger even for a non-leaf account.
                If AccTools.Common.IsAccountLeaf(cRow.AccCode) Or My.Computer.Keyboard.ShiftKeyDown Then

                    ' The ledger panel is reused across drill-downs and only recreated once it has
                    ' been disposed, so the settings below overwrite whatever it held before.
                    If Me.frmLedgerPanel.IsDisposed Then Me.frmLedgerPanel = New LedgerPanel

                    With Me.frmLedgerPanel
                        .Type = _BalanceForm.type
                        .acAccount.SetSelected(cRow.AccCode)
                        .rbByAll.Checked = _BalanceForm.rbByAll.IsChecked
                        .rbByDate.Checked = _BalanceForm.rbByDate.IsChecked
                        .rbByDocNo.Checked = _BalanceForm.rbByDocNo.IsChecked
                        ' Each range's bounds are copied before its value, so the value is
                        ' assigned only after the target's limits match the source's.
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
                        If AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter Then
                            ' Only DetailID1 of the source's selected cost center is passed on;
                            ' the other three arguments are zero.
                            If _BalanceForm.acCostCenterFrom.SelectedRow IsNot Nothing Then .acCostCenterFrom.SetSelected(0, 0, _BalanceForm.acCostCenterFrom.SelectedAcc.DetailID1, 0)
                            If _BalanceForm.acCostCenterTo.SelectedRow IsNot Nothing Then .acCostCenterTo.SetSelected(0, 0, _BalanceForm.acCostCenterTo.SelectedAcc.DetailID1, 0)
                            If _BalanceForm.rbCostCenterRange.IsChecked Then .rbCostCenterRange.Checked = True
                            If _BalanceForm.rbCostCenterDar.IsChecked Then .rbCostCenterDar.Checked = True
                            If _BalanceForm.rbCostCenterNaDar.IsChecked Then .rbCostCenterNaDar.Checked = True
                        End If
                        If AccTools.SharedData.AppConfig.DefDocument.ShowProject Then
                            If _BalanceForm.acProjectFrom.SelectedRow IsNot Nothing Then .acProjectFrom.SetSelected(0, 0, _BalanceForm.acProjectFrom.SelectedAcc.DetailID1, 0)
                            If _BalanceForm.acProjectTo.SelectedRow IsNot Nothing Then .acProjectTo.SetSelected(0, 0, _BalanceForm.acProjectTo.SelectedAcc.DetailID1, 0)
                            If _BalanceForm.rbProjectRange.IsChecked Then .rbProjectRange.Checked = True
                            If _BalanceForm.rbProjectDar.IsChecked Then .rbProjectDar.Checked = True
                            If _BalanceForm.rbProjectNaDar.IsChecked Then .rbProjectNaDar.Checked = True
                        End If

                        ' With Shift held, the ledger opens as a top-level window through Show
                        ' with the panel's type. Otherwise it becomes an MDI child and ShowReport
                        ' runs it directly.
                        If My.Computer.Keyboard.ShiftKeyDown Then
                            .MdiParent = Nothing
                            .Show(.Type, Nothing)
                        Else
                            .MdiParent = Me.MdiParent
                            .ShowReport()
                        End If
                    End With
                Else

                    ' A non-leaf account opens a new balance report one level deeper, with both
                    ' the panel and the report relaying ShowDocument back through this form.
                    Dim frmPanel As New BalancePanel
                    Dim frmShow As New BalanceShow

                    AddHandler frmShow.ShowDocument, AddressOf frmBalanceShow_ShowDocument
                    AddHandler frmPanel.ShowDocument, AddressOf frmBalanceShow_ShowDocument
                    frmPanel.acAccount.SetSelected(cRow.AccCode)
                    frmShow.MdiParent = Me.MdiParent

                    With _BalanceForm
                        ' This panel's radio buttons are set through IsChecked, while the ledger
                        ' and cost-center panels above use Checked.
                        frmPanel.rbByDate.IsChecked = .rbByDate.IsChecked
                        frmPanel.rbByDocNo.IsChecked = .rbByDocNo.IsChecked
                        frmPanel.rbByAll.IsChecked = .rbByAll.IsChecked
                        frmPanel.txtDocFrom.Value = .txtDocFrom.Value
                        frmPanel.txtDocTo.Value = .txtDocTo.Value
                        frmPanel.txtDateFrom.DateValue = .txtDateFrom.DateValue
                        frmPanel.txtDateTo.DateValue = .txtDateTo.DateValue
                        frmPanel.cbInitial.Checked = .cbInitial.Checked
                        frmPanel.cbPermanent.Checked = .cbPermanent.Checked
                        frmPanel.cbNote.Checked = .cbNote.Checked
                        frmPanel.cbShowAll.Checked = .cbShowAll.Checked
                        frmPanel.cbShowSum.Checked = .cbShowSum.Checked
                        frmPanel.cbTerminator.Checked = .cbTerminator.Checked
                        frmPanel.cb6Col.Checked = .cb6Col.Checked
                        If AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter Then
                            If .acCostCenterFrom.SelectedRow IsNot Nothing Then frmPanel.acCostCenterFrom.SetSelected(0, 0, .acCostCenterFrom.SelectedAcc.DetailID1, 0)
                            If .acCostCenterTo.SelectedRow IsNot Nothing Then frmPanel.acCostCenterTo.SetSelected(0, 0, .acCostCenterTo.SelectedAcc.DetailID1, 0)
                            If .rbCostCenterRange.IsChecked Then frmPanel.rbCostCenterRange.IsChecked = True
                            If .rbCostCenterDar.IsChecked Then frmPanel.rbCostCenterDar.IsChecked = True
                            If .rbCostCenterNaDar.IsChecked Then frmPanel.rbCostCenterNaDar.IsChecked = True
                        End If
                        If AccTools.SharedData.AppConfig.DefDocument.ShowProject Then
                            If .acProjectFrom.SelectedRow IsNot Nothing Then frmPanel.acProjectFrom.SetSelected(0, 0, .acProjectFrom.SelectedAcc.DetailID1, 0)
                            If .acProjectTo.SelectedRow IsNot Nothing Then frmPanel.acProjectTo.SetSelected(0, 0, .acProjectTo.SelectedAcc.DetailID1, 0)
                            If .rbProjectRange.IsChecked Then frmPanel.rbProjectRange.IsChecked = True
                            If .rbProjectDar.IsChecked Then frmPanel.rbProjectDar.IsChecked = True
                            If .rbProjectNaDar.IsChecked Then frmPanel.rbProjectNaDar.IsChecked = True
                        End If
                        ' Each level steps down one: Total goes to Control, Control to Detail1,
                        ' Detail1 to Detail2. Detail2 has no lower level, so frmPanel.type keeps
                        ' whatever the new panel starts with.
                        Select Case .type
                            Case AccTools.AccTypes.BookType.Total : frmPanel.type = AccTools.AccTypes.BookType.Control
                            Case AccTools.AccTypes.BookType.Control : frmPanel.type = AccTools.AccTypes.BookType.Detail1
                            Case AccTools.AccTypes.BookType.Detail1 : frmPanel.type = AccTools.AccTypes.BookType.Detail2
                            Case AccTools.AccTypes.BookType.Detail2 ' اگر تفصیلی بود نباید درجه پایین تر داشته باشد
                        End Select
                    End With

                    frmShow.Show(frmPanel)
                End If
            End If
        End If
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The select button sends the grid an Insert key press, so button and key share one
        ' selection path.
        Me.grdMainNoAutoSize.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' frmSearch is one shared dialog, so its fields keep the last search's values between
        ' uses.
        With frmSearch
            If .ShowDialog = DialogResult.OK Then
                ' The filter starts with the always-true " 0=0 " so each condition can be appended
                ' with a leading AND.
                Dim fldr As String = " 0=0 "
                ' The title is normalized, including digit shapes if configured, and written back
                ' into the box, so the user sees the exact text being matched.
                .txtTitle.Text = FenletorLib.Language.StandardText(.txtTitle.Text.Trim, True, AccTools.SharedData.AppConfig.Global.ChangeDigitShapes)
                If .txtTitle.Text.Trim <> "" Then
                    If .cbSearchFromStart.Checked Then
                        ' Single quotes are doubled to keep the text a single DataView string
                        ' literal, and like wildcards and brackets are bracketed so they match as
                        ' typed. The "from start" option drops the leading % wildcard.
                        fldr &= " AND Title like '" & EscapeLike(.txtTitle.Text) & "%'"
                    Else
                        fldr &= " AND Title like '%" & EscapeLike(.txtTitle.Text) & "%'"
                    End If
                End If

                If .cbByValue.Checked Then
                    ' A row matches when either its debit or its credit lies inside the inclusive
                    ' from–to range.
                    fldr &= " AND ((Debit >= " & .txtValueFrom.Value & " AND Debit <=" & .txtValueTo.Value
                    fldr &= ") OR (Credit >= " & .txtValueFrom.Value & " AND Credit <=" & .txtValueTo.Value & "))"
                End If
                ' The remaining-balance test reuses the same from–to range. If both value boxes
                ' are checked, both conditions must hold.
                If .cbByRem.Checked Then
                    fldr &= " AND ((RemDebit >= " & .txtValueFrom.Value & " AND RemDebit <=" & .txtValueTo.Value
                    fldr &= ") OR (RemCredit >= " & .txtValueFrom.Value & " AND RemCredit <=" & .txtValueTo.Value & "))"
                End If

                ' " 0=0 " is exactly 5 characters, so a length of 5 or less means no condition was
                ' added. The filter becomes empty: the view is then unfiltered, or, in select
                ' mode, all rows are deselected.
                If fldr.Length <= 5 Then fldr = String.Empty

                ' In select mode, the view's filter is cleared first so every row stays visible.
                ' Matching rows are then selected in place instead of hiding the rest.
                If AccTools.SharedData.AppConfig.Global.SearchSelect Then
                    dsMain.AccBalanceReport.DefaultView.RowFilter = ""
                    If fldr <> String.Empty Then
                        For Each row As AccWinData.dsReports.AccBalanceReportRow In dsMain.AccBalanceReport.Select(fldr)
                            ' DoEvents runs once per matched row so the form keeps repainting
                            ' during a long selection.
                            Application.DoEvents()
                            Me.grdMainNoAutoSize.SelectRow(row, True)
                        Next
                    Else
                        Me.grdMainNoAutoSize.UnSelectAll()
                    End If
                Else
                    ' In filter mode the string goes straight into RowFilter; an empty string
                    ' removes any earlier filter.
                    dsMain.AccBalanceReport.DefaultView.RowFilter = fldr
                End If
            End If
        End With
    End Sub

#Region "Global Variable"
#End Region
End Class
