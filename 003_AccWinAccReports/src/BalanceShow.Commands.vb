' Event handlers for a balance report form whose grid shows the DefaultView of
' dsMain.AccBalanceReport. The view's single RowFilter is shared by the text search, the
' show-selected toggle and the hiding of the selection-sum panel, so each of these replaces or
' clears the others' filter. SumUptoLocation adds up the view from its first row down to the
' current grid row into the Last* fields and labels; btnSaveList_Click reuses those fields to
' append a temporary sum row before exporting. The Sorted handler keeps the previous sort in a
' static variable so that Shift-clicks can build multi-column sorts. On close, column widths go to
' settings and the report table is released.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls

Imports AccWin.AccTools.AccTypes
Imports AccWin.AccTools.PublicValues
Imports AccWin.AccTools.SharedData
Imports AccWin.AccData.ReportData
Imports AccWinData
Imports AccWin.AccTools
Imports Telerik.WinControls.Data

Imports System.Data.Common

Imports FenletorLib
Imports System.Drawing.Printing
Imports AccWin.AccReports.My

Partial Public Class BalanceShow
    Inherits AccWin.AccTools.BaseFormRad

    ''' <summary>
    ''' Opens AccountInfo for the account picked in _BalanceForm's account selector; nothing happens
    ''' when the view is empty or the grid has no current row. The dialog's Top comes from the
    ''' current row's cell rectangle passed through PointToClient, with X fixed at 0.
    ''' </summary>
    Private Sub btnGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoods.Click
        Dim fAccountInfo As New AccountInfo
        Dim CurPos As Point
        If dsMain.AccBalanceReport.DefaultView.Count > 0 Then
            If grdMainNoAutoSize.CurrentRow IsNot Nothing Then
                If grdMainNoAutoSize.CurrentRowIndex >= 0 Then
                    Dim cRow As AccWinData.dsReports.AccBalanceReportRow = CType(dsMain.AccBalanceReport.DefaultView.Item(grdMainNoAutoSize.CurrentRowIndex).Row, AccWinData.dsReports.AccBalanceReportRow)
                    CurPos.Y = grdMainNoAutoSize.GetCellDisplayRectangle(1, grdMainNoAutoSize.CurrentRowIndex, True).Top
                    CurPos.X = 0
                    fAccountInfo.Top = grdMainNoAutoSize.PointToClient(CurPos).Y

                    With _BalanceForm
                        ' The report level decides how many account IDs are passed: Total passes
                        ' only TotalID, and each deeper level adds one more ID (ControlID, then
                        ' DetailID1, then DetailID2), with the remaining arguments 0 and an empty
                        ' string. A type outside these four cases shows no dialog.
                        Select Case .type
                            Case BookType.Total
                                fAccountInfo.ShowDialog(.acAccount.SelectedRow("TotalID"), 0, 0, 0, 0, 0, 0, 0, "")
                            Case BookType.Control
                                fAccountInfo.ShowDialog(.acAccount.SelectedRow("TotalID"), .acAccount.SelectedRow("ControlID"), 0, 0, 0, 0, 0, 0, "")
                            Case BookType.Detail1
                                fAccountInfo.ShowDialog(.acAccount.SelectedRow("TotalID"), .acAccount.SelectedRow("ControlID"), .acAccount.SelectedRow("DetailID1"), 0, 0, 0, 0, 0, "")
                            Case BookType.Detail2
                                fAccountInfo.ShowDialog(.acAccount.SelectedRow("TotalID"), .acAccount.SelectedRow("ControlID"), .acAccount.SelectedRow("DetailID1"), .acAccount.SelectedRow("DetailID2"), 0, 0, 0, 0, "")
                        End Select
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the view's current sort and the description's RTF so the printout follows the
    ''' on-screen order; the clicked button is passed as well, and btnPrintContinues_Click makes the
    ''' same call with its own button.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        _BalanceForm.PrintReport(btnPrint, dsMain.AccBalanceReport.DefaultView.Sort, txtDescrition.Rtf)
    End Sub

    ''' <summary>
    ''' The menu items from here down to miGoods only forward to the matching button handler, so
    ''' both paths behave the same.
    ''' </summary>
    Private Sub miShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub miSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub

    Private Sub miGoods_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miGoods.Click
        btnGoods_Click(sender, e)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnPrintContinues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintContinues.Click
        _BalanceForm.PrintReport(btnPrintContinues, dsMain.AccBalanceReport.DefaultView.Sort, txtDescrition.Rtf)
    End Sub

    ''' <summary>
    ''' Toggles between showing only rows whose Selected column is true and showing all rows,
    ''' changing the button caption to match. The test is on any filter, so an active search filter
    ''' is cleared rather than combined with the selection.
    ''' </summary>
    Private Sub btnShowSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        If dsMain.AccBalanceReport.DefaultView.RowFilter = "" Then
            dsMain.AccBalanceReport.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.AccBalanceReport.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    ''' <summary>
    ''' Re-enables every navigator item after each refresh, because these items move through the
    ''' grid's selected rows rather than the binding position the navigator itself tracks.
    ''' </summary>
    Private Sub BindingNavigator1_RefreshItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigator1.RefreshItems
        Me.BindingNavigatorMoveFirstItem.Enabled = True
        Me.BindingNavigatorMovePreviousItem.Enabled = True
        Me.BindingNavigatorMoveNextItem.Enabled = True
        Me.BindingNavigatorMoveLastItem.Enabled = True
        Me.BindingNavigatorCountItem.Enabled = True
    End Sub

    Private Sub BindingNavigatorMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveFirstItem.Click
        grdMainNoAutoSize.MoveFirstSelected()
    End Sub

    Private Sub BindingNavigatorMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveLastItem.Click
        grdMainNoAutoSize.MoveLastSelected()
    End Sub

    Private Sub BindingNavigatorMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveNextItem.Click
        grdMainNoAutoSize.MoveNextSelected()
    End Sub

    Private Sub BindingNavigatorMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        grdMainNoAutoSize.MovePrevSelected()
    End Sub

    ''' <summary>
    ''' Title is matched against two normalized forms of the text, which differ only in the last
    ''' flag passed to Language.StandardText. Debit, Credit, RemDebit, RemCredit and AccCode are
    ''' matched against the raw trimmed text, with the numbers converted to strings first.
    ''' Whitespace-only input clears the filter, and any Selected filter is replaced.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim <> "" Then

            Dim StrSearch1 As String = EscapeFilterText(Language.StandardText(txtSearch.Text.Trim, True, False))
            Dim StrSearch2 As String = EscapeFilterText(Language.StandardText(txtSearch.Text.Trim, True, True))

            dsMain.AccBalanceReport.DefaultView.RowFilter = "Title like '%" + StrSearch1 + "%' OR Title like '%" + StrSearch2 + "%' OR Convert(Debit, 'System.String') like '%" + EscapeFilterText(txtSearch.Text.Trim) + "%' " _
                                                            + " OR Convert(Credit, 'System.String') like '%" + EscapeFilterText(txtSearch.Text.Trim) + "%' " _
                                                          + " OR Convert(RemDebit, 'System.String') like '%" + EscapeFilterText(txtSearch.Text.Trim) + "%' " _
                                                            + " OR Convert(RemCredit, 'System.String') like '%" + EscapeFilterText(txtSearch.Text.Trim) + "%' " _
                                                          + " OR AccCode like '%" + EscapeFilterText(txtSearch.Text.Trim) + "%' "

        Else

            dsMain.AccBalanceReport.DefaultView.RowFilter = ""

        End If
    End Sub

    ''' <summary>
    ''' Makes user text literal inside a quoted LIKE pattern of a DataView filter. The characters [,
    ''' ], * and % are wrapped in brackets so they are not read as wildcards, and a single quote is
    ''' doubled so the string literal stays closed. Example: 50%' becomes 50[%]''.
    ''' </summary>
    Private Shared Function EscapeFilterText(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each ch As Char In value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString
    End Function

    Private Sub btnUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnselectAll.Click
        grdMainNoAutoSize.UnSelectAll()
    End Sub

    ''' <summary>
    ''' When no grid rows are selected, totals for the whole view are computed and a temporary row
    ''' titled as a sum is appended, so the export ends with a total line. With a selection, no sum
    ''' row is added.
    ''' </summary>
    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        Dim AddedSumField As AccWinData.dsReports.AccBalanceReportRow = Nothing

        If Not grdMainNoAutoSize.IsAnySelected Then
            SumUptoLocation(True)
            ' LastDebitSum and LastCreditSum already include the first-period amounts, so those
            ' are subtracted again for the first two columns. Example: Debit 100 with FirstDebit
            ' 20 gives LastDebitSum 120 and LastFirstDebitSum 20, so the sum row gets 100 and 20.
            AddedSumField = dsMain.AccBalanceReport.AddAccBalanceReportRow(LastDebitSum - LastFirstDebitSum, LastCreditSum - LastFirstCreditSum, LastRemDebitSum, LastRemCreditSum, 0, "جمع:", False, "Sum", 0, 0, LastFirstDebitSum, LastFirstCreditSum, 0, 0)
        End If

        grdMainNoAutoSize.Export("تراز", True, True)

        ' Removes the temporary sum row after export so it does not stay in the table and the
        ' grid.
        If AddedSumField IsNot Nothing Then
            dsMain.AccBalanceReport.Rows.Remove(AddedSumField)
        End If

    End Sub

    ''' <summary>
    ''' Totals run over the view in its current sort order and stop after the current row, so the
    ''' labels show a running total down to the cursor. When All is True, or there is no current
    ''' row, cRow stays Nothing and every row in the view is summed. The method also rewrites
    ''' btnShowDoc's caption for the current row.
    ''' </summary>
    Private Sub SumUptoLocation(Optional ByVal All As Boolean = False)

        ' The computing label is shown only past row 500 and only when it is not already visible;
        ' in every other case it is hidden, and it is hidden again at the end.
        If grdMainNoAutoSize.CurrentRowIndex > 500 AndAlso Not lblComputing.Visible Then
            lblComputing.Visible = True
        Else
            lblComputing.Visible = False
        End If

        If dsMain.AccBalanceReport.DefaultView.Count > 0 Then

            Dim cRow As AccWinData.dsReports.AccBalanceReportRow = Nothing
            If All = False AndAlso grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
                cRow = CType(CType(grdMainNoAutoSize.CurrentRow.DataBoundItem, Data.DataRowView).Row, AccWinData.dsReports.AccBalanceReportRow)
            End If

            ' A leaf account gets a caption naming the ledger for its level, and a parent gets a
            ' caption naming the next deeper balance level. The level comes from the number of
            ' hyphen-separated code segments, for example 12-5 has 2. Segment counts outside the
            ' listed cases leave only the prefix.
            If cRow IsNot Nothing AndAlso Common.IsAccountLeaf(cRow.AccCode) Then

                btnShowDoc.Text = "Enter: دفتر "

                Select Case cRow.AccCode.Split("-"c).Length
                    Case 1
                        btnShowDoc.Text += "كل"

                    Case 2
                        btnShowDoc.Text += "معین"

                    Case 3
                        btnShowDoc.Text += "تفصیلی"

                    Case 4
                        btnShowDoc.Text += "جزء"

                End Select
            ElseIf cRow IsNot Nothing Then

                btnShowDoc.Text = "Enter: تراز "
                Select Case cRow.AccCode.Split("-"c).Length
                    Case 1
                        btnShowDoc.Text += "معین"

                    Case 2
                        btnShowDoc.Text += "تفصیلی"

                    Case 3
                        btnShowDoc.Text += "جزء"

                End Select
            End If

            ' The sums are fields, not locals, because btnSaveList_Click reads them after this
            ' call.
            LastCreditSum = 0
            LastDebitSum = 0
            LastRemDebitSum = 0
            LastRemCreditSum = 0
            LastFirstCreditSum = 0
            LastFirstDebitSum = 0
            For Each rowView As Data.DataRowView In dsMain.AccBalanceReport.DefaultView
                Dim row As AccWinData.dsReports.AccBalanceReportRow = CType(rowView.Row, AccWinData.dsReports.AccBalanceReportRow)
                ' A row is added only when no row in the whole table, filtered or not, has a code
                ' that starts with this row's trimmed code followed by the marked hyphen. Rows
                ' that have child rows are therefore skipped.
                If dsMain.AccBalanceReport.Select("AccCode Like '" + row.AccCode.Trim + ChrW(&H202A) + "-" + ChrW(&H202B) + "%' ").Length = 0 Then

                    ' Debit and credit sums include the first-period amounts, while the remainder
                    ' sums use RemDebit and RemCredit as they are.
                    LastDebitSum += row.Debit + row.FirstDebit
                    LastCreditSum += row.Credit + row.FirstCredit
                    LastRemDebitSum += row.RemDebit
                    LastRemCreditSum += row.RemCredit

                    LastFirstDebitSum += row.FirstDebit
                    LastFirstCreditSum += row.FirstCredit


                End If

                ' A reference comparison ends the loop right after the current row has been
                ' processed, so rows below the cursor are never counted.
                If row Is cRow Then Exit For
            Next


            ' Rounds to 0 or 2 decimals according to the company's display setting; any other
            ' setting leaves the sums unrounded.
            If SharedData.AppConfig.Company.RialDecimal = AccConfigurationValues.CompanyInfo.DecimalShowType.NoDecimal Then
                LastDebitSum = Math.Round(LastDebitSum, 0)
                LastCreditSum = Math.Round(LastCreditSum, 0)
                LastRemDebitSum = Math.Round(LastRemDebitSum, 0)
                LastRemCreditSum = Math.Round(LastRemCreditSum, 0)

                LastFirstDebitSum = Math.Round(LastFirstDebitSum, 0)
                LastFirstCreditSum = Math.Round(LastFirstCreditSum, 0)

            ElseIf SharedData.AppConfig.Company.RialDecimal = AccConfigurationValues.CompanyInfo.DecimalShowType.TwoDecimal Then
                LastDebitSum = Math.Round(LastDebitSum, 2)
                LastCreditSum = Math.Round(LastCreditSum, 2)
                LastRemDebitSum = Math.Round(LastRemDebitSum, 2)
                LastRemCreditSum = Math.Round(LastRemCreditSum, 2)

                LastFirstDebitSum = Math.Round(LastFirstDebitSum, 2)
                LastFirstCreditSum = Math.Round(LastFirstCreditSum, 2)

            End If

            lblDebitSum.Value = LastDebitSum
            lblCreditSum.Value = LastCreditSum
            lblDebitRemSum.Value = LastRemDebitSum
            lblCreditRemSum.Value = LastRemCreditSum

            ' Only the larger side shows a net remainder. Example: debit 1500 and credit 1200 give
            ' lblDebitRem 300 and lblCreditRem 0. Equal sums fall to the Else branch, and both
            ' become 0.
            If LastDebitSum > LastCreditSum Then
                lblDebitRem.Value = LastDebitSum - LastCreditSum
                lblCreditRem.Value = 0
            Else
                lblCreditRem.Value = LastCreditSum - LastDebitSum
                lblDebitRem.Value = 0
            End If

            ' With this setting, any remainder of 2 or less is shown as 0, for example 1.5 becomes
            ' 0. This applies to whole values as well as fractions.
            If SharedData.AppConfig.Company.RialDecimalBalance = AccConfigurationValues.CompanyInfo.DecimalCutType.TwoDecimal Then
                If lblCreditRem.Value <= 2 Then lblCreditRem.Value = 0
                If lblDebitRem.Value <= 2 Then lblDebitRem.Value = 0

            End If

            lblComputing.Visible = False

        End If
    End Sub


    ''' <summary>
    ''' Stores the debit column's width as the shared number-column width and the code column's
    ''' width, then saves settings so the next opening can use them.
    ''' </summary>
    Private Sub BalanceShow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        My.Settings.NumberColumnWidth = dgcDebit.Width
        My.Settings.AccCodeColumnWidth = dgcCode.Width

        My.Settings.Save()

    End Sub

    Private Sub btnCloseSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

    ''' <summary>
    ''' Flips both panels together; the menu caption is chosen from pnlUp's new visibility.
    ''' </summary>
    Private Sub miShowFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShowFull.Click
        pnlUp.Visible = Not pnlUp.Visible
        pnlDown.Visible = Not pnlDown.Visible
        miShowFull.Text = IIf(pnlUp.Visible, "نمایش تمام صفحه لیست", "نمایش عادی لیست")

    End Sub

    Private Sub miSaveExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSaveExcel.Click
        btnSaveList_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Copying the text raises txtSearch.TextChanged, so the second box filters through the same
    ''' handler.
    ''' </summary>
    Private Sub txtSearch2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch2.TextChanged
        txtSearch.Text = txtSearch2.Text
    End Sub

    ''' <summary>
    ''' Hiding the selection-sum panel clears any filter, including a search filter, and resets the
    ''' show-selected caption to its unfiltered text.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        If pnlSelectionSum.Visible = False Then
            If dsMain.AccBalanceReport.DefaultView.RowFilter <> "" Then
                dsMain.AccBalanceReport.DefaultView.RowFilter = ""
                btnShowSelected.Text = "انتخاب شده‌ها"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads only when a balance form has been assigned, since LoadData depends on it.
    ''' </summary>
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click, btnReload2.Click
        If _BalanceForm IsNot Nothing Then
            LoadData()
        End If
    End Sub

    Private Sub btnShowSellfactor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSellfactor.Click
        lvShowSellfactor.Visible = Not lvShowSellfactor.Visible
    End Sub

    ''' <summary>
    ''' Items 1 to 10 are individual flags, item 0 checks all of them, item 11 clears all of them,
    ''' and item 12 is an extra flag outside that group. Each assignment here that changes a check
    ''' state raises ItemChecked again, so the handler re-enters before this pass finishes.
    ''' </summary>
    Private Sub lvShowSellfactor_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvShowSellfactor.ItemChecked

        If lvShowSellfactor.Items(11) IsNot Nothing Then
            If e.Item.Index = 0 AndAlso e.Item.Checked Then
                lvShowSellfactor.Items(1).Checked = True
                lvShowSellfactor.Items(2).Checked = True
                lvShowSellfactor.Items(3).Checked = True
                lvShowSellfactor.Items(4).Checked = True
                lvShowSellfactor.Items(5).Checked = True
                lvShowSellfactor.Items(6).Checked = True
                lvShowSellfactor.Items(7).Checked = True
                lvShowSellfactor.Items(8).Checked = True
                lvShowSellfactor.Items(9).Checked = True
                lvShowSellfactor.Items(10).Checked = True

                lvShowSellfactor.Items(11).Checked = False

            ElseIf e.Item.Index = 11 AndAlso e.Item.Checked Then
                lvShowSellfactor.Items(0).Checked = False
                lvShowSellfactor.Items(1).Checked = False
                lvShowSellfactor.Items(2).Checked = False
                lvShowSellfactor.Items(3).Checked = False
                lvShowSellfactor.Items(4).Checked = False
                lvShowSellfactor.Items(5).Checked = False
                lvShowSellfactor.Items(6).Checked = False
                lvShowSellfactor.Items(7).Checked = False
                lvShowSellfactor.Items(8).Checked = False
                lvShowSellfactor.Items(9).Checked = False

                lvShowSellfactor.Items(10).Checked = False

            ElseIf e.Item.Checked AndAlso e.Item.Index < 11 Then
                lvShowSellfactor.Items(11).Checked = False
            ElseIf e.Item.Index < 11 Then
                lvShowSellfactor.Items(0).Checked = False
            End If

            ' Item n from 1 to 10 sets bit 2^(n-1). Example: items 1 and 3 checked give 1 Or 4 =
            ' 5, and all ten give 1023.
            Dim SumDigit As Int32 = 0
            If lvShowSellfactor.Items(1).Checked Then SumDigit = SumDigit Or 1
            If lvShowSellfactor.Items(2).Checked Then SumDigit = SumDigit Or 2
            If lvShowSellfactor.Items(3).Checked Then SumDigit = SumDigit Or 4
            If lvShowSellfactor.Items(4).Checked Then SumDigit = SumDigit Or 8
            If lvShowSellfactor.Items(5).Checked Then SumDigit = SumDigit Or 16
            If lvShowSellfactor.Items(6).Checked Then SumDigit = SumDigit Or 32
            If lvShowSellfactor.Items(7).Checked Then SumDigit = SumDigit Or 64
            If lvShowSellfactor.Items(8).Checked Then SumDigit = SumDigit Or 128
            If lvShowSellfactor.Items(9).Checked Then SumDigit = SumDigit Or 256
            If lvShowSellfactor.Items(10).Checked Then SumDigit = SumDigit Or 512

            ' Item 0 and item 11 are then set from the bit sum, so they always agree with the
            ' individual items: 0 checks item 11, 1023 checks item 0, and any other sum unchecks
            ' both.
            If SumDigit = 0 Then
                lvShowSellfactor.Items(11).Checked = True
            ElseIf SumDigit = 1023 Then
                lvShowSellfactor.Items(0).Checked = True
            Else
                lvShowSellfactor.Items(11).Checked = False
                lvShowSellfactor.Items(0).Checked = False
            End If

            ' Item 12 adds bit 1024 only after the all/none decision, so it never affects items 0
            ' or 11. The label holds the resulting number.
            If lvShowSellfactor.Items(12).Checked Then SumDigit = SumDigit Or 1024
            lblShowSellfactorFlags.Text = SumDigit

        End If

    End Sub


    ''' <summary>
    ''' LastGroupBy keeps the sort from the previous call. With Shift held, a column that already
    ''' appears in that sort has its direction flipped in place. Otherwise the previous sort is put
    ''' in front of the new one, or after it when Ctrl is also held. Example: previous AccCode, then
    ''' a Shift-click on Title gives AccCode, Title. Without Shift the sort is left as the grid set
    ''' it, and a hint label is shown.
    ''' </summary>
    Private Sub grdMain_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainNoAutoSize.Sorted
        Static LastGroupBy As String = ""
        If My.Computer.Keyboard.ShiftKeyDown Then
            If LastGroupBy <> "" Then
                ' When the new sort already contains the whole previous sort, nothing is merged.
                If dsMain.AccBalanceReport.DefaultView.Sort.IndexOf(LastGroupBy) < 0 Then
                    If LastGroupBy.Contains(dsMain.AccBalanceReport.DefaultView.Sort) Then
                        If LastGroupBy.Contains(", " + dsMain.AccBalanceReport.DefaultView.Sort + ",") Then
                            dsMain.AccBalanceReport.DefaultView.Sort = LastGroupBy.Replace(", " + dsMain.AccBalanceReport.DefaultView.Sort + ",", " ," + dsMain.AccBalanceReport.DefaultView.Sort + " DESC,")
                        ElseIf LastGroupBy.Contains(", " + dsMain.AccBalanceReport.DefaultView.Sort + " DESC,") Then
                            dsMain.AccBalanceReport.DefaultView.Sort = LastGroupBy.Replace(", " + dsMain.AccBalanceReport.DefaultView.Sort + " DESC,", ", " + dsMain.AccBalanceReport.DefaultView.Sort + ",")
                        ElseIf LastGroupBy.Contains(dsMain.AccBalanceReport.DefaultView.Sort + ",") Then
                            dsMain.AccBalanceReport.DefaultView.Sort = LastGroupBy.Replace(dsMain.AccBalanceReport.DefaultView.Sort + ",", dsMain.AccBalanceReport.DefaultView.Sort + " DESC,")
                        ElseIf LastGroupBy.Contains(dsMain.AccBalanceReport.DefaultView.Sort + " DESC,") Then
                            dsMain.AccBalanceReport.DefaultView.Sort = LastGroupBy.Replace(dsMain.AccBalanceReport.DefaultView.Sort + " DESC,", dsMain.AccBalanceReport.DefaultView.Sort + ",")
                        ElseIf LastGroupBy.EndsWith(", " + dsMain.AccBalanceReport.DefaultView.Sort) Then
                            dsMain.AccBalanceReport.DefaultView.Sort = LastGroupBy.Replace(", " + dsMain.AccBalanceReport.DefaultView.Sort, ", " + dsMain.AccBalanceReport.DefaultView.Sort + " DESC")
                        ElseIf LastGroupBy.EndsWith(", " + dsMain.AccBalanceReport.DefaultView.Sort + " DESC") Then
                            dsMain.AccBalanceReport.DefaultView.Sort = LastGroupBy.Replace(", " + dsMain.AccBalanceReport.DefaultView.Sort + " DESC", ", " + dsMain.AccBalanceReport.DefaultView.Sort)
                        End If

                    Else
                        If My.Computer.Keyboard.CtrlKeyDown Then
                            dsMain.AccBalanceReport.DefaultView.Sort += ", " + LastGroupBy
                        Else
                            dsMain.AccBalanceReport.DefaultView.Sort = LastGroupBy + ", " + dsMain.AccBalanceReport.DefaultView.Sort
                        End If
                    End If
                End If
            End If
            lblShift.Visible = False
        Else
            lblShift.Visible = True
        End If

        ' Records whatever sort is now in effect, merged or not, for the next click.
        LastGroupBy = dsMain.AccBalanceReport.DefaultView.Sort
    End Sub

    ''' <summary>
    ''' The label is hidden by drawing its text in its background color; a double-click switches
    ''' between that and gold.
    ''' </summary>
    Private Sub lblShowSellfactorFlags_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowSellfactorFlags.DoubleClick
        If lblShowSellfactorFlags.ForeColor = lblShowSellfactorFlags.BackColor Then
            lblShowSellfactorFlags.ForeColor = Color.Gold
        Else
            lblShowSellfactorFlags.ForeColor = lblShowSellfactorFlags.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Clears and disposes the report table and drops dsMain, so no handler may use dsMain after
    ''' the form has closed.
    ''' </summary>
    Private Sub me_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If dsMain IsNot Nothing AndAlso dsMain.AccBalanceReport IsNot Nothing Then
            dsMain.AccBalanceReport.Clear()
            dsMain.AccBalanceReport.Dispose()
            dsMain.Clear()
            dsMain = Nothing
        End If
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        grdMainNoAutoSize.SelectAll()
    End Sub

    Private Sub btnUnSelectAll2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnselectAll2.Click
        grdMainNoAutoSize.UnSelectAll()
    End Sub

    Private Sub btnSelectRev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectRev.Click
        grdMainNoAutoSize.ReverseSelected()
    End Sub

    ''' <summary>
    ''' Saved, loaded and cleared selections are keyed by database name concatenated with the
    ''' current user's ID, so each user keeps separate selections per database.
    ''' </summary>
    Private Sub btnSaveSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveSelect.Click
        grdMainNoAutoSize.SaveSelected(SharedData.MainConnection.Database & PublicValues.CurUser.ID)
    End Sub

    Private Sub btnLoadSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadSelect.Click
        grdMainNoAutoSize.LoadSelected(SharedData.MainConnection.Database & PublicValues.CurUser.ID)
    End Sub

    Private Sub btnClearSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearSelect.Click
        ' Any answer other than Yes leaves the stored selections untouched.
        If AzMsgBox.Show(
            "با این عمل، وضعیت انتخاب‌های این لیست <B><BLU>برای کلیه وضعیت‌های گزارش‌گیری</BLU></B> در این سیستم حذف می‌شوند." + vbCrLf + vbCrLf _
            + "<B><RED>آیا می‌خواهید ادامه دهید؟</RED></B>" _
            , "دقت نمایید", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then

            Exit Sub
        End If

        grdMainNoAutoSize.ClearSelected(SharedData.MainConnection.Database & PublicValues.CurUser.ID)
    End Sub


End Class
