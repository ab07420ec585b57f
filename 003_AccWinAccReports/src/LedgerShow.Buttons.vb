' Button, key and grid handlers for a ledger view whose rows come from dsMain.AccDocumentGoods and
' are shown in grdMainNoAutoSize. Most handlers first check that the view has rows and the grid
' has a current row, then map the grid's current index back to a typed row through DefaultView, so
' any sort or filter on the view is respected. From that row they open detail dialogs, raise
' ShowDocument, or open an account and goods info form built from the selections on _LedgerForm.
' The search handler either filters the same DefaultView or selects matching rows, and the print
' handler collects titles, date labels and sort order from _LedgerForm or _SearchForm before
' passing the table to LedgerPrint.
Imports FenletorLib, AccWin.AccTools, System.ComponentModel, AccWinData
Partial Public Class LedgerShow
    Inherits AccWin.AccTools.BaseFormRad

    ''' <summary>
    ''' Opens a dialog with details for the grid's current row, placed at the screen height of that
    ''' row so it appears just over it. With UseCombinedReports it uses ShowDocItem2 with text
    ''' fields; otherwise it uses ShowDocItem with only the row's ItemID.
    ''' </summary>
    Private Sub ShowItem()
        ' The three checks keep DefaultView(CurrentRowIndex) from being read on an empty view or
        ' with no current row; the same guard is repeated in btnShowDoc_Click and btnGoods_Click.
        If dsMain.AccDocumentGoods.DefaultView.Count > 0 AndAlso Me.grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            ' Indexing DefaultView rather than the table makes the row match what the grid shows
            ' after sorting or filtering.
            Dim Row As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.DefaultView(grdMainNoAutoSize.CurrentRowIndex).Row
            If AccToolsSettings.UseCombinedReports Then
                Dim frm As New ShowDocItem2
                frm.Left = Me.Left + Me.DesktopLocation.X + 6
                frm.Width = Me.Width
                ' Converts the top of the current row's first cell from form coordinates to a
                ' screen Y, so the dialog's Top lines up with the selected row.
                frm.Top = Me.PointToScreen(New Point(1, Me.grdMainNoAutoSize.GetCellDisplayRectangle(0, Me.grdMainNoAutoSize.CurrentRowIndex, True).Top)).Y
                ' Builds the account code from up to four levels, each trimmed and joined with
                ' Common.CodeSeparator. Null levels are skipped, so Total "1" and Detail1 "5" with
                ' Control null give "1", separator, "5". If TotalCode is null but a later level is
                ' not, the result starts with a separator.
                Dim strCode = String.Empty
                If Not Row.IsTotalCodeNull Then
                    strCode = Row.TotalCode.Trim
                End If
                If Not Row.IsControlCodeNull Then
                    strCode &= Common.CodeSeparator & Row.ControlCode.Trim
                End If
                If Not Row.IsDetailCode1Null Then
                    strCode &= Common.CodeSeparator & Row.DetailCode1.Trim
                End If
                If Not Row.IsDetailCode2Null Then
                    strCode &= Common.CodeSeparator & Row.DetailCode2.Trim
                End If
                frm.ShowDialog(Row.SysName, Row.AccTitle, strCode, Row.Description)
            Else
                Dim frm As New ShowDocItem
                If Me.ParentForm IsNot Nothing Then
                    frm.Left = Me.Left + Me.ParentForm.DesktopLocation.X
                End If
                frm.Left = Me.Left + 30 + If(Me.ParentForm IsNot Nothing, Me.ParentForm.DesktopLocation.X, 0)
                frm.Width = Me.Width - 30
                frm.Top = Me.PointToScreen(New Point(1, Me.grdMainNoAutoSize.GetCellDisplayRectangle(0, Me.grdMainNoAutoSize.CurrentRowIndex, True).Top)).Y
                ' In this branch the dialog gets only the item ID and reads its own data, unlike
                ' ShowDocItem2, which gets the texts directly.
                frm.ShowDialog(Row.ItemID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter on the grid does the same as the Show Document button.
    ''' </summary>
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdMainNoAutoSize.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Lets the grid handle the key first; only keys it leaves unhandled are used here, with Left
    ''' or Right opening the item dialog and Escape closing the form.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If Not e.Handled Then
            grdMainNoAutoSize.azDataGridViw_KeyDown(sender, e)
            If Not e.Handled Then
                Select Case e.KeyCode
                    Case Keys.Left, Keys.Right
                        ShowItem()

                    Case Keys.Escape
                        Me.Close()
                        e.Handled = True
                End Select
            End If
        End If
        ' BypassKey is set on every key press, whether the key was consumed or not.
        BypassKey = e.Handled
    End Sub

    ''' <summary>
    ''' Does nothing when UseCombinedReports is on, and also skips rows whose ID is zero or
    ''' negative. Otherwise it raises ShowDocument for the listener to open the document.
    ''' </summary>
    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If Not AccToolsSettings.UseCombinedReports Then
            If dsMain.AccDocumentGoods.DefaultView.Count > 0 AndAlso Me.grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
                Dim Row As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.DefaultView(grdMainNoAutoSize.CurrentRowIndex).Row
                If Row.ID > 0 Then
                    ' A row with Flags equal to 9990 is opened as SellFactor; any other value
                    ' opens as Documnet.
                    Dim x As LedgerShow.ShowDocEvent.FormType = IIf(Row.Flags = 9990, LedgerShow.ShowDocEvent.FormType.SellFactor, LedgerShow.ShowDocEvent.FormType.Documnet)
                    ' With no ledger form, or in detailed mode, the item ID is passed so the
                    ' listener can move to that item; in other modes 0 is passed with the document
                    ' ID.
                    If _LedgerForm Is Nothing OrElse _LedgerForm.rbDetailed.Checked Then
                        RaiseEvent ShowDocument(Me, New ShowDocEvent(Row.ID, Row.ItemID, x))
                    Else
                        RaiseEvent ShowDocument(Me, New ShowDocEvent(Row.ID, 0, x))
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the grid a synthetic Insert key, so selecting by button follows the same path as
    ''' pressing Insert in the grid.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Me.grdMainNoAutoSize.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    ''' <summary>
    ''' Builds a DataTable filter from the LedgerSearch dialog. Each checked criterion is ANDed onto
    ''' the neutral " 0=0 ", so any mix of criteria still gives a valid expression.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Using frm As New LedgerSearch
            With frm
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim strFilter As String = " 0=0 "
                    ' The description is normalised by Language.StandardText using the digit shape
                    ' setting, and written back to the box before the filter is built from it.
                    .txtDescription.Text = Language.StandardText(.txtDescription.Text.Trim, True, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If .txtDescription.Text.Trim <> "" Then
                        If .cbSearchFromStart.Checked Then
                            ' Single quotes are doubled so the description stays inside the LIKE
                            ' literal, and wildcards and brackets match as themselves. With
                            ' "search from start", the pattern has only a trailing wildcard.
                            strFilter &= " AND Description like '" & EscapeLike(.txtDescription.Text) & "%'"
                        Else
                            ' Without "search from start" the text may occur anywhere, so
                            ' wildcards go on both sides.
                            strFilter &= " AND Description like '%" & EscapeLike(.txtDescription.Text) & "%'"
                        End If
                    End If
                    If .cbByNumber.Checked Then
                        ' Both bounds are inclusive, so a range from 10 to 10 matches only
                        ' document 10.
                        strFilter &= " AND Number >= " & .txtNumFrom.Value & " AND Number <= " & .txtNumTo.Value
                    End If
                    If .cbByDate.Checked Then
                        ' Dates are written with invariant MM/dd/yyyy between # signs, the literal
                        ' form DataTable expressions expect. The upper bound adds 23:59:59 so rows
                        ' at any time on the last day still match.
                        strFilter &= " AND DocDate >= #" _
                               & .txtDateFrom.DateValue.GeorgianValue.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) _
                               & "# AND DocDate <= #" _
                               & .txtDateTo.DateValue.GeorgianValue.ToString("MM/dd/yyyy 23:59:59", System.Globalization.CultureInfo.InvariantCulture) _
                               & "#"
                    End If
                    ' A row matches when either its Debit or its Credit lies in the inclusive
                    ' range; the outer brackets keep the OR from escaping the preceding ANDs.
                    If .cbByValue.Checked Then
                        strFilter &= " AND ((Debit >= " & .txtValueFrom.Value & " AND Debit <=" & .txtValueTo.Value
                        strFilter &= ") OR (Credit >= " & .txtValueFrom.Value & " AND Credit <=" & .txtValueTo.Value & "))"
                    End If
                    ' " 0=0 " is exactly 5 characters, so a length of 5 or less means no criterion
                    ' was added, and the filter becomes empty.
                    If strFilter.Length <= 5 Then strFilter = String.Empty
                    ' With SearchSelect the view is not filtered; matching rows are only selected
                    ' in the grid, and an empty filter clears the selection. Without it, the
                    ' filter becomes the view's RowFilter, and an empty string shows every row
                    ' again.
                    If SharedData.AppConfig.Global.SearchSelect Then
                        If strFilter <> String.Empty Then
                            Dim rows As DataRow() = dsMain.AccDocumentGoods.Select(strFilter)
                            For Each row As dsReports.AccDocumentGoodsRow In rows
                                grdMainNoAutoSize.SelectRow(row, True)
                            Next
                        Else
                            grdMainNoAutoSize.UnSelectAll()
                        End If
                    Else
                        dsMain.AccDocumentGoods.DefaultView.RowFilter = strFilter
                    End If

                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Opens AccountInfo for the accounts chosen on _LedgerForm, filling four parallel ID arrays
    ''' (total, control, detail 1, detail 2). A slot stays 0 where a level is not chosen. Nothing is
    ''' shown when the ledger form's main account has no selection.
    ''' </summary>
    Private Sub btnGoods_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGoods.Click
        If dsMain.AccDocumentGoods.DefaultView.Count > 0 AndAlso Me.grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then

            ' VB array bounds are upper indexes, so MinLimit 0 gives one slot. In non-normal mode,
            ' AccForm.Count of 3 gives MinLimit 2 and three slots, and a count of 0 is clamped to
            ' one slot.
            Dim MinLimit As Integer
            MinLimit = 0
            If Not _LedgerForm.rbTypeNormal.Checked Then
                MinLimit = _LedgerForm.AccForm.Count - 1
                If MinLimit < 0 Then MinLimit = 0
            End If
            Dim TotalID(MinLimit) As Long
            Dim ControlID(MinLimit) As Long
            Dim DetailID1(MinLimit) As Long
            Dim DetailID2(MinLimit) As Long

            Dim frm As New AccountInfo
            ' Places the form at the screen Y of the current row's top edge.
            frm.Top = Me.PointToScreen(New Point(1, Me.grdMainNoAutoSize.GetCellDisplayRectangle(0, Me.grdMainNoAutoSize.CurrentRowIndex, True).Top)).Y - 0
            If _LedgerForm.acAccount.SelectedRow IsNot Nothing Then
                ' Normal mode takes all four level IDs from the single selected account row.
                If _LedgerForm.rbTypeNormal.Checked Then
                    With CType(_LedgerForm.acAccount.SelectedRow, dsAccounts.AccListRow)
                        TotalID(0) = .TotalID
                        ControlID(0) = .ControlID
                        DetailID1(0) = .DetailID1
                        DetailID2(0) = .DetailID2
                    End With
                ElseIf _LedgerForm.AccForm.Count > 0 Then
                    Dim i As Integer = 0
                    For Each cControl As Control In _LedgerForm.AccForm.Controls
                        If cControl.GetType Is GetType(AccAccountFull) Then
                            Dim acControl As AccAccountFull = cControl
                            If acControl.SelectedRow IsNot Nothing Then
                                Select Case _LedgerForm.Type
                                    Case AccTypes.BookType.Total
                                        TotalID(i) = CLng(acControl.SelectedRow("ID"))
                                    Case AccTypes.BookType.Control
                                        ControlID(i) = CLng(acControl.SelectedRow("ID"))
                                    Case AccTypes.BookType.Detail1
                                        DetailID1(i) = CLng(acControl.SelectedRow("ID"))
                                    Case AccTypes.BookType.Detail2
                                        DetailID2(i) = CLng(acControl.SelectedRow("ID"))
                                End Select

                                i += 1
                            End If
                        End If
                    Next
                Else
                    TotalID(0) = 0
                    ControlID(0) = 0
                    DetailID1(0) = 0
                    DetailID2(0) = 0
                    Select Case _LedgerForm.Type
                        Case AccTypes.BookType.Total
                            TotalID(0) = CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                        Case AccTypes.BookType.Control
                            ControlID(0) = CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                        Case AccTypes.BookType.Detail1
                            DetailID1(0) = CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                        Case AccTypes.BookType.Detail2
                            DetailID2(0) = CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                    End Select
                End If

                frm.acAccount.SelectedRow = _LedgerForm.acAccount.SelectedRow
                ' The goods type filter is passed as four level IDs from its selected row, or as
                ' four zeros when none is selected.
                If _LedgerForm.acGoodsType.SelectedRow Is Nothing Then
                    frm.ShowDialog(TotalID, ControlID, DetailID1, DetailID2, 0, 0, 0, 0, DocIDs)
                Else
                    With CType(_LedgerForm.acGoodsType.SelectedRow, dsAccounts.AccListRow)
                        frm.ShowDialog(TotalID, ControlID, DetailID1, DetailID2, .TotalID, .ControlID, .DetailID1, .DetailID2, DocIDs)
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up PrinterOptions from stored settings, and when confirmed builds the title, account
    ''' and date header texts before passing the table to LedgerPrint.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frmPrint As New PrinterOptions()
        With frmPrint
            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .gbPrintRegion.Enabled = True
            .gbSortOn.Enabled = True
            ' ReportPaperOrient values 1, 2 and 3 map to A4 portrait, A5 portrait and A6; any
            ' other value keeps the dialog's default paper.
            Select Case AccToolsSettings.ReportPaperOrient
                Case 1
                    .Paper = PrinterOptions.PaperType.A4Portrait
                Case 2
                    .Paper = PrinterOptions.PaperType.A5Portrait
                Case 3
                    .Paper = PrinterOptions.PaperType.A6
            End Select
            ' A visible selection-sum panel is taken to mean rows are selected, so printing the
            ' selection is preselected.
            If pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If

            ' Journal books use the daily fixed-rows setting; all other books, and the case with
            ' no ledger form, use the ledger one.
            Dim DailyRowsFixed As Boolean = False
            If _LedgerForm IsNot Nothing AndAlso _LedgerForm.Type = AccTypes.BookType.Journal Then
                DailyRowsFixed = SharedData.AppConfig.Global.LedgerDailyRowsFixed
            Else
                DailyRowsFixed = SharedData.AppConfig.Global.LedgerRowsFixed
            End If
            ' With fixed rows, multi-line printing is turned off; fewer than 20 rows per page also
            ' switches the paper to A5 portrait.
            If DailyRowsFixed Then
                .MultiLine = False
                If SharedData.AppConfig.Global.LedgerDailyRows < 20 Then
                    .Paper = PrinterOptions.PaperType.A5Portrait
                End If
            End If
            ' Row numbers on the page and alternate row backgrounds are not allowed together.
            ' Alternate backgrounds are turned off, and the dialog shows a note explaining this.
            If SharedData.AppConfig.Global.BookShowRowInPage AndAlso .UseAlternate Then
                .UseAlternate = False
                .Note = "توجه: انتخاب همزمان «استفاده از زمینه متفاوت برای سطرهای زوج و فرد» و «نمایش ردیف در صفحه» مشکلاتی دارد. لذا گزینه مذکور از انتخاب خارج شده است."
            End If
            If .ShowDialog = DialogResult.OK Then

                Dim frmLedger As New LedgerPrint()
                Dim StrTitle As String = String.Empty
                Dim StrDateFrom As String = String.Empty
                Dim StrDateTo As String = String.Empty
                Dim StrAccTitle As String = String.Empty
                Dim StrAccCode As String = String.Empty
                ' Header texts come from the ledger form unless a search form is set; search
                ' results get only a title, with blank account and date labels.
                If _SearchForm Is Nothing Then
                    With _LedgerForm
                        Select Case .Type
                            Case AccTypes.BookType.Total
                                StrTitle = "دفتــــــــر كـــــــــل"
                                ' With several accounts, the titles and codes of controls 1 to 14
                                ' are each prefixed with a three-character separator (space,
                                ' letter, space). Substring(Math.Min(3, length)) then drops the
                                ' first separator, so accounts A and B give "A و B". Math.Min
                                ' keeps an empty result from throwing.
                                If .AccForm.Count > 1 Then
                                    StrAccTitle = ""
                                    StrAccCode = ""
                                    For i As Integer = 1 To 14 'غیر از صفر
                                        If .AccForm.acControls(i).SelectedRow IsNot Nothing Then
                                            With .AccForm.acControls(i)
                                                StrAccTitle &= " و " & .SelectedRow("Title")
                                                StrAccCode &= " و " & .SelectedRow("Code")
                                            End With
                                        End If
                                    Next i
                                    StrAccTitle = "حساب كل:" & StrAccTitle.Substring(Math.Min(3, StrAccTitle.Length))
                                    StrAccCode = "كد حساب:" & StrAccCode.Substring(Math.Min(3, StrAccCode.Length))
                                Else
                                    StrAccTitle = "نـام حساب كــل:"
                                    StrAccCode = "كـد حساب كــل:"
                                    If .acAccount.SelectedRow IsNot Nothing Then
                                        StrAccTitle &= .acAccount.SelectedRow("Title")
                                        StrAccCode &= .acAccount.SelectedRow("Code")
                                    End If
                                End If
                            ' Control, Detail1 and Detail2 books build their headers in the same
                            ' way as Total books, differing only in the label texts.
                            Case AccTypes.BookType.Control
                                StrTitle = "دفتــــــــر مـعـیـــــن"
                                If .AccForm.Count > 1 Then
                                    StrAccTitle = ""
                                    StrAccCode = ""
                                    For i As Integer = 1 To 14 'غیر از صفر
                                        If .AccForm.acControls(i).SelectedRow IsNot Nothing Then
                                            With .AccForm.acControls(i)
                                                StrAccTitle &= " و " & .SelectedRow("Title")
                                                StrAccCode &= " و " & .SelectedRow("Code")
                                            End With
                                        End If
                                    Next i
                                    StrAccTitle = "حساب معین:" & StrAccTitle.Substring(Math.Min(3, StrAccTitle.Length))
                                    StrAccCode = "كد حساب:" & StrAccCode.Substring(Math.Min(3, StrAccCode.Length))
                                Else
                                    StrAccTitle = "نـام حساب معین:"
                                    StrAccCode = "كـد حساب معین:"
                                    If .acAccount.SelectedRow IsNot Nothing Then
                                        StrAccTitle &= .acAccount.SelectedRow("Title")
                                        StrAccCode &= .acAccount.SelectedRow("Code")
                                    End If
                                End If
                            Case AccTypes.BookType.Detail1
                                StrTitle = "دفتــــــــر تفصیــــلی"
                                If .AccForm.Count > 1 Then
                                    StrAccTitle = ""
                                    StrAccCode = ""
                                    For i As Integer = 1 To 14 'غیر از صفر
                                        If .AccForm.acControls(i).SelectedRow IsNot Nothing Then
                                            With .AccForm.acControls(i)
                                                StrAccTitle &= " و " & .SelectedRow("Title")
                                                StrAccCode &= " و " & .SelectedRow("Code")
                                            End With
                                        End If
                                    Next i
                                    StrAccTitle = "حساب تفصیلی:" & StrAccTitle.Substring(Math.Min(3, StrAccTitle.Length))
                                    StrAccCode = "كد حساب:" & StrAccCode.Substring(Math.Min(3, StrAccCode.Length))
                                Else
                                    StrAccTitle = "نـام حساب تفصیلی:"
                                    StrAccCode = "كـد حساب تفصیلی:"
                                    If .acAccount.SelectedRow IsNot Nothing Then
                                        StrAccTitle &= .acAccount.SelectedRow("Title")
                                        StrAccCode &= .acAccount.SelectedRow("Code")
                                    End If
                                End If
                            Case AccTypes.BookType.Detail2
                                StrTitle = "دفتــر تفصیلی در تفصیلی"
                                If .AccForm.Count > 1 Then
                                    StrAccTitle = ""
                                    StrAccCode = ""
                                    For i As Integer = 1 To 14 'غیر از صفر
                                        If .AccForm.acControls(i).SelectedRow IsNot Nothing Then
                                            With .AccForm.acControls(i)
                                                StrAccTitle &= " و " & .SelectedRow("Title")
                                                StrAccCode &= " و " & .SelectedRow("Code")
                                            End With
                                        End If
                                    Next i
                                    StrAccTitle = "حساب تفصیلی:" & StrAccTitle.Substring(Math.Min(3, StrAccTitle.Length))
                                    StrAccCode = "كد حساب:" & StrAccCode.Substring(Math.Min(3, StrAccCode.Length))
                                Else
                                    StrAccTitle = "نـام حساب تفصیلی:"
                                    StrAccCode = "كـد حساب تفصیلی:"
                                    If .acAccount.SelectedRow IsNot Nothing Then
                                        StrAccTitle &= .acAccount.SelectedRow("Title")
                                        StrAccCode &= .acAccount.SelectedRow("Code")
                                    End If
                                End If
                            ' Journal books set only a title, so their account labels stay empty.
                            Case AccTypes.BookType.Journal
                                StrTitle = "دفتــــــــر روزنــامه"
                        End Select

                        ' Date and all-records modes print both dates, formatted by the company's
                        ' solar-date and century settings. End-date mode prints bare labels, and
                        ' any other mode prints the document number range.
                        If .rbByDate.Checked OrElse .rbByAll.Checked Then
                            StrDateFrom = "از تاریخ: " & .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                            StrDateTo = "تا تاریخ: " & .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                        ElseIf .rbByEndDate.Checked Then
                            StrDateFrom = "از سررسید:"
                            StrDateTo = "تا سررسید:"
                        Else
                            StrDateFrom = "از سند:" & .txtDocFrom.Value
                            StrDateTo = "تا سند:" & .txtDocTo.Value
                        End If
                    End With
                Else
                    With _SearchForm
                        StrTitle = "نتیجه جستجو در اسناد"
                        StrAccTitle = ""
                        StrAccCode = ""
                        StrDateFrom = ""
                        StrDateTo = ""
                    End With
                End If

                ' The default sort is chronological, then by number, show order and item. In
                ' end-date mode EndDate comes first. This sort stays on the shared DefaultView
                ' after printing.
                If frmPrint.rbSortAsDefault.IsChecked Then
                    If _LedgerForm IsNot Nothing AndAlso _LedgerForm.rbByEndDate.Checked Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = "[EndDate],[DocDate], [Number], [ShowOrder], [ItemID]"
                    Else
                        dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [ShowOrder], [ItemID]"
                    End If

                End If

                ' Each ledger form flag is tested together with a not-Nothing check, so printing
                ' from search results passes False for uncombined, end-date display and end-date
                ' mode.
                frmLedger.ShowReport(StrTitle, dsMain.AccDocumentGoods, StrDateFrom, StrDateTo, StrAccTitle, StrAccCode, frmPrint, SumCreditPrev, SumDebitPrev, Me.MdiParent, _LedgerForm IsNot Nothing AndAlso _LedgerForm.rbTypeUnCombined.Checked, _LedgerForm IsNot Nothing AndAlso _LedgerForm.cbShowEndDate.Checked, _LedgerForm IsNot Nothing AndAlso _LedgerForm.rbByEndDate.Checked, txtDescription.Text)
            End If
        End With
    End Sub

    Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub
End Class
