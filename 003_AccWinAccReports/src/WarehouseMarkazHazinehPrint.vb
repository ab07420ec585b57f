' Builds a Crystal Reports document from a warehouse data table and either sends it straight to a
' printer or shows it in this form's viewer. ShowReport must be called first: it stores its
' arguments in the fields, loads the A4 portrait report, and copies the table view's sort order
' into the report's sort fields. It then sets the record selection, parameters and margins before
' printing or previewing. In preview, the viewer holds the report until the form closes and
' disposes it, and the Print button can print it again with dialog-chosen settings.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class WarehouseMarkazHazinehPrint

#Region " Variables "
    ''' <summary>
    ''' Set only by ShowReport. Later members use the viewer's report source instead.
    ''' </summary>
    Private _DT As AccWinData.dsReports2.ViwAccWarehouseDataTable
    Private _Title As String
    Private _FromLabel As String
    Private _ToLabel As String
    Private _AccTitle As String
    Private _AccCode As String
    Private _Options As AccWin.AccTools.PrinterOptions
#End Region

    ''' <summary>
    ''' Options is passed ByRef but only read here. Both _Options and Options point to the same
    ''' object.
    ''' </summary>
    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As AccWinData.dsReports2.ViwAccWarehouseDataTable, ByVal FromLabel As String _
                ,
                           ByVal ToLabel As String, ByVal AccTitle As String, ByVal AccCode As String, ByRef Options As AccWin.AccTools.PrinterOptions, ByVal MdiParent As Form)

        _DT = AccDt
        _Title = Title
        _FromLabel = FromLabel
        _ToLabel = ToLabel
        _AccTitle = AccTitle
        _AccCode = AccCode
        _Options = Options
        Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportClass
        ' Only the A4 portrait layout is available. Any other paper choice shows a message and
        ' returns before anything is loaded, so the form is never shown.
        If _Options.Paper = AccWin.AccTools.PrinterOptions.PaperType.A4Portrait Then
            rptDoc = New rptWarehouseMarkazHazinehA4Portrait
            rptDoc.PrintOptions.PaperSize = PaperSize.PaperA4
            rptDoc.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        Else
            FenletorLib.AzMsgBox.Show("فقط گزارش A4 عمودی قابل تهیه است", "توجه")
            Exit Sub
        End If
        rptDoc.SetDataSource(_DT)
        ' With False, the report's page size stays tied to the printer's paper size instead of
        ' being set on its own.
        rptDoc.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False

        ' SortCount is the next free report sort slot. LastMatched records whether the previous
        ' token became a sort field, so a following DESC applies only to a field that was really
        ' added.
        Dim SortCount As Integer = 0
        Dim LastMatched As Boolean = False
        If _DT.DefaultView.Sort.Trim <> String.Empty Then
            ' The sort string is split on spaces, so commas stay attached to tokens. For example,
            ' "[DocDatePer] DESC, AccCode" gives "[DOCDATEPER]", "DESC," and "ACCCODE".
            Dim SortFields = _DT.DefaultView.Sort.ToUpper.Split(" ")
            For Each SortField As String In SortFields
                ' Strips one leading comma or bracket and one trailing comma or bracket. "DESC,"
                ' becomes "DESC" and "[DOCDATEPER]" becomes "DOCDATEPER".
                If SortField.StartsWith(",") Then SortField = SortField.Substring(1)
                If SortField.StartsWith("[") Then SortField = SortField.Substring(1)
                If SortField.EndsWith(",") Then SortField = SortField.Substring(0, SortField.Length - 1)
                If SortField.EndsWith("]") Then SortField = SortField.Substring(0, SortField.Length - 1)
                ' The upper-cased DOCDATEPER column is sorted through the report's DocDate field
                ' instead.
                If SortField.ToUpper = "DOCDATEPER" Then SortField = "DocDate"
                If SortField = "DESC" Then
                    'SortField not exist and return Desc, then must set last SortField.SortDirection to DESC
                    If LastMatched Then rptDoc.DataDefinition.SortFields(SortCount - 1).SortDirection = SortDirection.DescendingOrder
                Else
                    ' Any other token, including ASC, is looked up as a field of the report's
                    ' first table by its upper-cased name. A token with no matching field is
                    ' skipped and clears LastMatched, so a DESC after it changes nothing.
                    Dim objSortField_ As FieldDefinition = rptDoc.Database.Tables(0).Fields(SortField)
                    LastMatched = Not objSortField_ Is Nothing
                    If Not objSortField_ Is Nothing Then
                        rptDoc.DataDefinition.SortFields(SortCount).Field = objSortField_
                        SortCount += 1
                    End If
                End If
            Next
        End If

        ' Filters on the Selected column. If none of the three options is checked, the report
        ' keeps its own selection formula.
        If _Options.rbPrintAll.IsChecked Then
            rptDoc.RecordSelectionFormula = ""
        ElseIf _Options.rbPrintSelected.IsChecked Then
            rptDoc.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf _Options.rbPrintUnselected.IsChecked Then
            rptDoc.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If

        If Options.cbPrintDate.Checked Then
            Dim objPersianDate As New FenletorLib.PersianDate
            ' The print time is built from the company's date settings, namely whether the year
            ' includes the century and whether the Shamsi calendar is used.
            rptDoc.SetParameterValue("PrintDate", "زمان چاپ: " & objPersianDate.GetLongDateTime(3, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, True, AccTools.SharedData.AppConfig.Company.TarikhShamsi))
        Else
            rptDoc.SetParameterValue("PrintDate", "")
        End If
        rptDoc.SetParameterValue("Title", _Title)
        rptDoc.SetParameterValue("CoName", AccWin.AccTools.SharedData.AppConfig.Company.Title)
        ' Both sum parameters always receive zero here.
        rptDoc.SetParameterValue("SumDebit", 0)
        rptDoc.SetParameterValue("SumCredit", 0)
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
        ' The parameter receives the opposite of the checkbox, so a checked box passes False.
        rptDoc.SetParameterValue("UseAlternate", Not _Options.cbUseAlternate.Checked)
        rptDoc.SetParameterValue("Banner", "سیستم مكانیزه مالی نمونه Tel:(0000)5550100 vendor.example")
        rptDoc.SetParameterValue("MultiLine", _Options.cbMultiLine.Checked)
        ' When the box is unchecked, two title boxes are hidden and the sum boxes are filled
        ' white. The empty Catch ignores a layout that lacks any of these named objects.
        If Not Options.cbUseAlternate.Checked Then
            Try
                rptDoc.ReportDefinition.ReportObjects.Item("BoxTitle").ObjectFormat.EnableSuppress = True
                rptDoc.ReportDefinition.ReportObjects.Item("BoxPrevSum").ObjectFormat.EnableSuppress = True
                CType(rptDoc.ReportDefinition.ReportObjects.Item("BoxSumPage"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
                CType(rptDoc.ReportDefinition.ReportObjects.Item("BoxSumEnd"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
            Catch ex As Exception
            End Try

        End If

        ' Swaps the report's left and right margins. PageMargins takes left, top, right, bottom,
        ' and the old right margin is passed first.
        If AccTools.SharedData.AppConfig.Global.LeftMargin Then
            Dim myPageMargins As CrystalDecisions.Shared.PageMargins
            Dim resourcePageMargins As CrystalDecisions.Shared.PageMargins = rptDoc.PrintOptions.PageMargins
            myPageMargins = New CrystalDecisions.Shared.PageMargins(resourcePageMargins.rightMargin, resourcePageMargins.topMargin, resourcePageMargins.leftMargin, resourcePageMargins.bottomMargin)
            rptDoc.PrintOptions.ApplyPageMargins(myPageMargins)
        End If


        ' On direct printing the report is closed and disposed right away and the form is never
        ' shown.
        If _Options.rbPrintOn.IsChecked Then
            rptDoc.PrintOptions.PrinterName = CType(_Options.cbPrinterList.SelectedItem, String)
            Dim FromPage As Integer = 1
            Dim ToPage As Integer = 10000
            ' Without a chosen range, pages 1 through 10000 are printed.
            If _Options.rbPageSelected.IsChecked Then
                FromPage = CInt(_Options.txtPageFrom.Value)
                ToPage = CInt(_Options.txtPageTo.Value)
            End If
            Const PRINT_ALLPAGES As Integer = 1
            ' Prints one uncollated copy of the chosen pages, or of pages 1 through 10000.
            rptDoc.PrintToPrinter(PRINT_ALLPAGES, False, FromPage, ToPage)
            rptDoc.Close()
            rptDoc.Dispose()
        Else
            ' The viewer gets the report's selection formula too, so preview filtering matches the
            ' choice made above.
            CrystalReportViewer2.ReportSource = rptDoc
            CrystalReportViewer2.ViewTimeSelectionFormula = rptDoc.RecordSelectionFormula
            Me.MdiParent = MdiParent
            Me.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs only after a preview, since the direct-print path never shows the form. It frees the
    ''' report handed to the viewer.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the help page, prepares the viewer with a caption, and maximizes the form.
    ''' </summary>
    Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AccWin.AccTools.SharedData.SetHelpFile("Report\PrintPreview.htm")
        AccTools.CrystalReport.SetReport(CrystalReportViewer2, "دفتر مركز هزینه")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Reapplies the shared toolbar setup on every click in the viewer.
    ''' </summary>
    Private Sub CrystalReportViewer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        AccTools.CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Kept as a field, so the printer and range chosen in one Print click are offered again on the
    ''' next.
    ''' </summary>
    Private PrintDialog1 As New PrintDialog()

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' This is the same report object ShowReport placed in the viewer.
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportClass = CType(CrystalReportViewer2.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportClass)

        ' Allow the user to choose the page range he or she would like to print.
        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True

        ' Set the Use EX Dialog property to true to use the enhanced dialog.
        PrintDialog1.UseEXDialog = True

        ' Determine whether the user clicked OK.
        If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
            ' Print the report using the PrinterSettings selected by the user.

            Dim oPrinterSettings As System.Drawing.Printing.PrinterSettings = PrintDialog1.PrinterSettings
            Report.PrintOptions.PrinterName = oPrinterSettings.PrinterName

            Dim nFromPage As Integer = oPrinterSettings.FromPage
            Dim nToPage As Integer = oPrinterSettings.ToPage
            ' For All Pages, the range is replaced by 0 to 0. Some Pages keeps the dialog's range.
            ' Selection cannot be picked because AllowSelection is False.
            Select Case oPrinterSettings.PrintRange
                Case System.Drawing.Printing.PrintRange.AllPages
                    nFromPage = 0
                    nToPage = 0
                Case System.Drawing.Printing.PrintRange.Selection
                Case System.Drawing.Printing.PrintRange.SomePages
            End Select
            ' A print failure is shown to the user instead of being thrown, and the form stays
            ' open.
            Try
                Report.PrintToPrinter(oPrinterSettings.Copies, oPrinterSettings.Collate, nFromPage, nToPage)
            Catch ex As Exception
                FenletorLib.azExceptionShow.Show(ex, "", "")
            End Try
            oPrinterSettings = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Turns the viewer on once the form has first been shown.
    ''' </summary>
    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        CrystalReportViewer2.Enabled = True
    End Sub
End Class
