' Filter panel for a cash report: it sets both date boxes to the company's date mask and calendar
' setting, then opens a POSCashShow form for viewing or printing and hands itself over through
' PanelForm. The date range can be edited only while the by-date option is checked.
Imports AccWin.AccTools

Public Class POSCashPanel

    Sub New()
        InitializeComponent()
        ' Both boxes are reconfigured only when the To box's mask differs from the company mask.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    Private frmShow As POSCashShow
    Private frmPrint As POSCashShow
    Private Sub btnShow_Click(sender As System.Object, e As System.EventArgs) Handles btnShow.Click
        ' One viewing form is reused across clicks and is recreated only if it was never made or
        ' has been closed and disposed.
        If frmShow Is Nothing OrElse frmShow.IsDisposed Then frmShow = New POSCashShow
        frmShow.MdiParent = Me.MdiParent
        frmShow.PanelForm = Me
        frmShow.Show()
        frmShow.Activate()
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        If frmPrint Is Nothing OrElse frmPrint.IsDisposed Then frmPrint = New POSCashShow
        frmPrint.MdiParent = Me.MdiParent
        frmPrint.PanelForm = Me
        frmPrint.Show()
        ' Printing shows the form, fires its own print button, then closes and disposes it, so the
        ' next print click builds a fresh form.
        frmPrint.btnPrint.PerformClick()
        frmPrint.Close()
        frmPrint.Dispose()
    End Sub
    Private Sub rbByDate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbByDate.CheckedChanged
        pnlByDate.Enabled = rbByDate.Checked
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
