' Builds a warehouse in/out Crystal report from a warehouse data table and either sends it
' straight to a printer or shows it in this form's viewer. ShowReport is the entry point and must
' run first: it binds the data, maps the table's view sort onto report sort slots, sets the row
' filter, parameters and margins, then prints or previews. When previewed, the viewer owns the
' report. The print button reprints that same report, and closing the form releases it.
Imports AccWinData.dsReports2
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Public Class WarehouseInOutPrint

    ''' <summary>
    ''' Keeps the table passed to ShowReport so its DefaultView sort can be read while the report is
    ''' set up.
    ''' </summary>
    Private _DT As ViwAccWarehouseDataTable
    Private _Title As String
    Private _FromLabel As String
    Private _ToLabel As String
    Private _AccTitle As String
    Private _AccCode as String
    Private _Options As AccTools.PrinterOptions
    ''' <summary>
    ''' One dialog is kept for the whole form, so a second print click starts from the printer
    ''' settings chosen before.
    ''' </summary>
    Private PrintDialog1 As New PrintDialog

    ''' <summary>
    ''' Only the A4 portrait option produces a report. Any other paper choice shows a message and
    ''' returns before any data is bound.
    ''' </summary>
    Public sub ShowReport(Title as string , AccDt as ViwAccWarehouseDataTable , FromLabel as string ,
                          ToLabel as string , ByRef Options As AccTools.PrinterOptions, byval MdiParent as form)
        _DT = AccDt
        _Title = Title
        _FromLabel = FromLabel
        _ToLabel = ToLabel
        _Options = Options
        
        Dim Rpt As ReportClass
        If _Options.Paper = AccTools.PrinterOptions.PaperType.A4Portrait Then
                Rpt = New rptWarehouseInOutA4Portrait
                Rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
        Else
                FenletorLib.AzMsgBox.Show("فقط گزارش A4 عمودی قابل تهیه است","توجه")
                return
        End If

        Rpt.SetDataSource(_DT)

        dim D as new FenletorLib.PersianDate
        dim i as integer = 0
        Dim LastMatched As Boolean = False
        ' The view sort text is split on spaces. For example, "DocDatePer ASC, [Code] DESC" gives
        ' DOCDATEPER, ASC, and [CODE], and then DESC. Commas and brackets are trimmed from each
        ' piece, and each piece other than DESC is looked up as a report field.
        if _DT.DefaultView.Sort.Trim() <> string.Empty Then
            For Each field As String In _DT.DefaultView.Sort.ToUpper().Split(" "c)
                If field.StartsWith(",") Then
                    field = field.Substring(1)
                End If
                If field.StartsWith("[") Then
                    field = field.Substring(1)
                End If
                If field.EndsWith(",") Then
                    field = field.Substring(0, field.Length - 1)
                End If
                If field.EndsWith("]") Then
                    field = field.Substring(0, field.Length - 1)
                End If
                ' The view sorts on the Persian date column, but the report sorts on its DocDate
                ' field instead.
                If field.ToUpper() = "DOCDATEPER" Then
                    field = "DocDate"
                End If
                ' DESC turns the slot just filled to descending, but only if the name before it
                ' matched a field. Otherwise i - 1 would point at an unrelated slot.
                If field = "DESC" Then
                    If LastMatched Then Rpt.DataDefinition.SortFields(i - 1).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
                Else
                    dim df as CrystalDecisions.CrystalReports.Engine.FieldDefinition
                    df = Rpt.Database.Tables(0).Fields(field)
                    LastMatched = Not df Is Nothing
                    If Not df Is Nothing Then
                        Try
                            ' Each name fills the next sort slot; names beyond the report's
                            ' sort slots are ignored.
                            Rpt.DataDefinition.SortFields(i).Field = df
                            i = i + 1
                        Catch ex As Exception
                            Exit For
                        End Try
                    End If
                End If
            Next
        End If

        ' An empty formula keeps every row. The other two options keep only the selected rows or
        ' only the unselected rows.
        if _Options.rbPrintAll.IsChecked Then
            Rpt.RecordSelectionFormula = ""
        ElseIf _Options.rbPrintSelected.IsChecked Then
            Rpt.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf _Options.rbPrintUnselected.IsChecked Then
            Rpt.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If

        Rpt.SetParameterValue("PrintDate", "تاریخ گزارش: " & D.GetLongDate(3, False))
        Rpt.SetParameterValue("Title", _Title)
        Rpt.SetParameterValue("CoName", AccTools.SharedData.AppConfig.Company.Title)
        ' Both sum parameters are always passed as zero from here.
        Rpt.SetParameterValue("SumDebit", 0)
        Rpt.SetParameterValue("SumCredit", 0)
        Rpt.SetParameterValue("FromLabel", _FromLabel)
        Rpt.SetParameterValue("ToLabel", _ToLabel)
        Rpt.SetParameterValue("NumFontName", AccTools.AccToolsSettings.FontOfNumbersInReports.Name)
        ' NumFontStyle is 1 for a bold number font and 0 for any other font.
        If AccTools.AccToolsSettings.FontOfNumbersInReports.Bold = true then
            Rpt.SetParameterValue("NumFontStyle", 1)
        Else
            Rpt.SetParameterValue("NumFontStyle", 0)
            End If
        Rpt.SetParameterValue("NumFontSize", AccTools.AccToolsSettings.FontOfNumbersInReports.Size)
        Rpt.SetParameterValue("UseAlternate", Not _Options.cbUseAlternate.Checked)
        Rpt.SetParameterValue("Banner", "سیستم مكانیزه مالی نمونه Tel:(000)5550100 vendor.example")
        Rpt.SetParameterValue("MultiLine", _Options.cbMultiLine.Checked)

        ' With alternate shading off, the title and previous-sum boxes are hidden and both sum
        ' boxes are filled white. A missing object stops the remaining changes, and the exception
        ' is swallowed.
        If Not Options.cbUseAlternate.Checked Then
            Try
                Rpt.ReportDefinition.ReportObjects.Item("BoxTitle").ObjectFormat.EnableSuppress = True
                Rpt.ReportDefinition.ReportObjects.Item("BoxPrevSum").ObjectFormat.EnableSuppress = True
                CType(Rpt.ReportDefinition.ReportObjects.Item("BoxSumPage"), 
                      CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
                CType(Rpt.ReportDefinition.ReportObjects.Item("BoxSumEnd"),
                      CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
            Catch ex As Exception
            End Try
        End If

        ' The PageMargins constructor takes left, top, right and bottom. Passing the current right
        ' margin first therefore swaps the left and right margins.
        If AccTools.SharedData.AppConfig.[Global].LeftMargin Then
            Dim pgm As CrystalDecisions.Shared.PageMargins
            With Rpt.PrintOptions.PageMargins
                pgm = New CrystalDecisions.Shared.PageMargins(.rightMargin, .topMargin, .leftMargin, .bottomMargin)
            End With
            Rpt.PrintOptions.ApplyPageMargins(pgm)
        End If


        If _Options.rbPrintOn.IsChecked Then
            Rpt.PrintOptions.PrinterName = _Options.cbPrinterList.SelectedItem
            dim FromP as integer = 1
            ' Page 10000 stands in as the end of the report when no page range is chosen.
            dim ToP as integer = 10000
            If _Options.rbPageSelected.IsChecked Then
                FromP = CInt(_Options.txtPageFrom.Value)
                ToP = CInt(_Options.txtPageTo.Value)
            End If
            ' Prints one uncollated copy. The report is then closed and disposed, because no
            ' viewer holds it on this path.
            Rpt.PrintToPrinter(1 , false , FromP , ToP)
            Rpt.Close()
            Rpt.Dispose()
        Else
            CrystalReportViewer2.ReportSource = Rpt
            ' The viewer gets the same selection formula, so the preview shows the same rows that
            ' would print.
            CrystalReportViewer2.ViewTimeSelectionFormula = Rpt.RecordSelectionFormula
            Me.MdiParent = MdiParent
            Me.Show()
        End If

    End Sub

    ''' <summary>
    ''' Releases the report the viewer holds. The printer path never shows the form, so this runs
    ''' only after a preview.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()
    End Sub

    Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AccTools.SharedData.SetHelpFile("Report\PrintPreview.htm")
        AccTools.CrystalReport.SetReport(CrystalReportViewer2, "دفتر كالا")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CrystalReportViewer2.Click
        AccTools.CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Reuses the report already loaded in the viewer, so the sort, filter and parameters set
        ' in ShowReport carry over.
        Dim Rpt As ReportClass = CrystalReportViewer2.ReportSource
        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            With PrintDialog1.PrinterSettings
                Rpt.PrintOptions.PrinterName = .PrinterName
                Dim R As Integer = .FromPage
                Dim RTo As Integer = .ToPage
                ' For a page range, the dialog's FromPage and ToPage pass through unchanged.
                ' Selection is turned off above, so that branch has nothing to do.
                If .PrintRange = PrintRange.SomePages Then
                ElseIf .PrintRange = PrintRange.Selection Then
                ElseIf .PrintRange = PrintRange.AllPages Then
                    ' For all pages, both bounds are zeroed before printing.
                    R = 0
                    RTo = 0
                End If
                Try
                    Rpt.PrintToPrinter(.Copies, .Collate, R, RTo)
                Catch ex As Exception
                    ' Printer errors are shown to the user instead of closing the form.
                    FenletorLib.azExceptionShow.Show(ex, "", "")
                End Try
            End With
        End If

    End Sub

    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CrystalReportViewer2.Enabled = True
    End Sub
End Class
