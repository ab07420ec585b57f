Imports FenletorLib
Imports AccWin.AccTools

Public Class ChequeSearch
    Inherits AccTools.BaseForm

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    ''' <summary>
    ''' One handler resyncs all three panels.
    ''' </summary>
    Private Sub CB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbByDate.CheckedChanged, cbByNumber.CheckedChanged, cbByValue.CheckedChanged
        pnlByDate.Enabled = cbByDate.Checked
        pnlByNumber.Enabled = cbByNumber.Checked
        pnlByValue.Enabled = cbByValue.Checked
    End Sub

    ''' <summary>
    ''' Restores the designer defaults: range filters off, all status boxes checked. Unchecking the
    ''' range boxes disables their panels through CB_CheckedChanged, but typed range values stay.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cbByNumber.Checked = False
        cbByDate.Checked = False
        cbByValue.Checked = False
        cbCashed.Checked = True
        cbNotCashed.Checked = True
        cbReturn.Checked = True
        cbSearchFromStart.Checked = False
        txtDescription.Text = ""
    End Sub

    ''' <summary>
    ''' PerformClick goes through btnShow, so its DialogResult OK closes the dialog just like a
    ''' button click.
    ''' </summary>
    Private Sub miShow_Click(sender As Object, e As EventArgs) Handles miShow.Click
        btnShow.PerformClick()
    End Sub

    Private Sub miClear_Click(sender As Object, e As EventArgs) Handles miClear.Click
        btnClear.PerformClick()
    End Sub

End Class
