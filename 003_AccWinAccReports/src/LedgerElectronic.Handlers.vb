' Event handlers for a ledger report form whose rows live in dsMain.AccDocumentGoods and are shown
' through that table's DefaultView. The view's RowFilter is shared state: the show-selected
' button, the search box and the selection-sum panel each overwrite it, and _EndDateFilter is the
' value they return to. ShowRem and SumUptoLocation walk the same view in display order, so their
' results follow the current filter and sort. The season and month controls only fill the two date
' boxes, and btnReload_Click then calls LoadReport to rebuild the data. The export buttons write
' the grid to a spreadsheet or CSV file named after the end date.
Imports AccWin.AccTools.Common
Imports AccWin.AccTools.SharedData
Imports AccWinData
Imports AccWinData.dsReportsTableAdapters
Imports FenletorLib
Imports AccWin.AccTools
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Localization
Imports CRMJoin.CrmModels
Imports CRMJoin
Imports AccWin.CRMForms
Imports AccData.DB
Imports AccData
Partial Public Class LedgerElectronic : Inherits BaseFormRad

#If False Then
    <DebuggerStepThrough>
    Public Class ShowDocEvent
        Inherits EventArgs
        Enum FormType
            Documnet
            SellFactor
            Warehouse
        End Enum

        Private _Type As Integer
        Private _HeaderID As Long
        Private _ItemID As Long
        Private _RelationTable As Document.RelatedObjectType
        Private _RelationTableID As Long
        Private _FormType As FormType
        Private _AutoGenDoc As Boolean = False
        Private _Silent As Boolean = False
        ''' <summary>
        ''' Type 0 marks an event built from a header and an item; it defaults the form kind to
        ''' Documnet.
        ''' </summary>
        Public Sub New(HeaderID As Long, ItemID As Long)
            _Type = 0
            _HeaderID = HeaderID
            _ItemID = ItemID
            _FormType = FormType.Documnet
        End Sub
        Public Sub New(HeaderID As Long, ItemID As Long, FormType As FormType)
            _Type = 0
            _HeaderID = HeaderID
            _ItemID = ItemID
            _FormType = FormType
        End Sub
        ''' <summary>
        ''' Type 1 marks an event that locates its target through a related object and its ID, so
        ''' HeaderID stays 0 here.
        ''' </summary>
        Public Sub New(ItemID As Long, RelationTable As Document.RelatedObjectType, RelationTableID As Long, Silent As Boolean, AutoGenDoc As Boolean)
            _Type = 1
            _HeaderID = 0
            _ItemID = ItemID
            _RelationTable = RelationTable
            _RelationTableID = RelationTableID
            _FormType = FormType.Documnet
            _Silent = Silent
            _AutoGenDoc = AutoGenDoc
        End Sub

        Public ReadOnly Property TypeOfForm As FormType
            Get
                Return _FormType
            End Get
        End Property

        Public ReadOnly Property HeaderID As Long
            Get
                Return _HeaderID
            End Get
        End Property

        Public ReadOnly Property ItemID As Long
            Get
                Return _ItemID
            End Get
        End Property

        Public ReadOnly Property Type As Integer
            Get
                Return _Type
            End Get
        End Property

        Public ReadOnly Property RelationTable As Document.RelatedObjectType
            Get
                Return _RelationTable
            End Get
        End Property

        Public ReadOnly Property RelationTableID As Long
            Get
                Return _RelationTableID
            End Get
        End Property

        Public ReadOnly Property AutoGenDoc As Boolean
            Get
                Return _AutoGenDoc
            End Get
        End Property
        Public ReadOnly Property Silent As Boolean
            Get
                Return _Silent
            End Get
        End Property
    End Class
    Public Delegate Sub ShowDocHandler(ByVal sender As Object, ByVal e As ShowDocEvent)
