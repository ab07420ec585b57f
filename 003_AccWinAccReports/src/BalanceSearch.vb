' Search-options dialog: ticking a checkbox enables its matching filter panel, Show or Cancel
' closes the form with an OK or Cancel DialogResult, Clear resets the checkboxes and title, and
' the menu items reuse the button handlers.
Imports System.Data.SqlClient

Public Class BalanceSearch
    ''' <summary>
    ''' One handler serves both checkboxes and sets both panels each time, so each panel always
    ''' matches its own checkbox.
    ''' </summary>
    Private Sub cbByNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbByValue.CheckedChanged, cbByRem.CheckedChanged
        pnlByValue.Enabled = cbByValue.Checked
        pnlByRem.Enabled = cbByRem.Checked
    End Sub
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Unchecking here raises CheckedChanged, which also disables both panels.
        cbByValue.Checked = False
        cbByRem.Checked = False
        cbSearchFromStart.Checked = False
        txtTitle.Text = ""
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub miShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShow.Click
        ' Calls the button handler, so the menu and the button behave the same.
        btnShow_Click(sender, e)
    End Sub
    Private Sub miClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miClear.Click
        btnClear_Click(sender, e)
    End Sub
End Class
