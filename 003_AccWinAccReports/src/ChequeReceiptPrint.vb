Imports AccWin.AccTools
Imports AccWinData.dsReports
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Prints the bank receipt of the selected cheques and transfers of a cheque list through
''' rptChequeReceipt (each row with the bank or way of payment in BankName).
''' </summary>
Public Class ChequeReceiptPrint

    ''' <summary>Shows the receipt of the selected rows of AccDt under the given MDI parent.</summary>
    Public Sub ShowReport(ByVal AccDt As AccChequeReportDataTable, ByVal MdiParent As Form, ByVal Title As String, ByVal Description As String)
        Dim rptDoc As New rptChequeReceipt
        ' Only the ticked rows reach the receipt, because the selection formula filters on
        ' Selected. The viewer gets the same formula so the preview matches.
        rptDoc.SetDataSource(AccDt)
        rptDoc.RecordSelectionFormula = "{AccChequeReport.Selected}"
        rptDoc.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
        rptDoc.SetParameterValue("Title", Title)
        rptDoc.SetParameterValue("Description", Description)
        rptDoc.SetParameterValue("IsShamsi", SharedData.AppConfig.Company.TarikhShamsi)
        CrystalReportViewer.ReportSource = rptDoc
        CrystalReportViewer.ViewTimeSelectionFormula = rptDoc.RecordSelectionFormula
        ' The MDI parent is set before Show, so the window opens inside the caller's main form.
        Me.MdiParent = MdiParent
        Me.Show()
    End Sub

    ''' <summary>
    ''' Closing the window closes and disposes the receipt report the viewer holds.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If CrystalReportViewer.ReportSource IsNot Nothing Then
            CrystalReportViewer.ReportSource.Close()
            CrystalReportViewer.ReportSource.Dispose()
        End If
    End Sub

    Private Sub ChequeReceiptPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The viewer is set up with a fixed receipt caption rather than the form's title.
        CrystalReport.SetReport(CrystalReportViewer, "رسید")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Unlike the cheque list, this dialog does not offer a page range. Copies and collation
        ' still come from the dialog, and any print error is shown instead of being thrown.
        Dim cro As ReportClass = CrystalReportViewer.ReportSource
        Using dlg As New PrintDialog
            dlg.UseEXDialog = True
            If dlg.ShowDialog = DialogResult.OK Then
                Try
                    cro.PrintOptions.PrinterName = dlg.PrinterSettings.PrinterName
                    cro.PrintToPrinter(dlg.PrinterSettings.Copies, dlg.PrinterSettings.Collate, dlg.PrinterSettings.FromPage, dlg.PrinterSettings.ToPage)
                Catch ex As Exception
                    FenletorLib.azExceptionShow.Show(ex, "", "")
                End Try
            End If
        End Using
    End Sub

    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The viewer is enabled only after the form is shown.
        Me.CrystalReportViewer.Enabled = True
    End Sub
End Class
