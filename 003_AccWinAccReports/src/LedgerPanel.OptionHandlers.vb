' Event handlers for the ledger report's option controls keep dependent controls enabled, visible
' or cleared as radio buttons and check boxes change. Editing a date, document-number or end-date
' box switches the report to the matching selection mode. When combined reports are on, the year
' check box sets CurYear from the database name and rebuilds the system list. A timer keeps
' retrying to focus the account box while FocusAccount is set.
Imports AccWin.AccTools

Partial Public Class LedgerPanel
    Inherits AccWin.AccTools.BaseForm

    Private Sub rbBrief_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBrief.CheckedChanged
        ' The sum-non-cashed option is cleared when either brief mode is checked, so a brief
        ' report never keeps a value the user can no longer see changing.
        If rbBrief.Checked OrElse rbBriefByDate.Checked Then
            cbSumNonCashed.Checked = False
        End If
        cbSumNonCashed.Enabled = Not rbBrief.Checked
    End Sub

    Private Sub cbNotSumUnreciveableCheque_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNotSumUnreciveableCheque.CheckedChanged
        txtDateNow.Enabled = cbNotSumUnreciveableCheque.Checked
    End Sub

    Private Sub cbCurYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCurYear.CheckedChanged
        If AccToolsSettings.UseCombinedReports Then
            Dim c As Integer = 1385
            ' The year comes from the last space-separated word of the connection's database name:
            ' "Acc 1390" splits into two parts, the last is numeric, so c becomes 1390; a one-word
            ' name keeps the default.
            Dim DataBase As String() = SharedData.MainConnection.Database.Split(" "c)
            If DataBase.Length > 1 And IsNumeric(DataBase(DataBase.Length - 1)) Then
                c = Integer.Parse(DataBase(DataBase.Length - 1))
            End If
            cbCurYear.Text = "فقط سال " & CStr(c)
            ' CurYear of 0 means no single-year filter; FillSystemList runs afterwards so the list
            ' reflects the new value.
            If cbCurYear.Checked Then
                CurYear = c
            Else
                CurYear = 0
            End If
            FillSystemList()
        End If
    End Sub

    ''' <summary>
    ''' Focus may fail while the form is not yet able to take it, so each tick retries, and the flag
    ''' is cleared only after the account box really holds focus.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If FocusAccount Then
            If acAccount.CanFocus Then
                acAccount.Focus()
                acAccount.SelectAll()
                If acAccount.Focused Then
                    FocusAccount = False
                End If
            End If
        End If
    End Sub

    Private Sub rbBriefByDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBriefByDate.CheckedChanged
        pnlBriefByDate.Visible = rbBriefByDate.Checked
    End Sub

    Private Sub rbCosCenter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            rbCostCenterDar.CheckedChanged, rbCostCenterRange.CheckedChanged, rbCostCenterNaDar.CheckedChanged
        pnlCostCenterFrom.Enabled = rbCostCenterRange.Checked
        pnlCostCenterTo.Enabled = rbCostCenterRange.Checked
    End Sub

    Private Sub rbProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            rbProjectDar.CheckedChanged, rbProjectRange.CheckedChanged, rbProjectNaDar.CheckedChanged
        pnlProjectFrom.Enabled = rbProjectRange.Checked
        pnlProjectTo.Enabled = rbProjectRange.Checked
    End Sub

    Private Sub cbStandardBooks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbStandardBooks.CheckedChanged
        ' The setting is stored only while the form shows the wait cursor; other changes leave it
        ' untouched.
        If Me.Cursor = Cursors.WaitCursor Then
            AccToolsSettings.StandardBooks = cbStandardBooks.Checked
        End If
    End Sub

    Private Sub acAccount_AccSelected(ByVal sender As Object, ByVal e As AccWin.AccTools.AccAccountFull.AccSelectedEventClass) Handles acAccount.AccSelected
        btnShow.Focus()
    End Sub

    Private Sub txtDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFrom.Validated, txtDateTo.Validated, txtDocTo.Validated
        If Not rbByDate.Checked Then
            rbByDate.Checked = True
        End If
    End Sub

    Private Sub txtDoc_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocFrom.Validated, txtDocTo.Validated
        If Not rbByDocNo.Checked Then
            rbByDocNo.Checked = True
        End If
    End Sub

    Private Sub txtEndDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndDateFrom.Validated, txtEndDateTo.Validated
        If Not rbByEndDate.Checked Then
            rbByEndDate.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' A radio change raises CheckedChanged on both the old and new button, so every mode button is
    ''' wired here to re-evaluate the full-account option.
    ''' </summary>
    Private Sub rbDetailed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBrief.CheckedChanged, rbBriefByDate.CheckedChanged, _
            rbDetailed.CheckedChanged
        cbFullAccount.Enabled = Not rbDetailed.Checked
    End Sub

End Class
