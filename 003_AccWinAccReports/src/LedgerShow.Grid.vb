' Drives the ledger grid of the LedgerShow form. It keeps the amount columns at one shared width,
' sets toolbar buttons on every repaint, sends typed keys to the search box and keeps the
' selection totals panel current as rows are ticked. After each sort it rebuilds the view's sort
' string and colours rows red. A row turns red where the running debit and credit totals meet, or,
' for a journal sorted by factor number, where consecutive numbers break. The three Show overloads
' record which source opened the form before it is shown, and Paint, Sorted and DoubleClick read
' those fields. ComputeDocSearchFilter turns the search panel's fields into SQL filter text.
Imports AccWin.AccTools
Imports FenletorLib

Partial Public Class LedgerShow : Inherits AccTools.BaseFormRad

    ''' <summary>
    ''' Resizing any of the five amount columns copies its width to the others, and hidden Prev and
    ''' Remain columns are skipped. Setting a width raises this event again, so every assignment is
    ''' guarded by an inequality test; the nested calls stop once all widths already match.
    ''' </summary>
    Private Sub grdMain_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles grdMainNoAutoSize.ColumnWidthChanged
        ' Widths of 10 pixels or less are not copied to the other columns.
        If e.Column.Width > 10 Then      'This was necessary so it wouldn't crash.
            If e.Column Is dgcCredit OrElse e.Column Is dgcDebit OrElse e.Column Is dgcCreditPrev OrElse e.Column Is dgcDebitPrev OrElse e.Column Is dgcRemain Then
                If dgcDebit.Width <> e.Column.Width Then
                    dgcDebit.Width = e.Column.Width
                End If
                If dgcCredit.Width <> e.Column.Width Then
                    dgcCredit.Width = e.Column.Width
                End If
                If dgcDebitPrev.Visible Then
                    If dgcDebitPrev.Width <> e.Column.Width Then
                        dgcDebitPrev.Width = e.Column.Width
                    End If
                End If
                If dgcCreditPrev.Visible Then
                    If dgcCreditPrev.Width <> e.Column.Width Then
                        dgcCreditPrev.Width = e.Column.Width
                    End If
                End If
                If dgcRemain.Visible Then
                    If dgcRemain.Width <> e.Column.Width Then
                        dgcRemain.Width = e.Column.Width
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Paint runs on every repaint, so the button states follow the current row and the user's
    ''' rights without a separate hook. An empty view or a missing current row takes the Else branch
    ''' and disables all four action buttons.
    ''' </summary>
    Private Sub grdMain_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles grdMainNoAutoSize.Paint
        'Added 9510/22
        If dsMain.AccDocumentGoods.DefaultView.Count > 0 AndAlso grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            ' Pulls the current index back to the last row when it lies beyond the end of the view.
            If grdMainNoAutoSize.CurrentRowIndex >= dsMain.AccDocumentGoods.DefaultView.Count Then
                grdMainNoAutoSize.CurrentRowIndex = dsMain.AccDocumentGoods.DefaultView.Count - 1
            End If
            ' The checkbox and its button show when a ledger panel opened the form, or when the
            ' user lacks News system access.
            cbShowSellfactor.Visible = _LedgerForm IsNot Nothing OrElse Not SharedData.HasSystemAccess(SharedData.SystemAccessType.News)
            btnShowSellfactor.Visible = _LedgerForm IsNot Nothing OrElse Not SharedData.HasSystemAccess(SharedData.SystemAccessType.News)
            ' Goods is offered only for a ledger panel whose book type is not Journal.
            btnGoods.Enabled = Not _LedgerForm Is Nothing AndAlso _LedgerForm.Type <> AccTypes.BookType.Journal
            If _LedgerForm IsNot Nothing Then
                ' Each book type tests its own bit of the Reports access mask. A mask of 10 (8 +
                ' 2) enables printing for Total and Control but not for Detail1. Journal matches
                ' no case, so btnPrint keeps its previous state.
                Select Case _LedgerForm.Type
                    Case AccTypes.BookType.Total
                        btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 2L) > 0
                    Case AccTypes.BookType.Control
                        btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 8L) > 0
                    Case AccTypes.BookType.Detail1
                        btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 32L) > 0
                    Case AccTypes.BookType.Detail2
                        btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 128L) > 0
                End Select
            ElseIf _SearchForm IsNot Nothing Then
                ' When the search panel opened the form, a separate bit (65536) of the Document
                ' access mask decides printing.
                btnPrint.Enabled = (PublicValues.CurUser.Access.Document And 65536) > 0
            End If
            btnSelect.Enabled = True
            btnShowDoc.Enabled = True
        Else
            btnGoods.Enabled = False
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A letter or digit restarts the search text with that character. The caret is placed at the
    ''' end, so further typing appends to it.
    ''' </summary>
    Private Sub grdMain_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles grdMainNoAutoSize.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            txtSearch.Focus()
            txtSearch.Text = e.KeyChar
            txtSearch.SelectionStart = txtSearch.Text.Length
        ElseIf e.KeyChar = ChrW(8) Then
            txtSearch.Focus()
            txtSearch.Text = ""
        End If
    End Sub

    Private Sub grdMain_CurrentCellChanged(sender As System.Object, e As System.EventArgs) Handles grdMainNoAutoSize.CurrentCellChanged
        ' The Created and Visible guard skips the running sum while the form is still being built
        ' or is hidden.
        If Created AndAlso Visible Then
            SumUptoLocation(False)
        End If
    End Sub

    ''' <summary>
    ''' LastSort is Static, so it keeps the previous sort string between sorts. With Shift held, the
    ''' new column is merged into the old key instead of replacing it, and lblShift is hidden.
    ''' Without Shift the grid's plain sort stands and lblShift is shown.
    ''' </summary>
    Private Sub grdMain_Sorted(sender As System.Object, e As System.EventArgs) Handles grdMainNoAutoSize.Sorted
        Static LastSort As String = ""
        dgcRemain.Visible = False
        ' Clears the red marks from the previous pass so only this pass's marks remain.
        For Each dr As AccWinData.dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods.Select("not ForeColor is null")
            dr.SetForeColorNull()
        Next
        If My.Computer.Keyboard.ShiftKeyDown Then    'Added after sort slowness 9612/29
            ' The merge runs only when the old key is not already inside the new one. If the
            ' clicked column was already part of the old key, its direction is flipped in place.
            If LastSort <> "" AndAlso dsMain.AccDocumentGoods.DefaultView.Sort.IndexOf(LastSort) < 0 Then
                If LastSort.Contains(dsMain.AccDocumentGoods.DefaultView.Sort) Then
                    If LastSort.Contains(", " & dsMain.AccDocumentGoods.DefaultView.Sort & ",") Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = LastSort.Replace(", " & dsMain.AccDocumentGoods.DefaultView.Sort & ",", " ," & dsMain.AccDocumentGoods.DefaultView.Sort & " DESC,")
                    ElseIf LastSort.Contains(", " & dsMain.AccDocumentGoods.DefaultView.Sort & " DESC,") Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = LastSort.Replace(", " & dsMain.AccDocumentGoods.DefaultView.Sort & " DESC,", ", " & dsMain.AccDocumentGoods.DefaultView.Sort & ",")
                    ElseIf LastSort.Contains(dsMain.AccDocumentGoods.DefaultView.Sort & ",") Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = LastSort.Replace(dsMain.AccDocumentGoods.DefaultView.Sort & ",", dsMain.AccDocumentGoods.DefaultView.Sort & " DESC,")
                    ElseIf LastSort.Contains(dsMain.AccDocumentGoods.DefaultView.Sort & " DESC,") Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = LastSort.Replace(dsMain.AccDocumentGoods.DefaultView.Sort & " DESC,", dsMain.AccDocumentGoods.DefaultView.Sort & ",")
                    ElseIf LastSort.EndsWith(", " & dsMain.AccDocumentGoods.DefaultView.Sort) Then
                        If dsMain.AccDocumentGoods.DefaultView.Sort.EndsWith(" DESC") Then
                            dsMain.AccDocumentGoods.DefaultView.Sort = LastSort.Replace(", " & dsMain.AccDocumentGoods.DefaultView.Sort, ", " & dsMain.AccDocumentGoods.DefaultView.Sort.Substring(0, dsMain.AccDocumentGoods.DefaultView.Sort.Length - 4))
                        Else
                            dsMain.AccDocumentGoods.DefaultView.Sort = LastSort.Replace(", " & dsMain.AccDocumentGoods.DefaultView.Sort, ", " & dsMain.AccDocumentGoods.DefaultView.Sort & " DESC")
                        End If
                    ElseIf LastSort.EndsWith(", " & dsMain.AccDocumentGoods.DefaultView.Sort & " DESC,") Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = LastSort.Replace(", " & dsMain.AccDocumentGoods.DefaultView.Sort & " DESC,", ", " & dsMain.AccDocumentGoods.DefaultView.Sort)
                    End If
                ElseIf My.Computer.Keyboard.CtrlKeyDown Then
                    dsMain.AccDocumentGoods.DefaultView.Sort &= ", " & LastSort
                Else
                    dsMain.AccDocumentGoods.DefaultView.Sort = LastSort & ", " & dsMain.AccDocumentGoods.DefaultView.Sort
                End If
            End If
            lblShift.Visible = False
        Else
            lblShift.Visible = True
        End If
        ' LastSort is saved before [ItemID] is appended, so the tiebreaker never becomes part of a
        ' merged key.
        LastSort = dsMain.AccDocumentGoods.DefaultView.Sort
        ' [ItemID] is the final tiebreaker, so rows with equal keys keep a fixed order.
        If dsMain.AccDocumentGoods.DefaultView.Sort.IndexOf("[ItemID]") < 0 Then
            dsMain.AccDocumentGoods.DefaultView.Sort &= ", [ItemID]"
        End If

        ' LastNumber is a form field set here to the last view index. The loop adds up Debit and
        ' Credit in the new view order.
        LastNumber = dsMain.AccDocumentGoods.DefaultView.Count - 1
        Dim Cre As Long = 0
        Dim Deb As Long = 0
        Dim PrevDR As AccWinData.dsReports.AccDocumentGoodsRow = Nothing
        For I As Integer = 0 To LastNumber
            With DirectCast(dsMain.AccDocumentGoods.DefaultView(I).Row, AccWinData.dsReports.AccDocumentGoodsRow)
                Deb += .Debit
                Cre += .Credit
                ' Factor-number gap marking applies only to a journal opened with ShowFactorNum
                ' whose view is sorted first by FactorNum. Every other case uses the
                ' running-balance rule below.
                If _LedgerForm IsNot Nothing AndAlso _ShowFactorNum AndAlso _LedgerForm.Type = AccTypes.BookType.Journal AndAlso dsMain.AccDocumentGoods.DefaultView.Sort.StartsWith("[FactorNum]") Then  'اگر مرتب سازی بر اساس شماره فاکتور فروش باشد سطر قرمز خواهد شد
                    If PrevDR IsNot Nothing Then
                        If Not dsMain.AccDocumentGoods.DefaultView.Sort.StartsWith("[FactorNum] DESC") Then  'اگر مرتب سازی صعودی است
                            ' Ascending order: the previous and current rows are both marked when
                            ' the previous number is set and non-zero and the current one neither
                            ' equals it nor follows it by one. 101 then 103 marks both rows, while
                            ' 101 then 101 or 102 marks neither.
                            If Not PrevDR.IsFactorNumNull AndAlso PrevDR.FactorNum <> 0 AndAlso PrevDR.FactorNum <> .FactorNum - 1 AndAlso PrevDR.FactorNum <> .FactorNum Then
                                .ForeColor = System.Drawing.Color.Red.ToArgb
                                PrevDR.ForeColor = System.Drawing.Color.Red.ToArgb
                            End If
                        Else    'اگر مرتب سازی بر اساس شماره فاکتور به صورت نزولی است
                            ' Descending: 105 followed by 103 marks both rows. A current number of
                            ' zero, or none, skips the check.
                            If Not PrevDR.IsFactorNumNull AndAlso Not .IsFactorNumNull AndAlso .FactorNum <> 0 AndAlso PrevDR.FactorNum <> .FactorNum + 1 AndAlso PrevDR.FactorNum <> .FactorNum Then
                                .ForeColor = System.Drawing.Color.Red.ToArgb
                                PrevDR.ForeColor = System.Drawing.Color.Red.ToArgb
                            End If
                        End If
                    End If
                Else
                    ' Marks each row where the running totals meet. For rows (100 debit), (60
                    ' credit), (40 credit), the totals meet at 100 on the third row, so that row
                    ' turns red.
                    If Cre = Deb Then
                        .ForeColor = System.Drawing.Color.Red.ToArgb
                    End If
                End If
            End With
            ' PrevDR is set after the With block, so the next row is compared with this one.
            PrevDR = DirectCast(dsMain.AccDocumentGoods.DefaultView(I).Row, AccWinData.dsReports.AccDocumentGoodsRow)
        Next
    End Sub
    ''' <summary>
    ''' Has no Handles clause. It runs the same colouring pass as Sorted on the view's current Sort,
    ''' without the Shift/Ctrl merge, the LastSort update or hiding the Remain column.
    ''' </summary>
    Private Sub grdMain_Sort(sender As Object, NewSort As String)
        For Each dr As AccWinData.dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods.Select("not ForeColor is null")
            dr.SetForeColorNull()
        Next
        If dsMain.AccDocumentGoods.DefaultView.Sort.IndexOf("[ItemID]") < 0 Then
            dsMain.AccDocumentGoods.DefaultView.Sort &= ", [ItemID]"
        End If
        LastNumber = dsMain.AccDocumentGoods.DefaultView.Count - 1
        Dim Cre As Long = 0
        Dim Deb As Long = 0
        Dim PrevDR As AccWinData.dsReports.AccDocumentGoodsRow = Nothing
        For I As Integer = 0 To LastNumber
            With DirectCast(dsMain.AccDocumentGoods.DefaultView(I).Row, AccWinData.dsReports.AccDocumentGoodsRow)
                Deb += .Debit
                Cre += .Credit
                If _LedgerForm IsNot Nothing AndAlso _ShowFactorNum AndAlso _LedgerForm.Type = AccTypes.BookType.Journal AndAlso dsMain.AccDocumentGoods.DefaultView.Sort.StartsWith("[FactorNum]") Then
                    If PrevDR IsNot Nothing Then
                        If Not dsMain.AccDocumentGoods.DefaultView.Sort.StartsWith("[FactorNum] DESC") Then
                            If Not PrevDR.IsFactorNumNull AndAlso PrevDR.FactorNum <> 0 AndAlso PrevDR.FactorNum <> .FactorNum - 1 AndAlso PrevDR.FactorNum <> .FactorNum Then
                                .ForeColor = System.Drawing.Color.Red.ToArgb
                                PrevDR.ForeColor = System.Drawing.Color.Red.ToArgb
                            End If
                        Else
                            If Not PrevDR.IsFactorNumNull AndAlso Not .IsFactorNumNull AndAlso .FactorNum <> 0 AndAlso PrevDR.FactorNum <> .FactorNum + 1 AndAlso PrevDR.FactorNum <> .FactorNum Then
                                .ForeColor = System.Drawing.Color.Red.ToArgb
                                PrevDR.ForeColor = System.Drawing.Color.Red.ToArgb
                            End If
                        End If
                    End If
                Else
                    If Cre = Deb Then
                        .ForeColor = System.Drawing.Color.Red.ToArgb
                    End If
                End If
            End With
            PrevDR = DirectCast(dsMain.AccDocumentGoods.DefaultView(I).Row, AccWinData.dsReports.AccDocumentGoodsRow)
        Next
    End Sub

    ''' <summary>
    ''' A null argument triggers a full recount over every row whose Selected column is true.
    ''' Otherwise only the changed row is applied: Action true subtracts it and false adds it. The
    ''' item counts count a row once for each positive side, so a row with both debit and credit
    ''' counts in both.
    ''' </summary>
    Private Sub grdMainNoAutoSize_RowSelected(sender As System.Object, e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMainNoAutoSize.RowSelected
        If e Is Nothing Then
            lblSelDebitSum.Value = 0
            lblSelCreditSum.Value = 0
            lblSelDebitItem.Value = 0
            lblSelCreditItem.Value = 0
            For Each DR As AccWinData.dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods.Select("Selected")
                With DR
                    lblSelDebitSum.Value += .Debit
                    lblSelCreditSum.Value += .Credit
                    If .Debit > 0 Then
                        lblSelDebitItem.Value += 1
                    End If
                    If .Credit > 0 Then
                        lblSelCreditItem.Value += 1
                    End If
                End With
            Next
        Else
            With DirectCast(e.Row, AccWinData.dsReports.AccDocumentGoodsRow)
                If e.Action Then
                    lblSelDebitSum.Value -= .Debit
                    lblSelCreditSum.Value -= .Credit
                    If .Debit > 0 Then
                        lblSelDebitItem.Value -= 1
                    End If
                    If .Credit > 0 Then
                        lblSelCreditItem.Value -= 1
                    End If
                Else
                    lblSelDebitSum.Value += .Debit
                    lblSelCreditSum.Value += .Credit
                    If .Debit > 0 Then
                        lblSelDebitItem.Value += 1
                    End If
                    If .Credit > 0 Then
                        lblSelCreditItem.Value += 1
                    End If
                End If
            End With
        End If
        ' Only the larger side shows a remainder. With debit 500 and credit 200, DebitRem is 300
        ' and CreditRem is 0. Equal sums leave both at zero.
        BindingNavigatorCountItem.Text = grdMainNoAutoSize.SelectedCount
        If lblSelDebitSum.Value > lblSelCreditSum.Value Then
            lblSelDebitRem.Value = lblSelDebitSum.Value - lblSelCreditSum.Value
            lblSelCreditRem.Value = 0
        Else
            lblSelDebitRem.Value = 0
            lblSelCreditRem.Value = lblSelCreditSum.Value - lblSelDebitSum.Value
        End If
        lblSelTotalItem.Value = lblSelDebitItem.Value + lblSelCreditItem.Value
        ' The panel hides when both sums are zero, for example after the last selected row is
        ' removed.
        pnlSelectionSum.Visible = lblSelDebitSum.Value + lblSelCreditSum.Value <> 0
    End Sub

    ''' <summary>
    ''' A double click outside a cell, or on the Selected checkbox column, is ignored, so ticking
    ''' rows does not open a document. When the sender is not the grid, the hit test is skipped.
    ''' </summary>
    Private Sub grdMain_DoubleClick(sender As Object, e As System.EventArgs) Handles grdMainNoAutoSize.DoubleClick
        If sender Is grdMainNoAutoSize Then
            Dim MouseLoc As DataGridView.HitTestInfo = grdMainNoAutoSize.HitTest(grdMainNoAutoSize.PointToClient(MousePosition).X, grdMainNoAutoSize.PointToClient(MousePosition).Y)
            If MouseLoc.Type <> DataGridViewHitTestType.Cell OrElse grdMainNoAutoSize.Columns(MouseLoc.ColumnIndex).DataPropertyName.ToLower = "selected" Then
                Exit Sub
            End If
        End If
        Call btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each overload resets the other source field, so Paint and Sorted see at most one parent.
    ''' This one clears both and keeps only the table name and filter.
    ''' </summary>
    Public Overloads Sub Show(TableName As String, Filter As String, Optional PreSelectItems() As Long = Nothing)
        _TableName = TableName
        _Filter = Filter
        _LedgerForm = Nothing
        _SearchForm = Nothing
        _PreSelectItems = PreSelectItems
        Show()
    End Sub
    ''' <summary>
    ''' ShowFactorNum is what enables the factor-number gap marking in the sort passes.
    ''' </summary>
    Public Overloads Sub Show(ParentForm As LedgerPanel, ShowFactorNum As Boolean, Optional PreSelectItems() As Long = Nothing)
        _LedgerForm = ParentForm
        _SearchForm = Nothing
        _ShowFactorNum = ShowFactorNum
        _PreSelectItems = PreSelectItems
        Show()
    End Sub
    Public Overloads Sub Show(ParentForm As DocSearchPanel, Optional PreSelectItems() As Long = Nothing)
        _SearchForm = ParentForm
        _LedgerForm = Nothing
        _PreSelectItems = PreSelectItems
        Show()
    End Sub

    Private Sub LedgerShow_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        grdMainNoAutoSize.Focus()
    End Sub

    ''' <summary>
    ''' Both arguments are ByRef outputs. Filter gets the full condition: header fields, account and
    ''' item text, amount range and an optional document-description subquery. Filter2 keeps only
    ''' the header-level part for use inside that subquery. Filter2 comes back as Nothing when the
    ''' document description is empty.
    ''' </summary>
    Private Sub ComputeDocSearchFilter(ByRef Filter As String, ByRef Filter2 As String)
        Filter = "" : Filter2 = ""
        With _SearchForm
            Filter = " ID>0 "
            Filter &= " AND Number >= " & .txtNumberFrom.Value & " AND Number <=" & .txtNumberTo.Value
            ' Dates use the invariant culture and SQL Server style 111 (yyyy/mm/dd). The upper
            ' bound 23:59:59.997 is the last datetime value of that day, so the whole end date is
            ' included.
            Filter &= " AND DocDate >= Convert(datetime, '" & .txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate <= Convert(datetime, '" & .txtDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd 23\:59\:59.997", Globalization.CultureInfo.InvariantCulture) & "', 111)"
            Filter &= " AND UserNumber >= " & .txtUserFrom.Value & " AND UserNumber <=" & .txtUserTo.Value
            ' When cbPermanent is checked, only rows with IsPermanent = 0 are kept.
            If .cbPermanent.Checked Then
                Filter &= " AND IsPermanent=0 "
            End If
            ' Each unchecked type box excludes one Flags value from 0 to 3. With all four boxes
            ' checked, no Flags condition is added.
            If Not .cbNote.Checked Then
                Filter &= " and Flags <> 0 "
            End If
            If Not .cbNormal.Checked Then
                Filter &= " and Flags <> 1 "
            End If
            If Not .cbInitial.Checked Then
                Filter &= " and Flags <> 2 "
            End If
            If Not .cbEnd.Checked Then
                Filter &= " and Flags <> 3 "
            End If
            Filter2 = Filter
            ' StandardText yields two variants that differ in the last argument, and both are
            ' matched with OR. Quotes are doubled for the SQL literal. A checked box means a
            ' prefix match, and unchecked means a match anywhere.
            Dim txtDescriptionS As String = Replace(StandardText(.txtAccDescription.Text.Trim, True, False), "'", "''")
            Dim txtDescriptionS2 As String = Replace(StandardText(.txtAccDescription.Text.Trim, True, True), "'", "''")
            If txtDescriptionS <> String.Empty Then
                If .cbAccDescription.Checked Then
                    Filter &= " AND (AccTitle like N'" & txtDescriptionS & "%' or AccTitle like N'" & txtDescriptionS2 & "%')"
                Else
                    Filter &= " AND (AccTitle like N'%" & txtDescriptionS & "%' or AccTitle like N'%" & txtDescriptionS2 & "%')"
                End If
            End If
            txtDescriptionS = Replace(StandardText(.txtItemDescription.Text.Trim, True, False), "'", "''")
            txtDescriptionS2 = Replace(StandardText(.txtItemDescription.Text.Trim, True, True), "'", "''")
            If txtDescriptionS <> String.Empty Then
                If .cbItemDescription.Checked Then
                    Filter &= " AND (Description like N'" & txtDescriptionS & "%' or Description like N'" & txtDescriptionS2 & "%')"
                Else
                    Filter &= " AND (Description like N'%" & txtDescriptionS & "%' or Description like N'%" & txtDescriptionS2 & "%')"
                End If
            End If
            ' The amount range matches if either the Debit or the Credit value falls between the
            ' From and To values.
            Filter &= " AND ((Debit >= " & .txtValueFrom.Value & " AND Debit <=" & .txtValueTo.Value
            Filter &= ") OR (Credit >= " & .txtValueFrom.Value & " AND Credit <=" & .txtValueTo.Value & "))"

            ' The document description is normalised and written back to the panel's textbox
            ' before the empty test below reads it.
            .txtDocDescription.Text = StandardText(.txtDocDescription.Text.Trim, SharedData.AppConfig.[Global].ChangeDigitShapes)
            txtDescriptionS = Replace(StandardText(.txtDocDescription.Text.Trim, True, False), "'", "''")
            txtDescriptionS2 = Replace(StandardText(.txtDocDescription.Text.Trim, True, True), "'", "''")
            If .txtDocDescription.Text = String.Empty Then
                Filter2 = Nothing
            ElseIf .cbDocDescription.Checked Then
                ' The subquery repeats the header conditions through Filter2, so it selects
                ' headers that pass those conditions and whose description matches.
                Filter &= " AND ID in (Select ID from AccDocHeader WITH(NOLOCK) where (Description like N'" & txtDescriptionS & "%' or Description like N'" & txtDescriptionS2 & "%') AND " & Filter2 & ")"
            Else
                Filter &= " AND ID in (Select ID from AccDocHeader WITH(NOLOCK) where (Description like N'%" & txtDescriptionS & "%' or Description like N'%" & txtDescriptionS2 & "%') AND " & Filter2 & ")"
            End If
        End With
    End Sub

End Class
