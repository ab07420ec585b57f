' Builds a Crystal factor-summary report from a factor summary table and either prints it straight
' away or previews it in this form. ShowReport picks a layout from the print type, the paper
' option and the two-unit setting. It then binds the table, copies the grid's sort order and the
' chosen record filter, and fills the header parameters. Last, it either prints and disposes the
' report or hands it to the viewer and shows the form. While the form is open, the print button
' reprints the viewed report through a system print dialog, and closing the form releases that
' report.
Imports AccWin.AccTools
Imports FenletorLib
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports AccWin.AccTools.AccTables
Imports AccWinData

Public Class FactorSummaryReportPrint
    Private IsTrucksReport As Boolean = False
    Private _DT As DataTable
    Private _Options As PrinterOptions

    ''' <summary>
    ''' PrintType 1 selects the summary layouts and any other value the address layouts. Only the A4
    ''' portrait choice sets paper size and orientation explicitly, so the landscape layouts keep
    ''' whatever their report definitions hold.
    ''' </summary>
    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As dsFactor.ViwAccFactorSummaryDataTable, _
                        ByRef Options As PrinterOptions, ByVal Type As AccTypes.FactorReportType, ByVal Description As String, ByRef PanelForm As FactorPanel, ByVal PrintType As Integer, ByVal UseValue2 As Boolean)

        Dim rpt As ReportClass
        _DT = AccDt
        _Options = Options
        If PrintType = 1 Then
            If Options.rbA4Portrait.IsChecked = True Then
                rpt = New rptFactorSummaryReportA4
                rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            Else
                ' The two-unit company setting only changes which landscape summary layout is
                ' used, not the portrait or address layouts.
                If SharedData.AppConfig.Factor.Use2Unit Then
                    rpt = New rptfactorSummaryReportA4Landscape2
                Else
                    rpt = New rptFactorSummaryReportA4Landscape
                End If

                If Options.rbA3Portrait.IsChecked = True Then

                End If
            End If
        Else
            If Options.rbA4Portrait.IsChecked = True Then
                rpt = New rptFactorSummaryAddressA4
                rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            Else
                rpt = New rptFactorSummaryAddressA4LandScape
                If Options.rbA3Portrait.IsChecked = True Then

                End If
            End If
        End If

        rpt.SetDataSource(AccDt)
        Dim SortCount As Integer = 0
        ' Copies the grid's DefaultView sort onto the report by splitting on spaces and commas.
        ' For example, "[Name] DESC, Code" gives NAME, DESC, CODE, so sort field 0 becomes NAME
        ' descending and sort field 1 becomes CODE. Columns the report table does not have are
        ' skipped, and a DESC after such a column is ignored because LastMatched is then false.
        ' SortFields are written by index, so the report must already define at least as many sort
        ' fields as there are matched columns.
        If Options.rbSortAsGrid.IsChecked Then
            If AccDt.DefaultView.Sort.Trim = String.Empty Then

            Else
                Dim LastMatched As Boolean = False
                For Each s In AccDt.DefaultView.Sort.ToUpper.Split(New Char() {" "c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                    If s = "DESC" Then
                        If LastMatched Then rpt.DataDefinition.SortFields(SortCount - 1).SortDirection = SortDirection.DescendingOrder
                        Continue For
                    Else
                        If s.StartsWith("[") Then s = s.Substring(1)
                        If s.EndsWith("]") Then s = s.Substring(0, s.Length - 1)
                        Dim Fld As FieldDefinition = rpt.Database.Tables(0).Fields(s)
                        LastMatched = Not Fld Is Nothing

                        If Not Fld Is Nothing Then
                            rpt.DataDefinition.SortFields(SortCount).Field = Fld
                            SortCount += 1
                        End If
                    End If
                Next
            End If

        End If
        ' If none of the three options is checked, the report keeps the selection formula from its
        ' own definition.
        If Options.rbPrintAll.IsChecked Then
            rpt.RecordSelectionFormula = ""
        ElseIf Options.rbPrintSelected.IsChecked Then
            rpt.RecordSelectionFormula = "{ViwAccFactorFactorDetail.Selected}"
        ElseIf Options.rbPrintUnselected.IsChecked Then
            rpt.RecordSelectionFormula = "not {ViwAccFactorFactorDetail.Selected}"
        End If

        If Options.cbPrintDate.Checked Then
            Dim PrintDate As New PersianDate
            ' The date text is formatted by the company settings for calendar and century, and the
            ' parameter is still set to empty when the option is off, since the report expects a
            ' value for it.
            rpt.SetParameterValue("PrintDate", "زمان چاپ: " & PrintDate.GetLongDateTime(3, Not SharedData.AppConfig.Company.TarikhBaGharn, True, SharedData.AppConfig.Company.TarikhShamsi))
        Else
            rpt.SetParameterValue("PrintDate", "")
        End If
        rpt.SetParameterValue("Title", Title)
        rpt.SetParameterValue("CoTitle", SharedData.AppConfig.Company.Title)
        rpt.SetParameterValue("Type", Type)
        rpt.SetParameterValue("DateFrom", _
                               PanelForm.txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))
        rpt.SetParameterValue("DateTo", _
                             PanelForm.txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))
        rpt.SetParameterValue("Banner", "سیستم مكانیزه مالی نمونه Tel:(0000)0000000 vendor.example")
        ' A Nothing description is turned into an empty string so the parameter always receives a
        ' string.
        If Description Is Nothing Then Description = ""
        rpt.SetParameterValue("Description", Description)

        rpt.SetParameterValue("UseValue2", UseValue2)
        ' Swaps the left and right margins by passing the current right margin where the left
        ' belongs and the left where the right belongs.
        If SharedData.AppConfig.Global.LeftMargin Then
            Dim NewPageMargins As PageMargins
            With rpt.PrintOptions.PageMargins
                NewPageMargins = New PageMargins(.rightMargin, .topMargin, .leftMargin, .bottomMargin)
            End With
            rpt.PrintOptions.ApplyPageMargins(NewPageMargins)
        End If
        ' Direct printing sends one uncollated copy of pages 1 to 10000 unless a page range is
        ' chosen. The Finally block closes and disposes the report whether or not printing failed.
        If Options.rbPrintOn.IsChecked Then
            rpt.PrintOptions.PrinterName = Options.cbPrinterList.SelectedItem
            Dim FromPage As Integer = 1
            Dim ToPage As Integer = 10000


            If Options.rbPageSelected.IsChecked Then
                FromPage = Options.txtPageFrom.Value
                ToPage = Options.txtPageTo.Value
            End If
            Try
                rpt.PrintToPrinter(1, False, FromPage, ToPage)
            Catch ex As Exception
                azExceptionShow.Show(ex, "", "")
            Finally
                rpt.Close()
                rpt.Dispose()
            End Try
        Else
            ' The viewer gets the same selection formula, so the preview shows the same records a
            ' direct print would. The report stays alive until the form closes.
            Me.CrystalReportViewer2.ReportSource = rpt
            Me.CrystalReportViewer2.ViewTimeSelectionFormula = rpt.RecordSelectionFormula
            Me.Show()
        End If


    End Sub

    ''' <summary>
    ''' Releases the report that ShowReport handed to the viewer, so it relies on the form having
    ''' been opened through ShowReport.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.CrystalReportViewer2.ReportSource.Close()
        Me.CrystalReportViewer2.ReportSource.Dispose()
    End Sub

    Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call SharedData.SetHelpFile("Report\PrintPreview.htm")
        CrystalReport.SetReport(CrystalReportViewer2, "")

        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' The viewer toolbar is set up again on every click in the viewer.
    ''' </summary>
    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private PrintDialog1 As New PrintDialog

    ''' <summary>
    ''' ReportSource is treated as a ReportClass, which holds for reports set by ShowReport. The
    ''' dialog offers all pages or a page range only.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim cust_rpt_doc As ReportClass = CrystalReportViewer2.ReportSource

        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True

        If PrintDialog1.ShowDialog() = DialogResult.OK Then

            With PrintDialog1.PrinterSettings
                cust_rpt_doc.PrintOptions.PrinterName = .PrinterName

                Dim FromPage = .FromPage
                Dim ToPage = .ToPage

                ' For all pages, zeros are sent instead of the dialog's page numbers, while a
                ' selection or page range keeps the dialog's FromPage and ToPage. A failed print
                ' is shown and the report stays open for another try.
                Select Case .PrintRange
                    Case PrintRange.AllPages
                        FromPage = 0
                        ToPage = 0
                    Case PrintRange.Selection
                    Case PrintRange.SomePages
                End Select

                Try
                    cust_rpt_doc.PrintToPrinter(.Copies, .Collate, FromPage, ToPage)
                Catch ex As Exception
                    azExceptionShow.Show(ex, "", "")
                End Try

            End With
        End If
    End Sub

End Class
