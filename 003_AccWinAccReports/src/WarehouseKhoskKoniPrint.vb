' Configures a Crystal Reports warehouse report from a data table and a shared printer-options
' form, then either prints it at once or shows it in an embedded viewer as an MDI child.
' ShowReport does all the setup in order: it stores the arguments, picks page size, binds the
' data, copies the table view's sort into the report's sort slots, and sets record selection,
' parameters, formatting and margins. In viewer mode the viewer owns the report: closing the form
' closes and disposes it, and the Print button reprints it through a standard print dialog.
' ShowReport must run before the form is shown, since the Load handler, Print button and close
' handler all work on the viewer's report source.
Imports AccWin.AccTools
Imports AccWinData
Imports AccWinData.dsReports2
Imports FenletorLib

Public Class WarehouseKhoskKoniPrint

    ''' <summary>
    ''' These fields hold the ShowReport arguments and are read only inside ShowReport.
    ''' </summary>
    Dim _DT As ViwAccWarehouseDataTable
    Dim _Title, _FromLabel, _ToLabel, _AccTitle, _AccCode As String
    Dim _Options As PrinterOptions
    ''' <summary>
    ''' The dialog is created once per form and reused by each click of the Print button.
    ''' </summary>
    Dim PrintDialog1 As New PrintDialog

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' This is the main public method to be called for calling/showing the report
    ''' </summary>
    ''' <param name="Title">A title</param>
    ''' <param name="FromLabel">From labels</param>
    ''' <param name="ToLabel">To Label</param>
    ''' <param name="Options">Common form between all reports for selection of 
    ''' printing options</param>
    ''' <param name="MdiParent">Name of calling form</param>
    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As dsReports2.ViwAccWarehouseDataTable, _
                          ByVal FromLabel As String, ByVal ToLabel As String, ByVal AccTitle As String, ByVal AccCode As String, _
                        ByRef Options As PrinterOptions, ByVal MdiParent As Form)

        _DT = AccDt
        _Title = Title
        _FromLabel = FromLabel
        _ToLabel = ToLabel
        _AccTitle = AccTitle
        _AccCode = AccCode
        _Options = Options

        ' The same report class is used for every paper choice; the paper option only changes page
        ' size and orientation below.
        Dim rptDocument As CrystalDecisions.CrystalReports.Engine.ReportClass = New rptWarehouseA4KhoskKoni

        If _Options.Paper = PrinterOptions.PaperType.A4Portrait Then
            'Firstly I set the paper size to A4.
            rptDocument.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            'Then I set the orientation to Landscape
            rptDocument.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

        Else
            'Firstly I set the paper size to A3.
            rptDocument.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA3
            'Then I set the orientation to Portrait
            rptDocument.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
        End If

        'Below statement sets a Table from dataset to the report
        rptDocument.SetDataSource(_DT)

        rptDocument.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False

        '*************Sort Data:
        Dim i As Integer = 0
        ' i counts filled report sort slots. Example: a view sort of "[DocDatePer] DESC, [Code]"
        ' is upper-cased and split on spaces into "[DOCDATEPER]", "DESC," and "[CODE]"; the first
        ' maps to DocDate in slot 0, "DESC," is trimmed to DESC and turns slot 0 descending, and
        ' CODE fills slot 1.
        Dim LastMatched As Boolean = False
        ' With no view sort the report keeps the sort fields it was designed with.
        If _DT.DefaultView.Sort.Trim <> String.Empty Then
            Dim _Sorts As String() = _DT.DefaultView.Sort.ToUpper.Split(" ")
            For Each s As String In _Sorts
                ' One leading comma, then one bracket, are stripped, followed by one trailing
                ' comma and then one bracket, so "[CODE]," ends up as "CODE".
                If s.StartsWith(",") Then s = s.Substring(1)
                If s.StartsWith("[") Then s = s.Substring(1)
                If s.EndsWith(",") Then s = s.Substring(0, s.Length - 1)
                If s.EndsWith("]") Then s = s.Substring(0, s.Length - 1)
                ' The view column DocDatePer is sorted through the report's DocDate field.
                If s.ToUpper = "DOCDATEPER" Then s = "DocDate"
                ' DESC applies to the field set just before it (index i-1). A leading DESC, or one
                ' after a column the report lacks, is skipped.
                If s = "DESC" Then
                    Try
                        If LastMatched Then rptDocument.DataDefinition.SortFields(i - 1).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
                    Catch ex As Exception

                    End Try
                Else
                    Dim _Field As CrystalDecisions.CrystalReports.Engine.FieldDefinition
                    ' The field is looked up by its upper-cased name; a Nothing result leaves i
                    ' unchanged.
                    _Field = rptDocument.Database.Tables(0).Fields(s)
                    LastMatched = Not _Field Is Nothing

                    If Not _Field Is Nothing Then
                        Try
                            rptDocument.DataDefinition.SortFields(i).Field = _Field
                            i += 1
                        Catch ex As Exception
                            Exit For ' the report has no further sort slots, so the remaining fields are not applied
                        End Try
                    End If
                End If
            Next
        End If

        ' If none of the three choices is checked, the report's own selection formula stays in
        ' place.
        If _Options.rbPrintAll.IsChecked Then
            rptDocument.RecordSelectionFormula = ""
        ElseIf _Options.rbPrintSelected.IsChecked Then
            rptDocument.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf _Options.rbPrintUnselected.IsChecked Then
            rptDocument.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If

        If Options.cbPrintDate.Checked Then
            Dim pdate As New PersianDate
            ' The print time text comes from PersianDate, using the company's century and calendar
            ' settings.
            rptDocument.SetParameterValue("PrintDate", "زمان چاپ: " & pdate.GetLongDateTime(3, Not SharedData.AppConfig.Company.TarikhBaGharn, True, SharedData.AppConfig.Company.TarikhShamsi))
        Else
            rptDocument.SetParameterValue("PrintDate", "")
        End If
        rptDocument.SetParameterValue("Title", _Title)
        rptDocument.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
        ' Both sum parameters are always passed as zero here.
        rptDocument.SetParameterValue("SumDebit", 0)
        rptDocument.SetParameterValue("SumCredit", 0)
        rptDocument.SetParameterValue("FromLabel", _FromLabel)
        rptDocument.SetParameterValue("ToLabel", _ToLabel)
        rptDocument.SetParameterValue("AccTitle", _AccTitle)
        rptDocument.SetParameterValue("AccCode", _AccCode)
        ' The number font is passed as a name, a style flag of 1 for bold or 0 otherwise, and a
        ' size.
        rptDocument.SetParameterValue("NumFontName", AccToolsSettings.FontOfNumbersInReports.Name)
        If AccToolsSettings.FontOfNumbersInReports.Bold Then
            rptDocument.SetParameterValue("NumFontStyle", 1)
        Else
            rptDocument.SetParameterValue("NumFontStyle", 0)
        End If
        rptDocument.SetParameterValue("NumFontSize", AccToolsSettings.FontOfNumbersInReports.Size)
        ' A checked box sends False to UseAlternate, an unchecked one True.
        rptDocument.SetParameterValue("UseAlternate", Not _Options.cbUseAlternate.Checked)

        rptDocument.SetParameterValue("Banner", "سیستم مكانیزه مالی نمونه Tel:(0000)0000000 sample-vendor.example")

        rptDocument.SetParameterValue("MultiLine", _Options.cbMultiLine.Checked)

        ' If any named object is missing, the exception skips the rest of these format changes
        ' without reporting it.
        If Not Options.cbUseAlternate.Checked Then
            Try
                rptDocument.ReportDefinition.ReportObjects("BoxTitle").ObjectFormat.EnableSuppress = True
                rptDocument.ReportDefinition.ReportObjects("BoxPrevSum").ObjectFormat.EnableSuppress = True
                CType(rptDocument.ReportDefinition.ReportObjects("BoxSumPage"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
                CType(rptDocument.ReportDefinition.ReportObjects("BoxSumEnd"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White

            Catch ex As Exception

            End Try
        End If

        ' The right and left margins are passed in swapped positions, mirroring the page; for
        ' example left 500 and right 300 become left 300 and right 500.
        If SharedData.AppConfig.Global.LeftMargin Then
            Dim MarginChanges As CrystalDecisions.Shared.PageMargins
            Dim pageMarginOriginal As CrystalDecisions.Shared.PageMargins
            pageMarginOriginal = rptDocument.PrintOptions.PageMargins
            MarginChanges = New CrystalDecisions.Shared.PageMargins( _
                                            pageMarginOriginal.rightMargin, _
                                            pageMarginOriginal.topMargin, _
                                            pageMarginOriginal.leftMargin, _
                                            pageMarginOriginal.bottomMargin)
            rptDocument.PrintOptions.ApplyPageMargins(MarginChanges)
        End If
        ' In direct printing the report is closed and disposed straight after printing and the
        ' form is never shown.
        If _Options.rbPrintOn.IsChecked Then
            rptDocument.PrintOptions.PrinterName = CStr(_Options.cbPrinterList.SelectedItem)
            Dim PageFrom = 1
            Dim PageTo = 10000
            If _Options.rbPageSelected.IsChecked Then
                PageFrom = CInt(_Options.txtPageFrom.Value)
                PageTo = CInt(_Options.txtPageTo.Value)
            End If
            ' Prints one uncollated copy of the chosen pages, or of pages 1 to 10000, which in
            ' practice means every page of the report.
            rptDocument.PrintToPrinter(1, False, PageFrom, PageTo)
            rptDocument.Close()
            rptDocument.Dispose()

        Else
            '***************Show Report
            CrystalReportViewer2.ReportSource = rptDocument
            ' The viewer gets the same selection formula, so the preview shows the same records
            ' that printing would.
            CrystalReportViewer2.ViewTimeSelectionFormula = rptDocument.RecordSelectionFormula
            ' The form opens as a child of the calling MDI form.
            Me.MdiParent = MdiParent
            Me.Show()
        End If

    End Sub

    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The report set as the viewer's source in ShowReport is released here when the form
        ' closes.
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()
    End Sub

    Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedData.SetHelpFile("Report\PrintPreview.htm")
        ' The viewer is set up with the report's heading text when the form loads.
        CrystalReport.SetReport(CrystalReportViewer2, "دفتر كالا")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        ' The viewer's toolbar is set up again each time the viewer is clicked.
        CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The Print button reprints the report already bound to the viewer instead of building a
        ' new one.
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = CrystalReportViewer2.ReportSource

        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            With PrintDialog1.PrinterSettings

                rpt.PrintOptions.PrinterName = .PrinterName
                Dim s1 As Integer = .FromPage
                Dim s2 As Integer = .ToPage
                ' For all pages, 0 and 0 are passed, which PrintToPrinter treats as the whole
                ' report; the other ranges keep the dialog's From and To pages.
                Select Case .PrintRange
                    Case Drawing.Printing.PrintRange.AllPages
                        s1 = 0
                        s2 = 0

                    Case Drawing.Printing.PrintRange.Selection

                    Case Drawing.Printing.PrintRange.SomePages

                End Select
                Try
                    ' Copies and collation come from the dialog, and any print error is shown to
                    ' the user rather than raised.
                    rpt.PrintToPrinter(.Copies, .Collate, s1, s2)
                Catch ex As Exception
                    FenletorLib.azExceptionShow.Show(ex, "", "")
                End Try
            End With
        End If
    End Sub

    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The viewer is enabled only once the form is on screen.
        CrystalReportViewer2.Enabled = True
    End Sub
End Class
