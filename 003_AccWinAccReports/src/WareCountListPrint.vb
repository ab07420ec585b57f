' Builds a ware-count Crystal Reports report from a typed data table, then either sends it
' straight to a printer or shows it in the form's viewer under an MDI parent. ShowReport chooses
' the layout and paper from the printer options and copies the table view's sort order onto the
' report's sort fields. It then sets the record filter and the parameters, and either prints or
' displays. Once displayed, the viewer holds the report. btnPrint_Click reprints it through a
' print dialog, and the FormClosed handler closes and disposes it.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing
Imports AccWinData.dsReports2
Imports AccWin.AccTools
Imports FenletorLib

Public Class WareCountListPrint
    Inherits AccWin.AccTools.BaseForm

    Private PrintDialog1 As New System.Windows.Forms.PrintDialog

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub
    Public Sub ShowReport(ByVal Title As String, ByVal DT As ViwWareCountDataTable, ByRef Options As AccTools.PrinterOptions, ByVal MdiParent As Windows.Forms.Form, Optional Type As Integer = 0)
        Me.Text = Title
        Dim rc As ReportClass
        ' Portrait paper uses one of two layouts chosen by Type: 0 gives the full layout and any
        ' other value the simple one. Every other paper uses the landscape layout, set to A4
        ' landscape or else to A3 portrait.
        If Options.Paper = PrinterOptions.PaperType.A4Portrait Then
            If Type = 0 Then
                rc = New AccWin.AccReports.rptWareCountA4Portrait
            Else
                rc = New AccWin.AccReports.rptWareCountSimpleA4Portraint
            End If
            rc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            rc.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        Else
            rc = New AccWin.AccReports.rptWareCountA4Landscape
            If Options.Paper = PrinterOptions.PaperType.A4Landscape Then
                rc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                rc.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            Else
                rc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA3
                rc.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            End If
        End If

        rc.SetDataSource(DT)
        rc.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False
        ' SortIndex counts the report sort slots filled so far. LastMatched records whether the
        ' previous token named a field found in the report, so a following DESC changes only that
        ' field's direction.
        Dim SortIndex As Integer = 0
        Dim LastMatched As Boolean = False
        If DT.DefaultView.Sort.Trim <> String.Empty Then
            ' For example, the sort "[Code], DocDatePer DESC" is upper-cased and split into
            ' "[CODE],", "DOCDATEPER" and "DESC". Stripping gives CODE, DOCDATEPER is renamed
            ' DocDate, and DESC makes the second sort slot descending. The trailing comma is
            ' removed before the trailing bracket, so "[CODE]," loses both.
            Dim Names As String() = DT.DefaultView.Sort.ToUpper.Split(" "c)
            For Each FName As String In Names
                If FName.StartsWith(",") Then FName = FName.Substring(1)
                If FName.StartsWith("[") Then FName = FName.Substring(1)
                If FName.EndsWith(",") Then FName = FName.Substring(0, FName.Length - 1)
                If FName.EndsWith("]") Then FName = FName.Substring(0, FName.Length - 1)
                If FName.ToUpper = "DOCDATEPER" Then FName = "DocDate"
                If FName = "DESC" Then
                    If LastMatched Then rc.DataDefinition.SortFields(SortIndex - 1).SortDirection = SortDirection.DescendingOrder
                Else
                    ' When the lookup yields Nothing, the token is skipped, uses no sort slot and
                    ' makes a following DESC do nothing.
                    Dim sf As FieldDefinition = rc.Database.Tables(0).Fields(FName)
                    LastMatched = Not sf Is Nothing
                    If Not sf Is Nothing Then
                        ' This assigns existing sort slots rather than adding new ones, so the
                        ' report must already define at least as many sort fields as there are
                        ' matched names.
                        rc.DataDefinition.SortFields(SortIndex).Field = sf
                        SortIndex += 1
                    End If
                End If
            Next
        End If
        ' If none of the three choices is checked, the report keeps the selection formula it
        ' already has.
        If Options.rbPrintAll.IsChecked Then
            rc.RecordSelectionFormula = ""
        ElseIf Options.rbPrintSelected.IsChecked Then
            rc.RecordSelectionFormula = "{AccBalanceReport.Selected}"
        ElseIf Options.rbPrintUnselected.IsChecked Then
            rc.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
        End If

        If Options.cbPrintDate.Checked Then
            Dim FenletorPDate As New PersianDate
            rc.SetParameterValue("PrintDate", "زمان چاپ: " & FenletorPDate.GetLongDateTime(3, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, True, AccTools.SharedData.AppConfig.Company.TarikhShamsi))
        Else
            rc.SetParameterValue("PrintDate", "")

        End If

        rc.SetParameterValue("Title", Title)
        rc.SetParameterValue("CoName", AccTools.SharedData.AppConfig.Company.Title)
        rc.SetParameterValue("NumFontName", AccTools.AccToolsSettings.FontOfNumbersInReports.Name)
        If AccTools.AccToolsSettings.FontOfNumbersInReports.Bold Then
            rc.SetParameterValue("NumFontStyle", 1)
        Else
            rc.SetParameterValue("NumFontStyle", 0)
        End If
        rc.SetParameterValue("NumFontSize", AccTools.AccToolsSettings.FontOfNumbersInReports.Size)
        rc.SetParameterValue("UseAlternate", Not Options.cbUseAlternate.Checked)
        rc.SetParameterValue("Banner", "سیستم مكانیزه مالی نمونه Tel:(0000)5550100 sample-soft.example")
        rc.SetParameterValue("MultiLine", Options.cbMultiLine.Checked)

        ' When the alternate option is off, the title and previous-sum boxes are hidden and the
        ' page-sum and end-sum boxes are filled white. Any error, such as a layout lacking one of
        ' these objects, is swallowed, so the report is still produced.
        If (Not Options.cbUseAlternate.Checked) Then
            Try
                rc.ReportDefinition.ReportObjects("BoxTitle").ObjectFormat.EnableSuppress = True
                rc.ReportDefinition.ReportObjects("BoxPrevSum").ObjectFormat.EnableSuppress = True
                Dim B_Bank As BoxObject = rc.ReportDefinition.ReportObjects("BoxSumPage")
                B_Bank.FillColor = Color.White
                Dim S_Bank As BoxObject = rc.ReportDefinition.ReportObjects("BoxSumEnd")
                S_Bank.FillColor = Color.White
            Catch ex As Exception

            End Try
        End If


        ' Passing the current right margin in the left position swaps the left and right margins.
        If AccTools.SharedData.AppConfig.Global.LeftMargin Then
            With rc.PrintOptions.PageMargins
                Dim pm As New PageMargins(.rightMargin, .topMargin, .leftMargin, .bottomMargin)
                rc.PrintOptions.ApplyPageMargins(pm)
            End With
        End If
        ' Direct printing never shows the form, so the report is closed and disposed as soon as it
        ' has printed.
        If Options.rbPrintOn.IsChecked Then
            rc.PrintOptions.PrinterName = CStr(Options.cbPrinterList.SelectedItem)
            Dim StartPage As Integer = 1
            Dim EndPage As Integer = 10000
            ' With a chosen page range, the from and to values are used exactly as entered.
            If Options.rbPageSelected.IsChecked Then
                StartPage = CInt(Options.txtPageFrom.Value)
                EndPage = CInt(Options.txtPageTo.Value)

            End If
            ' This prints one uncollated copy of the chosen pages, or of pages 1 to 10000.
            rc.PrintToPrinter(1, False, StartPage, EndPage)
            rc.Close()
            rc.Dispose()
        Else
            Me.CrystalReportViewer2.ReportSource = rc
            ' The viewer gets the same filter, so it shows only the records the selection options
            ' chose.
            Me.CrystalReportViewer2.ViewTimeSelectionFormula = rc.RecordSelectionFormula
            Me.MdiParent = MdiParent
            Me.Show()
        End If
    End Sub
    ''' <summary>
    ''' The report is released only here, because the viewer owns it for as long as the form is
    ''' open.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()
    End Sub
    Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SharedData.SetHelpFile("Report\PrintPreview.htm")

        ' Loading the form registers the preview help page, applies the shared viewer setup with
        ' the form's title, and maximizes the window.
        CrystalReport.SetReport(Me.CrystalReportViewer2, Me.Text)
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        CrystalReport.SetToolbar(Me.CrystalReportViewer2)
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ' Reprints whatever report the viewer currently holds, using the printer, copies,
        ' collation and page range picked in the dialog.
        Dim rc As ReportClass = Me.CrystalReportViewer2.ReportSource


        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim PSet As PrinterSettings = PrintDialog1.PrinterSettings
            rc.PrintOptions.PrinterName = PSet.PrinterName
            Dim StartPage As Integer = PSet.FromPage
            Dim EndPage As Integer = PSet.ToPage
            ' For all pages, the range is reset to 0 to 0, which Crystal's PrintToPrinter treats
            ' as every page. A some-pages choice keeps the dialog's from and to pages.
            Select Case PSet.PrintRange
                Case Printing.PrintRange.AllPages
                    StartPage = 0
                    EndPage = 0
                Case Printing.PrintRange.Selection
                Case Printing.PrintRange.SomePages
            End Select
            Try
                rc.PrintToPrinter(PSet.Copies, PSet.Collate, StartPage, EndPage)
            Catch ex As Exception
                ' A print failure is shown to the user instead of propagating out of the click
                ' handler.
                azExceptionShow.Show(ex, "", "")
            End Try
            PSet = Nothing
        End If
    End Sub

    Private Sub This_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The viewer is enabled once the form has been shown.
        Me.CrystalReportViewer2.Enabled = True
    End Sub
End Class
