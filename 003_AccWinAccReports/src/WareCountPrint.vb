' Builds a Crystal Reports document of ware counts from a typed data table and either sends it
' straight to a printer or shows it in the form's embedded viewer. ShowReport picks the layout and
' paper from the printer options, copies the table's view sort onto the report's sort fields, sets
' the record filter and header and font parameters, then branches on the print choice. When
' previewing, the viewer keeps the report as its source, so the Print button reprints it through a
' standard print dialog and closing the form closes and disposes it. On load the viewer is set up
' and the form maximized.
Imports AccWinData
Imports AccWin.AccTools
Imports FenletorLib
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class WareCountPrint
    Inherits BaseForm

    ''' <summary>
    ''' One dialog instance for the form's lifetime, reused by each Print button click.
    ''' </summary>
    Dim PrintDialog1 As New PrintDialog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' When direct printing is chosen the form is never shown and the report is released here;
    ''' otherwise the report goes to the viewer and the FormClosed handler releases it.
    ''' </summary>
    Public Sub ShowReport(ByVal Title As String, ByVal DT As dsReports2.ViwWareCountDataTable, ByRef Options As PrinterOptions, ByVal MdiParent As System.Windows.Forms.Form)
        Me.Text = Title
        Dim rptDoc As ReportClass = Nothing
        ' A4 portrait uses the portrait layout; A4 landscape and every other paper choice use the
        ' landscape layout, the latter with A3 paper.
        If Options.Paper = PrinterOptions.PaperType.A4Portrait Then
            rptDoc = New rptWareCountA4Portrait
            rptDoc.PrintOptions.PaperSize = PaperSize.PaperA4
            rptDoc.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        ElseIf Options.Paper = PrinterOptions.PaperType.A4Landscape Then
            rptDoc = New rptWareCountA4Landscape
            rptDoc.PrintOptions.PaperSize = PaperSize.PaperA4
            rptDoc.PrintOptions.PaperOrientation = PaperOrientation.Landscape
        Else
            rptDoc = New rptWareCountA4Landscape
            rptDoc.PrintOptions.PaperSize = PaperSize.PaperA3
            rptDoc.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        End If

        rptDoc.SetDataSource(DT)
        ' Keeps the report's page size tied to the printer's paper size.
        rptDoc.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False
        'Sort Data
        Dim i As Integer = 0
        ' Tracks whether the previous token matched a report field, so a following DESC is applied
        ' only to a sort field that was actually set.
        Dim LastMatched As Boolean = False
        If DT.DefaultView.Sort.Trim <> String.Empty Then
            'Replace Field name with CrystalReport Field object
            Dim FName() As String = DT.DefaultView.Sort.ToUpper.Split(New Char() {" "c})
            For Each fn As String In FName
                If fn.StartsWith(",") Then fn = fn.Substring(1)
                If fn.StartsWith("[") Then fn = fn.Substring(1)
                If fn.EndsWith(",") Then fn = fn.Substring(0, fn.Length - 1)
                If fn.EndsWith("]") Then fn = fn.Substring(0, fn.Length - 1)
                If fn.ToUpper = "DOCDATEPER" Then fn = "DocDate"
                If fn = "DESC" Then
                    If LastMatched Then rptDoc.DataDefinition.SortFields(i - 1).SortDirection = SortDirection.DescendingOrder
                    Continue For
                End If
                ' Tokens with no matching field in the first report table take no sort slot, so i
                ' counts only matched fields and SortFields(i) must already exist in the report
                ' definition.
                Dim crFD As FieldDefinition = rptDoc.Database.Tables(0).Fields(fn)
                LastMatched = Not crFD Is Nothing
                If Not crFD Is Nothing Then
                    rptDoc.DataDefinition.SortFields(i).Field = crFD
                    i = i + 1
                End If
            Next
        End If
        'Check if We Must Display the Document or Print it
        If Options.rbPrintAll.IsChecked Then
            rptDoc.RecordSelectionFormula = ""
        ElseIf Options.rbPrintSelected.IsChecked Then
            rptDoc.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf Options.rbPrintUnselected.IsChecked Then
            rptDoc.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If

        If Options.cbPrintDate.Checked Then
            Dim a As New PersianDate
            ' The print-time parameter is a label followed by the long date and time, formatted
            ' using two company date settings.
            rptDoc.SetParameterValue("PrintDate", "زمان چاپ: " & a.GetLongDateTime(3, Not SharedData.AppConfig.Company.TarikhBaGharn, True, SharedData.AppConfig.Company.TarikhShamsi))
        Else
            rptDoc.SetParameterValue("PrintDate", "")
        End If
        rptDoc.SetParameterValue("Title", Title)
        rptDoc.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
        rptDoc.SetParameterValue("NumFontName", AccToolsSettings.FontOfNumbersInReports.Name)
        ' The report takes font style as a number: 1 for bold, 0 otherwise.
        If AccToolsSettings.FontOfNumbersInReports.Bold Then
            rptDoc.SetParameterValue("NumFontStyle", 1)
        Else
            rptDoc.SetParameterValue("NumFontStyle", 0)
        End If
        rptDoc.SetParameterValue("NumFontSize", AccToolsSettings.FontOfNumbersInReports.Size)
        ' UseAlternate is passed inverted, so checking the box sends False.
        rptDoc.SetParameterValue("UseAlternate", Not Options.cbUseAlternate.Checked)
        rptDoc.SetParameterValue("Banner", "سیستم مكانیزه مالی نمونه Tel:(0000)0000000 example.example")
        rptDoc.SetParameterValue("MultiLine", Options.cbMultiLine.Checked)
        ' With the box unchecked, the header boxes are hidden and the sum boxes filled white; if
        ' an object is not found, the exception ends this block and the remaining objects stay
        ' unchanged.
        If Not Options.cbUseAlternate.Checked Then
            Try
                rptDoc.ReportDefinition.ReportObjects.Item("BoxTitle").ObjectFormat.EnableSuppress = True
                rptDoc.ReportDefinition.ReportObjects.Item("BoxPrevSum").ObjectFormat.EnableSuppress = True
                CType(rptDoc.ReportDefinition.ReportObjects.Item("BoxSumPage"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
                CType(rptDoc.ReportDefinition.ReportObjects.Item("BoxSumEnd"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
            Catch ex As Exception
            End Try
        End If
        ' Swaps left and right margins; for example left 500 and right 200 become left 200 and
        ' right 500.
        If SharedData.AppConfig.Global.LeftMargin Then
            With rptDoc.PrintOptions.PageMargins
                Dim NewMargin As PageMargins
                NewMargin = New PageMargins(.rightMargin, .topMargin, .leftMargin, .bottomMargin)
                rptDoc.PrintOptions.ApplyPageMargins(NewMargin)
            End With
        End If
        If Options.rbPrintOn.IsChecked Then
            rptDoc.PrintOptions.PrinterName = Options.cbPrinterList.SelectedItem
            Dim pFrom As Integer = 1, pTo As Integer = 10000
            If Options.rbPageSelected.IsChecked Then
                pFrom = CType(Options.txtPageFrom.Value, Integer)
                pTo = CType(Options.txtPageTo.Value, Integer)
            End If
            ' Prints one uncollated copy of the chosen pages, or of pages 1 through 10000.
            rptDoc.PrintToPrinter(1, False, pFrom, pTo)
            ' The form is never shown in this branch, so the report is closed and disposed here
            ' rather than in the close handler.
            rptDoc.Close()
            rptDoc.Dispose()
        Else
            CrystalReportViewer2.ReportSource = rptDoc
            ' The viewer gets the same filter as the report, so the preview shows only the chosen
            ' records.
            CrystalReportViewer2.ViewTimeSelectionFormula = rptDoc.RecordSelectionFormula
            Me.MdiParent = MdiParent
            Me.Show()
        End If
    End Sub

    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Releases the report handed to the viewer in ShowReport, which requires a report source
        ' to have been set.
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()

    End Sub

    Private Sub rptCrysAccList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedData.SetHelpFile("Report\PrintPreview.htm")
        ' Viewer setup uses the form's title, which ShowReport sets before Show.
        CrystalReport.SetReport(Me.CrystalReportViewer2, Me.Text)
        MyBase.WindowState = System.Windows.Forms.FormWindowState.Maximized

    End Sub

    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        ' Each click on the viewer reapplies the toolbar setup.
        CrystalReport.SetToolbar(Me.CrystalReportViewer2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Reprints whatever report the viewer holds, so this relies on ShowReport having previewed
        ' one.
        Dim aReport As ReportClass = CType(Me.CrystalReportViewer2.ReportSource, ReportClass)

        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            With PrintDialog1.PrinterSettings
                aReport.PrintOptions.PrinterName = .PrinterName
                Dim PFrom As Integer = .FromPage
                Dim Pto As Integer = .ToPage
                ' For all pages both bounds become 0, which PrintToPrinter treats as the whole
                ' report; Selection and SomePages keep the dialog's From and To pages, and copies
                ' and collation also come from the dialog.
                Select Case .PrintRange
                    Case System.Drawing.Printing.PrintRange.AllPages
                        PFrom = 0
                        Pto = 0
                    Case System.Drawing.Printing.PrintRange.Selection
                    Case System.Drawing.Printing.PrintRange.SomePages
                End Select
                Try
                    aReport.PrintToPrinter(.Copies, .Collate, PFrom, Pto)
                Catch ex As Exception
                    azExceptionShow.Show(ex, "", "")
                End Try
            End With

        End If
    End Sub

    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The viewer is enabled once the form is visible.
        Me.CrystalReportViewer2.Enabled = True
    End Sub

End Class
