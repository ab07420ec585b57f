' Event handlers for the balance report panel: menu items, focus events, timer ticks and option
' toggles feed into the main buttons, account pickers and range fields. The activation, shown,
' enter and focus events all set a flag. A timer then moves focus to the account picker by
' retrying until it takes. Choosing the "by all" range refills the date and document limits from a
' Document data object. CombineTables is a shared helper that merges an opening-balance table into
' a main balance table.
Imports AccWinData
Imports AccWinData.dsReports
Imports AccWin.AccTools
Imports FenletorLib
Imports AccWin.AccTools.AccAccountFull
Imports Telerik.WinControls.UI

Partial Public Class BalancePanel
    Inherits AccWin.AccTools.BaseFormRad

    Private Sub miShow_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles miShow.Click
        ' The menu item honours the button's enabled state, so the shortcut cannot run a report
        ' the button would refuse.
        If Not btnShow.Enabled Then Return
        btnShow_Click(sender, e)
    End Sub

    Private Sub miPrint_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles miPrint.Click
        If Not btnPrint.Enabled Then Return
        ' Passes btnPrint rather than the menu item as the sender, so the print handler sees the
        ' same sender as a real button click.
        btnPrint_Click(btnPrint, e)
    End Sub

    Private Sub Balance_Activated(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus is not set here directly. The flag lets Timer1_Tick retry until the account picker
        ' can actually take focus.
        If acAccount.Enabled Then
            FocusAccount = True
        Else
            Me.txtDateFrom.Focus()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnPrintContinues_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles btnPrintContinues.Click
        ' The continuous-print button reuses the normal print handler, passing its own sender so
        ' that handler can tell the two apart.
        btnPrint_Click(sender, e)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The tick does nothing unless the flag is set and the control can focus. The flag is
        ' cleared only once focus really arrives, so a failed attempt is retried on the next tick.
        If FocusAccount AndAlso acAccount.CanFocus Then
            acAccount.Focus()
            acAccount.SelectAll()
            If acAccount.Focused AndAlso FocusAccount Then FocusAccount = False
        End If
    End Sub

    Private Sub cbCurYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCurYear.CheckStateChanged
        If AccWin.AccTools.AccToolsSettings.UseCombinedReports Then
            ' Fallback year used when the database name does not end in a numeric token.
            Dim Y As Integer = 1385
            ' The year is taken from the last space-separated token of the database name. For
            ' example, a name ending in " 1390" gives Y = 1390.
            Dim r() As String = SharedData.MainConnection.Database.Split(" ")
            If r.Length > 1 And IsNumeric(r(r.Length - 1)) Then Y = Integer.Parse(r(r.Length - 1))
            ' The checkbox caption shows the year that will be applied.
            cbCurYear.Text = "فقط سال " & Y
            If cbCurYear.IsChecked Then
                CurYear = Y
            Else
                ' Zero means no single-year restriction.
                CurYear = 0
            End If
            ' Reloads the system list so it reflects the new CurYear value.
            FillSystemList()
        End If
    End Sub

    ''' <summary>
    ''' Merges opening-balance rows from dtInitial into dtMain, matching rows on both AccID and
    ''' AccCode. Load notifications are suspended until EndLoadData.
    ''' </summary>
    Public Shared Sub CombineTables(ByVal dtMain As AccBalanceReportDataTable,
                                    ByVal dtInitial As AccBalanceReportDataTable)
        dtMain.BeginLoadData()
        Dim AddedRow, r() As AccBalanceReportRow
        For Each rnew As AccBalanceReportRow In dtInitial
            ' Initial rows with no positive Debit or Credit are skipped entirely. This also skips
            ' rows whose values are zero or negative.
            If rnew.Credit > 0 OrElse rnew.Debit > 0 Then
                ' Single quotes in the code are doubled so the Select filter stays valid. Only the
                ' first match is updated.
                r = dtMain.Select("AccID=" & rnew.AccID & " AND AccCode='" & rnew.AccCode.Trim.Replace("'", "''") & "'")
                If r.Length > 0 Then
                    r(0).FirstDebit = rnew.Debit
                    r(0).FirstCredit = rnew.Credit

                    ' The remainders are netted so that at most one side stays positive. Same-side
                    ' balances add together. Opposite sides subtract, and the side flips when the
                    ' initial amount is larger.
                    If r(0).RemCredit > 0 AndAlso rnew.RemCredit > 0 Then
                        r(0).RemCredit += rnew.RemCredit
                    ElseIf r(0).RemDebit > 0 AndAlso rnew.RemDebit > 0 Then
                        r(0).RemDebit += rnew.RemDebit
                    ElseIf r(0).RemDebit > 0 Then
                        ' Example: a main RemDebit of 100 against an initial RemCredit of 30
                        ' leaves RemDebit 70. Against an initial RemCredit of 150, the result is
                        ' RemCredit 50 and RemDebit 0.
                        If r(0).RemDebit >= rnew.RemCredit Then
                            r(0).RemDebit -= rnew.RemCredit
                        Else
                            r(0).RemCredit = rnew.RemCredit - r(0).RemDebit
                            r(0).RemDebit = 0
                        End If
                    ElseIf r(0).RemCredit > 0 Then
                        If r(0).RemCredit >= rnew.RemDebit Then
                            r(0).RemCredit -= rnew.RemDebit
                        Else
                            r(0).RemDebit = rnew.RemDebit - r(0).RemCredit
                            r(0).RemCredit = 0
                        End If
                    Else
                        ' Neither main remainder is positive, so the initial remainders are copied
                        ' as they are.
                        r(0).RemDebit = rnew.RemDebit
                        r(0).RemCredit = rnew.RemCredit
                    End If
                Else
                    ' An account that exists only in the initial table gets a new row. It carries
                    ' the initial remainders, identity fields, Debit and Credit, with the other
                    ' numeric arguments set to zero.
                    AddedRow = dtMain.AddAccBalanceReportRow(0, 0, rnew.RemDebit, rnew.RemCredit,
                                                  rnew.AccID, rnew.Title, rnew.Selected, rnew.AccCode,
                                                  rnew.ReportCount, rnew.Level, rnew.Debit,
                                                  rnew.Credit, 0, 0)
                    ' The colors are nulled so the new row gets no inherited highlight.
                    AddedRow.SetForeColorNull()
                    AddedRow.SetBackColorNull()
                End If
            End If
        Next
        dtMain.EndLoadData()
    End Sub

    Private Sub BalancePanel_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Balance_Activated(sender, e)
    End Sub

    Private Sub BalancePanel_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Enter
        Balance_Activated(sender, e)
    End Sub

    Private Sub BalancePanel_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Balance_Activated(sender, e)
    End Sub

    Private Sub rbCostCenter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCostCenterRange.CheckStateChanged, rbCostCenterDar.CheckStateChanged, rbCostCenterNaDar.CheckStateChanged
        ' The range panels are editable only while the "range" option is selected. The other two
        ' options disable them.
        pnlCostCenterFrom.Enabled = rbCostCenterRange.IsChecked
        pnlCostCenterTo.Enabled = rbCostCenterRange.IsChecked
    End Sub

    Private Sub rbProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbProjectRange.CheckStateChanged, rbProjectDar.CheckStateChanged, rbProjectNaDar.CheckStateChanged
        pnlProjectFrom.Enabled = rbProjectRange.IsChecked
        pnlProjectTo.Enabled = rbProjectRange.IsChecked
    End Sub

    Private Sub acCostCenterFrom_AccSelected(ByVal sender As Object, ByVal e As AccWin.AccTools.AccAccountFull.AccSelectedEventClass) Handles acCostCenterFrom.AccSelected
    End Sub

    Private Sub acProjectFrom_AccSelected(ByVal sender As Object, ByVal e As AccWin.AccTools.AccAccountFull.AccSelectedEventClass) Handles acProjectFrom.AccSelected
    End Sub

    Private Sub acAccount_AccSelected(ByVal sender As Object, ByVal e As AccWin.AccTools.AccAccountFull.AccSelectedEventClass) Handles acAccount.AccSelected
        ' Once an account is chosen, focus moves to the show button so Enter runs the report.
        btnShow.Focus()
    End Sub

    Private Sub rbByAll_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rbByAll.ToggleStateChanged,
        rbByDate.ToggleStateChanged, rbByDocNo.ToggleStateChanged
        ' All three option buttons route here, but only a toggle of rbByAll, checked or unchecked,
        ' resets the ranges. Layout is suspended while several fields change.
        Me.SuspendLayout()
        If sender Is rbByAll Then
            Using dal = New Document
                txtDateFrom.DateValue = New PersianDate(dal.GetFirstDate)
                ' A year of 0 means no usable date came back, so the field falls back to a default
                ' PersianDate.
                If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
                txtDateTo.DateValue = New PersianDate(dal.GetLastDate)
                If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
                txtDocFrom.Maximum = dal.GetLastNumber
                ' Both document fields get the same bounds. The range is then set to span from the
                ' minimum to the last document number.
                txtDocTo.Minimum = txtDocFrom.Minimum
                txtDocTo.Maximum = txtDocFrom.Maximum
                txtDocFrom.Value = txtDocFrom.Minimum
                txtDocTo.Value = txtDocFrom.Maximum
            End Using
        End If
        Me.ResumeLayout()
    End Sub

    Private Sub txtDateFrom_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDateFrom.KeyPress, txtDateTo.KeyPress
        ' Typing in either date field switches the filter mode to by-date automatically.
        If Not rbByDate.IsChecked Then rbByDate.IsChecked = True
    End Sub

    Private Sub txtDocFrom_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDocFrom.KeyPress, txtDocTo.KeyPress
        ' Typing in either document-number field switches the filter mode to by-document-number.
        If Not rbByDocNo.IsChecked Then rbByDocNo.IsChecked = True
    End Sub

    Private Sub cbCurYear_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles cbCurYear.ToggleStateChanged

    End Sub
End Class
