' Turns the ledger grid's selected rows into a weighted-mean table for cheques and orders, and
' handles the grid's filter, search, navigation, order-status, confirmation-saving and export
' commands. It also computes the running balance and the totals shown under the grid. Everything
' works on dsMain.AccDocumentGoods through its DefaultView, so filters set by the search box and
' the show-selected button decide which rows the balance, total and confirmation loops visit.
' SumUptoLocation fills the LastCreditSum, LastDebitSum, LastFirstCreditSum and LastFirstDebitSum
' fields, and btnSaveList reads them right after calling it.
Imports System.Windows.Forms
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class LedgerShow
    Inherits AccWin.AccTools.BaseFormRad

#Region "راس گیری خط اعتبار"


    Private Sub btnWeightedMean_Click(sender As Object, e As EventArgs) Handles btnWeightedMean.Click
        ' Because it is Static, the dialog object outlives the click. Once its RepeatSelection is
        ' set, the choice made once is reused for every later sell-factor row in this and later
        ' clicks, and the dialog is not shown again.
        Static sel As SelectSellFactorMeanDateType = Nothing
        Dim DestID As Short
        Dim DestNumber As Long
        Dim Start As Short
        Dim SellTime, BuyTime, SellTimeType, BuyTimeType As Short
        Dim SourceObjectID As Long
        Dim SourceType As Document.RelatedObjectType
        Dim DestDate As PersianDate
        Dim ds As New dsReports.AccChequeWeightedMeanDataTable

        ' One PersianDate object serves every row. Each case below assigns it, or hands it to the
        ' cheque lookup with a fallback, before the row is added, so each new row reads the value
        ' set for its own item.
        DestDate = New PersianDate(Now.Date)

        ' Select("Selected") is evaluated in both tests. For example, 1001 selected rows stop here
        ' with a message, 500 ask for confirmation, and 300 or fewer go straight on.
        If dsMain.AccDocumentGoods.Select("Selected").Length > 1000 Then
            AzMsgBox.Show("تعداد بیش از 1000 قلم برای راس گیری، به دلیل زمان‌بر بودن امکان ندارد!")
            Exit Sub
        ElseIf dsMain.AccDocumentGoods.Select("Selected").Length > 300 Then
            If AzMsgBox.Show("تعداد بیش از 300 قلم برای راس گیری، زمان زیادی خواهد برد!" & vbNewLine & vbNewLine & "آیا ادامه می‌دهید و منتظر می‌مانید؟", "توجه نمایید", MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Exit Sub
            End If
        End If
        ' The wait message is shown only after the count checks pass, so the early exits above
        ' leave nothing to hide.
        WaitMessage.Show("در حال محاسبات", "")

        ' The three lookup objects are shared by every row of the loop and disposed when the
        ' result form has been shown.
        Using Doc As New Document, s As New SellFactor, c As New Chicken

            ' With no row selected in the grid, ds stays empty but the result form is still opened
            ' with it.
            If grdMainNoAutoSize.IsAnySelected Then

                For Each dsAccDocumentGoodsRow As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods.Select("Selected")
                    ' Lets the window process pending messages between items, which matters on the
                    ' long runs the limits above allow.
                    Application.DoEvents()
                    ' Besides returning the source kind, this fills SourceObjectID, which the
                    ' sell-factor and chicken lookups below take as their key.
                    SourceType = Doc.FindRelatedObject(dsAccDocumentGoodsRow.ItemID, SourceObjectID)
                    Select Case SourceType
                        Case Document.RelatedObjectType.ChequeIn, Document.RelatedObjectType.ChequeInCash, Document.RelatedObjectType.ChequeInReturn
                            ' The due date and number are read from the item's description text.
                            ' When that returns False, the ledger row's own date and number are
                            ' used instead.
                            If Not Common.FindChequeInfoFromItemDescription(dsAccDocumentGoodsRow.Description, DestNumber, DestDate) Then
                                DestDate.GeorgianValue = dsAccDocumentGoodsRow.DocDate
                                DestNumber = dsAccDocumentGoodsRow.Number
                            End If
                        Case Document.RelatedObjectType.ChequeOut, Document.RelatedObjectType.ChequeOutCash, Document.RelatedObjectType.ChequeOutReturn
                            If Not Common.FindChequeInfoFromItemDescription(dsAccDocumentGoodsRow.Description, DestNumber, DestDate) Then
                                DestDate.GeorgianValue = dsAccDocumentGoodsRow.DocDate
                                DestNumber = dsAccDocumentGoodsRow.Number
                            End If
                        Case Document.RelatedObjectType.SellFactor, Document.RelatedObjectType.SellFactorTrucks
                            Dim TrucksNumber = ""
                            Dim TrucksDate As Date = Nothing
                            Dim DocDate As Date = Nothing

                            ' The dialog is shown for each sell-factor row unless an earlier
                            ' choice was marked to be repeated.
                            If sel Is Nothing OrElse Not sel.RepeatSelection Then
                                If sel Is Nothing Then sel = New SelectSellFactorMeanDateType
                                ' Cancelling skips the order branch, and the row's own date
                                ' and number are used.
                                If sel.ShowDialog() <> DialogResult.OK Then
                                    DestDate.GeorgianValue = dsAccDocumentGoodsRow.DocDate
                                    DestNumber = dsAccDocumentGoodsRow.Number
                                    Exit Select
                                End If
                            End If

                            ' The lookup fills the truck number and date, the order date, and the
                            ' sell and buy time amounts with their type codes. When it returns
                            ' False, the row's own date and number are used.
                            If s.GetTrucksDateAndNumber(SourceObjectID, TrucksNumber, TrucksDate, DocDate, SellTime, SellTimeType, BuyTime, BuyTimeType) Then
                                ' Picks the base date and the offset to add. For example, with
                                ' OrderDateBuyTime, BuyTimeType 1 and BuyTime 2, the order date
                                ' moves by 2 in the "M" unit. With type 4 it moves by 2 in the "D"
                                ' unit, and with any other type code it stays the order date.
                                Select Case sel.UserSelection
                                    Case SelectSellFactorMeanDateType.SelectTypes.OrderDate
                                        DestDate.GeorgianValue = DocDate
                                    Case SelectSellFactorMeanDateType.SelectTypes.OrderDateBuyTime
                                        DestDate.GeorgianValue = DocDate
                                        Select Case BuyTimeType
                                            Case 1, 10 : DestDate.Add("M", BuyTime)
                                            Case 2, 4, 6, 7, 11 : DestDate.Add("D", BuyTime)
                                        End Select
                                    Case SelectSellFactorMeanDateType.SelectTypes.OrderDateSellTime
                                        DestDate.GeorgianValue = DocDate
                                        Select Case SellTimeType
                                            Case 1, 10 : DestDate.Add("M", SellTime)
                                            Case 2, 4, 6, 7, 11 : DestDate.Add("D", SellTime)
                                        End Select
                                    Case SelectSellFactorMeanDateType.SelectTypes.TruckDate
                                        DestDate.GeorgianValue = TrucksDate
                                    Case SelectSellFactorMeanDateType.SelectTypes.TruckDateBuyTime
                                        DestDate.GeorgianValue = TrucksDate
                                        Select Case BuyTimeType
                                            Case 1, 10 : DestDate.Add("M", BuyTime)
                                            Case 2, 4, 6, 7, 11 : DestDate.Add("D", BuyTime)
                                        End Select
                                    Case SelectSellFactorMeanDateType.SelectTypes.TruckDateSellTime
                                        DestDate.GeorgianValue = TrucksDate
                                        Select Case SellTimeType
                                            Case 1, 10 : DestDate.Add("M", SellTime)
                                            Case 2, 4, 6, 7, 11 : DestDate.Add("D", SellTime)
                                        End Select
                                    ' Any other selection behaves exactly like TruckDateSellTime.
                                    Case Else
                                        DestDate.GeorgianValue = TrucksDate
                                        Select Case SellTimeType
                                            Case 1, 10 : DestDate.Add("M", SellTime)
                                            Case 2, 4, 6, 7, 11 : DestDate.Add("D", SellTime)
                                        End Select
                                End Select

                                ' The truck number is first converted by
                                ' ReversNumFromStandardText. If the result does not parse as an
                                ' integer, the ledger row's number is kept.
                                If Integer.TryParse(Language.ReversNumFromStandardText(TrucksNumber), DestNumber) = False Then
                                    DestNumber = dsAccDocumentGoodsRow.Number
                                End If
                            Else
                                DestDate.GeorgianValue = dsAccDocumentGoodsRow.DocDate
                                DestNumber = dsAccDocumentGoodsRow.Number
                            End If
                        Case Document.RelatedObjectType.Warehouse
                            DestDate.GeorgianValue = dsAccDocumentGoodsRow.DocDate
                            DestNumber = dsAccDocumentGoodsRow.Number
                        Case Document.RelatedObjectType.Chikcen
                            Dim CodeNumber = ""
                            Dim CodeDate As Date = Nothing

                            ' Whether the row has a debit is passed as a flag, so debit and credit
                            ' rows of the same source can yield different numbers and dates.
                            If c.GetDateAndNumber(SourceObjectID, dsAccDocumentGoodsRow.Debit > 0, CodeNumber, CodeDate, Start, DestID) Then
                                DestDate.GeorgianValue = CodeDate
                                If Integer.TryParse(Language.ReversNumFromStandardText(CodeNumber), DestNumber) = False Then
                                    DestNumber = dsAccDocumentGoodsRow.Number
                                End If
                            Else
                                DestDate.GeorgianValue = dsAccDocumentGoodsRow.DocDate
                                DestNumber = dsAccDocumentGoodsRow.Number
                            End If
                        Case Else
                            DestDate.GeorgianValue = dsAccDocumentGoodsRow.DocDate
                            DestNumber = dsAccDocumentGoodsRow.Number
                    End Select
                    ' The amount is the larger of Debit and Credit, so a row with debit 500 and
                    ' credit 0 adds 500. The display date is formatted from the company's calendar
                    ' and year-format settings.
                    Dim newAccChequeWeightedMeanRow As dsReports.AccChequeWeightedMeanRow = ds.AddAccChequeWeightedMeanRow(DestNumber, DestDate.GeorgianValue, Math.Max(dsAccDocumentGoodsRow.Debit, dsAccDocumentGoodsRow.Credit), dsAccDocumentGoodsRow.Description, False, DestDate.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), 0, 0, 0S, 0)
                    newAccChequeWeightedMeanRow.SetForeColorNull()
                    newAccChequeWeightedMeanRow.SetBackColorNull()
                Next
            End If
            WaitMessage.Show("در حال نمایش", "")
            Dim newFrm As New ChequeWeightedMean
            newFrm.MdiParent = Me.MdiParent

            ' The finished table is handed to the new MDI child, which takes over showing it.
            newFrm.Show(ds)
            WaitMessage.Hide()
        End Using
    End Sub
