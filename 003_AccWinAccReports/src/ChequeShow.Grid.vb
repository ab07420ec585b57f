' Drives a cheque report window. On load it fills the report table, adds account codes, titles and
' updater details to each row, colours rows by status, totals their values by status and binds the
' sorted default view to the grid. Grid events keep the buttons enabled, show running totals down
' to the current row, and keep selection totals up to date as rows are toggled. Double-click,
' Enter and the menu item all call btnShowDoc_Click, which raises ShowDocument. The search box and
' the show-selected button both write the view's RowFilter, and Load reads the parent panel
' through _ChequeForm, so that field must be set first.
Imports FenletorLib.ToWords
Imports AccWin.AccTools
Imports System.Math
Imports AccWin.AccTools.azDataGridViw
Imports AccWin.AccTools.Common
Imports AccWinData
Imports FenletorLib
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Telerik.WinControls
Imports Telerik.WinControls.ThemesRegistration
Imports Telerik.WinControls.UI

Partial Public Class ChequeShow : Inherits BaseFormKryp

	''' <summary>
	''' Paint serves as a frequent hook to keep the three buttons in step with the view: they are
	''' disabled when the view is empty or there is no current row.
	''' </summary>
	Private Sub grdMain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
		If DesignMode Then Exit Sub
		If dsMain.AccChequeReport.DefaultView.Count = 0 OrElse grdMain.CurrentRowIndex < 0 Then
			btnPrint.Enabled = False
			btnSelect.Enabled = False
			btnShowDoc.Enabled = False
			Exit Sub
		Else
			' When a filter shrinks the view below the current index (for example from 10 rows to
			' 4 while the index is 7), the current cell moves to the last row, index 3.
			If grdMain.CurrentRowIndex >= dsMain.AccChequeReport.DefaultView.Count Then grdMain.CurrentCell = grdMain.Rows(dsMain.AccChequeReport.DefaultView.Count - 1).Cells(grdMain.FirstColumn)
			btnPrint.Enabled = True
			btnSelect.Enabled = True
			btnShowDoc.Enabled = True
		End If
    End Sub

	''' <summary>
	''' A letter or digit typed in the grid starts a search: focus moves to the search box, its text
	''' becomes that character and the caret goes to the end so later keys append. Backspace clears
	''' the box, which removes the filter through txtSearch_TextChanged.
	''' </summary>
	Private Sub grdMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdMain.KeyPress
		If Char.IsLetterOrDigit(e.KeyChar) Then
			txtSearch.Focus()
			txtSearch.Text = e.KeyChar
			txtSearch.SelectionStart = txtSearch.Text.Length
		ElseIf e.KeyChar = ChrW(Keys.Back) Then
			txtSearch.Focus()
			txtSearch.Text = ""
		End If
	End Sub

	''' <summary>
	''' Shows running totals from the top of the view down to and including the current row, so they
	''' follow the visible sort order. Example: A (Cashed, 100), B (UnCashed, 50), C (Cashed, 30)
	''' with B current gives cashed count 1, uncashed count 1, items 2, total 150.
	''' </summary>
	Private Sub grdMain_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
		If DesignMode OrElse Not grdMain.CanFocus OrElse dsMain.AccChequeReport.DefaultView.Count = 0 OrElse grdMain.CurrentRowIndex < 0 Then Exit Sub

		grdMain.SuspendLayout()

		Dim ChequeTrans As dsReports.AccChequeReportRow
		Dim ChequeTransCurrent As dsReports.AccChequeReportRow
		' The current row object is kept for the identity test that ends the loop.
		ChequeTransCurrent = dsMain.AccChequeReport.DefaultView(grdMain.CurrentRowIndex).Row
		Dim SumCashed As Int64
		Dim SumNoCashed As Int64
		Dim SumReturnedFromBank As Int64
		Dim SumReturnedFromCustomer As Int64
		Dim SumMigrated As Int64

		lblCashed.Value = 0
		lblNoCashed.Value = 0
		lblTotalItem.Value = 0

		For Each lItem As DataRowView In dsMain.AccChequeReport.DefaultView
			ChequeTrans = lItem.Row

			Select Case ChequeTrans.Status
				Case AccTypes.ChequeStatus.Cashed ' cashed
					SumCashed += ChequeTrans.ChequeValue
					lblCashed.Value += 1

				Case AccTypes.ChequeStatus.UnCashed ' no cashed
					SumNoCashed += ChequeTrans.ChequeValue
					lblNoCashed.Value += 1

				' Fraudulent cheques go into the uncashed count and sum.
				Case AccTypes.ChequeStatus.Fraudulent
					SumNoCashed += ChequeTrans.ChequeValue
					lblNoCashed.Value += 1

				' Returned, Refunded and every other status add only to their own sums and to the
				' item count, not to the cashed or uncashed labels.
				Case AccTypes.ChequeStatus.Returned ' Returned from bank 
					SumReturnedFromBank += ChequeTrans.ChequeValue

				Case AccTypes.ChequeStatus.Refunded ' Returned from customer 
					SumReturnedFromCustomer += ChequeTrans.ChequeValue

				Case Else
					SumMigrated += ChequeTrans.ChequeValue
			End Select
			lblTotalItem.Value += 1
			' Stopping on the current row assumes the grid's row index matches the position in
			' DefaultView.
			If ChequeTrans Is ChequeTransCurrent Then Exit For
		Next

		lblValueSumCashed.Value = SumCashed
		lblValueSumUnCashed.Value = SumNoCashed
		' The grand total covers all five buckets, while the two value labels show only cashed and
		' uncashed.
		lblValueSum.Value = SumCashed + SumNoCashed + SumReturnedFromBank + SumReturnedFromCustomer + SumMigrated

		grdMain.ResumeLayout()
	End Sub

	Private Sub grdMain_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles grdMain.Sorted
	End Sub

    ''' <summary>
    ''' Keeps the selection totals. A Nothing argument recounts every table row whose boolean
    ''' Selected column is true. Otherwise one row is adjusted: Action True removes its value and
    ''' count, False adds them. The single-row path relies on the totals already being consistent.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As AccGridRowSelectedEvent) Handles grdMain.RowSelected
        Dim Rows As DataRow()
        Dim row As dsReports.AccChequeReportRow
        If e Is Nothing Then
            lblSelValueSum.Value = 0
            lblSelValueSumCashed.Value = 0
            lblSelValueSumUnCashed.Value = 0
            lblSelCount.Value = 0
            lblSelCountCashed.Value = 0
            lblSelCountUnCashed.Value = 0
            Rows = dsMain.AccChequeReport.Select("Selected")
            For Each row In Rows
                lblSelValueSum.Value += row.ChequeValue
                lblSelCount.Value += 1

                ' In the full recount, every status other than UnCashed goes into the cashed
                ' bucket.
                If row.Status <> AccTypes.ChequeStatus.UnCashed Then
                    lblSelValueSumCashed.Value += row.ChequeValue
                    lblSelCountCashed.Value += 1
                Else
                    lblSelValueSumUnCashed.Value += row.ChequeValue
                    lblSelCountUnCashed.Value += 1
                End If
            Next

        Else
            row = e.Row
            If e.Action Then
                lblSelValueSum.Value -= row.ChequeValue
                lblSelCount.Value -= 1

                If row.Status = AccTypes.ChequeStatus.UnCashed Then
                    lblSelValueSumUnCashed.Value -= row.ChequeValue
                    lblSelCountUnCashed.Value -= 1
                Else
                    lblSelValueSumCashed.Value -= row.ChequeValue
                    lblSelCountCashed.Value -= 1
                End If
            Else
                lblSelValueSum.Value += row.ChequeValue
                lblSelCount.Value += 1

                If row.Status = AccTypes.ChequeStatus.UnCashed Then
                    lblSelValueSumUnCashed.Value += row.ChequeValue
                    lblSelCountUnCashed.Value += 1
                Else
                    lblSelValueSumCashed.Value += row.ChequeValue
                    lblSelCountCashed.Value += 1
                End If
            End If
        End If
        ' The panel shows only while the selected value sum is nonzero, so selecting only
        ' zero-value cheques leaves it hidden. btnPrint_Click passes this visibility on to
        ' printing.
        pnlSelectionSum.Visible = lblSelValueSum.Value <> 0
    End Sub

	''' <summary>
	''' Opens the document unless the click is outside a cell or on the Selected column, so ticking
	''' the selection box does not open anything. The hit test uses the current mouse position
	''' converted to grid coordinates, and it applies only when the grid itself raised the event.
	''' </summary>
	Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
		If sender Is grdMain Then
			Dim hitTestInfo As DataGridView.HitTestInfo = grdMain.HitTest(grdMain.PointToClient(Control.MousePosition).X, grdMain.PointToClient(Control.MousePosition).Y)
			If hitTestInfo.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(hitTestInfo.ColumnIndex).DataPropertyName.ToLower() = "selected" Then Exit Sub
		End If
        btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Both overloads store the parent panel before showing the form, because Cheque_Load reads
    ''' filter controls and captions through _ChequeForm.
    ''' </summary>
    Public Overloads Sub Show(ByVal ParentForm As ChequePanel)
        _ChequeForm = ParentForm
        MyBase.Show()
    End Sub

    Public Overloads Function ShowDialog(ByVal ParentForm As ChequePanel) As DialogResult
        _ChequeForm = ParentForm
        Return MyBase.ShowDialog()
    End Function

    Private Sub ChequeShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Refresh()
        grdMain.Focus()
    End Sub

	''' <summary>
	''' Order matters: column settings, then FillData, then row enrichment, header labels and
	''' totals, and only then binding and sorting.
	''' </summary>
	Private Sub Cheque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		If DesignMode Then Exit Sub
		Me.Cursor = Cursors.WaitCursor
		dgcValue.DefaultCellStyle.Format = Common.NumberFormat
        dgcValue.Width = My.Settings.NumberColumnWidth
		dgcChequeDate.Visible = Not SharedData.AppConfig.Company.TarikhShamsi
		dgcDate.Visible = SharedData.AppConfig.Company.TarikhShamsi
		dgcDescription.DefaultCellStyle.WrapMode = CType(IIf(SharedData.AppConfig.Global.UseMultilineDescription, DataGridViewTriState.True, DataGridViewTriState.False), DataGridViewTriState)
        ' This overrides the date-column visibility set just above: when the setting is off,
        ' dgcDate is made visible whatever TarikhShamsi is, so both date columns can show.
        If SharedData.AppConfig.Global.HideDateInChequeList Then
            dgcDate.Width = 0
            dgcDate.Visible = False
        Else
            dgcDate.Visible = True
        End If

        If SharedData.AppConfig.Global.HideNumberInChequeList Then
            dgcNumber.Width = 0
            dgcNumber.Visible = False
        Else
            dgcNumber.Visible = True
        End If

        ' The grid is unbound while the table is filled and its rows are edited below.
        grdMain.DataSource = Nothing

        ChequeReport.FillData(dsMain, _ChequeForm)

		Dim accTotalRow As dsAccounts.AccTotalRow
		Dim accControlRow As dsAccounts.AccControlRow
		Dim accDetailRow As dsAccounts.AccDetailRow
		Dim pDate As New PersianDate()
		' IDs greater than zero are looked up in the shared account tables. An ID with no match
		' leaves the code and title fields as they are, and IDs of zero or less are skipped.
		For Each ChequeDoc As dsReports.AccChequeReportRow In dsMain.AccChequeReport
			If ChequeDoc.PersonTotalID > 0 Then
				accTotalRow = SharedData.dsoAccounts.AccTotal.FindByID(ChequeDoc.PersonTotalID)
				If Not accTotalRow Is Nothing Then
					ChequeDoc.TotalCode = accTotalRow.Code
					ChequeDoc.TotalTitle = accTotalRow.Title
				End If
			End If
			If ChequeDoc.PersonControlID > 0 Then
				accControlRow = SharedData.dsoAccounts.AccControl.FindByID(ChequeDoc.PersonControlID)
				If Not accControlRow Is Nothing Then
					ChequeDoc.ControlCode = accControlRow.Code
					ChequeDoc.ControlTitle = accControlRow.Title
				End If
			End If

			If ChequeDoc.PersonDetailID1 > 0 Then
				accDetailRow = SharedData.dsoAccounts.AccDetail.FindByID(ChequeDoc.PersonDetailID1)
				If Not accDetailRow Is Nothing Then
					ChequeDoc.Detail1Code = accDetailRow.Code
					ChequeDoc.Detail1Title = accDetailRow.Title
				End If
			End If
			If ChequeDoc.PersonDetailID2 > 0 Then
				accDetailRow = SharedData.dsoAccounts.AccDetail.FindByID(ChequeDoc.PersonDetailID2)
				If Not accDetailRow Is Nothing Then
					ChequeDoc.Detail2Code = accDetailRow.Code
					ChequeDoc.Detail2Title = accDetailRow.Title
				End If
			End If
			' One PersianDate instance is reused for every row. The text form depends on the
			' inverse of TarikhBaGharn.
			pDate.GeorgianValue = ChequeDoc.UpdateDate
			ChequeDoc.UpdateDatePer = pDate.GetDateTime(Not SharedData.AppConfig.Company.TarikhBaGharn, True)
			ChequeDoc.UpdaterName = AccTools.Security.GetUserName(ChequeDoc.Updater)
		Next
        With _ChequeForm
            If .acAccount.SelectedRow IsNot Nothing Then
                lblAccount.Text = .acAccount.SelectedRow("Title")
                lblCode.Text = .acAccount.SelectedRow("Code")
            Else
                lblAccount.Text = "همه حساب‌ها"
                lblCode.Text = "همه حساب‌ها"
            End If

            ' The title is the panel's caption with a fixed phrase removed. A status suffix then
            ' follows either of two fixed words, chosen by whichever of the Cashed, UnCashed or
            ' Returned radio buttons is checked; with none checked the title is unchanged.
            lblTitle.Text = _ChequeForm.Text.Replace("تهیه گزارش", "")
            If _ChequeForm.rbShowCashed.IsChecked Then
                lblTitle.Text = lblTitle.Text.Replace("دریافتنی", "دریافتنی(وصول شده)")
                lblTitle.Text = lblTitle.Text.Replace("پرداختنی", "پرداختنی(وصول شده)")
            ElseIf _ChequeForm.rbShowUnCashed.IsChecked Then
                lblTitle.Text = lblTitle.Text.Replace("دریافتنی", "دریافتنی(وصول نـشده)")
                lblTitle.Text = lblTitle.Text.Replace("پرداختنی", "پرداختنی(وصول نـشده)")
            ElseIf _ChequeForm.rbShowReturned.IsChecked Then
                lblTitle.Text = lblTitle.Text.Replace("دریافتنی", "دریافتنی(برگشتی/عودتی)")
                lblTitle.Text = lblTitle.Text.Replace("پرداختنی", "پرداختنی(برگشتی/عودتی)")
            End If
            ' With a receiver chosen, one of three phrases is appended: outgoing flags only,
            ' incoming flags only, or mixed or neither. The receiver's title follows.
            If _ChequeForm.acReciver.SelectedRow IsNot Nothing Then
                If (_ChequeForm.ChequeOut OrElse _ChequeForm.CashOut) AndAlso Not _ChequeForm.ChequeIn AndAlso Not _ChequeForm.CashIn Then
                    lblTitle.Text &= " دریافت کننده "
                ElseIf (_ChequeForm.ChequeIn OrElse _ChequeForm.CashIn) AndAlso Not _ChequeForm.ChequeOut AndAlso Not _ChequeForm.CashOut Then
                    lblTitle.Text &= " پرداخت کننده "
                Else
                    lblTitle.Text &= " دریافت/پرداخت کننده "
                End If
                lblTitle.Text &= _ChequeForm.acReciver.SelectedRow("Title")
            End If

            ' Both date bounds use TarikhShamsi, the inverse of TarikhBaGharn and "/" as
            ' separator.
            lblFromValue.Text = .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            lblToValue.Text = .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
        End With

		' Load totals the whole table, not the filtered view. The next CurrentCellChanged replaces
		' these labels with running totals.
		lblTotalItem.Value = dsMain.AccChequeReport.Count

		Dim SumCashed As Decimal = 0
		Dim SumNoCashed As Decimal = 0
		Dim SumReturnedFromBank As Decimal = 0
		Dim SumReturnedFromCustomer As Decimal = 0
		Dim SumMigrated As Decimal = 0

		lblCashed.Value = 0
        lblNoCashed.Value = 0

        ' The row colour is stored as an ARGB integer in the ForeColor column. UnCashed and
        ' Fraudulent rows keep whatever ForeColor the fill left.
        For Each ChequeTrans As dsReports.AccChequeReportRow In dsMain.AccChequeReport
            Select Case ChequeTrans.Status
                Case AccTypes.ChequeStatus.Cashed ' cashed
					ChequeTrans.ForeColor = Color.Green.ToArgb
					SumCashed += ChequeTrans.ChequeValue
                    lblCashed.Value += 1

                Case AccTypes.ChequeStatus.UnCashed ' no cashed
                    SumNoCashed += ChequeTrans.ChequeValue
                    lblNoCashed.Value += 1

                Case AccTypes.ChequeStatus.Fraudulent
                    SumNoCashed += ChequeTrans.ChequeValue
                    lblNoCashed.Value += 1

                Case AccTypes.ChequeStatus.Returned ' Returned from bank 
					ChequeTrans.ForeColor = Color.Red.ToArgb
					SumReturnedFromBank += ChequeTrans.ChequeValue

				Case AccTypes.ChequeStatus.Refunded ' Returned from customer 
					ChequeTrans.ForeColor = Color.YellowGreen.ToArgb
					SumReturnedFromCustomer += ChequeTrans.ChequeValue

				Case Else
					ChequeTrans.ForeColor = Color.DarkGray.ToArgb
					SumMigrated += ChequeTrans.ChequeValue
			End Select
        Next

		lblValueSumCashed.Value = SumCashed
		lblValueSumUnCashed.Value = SumNoCashed
		lblValueSum.Value = SumCashed + SumNoCashed + SumReturnedFromBank + SumReturnedFromCustomer + SumMigrated

		' Binding happens before sorting, and the order is by ChequeDate, then ChequeNo.
		grdMain.DataSource = dsMain.AccChequeReport.DefaultView
		dsMain.AccChequeReport.DefaultView.Sort = "ChequeDate, ChequeNo"
        If AccToolsSettings.AutoResizeLists Then
		End If
		txtSearch.Tag = grdMain
		Me.Cursor = Cursors.Default
		WindowState = FormWindowState.Maximized
	End Sub

	''' <summary>
	''' Saves the value column's width, which Cheque_Load reads back from My.Settings.
	''' </summary>
	Private Sub ChequeShow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		My.Settings.NumberColumnWidth = dgcValue.Width
        My.Settings.Save()
	End Sub

	''' <summary>
	''' Pairs with the KeyDown handler: after a handled KeyDown, the next KeyPress is marked handled
	''' once and the flag is cleared.
	''' </summary>
	Private Sub DocChequeInCash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		If BypassKey Then
			e.Handled = True
			BypassKey = False
		End If
	End Sub

    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub

	Private Sub DocChequeInCash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		If e.Handled Then
			Exit Sub
		End If
		' The grid gets the key first, and only keys it leaves unhandled reach the Left, Right and
		' Escape cases.
		grdMain.azDataGridViw_KeyDown(sender, e)
		If e.Handled Then
			Exit Sub
		End If
		Select Case e.KeyCode
			' Left and Right both open the item popup for the current row.
			Case Keys.Left
				ShowItem()
			Case Keys.Right
				ShowItem()
			Case Keys.Escape
				Close()
                e.Handled = True
            Case Else
        End Select
        ' The flag is set only when this handler or the grid handled the key, for example Escape.
        BypassKey = e.Handled
    End Sub


