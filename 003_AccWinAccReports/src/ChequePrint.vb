Imports AccWin.AccTools
Imports AccWinData.dsReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Prints or previews a cheque list (dsReports.AccChequeReport) through rptChequeReport: the
''' report's title, the account and date range it covers, and the chosen print options.
''' </summary>
Public Class ChequePrint

    ''' <summary>
    ''' Sets the report's rows, order, region and parameters from the options; prints straight
    ''' to the printer or shows the report in this window. ShowDescription prints the rows'
    ''' Description (the error lists put their findings there).
    ''' </summary>
    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As AccChequeReportDataTable,
                          Optional ByVal Account As String = "", Optional ByVal Code As String = "",
                          Optional ByVal DateFrom As String = "", Optional ByVal DateTo As String = "",
                          Optional ByRef Options As PrinterOptions = Nothing, Optional ByVal ShowDescription As Boolean = False)
        Dim rptDoc As New rptChequeReport
        ' The report reads the rows of AccDt. Its DefaultView is used only below, to copy the sort
        ' order into the report.
        rptDoc.SetDataSource(AccDt)

        ' The grid's order is the report's order.
        Dim I As Integer = 0
        ' Each sort clause becomes the next report sort field. For example, "[ChequeDate] DESC,
        ' ChequeNo" gives ChequeDate descending and then ChequeNo ascending. A clause whose field
        ' lookup returns Nothing is skipped without using up a slot, so the slots stay
        ' consecutive.
        If AccDt.DefaultView.Sort.Trim <> String.Empty Then
            For Each S As String In AccDt.DefaultView.Sort.Split(","c)
                Dim Parts() As String = S.Trim.Trim("["c, "]"c).Split(" "c)
                Dim F As FieldDefinition = rptDoc.Database.Tables(0).Fields(Parts(0).Trim("["c, "]"c))
                If F IsNot Nothing Then
                    rptDoc.DataDefinition.SortFields(I).Field = F
                    If Parts.Length > 1 AndAlso Parts(1).ToUpper = "DESC" Then rptDoc.DataDefinition.SortFields(I).SortDirection = SortDirection.DescendingOrder
                    I += 1
                End If
            Next
        End If

        ' With no options, the selection formula and orientation stay as stored in the report.
        If Options IsNot Nothing Then
            If Options.rbPrintSelected.IsChecked Then
                ' The Selected column is the boolean the grid ticks, so these formulas print only
                ' the ticked or only the unticked rows.
                rptDoc.RecordSelectionFormula = "{AccChequeReport.Selected}"
            ElseIf Options.rbPrintUnselected.IsChecked Then
                rptDoc.RecordSelectionFormula = "not {AccChequeReport.Selected}"
            Else
                rptDoc.RecordSelectionFormula = ""
            End If
            ' Every choice other than A4 landscape prints portrait, including the A3 portrait
            ' option.
            If Options.rbA4Landscape.IsChecked Then
                rptDoc.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Else
                rptDoc.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            End If
        End If

        If Options IsNot Nothing AndAlso Options.cbPrintDate.Checked Then
            Dim P As New FenletorLib.PersianDate
            rptDoc.SetParameterValue("PrintDate", "زمان چاپ: " & P.GetLongDateTime(3, Not SharedData.AppConfig.Company.TarikhBaGharn, True, SharedData.AppConfig.Company.TarikhShamsi))
        Else
            rptDoc.SetParameterValue("PrintDate", "")
        End If
        rptDoc.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
        rptDoc.SetParameterValue("Title", Title)
        rptDoc.SetParameterValue("Account", Account)
        rptDoc.SetParameterValue("Code", Code)
        rptDoc.SetParameterValue("DateFrom", DateFrom)
        rptDoc.SetParameterValue("DateTo", DateTo)
        rptDoc.SetParameterValue("ShowDescription", ShowDescription)
        ' This parameter receives the opposite of the cbUseAlternate box. It is False when no
        ' options are given.
        rptDoc.SetParameterValue("UseAlternate", Options IsNot Nothing AndAlso Not Options.cbUseAlternate.Checked)
        rptDoc.SetParameterValue("IsShamsi", SharedData.AppConfig.Company.TarikhShamsi)

        ' When printing straight to the printer, pages 1..10000 are printed unless a page range
        ' was chosen. One uncollated copy is sent.
        If Options IsNot Nothing AndAlso Options.rbPrintOn.IsChecked Then
            rptDoc.PrintOptions.PrinterName = Options.cbPrinterList.SelectedItem
            Dim PageFrom As Integer = 1, PageTo As Integer = 10000
            If Options.rbPageSelected.IsChecked Then
                PageFrom = CInt(Options.txtPageFrom.Value)
                PageTo = CInt(Options.txtPageTo.Value)
            End If
            rptDoc.PrintToPrinter(1, False, PageFrom, PageTo)
            ' The form is never shown on this path, so FormClosed never releases this report.
            rptDoc.Close()
            rptDoc.Dispose()
            Exit Sub
        End If
        ' In viewer mode the report stays open for as long as the window does. The same selection
        ' formula is given to the viewer so the preview matches the print.
        CrystalReportViewer.ReportSource = rptDoc
        CrystalReportViewer.ViewTimeSelectionFormula = rptDoc.RecordSelectionFormula
        Me.Text = Title
        Me.Show()
    End Sub

    ''' <summary>
    ''' This releases the report the viewer holds, whichever ShowReport or caller assigned it.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If CrystalReportViewer.ReportSource IsNot Nothing Then
            CrystalReportViewer.ReportSource.Close()
            CrystalReportViewer.ReportSource.Dispose()
        End If
    End Sub

    Private Sub ChequePrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs when ShowReport calls Show, after Me.Text has been set, so the viewer gets the
        ' report's title.
        CrystalReport.SetReport(CrystalReportViewer, Me.Text)
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Reprinting from the viewer sends the report to the printer, copies, collation and page
        ' range picked in the standard print dialog. A print error is shown to the user, and the
        ' window stays open.
        Dim cro As ReportClass = CrystalReportViewer.ReportSource
        Using dlg As New PrintDialog
            dlg.AllowSomePages = True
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
        ' The viewer is enabled only once the form is on screen.
        Me.CrystalReportViewer.Enabled = True
    End Sub
End Class
