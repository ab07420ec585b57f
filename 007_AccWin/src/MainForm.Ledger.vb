Imports AccWin.AccReports
Imports AccWin.AccTools

Partial Public Class MainForm

    ''' <summary>
    ''' The menu items of the jobs of this area.
    ''' </summary>
    Private Sub AddJobsLedger()
        AddJob(mnuAccounting, "دفتر کل", Sub() ShowLedgerPanel(AccTypes.BookType.Total))
        AddJob(mnuAccounting, "دفتر معین", Sub() ShowLedgerPanel(AccTypes.BookType.Control))
        AddJob(mnuAccounting, "دفتر تفصیلی", Sub() ShowLedgerPanel(AccTypes.BookType.Detail1))
        AddJob(mnuAccounting, "دفتر تفصیلی در تفصیلی", Sub() ShowLedgerPanel(AccTypes.BookType.Detail2))
        AddJob(mnuAccounting, "دفتر روزنامه", Sub() ShowLedgerPanel(AccTypes.BookType.Journal))
        AddJob(mnuAccounting, "دفاتر الکترونیک",
               Sub()
                   Dim Form As New LedgerElectronic
                   AddHandler Form.ShowDocument, AddressOf ShowLedgerDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuAccounting, "فروش‌های سررسید شده",
               Sub()
                   Dim Form As New LedgerShow
                   Form.MdiParent = Me
                   AddHandler Form.ShowDocument, AddressOf ShowLedgerDocument
                   Form.Show("AccDocumentGoods", DueSalesFilter)
               End Sub)
    End Sub

    ''' <summary>
    ''' The voucher lines of the credit sales invoices (AccFactor: Type 1 = FactorType.Sell, PayType 1) whose term
    ''' (PayTime days after the invoice date) has passed.
    ''' </summary>
    Private Const DueSalesFilter As String = "ItemID in (Select DocItemID From AccFactor WITH(NOLOCK) WHERE [Type]=1 AND PayType=1 AND DATEADD(day, PayTime, [Date]) <= GETDATE())"

    ''' <summary>The ledger panel of a book; the lines its ledgers open are shown here.</summary>
    Private Sub ShowLedgerPanel(ByVal Type As AccTypes.BookType)
        Dim Panel As New LedgerPanel
        Panel.MdiParent = Me
        AddHandler Panel.ShowDocument, AddressOf ShowLedgerDocument
        Panel.Show(Type)
    End Sub

    ''' <summary>
    ''' The voucher line a ledger row stands for; a row that sums a voucher (brief ledgers, ItemID 0)
    ''' opens that voucher's lines. The rows of unshipped orders are in no voucher.
    ''' </summary>
    Private Sub ShowLedgerDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        If e.TypeOfForm <> LedgerShow.ShowDocEvent.FormType.Documnet Then Exit Sub
        If e.ItemID > 0 Then
            Using Item As New ShowDocItem
                Item.ShowDialog(e.ItemID)
            End Using
        ElseIf e.HeaderID > 0 Then
            Using cmd As New SqlClient.SqlCommand("SELECT Number FROM AccDocHeader WITH(NOLOCK) WHERE ID=@ID", SharedData.MainConnection)
                cmd.Parameters.AddWithValue("@ID", e.HeaderID)
                Dim WasOpen As Boolean = SharedData.MainConnection.State = ConnectionState.Open
                If Not WasOpen Then SharedData.MainConnection.Open()
                Dim Number As Object = cmd.ExecuteScalar()
                If Not WasOpen Then SharedData.MainConnection.Close()
                If Number Is Nothing OrElse IsDBNull(Number) Then Exit Sub
                Dim Form As New DocsShow
                Form.MdiParent = Me
                AddHandler Form.ShowDocument, Sub(s As Object, ev As DocsShow.ShowDocEvent) ShowLedgerDocument(s, New LedgerShow.ShowDocEvent(0, ev.ItemID))
                Form.Show(CLng(Number))
            End Using
        End If
    End Sub
End Class
