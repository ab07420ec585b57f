' Collects POS report criteria, either a date range or a document-number range, and hands this
' panel to a POSReportShow window, which is either kept open for viewing or opened briefly to
' print. The date boxes take the company's calendar type and mask from shared configuration.
Imports AccWin.AccTools

Public Class POSReportPanel
    Public Sub New()

        InitializeComponent()

        ' Only txtDateTo's mask is compared, so both date boxes are expected to start with the
        ' same designer mask.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Static keeps one viewer per panel across clicks, and a new one is built only after the
        ' user closes (disposes) it.
        Static frmShow As POSReportShow
        If frmShow Is Nothing OrElse frmShow.IsDisposed Then
            frmShow = New POSReportShow
        End If

        frmShow.MdiParent = Me.MdiParent
        ' The viewer reads its report criteria from this panel through PanelForm.
        frmShow.PanelForm = Me
        frmShow.Show()
        frmShow.Activate()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Static frmPrint As POSReportShow
        If frmPrint Is Nothing OrElse frmPrint.IsDisposed Then
            frmPrint = New POSReportShow
        End If

        frmPrint.MdiParent = Me.MdiParent
        frmPrint.PanelForm = Me
        frmPrint.Show()

        ' Printing reuses the viewer's own print button, so the viewer is shown and given
        ' PanelForm first.
        frmPrint.btnPrint.PerformClick()

        frmPrint.Close()
        ' Disposing makes the IsDisposed check build a fresh viewer on the next print.
        frmPrint.Dispose()
    End Sub

    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByDate.CheckedChanged, rbByDocNo.CheckedChanged
        ' Handles both radio buttons, so exactly one criteria panel is enabled at a time.
        pnlByDate.Enabled = rbByDate.Checked
        pnlByDocNo.Enabled = Not pnlByDate.Enabled
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
