' Builds a Crystal sales-invoice report from a DataTable and either sends it straight to a printer
' or shows it in this form's viewer. ShowReport picks the layout from the detail flag, the report
' type, the company settings and the keyboard state. It then sets the paper, the sort order, the
' row filter, the parameters and the margins, all from the PrinterOptions passed in. The table,
' the options and the report type are kept in fields so the print button and SetPrintStatus can
' still use them after ShowReport returns. For the truck reports, a print that does not throw is
' followed by SetPrintStatus, which marks each printed truck row and flags it through SellFactor.
Imports FenletorLib
Imports AccWin.AccTools
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

Public Class SellFactorPrint
    Inherits AccTools.BaseForm

    ''' <summary>
    ''' Saved by ShowReport and read by btnPrint_Click to decide between the viewer's own print and
    ''' the print dialog that marks rows.
    ''' </summary>
    Dim TrucksReportType As AccTypes.SellFactorReportType
    ''' <summary>
    ''' The source table, kept so SetPrintStatus can walk its DefaultView with the same filter and
    ''' sort that the report used.
    ''' </summary>
    Dim _DT As DataTable

    ''' <summary>
    ''' Each call creates a new report object. It is disposed right away when printing directly, or
    ''' by TheFormClosed when it was shown for preview.
    ''' </summary>
    Public Sub ShowReport(ByVal Title As String, ByVal AccDt As DataTable, ByRef Options As PrinterOptions, ByVal UnitName As String, ByVal Type As Integer, ByVal Detailed As Boolean, ByVal WeightSumStr As String, ByVal RepType As AccTypes.SellFactorReportType, ByVal Description As String, ByVal LetterEnd As String)
        Dim MyRep As ReportClass
        TrucksReportType = RepType
        _DT = AccDt
        _Options = Options

        If Detailed Then
            If RepType = AccTypes.SellFactorReportType.Trucks Then
                ' Holding Ctrl and Shift while opening a detailed truck report forces this layout,
                ' whatever the company settings say.
                If My.Computer.Keyboard.CtrlKeyDown AndAlso My.Computer.Keyboard.ShiftKeyDown Then
                    MyRep = New rptSellFactorTrucks2New3Ixdania
                ElseIf SharedData.AppConfig.Company.SellFactor.ShowOrderDateInTrucks OrElse SharedData.AppConfig.Company.SellFactor.ShowSellPriceInTrucks OrElse SharedData.AppConfig.Company.SellFactor.ShowSellTypeInTrucks OrElse SharedData.AppConfig.Company.SellFactor.ShowBarnamehInTrucks Then
                    If SharedData.AppConfig.Company.SellFactor.ShowBarnamehInTrucks Then
                        MyRep = New rptSellFactorTrucks2Barnameh
                    Else
                        MyRep = New rptSellFactorTrucks2New3
                    End If
                Else
                    MyRep = New rptSellFactorTrucks
                End If
            ElseIf TrucksReportType = AccTypes.SellFactorReportType.LadingCard Then
                If SharedData.AppConfig.Company.SellFactor.ShowBarnamehInTrucks Then
                    MyRep = New rptSellFactorTrucks2Barnameh
                Else
                    MyRep = New rptSellFactorTrucks2New3
                End If
            Else
                MyRep = New rptSellFactorDetail()
            End If
        Else
            If RepType = AccTypes.SellFactorReportType.ForRice Then
                MyRep = New rptSellFactor2
            Else
                MyRep = New rptSellFactor
            End If
        End If

        If Options.Paper = PrinterOptions.PaperType.A4Portrait Then
            MyRep.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            MyRep.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
        ElseIf Options.Paper = PrinterOptions.PaperType.A5Landscape Then
            MyRep.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA5
            MyRep.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
        Else
            MyRep.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            MyRep.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
        End If

        MyRep.SetDataSource(AccDt)
        MyRep.PrintOptions.DissociatePageSizeAndPrinterPaperSize = False

        ' cnt counts the report sort fields filled so far, and LastMatched records whether the
        ' last column name matched a report field, so that a following DESC applies only to that
        ' field.
        Dim cnt As Integer = 0
        Dim LastMatched As Boolean = False
        If Options.rbSortAsGrid.IsChecked Then
            If AccDt.DefaultView.Sort.Trim <> String.Empty Then
                ' For example, a sort of "[TruckNo] DESC, Date" splits into "[TRUCKNO]", "DESC,"
                ' and "DATE". TRUCKNO fills SortFields(0) and is then made descending, and DATE
                ' fills SortFields(1). The report must already define as many sort fields as there
                ' are matching columns.
                Dim k As String() = AccDt.DefaultView.Sort.ToUpper.Split(" "c)
                For Each s As String In k
                    If s = "DESC" OrElse s = "DESC," Then
                        If LastMatched Then MyRep.DataDefinition.SortFields(cnt - 1).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
                    Else
                        If s.StartsWith("[") Then s = s.Substring(1)
                        If s.EndsWith("]") Then s = s.Substring(0, s.Length - 1)
                        Dim fname As FieldDefinition = MyRep.Database.Tables(0).Fields.Item(s)
                        LastMatched = fname IsNot Nothing
                        If fname IsNot Nothing Then
                            MyRep.DataDefinition.SortFields(cnt).Field = fname
                            cnt += 1
                        End If
                    End If
                Next
            End If
        End If

        ' The formulas use the Selected column so that the printed rows follow the same radio
        ' choice that SetPrintStatus uses later to skip rows.
        If Options.rbPrintAll.IsChecked Then
            MyRep.RecordSelectionFormula = ""
        ElseIf Options.rbPrintSelected.IsChecked Then
            MyRep.RecordSelectionFormula = "{ViwAccSellFactor.Selected}"
        ElseIf Options.rbPrintUnselected.IsChecked Then
            MyRep.RecordSelectionFormula = "not {ViwAccSellFactor.Selected}"
        End If

        If Options.cbPrintDate.Checked Then
            Dim mydate As New PersianDate()
            ' The print-time text is formatted with the company's settings for the century and for
            ' the solar calendar.
            MyRep.SetParameterValue("PrintDate", "زمان چاپ: " & mydate.GetLongDateTime(3, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, True, AccTools.SharedData.AppConfig.Company.TarikhShamsi))
        Else
            MyRep.SetParameterValue("PrintDate", "")
        End If

        MyRep.SetParameterValue("Title", Title)
        MyRep.SetParameterValue("CoTitle", AccTools.SharedData.AppConfig.Company.Title)
        If UnitName = String.Empty Then
            MyRep.SetParameterValue("Note", "توجه: واحدها مختلف است")
        Else
            MyRep.SetParameterValue("Note", "توجه: واحدها به «" & UnitName & "» است ")
        End If
        MyRep.SetParameterValue("Note", "توجه: واحدها به كیلوگرم است ")
        ' The truck and lading-card layouts get no Type parameter.
        If RepType <> AccTypes.SellFactorReportType.Trucks AndAlso RepType <> AccTypes.SellFactorReportType.LadingCard Then
            MyRep.SetParameterValue("Type", Type)
        End If

        MyRep.SetParameterValue("Banner", "سیستم مكانیزه مالی Tel:(0000)0000000 www.vendor.example")
        If Description Is Nothing Then Description = ""
        MyRep.SetParameterValue("Description", Description)
        MyRep.SetParameterValue("LetterEnd", LetterEnd)

        If RepType = AccTypes.SellFactorReportType.Trucks OrElse RepType = AccTypes.SellFactorReportType.LadingCard Then
            ' The three Show parameters are set under the same settings that choose a Trucks2
            ' layout above. Lading cards always use one of those layouts, so they always get them.
            If RepType = AccTypes.SellFactorReportType.LadingCard OrElse SharedData.AppConfig.Company.SellFactor.ShowOrderDateInTrucks OrElse SharedData.AppConfig.Company.SellFactor.ShowSellPriceInTrucks OrElse SharedData.AppConfig.Company.SellFactor.ShowSellTypeInTrucks OrElse SharedData.AppConfig.Company.SellFactor.ShowBarnamehInTrucks Then
                MyRep.SetParameterValue("ShowOrderDate", SharedData.AppConfig.Company.SellFactor.ShowOrderDateInTrucks)
                MyRep.SetParameterValue("ShowPrice", SharedData.AppConfig.Company.SellFactor.ShowSellPriceInTrucks)
                MyRep.SetParameterValue("ShowSellType", SharedData.AppConfig.Company.SellFactor.ShowSellTypeInTrucks)
            End If
        End If

        'Setting margin
        If SharedData.AppConfig.Global.LeftMargin Then
            ' When the global LeftMargin setting is on, the left and right margins are swapped and
            ' the top and bottom are kept.
            Dim oMargin As CrystalDecisions.Shared.PageMargins = MyRep.PrintOptions.PageMargins
            Dim newMargin As CrystalDecisions.Shared.PageMargins
            'reverses the margin
            newMargin = New CrystalDecisions.Shared.PageMargins(oMargin.rightMargin, oMargin.topMargin, oMargin.leftMargin, oMargin.bottomMargin)
            MyRep.PrintOptions.ApplyPageMargins(newMargin)
        End If

        If Options.rbPrintOn.IsChecked Then
            MyRep.PrintOptions.PrinterName = Options.cbPrinterList.SelectedItem
            Dim pfrom As Integer = 1
            ' Unless a page range is selected, pages 1 to 10000 are requested, which covers the
            ' whole report up to that page count.
            Dim pto As Integer = 10000
            If Options.rbPageSelected.IsChecked Then
                pfrom = Convert.ToInt32(Options.txtPageFrom.Value)
                pto = Convert.ToInt32(Options.txtPageTo.Value)
            End If
            Try
                ' SetPrintStatus runs only when PrintToPrinter returns without throwing, so a
                ' failed print marks nothing. Only the truck reports (the truck list and the lading
                ' cards) mark their rows; the other reports have no truck rows.
                MyRep.PrintToPrinter(1, False, pfrom, pto)
                If RepType = AccTypes.SellFactorReportType.Trucks OrElse RepType = AccTypes.SellFactorReportType.LadingCard Then SetPrintStatus()
            Catch ex As Exception
                FenletorLib.azExceptionShow.Show(ex, "توجه", "با توجه به خطای پیش آمده، این چاپ منظور نشد")
            End Try
            ' The report is closed and disposed here because in the direct-print path the form is
            ' never shown, and TheFormClosed will not run for it.
            MyRep.Close()
            MyRep.Dispose()
        Else
            CrystalReportViewer2.ReportSource = MyRep
            ' The filter is copied to the viewer so that the preview shows the same rows that a
            ' direct print would.
            CrystalReportViewer2.ViewTimeSelectionFormula = MyRep.RecordSelectionFormula
            Me.MdiParent = MdiParent
            Show()
        End If
    End Sub

    Private Sub TheFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' ReportSource is only set in the preview path, and the form is only shown in that path,
        ' so this disposes the report that ShowReport created for the preview.
        Me.CrystalReportViewer2.ReportSource.Close()
        Me.CrystalReportViewer2.ReportSource.Dispose()
    End Sub

    Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Points help at the print preview page and applies the shared viewer defaults before the
        ' report is attached.
        SharedData.SetHelpFile("Report\PrintPreview.htm")

        'load default setting
        CrystalReport.SetReport(Me.CrystalReportViewer2, "")
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub CrystalReportViewer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer2.Click
        CrystalReport.SetToolbar(CrystalReportViewer2)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint2.Click, btnPrint.Click
        ' Only the Trucks type uses the dialog and marks rows. Every other type, lading cards
        ' included, prints through the viewer's own print and marks nothing.
        If TrucksReportType <> AccTypes.SellFactorReportType.Trucks Then
            Me.CrystalReportViewer2.PrintReport()
        Else
            Dim MyRep As ReportClass = CType(CrystalReportViewer2.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportClass)
            PrintDialog1.AllowCurrentPage = False
            PrintDialog1.AllowPrintToFile = False
            PrintDialog1.AllowSelection = False
            PrintDialog1.AllowSomePages = True
            PrintDialog1.UseEXDialog = True
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim ps As PrinterSettings = PrintDialog1.PrinterSettings

                MyRep.PrintOptions.PrinterName = ps.PrinterName

                Dim prfrom As Integer = ps.FromPage
                Dim prto As Integer = ps.ToPage

                Select Case ps.PrintRange
                    Case PrintRange.AllPages
                        ' A range of 0 to 0 asks PrintToPrinter for every page. For SomePages, the
                        ' dialog's FromPage and ToPage are used as they stand.
                        prfrom = 0
                        prto = 0
                    Case PrintRange.Selection
                        'selected text or image. Not supported by this dialog
                    Case PrintRange.SomePages
                End Select

                Try
                    MyRep.PrintToPrinter(ps.Copies, ps.Collate, prfrom, prto)
                    ' Runs only if PrintToPrinter did not throw, so rows are marked only after the
                    ' print was sent.
                    SetPrintStatus()
                Catch ex As Exception
                    FenletorLib.azExceptionShow.Show(ex, "توجه", "با توجه به خطای پیش آمده، این چاپ منظور نشد")
                End Try
            End If
        End If

    End Sub

    Dim _Options As PrinterOptions

    ''' <summary>
    ''' Returns False only when an exception escapes. A failed SetPrintFlag for one truck shows a
    ''' message and the loop goes on, and the success message is still shown afterwards.
    ''' </summary>
    Private Function SetPrintStatus() As Boolean
        Try
            Using F As New SellFactor
                ' The rows are cast to ViwSellFactorDetailRow, so _DT must be that typed table.
                For Each dv As DataRowView In _DT.DefaultView
                    Dim r As AccWinData.dsReports2.ViwSellFactorDetailRow = dv.Row
                    ' These skips mirror the record selection formula, so only rows that were
                    ' actually printed get marked.
                    If _Options.rbPrintSelected.IsChecked AndAlso Not r.Selected Then Continue For
                    If _Options.rbPrintUnselected.IsChecked AndAlso r.Selected Then Continue For
                    If r.IsFlagsNull Then r.Flags = 0
                    ' Bit 1 of Flags marks a row as printed. ReportDate is stamped only the first
                    ' time, so reprinting keeps the original date; a null Flags is treated as 0
                    ' first.
                    If (r.Flags And 1) = 0 Then
                        r.ReportDate = Now.ToString("yyyy/MM/dd")
                        r.Flags = r.Flags Or 1
                    End If
                    ' The flag is stored per TrucksID through SellFactor. A False result means
                    ' another user is editing the order that holds this truck.
                    If Not F.SetPrintFlag(r.TrucksID) Then
                        AzMsgBox.Show("وضعیت چاپ خودرو شماره " & r.TruckNo & " اصلاح نشد." & vbNewLine & vbNewLine & "سفارش حاوی این خودرو در حال اصلاح توسط كاربر دیگری است.", "دقت نمایید")
                    End If
                Next
            End Using
            AzMsgBox.Show("چاپ با موفقیت انجام گرفت." & vbNewLine & "وضعیت چاپ كلیه خودروهای این گزارش مقداردهی گردید.", "توجه")
            Return True
        Catch ex As Exception
            FenletorLib.azExceptionShow.Show(ex, "توجه", "با توجه به خطای پیش آمده، این چاپ منظور نشد")
            Return False
        End Try
    End Function
End Class
