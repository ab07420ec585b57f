' Shows the current user's open sales and cash-box movements for one cash name, and records
' end-of-shift totals and manual cash-box entries. RefreshValues loads dsoPOS through
' ObjPos.FillForCash and adds up the rows. The sums it writes into the text boxes trigger the
' TextChanged handlers, which fill txtPaySum and txtCashSum. The end-shift and cash-save handlers
' add POSCash rows to that same dataset, create accounting articles, save, and then refresh again.
' Timer1 repeats the refresh while the form is visible.
Imports FenletorLib
Imports AccWin.AccTools
Imports POS.dsPOS
Imports AccWinData

Public Class POSCash
#Region "Enums"
    ''' <summary>
    ''' The values are implicit, so PayCash is 0 and CashOut is 5, as the trailing comments show.
    ''' These values are stored in POSCash.Action and also index ActionName.
    ''' </summary>
    Enum CashTypes
        PayCash 'فروش        0
        PayPOS 'بانکی        1
        PayCredit 'اعتباری   2
        CashMissed 'کسر صندوق 3
        CashAdd 'اضافه جدید  4
        CashOut 'برداشت شخصی 5
    End Enum
#End Region

    ''' <summary>
    ''' Loaded by RefreshValues and written to by the save handlers, so end-shift links exactly the
    ''' POSMain rows that the last refresh loaded.
    ''' </summary>
    Dim dsoPOS As New dsPOS
    Dim ObjPos As New POSData
    ''' <summary>
    ''' Indexed by CashTypes, so its order must match the enum.
    ''' </summary>
    Public Shared ActionName() As String = {"فروش نقدي", "واريز به كارت بانك", "فروش اعتباري", "كسر صندوق", "اضافه به صندوق", "برداشت از صندوق"}

    Private Sub POSCash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUser.Text = PublicValues.CurUser.Title.Trim
        Common.SetSmallListComboBox(cbCashNames, "POSMain", "CashName")

        ' Value is reset to 0 before Maximum changes so it stays in range, then the box selects
        ' the last number; if GetDocLastNumber returns 25, the range is 0..25 and 25 is shown,
        ' which fires NumDocNumber_ValueChanged.
        NumDocNumber.Minimum = 0
        NumDocNumber.Value = 0
        NumDocNumber.Maximum = ObjPos.GetDocLastNumber
        NumDocNumber.Value = NumDocNumber.Maximum
        ' The designer sets the timer's 60000 after the refresh box's value, so the box's minutes
        ' are applied here.
        Timer1.Interval = txtRefreshTime.Value * 60000

        RefreshValues()
    End Sub

    Private Sub RefreshValues()
        Dim MyMainRow As POSMainRow
        Dim MyRow As POSCashRow
        WaitMessage.Show("در حال انجام محاسبات صندوق ...", "")
        lblDateTime.Text = New PersianDate().GetLongDateTime(3, False, True, True)
        Dim CashPayOut As Decimal = 0
        Dim CashPayPOS As Decimal = 0
        Dim PayDiscont As Decimal = 0
        Dim CashInitialValue As Decimal = 0
        Try
            ' Only rows with Status=0 for this user whose trimmed CashName equals the combo text
            ' are loaded; single quotes in the name are doubled so the filter string stays valid.
            ObjPos.FillForCash(dsoPOS, "Status=0 and Updater=" & PublicValues.CurUser.ID & " AND LTrim(RTrim(CashName))='" & cbCashNames.Text.Trim.Replace("'", "''") & "'")

            For Each MyMainRow In dsoPOS.POSMain
                PayDiscont += MyMainRow.Discont
                CashPayOut += MyMainRow.PayCash
                CashPayPOS += MyMainRow.PayPOS
            Next

            ' PayCash and CashAdd raise the balance, while CashMissed and CashOut lower it; PayPOS
            ' and PayCredit are ignored. For example, CashAdd 500, CashOut 200 and PayCash 1000
            ' give 1300.
            For Each MyRow In dsoPOS.POSCash
                Select Case MyRow.Action
                    Case CashTypes.CashAdd
                        CashInitialValue += MyRow.Value
                    Case CashTypes.CashMissed
                        CashInitialValue -= MyRow.Value
                    Case CashTypes.CashOut
                        CashInitialValue -= MyRow.Value
                    Case CashTypes.PayCash
                        CashInitialValue += MyRow.Value
                End Select
            Next
        Finally
            ' Finally hides the wait message even if the fill throws; the exception still
            ' propagates, so the boxes below keep their old values.
            WaitMessage.Hide()
        End Try

        txtPayDiscont.Value = PayDiscont
        txtPayCash.Value = CashPayOut
        txtPayPOS.Value = CashPayPOS

        ' Setting these boxes fires txtCashOut_TextChanged, and the manual-entry boxes are cleared
        ' to 0 for the next entry; txtPayCredit is left as the user typed it.
        txtCashPay.Value = CashPayOut
        txtCashInitial.Value = CashInitialValue
        txtCashAdd.Value = 0
        txtCashMissed.Value = 0
        txtCashOut.Value = 0

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click, miRefresh.Click
        RefreshValues()
    End Sub

    Private Sub txtCreditSell_TextChanged(sender As Object, e As EventArgs) Handles txtPayCash.TextChanged,
        txtPayPOS.TextChanged,
        txtPayCredit.TextChanged
        ' Turning the timer off and on restarts its countdown, so each edit postpones the next
        ' automatic refresh by a full interval. For example, cash 1000, POS 500 and credit 200
        ' give a sum of 1700.
        Timer1.Enabled = False
        txtPaySum.Value = txtPayCash.Value + txtPayPOS.Value + txtPayCredit.Value
        Timer1.Enabled = True
    End Sub


    Private Sub btnEndShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndShift.Click, miEndShift.Click
        Dim MyRow As POSCashRow = Nothing
        ' In Coded mode each nonzero total gets its own cash row, article and save. Otherwise a
        ' single article is created from the whole dataset first, and the cash rows are added and
        ' saved once afterwards.
        If SharedData.AppConfig.POS.DocGeneration = AccConfigurationValues.WarehouseDocGenerationTypes.Coded Then
            If txtPayCash.Value <> 0 Then
                ' The row's cash name comes from the saved settings, not from cbCashNames.
                MyRow = dsoPOS.POSCash.AddPOSCashRow( _
                        Now(), CashTypes.PayCash, txtPayCash.Value, Now(), PublicValues.CurUser.ID, 0, Nothing, Nothing, ActionName(CashTypes.PayCash), PublicValues.CurUser.Title, "", False, 0, 0, My.MySettings.Default.CashName)
                ' Every loaded sale row is stamped with the new cash row's ID, tying those sales
                ' to this shift close.
                For Each MyMainRow As POSMainRow In dsoPOS.POSMain
                    MyMainRow.CashIDPay = MyRow.ID
                Next
                If MyRow IsNot Nothing Then
                    If ObjPos.CreateArticle(dsoPOS, NumDocNumber.Value, MyRow) Then
                        ' Saving happens only when CreateArticle reports success; here the second
                        ' flag is True, whereas btnCashSave passes False.
                        ObjPos.SaveCash(dsoPOS, False, True, True)
                    End If
                End If
            End If
            If txtPayPOS.Value <> 0 Then
                MyRow = dsoPOS.POSCash.AddPOSCashRow( _
                        Now(), CashTypes.PayPOS, txtPayPOS.Value, Now(), PublicValues.CurUser.ID, 0, Nothing, Nothing, ActionName(CashTypes.PayPOS), PublicValues.CurUser.Title, "", False, 0, 0, My.MySettings.Default.CashName)
                For Each MyMainRow As POSMainRow In dsoPOS.POSMain
                    MyMainRow.CashIDPos = MyRow.ID
                Next
                If MyRow IsNot Nothing Then
                    If ObjPos.CreateArticle(dsoPOS, NumDocNumber.Value, MyRow) Then
                        ObjPos.SaveCash(dsoPOS, False, True, True)
                    End If
                End If
            End If
            If txtPayCredit.Value <> 0 Then
                MyRow = dsoPOS.POSCash.AddPOSCashRow( _
                        Now(), CashTypes.PayCredit, txtPayCredit.Value, Now(), PublicValues.CurUser.ID, 0, Nothing, Nothing, ActionName(CashTypes.PayCredit), PublicValues.CurUser.Title, "", False, 0, 0, My.MySettings.Default.CashName)
                For Each MyMainRow As POSMainRow In dsoPOS.POSMain
                    MyMainRow.CashIDCredit = MyRow.ID
                Next
                If MyRow IsNot Nothing Then
                    If ObjPos.CreateArticle(dsoPOS, NumDocNumber.Value, MyRow) Then
                        ObjPos.SaveCash(dsoPOS, False, True, True)
                    End If
                End If
            End If
        Else
            If ObjPos.CreateArticle(SharedData.AppConfig.POS.DocGeneration, NumDocNumber.Value, dsoPOS) Then
                ObjPos.SaveCash(dsoPOS, False, True, True)
            End If
            If txtPayCash.Value <> 0 Then
                MyRow = dsoPOS.POSCash.AddPOSCashRow( _
                        Now(), CashTypes.PayCash, txtPayCash.Value, Now(), PublicValues.CurUser.ID, 0, Nothing, Nothing, ActionName(CashTypes.PayCash), PublicValues.CurUser.Title, "", False, 0, 0, My.MySettings.Default.CashName)
                For Each MyMainRow As POSMainRow In dsoPOS.POSMain
                    MyMainRow.CashIDPay = MyRow.ID
                Next
            End If
            If txtPayPOS.Value <> 0 Then
                MyRow = dsoPOS.POSCash.AddPOSCashRow( _
                        Now(), CashTypes.PayPOS, txtPayPOS.Value, Now(), PublicValues.CurUser.ID, 0, Nothing, Nothing, ActionName(CashTypes.PayPOS), PublicValues.CurUser.Title, "", False, 0, 0, My.MySettings.Default.CashName)
                For Each MyMainRow As POSMainRow In dsoPOS.POSMain
                    MyMainRow.CashIDPos = MyRow.ID
                Next
            End If
            If txtPayCredit.Value <> 0 Then
                MyRow = dsoPOS.POSCash.AddPOSCashRow( _
                        Now(), CashTypes.PayCredit, txtPayCredit.Value, Now(), PublicValues.CurUser.ID, 0, Nothing, Nothing, ActionName(CashTypes.PayCredit), PublicValues.CurUser.Title, "", False, 0, 0, My.MySettings.Default.CashName)
                For Each MyMainRow As POSMainRow In dsoPOS.POSMain
                    MyMainRow.CashIDCredit = MyRow.ID
                Next
            End If
            ' MyRow is still Nothing only if all three totals were zero, so nothing is saved then.
            If MyRow IsNot Nothing Then
                ObjPos.SaveCash(dsoPOS, False, True, True)
            End If
        End If
        ' MyRow holds the last row added, so the message appears only when no total was nonzero;
        ' otherwise the refresh reloads the now-updated data.
        If MyRow Is Nothing Then
            AzMsgBox.Show("عملياتي صورت نگرفت")
        Else
            btnRefresh.PerformClick()
        End If
    End Sub

    Private Sub btnCashSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCashSave.Click, miCashSave.Click
        Dim MyRow As POSCashRow = Nothing
        ' Amounts are stored as entered; RefreshValues applies the sign by action type. The
        ' entries are processed in the order add, out, missed.
        If txtCashAdd.Value <> 0 Then
            MyRow = dsoPOS.POSCash.AddPOSCashRow( _
                    Now(), CashTypes.CashAdd, txtCashAdd.Value, Now(), PublicValues.CurUser.ID, 0, Nothing, Nothing, ActionName(CashTypes.CashAdd), PublicValues.CurUser.Title, "", False, 0, 0, My.MySettings.Default.CashName)
            If MyRow IsNot Nothing Then
                If ObjPos.CreateArticle(dsoPOS, NumDocNumber.Value, MyRow) Then
                    ObjPos.SaveCash(dsoPOS, False, False, True)
                End If
            End If
        End If
        If txtCashOut.Value <> 0 Then
            MyRow = dsoPOS.POSCash.AddPOSCashRow( _
                    Now(), CashTypes.CashOut, txtCashOut.Value, Now(), PublicValues.CurUser.ID, 0, Nothing, Nothing, ActionName(CashTypes.CashOut), PublicValues.CurUser.Title, "", False, 0, 0, My.MySettings.Default.CashName)
            If MyRow IsNot Nothing Then
                If ObjPos.CreateArticle(dsoPOS, NumDocNumber.Value, MyRow) Then
                    ObjPos.SaveCash(dsoPOS, False, False, True)
                End If
            End If
        End If
        If txtCashMissed.Value <> 0 Then
            MyRow = dsoPOS.POSCash.AddPOSCashRow( _
                    Now(), CashTypes.CashMissed, txtCashMissed.Value, Now(), PublicValues.CurUser.ID, 0, Nothing, Nothing, ActionName(CashTypes.CashMissed), PublicValues.CurUser.Title, "", False, 0, 0, My.MySettings.Default.CashName)
            If MyRow IsNot Nothing Then
                If ObjPos.CreateArticle(dsoPOS, NumDocNumber.Value, MyRow) Then
                    ObjPos.SaveCash(dsoPOS, False, False, True)
                End If
            End If
        End If
        ' Nothing here means all three entry boxes were zero.
        If MyRow Is Nothing Then
            AzMsgBox.Show("عملياتي صورت نگرفت")
        Else
            btnRefresh.PerformClick()
        End If
    End Sub

    Private Sub btnSellList_Click(sender As Object, e As EventArgs) Handles btnSellList.Click, miSellList.Click
        ' Opens the sales list modally with this form as its owner.
        Dim ShowFrm As New POSReportShow With {.Owner = Me, .PanelForm = Nothing}
        ShowFrm.ShowDialog()
        ShowFrm.Activate()
    End Sub

    Private Sub btnCashList_Click(sender As Object, e As EventArgs) Handles btnCashList.Click, miCashList.Click
        ' Opens the cash-movement list modally with this form as its owner.
        Dim ShowFrm As New POSCashShow With {.Owner = Me, .PanelForm = Nothing}
        ShowFrm.ShowDialog()
        ShowFrm.Activate()
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click, miEnd.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Skips the reload, with its wait message and database fill, while the form is hidden.
        If Me.Visible Then
            RefreshValues()
        End If
    End Sub

    Private Sub txtRefreshTime_ValueChanged(sender As Object, e As EventArgs) Handles txtRefreshTime.ValueChanged
        ' Converts minutes to milliseconds; 5 becomes 300000.
        Timer1.Interval = txtRefreshTime.Value * 60000
    End Sub

    Private Sub txtCashOut_TextChanged(sender As Object, e As EventArgs) Handles txtCashOut.TextChanged, txtCashAdd.TextChanged, txtCashMissed.TextChanged, txtCashInitial.TextChanged, txtCashPay.TextChanged
        Timer1.Enabled = False
        ' For example, initial 1300 + pay 1000 - missed 50 + add 0 - out 100 = 2150.
        txtCashSum.Value = (txtCashInitial.Value + txtCashPay.Value - txtCashMissed.Value) + txtCashAdd.Value - txtCashOut.Value
        Timer1.Enabled = True
    End Sub

    Private Sub btnPrintList_Click(sender As Object, e As EventArgs) Handles btnPrintList.Click, miPrintList.Click
        AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub btnPrintCash_Click(sender As Object, e As EventArgs) Handles btnPrintCash.Click, miPrintCash.Click
        Dim PrintFrm As New POSPrintCash
        ' Passes the last number from ObjPos and the displayed cash total; the dialog is disposed
        ' after it closes.
        PrintFrm.ShowDialog(ObjPos.GetLastNumber, txtCashSum.Value, False, True)
        PrintFrm.Dispose()
    End Sub

    Private Sub NumDocNumber_ValueChanged(sender As Object, e As EventArgs) Handles NumDocNumber.ValueChanged
        ' Shows how many items the selected document number has; this also runs during load when
        ' the value is set.
        lblDocNum.Text = ObjPos.GetDocItemCount(NumDocNumber.Value)
    End Sub
End Class
