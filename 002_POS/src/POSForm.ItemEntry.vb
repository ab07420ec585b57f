' Turns one text box into the POS form's item-entry line. The box accepts a command word, a
' cash-tender word, or an item code followed by an optional quantity. btnAdd_Click checks for
' command and tender words first. Otherwise it splits the text into a code of the configured
' length and a quantity, finds the account row, and resolves a price and unit. It then either
' appends a new line or rewrites DetailRow, depending on btnAdd's caption. The remaining handlers
' save and reload the previous invoice and filter the visible lines.
Imports AccWin.AccTools

Partial Public Class POSForm
    Inherits AccWin.AccTools.BaseForm

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, miAdd.Click
        ' Trimming first means the exact string matches below and the length checks against
        ' CodeLen both work on the trimmed text.
        txtOrderCode.Text = txtOrderCode.Text.Trim
        Dim isCommand As Boolean = False
        Select Case txtOrderCode.Text
            Case "F2"
                btnSave.PerformClick()
                isCommand = True

            Case "F3"
                btnNew.PerformClick()
                isCommand = True

            Case "F4"
                btnPrint.PerformClick()
                isCommand = True

            Case "F5"
                btnGoList.PerformClick()
                isCommand = True

            Case "F6"
                btnDeletePOS.PerformClick()
                isCommand = True

            Case "F7"
                btnDelete.PerformClick()
                isCommand = True

            Case "F8"
                btnNewCustomer.PerformClick()
                isCommand = True

            ' F9 and F10 only count as commands, so they clear the box and reset the caption
            ' without clicking anything.
            Case "F9"
                isCommand = True
            Case "F10"
                isCommand = True

            Case "F11"
                miActivatePayed.PerformClick()
                isCommand = True

            Case "F12"
                btnShowPrev.PerformClick()
                isCommand = True

            ' Each tender word adds ten times its written figure to txtPayed, and repeats add up:
            ' "1000" adds 10000, "10.000" adds 100000, and entering "5000" twice adds 100000.
            Case "1000"
                txtPayed.Value += 10000
                isCommand = True
            Case "2000"
                txtPayed.Value += 20000
                isCommand = True
            Case "3000"
                txtPayed.Value += 30000
                isCommand = True
            Case "4000"
                txtPayed.Value += 40000
                isCommand = True
            Case "5000"
                txtPayed.Value += 50000
                isCommand = True
            Case "6000"
                txtPayed.Value += 60000
                isCommand = True
            Case "7000"
                txtPayed.Value += 70000
                isCommand = True
            Case "8000"
                txtPayed.Value += 80000
                isCommand = True
            Case "9000"
                txtPayed.Value += 90000
                isCommand = True
            Case "10.000"
                txtPayed.Value += 100000
                isCommand = True
            Case "20.000"
                txtPayed.Value += 200000
                isCommand = True
            Case "30.000"
                txtPayed.Value += 300000
                isCommand = True
            Case "40.000"
                txtPayed.Value += 400000
                isCommand = True
            Case "50.000"
                txtPayed.Value += 500000
                isCommand = True
            Case "60.000"
                txtPayed.Value += 600000
                isCommand = True
            Case "70.000"
                txtPayed.Value += 700000
                isCommand = True
            Case "80.000"
                txtPayed.Value += 800000
                isCommand = True
            Case "90.000"
                txtPayed.Value += 900000
                isCommand = True
            Case "100.000"
                txtPayed.Value += 1000000
                isCommand = True
            Case "200.000"
                txtPayed.Value += 2000000
                isCommand = True
            Case "300.000"
                txtPayed.Value += 3000000
                isCommand = True
            Case "400.000"
                txtPayed.Value += 4000000
                isCommand = True
            Case "500.000"
                txtPayed.Value += 5000000
                isCommand = True
            Case "600.000"
                txtPayed.Value += 6000000
                isCommand = True
            Case "700.000"
                txtPayed.Value += 7000000
                isCommand = True
            Case "800.000"
                txtPayed.Value += 8000000
                isCommand = True
            Case "900.000"
                txtPayed.Value += 9000000
                isCommand = True
            Case "1000.000"
                txtPayed.Value += 10000000
                isCommand = True

        End Select
        ' Every command also resets the caption to the add caption, which abandons any pending
        ' edit of DetailRow. F11 skips refocusing because miActivatePayed has just moved focus to
        ' txtPayed.
        If isCommand Then
            If txtOrderCode.Text <> "F11" Then txtOrderCode.Focus()
            txtOrderCode.Text = ""
            btnAdd.Text = "F9: ا&ضافه"
            Return
        End If
        If txtOrderCode.Text.Length < SharedData.AppConfig.POS.CodeLen Then
            Dim tm1 As New TimeMessage()
            tm1.Show(2, "كد كالا و تعداد وارد نشده است", 14.0F)
            txtOrderCode.Focus()
            txtOrderCode.SelectAll()
            Return
        End If

        ' The code is the first CodeLen characters. For example, with CodeLen 5, the text "123453"
        ' gives code "12345" and leaves "3" for the quantity.
        Dim OrderCode As String = txtOrderCode.Text.Substring(0, SharedData.AppConfig.POS.CodeLen)
        Dim OrderRow As AccWinData.dsAccounts.AccListRow = Nothing
        ' The lookup first tries the prefix, then retries with the whole text, so a longer code
        ' typed without a quantity still resolves. Only after both fail does it fall back to
        ' FindAccByCode with AccCode.
        If SharedData.AppConfig.POS.UseCode = AccTypes.CodeTypes.None Then
            OrderRow = SharedData.FindAccListRow("%" & OrderCode, AccTypes.AccType.Warehouse)
            If OrderRow Is Nothing Then
                OrderCode = txtOrderCode.Text
                OrderRow = SharedData.FindAccListRow("%" & OrderCode, AccTypes.AccType.Warehouse)
            End If
            If OrderRow Is Nothing Then OrderRow = FindAccByCode(AccTypes.CodeTypes.AccCode, OrderCode)
        Else
            ' With a configured code type, the same two-step lookup runs: prefix first, then the
            ' whole text.
            OrderRow = FindAccByCode(SharedData.AppConfig.POS.UseCode, OrderCode)
            If OrderRow Is Nothing Then
                OrderCode = txtOrderCode.Text
                OrderRow = FindAccByCode(SharedData.AppConfig.POS.UseCode, OrderCode)
            End If
        End If

        If OrderRow Is Nothing Then
            Dim tm2 As New TimeMessage()
            ' The message shows OrderCode, which is the whole text once the retry has run.
            tm2.Show(5, "كالا با كد <RED><B>" & OrderCode & "</B></RED> يافت نشد." & vbCrLf & "اگر كد وجود دارد، دقت كنيد در دو محل تعريف نشده باشد!", 15.0F)
            txtOrderCode.Focus()
            txtOrderCode.SelectAll()
            Exit Sub
        End If

        ' A quantity is parsed only when the prefix matched. When the whole text matched,
        ' OrderCode equals the text and the quantity stays 1.
        Dim OrderRequest As Decimal = 1
        If OrderCode <> txtOrderCode.Text Then
            If txtOrderCode.Text.Length > SharedData.AppConfig.POS.CodeLen Then
                Dim s As String = txtOrderCode.Text.Substring(SharedData.AppConfig.POS.CodeLen)
                ' With FixedDecimal, only the first ValueLen characters after the code are read as
                ' the quantity.
                If SharedData.AppConfig.POS.FixedDecimal AndAlso s.Length > SharedData.AppConfig.POS.ValueLen Then s = s.Substring(0, SharedData.AppConfig.POS.ValueLen)
                If Not Decimal.TryParse(s, OrderRequest) Then
                    Dim tm3 As New TimeMessage()
                    tm3.Show(2, "تعداد قابل خواندن نيست، 1 فرض شد", 14.0F)
                    OrderRequest = 1
                End If
                ' Values of 1 or less are left unscaled. With ValueLen 5 and FixedLen 2 the
                ' divisor is 1000, so "01500" becomes 1500 and then 1.5, while "00001" stays 1.
                If SharedData.AppConfig.POS.FixedDecimal AndAlso OrderRequest > 1 Then OrderRequest /= 10 ^ (SharedData.AppConfig.POS.ValueLen - SharedData.AppConfig.POS.FixedLen)
            End If
        End If
        Dim Level As Integer
        Dim AccID As Long
        ' Takes the deepest account level that has an ID. Level (3 down to 0) and that ID select the
        ' warehouse price row.
        If OrderRow.DetailID2 > 0 Then
            Level = AccLevels.Level.Detail2
            AccID = OrderRow.DetailID2
        ElseIf OrderRow.DetailID1 > 0 Then
            Level = AccLevels.Level.Detail1
            AccID = OrderRow.DetailID1
        ElseIf OrderRow.ControlID > 0 Then
            Level = AccLevels.Level.Control
            AccID = OrderRow.ControlID
        Else
            Level = AccLevels.Level.Total
            AccID = OrderRow.TotalID
        End If

        Dim OrderPrice As Decimal
        Dim UnitID As Long
        Dim UnitName As String = ""
        ' A price typed into txtNetPrice overrides the stored price, and the unit then comes from
        ' cbUnit's current choice.
        If txtNetPrice.Value > 0 Then
            OrderPrice = txtNetPrice.Value
            UnitID = CLng(cbUnit.SelectedValue)
            UnitName = cbUnit.Text
        Else
            ' This leaves the shared view filtered by level and account. When several rows match,
            ' the last row in view order supplies the unit and the selling price.
            SharedData.dsoAccounts.AccWarehouseInfo.DefaultView.RowFilter = " (Type=" & Level & ") AND (AccID=" & AccID & ")"
            If SharedData.dsoAccounts.AccWarehouseInfo.DefaultView.Count > 0 Then
                Dim AccRow As AccWinData.dsAccounts.AccWarehouseInfoRow = CType(SharedData.dsoAccounts.AccWarehouseInfo.DefaultView(SharedData.dsoAccounts.AccWarehouseInfo.DefaultView.Count - 1).Row, AccWinData.dsAccounts.AccWarehouseInfoRow)

                UnitID = AccRow.Unit
                cbUnit.SelectedValue = AccRow.Unit
                ' A unit missing from cbUnit's list leaves SelectedIndex at -1, so the name falls
                ' back to the default word below.
                If cbUnit.SelectedIndex >= 0 Then
                    UnitName = cbUnit.Text
                Else
                    UnitName = ""
                End If
                OrderPrice = AccRow.PriceSell
            Else
                Dim tm4 As New TimeMessage()
                tm4.Show(2, "براي كالاي مشخص شده، في تعريف نشده است!", 15.0F)
                ' The code text is kept, so the user can type a price and press add again.
                txtNetPrice.Focus()
                txtNetPrice.SelectAll()
                Exit Sub
            End If
        End If
        ' A non-positive price only clears the price box; the line is still added with that price.
        If OrderPrice <= 0 Then
            txtNetPrice.Value = 0
        End If
        If UnitName = "" Then
            UnitName = "واحد"
        End If

        With OrderRow
            ' Add or edit mode depends only on the caption matching this exact text, so any other
            ' caption means DetailRow is rewritten. The resets elsewhere in this method must keep
            ' the same string.
            If btnAdd.Text = "F9: ا&ضافه" Then
                ' Math.Round without a mode rounds half to even. For example, quantity 1.5 at
                ' price 3 gives 4.5, which stores as 4.
                dsoPOS.POSDetail.AddPOSDetailRow(ActiveRow, .TotalID, .ControlID, .DetailID1, .DetailID2, OrderRequest, OrderPrice, Math.Round(OrderRequest * OrderPrice), 0, Now, PublicValues.CurUser.ID, UnitID)

                ' The view row mirrors the detail row for display, with dashes in the code
                ' replaced by Common.CodeSeparator. Its colours are nulled so it shows with
                ' default styling.
                Dim DRow As dsPOS.ViwPOSDetailRow = dsoPOS.ViwPOSDetail.AddViwPOSDetailRow(ActiveRow, OrderRequest, OrderPrice, Math.Round(OrderRequest * OrderPrice), .Title, .TotalID, .ControlID, .DetailID1, .DetailID2, 0, False, UnitName, 0, 0, OrderCode.Replace("-", Common.CodeSeparator))
                With DRow
                    .SetBackColorNull()
                    .SetForeColorNull()
                End With
                grdMainAutoResize.ActivateRow("ID=" & DRow.ID)
            Else
                ' In edit mode both the displayed view row and its underlying POSDetailRow are
                ' rewritten so the grid and the saved data agree.
                With DetailRow
                    .NetPrice = OrderPrice
                    .OrderCode = OrderCode.Replace("-", Common.CodeSeparator)
                    .OrderControlID = OrderRow.ControlID
                    .OrderDetailID1 = OrderRow.DetailID1
                    .OrderDetailID2 = OrderRow.DetailID2
                    .OrderTotalID = OrderRow.TotalID
                    .OrderTitle = OrderRow.Title
                    .Request = OrderRequest
                    .TotalPrice = Math.Round(OrderRequest * OrderPrice)
                    .UnitName = UnitName
                    With .POSDetailRow
                        .NetPrice = OrderPrice
                        .OrderControlID = OrderRow.ControlID
                        .OrderDetailID1 = OrderRow.DetailID1
                        .OrderDetailID2 = OrderRow.DetailID2
                        .OrderTotalID = OrderRow.TotalID
                        .Request = OrderRequest
                        .TotalPrice = Math.Round(OrderRequest * OrderPrice)
                        .UpdateDate = Now
                        .Updater = PublicValues.CurUser.ID
                        .Unit = UnitID
                    End With
                End With
            End If
        End With
        ' Clearing the inputs and caption returns the form to add mode. ComputeDetailSums then
        ' recomputes the totals from the changed lines.
        txtOrderCode.Text = ""
        txtNetPrice.Value = 0
        btnAdd.Text = "F9: ا&ضافه"
        txtOrderCode.Focus()
        ComputeDetailSums()
    End Sub

    Private Sub miActivatePayed_Click(sender As Object, e As EventArgs) Handles miActivatePayed.Click
        txtPayed.Focus()
        txtPayed.SelectAll()
    End Sub

    ''' <summary>
    ''' Whenever the add button gains focus it performs its click, so moving focus onto it submits
    ''' the entry.
    ''' </summary>
    Private Sub btnAdd_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Enter
        btnAdd.PerformClick()
    End Sub

    Private Sub btnShowPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPrev.Click
        ' The number is read before the labels are overwritten, so the record loaded afterwards is
        ' the earlier previous invoice, not the one just saved.
        Dim PrevNumber As Integer = CInt(lblPrevNum.Value)
        Dim ModifyType As Integer
        ' AndAlso skips SavePOS when there are no lines. On a successful save, the saved invoice's
        ' number, count and payable become the new previous values.
        If lblCount.Value > 0 AndAlso SavePOS(ModifyType) Then
            SaveToDB()
            lblPrevNum.Value = txtNumber.Value
            lblPrevCount.Value = lblCount.Value
            lblPrevRial.Value = lblPayable.Value
        End If
        LoadRec(DataObj.GetIDByNumber(PrevNumber), PrevNumber)
    End Sub

    Private Sub miShowPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShowPrev.Click
        btnShowPrev_Click(sender, e)
    End Sub

    Private Sub cbShowReturned_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowReturned.CheckedChanged
        Dim s As String = "MainID=" & ActiveRow.ID
        ' Lines with Status 1 are hidden unless the box is checked. The comparison avoids
        ' reassigning an identical filter.
        If Not cbShowReturned.Checked Then s &= " AND Status <> 1"
        If dsoPOS.ViwPOSDetail.DefaultView.RowFilter <> s Then
            dsoPOS.ViwPOSDetail.DefaultView.RowFilter = s
        End If
    End Sub
End Class
