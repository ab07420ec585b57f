' Builds a Crystal Reports document from factor detail rows and either prints it at once or
' previews it in this form. ShowReport picks the layout and paper size from the printer options.
' It then copies the grid's sort order into the report's sort fields, sets a record selection
' formula and fills the report parameters. Direct printing closes and disposes the report straight
' away. Preview hands the report to the viewer instead, and FormClosed disposes it later. btnPrint
' reprints the previewed report through a print dialog, so ShowReport must have taken the preview
' path before that button is used.
Imports AccWin.AccTools
Imports AccWinData
Imports AccWin.AccTools.SharedData
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FactorReportPrint

    Private IsTrucksReport As Boolean = False
    ''' <summary>
    ''' Hold the table and options passed to the most recent ShowReport call.
    ''' </summary>
    Private _DT As DataTable
    Private _Options As PrinterOptions
    Dim PrintDialog1 As New PrintDialog()

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub ShowReport(ByVal Title As String,
        ByVal AccDt As dsFactor.ViwAccFactorFactorDetailDataTable,
        ByRef Options As PrinterOptions,
        ByVal Type As AccTypes.FactorReportType,
        ByVal Description As String,
        ByVal OrderName As String,
        ByVal PersonName As String,
        ByVal UseValue2 As Boolean)

        _DT = AccDt
        _Options = Options
        Dim prp As ReportClass
        ' A4 portrait uses the portrait layout. Any other choice uses a landscape layout, the
        ' two-unit variant when configured, printed on A3 portrait or A4 landscape.
        If Options.rbA4Portrait.IsChecked Then
            prp = New rptFactorReport
            prp.PrintOptions.PaperSize = PaperSize.PaperA4
            prp.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        Else
            If AppConfig.Factor.Use2Unit Then
                prp = New rptFactorReportLandsscape2()
            Else
                prp = New rptFactorReportLandsscape()
            End If
            If Options.rbA3Portrait.IsChecked Then
                prp.PrintOptions.PaperSize = PaperSize.PaperA3
                prp.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            Else
                prp.PrintOptions.PaperSize = PaperSize.PaperA4
                prp.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            End If
        End If

        prp.SetDataSource(AccDt)
        prp.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False


        ' n counts the report sort fields filled so far. LastMatched tells whether the previous
        ' token matched a report field, so DESC only affects the field just before it. Example:
        ' "[Name] DESC, Qty" splits into NAME, DESC, QTY, giving SortFields(0)=NAME descending and
        ' SortFields(1)=QTY. The report must already define at least as many sort fields as there
        ' are matched columns.
        Dim n As Integer = 0
        Dim LastMatched As Boolean = False
        If Options.rbSortAsGrid.IsChecked AndAlso
           AccDt.DefaultView.Sort.Trim <> String.Empty Then
            For Each s As String In AccDt.DefaultView.Sort.ToUpper.Split(New Char() {" "c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                Select Case s
                    ' A DESC after a column the report lacks is ignored, because LastMatched is
                    ' then False.
                    Case "DESC" : If LastMatched Then prp.DataDefinition.SortFields(n - 1).SortDirection = SortDirection.DescendingOrder

                    Case Else
                        ' Grid sort strings may bracket column names, so the brackets are stripped
                        ' before the field lookup.
                        If s.StartsWith("[") Then
                            s = s.Substring(1)
                        End If
                        If s.EndsWith("]") Then
                            s = s.Substring(0, s.Length - 1)
                        End If

                        Dim DBField As FieldDefinition = prp.Database.Tables(0).Fields(s)
                        LastMatched = DBField IsNot Nothing
                        If DBField IsNot Nothing Then
                            prp.DataDefinition.SortFields(n).Field = DBField
                            n += 1
                        End If
                End Select
            Next
        End If

        ' The filters test the Selected column of each row. Print-all clears the formula so every
        ' row is included.
        If Options.rbPrintAll.IsChecked Then
            prp.RecordSelectionFormula = ""

        ElseIf Options.rbPrintSelected.IsChecked Then
            prp.RecordSelectionFormula = "{ViwAccFactorFactorDetail.Selected}"

        ElseIf Options.rbPrintUnselected.IsChecked Then
            prp.RecordSelectionFormula = "not {ViwAccFactorFactorDetail.Selected}"

        End If


        ' When the option is off, the parameter still gets an empty string so the report has a
        ' value for every parameter.
        If Options.cbPrintDate.Checked Then
            Dim Per As New FenletorLib.PersianDate
            prp.SetParameterValue("PrintDate", "زمان چاپ: " &
                                  Per.GetLongDateTime(3, Not AppConfig.Company.TarikhBaGharn, True, AppConfig.Company.TarikhShamsi))
        Else
            prp.SetParameterValue("PrintDate", "")
        End If

        prp.SetParameterValue("Title", Title)
        prp.SetParameterValue("CoTitle", AppConfig.Company.Title)
        prp.SetParameterValue("Type", Type)
        ' A blank or whitespace-only name is replaced by a fixed label so the header never shows
        ' empty.
        If OrderName.Trim.Length = 0 Then
            OrderName = "«همه كالاها»"
        End If
        prp.SetParameterValue("OrderName", OrderName)
        If PersonName.Trim.Length = 0 Then
            PersonName = "«همه خریداران»"
        End If
        prp.SetParameterValue("PersonName", PersonName)
        prp.SetParameterValue("Banner", "سیستم مكانیزه مالی نمونه " & "Tel:(000)0000000 vendor.example")
        ' A Nothing description is turned into "" before it is passed as a parameter value.
        If Description Is Nothing Then Description = ""
        prp.SetParameterValue("Description", Description)
        prp.SetParameterValue("UseValue2", UseValue2)

        ' PageMargins takes left, top, right, bottom. Passing the right margin first and the left
        ' third swaps the two side margins.
        If AppConfig.Global.LeftMargin Then
            Dim pg As PageMargins = prp.PrintOptions.PageMargins
            Dim NewMargin As New PageMargins(pg.rightMargin, pg.topMargin, pg.leftMargin, pg.bottomMargin)
            prp.PrintOptions.ApplyPageMargins(NewMargin)
        End If

        ' With no page range chosen, pages 1 to 10000 are printed. The report is closed and
        ' disposed in Finally whether or not printing fails, since no preview keeps it.
        If Options.rbPrintOn.IsChecked Then
            prp.PrintOptions.PrinterName = Options.cbPrinterList.SelectedItem

            Dim FromPage As Integer = 1
            Dim ToPage As Integer = 10000
            If Options.rbPageSelected.IsChecked Then
                FromPage = CInt(Options.txtPageFrom.Value)
                ToPage = CInt(Options.txtPageTo.Value)
            End If

            Try
                prp.PrintToPrinter(1, False, FromPage, ToPage)
            Catch ex As Exception
                FenletorLib.azExceptionShow.Show(ex, "", "")
            Finally
                prp.Close()
                prp.Dispose()
            End Try

        Else
            ' The viewer now owns the report until the form closes. Its view-time formula is
            ' copied from the report so the preview shows the same rows.
            CrystalReportViewer2.ReportSource = prp
            CrystalReportViewer2.ViewTimeSelectionFormula = prp.RecordSelectionFormula
            Show()
        End If
    End Sub

    ''' <summary>
    ''' Releases the report the preview path handed to the viewer.
    ''' </summary>
    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CrystalReportViewer2.ReportSource.Close()
        CrystalReportViewer2.ReportSource.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the help page, prepares the viewer and opens the preview maximized.
    ''' </summary>
    Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetHelpFile("Report\PrintPreview.htm")
        CrystalReport.SetReport(CrystalReportViewer2, "")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Re-applies the viewer toolbar setup on each click.
    ''' </summary>
    Private Sub CrystalReportViewer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Uses the report already loaded in the viewer, so this needs the preview path of
        ' ShowReport.
        Dim rp As ReportClass = CrystalReportViewer2.ReportSource

        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.UseEXDialog = True

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With PrintDialog1.PrinterSettings
                rp.PrintOptions.PrinterName = .PrinterName

                Dim FromPage As Integer = .FromPage
                Dim ToPage As Integer = .ToPage

                ' All pages maps to 0 and 0, which the Crystal engine reads as the whole report.
                ' Some pages keeps the dialog's range.
                Select Case .PrintRange
                    Case System.Drawing.Printing.PrintRange.AllPages
                        FromPage = 0
                        ToPage = 0
                    Case System.Drawing.Printing.PrintRange.Selection
                    Case System.Drawing.Printing.PrintRange.SomePages
                End Select

                Try
                    ' Copies and collation come straight from the dialog. Failures are shown to
                    ' the user, and the report stays open for further use.
                    rp.PrintToPrinter(.Copies, .Collate, FromPage, ToPage)
                Catch ex As Exception
                    FenletorLib.azExceptionShow.Show(ex, "", "")
                End Try
            End With
        End If
    End Sub

    Private Sub FactorPrint_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Turns the viewer on once the form is visible.
        CrystalReportViewer2.Enabled = True
    End Sub
End Class
