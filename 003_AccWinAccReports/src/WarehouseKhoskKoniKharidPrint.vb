' Builds a Crystal Reports document from a ViwAccWarehouse data table and either sends it straight
' to a printer or shows it in this form's viewer. ShowReport must be called first. It stores its
' inputs, then sets on the report the paper, sort order, record filter, parameters and margins,
' and finally branches on the printer options. In preview mode the viewer keeps the report as its
' source. The print button and the close handler later reuse and release that same object.
Imports System.Drawing.Printing

Public Class WarehouseKhoskKoniKharidPrint


    ''' <summary>
    ''' These fields hold the ShowReport arguments and are read only inside ShowReport; the preview
    ''' path works from the viewer's ReportSource instead.
    ''' </summary>
    Private _DT As AccWinData.dsReports2.ViwAccWarehouseDataTable
    Private _Title As String
    Private _FromLabel As String
    Private _ToLabel As String
    Private _AccTitle As String
    Private _AccCode As String
    Private _Options As AccTools.PrinterOptions
    ''' <summary>
    ''' The dialog is created once per form, so the printer, copies and range chosen on one print
    ''' click are offered again on the next.
    ''' </summary>
    Private PrintDialog1 As New System.Windows.Forms.PrintDialog

    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As AccWinData.dsReports2.ViwAccWarehouseDataTable, ByVal FromLabel As String, ByVal ToLabel As String, ByVal AccTitle As String, ByVal AccCode As String, ByRef Options As AccTools.PrinterOptions, ByVal MdiParent As Form)
        _DT = AccDt
        _Title = Title
        _FromLabel = FromLabel
        _ToLabel = ToLabel
        _AccTitle = AccTitle
        _AccCode = AccCode
        _Options = Options

        Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportClass = New rptWarehouseA4KhoskKoniKharid
        If _Options.Paper = AccTools.PrinterOptions.PaperType.A4Portrait Then
            rptDoc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            rptDoc.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
        Else
            rptDoc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA3
            rptDoc.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
        End If
        rptDoc.SetDataSource(_DT)
        rptDoc.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False

        Dim i As Integer = 0
        Dim LastMatched As Boolean = False
        ' Turns the view's sort string into report sort fields. For example, "[DocDatePer] DESC,
        ' [Name]" is uppercased and split on spaces into "[DOCDATEPER]", "DESC," and "[NAME]".
        ' Brackets and commas are stripped, giving DocDate as sort field 0 (then made descending)
        ' and NAME as sort field 1.
        If _DT.DefaultView.Sort.Trim() <> String.Empty Then
            Dim items() As String = _DT.DefaultView.Sort.ToUpper.Split(" "c)
            Dim crField As CrystalDecisions.CrystalReports.Engine.FieldDefinition
            For Each item As String In items
                Dim s As String = item
                If s.StartsWith(",") Then s = s.Substring(1)
                If s.StartsWith("[") Then s = s.Substring(1)
                If s.EndsWith(",") Then s = s.Substring(0, s.Length - 1)
                If s.EndsWith("]") Then s = s.Substring(0, s.Length - 1)
                ' DOCDATEPER is sorted through the DocDate field of the report table.
                If s.ToUpper = "DOCDATEPER" Then s = "DocDate"
                If s = "DESC" Then
                    Try
                        ' DESC belongs to the field added before it, hence i - 1; a DESC with no
                        ' earlier field, or after an unknown one, is skipped.
                        If LastMatched Then rptDoc.DataDefinition.SortFields(i - 1).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
                    Catch ex As Exception

                    End Try
                Else

                    ' A token naming no field in the first report table is ignored, and
                    ' LastMatched stops a following DESC from flipping the previous field.
                    crField = rptDoc.Database.Tables(0).Fields(s)
                    LastMatched = Not (crField Is Nothing)
                    If Not (crField Is Nothing) Then
                        Try
                            rptDoc.DataDefinition.SortFields(i).Field = crField
                            i += 1
                        Catch ex As Exception
                            ' If a sort slot cannot be assigned, the remaining sort keys are
                            ' dropped rather than shifted into other slots.
                            Exit For
                        End Try
                    End If

                End If
            Next

        End If

        ' If none of the three options is checked, the report keeps the selection formula it was
        ' designed with.
        If _Options.rbPrintAll.IsChecked Then
            rptDoc.RecordSelectionFormula = ""
        ElseIf _Options.rbPrintSelected.IsChecked Then
            rptDoc.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf _Options.rbPrintUnselected.IsChecked Then
            rptDoc.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If

        ' PrintDate is given a value on both branches, an empty string when the date is not
        ' wanted. The date format follows the company's calendar and century settings.
        If Options.cbPrintDate.Checked Then
            Dim p As New FenletorLib.PersianDate

            rptDoc.SetParameterValue("PrintDate", "زمان چاپ: " & p.GetLongDateTime(3, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, True, AccTools.SharedData.AppConfig.Company.TarikhShamsi))
        Else
            rptDoc.SetParameterValue("PrintDate", "")
        End If
        rptDoc.SetParameterValue("Title", _Title)
        rptDoc.SetParameterValue("CoName", AccTools.SharedData.AppConfig.Company.Title)
        rptDoc.SetParameterValue("FromLabel", _FromLabel)
        rptDoc.SetParameterValue("ToLabel", _ToLabel)
        rptDoc.SetParameterValue("AccTitle", _AccTitle)
        rptDoc.SetParameterValue("AccCode", _AccCode)
        rptDoc.SetParameterValue("NumFontName", AccTools.AccToolsSettings.FontOfNumbersInReports.Name)
        If AccTools.AccToolsSettings.FontOfNumbersInReports.Bold Then
            rptDoc.SetParameterValue("NumFontStyle", 1)
        Else
            rptDoc.SetParameterValue("NumFontStyle", 0)
        End If
        rptDoc.SetParameterValue("NumFontSize", AccTools.AccToolsSettings.FontOfNumbersInReports.Size)
        ' The parameter is the inverse of the checkbox, so ticking cbUseAlternate passes False.
        rptDoc.SetParameterValue("UseAlternate", Not _Options.cbUseAlternate.Checked)
        rptDoc.SetParameterValue("Banner", "سیستم مكانیزه مالی Tel:(0900)0000000 www.vendor.example")
        rptDoc.SetParameterValue("MultiLine", _Options.cbMultiLine.Checked)
        ' When cbUseAlternate is unchecked, the title and previous-sum boxes are hidden and the
        ' sum boxes are filled white. The Try ignores a report layout that lacks any of these
        ' named objects; objects handled before the failure keep their change.
        If Not Options.cbUseAlternate.Checked Then
            Try

                rptDoc.ReportDefinition.ReportObjects("BoxTitle").ObjectFormat.EnableSuppress = True
                rptDoc.ReportDefinition.ReportObjects("BoxPrevSum").ObjectFormat.EnableSuppress = True
                CType(rptDoc.ReportDefinition.ReportObjects("BoxSumPage"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
                CType(rptDoc.ReportDefinition.ReportObjects("BoxSumEnd"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
            Catch ex As Exception
            End Try

        End If
        If AccTools.SharedData.AppConfig.Global.LeftMargin Then
            With rptDoc.PrintOptions.PageMargins
                ' Builds new margins with the current left and right values swapped, keeping top
                ' and bottom.
                Dim M As CrystalDecisions.Shared.PageMargins = New CrystalDecisions.Shared.PageMargins(.rightMargin, .topMargin, .leftMargin, .bottomMargin)
                rptDoc.PrintOptions.ApplyPageMargins(M)
            End With
        End If
        ' The printer name comes from the selected item of cbPrinterList. A page range is used
        ' only when rbPageSelected is checked.
        If _Options.rbPrintOn.IsChecked Then
            rptDoc.PrintOptions.PrinterName = _Options.cbPrinterList.SelectedItem
            Dim iFrom As Integer = 1
            Dim iTo As Integer = 10000
            If _Options.rbPageSelected.IsChecked Then
                iFrom = _Options.txtPageFrom.Value
                iTo = _Options.txtPageTo.Value
            End If
            ' Prints one uncollated copy of the chosen pages, or of pages 1 to 10000, which covers
            ' the whole report for anything up to 10000 pages.
            rptDoc.PrintToPrinter(1, False, iFrom, iTo)
            ' On the direct-print path no viewer holds the report, so it is closed and disposed
            ' here.
            rptDoc.Close()
            rptDoc.Dispose()
        Else

            ' In preview, the viewer takes over the report and is given the same record filter.
            ' The report is released only in TheFormClosed.
            CrystalReportViewer2.ReportSource = rptDoc
            CrystalReportViewer2.ViewTimeSelectionFormula = rptDoc.RecordSelectionFormula
            Me.MdiParent = MdiParent
            Show()
        End If


    End Sub

    ''' <summary>
    ''' Releases the report handed to the viewer by ShowReport when the preview form closes.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()
    End Sub
    ''' <summary>
    ''' Registers the preview help page, applies the shared viewer setup with the report caption,
    ''' and opens the form maximized.
    ''' </summary>
    Private Sub rptCrysAccList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AccTools.SharedData.SetHelpFile("Report\PrintPreview.htm")
        AccTools.CrystalReport.SetReport(CrystalReportViewer2, "دفتر كالا")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        ' The shared toolbar setup is reapplied on every click in the viewer.
        AccTools.CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The cast relies on the viewer's source being the ReportClass set by ShowReport in
        ' preview mode.
        Dim rptCRed1 As CrystalDecisions.CrystalReports.Engine.ReportClass = CType(CrystalReportViewer2.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportClass)
        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True
        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            With PrintDialog1.PrinterSettings
                rptCRed1.PrintOptions.PrinterName = .PrinterName
                Dim intPageFrom, intPageTo As Integer
                intPageFrom = .FromPage
                intPageTo = .ToPage
                ' For all pages the range becomes 0 to 0, which PrintToPrinter treats as the whole
                ' report. For the other cases the dialog's FromPage and ToPage are kept.
                Select Case .PrintRange
                    Case PrintRange.AllPages
                        intPageFrom = 0
                        intPageTo = 0

                    Case PrintRange.Selection

                    Case PrintRange.SomePages

                End Select
                Try
                    rptCRed1.PrintToPrinter(.Copies, .Collate, intPageFrom, intPageTo)
                Catch ex As Exception
                    ' A print failure is shown to the user and does not close the preview.
                    FenletorLib.azExceptionShow.Show(ex, "", "")
                End Try
            End With
        End If
    End Sub

    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The viewer is enabled only once the form has been shown.
        CrystalReportViewer2.Enabled = True
    End Sub

End Class
