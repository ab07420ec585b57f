' Builds a Crystal Reports document from usance-bill ledger rows, then either prints it straight
' to a chosen printer or shows it in a viewer inside the caller's MDI parent. ShowReport does all
' the setup in a fixed order: paper and data source, sort fields copied from the grid's sort, a
' record filter, header and font parameters, company options and margins, and last the output
' choice. When previewed, the report becomes the viewer's source. btnPrint_Click later reads it
' back from there to print it, and the FormClosed handler closes and disposes it. The direct-print
' path closes and disposes the report itself and never shows the form.
Imports System.Drawing
Imports System.Windows.Forms

Imports AccWin.AccTools
Imports AccWin.AccTools.AccToolsSettings

Public Class LedgerUsanceBillPrint
    Inherits BaseForm

    ''' <summary>
    ''' Created once per form, so the same dialog object is reused on every Print click while this
    ''' form is open.
    ''' </summary>
    Private PrintDialog1 As New PrintDialog

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Options and MainForm are only read here. MainForm supplies just the MDI parent for the
    ''' preview, and a Nothing Description is sent to the report as an empty string.
    ''' </summary>
    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As AccWinData.dsTemp.UsanceDataTable, ByRef Options As PrinterOptions, ByRef MainForm As LedgerUsanceBill, ByVal Description As String)
        ' ------------------------ Create Report
        Dim rpt As New rptLedgerUsanceBill

        rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
        rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

        rpt.SetDataSource(AccDt)

        rpt.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False

        ' ------------------------ Sort
        Dim FieldCounter As Integer = 0
        Dim LastMatched As Boolean = False

        ' Grid sorting is copied only when that option is chosen and the view actually has a sort
        ' expression; otherwise the report keeps the sort it was designed with.
        If Options.rbSortAsGrid.IsChecked AndAlso Not AccDt.DefaultView.Sort.Trim = String.Empty Then

            ' Splitting on spaces turns a sort such as "[DocNo] DESC, [Amount]" into the tokens
            ' "[DOCNO]", "DESC," and "[AMOUNT]". After the stripping below these become DOCNO,
            ' DESC and AMOUNT, so DOCNO sorts descending and AMOUNT ascending.
            Dim FieldList() As String = AccDt.DefaultView.Sort.ToUpper.Split(" "c)

            For Each FieldName As String In FieldList

                ' Replace Command Char
                If FieldName.StartsWith(","c) Then FieldName = FieldName.Substring(1)
                ' One bracket or comma is stripped from each end, so "[AMOUNT]," ends up as AMOUNT
                ' and "DESC," as DESC.
                If FieldName.StartsWith("["c) Then FieldName = FieldName.Substring(1)
                If FieldName.EndsWith(","c) Then FieldName = FieldName.Substring(0, FieldName.Length - 1)
                If FieldName.EndsWith("]"c) Then FieldName = FieldName.Substring(0, FieldName.Length - 1)

                ' For Use Second Sort Columns
                If FieldName.ToUpper = "DOCDATEPER" Then FieldName = "DocDate"

                ' A DESC token refers to the column named just before it, not to a column of its
                ' own, and is skipped when that column is not in the report.
                If FieldName = "DESC" Then
                    ' FieldCounter - 1 is the sort slot filled by the previous token, so the
                    ' direction change applies to that column.
                    If LastMatched Then rpt.DataDefinition.SortFields(FieldCounter - 1).SortDirection = CType(CrystalDecisions.Shared.SortDirection.DescendingOrder, CrystalDecisions.[Shared].SortDirection)
                Else
                    ' ------------------------------------------------------------------------------ Add Sort 
                    Dim colField As CrystalDecisions.CrystalReports.Engine.FieldDefinition = rpt.Database.Tables(0).Fields(FieldName)
                    ' Records whether the name resolved to a report field, so a following DESC
                    ' token knows whether there is a column to flip.
                    LastMatched = colField IsNot Nothing
                    rpt.DataDefinition.SortFields(FieldCounter).Field = colField
                    rpt.DataDefinition.SortFields(FieldCounter).SortDirection = CrystalDecisions.[Shared].SortDirection.AscendingOrder
                    ' The counter advances for every non-DESC token, so the n-th named column goes
                    ' into sort slot n-1.
                    FieldCounter += 1

                End If
            Next


        End If

        ' ------------------------ Filter
        If Options.rbPrintAll.IsChecked Then
            ' An empty formula removes any record filter. If none of the three options is checked,
            ' the formula is left as designed.
            rpt.RecordSelectionFormula = ""

        ElseIf Options.rbPrintSelected.IsChecked Then
            ' Keeps only rows whose Selected field is true; the next branch keeps only the rows
            ' where it is false.
            rpt.RecordSelectionFormula = "{AccBalanceReport.Selected}"

        ElseIf Options.rbPrintUnselected.IsChecked Then
            rpt.RecordSelectionFormula = "not {AccBalanceReport.Selected}"

        End If


        ' ------------------------ Header

        If Options.cbPrintDate.Checked = True Then
            ' The print time is a label followed by a long date-time from PersianDate. Its second
            ' and fourth arguments come from the company settings, and the second is passed
            ' inverted.
            Dim PDate As New FenletorLib.PersianDate
            rpt.SetParameterValue("PrintDate",
                                  "زمان چاپ: " & PDate.GetLongDateTime(3, Not SharedData.AppConfig.Company.TarikhBaGharn, True, SharedData.AppConfig.Company.TarikhShamsi))
        Else
            ' Given an empty value rather than skipped, so this parameter is still supplied when
            ' no date is printed and the report does not prompt for it.
            rpt.SetParameterValue("PrintDate", "")
        End If


        rpt.SetParameterValue("Title", Title)
        rpt.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)

        rpt.SetParameterValue("NumFontName", FontOfNumbersInReports.Name)

        ' Bold maps to style 1 and anything else to 0, so italic or underline settings are not
        ' passed on. The same name, style and size pattern repeats for each of the six font groups
        ' below.
        If FontOfNumbersInReports.Bold = True Then
            rpt.SetParameterValue("NumFontStyle", 1)
        Else
            rpt.SetParameterValue("NumFontStyle", 0)
        End If

        rpt.SetParameterValue("NumFontSize", FontOfNumbersInReports.Size)

        ' -------------------------------------------
        rpt.SetParameterValue("TextFontName", FontOfTextsInReports.Name)

        If FontOfTextsInReports.Bold = True Then
            rpt.SetParameterValue("TextFontStyle", 1)
        Else
            rpt.SetParameterValue("TextFontStyle", 0)
        End If

        rpt.SetParameterValue("TextFontSize", FontOfTextsInReports.Size)

        ' ---------------------
        rpt.SetParameterValue("MainTitleFontName", FontOfMainTitleInReports.Name)

        If FontOfMainTitleInReports.Bold = True Then
            rpt.SetParameterValue("MainTitleFontStyle", 1)
        Else
            rpt.SetParameterValue("MainTitleFontStyle", 0)
        End If

        rpt.SetParameterValue("MainTitleFontSize", FontOfMainTitleInReports.Size)

        '-------------------
        rpt.SetParameterValue("CoNameFontName", FontOfCoNameInReports.Name)

        If FontOfCoNameInReports.Bold = True Then
            rpt.SetParameterValue("CoNameFontStyle", 1)
        Else
            rpt.SetParameterValue("CoNameFontStyle", 0)
        End If

        rpt.SetParameterValue("CoNameFontSize", FontOfCoNameInReports.Size)

        '------------
        rpt.SetParameterValue("TitleFontName", FontOfTitlesInReports.Name)

        If FontOfTitlesInReports.Bold = True Then
            rpt.SetParameterValue("TitleFontStyle", 1)
        Else
            rpt.SetParameterValue("TitleFontStyle", 0)
        End If

        rpt.SetParameterValue("TitleFontSize", FontOfTitlesInReports.Size)

        ' ------------------
        rpt.SetParameterValue("SumFontName", FontOfSumsInReports.Name)

        If FontOfSumsInReports.Bold = True Then
            rpt.SetParameterValue("SumFontStyle", 1)
        Else
            rpt.SetParameterValue("SumFontStyle", 0)
        End If

        rpt.SetParameterValue("SumFontSize", FontOfSumsInReports.Size)

        ' ------------------
        rpt.SetParameterValue("SignFontName", FontOfSignsInReports.Name)

        If FontOfSignsInReports.Bold = True Then
            rpt.SetParameterValue("SignFontStyle", 1)
        Else
            rpt.SetParameterValue("SignFontStyle", 0)
        End If

        rpt.SetParameterValue("SignFontSize", FontOfSignsInReports.Size)
        ' ------------------------

        rpt.SetParameterValue("UseAlternate", Not Options.cbUseAlternate.Checked)
        rpt.SetParameterValue("Banner", "سیستم مكانیزه مالی نمونه Tel:" & Chr(40) & "000" & Chr(41) & "0000000 " & "vendor.example")

        ' ------------------------
        rpt.SetParameterValue("MultiLine", Options.cbMultiLine.Checked)
        rpt.SetParameterValue("ShowOrder", ShowOrders)

        ' ----------------------------------- Description
        If Description Is Nothing Then Description = ""
        ' Description has already been turned from Nothing into an empty string, so the parameter
        ' always gets a string.
        rpt.SetParameterValue("Description", Description)

        ' ----------------------------------- Jalali
        rpt.SetParameterValue("IsShamsi", SharedData.AppConfig.Company.TarikhShamsi)

        ' ----------------------------------- Rial Decimal
        rpt.SetParameterValue("RialDecimal", IIf(SharedData.AppConfig.Company.RialDecimal = AccTools.AccConfigurationValues.CompanyInfo.DecimalShowType.NoDecimal, 0, 2))

        ' ----------------------------------- Not Show Sum
        rpt.SetParameterValue("NotPrintSum", SharedData.AppConfig.Global.BookNotPrintSum)

        ' -------------------------------- Return Default Color
        If Not Options.cbUseAlternate.Checked Then

            ' If any of these object names is missing from the layout, Item throws and the rest of
            ' the block is skipped. The exception is swallowed, so the report still prints with
            ' its designed colours.
            Try
                rpt.ReportDefinition.ReportObjects.Item("BoxTitle").ObjectFormat.EnableSuppress = True
                rpt.ReportDefinition.ReportObjects.Item("BoxPrevSum").ObjectFormat.EnableSuppress = True

                CType(rpt.ReportDefinition.ReportObjects.Item("BoxSumPage"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
                CType(rpt.ReportDefinition.ReportObjects.Item("BoxSumEnd"), CrystalDecisions.CrystalReports.Engine.BoxObject).FillColor = Color.White
            Catch ex As Exception

            End Try

        End If

        ' ------------------------------------------------------- غیرفعال کردن خطای 22002
        If SharedData.AppConfig.Global.LeftMargin Then
            Dim OldMargin As CrystalDecisions.Shared.PageMargins = rpt.PrintOptions.PageMargins

            ' PageMargins takes left, top, right, bottom, so passing the old right margin first
            ' swaps the left and right margins while keeping top and bottom.
            Dim NewMargin As New CrystalDecisions.Shared.PageMargins(OldMargin.rightMargin, _
                                                                        OldMargin.topMargin, _
                                                                        OldMargin.leftMargin, _
                                                                        OldMargin.bottomMargin)

            rpt.PrintOptions.ApplyPageMargins(NewMargin)

        End If

        ' -------------------------------- Print
        If Options.rbPrintOn.IsChecked Then
            ' PrintOn

            rpt.PrintOptions.PrinterName = CStr(Options.cbPrinterList.SelectedItem)

            ' With no page range chosen, pages 1 through 10000 are requested, which covers any
            ' report shorter than that.
            Dim PageFrom As Integer = 1
            Dim PageTo As Integer = 10000
            If Options.rbPageSelected.IsChecked Then
                ' Both values come from the options form's numeric boxes and are converted to
                ' Integer as entered.
                PageFrom = Convert.ToInt32(Options.txtPageFrom.Value)
                PageTo = Convert.ToInt32(Options.txtPageTo.Value)

            End If

            ' Direct printing sends one uncollated copy of the page range chosen in the options,
            ' or of pages 1 through 10000.
            rpt.PrintToPrinter(1, False, PageFrom, PageTo)
            ' The report is never handed to the viewer on this path, so it is closed and disposed
            ' here rather than in the FormClosed handler.
            rpt.Close()
            rpt.Dispose()

        Else
            CrystalReportViewer.ReportSource = rpt
            ' The viewer is given the same record formula as the report, so the on-screen rows
            ' match the chosen filter.
            CrystalReportViewer.ViewTimeSelectionFormula = rpt.RecordSelectionFormula

            ' ---------------------
            Me.MdiParent = MainForm.MdiParent
            ' Shown non-modally, so ShowReport returns at once and the form stays open under the
            ' MDI parent until closed.
            Me.Show()

        End If

    End Sub

    Private Sub TheFormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' ReportSource is the report assigned in ShowReport's preview branch; closing and
        ' disposing it here releases it along with the form.
        CrystalReportViewer.ReportSource.Close()
        CrystalReportViewer.ReportSource.Dispose()

    End Sub

    Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Points the application's help at the print-preview page while this form is loaded.
        SharedData.SetHelpFile("Report\PrintPreview.htm")

        ' Lets the shared CrystalReport helper configure the viewer before the form is maximised.
        CrystalReport.SetReport(CrystalReportViewer, "سود")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub

    Private Sub CrystalReportViewer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer.Click
        ' The viewer's toolbar is set up again through the shared helper on every click of the
        ' viewer.
        CrystalReport.SetToolbar(CrystalReportViewer)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' Casts the viewer's source back to the report built in ShowReport, so the print uses the
        ' same data, sort, filter and parameters as the preview.
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = CType(CrystalReportViewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportClass)

        With PrintDialog1
            ' Only whole-report or page-range printing is offered: current page, selection and
            ' print-to-file are turned off.
            .AllowCurrentPage = False
            .AllowPrintToFile = False
            .AllowSelection = False
            .AllowSomePages = True
            .UseEXDialog = True

            If .ShowDialog() = DialogResult.OK Then
                With .PrinterSettings

                    rpt.PrintOptions.PrinterName = .PrinterName

                    Dim FromPage As Integer = .FromPage
                    Dim ToPage As Integer = .ToPage

                    ' For all pages both bounds become 0, which the Crystal engine takes as the
                    ' whole report. Selection and SomePages keep the From and To pages from the
                    ' dialog.
                    Select Case .PrintRange
                        Case Printing.PrintRange.AllPages
                            FromPage = 0
                            ToPage = 0
                        Case Printing.PrintRange.Selection
                            Exit Select
                        Case Printing.PrintRange.SomePages
                    End Select
                    Try
                        ' Copies and collation come from the dialog. Any print error is shown
                        ' through the library's exception dialog instead of propagating out of the
                        ' click handler.
                        rpt.PrintToPrinter(.Copies, .Collate, FromPage, ToPage)
                    Catch ex As Exception
                        FenletorLib.azExceptionShow.Show(ex, "", "")
                    End Try
                End With
            End If

        End With


    End Sub

    Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The viewer is enabled only once the form has been shown.
        CrystalReportViewer.Enabled = True
    End Sub

End Class