#End Region

#Region "btnShowSelected click"
    Private Sub btnShowSelected_Click(sender As Object, e As EventArgs) Handles btnShowSelected.Click
        ' Toggles between the end-date filter and the selected rows only. If the filter is
        ' anything else, such as one set by the search box, a click restores the end-date filter.
        If dsMain.AccDocumentGoods.DefaultView.RowFilter = _EndDateFilter Then
            dsMain.AccDocumentGoods.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "نمای&ش همه"
        Else
            dsMain.AccDocumentGoods.DefaultView.RowFilter = _EndDateFilter
            btnShowSelected.Text = "نمایش انتخاب &شده‌ها"
        End If

    End Sub
#End Region

#Region "BindingNavigator1_RefreshItems"
    ''' <summary>
    ''' Each refresh turns the four move buttons and the count back on. The move buttons step
    ''' through selected rows through the handlers below.
    ''' </summary>
    Private Sub BindingNavigator1_RefreshItems(sender As Object, e As EventArgs) Handles BindingNavigator1.RefreshItems
        BindingNavigatorMoveFirstItem.Enabled = True
        BindingNavigatorMovePreviousItem.Enabled = True
        BindingNavigatorMoveNextItem.Enabled = True
        BindingNavigatorMoveLastItem.Enabled = True
        BindingNavigatorCountItem.Enabled = True
    End Sub
