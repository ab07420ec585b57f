' Builds the warehouse balance Crystal report from a filled data table and either sends it
' straight to a printer or shows it in this form's viewer. ShowReport carries the data view's sort
' order over to the report's sort fields, picks rows by their Selected flag, and fills the title,
' company, font and date parameters. On the viewer path the viewer holds the report, so
' btnPrint_Click reprints that same object and TheFormClosed closes and disposes it. ShowReport
' must therefore run before the form is shown or its Print button is used.
Imports AccWin.AccTools
Imports AccWinData
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports FenletorLib
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls

Public Class Warehouse8ColBalancePrint
  Inherits BaseForm

    ''' <summary>
    ''' Kept at form level, so printer settings chosen in one print carry over to the next within
    ''' this form.
    ''' </summary>
    Dim PrintDialog1 As New PrintDialog

    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As dsReports2.AccWarehouse8ColBalanceDataTable, ByVal FromLabel As String, ByVal ToLabel As String, ByVal AccTitle As String, ByVal AccCode As String, ByRef Options As PrinterOptions, ByVal MdiParent As System.Windows.Forms.Form)
        ' The report only has a landscape layout, so A4 portrait shows a message and stops before
        ' any report is built.
        If Options.Paper = PrinterOptions.PaperType.A4Portrait Then
            AzMsgBox.Show("فقط گزارش A4 افقی قابل تهیه است", "توجه")
            Return
        End If
        Dim Report As ReportClass
        Report = New rptWarehouse8ColBalanceA4Landscape
        ' Any paper type other than A4 landscape, having passed the portrait check above, prints
        ' the same report class as portrait A3.
        If Options.Paper = PrinterOptions.PaperType.A4Landscape Then
            Report.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Report.PrintOptions.PaperSize = PaperSize.PaperA4
        Else
            Report.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            Report.PrintOptions.PaperSize = PaperSize.PaperA3
        End If
        Report.SetDataSource(AccDt)

        ' m counts the sort fields filled so far, and LastMatched records whether the previous
        ' token was found as a report field.
        Dim m As Integer = 0
        Dim LastMatched As Boolean = False
        If AccDt.DefaultView.Sort.Trim <> String.Empty Then
            Dim sf As FieldDefinition
            ' For the sort "[DocCode] DESC, [Name]" the tokens are "[DOCCODE]", "DESC," and
            ' "[NAME]". After the brackets and commas are trimmed, DOCCODE fills slot 0, DESC
            ' makes slot 0 descending, and NAME fills slot 1.
            For Each s0 As String In AccDt.DefaultView.Sort.ToUpper.Split(" "c)
                Dim s As String = s0
                If s.StartsWith(",") Then s = s.Substring(1)
                If s.StartsWith("[") Then s = s.Substring(1)
                If s.EndsWith(",") Then s = s.Substring(0, s.Length - 1)
                If s.EndsWith("]") Then s = s.Substring(0, s.Length - 1)
                ' The view can sort on DOCDATEPER, but the report's field for it is DocDate.
                If s.ToUpper = "DOCDATEPER" Then s = "DocDate"
                If s = "DESC" Then
                    Try
                        ' DESC follows the field it applies to, so it changes the sort field added
                        ' last (m - 1). A DESC before any field or after an unknown one is skipped.
                        If LastMatched Then Report.DataDefinition.SortFields(m - 1).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
                    Catch ex As Exception

                    End Try
                Else
                    ' Tokens are looked up only in the report's first table.
                    sf = Report.Database.Tables(0).Fields(s)
                    LastMatched = sf IsNot Nothing
                    If sf IsNot Nothing Then
                        Try
                            ' This writes into sort slots the report already defines. When the
                            ' view has more sort columns than the report has slots, the write
                            ' fails and the loop stops, keeping the fields set so far.
                            Report.DataDefinition.SortFields(m).Field = sf
                            m += 1
                        Catch ex As Exception
                            Exit For
                        End Try
                    End If
                End If
            Next
        End If

        If Options.rbPrintAll.IsChecked Then
            ' An empty formula shows every row. The view's RowFilter is no Crystal formula, so the
            ' grid's filter is not passed on.
            Report.RecordSelectionFormula = ""
        ElseIf Options.rbPrintSelected.IsChecked Then
            ' Keeps only rows whose Selected field is true; the next branch keeps the rest.
            Report.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf Options.rbPrintUnselected.IsChecked Then
            Report.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If
        ' Leaves the page size tied to the printer's paper size.
        Report.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False
        If Options.cbPrintDate.Checked Then
            Dim pd As New PersianDate
            ' The date text follows the company's TarikhBaGharn and TarikhShamsi settings.
            Report.SetParameterValue("PrintDate", "زمان چاپ: " & pd.GetLongDateTime(3, Not SharedData.AppConfig.Company.TarikhBaGharn, True, SharedData.AppConfig.Company.TarikhShamsi))
        Else
            Report.SetParameterValue("PrintDate", "")
        End If
        Report.SetParameterValue("Title", Title)
        Report.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
        Report.SetParameterValue("FromLabel", FromLabel)
        Report.SetParameterValue("ToLabel", ToLabel)
        Report.SetParameterValue("AccTitle", AccTitle)
        Report.SetParameterValue("AccCode", AccCode)

        'رنگی کردن ديگر سطرها برای گزارش گردش های حساب
        Report.SetParameterValue("UseAlternate", Not Options.cbUseAlternate.Checked)
        Report.SetParameterValue("Banner", "سیستم مكانیزه مالی Tel:(0000)0000000 www.accounting.example")
        Report.SetParameterValue("NumFontName", AccToolsSettings.FontOfNumbersInReports.Name)
        ' The report takes the number font style as 1 for bold and 0 otherwise.
        If AccToolsSettings.FontOfNumbersInReports.Bold Then
            Report.SetParameterValue("NumFontStyle", 1)
        Else
            Report.SetParameterValue("NumFontStyle", 0)
        End If
        Report.SetParameterValue("NumFontSize", AccToolsSettings.FontOfNumbersInReports.Size)
        Report.SetParameterValue("MultiLine", Options.cbMultiLine.Checked)

        ' UseAlternate above is passed inverted, so an unchecked box means alternate rows are on.
        ' In that case the title box is hidden and both sum boxes turn white. Lookup or cast
        ' errors are swallowed so a layout without these objects still prints.
        If Not Options.cbUseAlternate.Checked Then
            Try
                Report.ReportDefinition.ReportObjects("BoxTitle").ObjectFormat.EnableSuppress = True
                DirectCast(Report.ReportDefinition.ReportObjects("BoxSumPage"), BoxObject).FillColor = System.Drawing.Color.White
                DirectCast(Report.ReportDefinition.ReportObjects("BoxSumEnd"), BoxObject).FillColor = System.Drawing.Color.White
            Catch ex As Exception

            End Try
        End If

        ' PageMargins takes left, top, right, bottom, so passing the right margin first swaps the
        ' sides. For example, left 200 and right 500 become left 500 and right 200.
        If SharedData.AppConfig.Global.LeftMargin Then
            Dim mMargin As PageMargins
            Dim originalMargins As PageMargins
            originalMargins = Report.PrintOptions.PageMargins
            mMargin = New PageMargins(originalMargins.rightMargin, originalMargins.topMargin, originalMargins.leftMargin, originalMargins.bottomMargin)
            Report.PrintOptions.ApplyPageMargins(mMargin)
        End If

        ' Direct printing never shows the form, so the report is closed and disposed here instead
        ' of in TheFormClosed.
        If Options.rbPrintOn.IsChecked Then
            Report.PrintOptions.PrinterName = CStr(Options.cbPrinterList.SelectedItem)
            Dim fp As Integer = 1
            Dim tp As Integer = 10000
            If Options.rbPageSelected.IsChecked Then
                fp = Options.txtPageFrom.Value
                tp = Options.txtPageTo.Value
            End If
            ' The chosen pages, or pages 1 to 10000 (the whole report), one copy, uncollated.
            Report.PrintToPrinter(1, False, fp, tp)
            Report.Close()
            Report.Dispose()
        Else
            ' The viewer gets the same selection formula, so it applies the same row filter as the
            ' report.
            CrystalReportViewer2.ReportSource = Report
            CrystalReportViewer2.ViewTimeSelectionFormula = Report.RecordSelectionFormula
            Me.MdiParent = MdiParent
            Me.Show()
        End If

    End Sub

    ''' <summary>
    ''' Frees the report that ShowReport gave to the viewer.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the help page and the viewer's setup and title, and opens the preview maximized.
    ''' </summary>
    Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AccTools.SharedData.SetHelpFile("Report\PrintPreview.htm")
        CrystalReport.SetReport(CrystalReportViewer2, "گردش و موجودی انبار")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Applies the toolbar setup again on every click in the viewer.
    ''' </summary>
    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reprints the report being viewed, using the printer, copies, collation and page range chosen
    ''' in the dialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Report As ReportClass
        Report = DirectCast(CrystalReportViewer2.ReportSource, ReportClass)

        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True

        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim prnSettings As System.Drawing.Printing.PrinterSettings = PrintDialog1.PrinterSettings
            Report.PrintOptions.PrinterName = prnSettings.PrinterName
            Dim nCopies As Integer = prnSettings.Copies
            Dim bCollate As Boolean = prnSettings.Collate
            Dim nFromPage As Integer = prnSettings.FromPage
            Dim nToPage As Integer = prnSettings.ToPage
            ' For all pages, 0 and 0 tell PrintToPrinter to print the whole report. For a page
            ' range, the dialog's From and To values are used as they are. Selection is turned off
            ' in the dialog above and falls through the same way.
            Select Case prnSettings.PrintRange
                Case Printing.PrintRange.AllPages
                    nFromPage = 0
                    nToPage = 0
                Case Printing.PrintRange.Selection
                Case Printing.PrintRange.SomePages
            End Select
            ' A print failure is shown to the user rather than raised, and the form stays open.
            Try
                Report.PrintToPrinter(nCopies, bCollate, nFromPage, nToPage)
            Catch ex As Exception
                azExceptionShow.Show(ex, "", "")
            End Try

            prnSettings = Nothing
        End If
    End Sub
    ''' <summary>
    ''' The viewer is enabled only once the form is on screen.
    ''' </summary>
    Private Sub This_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        CrystalReportViewer2.Enabled = True
    End Sub

End Class
