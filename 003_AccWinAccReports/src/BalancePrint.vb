' A form that shows or prints a balance report from a balance data table through Crystal Reports.
' ShowReport picks one of several report layouts from the continuous-print flag, the paper option
' and the six-column flag. It then sets paper size, copies the grid's sort order into the report's
' sort fields, filters rows on their Selected column, binds the table and fills every parameter,
' including fonts from the shared report settings. It then either prints straight to the chosen
' printer and disposes the report, or hands the report to the viewer and shows the form as an MDI
' child. Closing the form disposes that viewer report, and the print button reprints it through a
' PrintDialog.
Imports AccWin.AccTools

Public Class BalancePrint

    ''' <summary>
    ''' نمایش گزارش
    ''' </summary>
    ''' <param name="Title">عنوان گزارش</param>
    ''' <param name="AccDt">داده ها</param>
    ''' <param name="FromLabel">عنوان از تاریخ</param>
    ''' <param name="ToLabel">عنوان تا تاریخ</param>
    ''' <param name="AccTitle">عنوان حساب انتخاب شده</param>
    ''' <param name="AccCode">کد حساب انتخاب شده</param>
    ''' <param name="Options">تنظیمات چاپ</param>
    ''' <param name="LastLevel">آخرین سطح حساب</param>
    ''' <param name="MdiParent">مادر پنجره</param>
    ''' <param name="Description">شرح گزارش</param>
    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As AccWinData.dsReports.AccBalanceReportDataTable,
                          ByVal FromLabel As String, ByVal ToLabel As String, ByVal AccTitle As String, ByVal AccCode As String,
                          ByRef Options As AccWin.AccTools.PrinterOptions, ByVal LastLevel As Short, ByVal PrintConinues As Boolean,
                          ByVal MdiParent As Form, ByVal Is6Col As Boolean, ByVal Description As String)

        ' Holds the chosen layout; in the printer path it is disposed here, otherwise the viewer
        ' keeps it until TheFormClosed disposes it.
        Dim CrystalReport As CrystalDecisions.CrystalReports.Engine.ReportClass

        ' CBool of the Paper enum is False only for its zero value, so only that value gives the
        ' portrait four-column layouts; six columns always use a landscape layout. Example: not
        ' continuous, nonzero Paper, Is6Col False gives rptBalance4ColLandscape.
        If PrintConinues Then
            If CBool(Options.Paper) = False Then
                If Is6Col Then
                    CrystalReport = New rptBalance6ColLandscapeContinus
                Else
                    CrystalReport = New rptBalance4ColPortraitContinues
                End If
            Else
                If Is6Col Then
                    CrystalReport = New rptBalance6ColLandscapeContinus
                Else
                    CrystalReport = New rptBalance4ColLandscapeContinues
                End If
            End If
        Else
            If CBool(Options.Paper) = False Then
                If Is6Col Then
                    CrystalReport = New rptBalance6ColLandscape
                Else
                    CrystalReport = New rptBalance4ColPortrait
                End If
            Else
                If Is6Col Then
                    CrystalReport = New rptBalance6ColLandscape
                Else
                    CrystalReport = New rptBalance4ColLandscape
                End If
            End If
        End If

        ' A4Landscape gives landscape A4, a zero Paper value gives portrait A4, and any other
        ' value gives portrait A3.
        If Options.Paper = AccWin.AccTools.PrinterOptions.PaperType.A4Landscape Then
            CrystalReport.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
            CrystalReport.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
        ElseIf CBool(Options.Paper) = False Then
            CrystalReport.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
            CrystalReport.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
        Else
            CrystalReport.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
            CrystalReport.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA3
        End If

        ' Keeps the report's page size tied to the printer's paper size rather than set apart from
        ' it.
        CrystalReport.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False

        ' i counts the sort fields filled so far; each recognised column fills slot i and advances
        ' it, and a DESC token flips the slot before it.
        Dim i As Integer = 0
        If Options.rbSortAsGrid.IsChecked = True Then
            If AccDt.DefaultView.Sort.Trim <> String.Empty Then
                Dim tf As CrystalDecisions.CrystalReports.Engine.FieldDefinition
                ' Upper-casing lets DESC match in any case; splitting on single spaces turns
                ' "[Code] DESC, [Title]" into "[CODE]", "DESC," and "[TITLE]", giving slot 0
                ' descending and slot 1 ascending.
                Dim SortTokens() As String = AccDt.DefaultView.Sort.ToUpper.Split(CChar(" "))
                For Each FieldName As String In SortTokens
                    If FieldName = "DESC" OrElse FieldName = "DESC," Then
                        CrystalReport.DataDefinition.SortFields(i - 1).SortDirection = _
                        CrystalDecisions.Shared.SortDirection.DescendingOrder
                    Else
                        ' One leading comma, then one bracket, then one trailing comma, then one
                        ' bracket are removed, so "[CODE]," becomes "CODE]," then "CODE]" then
                        ' "CODE".
                        If FieldName.StartsWith(",") Then
                            FieldName = FieldName.Substring(1)
                        End If
                        If FieldName.StartsWith("[") Then
                            FieldName = FieldName.Substring(1)
                        End If
                        If FieldName.EndsWith(",") Then
                            FieldName = FieldName.Substring(0, FieldName.Length - 1)
                        End If
                        If FieldName.EndsWith("]") Then
                            FieldName = FieldName.Substring(0, FieldName.Length - 1)
                        End If
                        ' Tokens that name no field of the report's first table, such as ASC,
                        ' leave tf Nothing and are skipped without using a slot.
                        tf = CrystalReport.Database.Tables(0).Fields(FieldName)
                        If tf IsNot Nothing Then
                            ' Existing sort field slots are reassigned rather than added, so slot
                            ' i must already exist in the report's SortFields.
                            CrystalReport.DataDefinition.SortFields(i).Field = tf
                            i += 1
                        End If
                    End If
                Next
            End If
        End If

        ' An empty formula prints every row; the other two filter on the boolean Selected column.
        ' If none of the three options is checked, the layout's own formula stays.
        If Options.rbPrintAll.IsChecked = True Then
            CrystalReport.RecordSelectionFormula = ""
        ElseIf Options.rbPrintSelected.IsChecked = True Then
            CrystalReport.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf Options.rbPrintUnselected.IsChecked = True Then
            CrystalReport.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If

        ' Data is bound before the parameters are set; the parameters below are then filled on the
        ' bound report.
        CrystalReport.SetDataSource(AccDt)
        ' The print date follows the company's calendar and century settings; when the option is
        ' off the parameter still receives an empty string so it is never left without a value.
        If Options.cbPrintDate.Checked = True Then
            Dim pd As New FenletorLib.PersianDate
            CrystalReport.SetParameterValue("PrintDate", _
                                                "زمان چاپ: " & pd.GetLongDateTime(3, _
                                                                    Not SharedData.AppConfig.Company.TarikhBaGharn, _
                                                                     True, _
                                                                    SharedData.AppConfig.Company.TarikhShamsi))
        Else
            CrystalReport.SetParameterValue("PrintDate", "")
        End If
        CrystalReport.SetParameterValue("Title", Title)
        CrystalReport.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
        CrystalReport.SetParameterValue("SumDebit", 0)
        CrystalReport.SetParameterValue("SumCredit", 0)
        CrystalReport.SetParameterValue("SumRemDebit", 0)
        CrystalReport.SetParameterValue("SumRemCredit", 0)
        CrystalReport.SetParameterValue("FromLabel", FromLabel)
        CrystalReport.SetParameterValue("ToLabel", ToLabel)
        CrystalReport.SetParameterValue("AccTitle", AccTitle)
        CrystalReport.SetParameterValue("AccCode", AccCode)
        CrystalReport.SetParameterValue("LastLevel", LastLevel)
        ' The parameter is the negation of the check box: checked sends False, unchecked sends
        ' True.
        CrystalReport.SetParameterValue("UseAlternate", Not (Options.cbUseAlternate.Checked))
        ' Holding Shift while the report is built sends an empty banner instead of the fixed text.
        If My.Computer.Keyboard.ShiftKeyDown = False Then
            CrystalReport.SetParameterValue("Banner", "سیستم مكانیزه مالی Tel:(000)0000000 vendor.example")
        Else
            CrystalReport.SetParameterValue("Banner", String.Empty)
        End If
        ' Each font group below passes name, a style of 1 when bold and 0 otherwise, and size;
        ' other styles such as italic are not passed.
        CrystalReport.SetParameterValue("NumFontName", AccToolsSettings.FontOfNumbersInReports.Name)
        If AccToolsSettings.FontOfNumbersInReports.Bold Then
            CrystalReport.SetParameterValue("NumFontStyle", 1)
        Else
            CrystalReport.SetParameterValue("NumFontStyle", 0)
        End If

        CrystalReport.SetParameterValue("NumFontSize", AccToolsSettings.FontOfNumbersInReports.Size)

        CrystalReport.SetParameterValue("TextFontName", AccToolsSettings.FontOfTextsInReports.Name)
        If AccToolsSettings.FontOfTextsInReports.Bold Then
            CrystalReport.SetParameterValue("TextFontStyle", 1)
        Else
            CrystalReport.SetParameterValue("TextFontStyle", 0)
        End If
        CrystalReport.SetParameterValue("TextFontSize", AccToolsSettings.FontOfTextsInReports.Size)

        CrystalReport.SetParameterValue("MainTitleFontName", AccToolsSettings.FontOfMainTitleInReports.Name)
        If AccToolsSettings.FontOfMainTitleInReports.Bold Then
            CrystalReport.SetParameterValue("MainTitleFontStyle", 1)
        Else
            CrystalReport.SetParameterValue("MainTitleFontStyle", 0)
        End If
        CrystalReport.SetParameterValue("MainTitleFontSize", AccToolsSettings.FontOfMainTitleInReports.Size)

        CrystalReport.SetParameterValue("CoNameFontName", AccToolsSettings.FontOfCoNameInReports.Name)
        If AccToolsSettings.FontOfCoNameInReports.Bold Then
            CrystalReport.SetParameterValue("CoNameFontStyle", 1)
        Else
            CrystalReport.SetParameterValue("CoNameFontStyle", 0)
        End If
        CrystalReport.SetParameterValue("CoNameFontSize", AccToolsSettings.FontOfCoNameInReports.Size)

        CrystalReport.SetParameterValue("TitleFontName", AccToolsSettings.FontOfTitlesInReports.Name)
        If AccToolsSettings.FontOfTitlesInReports.Bold Then
            CrystalReport.SetParameterValue("TitleFontStyle", 1)
        Else
            CrystalReport.SetParameterValue("TitleFontStyle", 0)
        End If
        CrystalReport.SetParameterValue("TitleFontSize", AccToolsSettings.FontOfTitlesInReports.Size)

        CrystalReport.SetParameterValue("SumFontName", AccToolsSettings.FontOfSumsInReports.Name)
        If AccToolsSettings.FontOfSumsInReports.Bold Then
            CrystalReport.SetParameterValue("SumFontStyle", 1)
        Else
            CrystalReport.SetParameterValue("SumFontStyle", 0)
        End If
        CrystalReport.SetParameterValue("SumFontSize", AccToolsSettings.FontOfSumsInReports.Size)

        CrystalReport.SetParameterValue("SignFontName", AccToolsSettings.FontOfSignsInReports.Name)
        If AccToolsSettings.FontOfSignsInReports.Bold Then
            CrystalReport.SetParameterValue("SignFontStyle", 1)
        Else
            CrystalReport.SetParameterValue("SignFontStyle", 0)
        End If
        CrystalReport.SetParameterValue("SignFontSize", AccToolsSettings.FontOfSignsInReports.Size)

        ' Two decimals are shown unless the company is set to NoDecimal, which gives 0.
        CrystalReport.SetParameterValue("RialDecimal", IIf(SharedData.AppConfig.Company.RialDecimal = AccConfigurationValues.CompanyInfo.DecimalShowType.NoDecimal, 0, 2))
        CrystalReport.SetParameterValue("MultiLine", Options.cbMultiLine.Checked)

        ' A Nothing description becomes an empty string so the parameter always gets a string.
        If Description Is Nothing Then Description = ""
        CrystalReport.SetParameterValue("Description", Description)

        ' With alternate shading off, the title box is hidden and both sum boxes are filled white;
        ' an exception, such as a layout lacking one of these named objects, skips the rest of
        ' this block but not the report.
        If Not Options.cbUseAlternate.Checked = True Then
            Try
                CrystalReport.ReportDefinition.ReportObjects("BoxTitle").ObjectFormat.EnableSuppress = True
                CType(CrystalReport.ReportDefinition.ReportObjects("BoxSumPage"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
                CType(CrystalReport.ReportDefinition.ReportObjects("BoxSumEnd"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
            Catch ex As Exception
            End Try
        End If

        ' PageMargins takes left, top, right, bottom, so passing right first swaps the side
        ' margins: left 500 and right 300 become left 300 and right 500.
        If SharedData.AppConfig.Global.LeftMargin = True Then
            Dim myPageMargins As CrystalDecisions.Shared.PageMargins
            With CrystalReport.PrintOptions.PageMargins
                myPageMargins = New CrystalDecisions.Shared.PageMargins(.rightMargin, .topMargin, .leftMargin, .bottomMargin)
            End With
            CrystalReport.PrintOptions.ApplyPageMargins(myPageMargins)
        End If

        ' Direct printing sends one uncollated copy of pages 1 to 10000, or the user's chosen
        ' range, then closes and disposes the report without ever showing the form.
        If Options.rbPrintOn.IsChecked = True Then
            CrystalReport.PrintOptions.PrinterName = CType(Options.cbPrinterList.SelectedItem, String)
            Dim pPageFrom As Integer = 1
            Dim pPageTo As Integer = 10000
            If Options.rbPageSelected.IsChecked Then
                pPageFrom = CInt(Options.txtPageFrom.Value)
                pPageTo = CInt(Options.txtPageTo.Value)
            End If
            CrystalReport.PrintToPrinter(1, False, pPageFrom, pPageTo)
            CrystalReport.Close()
            CrystalReport.Dispose()
        Else
            ' The viewer gets the same selection formula so the preview shows the same rows that
            ' printing would.
            Me.CrystalReportViewer.ReportSource = CrystalReport
            Me.CrystalReportViewer.ViewTimeSelectionFormula = CrystalReport.RecordSelectionFormula

            Me.MdiParent = MdiParent
            Me.Show()
        End If
    End Sub

    ''' <summary>
    ''' ReportSource is set only in the viewer path of ShowReport, which is also the only path that
    ''' shows the form; this releases that report.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.CrystalReportViewer.ReportSource.Close()
        Me.CrystalReportViewer.ReportSource.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the help page, lets the shared helper set up the viewer with its title, and maximises
    ''' the form.
    ''' </summary>
    Private Sub rptCrysAccList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        AccTools.SharedData.SetHelpFile("Report\PrintPreview.htm")
        AccTools.CrystalReport.SetReport(CrystalReportViewer, "تراز")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub CrystalReportViewer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer.Click
        ' Calls SetToolbar on the AccTools CrystalReport helper each time the viewer is clicked.
        CrystalReport.SetToolbar(Me.CrystalReportViewer)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Kept as a field, so the dialog's printer settings carry over between clicks of the print
    ''' button.
    ''' </summary>
    Private PrintDialog1 As New PrintDialog

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Allow the user to choose the page range he or she would
        ' like to print.
        Dim cReport As CrystalDecisions.CrystalReports.Engine.ReportClass = CType(CrystalReportViewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportClass)
        ' Only all pages or a page range can be chosen; current page, selection and print-to-file
        ' are turned off.
        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True
        ' To display the dialog from which the actual printing 
        ' takes place, use the ShowDialog method.
        Dim DR As DialogResult = PrintDialog1.ShowDialog()

        ' If the result is OK then print the document.
        If DR = Windows.Forms.DialogResult.OK Then
            Dim Sets As System.Drawing.Printing.PrinterSettings = PrintDialog1.PrinterSettings

            cReport.PrintOptions.PrinterName = Sets.PrinterName
            Dim PageFrom As Integer = Sets.FromPage
            Dim PageTo As Integer = Sets.ToPage

            ' AllPages resets the range to 1 to 10000; SomePages keeps the dialog's FromPage and
            ' ToPage; Selection cannot be picked because it is disabled, and would keep those
            ' values too.
            Select Case Sets.PrintRange
                Case System.Drawing.Printing.PrintRange.AllPages
                    PageFrom = 1
                    PageTo = 10000

                Case System.Drawing.Printing.PrintRange.Selection

                Case System.Drawing.Printing.PrintRange.SomePages

            End Select
            ' Copies and collation come from the dialog; a print failure is shown to the user
            ' instead of propagating out of the click handler.
            Try
                cReport.PrintToPrinter(Sets.Copies, Sets.Collate, PageFrom, PageTo)
            Catch ex As Exception
                FenletorLib.azExceptionShow.Show(ex, "", "")
            End Try

            Sets = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The viewer is enabled once the form has been shown.
    ''' </summary>
    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.CrystalReportViewer.Enabled = True
    End Sub
End Class