#End Region

#Region "MoveItems"
    Private Sub BindingNavigatorMoveFirstItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveFirstItem.Click
        ' The four move buttons jump among selected rows only, not through every row of the grid.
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
#End Region

#Region "txtSearch_TextChanged"
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try
            If txtSearch.Text.Trim <> "" Then
                ' Two normalized forms of the text and the raw text are searched. Single
                ' quotes are doubled so the text cannot end the filter's string literal.
                ' In the LIKE patterns the wildcard and bracket characters are put in brackets
                ' so that they match themselves.
                Dim sTxt1 = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, False))
                Dim sTxt2 = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, True))
                Dim sTxt3 = EscapeLike(txtSearch.Text.Trim)
                ' Description matches anywhere in either normalized form. Debit and Credit match
                ' when their text starts with the input, and Number must equal it exactly. The
                ' Persian date matches the raw input or a copy whose "/"-separated parts are
                ' rearranged by StrRevBySeparator. This replaces the whole filter, including any
                ' end-date or selected-rows filter.
                dsMain.AccDocumentGoods.DefaultView.RowFilter = " (Description like '%" & sTxt1 & "%' OR Description like '%" & sTxt2 & "%' OR Convert(Debit, 'System.String') like '" & sTxt3 & "%' " &
                                                                " OR Convert(Credit, 'System.String') like '" & sTxt3 & "%' " &
                                                                " OR Convert(Number, 'System.String') = '" & Replace(txtSearch.Text.Trim, "'", "''") & "' " &
                                                                " OR DocDatePer like '%" & sTxt3 & "%' OR DocDatePer like '%" & EscapeLike(Common.StrRevBySeparator(txtSearch.Text.Trim, "/")) & "%')"
            Else
                ' Blank input clears the filter completely rather than going back to the end-date
                ' filter.
                dsMain.AccDocumentGoods.DefaultView.RowFilter = ""
            End If
        Catch ex As Exception
            ' An exception thrown while setting the filter is shown in a message and does not
            ' leave the handler.
            azExceptionShow.Show(ex, "", "")
        End Try
    End Sub
