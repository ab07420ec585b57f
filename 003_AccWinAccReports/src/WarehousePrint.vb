' Builds a Crystal Reports warehouse report from a view data table and either prints it straight
' to a printer or shows it on this form as an MDI child. ShowReport picks a layout from the print
' type, paper choice and count-only flag, then binds the table. It copies the table's DataView
' sort into the report's sort slots and sets record selection, parameters, box styling and
' margins. While the form is open the viewer owns the report: the Print button reprints it through
' a standard print dialog, and closing the form closes and disposes it.
Imports AccWinData.dsReports2
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FenletorLib
#Region " Class accListprint "
Public Class WarehousePrint
    Inherits AccWin.AccTools.BaseForm
    ''' <summary>
    ''' Inputs copied from ShowReport. Only ShowReport reads them; the handlers below work from the
    ''' viewer's report source instead.
    ''' </summary>
    Dim _DT As ViwAccWarehouseDataTable
    Dim _Title, _FromLabel, _ToLabel, _AccTitle, _AccCode As String
    Dim _Options As AccTools.PrinterOptions
    ''' <summary>
    ''' A single dialog instance serves every Print click for this form's lifetime.
    ''' </summary>
    Dim PrintDialog1 As New PrintDialog
    ''' <summary>
    ''' Entry point for this form. On the direct-print path it returns without showing the form.
    ''' Options supplies the paper, selection, printer, page range, date and styling choices.
    ''' </summary>
    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As ViwAccWarehouseDataTable,
                          ByVal FromLabel As String, ByVal ToLabel As String,
                          ByVal AccTitle As String, ByVal AccCode As String,
                          ByRef Options As AccTools.PrinterOptions,
                          ByVal MdiParent As Form, Optional ByVal CountOnly As Boolean = False, Optional ByVal PrintType As Integer = 1)
        _DT = AccDt
        _Title = Title
        _FromLabel = FromLabel
        _ToLabel = ToLabel
        _AccTitle = AccTitle
        _AccCode = AccCode
        _Options = Options
        Dim CRD As ReportClass
        ' PrintType 2 always uses the second landscape layout. Otherwise the A4 portrait choice
        ' gets a portrait layout, with its own variant when CountOnly is set, and every other
        ' paper choice gets the first landscape layout. Both landscape layouts print A4 landscape
        ' only for the A4Landscape choice and A3 portrait for anything else.
        If PrintType = 2 Then
            CRD = New rptWarehouseA4Landscape2
            '-------------------
            If _Options.Paper = AccTools.PrinterOptions.PaperType.A4Landscape Then
                CRD.PrintOptions.PaperSize = PaperSize.PaperA4
                CRD.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Else
                '-----------------
                CRD.PrintOptions.PaperSize = PaperSize.PaperA3
                CRD.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            End If
        Else
            If _Options.Paper = AccTools.PrinterOptions.PaperType.A4Portrait Then
                If CountOnly Then
                    CRD = New rptWarehouseA4PortraitNoRiall
                Else
                    CRD = New rptWarehouseA4Portrait
                End If
                '---------------
                CRD.PrintOptions.PaperSize = PaperSize.PaperA4
                CRD.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            Else
                CRD = New rptWarehouseA4Landscape
                '-------------------
                If _Options.Paper = AccTools.PrinterOptions.PaperType.A4Landscape Then
                    CRD.PrintOptions.PaperSize = PaperSize.PaperA4
                    CRD.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                Else
                    '-----------------
                    CRD.PrintOptions.PaperSize = PaperSize.PaperA3
                    CRD.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                End If
            End If
        End If
        '-----------------
        CRD.SetDataSource(CType(_DT, DataTable))
        '-------------
        CRD.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False
        '-------------Sort-----------
        Dim FieldCount As Integer = 0
        Dim LastMatched As Boolean = False
        ' The view's sort text is split on spaces and each token is trimmed of a leading comma or
        ' bracket and a trailing comma or bracket. For example, "[DocNo], [DocDatePer] DESC"
        ' upper-cases to tokens "[DOCNO],", "[DOCDATEPER]" and "DESC". These become DOCNO in slot
        ' 0, DocDate in slot 1, and descending order on slot 1.
        If _DT.DefaultView.Sort.Trim() <> String.Empty Then
            Dim Fields() As String = _DT.DefaultView.Sort.ToUpper().Split(" "c)
            Dim oField As FieldDefinition
            For Each F As String In Fields
                If F.StartsWith(",") Then
                    F = F.Substring(1)
                End If
                If F.StartsWith("[") Then
                    F = F.Substring(1)
                End If
                If F.EndsWith(",") Then
                    F = F.Substring(0, F.Length - 1)
                End If
                If F.EndsWith("]") Then
                    F = F.Substring(0, F.Length - 1)
                End If
                ' The DocDatePer view column is sorted by the report's DocDate column.
                If F.ToUpper() = "DOCDATEPER" Then F = "DocDate"
                If F = "DESC" Then
                    Try
                        ' DESC applies to the sort field set just before it. A DESC that comes first
                        ' or follows a column the report lacks is skipped.
                        If LastMatched Then CRD.DataDefinition.SortFields(FieldCount - 1).SortDirection = SortDirection.DescendingOrder
                    Catch ex As Exception
                    End Try
                    Continue For
                End If
                ' A token that isn't a column of the report's first table leaves LastMatched
                ' false, so a DESC right after it is ignored.
                oField = CRD.Database.Tables(0).Fields(F)
                LastMatched = Not oField Is Nothing
                If Not oField Is Nothing Then
                    Try
                        ' Each column takes the next sort slot the layout defines; columns
                        ' beyond its slots are left out.
                        CRD.DataDefinition.SortFields(FieldCount).Field = oField
                        FieldCount += 1
                    Catch ex As Exception
                        Exit For
                    End Try
                End If
            Next
        End If
        '----------------------'
        If _Options.rbPrintAll.IsChecked Then
            CRD.RecordSelectionFormula = ""
        ElseIf _Options.rbPrintSelected.IsChecked Then
            CRD.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf _Options.rbPrintUnselected.IsChecked Then
            CRD.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If
            '----------------------
            If Options.cbPrintDate.Checked Then
                Dim Shamsi As New PersianDate
                CRD.SetParameterValue("PrintDate", "زمان چاپ: " & Shamsi.GetLongDateTime(3, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, True, AccWin.AccTools.SharedData.AppConfig.Company.TarikhShamsi))
            Else
                CRD.SetParameterValue("PrintDate", "")
            End If
        CRD.SetParameterValue("Title", _Title)
        CRD.SetParameterValue("CoName", AccTools.SharedData.AppConfig.Company.Title)
        '------------
        CRD.SetParameterValue("SumDebit", 0)
        CRD.SetParameterValue("SumCredit", 0)
        '-----------
        CRD.SetParameterValue("FromLabel", _FromLabel)
        CRD.SetParameterValue("ToLabel", _ToLabel)
        CRD.SetParameterValue("AccTitle", _AccTitle)
        CRD.SetParameterValue("AccCode", _AccCode)
        '11-99
        CRD.SetParameterValue("NumFontName", AccTools.AccToolsSettings.FontOfNumbersInReports.Name)
        If AccTools.AccToolsSettings.FontOfNumbersInReports.Bold Then
            CRD.SetParameterValue("NumFontStyle", CInt(FontStyle.Bold))
        Else
            CRD.SetParameterValue("NumFontStyle", CInt(FontStyle.Regular))
        End If
        CRD.SetParameterValue("NumFontSize", AccTools.AccToolsSettings.FontOfNumbersInReports.Size)
        '-------------------
        CRD.SetParameterValue("UseAlternate", Not _Options.cbUseAlternate.Checked)

        CRD.SetParameterValue("Banner", "سیستم مكانیزه مالی Tel:(0000)0000000 vendor.example")
        CRD.SetParameterValue("MultiLine", _Options.cbMultiLine.Checked)
        ' Without the alternate style, the title box is hidden and both sum boxes are filled
        ' white. Any error, such as a layout lacking one of these objects, is swallowed.
        If Not Options.cbUseAlternate.Checked Then
            Try
                CRD.ReportDefinition.ReportObjects("BoxTitle").ObjectFormat.EnableSuppress = True
                CType(CRD.ReportDefinition.ReportObjects("BoxSumPage"), BoxObject).FillColor = Color.White
                CType(CRD.ReportDefinition.ReportObjects("BoxSumEnd"), BoxObject).FillColor = Color.White
            Catch ex As Exception
            End Try
        End If
        '------------
        If AccTools.SharedData.AppConfig.Global.LeftMargin Then
            Dim Margin As PageMargins
            With CRD.PrintOptions.PageMargins
                Margin = New PageMargins(.rightMargin, .topMargin, .leftMargin, .bottomMargin)
            End With
            CRD.PrintOptions.ApplyPageMargins(Margin)
        End If
        '------------' Printing direct, without Preview
        If _Options.rbPrintOn.IsChecked Then
            CRD.PrintOptions.PrinterName = CStr(_Options.cbPrinterList.SelectedItem)
            Dim FromPage As Integer = 1, ToPage As Integer = 10000
            If _Options.rbPageSelected.IsChecked Then
                FromPage = _Options.txtPageFrom.Value
                ToPage = _Options.txtPageTo.Value
            End If
            ' Direct printing sends one uncollated copy of the chosen pages, or of pages 1 to
            ' 10000. Exit Sub leaves the form unshown, so the report is released here.
            CRD.PrintToPrinter(1, False, FromPage, ToPage)
            CRD.Close()
            CRD.Dispose()
            Exit Sub
        End If
        '================================================
        CrystalReportViewer2.ReportSource = CRD
        CrystalReportViewer2.ViewTimeSelectionFormula = CRD.RecordSelectionFormula
        Me.MdiParent = MdiParent
        Me.Show()
    End Sub
    ''' <summary>
    ''' Releases the report that ShowReport handed to the viewer. Only the shown path reaches here,
    ''' because the direct-print path disposes the report itself.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()
    End Sub
    ''' <summary>
    ''' Sets the help page and the viewer's report text, then opens maximized.
    ''' </summary>
    Private Sub rptCrysAccList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AccTools.SharedData.SetHelpFile("Report\PrintPreview.htm")
        AccTools.CrystalReport.SetReport(CrystalReportViewer2, "دفتر كالا")
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Clicking the viewer re-applies the shared toolbar setup.
    ''' </summary>
    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        AccWin.AccTools.CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reprints the report already in the viewer. The dialog offers page ranges but no current
    ''' page, selection or print-to-file.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim CR As ReportClass = DirectCast(CrystalReportViewer2.ReportSource, ReportClass)
        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            Dim PrinterSettings As System.Drawing.Printing.PrinterSettings = PrintDialog1.PrinterSettings
            CR.PrintOptions.PrinterName = PrinterSettings.PrinterName
            Dim PrintFrom As Integer = PrinterSettings.FromPage
            Dim PrintTo As Integer = PrinterSettings.ToPage

            ' For all pages, zero start and end page tell Crystal to print every page. Other
            ' ranges keep the dialog's From and To pages.
            Select Case PrinterSettings.PrintRange
                Case Drawing.Printing.PrintRange.AllPages
                    PrintFrom = 0
                    PrintTo = 0
                Case Drawing.Printing.PrintRange.Selection
                Case Drawing.Printing.PrintRange.SomePages
            End Select

            Try
                ' Copies and collation come from the dialog. A printing error is shown to the user
                ' rather than raised.
                CR.PrintToPrinter(PrinterSettings.Copies, PrinterSettings.Collate, PrintFrom, PrintTo)
            Catch ex As Exception
                azExceptionShow.Show(ex, "", "")
            End Try
            PrinterSettings = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The viewer is enabled only once the form is on screen.
    ''' </summary>
    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.CrystalReportViewer2.Enabled = True
    End Sub
End Class
#End Region
