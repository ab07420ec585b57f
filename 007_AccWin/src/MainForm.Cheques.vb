Imports AccWin.AccReports

Partial Public Class MainForm

    ''' <summary>
    ''' The menu items of the jobs of this area.
    ''' </summary>
    Private Sub AddJobsCheques()
        ' The six flags run ChequeIn, ChequeOut, CashIn, CashOut, PayaIn, PayaOut; the cash report
        ' sets both cash flags and the internet report both Paya flags, so each of those lists
        ' receipts and payments together.
        AddJob(mnuCheque, "گزارش اسناد دریافتنی", Sub() ShowChequePanel(True, False, False, False, False, False))
        AddJob(mnuCheque, "گزارش اسناد پرداختنی", Sub() ShowChequePanel(False, True, False, False, False, False))
        AddJob(mnuCheque, "گزارش دریافت و پرداخت نقدی", Sub() ShowChequePanel(False, False, True, True, False, False))
        AddJob(mnuCheque, "گزارش دریافت و پرداخت اینترنتی", Sub() ShowChequePanel(False, False, False, False, True, True))
        AddJob(mnuCheque, "راس گیری چک‌ها",
               Sub()
                   Dim Form As New ChequeWeightedMean
                   Dim Table As AccWinData.dsReports.AccChequeWeightedMeanDataTable = Nothing
                   Form.MdiParent = Me
                   Form.Show(Table)
               End Sub)
        AddJob(mnuCheque, "لیست چک‌های پرداختنی خطادار", Sub() ShowChequeErrors(New ChequeErrors))
        AddJob(mnuCheque, "لیست چک‌های دریافتنی خطادار", Sub() ShowChequeErrors(New ChequeInErrors))
    End Sub

    ''' <summary>The cheque and cash report panel for the kinds given; its vouchers open here.</summary>
    Private Sub ShowChequePanel(ByVal ChequeIn As Boolean, ByVal ChequeOut As Boolean, ByVal CashIn As Boolean, ByVal CashOut As Boolean, ByVal PayaIn As Boolean, ByVal PayaOut As Boolean)
        Dim Panel As New ChequePanel
        Panel.MdiParent = Me
        ' The lambda unpacks the event's ItemID so the panel's event type fits
        ' ShowChequeDocument's plain Long parameter.
        AddHandler Panel.ShowDocument, Sub(sender As Object, e As ChequeShow.ShowDocEvent) ShowChequeDocument(e.ItemID)
        Panel.Show(ChequeIn, ChequeOut, CashIn, CashOut, PayaIn, PayaOut)
    End Sub

    ''' <summary>
    ''' The two error forms declare different ShowDocEvent types, so the type test picks which event
    ''' to attach; any form that is not ChequeErrors is cast to ChequeInErrors, so only these two
    ''' kinds may be passed.
    ''' </summary>
    Private Sub ShowChequeErrors(ByVal Form As Form)
        If TypeOf Form Is ChequeErrors Then
            AddHandler CType(Form, ChequeErrors).ShowDocument, Sub(sender As Object, e As ChequeErrors.ShowDocEvent) ShowChequeDocument(e.ItemID)
        Else
            AddHandler CType(Form, ChequeInErrors).ShowDocument, Sub(sender As Object, e As ChequeInErrors.ShowDocEvent) ShowChequeDocument(e.ItemID)
        End If
        ShowChild(Form)
    End Sub

    ''' <summary>The voucher line of a cheque (its issue, cash or return line).</summary>
    Private Sub ShowChequeDocument(ByVal ItemID As Long)
        ' An ItemID of 0 means there is no line to show, and no dialog opens.
        If ItemID = 0 Then Exit Sub
        ' The Using block disposes the modal dialog as soon as it closes.
        Using Item As New ShowDocItem
            Item.ShowDialog(ItemID)
        End Using
    End Sub
End Class