#End Region

#Region "btnUnselectAll_Click"
    Private Sub btnUnselectAll_Click(sender As Object, e As EventArgs) Handles btnUnselectAll.Click
        grdMainNoAutoSize.UnSelectAll()
    End Sub
#End Region

#Region "menus"
    Private Sub miShowDoc_Click(sender As Object, e As EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub
    Private Sub miSelect_Click(sender As Object, e As EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub
    Private Sub miSearch_Click(sender As Object, e As EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub
    Private Sub miGoods_Click(sender As Object, e As EventArgs) Handles miGoods.Click
        btnGoods_Click(sender, e)
    End Sub

    Private Sub miShowSellFactorAsBuyer_Click(sender As Object, e As EventArgs) Handles miShowSellFactorAsBuyer.Click
        ' Only a single-account selection, whose row is an AccListRow, can list orders. Otherwise
        ' a message is shown and nothing opens.
        If _LedgerForm.acAccount.SelectedRow.GetType.Name <> GetType(dsAccounts.AccListRow).Name Then
            AzMsgBox.Show("در حالت ترکیبی امکان نمایش سفارشات نیست", "توجه")
            Exit Sub
        End If

        ' One status form is kept and reused, and a new one is made only when none exists or the
        ' old one was closed and disposed.
        If frmSellFactorStatusShow Is Nothing OrElse frmSellFactorStatusShow.IsDisposed Then
            frmSellFactorStatusShow = New SellFactorStatusShow()
        End If
        frmSellFactorStatusShow.Owner = Me

        ' With the all-dates option, the range runs from the first to the last order date that
        ' SellFactor reports. Otherwise the ledger form's from and to dates are used.
        If _LedgerForm.rbByAll.Checked Then
            Using s As New SellFactor
                frmSellFactorStatusShow.Show(s.GetFirstOrderDate, s.GetLastOrderDate, _LedgerForm.acAccount.SelectedRow, _LedgerForm.acGoodsType.SelectedRow, AccTools.AccTypes.SellFactorSummaryType.Buyer)
            End Using
        Else
            frmSellFactorStatusShow.Show(_LedgerForm.txtDateFrom.DateValue.GeorgianValue, _LedgerForm.txtDateTo.DateValue.GeorgianValue, _LedgerForm.acAccount.SelectedRow, _LedgerForm.acGoodsType.SelectedRow, AccTools.AccTypes.SellFactorSummaryType.Buyer)
        End If
    End Sub

    ''' <summary>
    ''' Same as the buyer view above, but asks for the seller summary.
    ''' </summary>
    Private Sub miShowSellFactorAsSeller_Click(sender As Object, e As EventArgs) Handles miShowSellFactorAsSeller.Click
        If _LedgerForm.acAccount.SelectedRow.GetType.Name <> GetType(dsAccounts.AccListRow).Name Then
            AzMsgBox.Show("در حالت ترکیبی امکان نمایش سفارشات نیست", "توجه")
            Exit Sub
        End If
        If frmSellFactorStatusShow Is Nothing OrElse frmSellFactorStatusShow.IsDisposed Then
            frmSellFactorStatusShow = New SellFactorStatusShow()
        End If
        frmSellFactorStatusShow.Owner = Me

        If _LedgerForm.rbByAll.Checked Then
            Using s As New SellFactor
                frmSellFactorStatusShow.Show(s.GetFirstOrderDate(), s.GetLastOrderDate, _LedgerForm.acAccount.SelectedRow, _LedgerForm.acGoodsType.SelectedRow, AccTools.AccTypes.SellFactorSummaryType.Seller)
            End Using
        Else
            frmSellFactorStatusShow.Show(_LedgerForm.txtDateFrom.DateValue.GeorgianValue, _LedgerForm.txtDateTo.DateValue.GeorgianValue, _LedgerForm.acAccount.SelectedRow, _LedgerForm.acGoodsType.SelectedRow, AccTools.AccTypes.SellFactorSummaryType.Seller)
        End If
    End Sub

    Private Sub miExit_Click(sender As Object, e As EventArgs) Handles miExit.Click
        btnEnd_Click(sender, e)
    End Sub
#End Region

#Region "Confirm"


    ''' <summary>
    ''' A selected row's BackColor is the confirmed value to save. Rows whose original Confirmed
    ''' differs from it are written in batches of equal color, each batch as a list seeded with -1.
    ''' For example, IDs 5 and 6 with color A and then 7 with color B give SetConfirmed("(-1,5,6)",
    ''' A) when 7 arrives, and SetConfirmed("(-1,7)", B) after the loop.
    ''' </summary>
    Private Sub btnSaveConfirmed_Click(sender As Object, e As EventArgs) Handles btnSaveConfirmed.Click
        Using d As New Document
            Dim ConditionStr = "-1"
            Dim NotChangeCount = 0
            Dim LastRowColor = 0
            For Each row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods.Select("Selected")
                If row.IsBackColorNull Then
                    LastRowColor = LastRowColor
                ElseIf row.ItemID = 0 Then
                    NotChangeCount += 1
                ElseIf row.IsBackColorNull OrElse row("Confirmed", DataRowVersion.Original) <> row.BackColor Then
                    If LastRowColor = 0 Then
                        LastRowColor = row.BackColor
                    ElseIf LastRowColor <> row.BackColor AndAlso ConditionStr <> "-1" Then
                        ConditionStr = "(" & ConditionStr & ")"
                        d.SetConfirmed(ConditionStr, LastRowColor)
                        ConditionStr = "-1"
                        LastRowColor = row.BackColor
                    End If
                    ConditionStr &= "," & row.ItemID
                End If
            Next
            ' Writes the last open batch, if any IDs were collected for it.
            If ConditionStr <> "-1" AndAlso LastRowColor <> 0 Then
                ConditionStr = "(" & ConditionStr & ")"
                d.SetConfirmed(ConditionStr, LastRowColor)
            End If

            ' Second pass, over the current view: rows now unselected that were selected in their
            ' original version get confirmed value 0. Rows hidden by the current filter are not
            ' visited.
            ConditionStr = "-1"
            For i = 0 To dsMain.AccDocumentGoods.DefaultView.Count - 1
                Dim row As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.DefaultView.Item(i).Row
                If row.Selected = False AndAlso row.ItemID > 0 AndAlso CBool(row("Selected", DataRowVersion.Original)) = True Then
                    ConditionStr &= "," & row.ItemID
                End If
            Next
            If ConditionStr <> "-1" Then
                ConditionStr = "(" & ConditionStr & ")"
                d.SetConfirmed(ConditionStr, 0)
            End If
            ' The message adds the count of ItemID 0 rows that were skipped.
            If NotChangeCount > 0 Then
                AzMsgBox.Show("<B><GRN>وضعیت انتخاب شده‌ها ذخیره گردید.</GRN>" & vbNewLine & vbNewLine & "<RED>تعداد «" & NotChangeCount & "» بند انتخاب شده مربوط به «بار نرفته» که بندهای مجازی هستند امکان ذخیره ندارند.</RED></B>")
            Else
                AzMsgBox.Show("<B><GRN>وضعیت انتخاب شده‌ها ذخیره گردید.</GRN></B>")
            End If
        End Using
    End Sub
#End Region

#Region "btnSaveList"
    Private Sub btnSaveList_Click(sender As Object, e As EventArgs) Handles btnSaveList.Click
        Dim rwjameKol As dsReports.AccDocumentGoodsRow
        If grdMainNoAutoSize.IsAnySelected = False Then
            ' With no selection, the sums over all rows are computed first and a temporary total
            ' row is added. Its dates lie a hundred years ahead, so an ascending date sort places
            ' it after every real row.
            SumUptoLocation(True)
            rwjameKol = dsMain.AccDocumentGoods.AddAccDocumentGoodsRow(0, 0, 0, Now.AddYears(100), 0, False, 0, 0, 0, 0, 0, LastCreditSum, LastDebitSum, "جمع کل:", Now.AddYears(100),
                                                                       "", "", "", "", "", "", "", 0, 0, False, 0, 0, 0, 0, False, "", "",
                                                                       LastFirstCreditSum, LastFirstDebitSum, 0, 0, "", 0, Now.AddYears(100), "", "", "", 0, "", 0, 0)
        End If
        ' The grid is exported as it stands, including the total row when one was added.
        grdMainNoAutoSize.Export("دفتر", True, True)
        If Not rwjameKol Is Nothing Then
            ' The total row is removed right after export, so it never stays in the data.
            dsMain.AccDocumentGoods.Rows.Remove(rwjameKol)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Writes a running balance into Remain for every row of the view. The balance starts from
    ''' the previous-period credit minus debit, signed as the loop signs the first row.
    ''' </summary>
    Private Sub ShowRem()
        ' Rows are visited in view order, so the balance follows the current sort and filter.
        Dim [Rem] As Decimal
        ' The computing label is widened to 440 only when the current row index is above 500 and
        ' the label is already visible. Otherwise it is hidden.
        If grdMainNoAutoSize.CurrentRowIndex > 500 AndAlso lblComputing.Width > 1 Then
            lblComputing.Width = 440
        Else
            lblComputing.Width = 0
        End If

        If dsMain.AccDocumentGoods.DefaultView.Count > 0 Then
            [Rem] = lblSumCreditPrev.Value - lblSumDebitPrev.Value
            ' Where the loop signs each row by its account's credit type, a debit-type account
            ' carries its balance over as debit minus credit, as every account does under
            ' ValueNegativeCredit alone.
            If (SharedData.AppConfig.Company.ValueNegativeBoth OrElse SharedData.AppConfig.Company.ValueNegativeDebit = False AndAlso SharedData.AppConfig.Company.ValueNegativeCredit = False) AndAlso
                Common.GetCreditType(DirectCast(dsMain.AccDocumentGoods.DefaultView(0).Row, dsReports.AccDocumentGoodsRow).TotalID) <> 1 OrElse
                SharedData.AppConfig.Company.ValueNegativeBoth = False AndAlso SharedData.AppConfig.Company.ValueNegativeDebit = False AndAlso SharedData.AppConfig.Company.ValueNegativeCredit Then [Rem] = -[Rem]


            ' For example, with Rem starting at 100, a credit-type row under the first branch with
            ' credit 30 and debit 10 leaves a balance of 120.
            For Each drv As Data.DataRowView In dsMain.AccDocumentGoods.DefaultView

                Dim row As DataRow = drv.Row
                ' Detached rows and rows colored MistyRose are passed over. They add nothing and
                ' get no Remain value.
                If row.RowState = DataRowState.Detached Then Continue For
                If Not Convert.IsDBNull(row("BackColor")) Then
                    If CInt(row("BackColor")) = Color.MistyRose.ToArgb Then Continue For
                End If
                ' Every combination of the three settings lands in one branch. Both, or neither of
                ' debit and credit, signs by account type. Debit alone adds credit minus debit,
                ' and credit alone adds debit minus credit.
                If SharedData.AppConfig.Company.ValueNegativeBoth OrElse SharedData.AppConfig.Company.ValueNegativeDebit = False AndAlso SharedData.AppConfig.Company.ValueNegativeCredit = False Then
                    Dim res = Common.GetCreditType(DirectCast(row, dsReports.AccDocumentGoodsRow).TotalID)
                    If res = 1 Then
                        [Rem] += DirectCast(row, dsReports.AccDocumentGoodsRow).Credit - DirectCast(row, dsReports.AccDocumentGoodsRow).Debit
                    Else
                        [Rem] += DirectCast(row, dsReports.AccDocumentGoodsRow).Debit - DirectCast(row, dsReports.AccDocumentGoodsRow).Credit
                    End If
                ElseIf SharedData.AppConfig.Company.ValueNegativeDebit Then
                    [Rem] += DirectCast(row, dsReports.AccDocumentGoodsRow).Credit - DirectCast(row, dsReports.AccDocumentGoodsRow).Debit
                ElseIf SharedData.AppConfig.Company.ValueNegativeCredit Then
                    [Rem] += DirectCast(row, dsReports.AccDocumentGoodsRow).Debit - DirectCast(row, dsReports.AccDocumentGoodsRow).Credit
                End If

                DirectCast(row, dsReports.AccDocumentGoodsRow).Remain = [Rem]
            Next
        End If
        ' The Remain column is made visible only after every visited row has a value.
        dgcRemain.Visible = True
    End Sub

    ''' <summary>
    ''' Adds Debit, Credit, DebitPrev and CreditPrev from the top of the view down to the grid's
    ''' current row, or through every row when All is True. Detached and MistyRose rows are skipped.
    ''' The sums go into the Last fields, and the labels show the totals and the remaining balance.
    ''' </summary>
    Private Sub SumUptoLocation(Optional ByVal All As Boolean = False)
        If grdMainNoAutoSize.CurrentRowIndex > 500 AndAlso lblComputing.Width > 1 Then
            lblComputing.Width = 440
        Else
            lblComputing.Width = 0
        End If

        ' The sums are reset before the guard, so with an empty view or no current row they are
        ' zero and the labels keep their old values.
        LastCreditSum = 0
        LastDebitSum = 0
        LastFirstCreditSum = 0
        LastFirstDebitSum = 0

        If dsMain.AccDocumentGoods.DefaultView.Count > 0 AndAlso grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            ' The grid's current row index is used directly as a position in the view, so this
            ' depends on the grid showing the rows in view order.
            Dim CurrentRow As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.DefaultView.Item(grdMainNoAutoSize.CurrentRowIndex).Row
            ' With All set, no row can match the current row, so the loop runs to the end of the
            ' view.
            If All Then CurrentRow = Nothing

            Dim RowIndex As Integer = 0
            Dim rowP As dsReports.AccDocumentGoodsRow = Nothing
            For Each drv As Data.DataRowView In dsMain.AccDocumentGoods.DefaultView
                ' RowIndex counts every visited view row, skipped ones included, and becomes the
                ' "n of total" text at the end.
                RowIndex += 1
                Dim row As dsReports.AccDocumentGoodsRow = drv.Row

                If row.RowState = DataRowState.Detached Then Continue For
                If Not Convert.IsDBNull(row("BackColor")) Then
                    If CInt(row("BackColor")) = Color.MistyRose.ToArgb Then
                        ' When the current row itself is MistyRose, the loop stops there without
                        ' adding it.
                        If CurrentRow Is row Then Exit For
                        Continue For
                    End If
                End If

                LastDebitSum += row.Debit
                LastCreditSum += row.Credit

                LastFirstDebitSum += row.DebitPrev
                LastFirstCreditSum += row.CreditPrev

                ' In a journal sorted by FactorNum, a gap between neighbors paints both rows red.
                ' Ascending with previous 7 and current 9 is flagged, while 8 then 9, or 9 then 9,
                ' is not. Descending with previous 12 and current 10 is flagged. A previous value
                ' of 0 is never flagged ascending, and a current value of 0 is never flagged
                ' descending.
                If _LedgerForm IsNot Nothing AndAlso _ShowFactorNum AndAlso _LedgerForm.Type = AccTypes.BookType.Journal AndAlso dsMain.AccDocumentGoods.DefaultView.Sort.StartsWith("[FactorNum]") Then
                    If rowP IsNot Nothing Then
                        If dsMain.AccDocumentGoods.DefaultView.Sort.StartsWith("[FactorNum] DESC") = False Then
                            If Not Convert.IsDBNull(rowP("FactorNum")) AndAlso CInt(rowP("FactorNum")) <> 0 AndAlso CInt(rowP("FactorNum")) <> CInt(row("FactorNum")) - 1 AndAlso CInt(rowP("FactorNum")) <> CInt(row("FactorNum")) Then
                                row.ForeColor = Color.Red.ToArgb
                                rowP.ForeColor = Color.Red.ToArgb
                            End If
                        Else
                            If Not Convert.IsDBNull(rowP("FactorNum")) AndAlso Not Convert.IsDBNull(row("FactorNum")) AndAlso CInt(row("FactorNum")) <> 0 AndAlso CInt(rowP("FactorNum")) <> CInt(row("FactorNum")) + 1 AndAlso CInt(rowP("FactorNum")) <> CInt(row("FactorNum")) Then
                                row.ForeColor = Color.Red.ToArgb
                                rowP.ForeColor = Color.Red.ToArgb
                            End If
                        End If
                    End If
                Else
                    ' Otherwise a row is painted red when the running credit equals the running
                    ' debit. For example, debit 100 followed by credit 100 marks the second row.
                    If LastCreditSum = LastDebitSum Then
                        row.ForeColor = Color.Red.ToArgb
                    End If
                End If

                ' rowP holds the previous visited row for the gap check and is not updated on the
                ' row where the loop stops.
                If CurrentRow Is row Then
                    Exit For
                Else
                    rowP = row
                End If
            Next

            ' The previous page's sums are added only to the debit and credit totals, not to the
            ' previous-period totals.
            If _LedgerForm IsNot Nothing AndAlso _LedgerForm.cbSumOfPreviusePage.Checked Then
                LastCreditSum += SumCreditPrev
                LastDebitSum += SumDebitPrev
            End If
            ' Rounding follows the company's decimal setting. Any other setting leaves the sums
            ' unrounded.
            If SharedData.AppConfig.Company.RialDecimal = AccTools.AccConfigurationValues.CompanyInfo.DecimalShowType.NoDecimal Then
                LastDebitSum = Math.Round(LastDebitSum, 0)
                LastCreditSum = Math.Round(LastCreditSum, 0)
                LastFirstDebitSum = Math.Round(LastFirstDebitSum, 0)
                LastFirstCreditSum = Math.Round(LastFirstCreditSum, 0)
            ElseIf SharedData.AppConfig.Company.RialDecimal = AccTools.AccConfigurationValues.CompanyInfo.DecimalShowType.TwoDecimal Then
                LastDebitSum = Math.Round(LastDebitSum, 2)
                LastCreditSum = Math.Round(LastCreditSum, 2)
                LastFirstDebitSum = Math.Round(LastFirstDebitSum, 2)
                LastFirstCreditSum = Math.Round(LastFirstCreditSum, 2)
            End If
            lblDebitSum.Value = LastDebitSum
            lblCreditSum.Value = LastCreditSum
            ' The remainder is shown on the larger side. Debit 700 and credit 500 show a debit
            ' remainder of 200, and equal sums show 0 on both sides.
            If LastDebitSum > LastCreditSum Then
                lblDebitRem.Value = LastDebitSum - LastCreditSum
                lblCreditRem.Value = 0
            Else
                lblDebitRem.Value = 0
                lblCreditRem.Value = LastCreditSum - LastDebitSum
            End If
            lblComputing.Width = 0
            ' The balanced panel appears only when credit is above zero and equals debit, so an
            ' all-zero range does not count as balanced.
            pnlBalanced.Visible = LastCreditSum > 0 AndAlso LastCreditSum = LastDebitSum
            lblTotalItem.Text = RowIndex & " از " & dsMain.AccDocumentGoods.DefaultView.Count
        End If
    End Sub
End Class