#End If
    ''' <summary>
    ''' Switches between the base date filter and the boolean Selected column. Any other filter,
    ''' such as a search, counts as "not the base filter" and so falls back to it.
    ''' </summary>
    Private Sub btnShowSelected_Click(sender As Object, e As EventArgs) Handles btnShowSelected.Click
        If dsMain.AccDocumentGoods.DefaultView.RowFilter = _EndDateFilter Then
            dsMain.AccDocumentGoods.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "نمای&ش همه"
        Else
            dsMain.AccDocumentGoods.DefaultView.RowFilter = _EndDateFilter
            btnShowSelected.Text = "نمایش انتخاب &شده‌ها"
        End If
    End Sub

    ''' <summary>
    ''' BindingNavigator disables its move buttons from its own binding position. Re-enabling them
    ''' keeps them usable, because these buttons move through the grid's selected rows instead.
    ''' </summary>
    Private Sub BindingNavigator1_RefreshItems(sender As Object, e As EventArgs) Handles BindingNavigator1.RefreshItems
        BindingNavigatorMoveFirstItem.Enabled = True
        BindingNavigatorMovePreviousItem.Enabled = True
        BindingNavigatorMoveNextItem.Enabled = True
        BindingNavigatorMoveLastItem.Enabled = True
        BindingNavigatorCountItem.Enabled = True
    End Sub


    Private Sub BindingNavigatorMoveFirstItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveFirstItem.Click

        grdMainNoAutoSize.MoveFirstSelected()
    End Sub

    Private Sub BindingNavigatorMoveLastItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveLastItem.Click
        grdMainNoAutoSize.MoveLastSelected()

    End Sub

    Private Sub BindingNavigatorMoveNextItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveNextItem.Click
        grdMainNoAutoSize.MoveNextSelected()
    End Sub

    Private Sub BindingNavigatorMovePreviousItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        grdMainNoAutoSize.MovePrevSelected()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole RowFilter on each keystroke and replaces the base date filter rather than
    ''' combining with it. Clearing the box sets an empty filter, not _EndDateFilter.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try

            If txtSearch.Text.Trim <> "" Then
                ' The description is matched in two normalized forms from Language.StandardText,
                ' differing only in the last flag, so the search still hits text typed with other
                ' character variants.
                Dim tStd = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, False))
                Dim tKer = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, True))
                Dim tLike = EscapeLike(txtSearch.Text.Trim)
                ' An equality test takes no LIKE wildcards, so doubling single quotes is the only
                ' escaping needed here.
                Dim tEq = txtSearch.Text.Trim.Replace("'", "''")
                ' The date is also matched with its "/"-separated parts as StrRevBySeparator
                ' returns them, so a date typed in either part order can match DocDatePer.
                Dim tRev = EscapeLike(StrRevBySeparator(txtSearch.Text.Trim, "/"))
                dsMain.AccDocumentGoods.DefaultView.RowFilter = $" (Description like '%{tStd}%' OR Description like '%{tKer}%' OR Convert(Debit, 'System.String') like '{tLike}%' " &
                $" OR Convert(Credit, 'System.String') like '{tLike}%' " &
                 $" OR Convert(Number, 'System.String') = '{tEq}' " &
                 $" OR DocDatePer like '%{tLike}%'" &
                 $" OR DocDatePer like '%{tRev}%')"
            Else
                dsMain.AccDocumentGoods.DefaultView.RowFilter = ""
            End If
        Catch ex As Exception
            ' A malformed filter expression throws here, and the error is shown instead of
            ' escaping the handler.
            azExceptionShow.Show(ex, "", "")
        End Try
    End Sub

    Private Sub btnUnselectAll_Click(sender As Object, e As EventArgs) Handles btnUnselectAll.Click
        grdMainNoAutoSize.UnSelectAll()
    End Sub

    Private Sub miShowDoc_Click(sender As Object, e As EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(sender As Object, e As EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub miExit_Click(sender As Object, e As EventArgs) Handles miExit.Click
        btnEnd_Click(sender, e)
    End Sub

    Private Sub btnSaveList_Click(sender As Object, e As EventArgs) Handles btnSaveList.Click
        ' The file name carries the end date formatted with "-" separators. The message that
        ' follows asks the user to re-save the file as .xlsx before sending it.
        grdMainNoAutoSize.Export("ElectronicBooks " & txtDateTo.DateValue.Value(True, False, False, "-"), True, True)
        AzMsgBox.Show("فایل اکسل تولید شده، با فرمت قدیم هست. لازم هست آنرا با اکسل باز کنید و Save as کنید. با فرمت Excel Workbook(*.xlsx).ذخیره کنید و سپس فایل جدید رو به سامانه ارسال کنید.")
    End Sub

    ''' <summary>
    ''' Recomputes the running balance of every visible row in view order, so it must run again
    ''' after any change to the filter or sort. The start is the previous credit minus the previous
    ''' debit: 100 credit and 40 debit give 60; under ValueNegativeCredit alone, where the rows add
    ''' debit minus credit, it is the previous debit minus the previous credit (-60).
    ''' </summary>
    Private Sub ShowRem()
        ' The computing label keeps its width only when it is already showing and the current row
        ' lies past index 500. Otherwise it is hidden.
        If grdMainNoAutoSize.CurrentRowIndex > 500 AndAlso lblComputing.Width > 1 Then
            lblComputing.Width = 440
        Else
            lblComputing.Width = 0
        End If
        If dsMain.AccDocumentGoods.DefaultView.Count > 0 Then
            Dim Remain As Decimal
            Remain = lblSumCreditPrev.Value - lblSumDebitPrev.Value
            If Not AppConfig.Company.ValueNegativeBoth AndAlso Not AppConfig.Company.ValueNegativeDebit AndAlso AppConfig.Company.ValueNegativeCredit Then Remain = -Remain

            ' Rows tinted MistyRose are skipped entirely. They neither change the balance nor get
            ' a Remain value, and detached rows are ignored too.
            For Each RowView As DataRowView In dsMain.AccDocumentGoods.DefaultView
                Dim Row As dsReports.AccDocumentGoodsRow = RowView.Row
                If Row.RowState <> DataRowState.Detached Then
                    If Not Row.IsBackColorNull Then
                        If Row.BackColor = Color.MistyRose.ToArgb Then
                            Continue For
                        End If
                    End If
                    ' Two modes are possible. With ValueNegativeBoth, or with neither one-sided
                    ' flag set, each row's sign follows the credit type of its TotalID. Otherwise
                    ' a fixed direction applies. Example: a start of 60 and a credit-type row with
                    ' credit 30 and debit 10 gives 80.
                    If AppConfig.Company.ValueNegativeBoth OrElse (Not AppConfig.Company.ValueNegativeDebit AndAlso Not AppConfig.Company.ValueNegativeCredit) Then
                        Dim CrType = Common.GetCreditType(Row.TotalID)
                        If CrType = AccCreditType.Credit Then
                            Remain = Remain + (Row.Credit - Row.Debit)
                        Else
                            Remain = Remain + (Row.Debit - Row.Credit)
                        End If
                    ElseIf AppConfig.Company.ValueNegativeDebit Then
                        Remain = Remain + (Row.Credit - Row.Debit)
                    ElseIf AppConfig.Company.ValueNegativeCredit Then
                        Remain = Remain + (Row.Debit - Row.Credit)
                    End If
                    Row.Remain = Remain
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Totals debit and credit from the top of the view down to the current row, adds the
    ''' previous-period sums and splits the difference into the remainder labels.
    ''' </summary>
    Private Sub SumUptoLocation()
        If grdMainNoAutoSize.CurrentRowIndex > 500 AndAlso lblComputing.Width > 1 Then
            lblComputing.Width = 440
        Else
            lblComputing.Width = 0
        End If
        ' Requires a current row with a valid index, because that index is used to look up the row
        ' in DefaultView.
        If dsMain.AccDocumentGoods.DefaultView.Count > 0 AndAlso grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            Dim Row As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.DefaultView(grdMainNoAutoSize.CurrentRowIndex).Row
            Dim RowCounter = 0


            Dim Credit, Debit As Decimal
            Credit = 0
            Debit = 0
            ' RowCounter also counts skipped MistyRose rows, so the "n of total" text gives the
            ' row's position in the view.
            For Each RowView As DataRowView In dsMain.AccDocumentGoods.DefaultView
                RowCounter += 1
                Dim CRow As dsReports.AccDocumentGoodsRow = RowView.Row
                If CRow.RowState <> DataRowState.Detached Then
                    If Not CRow.IsBackColorNull Then
                        If CRow.BackColor = Color.MistyRose.ToArgb Then
                            ' A MistyRose current row still ends the walk, but its amounts are not
                            ' added.
                            If CRow Is Row Then Exit For
                            Continue For
                        End If
                    End If

                    Debit = Debit + CRow.Debit
                    Credit = Credit + CRow.Credit
                    ' Any row where the running credit equals the running debit is painted red.
                    ' This compares only the in-view totals, before the previous-period sums are
                    ' added.
                    If Credit = Debit Then
                        CRow.ForeColor = Color.Red.ToArgb
                    Else
                        CRow.ForeColor = grdMainNoAutoSize.ForeColor.ToArgb
                    End If


                    If CRow Is Row Then Exit For
                End If

            Next
            ' Both totals must match the labels after the previous-period sums are added. Rounding
            ' to 0 or 2 places follows the company's decimal setting, and other settings leave the
            ' values unrounded.
            Credit = Credit + SumCreditPrev
            Debit = Debit + SumDebitPrev

            If AppConfig.Company.RialDecimal = AccConfigurationValues.CompanyInfo.DecimalShowType.NoDecimal Then
                Debit = Math.Round(Debit, 0)
                Credit = Math.Round(Credit, 0)
            ElseIf AppConfig.Company.RialDecimal = AccConfigurationValues.CompanyInfo.DecimalShowType.TwoDecimal Then
                Debit = Math.Round(Debit, 2)
                Credit = Math.Round(Credit, 2)
            End If
            lblDebitSum.Value = Debit
            lblCreditSum.Value = Credit
            ' Only the larger side shows a remainder. Example: debit 150 and credit 100 give a
            ' debit remainder of 50 and a credit remainder of 0.
            If Debit > Credit Then
                lblDebitRem.Value = Debit - Credit
                lblCreditRem.Value = 0
            Else
                lblDebitRem.Value = 0
                lblCreditRem.Value = Credit - Debit
            End If
            lblComputing.Width = 0

            ' An all-zero total does not count as balanced.
            pnlBalanced.Visible = Credit > 0 AndAlso Credit = Debit
            lblTotalItem.Text = RowCounter & " از " & dsMain.AccDocumentGoods.DefaultView.Count
        End If
    End Sub

    Private Sub LedgerElectronic_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        grdMainNoAutoSize.SetSelectRowsColor()
        ' The row-selection handler is run once with no sender or args so the totals are filled in
        ' before the user selects anything.
        grdMainNoAutoSize_RowSelected(Nothing, Nothing)

    End Sub

    Private Sub LedgerElectronic_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The guard covers a dataset or table that has already been released, so this cleanup does
        ' not throw on a null reference.
        If Not dsMain Is Nothing AndAlso Not dsMain.AccDocumentGoods Is Nothing Then
            dsMain.AccDocumentGoods.Clear()
            dsMain.AccDocumentGoods.Dispose()
            dsMain.Clear()
            dsMain = Nothing
        End If
    End Sub

    Private Sub miShowFull_Click(sender As Object, e As EventArgs) Handles miShowFull.Click
        ' Both panels flip together. The menu text is chosen from pnlUp's new state.
        pnlUp.Visible = Not pnlUp.Visible
        pnlDown.Visible = Not pnlDown.Visible
        miShowFull.Text = IIf(pnlUp.Visible, "نمایش تمام صفحه لیست", "نمایش عادی لیست")
    End Sub

    Private Sub miCreateExcel_Click(sender As Object, e As EventArgs) Handles miCreateExcel.Click
        btnSaveList_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Hiding the selection-sum panel restores the base date filter and the button label, so a
    ''' selected-only or search view does not outlive the panel. The two heights make room for the
    ''' panel when it is shown.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(sender As Object, e As EventArgs) Handles pnlSelectionSum.VisibleChanged
        If Not pnlSelectionSum.Visible Then
            If dsMain.AccDocumentGoods.DefaultView.RowFilter <> _EndDateFilter Then
                dsMain.AccDocumentGoods.DefaultView.RowFilter = _EndDateFilter
            End If
            btnShowSelected.Text = "نمایش انتخاب &شده‌ها"
            pnlDown.Height = 156
        Else
            pnlDown.Height = 185
        End If
    End Sub

    Private Sub btnChangeAccount_Click(sender As Object, e As EventArgs)
        ' Stops for an administrator when the parent has more than two MDI children open, after
        ' telling the user to close the other forms.
        If My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) AndAlso ParentForm IsNot Nothing AndAlso ParentForm.MdiChildren.Length > 2 Then
            FenletorLib.AzMsgBox.Show("برای استفاده از این امکان باید سایر فرم‌ها بسته شده باشند.", "توجه")
            Return
        End If

    End Sub

    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        ' Focus goes back to the grid so keyboard navigation continues after the reload.
        LoadReport()
        grdMainNoAutoSize.Focus()
    End Sub

    Private Sub btnTaxExportExcel_Click(sender As Object, e As EventArgs) Handles btnTaxExportExcel.Click
        ' Puts the nine columns into a fixed display order before the CSV export. The closing
        ' message asks the user to choose a UTF-8 comma-delimited CSV type when sending the file.
        dgcNumber.DisplayIndex = 0
        dgcDate.DisplayIndex = 1
        dgcTotalCode.DisplayIndex = 2
        dgcTotalTitle.DisplayIndex = 3
        dgcControlCode.DisplayIndex = 4
        dgcControlTitle.DisplayIndex = 5
        dgcDescription.DisplayIndex = 6
        dgcDebitMil.DisplayIndex = 7
        dgcCreditMil.DisplayIndex = 8
        grdMainNoAutoSize.ExportCSV("ElectronicBooks " & txtDateTo.DateValue.Value(True, False, False, "-"), True, False)
        AzMsgBox.Show("در ارسال فایل تولید شده، نوع فایل CVS و جداکننده: UTF-8 comma delimitter انتخاب شود.")

    End Sub


    ''' <summary>
    ''' Shared by all six radio buttons. ToggleStateChanged also fires for the button being turned
    ''' off, but every branch reads IsChecked, so the range follows whichever button is checked at
    ''' that moment.
    ''' </summary>
    Private Sub rbBahar_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rbMah.ToggleStateChanged, rbZemestan.ToggleStateChanged, rbPaeez.ToggleStateChanged, rbTabestan.ToggleStateChanged, rbBahar.ToggleStateChanged, rbAll.ToggleStateChanged
        ' Setting the index here raises cbMah_SelectedIndexChanged, which calls SetMahDate. The
        ' branches below then overwrite those dates.
        If cbMah.SelectedIndex < 0 Then cbMah.SelectedIndex = 0
        If rbAll.IsChecked Then
            ' The full range comes from docObj's first and last dates. A year of 0 means no usable
            ' date, and that box falls back to a PersianDate built with no arguments.
            txtDateFrom.DateValue = New FenletorLib.PersianDate(docObj.GetFirstDate)
            If txtDateFrom.DateValue.Year = 0 Then
                txtDateFrom.DateValue = New FenletorLib.PersianDate()
            End If
            txtDateTo.DateValue = New FenletorLib.PersianDate(docObj.GetLastDate)
            If txtDateTo.DateValue.Year = 0 Then
                txtDateTo.DateValue = New FenletorLib.PersianDate()
            End If
        Else
            cbMah.Enabled = False
            ' The year is read from the end date before it is overwritten, so a season stays in
            ' the year currently shown.
            Dim yy As Integer = txtDateTo.DateValue.Year
            If rbBahar.IsChecked Then
                txtDateFrom.DateValue = New FenletorLib.PersianDate(yy, 1, 1)
                txtDateTo.DateValue = New FenletorLib.PersianDate(yy, 3, 31)
                Return
            End If
            If rbTabestan.IsChecked Then
                txtDateFrom.DateValue = New FenletorLib.PersianDate(yy, 4, 1)
                txtDateTo.DateValue = New FenletorLib.PersianDate(yy, 6, 31)
                Return
            End If
            If rbPaeez.IsChecked Then
                txtDateFrom.DateValue = New FenletorLib.PersianDate(yy, 7, 1)
                txtDateTo.DateValue = New FenletorLib.PersianDate(yy, 9, 30)
                Return
            End If
            If rbZemestan.IsChecked Then
                txtDateFrom.DateValue = New FenletorLib.PersianDate(yy, 10, 1)
                ' The last month has 29 days, or 30 in a leap year. AddDay then moves the 29th to
                ' the 30th.
                txtDateTo.DateValue = New FenletorLib.PersianDate(yy, 12, 29)
                If txtDateTo.DateValue.IsLeap Then
                    txtDateTo.AddDay(1)
                End If

                Return
            End If
            If rbMah.IsChecked Then
                cbMah.Enabled = True
                SetMahDate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0–5 maps to months 1–6 with 31 days, and 6–10 to months 7–11 with 30 days. Index 11 is
    ''' month 12 with 29 days, or 30 in a leap year. Example: index 7 gives month 8, running from
    ''' day 1 to day 30.
    ''' </summary>
    Private Sub SetMahDate()
        Dim yy As Integer = txtDateTo.DateValue.Year
        If cbMah.SelectedIndex < 0 Then cbMah.SelectedIndex = 0
        If cbMah.SelectedIndex < 6 Then
            txtDateFrom.DateValue = New FenletorLib.PersianDate(yy, cbMah.SelectedIndex + 1, 1)
            txtDateTo.DateValue = New FenletorLib.PersianDate(yy, cbMah.SelectedIndex + 1, 31)
        ElseIf cbMah.SelectedIndex < 11 Then
            txtDateFrom.DateValue = New FenletorLib.PersianDate(yy, cbMah.SelectedIndex + 1, 1)
            txtDateTo.DateValue = New FenletorLib.PersianDate(yy, cbMah.SelectedIndex + 1, 30)
        Else
            txtDateFrom.DateValue = New FenletorLib.PersianDate(yy, cbMah.SelectedIndex + 1, 1)
            txtDateTo.DateValue = New FenletorLib.PersianDate(yy, cbMah.SelectedIndex + 1, 29)
            If txtDateTo.DateValue.IsLeap Then txtDateTo.AddDay(1)
        End If
    End Sub

    Private Sub cbMah_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbMah.SelectedIndexChanged
        ' Runs on every index change, including the ones the radio handler makes, whichever radio
        ' is checked.
        SetMahDate()

    End Sub

    Private Sub btnTaxExportCSV_Click(sender As Object, e As EventArgs) Handles btnTaxExportCSV.Click
        ' Both tax export buttons share one routine, so column order and file naming stay
        ' identical.
        btnTaxExportExcel_Click(sender, e)

    End Sub
End Class