#Region " Item "

    ''' <summary>
    ''' A cheque with a cash document or return number asks which document to open: OK opens the
    ''' return document, No the cash document, Yes the cheque document, and any other result opens
    ''' nothing. Other cheques open the cheque document directly.
    ''' </summary>
    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If dsMain.AccChequeReport.DefaultView.Count <= 0 OrElse grdMain.CurrentRow Is Nothing OrElse grdMain.CurrentRowIndex < 0 Then Exit Sub
        Dim dr As dsReports.AccChequeReportRow

        dr = dsMain.AccChequeReport.DefaultView.Item(grdMain.CurrentRowIndex).Row
        If dr.CashDocNumber > 0 OrElse dr.ReturnNumber > 0 Then
            Select Case frmChequeSelectDoc.ShowDialog(dr.DocNumber, dr.CashDocNumber, dr.ReturnNumber)
                Case Windows.Forms.DialogResult.OK 'Return
                    RaiseEvent ShowDocument(Me, New ShowDocEvent(dr.ReturnDocHeaderID, dr.ReturnDocItemID))
                Case Windows.Forms.DialogResult.No 'Cash
                    RaiseEvent ShowDocument(Me, New ShowDocEvent(dr.CashDocHeaderID, dr.CashDocItemID))
                Case Windows.Forms.DialogResult.Yes ' Cheque
                    RaiseEvent ShowDocument(Me, New ShowDocEvent(dr.DocHeaderID, dr.DocItemID))
            End Select
		Else
			RaiseEvent ShowDocument(Me, New ShowDocEvent(dr.DocHeaderID, dr.DocItemID))
		End If
		Me.Refresh()
	End Sub
#End Region
#Region " Selection "
    ''' <summary>
    ''' Selecting from the button goes through the grid's own Insert-key handling, so it behaves
    ''' like pressing Insert in the grid.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub
