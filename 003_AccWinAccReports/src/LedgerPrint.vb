' Builds a Crystal ledger report for one account from a goods data table, then prints it directly
' or shows it on this form's report viewer. ShowReport does all the setup in order: it picks a
' layout by paper and options, binds the table, maps a sort order onto the layout's sort slots,
' sets a record filter and many parameters, and then either prints and disposes the form or shows
' it under an MDI parent. The form's event handlers then work on the report held by the viewer:
' they close it with the form, set up the viewer on load, and reprint it through a print dialog.
Imports AccWinData.dsReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FenletorLib
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools.AccToolsSettings
Imports AccWin.AccTools.AccConfigurationValues

Public Class LedgerPrint
    ''' <summary>
    ''' Copies of ShowReport arguments kept on the form instance; _Options is read throughout
    ''' ShowReport for paper, sort, filter, printer and checkbox choices.
    ''' </summary>
    Dim _ToLabel, _AccTitle, _AccCode As String
    Dim _Options As AccTools.PrinterOptions
    Dim _SumCreditPrev, _SumDebitPrev As Decimal

    ''' <summary>
    ''' One dialog per form instance, so each print click reuses it and its printer settings.
    ''' </summary>
    Dim PrintDialog1 As New PrintDialog

    ''' <summary>
    ''' Must be called before the form is shown, because the close and print handlers expect the
    ''' viewer's ReportSource to be the report set here.
    ''' </summary>
    Sub ShowReport(ByVal Title As String, ByVal AccDt As AccDocumentGoodsDataTable, ByVal FromLabel As String, _
                   ByVal ToLabel As String, ByVal AccTitle As String, ByVal AccCode As String, ByRef Options As AccTools.PrinterOptions, _
                   ByVal SumCreditPrev As Decimal, ByVal SumDebitPrev As Decimal, ByVal MdiParent As Form, _
                   ByVal GroupByCode As Boolean, ByVal ShowEndDate As Boolean, ByVal ByEndDate As Boolean, _
                   ByVal Description As String)

        _ToLabel = ToLabel
        _AccTitle = AccTitle
        _AccCode = AccCode
        _Options = Options
        _SumCreditPrev = SumCreditPrev
        _SumDebitPrev = SumDebitPrev

        Dim IsOldRowsLedger As Boolean = False
        ' A title containing this fixed marker text selects the daily fixed-rows setting; any
        ' other title uses the general ledger setting. The flag later drives the layout choice and
        ' the MaxNumberRows parameter.
        If Title.Contains("روزنــامه") Then
            IsOldRowsLedger = AppConfig.Global.LedgerDailyRowsFixed
        Else
            IsOldRowsLedger = AppConfig.Global.LedgerRowsFixed
        End If

        Dim CrysRpt As ReportClass
        ' Only A4 portrait has grouped layouts and the fixed-row variant, which is used when rows
        ' are fixed and the daily row count is at most 28. Any other paper value gets a landscape
        ' layout, printed on A4 landscape or otherwise on A3 portrait.
        If _Options.Paper = AccTools.PrinterOptions.PaperType.A4Portrait Then
            If GroupByCode Then
                If ShowEndDate Then
                    CrysRpt = New rptBooks4ColPortraitGroup
                Else
                    CrysRpt = New rptBooks3ColPortraitGroup
                End If
            Else
                If ShowEndDate Then
                    CrysRpt = New rptBooks4ColPortrait
                Else
                    If IsOldRowsLedger AndAlso AppConfig.Global.LedgerDailyRows <= 28 Then
                        CrysRpt = New rptBooks3ColPoertraillt28Row
                    Else
                        CrysRpt = New rptBooks3ColPortrait
                    End If
                End If
            End If
            CrysRpt.PrintOptions.PaperSize = PaperSize.PaperA4
            CrysRpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        Else
            If ShowEndDate Then
                CrysRpt = New rptBooks4ColLandscape
            Else
                CrysRpt = New rptBooks3ColLandscape
            End If
            If _Options.Paper = AccTools.PrinterOptions.PaperType.A4Landscape Then
                CrysRpt.PrintOptions.PaperSize = PaperSize.PaperA4
                CrysRpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Else
                CrysRpt.PrintOptions.PaperSize = PaperSize.PaperA3
                CrysRpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            End If
        End If

        CrysRpt.SetDataSource(AccDt)
        ' Keeps the layout's page size tied to the printer's paper size.
        CrysRpt.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False

        Dim I As Integer = 0
        Dim LastMatched As Boolean = False
        Dim Items As String()
        ' The sort order comes from the grid's own sort when the user asked for it and one exists,
        ' then the standard-books order, then end date or document date first.
        If _Options.rbSortAsGrid.IsChecked AndAlso AccDt.DefaultView.Sort.Trim <> String.Empty Then
            Items = AccDt.DefaultView.Sort.ToUpper.Split(" ")
        ElseIf AccTools.AccToolsSettings.StandardBooks Then
            Items = "[DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]".Split(" ")
        ElseIf ByEndDate Then
            Items = "[EndDate], [Number], [ShowOrder], [ItemID]".Split(" ")
        Else
            Items = "[DocDate], [Number], [ShowOrder], [ItemID]".Split(" ")
        End If

        For Each item As String In Items
            If item.StartsWith(",") Then item = item.Substring(1)
            If item.StartsWith("[") Then item = item.Substring(1)
            If item.EndsWith(",") Then item = item.Substring(0, item.Length - 1)
            If item.EndsWith("]") Then item = item.Substring(0, item.Length - 1)
            If item.ToUpper = "DOCDATEPER" Then item = "DocDate"
            If item = "DESC" Then
                ' DESC follows the field it modifies, so it targets the last filled slot, which is
                ' I - 1, shifted by one when grouped. It is skipped when that field is not in the
                ' report.
                If LastMatched Then CrysRpt.DataDefinition.SortFields(I - 1 + IIf(GroupByCode, 1, 0)).SortDirection = SortDirection.DescendingOrder
                Continue For
            End If

            ' Fields that the report table lacks are skipped and don't use a slot.
            Dim field As FieldDefinition = CrysRpt.Database.Tables(0).Fields(item)
            LastMatched = field IsNot Nothing
            If field IsNot Nothing Then
                CrysRpt.DataDefinition.SortFields(I + IIf(GroupByCode, 1, 0)).Field = field
                I += 1
            End If
        Next

        ' Counts filled slots, so every unfilled slot from there to 4 is disposed.
        ' Grouped, the count is shifted by one for the group sort slot.
        I = I + IIf(GroupByCode, 1, 0)
        For I = I To 4
            CrysRpt.DataDefinition.SortFields(I).Dispose()
        Next

        ' If no print-range option is checked, the layout's own selection formula stays.
        If _Options.rbPrintAll.IsChecked Then
            CrysRpt.RecordSelectionFormula = ""
        ElseIf _Options.rbPrintSelected.IsChecked Then
            CrysRpt.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf _Options.rbPrintUnselected.IsChecked Then
            CrysRpt.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If

        ' The print-date text uses the company's date settings, or is empty when the option is
        ' off.
        If Options.cbPrintDate.Checked Then
            Dim pd As New PersianDate
            CrysRpt.SetParameterValue("PrintDate", "زمان چاپ: " & pd.GetLongDateTime(3, Not AppConfig.Company.TarikhBaGharn, True, AppConfig.Company.TarikhShamsi))
        Else
            CrysRpt.SetParameterValue("PrintDate", "")
        End If
        CrysRpt.SetParameterValue("Title", Title)
        CrysRpt.SetParameterValue("CoName", AppConfig.Company.Title)
        CrysRpt.SetParameterValue("SumDebit", _SumDebitPrev)
        CrysRpt.SetParameterValue("SumCredit", _SumCreditPrev)
        CrysRpt.SetParameterValue("FromLabel", FromLabel)
        CrysRpt.SetParameterValue("ToLabel", ToLabel)
        CrysRpt.SetParameterValue("AccTitle", _AccTitle)
        CrysRpt.SetParameterValue("AccCode", _AccCode)
        ' Each font parameter sends a name, a size and a style of 1 for bold or 0 otherwise.
        CrysRpt.SetParameterValue("NumFontName", FontOfNumbersInReports.Name)
        If FontOfNumbersInReports.Bold Then CrysRpt.SetParameterValue("NumFontStyle", 1) Else CrysRpt.SetParameterValue("NumFontStyle", 0)
        CrysRpt.SetParameterValue("NumFontSize", FontOfNumbersInReports.Size)
        CrysRpt.SetParameterValue("TextFontName", FontOfTextsInReports.Name)
        If FontOfTextsInReports.Bold Then CrysRpt.SetParameterValue("TextFontStyle", 1) Else CrysRpt.SetParameterValue("TextFontStyle", 0)
        CrysRpt.SetParameterValue("TextFontSize", FontOfTextsInReports.Size)
        CrysRpt.SetParameterValue("MainTitleFontName", FontOfMainTitleInReports.Name)
        If FontOfMainTitleInReports.Bold Then CrysRpt.SetParameterValue("MainTitleFontStyle", 1) Else CrysRpt.SetParameterValue("MainTitleFontStyle", 0)
        CrysRpt.SetParameterValue("MainTitleFontSize", FontOfMainTitleInReports.Size)
        CrysRpt.SetParameterValue("CoNameFontName", FontOfCoNameInReports.Name)
        If FontOfCoNameInReports.Bold Then CrysRpt.SetParameterValue("CoNameFontStyle", 1) Else CrysRpt.SetParameterValue("CoNameFontStyle", 0)
        CrysRpt.SetParameterValue("CoNameFontSize", FontOfCoNameInReports.Size)
        CrysRpt.SetParameterValue("TitleFontName", FontOfTitlesInReports.Name)
        If FontOfTitlesInReports.Bold Then CrysRpt.SetParameterValue("TitleFontStyle", 1) Else CrysRpt.SetParameterValue("TitleFontStyle", 0)
        CrysRpt.SetParameterValue("TitleFontSize", FontOfTitlesInReports.Size)
        CrysRpt.SetParameterValue("SumFontName", FontOfSumsInReports.Name)
        If FontOfSumsInReports.Bold Then CrysRpt.SetParameterValue("SumFontStyle", 1) Else CrysRpt.SetParameterValue("SumFontStyle", 0)
        CrysRpt.SetParameterValue("SumFontSize", FontOfSumsInReports.Size)
        CrysRpt.SetParameterValue("SignFontName", FontOfSignsInReports.Name)
        If FontOfSignsInReports.Bold Then CrysRpt.SetParameterValue("SignFontStyle", 1) Else CrysRpt.SetParameterValue("SignFontStyle", 0)
        CrysRpt.SetParameterValue("SignFontSize", FontOfSignsInReports.Size)
        ' Holding Shift while the report is built leaves the banner empty.
        Dim k = My.Computer.Keyboard.ShiftKeyDown
        If Not k Then
            CrysRpt.SetParameterValue("Banner", "سیستم مكانیزه مالی نمونه Tel:(0000)0000000 www.vendor.example")
        Else
            CrysRpt.SetParameterValue("Banner", String.Empty)
        End If
        If IsOldRowsLedger Then
            ' Both branches pass the inverse of the alternate checkbox.
            CrysRpt.SetParameterValue("UseAlternate", Not _Options.cbUseAlternate.Checked)
        Else
            CrysRpt.SetParameterValue("UseAlternate", Not _Options.cbUseAlternate.Checked)
        End If
        CrysRpt.SetParameterValue("MultiLine", _Options.cbMultiLine.Checked)
        CrysRpt.SetParameterValue("ShowOrder", ShowOrders)
        If Description Is Nothing Then Description = ""
        CrysRpt.SetParameterValue("Description", Description)
        CrysRpt.SetParameterValue("IsShamsi", AppConfig.Company.TarikhShamsi)
        ' Rial amounts get 2 decimals unless the company shows none, which gives 0.
        CrysRpt.SetParameterValue("RialDecimal", IIf(AppConfig.Company.RialDecimal = CompanyInfo.DecimalShowType.NoDecimal, 0, 2))

        ' A single-line date or document separator forces the sum off. This writes into the shared
        ' global setting, so every later read also sees True.
        If AppConfig.Global.BookDateSeparatorType = GlobalValue.DateSeparatorType.SingleLine OrElse AppConfig.Global.BookDocSeparatorType = GlobalValue.DateSeparatorType.SingleLine Then
            If Not AppConfig.Global.BookNotPrintSum Then AppConfig.Global.BookNotPrintSum = True
        End If
        CrysRpt.SetParameterValue("NotPrintSum", AppConfig.Global.BookNotPrintSum)
        CrysRpt.SetParameterValue("ShowDateSeparator", AppConfig.Global.BookDateSeparatorType)
        CrysRpt.SetParameterValue("ShowDocSeparator", AppConfig.Global.BookDocSeparatorType)
        ' Zero is sent when rows aren't fixed.
        CrysRpt.SetParameterValue("MaxNumberRows", IIf(IsOldRowsLedger, AppConfig.Global.LedgerDailyRows, 0))
        CrysRpt.SetParameterValue("ShowRowCounter", AppConfig.Global.BookShowRowInPage)

        ' Without alternate shading, the title and previous-sum boxes are hidden and the sum boxes
        ' are filled white. Any exception, for example from a layout that lacks one of these named
        ' objects, is ignored, and the statements after the failing one are skipped.
        If Options.cbUseAlternate.Checked = False Then
            Try
                CrysRpt.ReportDefinition.ReportObjects("BoxTitle").ObjectFormat.EnableSuppress = True
                CrysRpt.ReportDefinition.ReportObjects("BoxPrevSum").ObjectFormat.EnableSuppress = True
                CType(CrysRpt.ReportDefinition.ReportObjects("BoxSumPage"), BoxObject).FillColor = Color.White
                CType(CrysRpt.ReportDefinition.ReportObjects("BoxSumEnd"), BoxObject).FillColor = Color.White
            Catch ex As Exception

            End Try
        End If

        ' Swaps the left and right margins, keeping top and bottom.
        If AppConfig.Global.LeftMargin Then
            Dim OldMargin As PageMargins = CrysRpt.PrintOptions.PageMargins
            Dim NewMargin As New PageMargins(OldMargin.rightMargin, OldMargin.topMargin, OldMargin.leftMargin, OldMargin.bottomMargin)
            CrysRpt.PrintOptions.ApplyPageMargins(NewMargin)
        End If

        ' Direct printing never shows the form: the report and the form are disposed straight
        ' away.
        If _Options.rbPrintOn.IsChecked Then
            CrysRpt.PrintOptions.PrinterName = _Options.cbPrinterList.SelectedItem
            Dim From As Integer = 1
            Dim [To] As Integer = 10000
            If _Options.rbPageSelected.IsChecked Then
                From = Convert.ToInt32(_Options.txtPageFrom.Value)
                [To] = Convert.ToInt32(_Options.txtPageTo.Value)
            End If
            ' Prints one uncollated copy of the chosen pages, 1 through 10000 by default.
            CrysRpt.PrintToPrinter(1, False, From, [To])
            CrysRpt.Close()
            CrysRpt.Dispose()
            Me.Dispose()
        Else
            ' The viewer gets the same record filter that the report uses.
            CrystalReportViewer.ReportSource = CrysRpt
            CrystalReportViewer.ViewTimeSelectionFormula = CrysRpt.RecordSelectionFormula
            Me.MdiParent = MdiParent
            MyBase.Show()
        End If
    End Sub

    ''' <summary>
    ''' Releases the report that ShowReport attached to the viewer.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        CrystalReportViewer.ReportSource.Close()
        CrystalReportViewer.ReportSource.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the help page, prepares the viewer with a fixed label, and opens the form maximized.
    ''' </summary>
    Private Sub rptCrysAccList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AccTools.SharedData.SetHelpFile("Report\PrintPreview.htm")
        AccTools.CrystalReport.SetReport(CrystalReportViewer, "دفتر")
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Each click on the viewer reapplies the shared toolbar setup.
    ''' </summary>
    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer.Click
        AccTools.CrystalReport.SetToolbar(CrystalReportViewer)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints the report from the viewer to the printer, copies, collation and page range chosen in
    ''' the dialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim report As ReportClass
        report = CrystalReportViewer.ReportSource
        PrintDialog1.AllowCurrentPage = False ' HardCoded to disable current page option on print dialog box. Remove this if you want to enable it.
        PrintDialog1.AllowPrintToFile = False ' ' HardCoded to disable print to file option on print dialog box. Remove this if you want to enable it.
        PrintDialog1.AllowSelection = False ' ' HardCoded to disable selection option on print dialog box. Remove this if you want to enable it.
        PrintDialog1.AllowSomePages = True
        Dim res As DialogResult
        PrintDialog1.UseEXDialog = True
        res = PrintDialog1.ShowDialog()
        If res = Windows.Forms.DialogResult.OK Then
            Dim PS As System.Drawing.Printing.PrinterSettings = PrintDialog1.PrinterSettings
            Dim from As Integer = PS.FromPage
            Dim [to] As Integer = PS.ToPage
            report.PrintOptions.PrinterName = PS.PrinterName
            ' For all pages, both bounds are set to 0, which Crystal's PrintToPrinter treats as
            ' the whole report. For some pages, the dialog's from and to pages pass through
            ' unchanged.
            Select Case PS.PrintRange
                Case System.Drawing.Printing.PrintRange.AllPages
                    from = 0
                    [to] = 0

                Case System.Drawing.Printing.PrintRange.Selection

                Case System.Drawing.Printing.PrintRange.SomePages

            End Select
            ' Print failures go to the shared exception display and don't close the form.
            Try
                report.PrintToPrinter(PS.Copies, PS.Collate, from, [to])
            Catch ex As Exception
                azExceptionShow.Show(ex, "", "")
            End Try
            PS = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The viewer is switched on only once the form has been shown.
    ''' </summary>
    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        CrystalReportViewer.Enabled = True
    End Sub

End Class
