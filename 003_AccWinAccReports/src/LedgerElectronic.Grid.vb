' Drives a ledger report grid and the summary panels around it. Sorting, including Shift and Ctrl
' multi-column sorting, ends with a running debit/credit pass that marks in red each row where the
' cumulative totals balance. Row selection keeps selected-row sums and item counts in step, either
' by rebuilding them from all rows or by adjusting them for one row. Key presses in the grid are
' sent to the search box, and a double-click on a data cell opens the document.
' ComputeLedgerFilter builds the date-bounded filter strings from the two date boxes, and Load
' sets defaults and colours.
Imports AccWin.AccTools
Imports FenletorLib
Imports AccWinData
Partial Public Class LedgerElectronic
    Inherits AccTools.BaseFormRad
#Region "ثابت ها و متغییر ها"

#End Region

#Region " Interface Functions"
#End Region

#Region " باز کردن و بستن و تعریف کردن فرم"
#End Region

#Region "دفتر کل "

    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMainNoAutoSize.Paint
        ' The buttons are only enabled when the view has rows and the grid has a current row.
        If dsMain.AccDocumentGoods.DefaultView.Count > 0 AndAlso grdMainNoAutoSize.CurrentRow Is Nothing = False AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            ' The view can shrink under a current index that was valid before, so the index is
            ' clamped to the last row. For example, a view of 3 rows with index 5 moves it to 2.
            If grdMainNoAutoSize.CurrentRowIndex >= dsMain.AccDocumentGoods.DefaultView.Count Then
                grdMainNoAutoSize.CurrentRowIndex = dsMain.AccDocumentGoods.DefaultView.Count - 1
            End If
            btnSelect.Enabled = True
            btnShowDoc.Enabled = True

        Else
            ' Print is disabled here but not re-enabled in the other branch, so enabling it again
            ' is left to other code.
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False

        End If
    End Sub

    Private Sub grdMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdMainNoAutoSize.KeyPress
        ' Typing a letter or digit in the grid starts a new search: the text box gets focus and is
        ' replaced by that one character. The caret is then placed after it so further keys
        ' append.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            txtSearch.Focus()
            txtSearch.Text = e.KeyChar
            txtSearch.SelectionStart = txtSearch.Text.Length
        ElseIf e.KeyChar = ChrW(8) Then
            txtSearch.Focus()
            txtSearch.Text = ""
        End If
    End Sub

    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainNoAutoSize.CurrentCellChanged
        ' The guard keeps the running sum from being computed while the form is still being built
        ' or is hidden.
        If Created AndAlso Visible Then SumUptoLocation()

    End Sub

    Private Sub grdMain_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainNoAutoSize.Sorted
        ' Static keeps the previous sort expression between calls, so a Shift-click can combine it
        ' with the column just clicked.
        Static LastSort As String = ""
        Dim Row As dsReports.AccDocumentGoodsRow

        Dim foundGoodsRows() As DataRow
        ' Highlights from the earlier order are cleared first, because the running balance is
        ' recalculated below for the new order.
        foundGoodsRows = dsMain.AccDocumentGoods.Select("not ForeColor is null")
        For Each Row In foundGoodsRows
            Row.SetForeColorNull()
        Next

        If My.Computer.Keyboard.ShiftKeyDown Then
            ' Combining only happens when the new sort does not already contain the previous one.
            ' Example: previous "[A]" and new "[B]" gives "[A], [B]" with Shift alone, or "[B],
            ' [A]" with Shift and Ctrl.
            If LastSort <> "" AndAlso dsMain.AccDocumentGoods.DefaultView.Sort.IndexOf(LastSort) < 0 Then
                ' If the clicked column is already part of the previous expression, the branches
                ' below flip that column's direction in place rather than adding it again. Each
                ' branch matches where the column sits and whether it already carries " DESC".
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
                        ' Dropping the last four characters turns "X DESC" into "X " to go back to
                        ' ascending.
                        If dsMain.AccDocumentGoods.DefaultView.Sort.EndsWith(" DESC") Then
                            dsMain.AccDocumentGoods.DefaultView.Sort = LastSort.Replace(", " & dsMain.AccDocumentGoods.DefaultView.Sort, _
                                                                                             ", " & (dsMain.AccDocumentGoods.DefaultView.Sort.Substring(0, dsMain.AccDocumentGoods.DefaultView.Sort.Length - 4)))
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
            ' lblShift is hidden while Shift is held and shown otherwise.
            lblShift.Visible = False
        Else
            lblShift.Visible = True
        End If

        LastSort = dsMain.AccDocumentGoods.DefaultView.Sort

        ' ItemID is appended as a final key so that rows with equal sort values keep a fixed order
        ' for the running totals.
        If Not dsMain.AccDocumentGoods.DefaultView.Sort.IndexOf("[ItemID]") >= 0 Then
            dsMain.AccDocumentGoods.DefaultView.Sort &= ", [ItemID]"
        End If

        ' LastNumber is a class field that keeps the index of the last row in the view.
        LastNumber = dsMain.AccDocumentGoods.DefaultView.Count - 1

        ' Long accumulators are used so that the running totals of a large ledger do not overflow
        ' Integer.
        Dim Debit As Long = 0, Credit As Long = 0
        For i As Integer = 0 To LastNumber
            Row = CType(dsMain.AccDocumentGoods.DefaultView.Item(i).Row, dsReports.AccDocumentGoodsRow)
            Debit += Row.Debit
            Credit += Row.Credit

            ' A row is red when the cumulative debit equals the cumulative credit up to and
            ' including it. For example, rows with debit 100, credit 40 and credit 60 turn the
            ' third row red (100 = 100). A leading row where both totals are still 0 is red too.
            If Credit = Debit Then Row.ForeColor = Color.Red.ToArgb
        Next
    End Sub

    ''' <summary>
    ''' Repeats the tie-break and running-balance marking of grdMain_Sorted without the Shift/Ctrl
    ''' combining. It takes an explicit sort string but never reads it.
    ''' </summary>
    Private Sub grdMain_Sort(ByVal sender As Object, ByVal NewSort As String)
        Dim Row As dsReports.AccDocumentGoodsRow


        Dim foundRows() As DataRow
        foundRows = dsMain.AccDocumentGoods.Select("not ForeColor is null")
        For Each Row In foundRows
            Row.SetForeColorNull()
        Next
        If Not dsMain.AccDocumentGoods.DefaultView.Sort.IndexOf("[ItemID]") >= 0 Then
            dsMain.AccDocumentGoods.DefaultView.Sort &= ", [ItemID]"
        End If

        LastNumber = dsMain.AccDocumentGoods.DefaultView.Count - 1

        Dim Debit As Long = 0, Credit As Long = 0
        For i As Integer = 0 To LastNumber
            Row = CType(dsMain.AccDocumentGoods.DefaultView.Item(i).Row, dsReports.AccDocumentGoodsRow)
            Debit += Row.Debit
            Credit += Row.Credit

            If Credit = Debit Then Row.ForeColor = Color.Red.ToArgb
        Next
    End Sub
    Private Sub grdMainNoAutoSize_RowSelected(ByVal sender As Object, ByVal e As AccWin.AccTools.azDataGridViw.AccGridRowSelectedEvent) Handles grdMainNoAutoSize.RowSelected
        ' With no event data, the totals are rebuilt from every row whose Selected column is true.
        ' Otherwise only the one row in the event is added or removed.
        If e Is Nothing Then
            lblSelDebitSum.Value = 0
            lblSelCreditSum.Value = 0
            lblSelDebitItem.Value = 0
            lblSelCreditItem.Value = 0

            ' Counts are kept per side: a row with both debit and credit counts once on each side,
            ' and so twice in lblSelTotalItem.
            Dim foundRows() As DataRow = dsMain.AccDocumentGoods.Select("Selected")
            For Each row As dsReports.AccDocumentGoodsRow In foundRows
                lblSelDebitSum.Value += row.Debit
                lblSelCreditSum.Value += row.Credit

                If row.Debit > 0 Then lblSelDebitItem.Value += 1
                If row.Credit > 0 Then lblSelCreditItem.Value += 1

            Next
        Else
            Dim row As dsReports.AccDocumentGoodsRow = CType(e.Row, dsReports.AccDocumentGoodsRow)

            ' When Action is True, the row's amounts and counts are taken off the totals; when it
            ' is False, they are added.
            If e.Action Then
                lblSelDebitSum.Value -= row.Debit
                lblSelCreditSum.Value -= row.Credit

                If row.Debit > 0 Then lblSelDebitItem.Value -= 1
                If row.Credit > 0 Then lblSelCreditItem.Value -= 1
            Else
                lblSelDebitSum.Value += row.Debit
                lblSelCreditSum.Value += row.Credit

                If row.Debit > 0 Then lblSelDebitItem.Value += 1
                If row.Credit > 0 Then lblSelCreditItem.Value += 1

            End If
        End If
        BindingNavigatorCountItem.Text = grdMainNoAutoSize.SelectedCount

        ' The remaining balance is shown on the larger side only. For example, debit 500 and
        ' credit 200 gives a debit remainder of 300 and a credit remainder of 0. Equal sums put 0
        ' in both.
        If lblSelDebitSum.Value > lblSelCreditSum.Value Then
            lblSelDebitRem.Value = lblSelDebitSum.Value - lblSelCreditSum.Value
            lblSelCreditRem.Value = 0
        Else
            lblSelDebitRem.Value = 0
            lblSelCreditRem.Value = lblSelCreditSum.Value - lblSelDebitSum.Value
        End If
        lblSelTotalItem.Value = lblSelDebitItem.Value + lblSelCreditItem.Value
        ' The selection panel is hidden whenever the combined selected amount is zero.
        pnlSelectionSum.Visible = (lblSelDebitSum.Value + lblSelCreditSum.Value) <> 0

    End Sub

    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainNoAutoSize.DoubleClick
        If sender Is grdMainNoAutoSize Then
            ' The hit test uses the current mouse position, turned into grid coordinates, because
            ' this event carries no location.
            Dim hti = grdMainNoAutoSize.HitTest(grdMainNoAutoSize.PointToClient(Control.MousePosition).X, grdMainNoAutoSize.PointToClient(Control.MousePosition).Y)

            ' Double-clicks outside a cell, or on the Selected checkbox column, are ignored so
            ' that ticking rows does not open documents.
            If hti.Type <> DataGridViewHitTestType.Cell OrElse grdMainNoAutoSize.Columns(hti.ColumnIndex).DataPropertyName.ToLower = "selected" Then Exit Sub
        End If

        btnShowDoc_Click(sender, e)

    End Sub

