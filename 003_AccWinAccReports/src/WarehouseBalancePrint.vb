' Builds a Crystal Reports warehouse balance report from a data table and the user's print
' options, then either prints it straight away or shows it in this form's viewer. ShowReport
' chooses the layout by paper type, copies the table view's sort into the report's sort fields,
' and sets the record filter and parameters. When printing directly it closes and disposes the
' report and never shows the form. Otherwise the report becomes the viewer's ReportSource, which
' the print button reprints and the FormClosed handler disposes, so ShowReport must run before
' either of those.
Imports AccWinData.dsReports2
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FenletorLib.azExceptionShow
Imports AccWin.AccTools
Imports System.Drawing.Printing

Public Class WarehouseBalancePrint

    Inherits AccTools.BaseForm

    ''' <summary>
    ''' One dialog per form, so printer and range choices carry over between clicks of the print
    ''' button.
    ''' </summary>
    Dim PrintDialog1 As New PrintDialog()

    Public Sub ShowReport(Title As String, AccDt As AccWarehouseBalanceDataTable, FromLabel As String, ToLabel As String, AccTitle As String, AccCode As String, ByRef Options As PrinterOptions, MdiParent As Form, TitleRial As String, TitleMean As String, UseOrderPoint As Boolean)

        Dim rptAcc As ReportClass

        ' The portrait layout is used only for A4 portrait; A4 landscape and A3 both use the
        ' landscape layout, and A3 is set to portrait orientation.
        If Options.Paper = PrinterOptions.PaperType.A4Portrait Then
            rptAcc = New rptWarehouseBalanceA4Portrait
            rptAcc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            rptAcc.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        Else
            rptAcc = New rptWarehouseBalanceA4Landscape
            If Options.Paper = PrinterOptions.PaperType.A4Landscape Then
                rptAcc.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                rptAcc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            Else
                rptAcc.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                rptAcc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA3
            End If
        End If

        ' Keeps the report's page size tied to the paper size chosen here.
        rptAcc.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False

        rptAcc.SetDataSource(AccDt)

        Dim k As Integer = 0
        Dim LastMatched As Boolean = False

        ' The report's sort follows the view's Sort string. For "[Code], [Name] DESC" the tokens
        ' are "[CODE],", "[NAME]" and "DESC", which trim to CODE and NAME. CODE goes into sort
        ' slot 0 and NAME into slot 1, leaving k at 2. DESC then makes slot 1 descending.
        If AccDt.DefaultView.Sort.Trim <> String.Empty Then
            Dim f As FieldDefinition

            For Each s As String In AccDt.DefaultView.Sort.ToUpper.Split(" ")

                If s.StartsWith(",") Then s = s.Substring(1)
                If s.StartsWith("[") Then s = s.Substring(1)
                If s.EndsWith(",") Then s = s.Substring(0, s.Length - 1)
                If s.EndsWith("]") Then s = s.Substring(0, s.Length - 1)

                ' This is the only token that is renamed before the field lookup.
                If s.ToUpper = "DOCDATEPER" Then s = "DocDate"

                If s = "DESC" Then
                    Try
                        ' LastMatched is false until a field has been placed, so a DESC with no
                        ' matching field before it is skipped. Any error is ignored.
                        If LastMatched Then rptAcc.DataDefinition.SortFields(k - 1).SortDirection = SortDirection.DescendingOrder
                    Catch ex As Exception
                    End Try
                Else
                    f = rptAcc.Database.Tables(0).Fields(s)
                    ' LastMatched records whether this token named a real field, so that a
                    ' following DESC applies only to the field just placed.
                    LastMatched = Not f Is Nothing
                    If Not f Is Nothing Then
                        Try
                            ' The number of sort slots is set by the report template. When a slot
                            ' index fails, the loop stops and the remaining tokens are dropped.
                            rptAcc.DataDefinition.SortFields(k).Field = f
                            k += 1
                        Catch ex As Exception
                            Exit For
                        End Try
                    End If
                End If

            Next
        End If

        ' If none of the three options is checked, the selection formula is left as the template
        ' has it.
        If Options.rbPrintAll.IsChecked = True Then
            rptAcc.RecordSelectionFormula = ""
        ElseIf Options.rbPrintSelected.IsChecked = True Then
            rptAcc.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf Options.rbPrintUnselected.IsChecked = True Then
            rptAcc.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If

        If Options.cbPrintDate.Checked Then
            Dim pd As New FenletorLib.PersianDate
            ' The label is followed by the current date and time. Its century and calendar flags
            ' come from the company settings.
            rptAcc.SetParameterValue("PrintDate", "زمان چاپ: " & pd.GetLongDateTime(3, Not SharedData.AppConfig.Company.TarikhBaGharn, True, SharedData.AppConfig.Company.TarikhShamsi))
        Else
            rptAcc.SetParameterValue("PrintDate", "")
        End If

        rptAcc.SetParameterValue("Title", Title)
        rptAcc.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
        rptAcc.SetParameterValue("SumDebit", 0)
        rptAcc.SetParameterValue("SumCredit", 0)
        rptAcc.SetParameterValue("SumRemDebit", 0)
        rptAcc.SetParameterValue("SumRemCredit", 0)
        rptAcc.SetParameterValue("FromLabel", FromLabel)
        rptAcc.SetParameterValue("ToLabel", ToLabel)
        rptAcc.SetParameterValue("AccTitle", AccTitle)
        rptAcc.SetParameterValue("AccCode", AccCode)
        rptAcc.SetParameterValue("LastLevel", 0)
        rptAcc.SetParameterValue("UseAlternate", Not Options.cbUseAlternate.Checked)

        ' Holding Shift while the report is built leaves the banner empty.
        If My.Computer.Keyboard.ShiftKeyDown = False Then
            rptAcc.SetParameterValue("Banner", "سیستم مكانیزه مالی Tel:(000)0000000 vendor.example")
        Else
            rptAcc.SetParameterValue("Banner", String.Empty)
        End If

        rptAcc.SetParameterValue("NumFontName", AccToolsSettings.FontOfNumbersInReports.Name)
        ' The number font is passed as separate name, style and size parameters, with style 1 for
        ' bold and 0 otherwise.
        If AccToolsSettings.FontOfNumbersInReports.Bold Then
            rptAcc.SetParameterValue("NumFontStyle", 1)
        Else
            rptAcc.SetParameterValue("NumFontStyle", 0)
        End If
        rptAcc.SetParameterValue("NumFontSize", AccToolsSettings.FontOfNumbersInReports.Size)

        rptAcc.SetParameterValue("MultiLine", Options.cbMultiLine.Checked)

        rptAcc.SetParameterValue("TitleRial", TitleRial)
        rptAcc.SetParameterValue("TitleMean", TitleMean)
        ' OrderPoint is set only when the landscape layout was created above.
        If Not Options.Paper = PrinterOptions.PaperType.A4Portrait Then
            rptAcc.SetParameterValue("OrderPoint", UseOrderPoint)
        End If

        ' With the alternate option off, the title and previous-sum boxes are hidden and the
        ' page-sum and end-sum boxes are filled white. A missing object is ignored.
        If Options.cbUseAlternate.Checked = False Then
            Try
                rptAcc.ReportDefinition.ReportObjects("BoxTitle").ObjectFormat.EnableSuppress = True
                rptAcc.ReportDefinition.ReportObjects("BoxPrevSum").ObjectFormat.EnableSuppress = True
                CType(rptAcc.ReportDefinition.ReportObjects("BoxSumPage"), BoxObject).FillColor = Color.White
                CType(rptAcc.ReportDefinition.ReportObjects("BoxSumEnd"), BoxObject).FillColor = Color.White
            Catch ex As Exception
            End Try
        End If

        ' The left and right margins are swapped, with the old right margin becoming the new left
        ' margin and the reverse.
        If SharedData.AppConfig.Global.LeftMargin Then
            Dim oldPageMargins As PageMargins
            oldPageMargins = rptAcc.PrintOptions.PageMargins
            Dim newPageMargins As New PageMargins(oldPageMargins.rightMargin, oldPageMargins.topMargin, oldPageMargins.leftMargin, oldPageMargins.bottomMargin)
            rptAcc.PrintOptions.ApplyPageMargins(newPageMargins)
        End If

        If Options.rbPrintOn.IsChecked Then
            ' Direct printing uses the printer picked in the options and skips the viewer.
            rptAcc.PrintOptions.PrinterName = Options.cbPrinterList.SelectedItem
            Dim FromPage As Integer = 1
            Dim ToPage As Integer = 10000
            If Options.rbPageSelected.IsChecked Then
                FromPage = Options.txtPageFrom.Value
                ToPage = Options.txtPageTo.Value
            End If
            ' This prints one uncollated copy of the chosen pages, or of pages 1 to 10000, so a
            ' report of up to 10000 pages prints in full.
            rptAcc.PrintToPrinter(1, False, FromPage, ToPage)
            ' The report is not shown, so it is released here and the method returns.
            rptAcc.Close()
            rptAcc.Dispose()
            Exit Sub
        End If

        CrystalReportViewer2.ReportSource = rptAcc
        ' The viewer applies the same record filter as the report.
        CrystalReportViewer2.ViewTimeSelectionFormula = rptAcc.RecordSelectionFormula

        Me.MdiParent = MdiParent

        ' Errors while showing the form are displayed and then reported.
        Try
            Me.Show()
        Catch ex As Exception
            FenletorLib.azExceptionShow.Show(ex)
            Common.ReportErrors(ex)
        End Try

    End Sub

    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyClass.FormClosed
        ' The form releases the report that ShowReport handed to the viewer.
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()
    End Sub

    Private Sub rptCrysAccList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyClass.Load

        SharedData.SetHelpFile("Report\PrintPreview.htm")

        CrystalReport.SetReport(CrystalReportViewer2, "گردش و موجودی انبار")
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CrystalReportViewer2.Click
        CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click

        ' This reprints the report that is already in the viewer, using the printer, copies,
        ' collation and page range chosen in the dialog.
        Dim rptAcc As ReportClass = CrystalReportViewer2.ReportSource

        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            With PrintDialog1.PrinterSettings

                rptAcc.PrintOptions.PrinterName = .PrinterName

                Dim FromPage As Integer = .FromPage
                Dim ToPage As Integer = .ToPage

                Select Case .PrintRange
                    Case PrintRange.AllPages        'Print all pages in the current selection. 
                        ' In Crystal Reports, a start page and end page of zero print every page.
                        FromPage = 0
                        ToPage = 0
                    Case PrintRange.Selection       'Print the current selection.
                    ' The dialog's own FromPage and ToPage values are used unchanged.
                    Case PrintRange.SomePages       'Print only the range of pages given by the FromPage property and the ToPage property
                End Select

                Try
                    ' Print errors are shown to the user, and the form stays open.
                    rptAcc.PrintToPrinter(.Copies, .Collate, FromPage, ToPage)
                Catch ex As Exception
                    FenletorLib.azExceptionShow.Show(ex)
                End Try

            End With
        End If

    End Sub

    Private Sub This_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyClass.Shown
        CrystalReportViewer2.Enabled = True
    End Sub

End Class
