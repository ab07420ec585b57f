''' <summary>
''' A search dialog whose date boxes take their mask and TarikhShamsi setting from the company
''' configuration, and which closes with an OK or Cancel result. The Show and Cancel buttons set
''' DialogResult before closing, so code that opened it with ShowDialog can tell them apart. Clear
''' resets the filter options, and the menu items reuse the button handlers.
''' </summary>
Public Class WarehouseSearch

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If txtDateTo.Mask <> AccWin.AccTools.SharedData.AppConfig.Company.TarikhMask Then
            ' Only txtDateTo's mask is compared, so txtDateFrom is updated along with it and is
            ' never checked on its own.
            txtDateTo.IsShamsi = AccWin.AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AccWin.AccTools.SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = AccWin.AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AccWin.AccTools.SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    Private Sub cbByNumber_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbByNumber.CheckedChanged, cbByDate.CheckedChanged, cbByRequest.CheckedChanged

    End Sub

    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clear leaves the date boxes unchanged.
        cbByNumber.Checked = False
        cbByDate.Checked = False
        cbByRequest.Checked = False
        cbSearchFromStart.Checked = False
        txtDescription.Text = ""
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub miShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShow.Click
        ' The menu items call the button handlers directly, so both paths behave the same.
        btnShow_Click(sender, e)
    End Sub

    Private Sub miClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miClear.Click
        btnClear_Click(sender, e)
    End Sub
End Class
