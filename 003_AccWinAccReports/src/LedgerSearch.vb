''' <summary>
''' Ledger search dialog where three check boxes each enable a filter panel (number, date or value),
''' Clear resets the checks, the from-start option and the description text, and the menu items
''' reuse the Show and Clear buttons. The date fields take the company's date mask and Shamsi
''' calendar setting when the form is built.
''' </summary>
Public Class LedgerSearch
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Both date fields are reconfigured only when the To field's mask differs from the company
        ' mask, since only the To field is compared.
        If txtDateTo.Mask <> AccWin.AccTools.SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = AccWin.AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AccWin.AccTools.SharedData.AppConfig.Company.TarikhMask

            txtDateFrom.IsShamsi = AccWin.AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AccWin.AccTools.SharedData.AppConfig.Company.TarikhMask
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' One handler serves all three check boxes, so any change re-syncs all three panels; the value
    ''' box drives the debit panel.
    ''' </summary>
    Private Sub cbByNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbByNumber.CheckedChanged, cbByDate.CheckedChanged, cbByValue.CheckedChanged
        pnlByNumber.Enabled = cbByNumber.Checked
        pnlByDate.Enabled = cbByDate.Checked
        pnlByDebit.Enabled = cbByValue.Checked
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Unchecking raises CheckedChanged, which disables the matching panels without clearing
        ' the fields inside them.
        cbByNumber.Checked = False
        cbByDate.Checked = False
        cbByValue.Checked = False
        cbSearchFromStart.Checked = False
        txtDescription.Text = ""
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub miShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShow.Click
        ' PerformClick raises the button's Click event, so the menu item and the button share one
        ' code path.
        btnShow.PerformClick()
    End Sub

    Private Sub miClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miClear.Click
        btnClear.PerformClick()
    End Sub
End Class
