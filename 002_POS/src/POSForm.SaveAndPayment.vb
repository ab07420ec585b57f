' Saves, prints, deletes and closes a point-of-sale receipt, and keeps its payment fields
' consistent while the user edits them. SavePOS copies the control values into ActiveRow, and the
' save and print buttons then call SaveToDB and show a POSPrint dialog. The cash, card (txtPOS)
' and discount handlers share the IChangingSum flag, so one handler's recalculation does not set
' off the others. Each of those handlers ends in ShowPayable, which can round the amount due and
' shows it as a number and in words. The form can also mark selected detail lines as returned and
' find an account from a barcode-style code.
Imports AccWin.AccTools
Imports FenletorLib
Imports AccWinData

Partial Public Class POSForm
    Inherits AccWin.AccTools.BaseForm

    ''' <summary>
    ''' Returns False without touching ActiveRow when ValidateForm fails. ModifyType is an output
    ''' parameter: it is reset to 0 and becomes 1 only if a user-edited field changed. It is checked
    ''' before the creation and update stamps are written, so those stamps never count as edits.
    ''' </summary>
    Private Function SavePOS(Optional ByRef ModifyType As Integer = 0) As Boolean
        ModifyType = 0

        If ValidateForm() Then
            With ActiveRow
                If acPerson.SelectedRow Is Nothing Then
                    ' The pattern "A = B = False" means (A = B) = False, so each field is written
                    ' only when its value differs. This keeps the RowState checks below tied to
                    ' real changes.
                    If ActiveRow.PersonTotalID = 0 = False Then ActiveRow.PersonTotalID = 0
                    If ActiveRow.PersonControlID = 0 = False Then ActiveRow.PersonControlID = 0
                    If ActiveRow.PersonDetailID1 = 0 = False Then ActiveRow.PersonDetailID1 = 0
                    If ActiveRow.PersonDetailID2 = 0 = False Then ActiveRow.PersonDetailID2 = 0
                Else
                    ' A selected person copies all four account-level IDs onto the receipt, while
                    ' no selection clears them to 0 above.
                    With CType(acPerson.SelectedRow, dsAccounts.AccListRow)
                        If ActiveRow.PersonTotalID = .TotalID = False Then ActiveRow.PersonTotalID = .TotalID
                        If ActiveRow.PersonControlID = .ControlID = False Then ActiveRow.PersonControlID = .ControlID
                        If ActiveRow.PersonDetailID1 = .DetailID1 = False Then ActiveRow.PersonDetailID1 = .DetailID1
                        If ActiveRow.PersonDetailID2 = .DetailID2 = False Then ActiveRow.PersonDetailID2 = .DetailID2
                    End With
                End If

                ' The description is normalized with the global digit-shape setting. It is written
                ' back to the textbox only when normalizing actually changes it.
                If txtDescription.Text.Trim <> Language.StandardText(txtDescription.Text.Trim, False, SharedData.AppConfig.Global.ChangeDigitShapes) Then
                    txtDescription.Text = Language.StandardText(txtDescription.Text.Trim, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
                If .Description.Trim = txtDescription.Text.Trim = False Then .Description = txtDescription.Text.Trim

                If .Discont = txtDiscont.Value = False Then .Discont = txtDiscont.Value
                If .PayPOS = txtPOS.Value = False Then .PayPOS = txtPOS.Value
                If .PayCash = txtCash.Value = False Then .PayCash = txtCash.Value

                If .RowState <> DataRowState.Unchanged Then ModifyType = 1

                If IsNew AndAlso ._Date <> Now Then ._Date = Now
                .CashName = txtCashName.Text

                If ActiveRow.RowState <> DataRowState.Unchanged Then
                    If .UpdateDate <> Now Then .UpdateDate = Now
                    If .Updater <> PublicValues.CurUser.ID Then .Updater = PublicValues.CurUser.ID
                End If

                ' IsPersonNameNull is tested first because reading a null column of a typed row
                ' throws an exception.
                If ActiveRow.IsPersonNameNull OrElse ActiveRow.PersonName <> acPerson.txtTitle.Text.Trim Then ActiveRow.PersonName = acPerson.txtTitle.Text.Trim
            End With

            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Runs the same save as btnPrint_Click, but passes True as the third print argument. It then
    ''' copies this receipt's number, item count and payable amount into the previous-receipt labels
    ''' before LoadRec(-1, -1) is called.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click, miSave.Click
        Dim ModifyType As Integer

        If SavePOS(ModifyType) Then
            SaveToDB()

            Dim Prn As New POSPrint
            Prn.ShowDialog(ActiveRow, False, True)
            Prn.Dispose()

            lblPrevNum.Value = txtNumber.Value
            lblPrevCount.Value = lblCount.Value
            lblPrevRial.Value = lblPayable.Value

            LoadRec(-1, -1)
        End If
    End Sub

    Private Sub btnDeletePOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePOS.Click, miDeletePOS.Click
        ' Asks for confirmation before anything is deleted.
        If AzMsgBox.Show("شما در حال حذف همه اطلاعات نمايش داده شده هستيد." & vbNewLine & vbNewLine & "آيا مطمئن هستيد؟", "خطر حذف", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then
            ' Always removes index 0. The loop ends only because each deleted row leaves the
            ' default view, which shrinks Count. Detail rows are deleted before the header row.
            While dsoPOS.ViwPOSDetail.DefaultView.Count > 0
                Common.DeleteRow(dsoPOS.ViwPOSDetail.DefaultView(0).Row)
            End While

            Common.DeleteRow(ActiveRow)
            SaveToDBDeleted()
            ' Setting DialogResult to Yes means the Closing handler, which rolls back only on
            ' Cancel, leaves the deleted rows alone.
            DialogResult = Windows.Forms.DialogResult.Yes
            ComputeDetailSums()
        End If


    End Sub

    Private Sub POSForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim I As dsPOS.POSDetailRow

        ' Only a cancelled new receipt is rolled back. For each detail row it undoes the first
        ' related view row, then the detail row itself, and finally the header. This expects every
        ' detail row to have at least one related view row.
        If DialogResult = Windows.Forms.DialogResult.Cancel Then
            If Not ActiveRow Is Nothing Then
                If ActiveRow.RowState <> DataRowState.Detached Then
                    If IsNew Then
                        For Each I In ActiveRow.GetPOSDetailRows
                            I.GetViwPOSDetailRows(0).RejectChanges()
                            I.RejectChanges()
                        Next

                        ActiveRow.RejectChanges()
                    End If
                End If
            End If
        End If

        txtOrderCode.Focus()
    End Sub

    ''' <summary>
    ''' Zero or negative numbers cancel validation, which keeps focus in the box. A different number
    ''' loads the receipt with that number, and if LoadRec fails the box reverts to the current
    ''' row's number.
    ''' </summary>
    Private Sub txtNumber_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNumber.Validating
        If ActiveRow.RowState <> DataRowState.Detached AndAlso ActiveRow.RowState <> DataRowState.Deleted Then
            If txtNumber.Value <= 0 Then
                e.Cancel = True
            ElseIf txtNumber.Value <> ActiveRow.Number Then
                If Not LoadRec(DataObj.GetIDByNumber(CType(txtNumber.Value, Integer)), txtNumber.Value) Then txtNumber.Value = ActiveRow.Number
            End If

            ' An empty day number defaults to the receipt number.
            If txtDayNumber.Value = 0 Then txtDayNumber.Value = txtNumber.Value
        End If

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click, miPrint.Click
        Dim ModifyType As Integer

        If SavePOS(ModifyType) Then
            SaveToDB()

            Dim Prn As New POSPrint
            Prn.ShowDialog(ActiveRow, False, False)
            Prn.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Cash is the remainder after discount and card payment. For example, a total of 500,000 with
    ''' a 20,000 discount and 300,000 by card gives 180,000 cash. The flag stops the resulting
    ''' txtCash_TextChanged from recomputing txtPOS in turn.
    ''' </summary>
    Private Sub lblTotalSum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTotalSum.TextChanged
        If Not IChangingSum Then
            IChangingSum = True
            txtCash.Value = lblTotalSum.Value - txtDiscont.Value - txtPOS.Value
            ShowPayable()
            IChangingSum = False
        End If
    End Sub

    Private Sub txtDiscont_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscont.TextChanged
        If Not IChangingSum Then
            IChangingSum = True
            txtCash.Value = lblTotalSum.Value - txtDiscont.Value - txtPOS.Value
            ShowPayable()
            IChangingSum = False
        End If
    End Sub

    ''' <summary>
    ''' Editing cash works the other way round and derives the card amount from it. A negative cash
    ''' value, meaning discount plus card exceed the total, is shaded RosyBrown.
    ''' </summary>
    Private Sub txtCash_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCash.TextChanged
        If txtCash.Value < 0 Then
            txtCash.BackColor = Color.RosyBrown
        Else
            txtCash.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Window)
        End If

        If Not IChangingSum Then
            IChangingSum = True
            txtPOS.Value = lblTotalSum.Value - txtDiscont.Value - txtCash.Value
            ShowPayable()
            IChangingSum = False
        End If
    End Sub

    Private Sub txtPOS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPOS.TextChanged
        If Not IChangingSum Then
            IChangingSum = True
            txtCash.Value = lblTotalSum.Value - txtDiscont.Value - txtPOS.Value
            ShowPayable()
            IChangingSum = False
        End If
    End Sub

    Private Sub txtPayed_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayed.TextChanged
        ' The change due is the amount handed over minus the cash part, so a negative value means
        ' the customer has not paid enough.
        lblReturn.Value = txtPayed.Value - txtCash.Value
    End Sub

    Private Sub lblReturn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReturn.TextChanged
        If lblReturn.Value < 0 Then
            lblReturn.BackColor = Color.Maroon
        Else
            lblReturn.BackColor = Color.Navy
        End If
    End Sub

    ''' <summary>
    ''' First refreshes the change due. With HundredValue 3 the unit is 10^3 = 1000, and a payable
    ''' of 123,450 leaves 450 over. With HundredDiscont set, the payable drops to 123,000. Otherwise
    ''' it rounds half-to-even, so 123,500 becomes 124,000. The difference is added to the discount,
    ''' which can be negative, and cash is recomputed.
    ''' </summary>
    Private Sub ShowPayable()
        Dim pay As Decimal

        txtPayed_TextChanged(Nothing, Nothing)

        pay = lblTotalSum.Value - txtDiscont.Value

        If SharedData.AppConfig.POS.HundredValue > 0 Then
            ' The rounding runs only when no sum update is in progress. The TextChanged handlers
            ' here call ShowPayable with IChangingSum set, so from them it only refreshes the
            ' display.
            If Not IChangingSum AndAlso pay Mod (10 ^ SharedData.AppConfig.POS.HundredValue) > 0 Then
                If SharedData.AppConfig.POS.HundredDiscont Then
                    pay = (pay - (pay) Mod (10 ^ SharedData.AppConfig.POS.HundredValue))
                Else
                    pay = Math.Round(pay / CDec(10 ^ SharedData.AppConfig.POS.HundredValue), MidpointRounding.ToEven) * CDec(10 ^ SharedData.AppConfig.POS.HundredValue)
                End If

                txtDiscont.Value += (lblTotalSum.Value - txtDiscont.Value) - pay

                txtCash.Value = lblTotalSum.Value - txtDiscont.Value - txtPOS.Value
            End If
        End If

        If SharedData.AppConfig.POS.ShowPayAsRial Then
            lblToman.Text = "ريال"
            lblPayable.Value = pay
        Else
            lblToman.Text = "تومان"
            ' The toman figure is the rial amount divided by 10.
            lblPayable.Value = Math.Round(pay / 10)
        End If

        If SharedData.AppConfig.POS.ShowPayLetterAsRial Then
            lblPayText.Text = Tools.Num2Alphabet(pay) & " " & SharedData.AppConfig.Company.PriceUnit
        Else
            lblPayText.Text = Tools.Num2Alphabet(Math.Round(pay / 10)) & " تومان"
        End If
    End Sub

    Private Sub btnNewCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewCustomer.Click, miNewCustomer.Click
        AzMsgBox.ShowUnderConstruction()
    End Sub

    ''' <summary>
    ''' Holding Shift reverses a return, setting selected lines from Status 1 back to 0 and clearing
    ''' their colour. Otherwise selected lines with Status 0 become 1 and are coloured red. Each
    ''' change is made on both the POSDetail row and its view row. Nothing is saved if no line
    ''' changed, but the sums are always recomputed.
    ''' </summary>
    Private Sub btnReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReturn.Click, miReturn.Click
        Dim ChangedCount As Integer

        If My.Computer.Keyboard.ShiftKeyDown Then
            'bargashti az ozveie
            Dim I As dsPOS.ViwPOSDetailRow
            For Each RowView As DataRowView In dsoPOS.ViwPOSDetail.DefaultView
                I = CType(RowView.Row, dsPOS.ViwPOSDetailRow)
                If I.Status = 1 AndAlso I.Selected Then
                    dsoPOS.POSDetail.FindByID(I.ID).Status = 0
                    I.Status = 0
                    I.SetForeColorNull()
                    ChangedCount += 1
                End If
            Next

            If ChangedCount <= 0 Then
                AzMsgBox.Show("كالاهاي «برگشت از عودتي» را مشخص كنيد")
            Else
                SaveToDB()
            End If
        Else
            'ozviatrin
            For Each RowView As DataRowView In dsoPOS.ViwPOSDetail.DefaultView
                Dim I As dsPOS.ViwPOSDetailRow = CType(RowView.Row, dsPOS.ViwPOSDetailRow)
                If I.Status = 0 AndAlso I.Selected Then
                    dsoPOS.POSDetail.FindByID(I.ID).Status = 1
                    I.Status = 1
                    I.ForeColor = Color.Red.ToArgb
                    ChangedCount += 1
                End If
            Next

            If ChangedCount <= 0 Then
                AzMsgBox.Show("كالاهاي «عودتي» را مشخص كنيد")
            Else
                SaveToDB()
            End If
        End If

        ComputeDetailSums()
    End Sub

    Private Sub btnUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUser.Click
        ToolTip1.Active = True
    End Sub

    ''' <summary>
    ''' Returns Nothing for CodeTypes.None. The code is matched against one column of
    ''' AccWarehouseInfo, with a null code treated as empty and single quotes doubled so the filter
    ''' string stays valid.
    ''' </summary>
    Public Function FindAccByCode(ByVal Type As AccTypes.CodeTypes, ByVal AccCode As String) As dsAccounts.AccListRow
        Dim CodeColumn As String = ""

        Select Case Type
            Case AccTypes.CodeTypes.None
                Return Nothing
            Case AccTypes.CodeTypes.BarCode
                CodeColumn = "BarCode"
            Case AccTypes.CodeTypes.IranCode
                CodeColumn = "IranCode"
            Case AccTypes.CodeTypes.StandardCode
                CodeColumn = "StandardCode"
        End Select

        Dim rec() As dsAccounts.AccWarehouseInfoRow = CType(SharedData.dsoAccounts.AccWarehouseInfo.Select(CodeColumn & " = '" & If(AccCode, "").Replace("'", "''") & "'"), dsAccounts.AccWarehouseInfoRow())
        Dim res() As dsAccounts.AccListRow = Nothing

        ' Only an exact single match is used, so zero or duplicate matches return Nothing. The
        ' warehouse row's level decides which argument of FindAccListRows receives AccID, and the
        ' first row found is returned.
        If rec.Length = 1 Then
            Select Case rec(0).Type
                Case AccLevels.Level.Detail2
                    res = SharedData.FindAccListRows(0, 0, 0, rec(0).AccID, True)
                Case AccLevels.Level.Detail1
                    res = SharedData.FindAccListRows(0, 0, rec(0).AccID, 0, True)
                Case AccLevels.Level.Control
                    res = SharedData.FindAccListRows(0, rec(0).AccID, 0, 0, True)
                Case AccLevels.Level.Total
                    res = SharedData.FindAccListRows(rec(0).AccID, 0, 0, 0, True)
            End Select

            If Not res Is Nothing AndAlso res.Length > 0 Then Return res(0)
        End If

        Return Nothing
    End Function

End Class