#End Region

    ''' <summary>
    ''' Places a fixed 110-pixel-high popup as wide as the form. Its top is the screen Y of the
    ''' current row's displayed rectangle plus 80, and it opens modally with the row's DocItemID.
    ''' </summary>
    Private Sub ShowItem()
        If dsMain.AccChequeReport.DefaultView.Count <= 0 OrElse grdMain.CurrentRowIndex < 0 Then Exit Sub
        Dim dr As dsReports.AccChequeReportRow
        dr = dsMain.AccChequeReport.DefaultView.Item(grdMain.CurrentRowIndex).Row

		Dim SI As New ShowDocItem
		SI.Left = Me.Left + Me.DesktopLocation.X + 6
		SI.Width = Me.Width
		SI.Height = 110
		SI.Top = Me.PointToScreen(New Point(1, grdMain.GetCellDisplayRectangle(0, grdMain.CurrentRowIndex, True).Top)).Y
		With SI
			.Top = .Top + 80
			SI.ShowDialog(dr.DocItemID)
		End With
	End Sub

	Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
		' The selection panel's visibility is passed as a flag, and a fixed phrase in the panel
		' caption is replaced to form the report title.
		ChequeReport.DoPrint(dsMain, pnlSelectionSum.Visible, _ChequeForm, _ChequeForm.Text.Replace("تهیه گزارش", "گزارش"))
	End Sub

	Private Sub miShowDoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miShowDoc.Click
		btnShowDoc_Click(sender, e)
	End Sub

	Private Sub miSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miSelect.Click
		btnSelect_Click(sender, e)
	End Sub

	Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
		Me.Close()
	End Sub

	Private Sub btnWeightedMean_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWeightedMean.Click
		Dim frmChequeWeightedMean As New ChequeWeightedMean()
		frmChequeWeightedMean.MdiParent = Me.MdiParent
        ' The weighted-mean window opens as a sibling MDI child with the whole dataset and a flag
        ' for whether any row is selected.
        frmChequeWeightedMean.Show(dsMain, grdMain.IsAnySelected)
	End Sub

	''' <summary>
	''' The toggle tests for an empty RowFilter. A search also writes RowFilter, so while a search
	''' filter is active the button clears it instead of showing the selected rows.
	''' </summary>
	Private Sub btnShowSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
		If dsMain.AccChequeReport.DefaultView.RowFilter = "" Then
			dsMain.AccChequeReport.DefaultView.RowFilter = "Selected"
			btnShowSelected.Text = "همه"
		Else
			dsMain.AccChequeReport.DefaultView.RowFilter = ""
			btnShowSelected.Text = "انتخاب شده‌ها"
		End If
	End Sub

	''' <summary>
	''' Blank text removes the filter. Otherwise the date text is matched anywhere, in plain form
	''' and in a form produced by StrRevBySeparator with "/". Numeric columns, converted to strings,
	''' are matched by prefix only, so "12" matches ChequeNo 1200 but not 312. The description is
	''' matched anywhere, using both a digit-shape-converted variant and a plain variant.
	''' </summary>
	Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
		If txtSearch.Text.Trim() = "" Then
			dsMain.AccChequeReport.DefaultView.RowFilter = ""
			Exit Sub
		End If
		Dim SearchWords As String = EscapeFilterText(Language.StandardText(txtSearch.Text.Trim(), True, SharedData.AppConfig.Global.ChangeDigitShapes))
		Dim SearchWordsNormal As String = EscapeFilterText(Language.StandardText(txtSearch.Text.Trim(), True, False))

		SearchWords = "ChequeDatePer like '%" & SearchWordsNormal & "%' OR ChequeDatePer like '%" & StrRevBySeparator(SearchWordsNormal, "/") & "%' " & _
		"OR Convert(ChequeNo, 'System.String') like '" & SearchWordsNormal & "%' " & _
		" OR Convert(ChequeValue, 'System.String') like '" & SearchWordsNormal & "%' " & _
		" OR Convert(DocNumber, 'System.String') like '" & SearchWordsNormal & "%' " & _
		" OR Convert(CashDocNumber, 'System.String') like '" & SearchWordsNormal & "%' " & _
		" OR ItemDescription like '%" & SearchWords & "%' " & _
		"OR ItemDescription like '%" & SearchWordsNormal & "%'"
		' An invalid expression is caught and reported, and RowFilter keeps its previous value.
		Try
			dsMain.AccChequeReport.DefaultView.RowFilter = SearchWords
		Catch ex As Exception
			azExceptionShow.Show(ex, "", "متن وارد شده برای جستجو قابل قبول نیست." & vbCrLf & "حتمالاً از حروف خاصی استفاده شده است. لطفاً این مورد را گزارش نمایید.")
			ReportErrors(ex, "", True)
		End Try
    End Sub

	''' <summary>
	''' Escapes text for a DataView filter literal. The characters [, ], * and % are wrapped in
	''' brackets so LIKE reads them literally, and a single quote is doubled so the string literal
	''' stays closed. Examples: "50%" becomes "50[%]" and "a'b" becomes "a''b". Nothing is returned
	''' as Nothing.
	''' </summary>
	Private Shared Function EscapeFilterText(ByVal value As String) As String
		If value Is Nothing Then Return value
		Dim sb As New System.Text.StringBuilder()
		For Each c As Char In value
			Select Case c
				Case "["c, "]"c, "*"c, "%"c
					sb.Append("[").Append(c).Append("]")
				Case "'"c
					sb.Append("''")
				Case Else
					sb.Append(c)
			End Select
		Next
		Return sb.ToString()
	End Function
End Class
