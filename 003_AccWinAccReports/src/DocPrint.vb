' Builds a Crystal Reports accounting-document report from a ViwDocument table, then either sends
' it straight to a printer or shows it in this form's viewer. ShowReport picks a layout from the
' keyboard state, the code-column setting and the paper type. It then rewrites the rows' display
' dates and fills the report parameters from company settings, print options and report fonts. The
' close and print handlers work on the report that ShowReport placed in the viewer, and that
' report stays open until the form closes.
Imports System.Drawing.Printing
Imports AccWinData.dsReports
Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FenletorLib

Public Class DocPrint : Inherits BaseForm
    ''' <summary>
    ''' One dialog is kept for the form's lifetime, so a reprint from the preview starts from the
    ''' printer and range chosen last time.
    ''' </summary>
    Private PrintDialog1 As New PrintDialog

    Public Sub ShowReport(ByVal dt As AccWinData.dsReports.ViwDocumentDataTable, ByRef Options As PrinterOptions, ByVal MdiParent As Form, ByVal PrintUserNumber As Boolean)
        Dim rpt As ReportClass
        ' Holding Ctrl picks rptDocumentAlterio whatever the paper and code-column settings. Ctrl
        ' is read again below, so that layout also gets portrait A4 and comma-separated dates.
        If My.Computer.Keyboard.CtrlKeyDown Then
            rpt = New rptDocumentAlterio
        Else
            If SharedData.AppConfig.DefDocument.PrintCodeColumn Then
                If Options.Paper = AccTools.PrinterOptions.PaperType.A4Portrait Then
                    rpt = New rptDocumentCode
                Else
                    rpt = New rptDocumentLandscapeCode
                End If
            Else
                If Options.Paper = AccTools.PrinterOptions.PaperType.A4Portrait Then
                    rpt = New rptDocument
                Else
                    rpt = New rptDocumentLandscape
                End If
            End If

        End If
        ' Rows are changed in place in the caller's table. If TarikhShamsi is off, every row's
        ' DocDatePer is rebuilt with "/" separators. If it is on, rows keep their existing
        ' DocDatePer unless Ctrl is held, which rebuilds them with "," separators.
        If SharedData.AppConfig.Company.TarikhShamsi = False Then
            For Each dr As AccWinData.dsReports.ViwDocumentRow In dt
                dr.DocDatePer = New PersianDate(dr.DocDate).Value(False, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            Next
        Else
            If My.Computer.Keyboard.CtrlKeyDown Then
                For Each dr As AccWinData.dsReports.ViwDocumentRow In dt
                    dr.DocDatePer = New PersianDate(dr.DocDate).Value(True, False, Not SharedData.AppConfig.Company.TarikhBaGharn, ",")
                Next
            End If
        End If

        rpt.SetDataSource(dt)
        ' Keeps the report's page size tied to the printer paper, so the orientation and size
        ' chosen below reach the printer.
        rpt.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False
        ' For example, A4Landscape with Ctrl held fails the first test and passes the second,
        ' giving portrait A4. Any paper type other than A4Landscape or A4Portrait, without Ctrl,
        ' falls through to portrait A3.
        If (Options.Paper = AccTools.PrinterOptions.PaperType.A4Landscape And Not My.Computer.Keyboard.CtrlKeyDown) Then 'Landscape
            rpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
        ElseIf Options.Paper = AccTools.PrinterOptions.PaperType.A4Portrait Or My.Computer.Keyboard.CtrlKeyDown Then 'Potrait
            rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
        Else
            rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA3
        End If

        ' PrintDate gets a value on both paths, like every other parameter here, so the report
        ' never lacks one.
        If Options.cbPrintDate.Checked Then
            Dim t As New PersianDate
            rpt.SetParameterValue("PrintDate", "زمان چاپ: " & t.GetLongDateTime(3, Not SharedData.AppConfig.Company.TarikhBaGharn, True, SharedData.AppConfig.Company.TarikhShamsi))
        Else
            rpt.SetParameterValue("PrintDate", "")
        End If
        rpt.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
        rpt.SetParameterValue("MultiLine", Options.cbMultiLine.Checked)
        ' Holding Shift while the report is built leaves the banner blank.
        If Not My.Computer.Keyboard.ShiftKeyDown Then
            rpt.SetParameterValue("Banner", "سیستم مكانیزه مالی Tel:(0000)0000000 vendor.example")
        Else
            rpt.SetParameterValue("Banner", String.Empty)
        End If
        rpt.SetParameterValue("Decimal", SharedData.AppConfig.Company.Decimals)
        rpt.SetParameterValue("Sign1", SharedData.AppConfig.DefDocument.Sign1)
        rpt.SetParameterValue("Sign2", SharedData.AppConfig.DefDocument.Sign2)
        rpt.SetParameterValue("Sign3", SharedData.AppConfig.DefDocument.Sign3)

        rpt.SetParameterValue("NumFont", AccWin.AccTools.AccConfigurationValues.Font2Str4Print(AccWin.AccTools.AccToolsSettings.FontOfNumbersInReports))
        ' The number font's Strikeout flag is the only thing that selects between the two
        ' ReduceFontSize values.
        If AccWin.AccTools.AccToolsSettings.FontOfNumbersInReports.Strikeout Then
            rpt.SetParameterValue("ReduceFontSize", -1)
        Else
            rpt.SetParameterValue("ReduceFontSize", 7)
        End If

        rpt.SetParameterValue("TextFont", AccWin.AccTools.AccConfigurationValues.Font2Str4Print(AccWin.AccTools.AccToolsSettings.FontOfTextsInReports))
        rpt.SetParameterValue("MainTitleFont", AccWin.AccTools.AccConfigurationValues.Font2Str4Print(AccWin.AccTools.AccToolsSettings.FontOfMainTitleInReports))
        rpt.SetParameterValue("CoNameFont", AccWin.AccTools.AccConfigurationValues.Font2Str4Print(AccWin.AccTools.AccToolsSettings.FontOfCoNameInReports))
        rpt.SetParameterValue("TitleFont", AccWin.AccTools.AccConfigurationValues.Font2Str4Print(AccWin.AccTools.AccToolsSettings.FontOfTitlesInReports))
        rpt.SetParameterValue("SumFont", AccWin.AccTools.AccConfigurationValues.Font2Str4Print(AccWin.AccTools.AccToolsSettings.FontOfSumsInReports))
        rpt.SetParameterValue("SignFont", AccWin.AccTools.AccConfigurationValues.Font2Str4Print(AccWin.AccTools.AccToolsSettings.FontOfSignsInReports))

        rpt.SetParameterValue("PrintUserNumber", PrintUserNumber)
        ' When alternate boxes are off, the title and closing-sum boxes are hidden. Any failure
        ' while suppressing them is ignored, and the report is still produced.
        If Options.cbUseAlternate.Checked = False Then
            Try
                rpt.ReportDefinition.ReportObjects("BoxTitle").ObjectFormat.EnableSuppress = True
                rpt.ReportDefinition.ReportObjects("BoxSumEnd").ObjectFormat.EnableSuppress = True
            Catch ex As Exception

            End Try
        End If

        ' PageMargins takes left, top, right, bottom, so passing the right margin first swaps the
        ' sides. For example, left 10 and right 20 become left 20 and right 10.
        If SharedData.AppConfig.Global.LeftMargin = True Then
            Dim pm As PageMargins
            With rpt.PrintOptions.PageMargins
                pm = New PageMargins(.rightMargin, .topMargin, .leftMargin, .bottomMargin)
            End With
            rpt.PrintOptions.ApplyPageMargins(pm)
        End If

        ' Printing directly uses the printer picked in the options list. With no page range
        ' selected, pages 1 to 10000 are sent.
        If Options.rbPrintOn.IsChecked Then
            rpt.PrintOptions.PrinterName = CType(Options.cbPrinterList.SelectedItem(), String)
            Dim fromPg As Int32 = 1, toPg As Int32 = 10000
            If Options.rbPageSelected.IsChecked Then
                fromPg = CType(Options.txtPageFrom.Value, Int32)
                toPg = CType(Options.txtPageTo.Value, Int32)
            End If
            ' Prints one uncollated copy of the chosen pages, or of pages 1 through 10000.
            rpt.PrintToPrinter(1, False, fromPg, toPg)
            ' No viewer holds the report on this path, so it is released as soon as printing
            ' returns.
            rpt.Close()
            rpt.Dispose()

        Else
            ' The viewer now owns the report, and TheFormClosed closes and disposes it.
            CrystalReportViewer.ReportSource = rpt
            CrystalReportViewer.ViewTimeSelectionFormula = rpt.RecordSelectionFormula
            ' The parameter MdiParent shadows the form property, so Me is needed to set the form's
            ' own parent.
            Me.MdiParent = MdiParent
            Me.Show()
        End If
    End Sub

    ''' <summary>
    ''' Releases the report that ShowReport gave the viewer in preview mode.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        With CrystalReportViewer.ReportSource
            .Close()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Sets the preview help page, applies the shared viewer setup with the document title, and
    ''' opens maximized.
    ''' </summary>
    Private Sub rptCrysAccList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedData.SetHelpFile("Report\PrintPreview.htm")
        CrystalReport.SetReport(CrystalReportViewer, "سند حسابداری")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Each click on the viewer reapplies the shared toolbar setup.
    ''' </summary>
    Private Sub CrystalReportViewer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer.Click
        CrystalReport.SetToolbar(CrystalReportViewer)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reprints the previewed report with the copies, collation, printer and range taken from a
    ''' standard print dialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Dim rpt As ReportClass = CType(CrystalReportViewer.ReportSource, ReportClass)
        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            Dim settings As PrinterSettings = PrintDialog1.PrinterSettings
            rpt.PrintOptions.PrinterName = settings.PrinterName
            Dim fromPg As Int32 = settings.FromPage
            Dim toPg As Int32 = settings.ToPage
            ' For All pages, the range is set to 0 and 0, which PrintToPrinter treats as the whole
            ' report. Selection and SomePages keep the dialog's FromPage and ToPage.
            Select Case settings.PrintRange
                Case PrintRange.AllPages
                    fromPg = 0
                    toPg = 0
                Case PrintRange.Selection
                Case PrintRange.SomePages
            End Select
            Try
                ' Print errors are shown to the user rather than thrown, so the preview stays
                ' open.
                rpt.PrintToPrinter(settings.Copies, settings.Collate, fromPg, toPg)
            Catch ex As Exception
                azExceptionShow.Show(ex)
            End Try
            settings = Nothing
        End If
    End Sub

    Private Sub This_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' The viewer is enabled only once the form has been shown.
        Me.CrystalReportViewer.Enabled = True
    End Sub
End Class
