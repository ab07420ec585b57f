' Shows or prints a Crystal report built from a cheque weighted-mean data table. ShowReport is the
' entry point. It binds the table, copies the table view's sort into report sort fields, and sets
' the record filter and parameters from a printer-options object. It then either prints straight
' to a printer and disposes the report, or puts the report in this form's viewer and shows the
' form as an MDI child. Once shown, the form can reprint through a print dialog, and closing the
' form disposes the report.
Imports AccWin.AccTools
Imports AccWinData.dsReports
Imports AccWin.AccTools.ReportTools
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class ChequeWeightedMeanPrint
	''' <summary>
	''' Copies of the ShowReport arguments; only ShowReport reads them.
	''' </summary>
	Private _DT As AccChequeWeightedMeanDataTable
	Private _Buyer As String
	Private _EffectiveDate As String
	Private _Options As PrinterOptions

	Public Sub ShowReport(ByVal AccDt As AccChequeWeightedMeanDataTable, ByVal Buyer As String, ByVal EffectuveDate As String, ByRef Options As PrinterOptions, ByVal MdiParent As Form)
		_DT = AccDt
		_Buyer = Buyer
		_EffectiveDate = EffectuveDate
		_Options = Options
		Dim rptDoc As New rptChequeWeightedMean
		rptDoc.SetDataSource(_DT)
		Dim I As Integer
		Dim Applied As Boolean = False

		'
		'Sort Table
		'
		I = 0
		' The sort is split on spaces and each token is stripped of brackets and commas. For
		' example, "[DocDatePer] DESC, Amount" gives DOCDATEPER, DESC and AMOUNT. DOCDATEPER maps
		' to DocDate and fills sort field 0, DESC makes field 0 descending, and AMOUNT fills field
		' 1.
		If _DT.DefaultView.Sort.Trim <> String.Empty Then
			For Each S As String In _DT.DefaultView.Sort.ToUpper.Split(" "c)
				If S.StartsWith(",") Then
					S = S.Substring(1)
				End If
				If S.StartsWith("[") Then
					S = S.Substring(1)
				End If
				If S.EndsWith(",") Then
					S = S.Substring(0, S.Length - 1)
				End If
				If S.EndsWith("]") Then
					S = S.Substring(0, S.Length - 1)
				End If
				' The period column sorts on the report's DocDate field.
				If S.ToUpper = "DOCDATEPER" Then
					S = "DocDate"
				End If
				If S = "DESC" Then
					If Applied Then rptDoc.DataDefinition.SortFields(I - 1).SortDirection = SortDirection.DescendingOrder
				Else
					Dim F As FieldDefinition
					F = rptDoc.Database.Tables(0).Fields(S)
					' Applied holds whether the latest column matched a report field, so a DESC
					' after an unknown column changes nothing.
					Applied = F IsNot Nothing
					If F IsNot Nothing Then
						rptDoc.DataDefinition.SortFields(I).Field = F
						I += 1
					End If
				End If
			Next
		End If

		'
		'Set Selected Option
		'
		If _Options.rbPrintAll.IsChecked Then
			' An empty formula means no filter; the other two options filter on the Selected flag.
			' If no option is checked, the report's own formula stays.
			rptDoc.RecordSelectionFormula = ""
		ElseIf _Options.rbPrintSelected.IsChecked Then
			rptDoc.RecordSelectionFormula = "{AccBalanceReport.Selected}"
		ElseIf _Options.rbPrintUnselected.IsChecked Then
			rptDoc.RecordSelectionFormula = "not {AccBalanceReport.Selected}"
		End If

		'
		'Set Print Time
		'
		If Options.cbPrintDate.Checked Then
			Dim P As New FenletorLib.PersianDate
			rptDoc.SetParameterValue("PrintDate", "زمان چاپ: " & P.GetLongDateTime(3, Not SharedData.AppConfig.Company.TarikhBaGharn, True, SharedData.AppConfig.Company.TarikhShamsi))
		Else
			rptDoc.SetParameterValue("PrintDate", "")
		End If

		'
		'Set Other Parameters
		'
		rptDoc.SetParameterValue("CoName", SharedData.AppConfig.Company.Title)
		rptDoc.SetParameterValue("Buyer", _Buyer)
		rptDoc.SetParameterValue("EffectiveDate", _EffectiveDate)

		rptDoc.SetParameterValue("UseGray", True)
		rptDoc.SetParameterValue("UseAlternate", Not _Options.cbUseAlternate.Checked)

		rptDoc.SetParameterValue("MultiLine", _Options.cbMultiLine.Checked)

		rptDoc.SetParameterValue("Banner", "سیستم مكانیزه مالی Tel:(0000)0000000 www.vendor.example")
		rptDoc.SetParameterValue("IsShamsi", SharedData.AppConfig.Company.TarikhShamsi)
		' Zero decimals when the company shows no rial decimals, otherwise two.
		rptDoc.SetParameterValue("RialDecimal", IIf(SharedData.AppConfig.Company.RialDecimal = AccConfigurationValues.CompanyInfo.DecimalShowType.NoDecimal, 0, 2))

		If Options.cbUseAlternate.Checked = False Then
			Try
				' If any named object is missing, the exception skips the remaining changes and is
				' ignored.
				rptDoc.ReportDefinition.ReportObjects.Item("BoxTitle").ObjectFormat.EnableSuppress = True
				rptDoc.ReportDefinition.ReportObjects.Item("BoxPrevSum").ObjectFormat.EnableSuppress = True
				CType(rptDoc.ReportDefinition.ReportObjects.Item("BoxSumPage"), BoxObject).FillColor = Color.White
				CType(rptDoc.ReportDefinition.ReportObjects.Item("BoxSumEnd"), BoxObject).FillColor = Color.White
			Catch ex As Exception
			End Try
		End If

		If SharedData.AppConfig.Global.LeftMargin Then
			Dim t2, t As PageMargins
			t = rptDoc.PrintOptions.PageMargins
			' PageMargins takes left, top, right, bottom, so passing the right margin first swaps
			' left and right.
			t2 = New PageMargins(t.rightMargin, t.topMargin, t.leftMargin, t.bottomMargin)
			rptDoc.PrintOptions.ApplyPageMargins(t2)
		End If

		If _Options.rbPrintOn.IsChecked Then
			rptDoc.PrintOptions.PrinterName = _Options.cbPrinterList.SelectedItem
			' Pages 1 to 10000 stand for the whole report unless a page range is chosen.
			Dim F As Integer = 1, L As Integer = 10000
			If _Options.rbPageSelected.IsChecked Then
				F = _Options.txtPageFrom.Value
				L = _Options.txtPageTo.Value
			End If
			' One uncollated copy. The form is never shown on this path, so the report is closed
			' and disposed here rather than in TheFormClosed.
			rptDoc.PrintToPrinter(1, False, F, L)
			rptDoc.Close()
			rptDoc.Dispose()
			Exit Sub
		Else
			CrystalReportViewer.ReportSource = rptDoc
			' The viewer applies the same record filter as the report.
			CrystalReportViewer.ViewTimeSelectionFormula = rptDoc.RecordSelectionFormula
			Me.MdiParent = MdiParent
			Me.Show()
		End If
	End Sub

	Private Sub TheFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Releases the report attached by the viewer branch of ShowReport.
		CrystalReportViewer.ReportSource.Close()
		CrystalReportViewer.ReportSource.Dispose()
	End Sub

	Private Sub rptCrysAccList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call SharedData.SetHelpFile("Report\PrintPreview.htm")
		CrystalReport.SetReport(CrystalReportViewer, "راس گیری")
		Me.WindowState = FormWindowState.Maximized
	End Sub
	Private Sub CrystalReportViewer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer.Click
		Call CrystalReport.SetToolbar(CrystalReportViewer)
	End Sub


	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Kept as a field, so the dialog's choices carry over between clicks.
	''' </summary>
	Dim PrintDialog1 As New PrintDialog
	Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
		' Reprints the viewer's report on the dialog's printer, with its copy count and collation.
		Dim cro As ReportClass = CrystalReportViewer.ReportSource
		PrintDialog1.AllowCurrentPage = False
		PrintDialog1.AllowPrintToFile = False
		PrintDialog1.AllowSelection = False
		PrintDialog1.AllowSomePages = True
		PrintDialog1.UseEXDialog = True
		If PrintDialog1.ShowDialog = DialogResult.OK Then
			With PrintDialog1.PrinterSettings
				cro.PrintOptions.PrinterName = .PrinterName
				Dim firstPage As Integer = .FromPage
				Dim lastPage As Integer = .ToPage
				Select Case .PrintRange
					Case Printing.PrintRange.AllPages
						' A page range of 0 to 0 makes Crystal print all pages; SomePages keeps
						' the dialog's FromPage and ToPage.
						firstPage = 0
						lastPage = 0
					Case Printing.PrintRange.Selection

					Case Printing.PrintRange.SomePages

				End Select
				Try
					cro.PrintToPrinter(.Copies, .Collate, firstPage, lastPage)
				Catch ex As Exception
					' Print failures are shown to the user instead of being raised.
					FenletorLib.azExceptionShow.Show(ex, "", "")
				End Try
			End With
		End If
	End Sub

	Private Sub This_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		' The viewer is enabled only after the form has appeared.
		Me.CrystalReportViewer.Enabled = True
	End Sub

End Class