#End Region

    Private Sub LedgerElectronic_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Putting focus on the grid on activation routes typing to grdMain_KeyPress and so into
        ' the search box.
        grdMainNoAutoSize.Focus()
    End Sub

    ''' <summary>
    ''' Fills two DataView-style filters by reference. Filter1 matches rows from the start date to
    ''' the end of the end date, and Filter matches the same rows dated before the start date. It
    ''' always returns True.
    ''' </summary>
    Public Function ComputeLedgerFilter(ByRef Filter1 As String, ByRef Filter As String) As Boolean
        Static LastCheck As Boolean = False
        ' Filter is built from Filter1 before the date range is added, so both share the TotalID,
        ' ID and Flags conditions.
        Filter1 = " not TotalID is null "
        Filter = " not TotalID is null "
        If LastCheck Then
        End If
        Filter1 = Filter1 & " AND ID>0 "
        Filter1 = Filter1 & " and Flags <> 0 "

        ' Dates are formatted with the invariant culture as yyyy/MM/dd, which matches SQL style
        ' 111 in Convert whatever the user's locale is.
        Filter = Filter1 & " AND DocDate < Convert(datetime, '" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        ' The end bound uses 23:59:59.997 so that entries at any time on the last day are
        ' included.
        Filter1 &= " AND DocDate >= Convert(datetime, '" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate <= Convert(datetime, '" & txtDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd 23\:59\:59.997", Globalization.CultureInfo.InvariantCulture) & "', 111)"

        Return True
    End Function

    Private Sub Ledger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading is skipped in the designer, where the data and settings objects are not used.
        If Not DesignMode Then
            Cursor = Cursors.WaitCursor
            Dim fmt As String = AccTools.Common.NumberFormat()
            dgcDebitMil.DefaultCellStyle.Format = fmt
            dgcCreditMil.DefaultCellStyle.Format = fmt
            ' The date column shows the DocDatePer field instead of DocDate.
            dgcDate.DataPropertyName = "DocDatePer"

            ' A year of 1385 or lower is replaced by the first or last date from docObj. If the
            ' result still has year 0, a default PersianDate is used.
            If txtDateFrom.DateValue.Year <= 1385 Then txtDateFrom.DateValue = New PersianDate(docObj.GetFirstDate)
            If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate()
            If txtDateTo.DateValue.Year <= 1385 Then txtDateTo.DateValue = New PersianDate(docObj.GetLastDate)
            If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate()

            ' Layout is suspended while colours and the date column width change, so the grid lays
            ' out once at ResumeLayout.
            grdMainNoAutoSize.SuspendLayout()
            Label8.BackColor = AccToolsSettings.ListHeaderBackColor
            Label15.BackColor = AccToolsSettings.ListHeaderBackColor
            Label18.BackColor = AccToolsSettings.ListHeaderBackColor
            Label21.BackColor = AccToolsSettings.ListHeaderBackColor
            Label22.BackColor = AccToolsSettings.ListHeaderBackColor
            Label23.BackColor = AccToolsSettings.ListHeaderBackColor
            Panel3.BackColor = AccToolsSettings.ListHeaderBackColor

            Label8.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label15.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label18.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label21.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label22.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label23.ForeColor = AccToolsSettings.ListHeaderForeColor
            Panel3.ForeColor = AccToolsSettings.ListHeaderForeColor

            lblCreditRem.BackColor = AccToolsSettings.ListBackColor
            lblCreditSum.BackColor = AccToolsSettings.ListBackColor
            lblDebitRem.BackColor = AccToolsSettings.ListBackColor
            lblDebitSum.BackColor = AccToolsSettings.ListBackColor
            lblDebitItem.BackColor = AccToolsSettings.ListBackColor
            lblCreditItem.BackColor = AccToolsSettings.ListBackColor
            lblTotalItem.BackColor = AccToolsSettings.ListBackColor
            pnlSum.BackColor = AccToolsSettings.ListBackColor
            pnlSum.ForeColor = AccToolsSettings.ListForeColor
            ' The date column width comes from the user settings, not from the designer value.
            dgcDate.Width = My.Settings.DateColumnWidth
            grdMainNoAutoSize.ResumeLayout()
            If AccToolsSettings.AutoResizeLists Then

            End If
            Cursor = Cursors.Default
            ' Maximizing is the last step, after the columns and colours are set.
            WindowState = FormWindowState.Maximized
        End If
    End Sub
End Class
