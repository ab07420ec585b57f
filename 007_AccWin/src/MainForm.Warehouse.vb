Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

Partial Public Class MainForm

    ''' <summary>
    ''' The menu items of the jobs of this area.
    ''' </summary>
    Private Sub AddJobsWarehouse()
        AddJob(mnuWarehouse, "دفتر كالا",
               Sub()
                   Dim Form As New WarehousePanel
                   AddHandler Form.ShowDocument, AddressOf ShowWarehouseDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuWarehouse, "آمار کلی وضعیت تحویل (كالاهای سریال‌دار)", Sub() ShowChild(New WarehouseRem))
        AddJob(mnuWarehouse, "آمار کلی وضعیت تحویل (همه رسیدها)", Sub() ShowChild(New WarehouseRem2))
        AddJob(mnuWarehouse, "اطلاعات كالا",
               Sub()
                   Dim Item As dsAccounts.AccListRow = SelectGoods()
                   If Item Is Nothing Then Exit Sub
                   Using Info As New AccWarehouseInfo
                       If Info.Show(Item, True) = DialogResult.OK Then SharedData.daWarehouseInfo.Update(SharedData.dsoAccounts.AccWarehouseInfo)
                   End Using
               End Sub)
        AddJob(mnuWarehouse, "موجودی و میانگین فی كالا",
               Sub()
                   Dim Item As dsAccounts.AccListRow = SelectGoods()
                   If Item IsNot Nothing Then AzMsgBox.Show(GoodsStockText(Item), Item.Title)
               End Sub)
        AddJob(mnuWarehouse, "بازسازی فی حواله‌ها",
               Sub()
                   IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "Log"))
                   Using wh As New Warehouse
                       Dim n As Integer = wh.RecalculateOutNetPrice(Nothing, wh.GetFirstDate(""), wh.GetLastDate(""), Nothing, "", True, False, False)
                       AzMsgBox.Show("تعداد بندهای اصلاح شده: " & Math.Max(n, 0), "بازسازی فی حواله‌ها")
                   End Using
               End Sub)
        ' The receipts of assembled goods (the product tree) with no price take the mean cost of their parts.
        AddJob(mnuWarehouse, "بازسازی فی رسیدهای تولید (درخت محصول)",
               Sub()
                   IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "Log"))
                   Using wh As New Warehouse
                       Dim n As Integer = wh.RecalculateInNetPrice(Nothing, wh.GetFirstDate(""), wh.GetLastDate(""), Nothing, "", False, True, True, "")
                       AzMsgBox.Show("تعداد بندهای اصلاح شده: " & Math.Max(n, 0), "بازسازی فی رسیدهای تولید")
                   End Using
               End Sub)
        AddJob(mnuWarehouse, "شماره‌گذاری مجدد فرم‌های انبار",
               Sub()
                   If AzMsgBox.Show("فرم‌های هر نوع در هر انبار به ترتیب تاریخ از 1 شماره‌گذاری شوند؟", "شماره‌گذاری مجدد", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
                   AzMsgBox.Show("تعداد فرم‌های شماره‌گذاری شده: " & RenumberWarehouseForms(), "شماره‌گذاری مجدد")
               End Sub)
    End Sub

    ''' <summary>Renumbers the forms of every kind, each warehouse on its own, from 1; returns how many.</summary>
    Friend Shared Function RenumberWarehouseForms() As Integer
        Dim Count As Integer = 0
        Using wh As New Warehouse
            For Each Type As AccTypes.WarehouseType In [Enum].GetValues(GetType(AccTypes.WarehouseType))
                Count += wh.RearrangeWareNumbers(Type, 0, 1)
            Next
        End Using
        Return Count
    End Function

    ''' <summary>
    ''' The stock of an item in every warehouse (in, out, remaining) and its value and mean price
    ''' today by the company's mean method.
    ''' </summary>
    Friend Shared Function GoodsStockText(ByVal Item As dsAccounts.AccListRow) As String
        Dim Rem2 As Decimal, SumPrice As Decimal, SumNum As Decimal, Mean As Decimal
        Dim Remainder As Decimal
        Using wh As New Warehouse
            Remainder = wh.GetRemainder(0, Item, Rem2)
        End Using
        Warehouse.ComputeNetPrice(Item, Today, SumPrice, SumNum, Mean, SharedData.AppConfig.Warehouse.MeanType, 0, 0)
        Dim Format As String = Common.NumberFormat(SharedData.AppConfig.Warehouse.Decimals)
        Return "موجودی: " & Remainder.ToString(Format) & vbCrLf &
               "مبلغ موجودی: " & SumPrice.ToString(Format) & vbCrLf &
               "میانگین فی: " & Mean.ToString(Format)
    End Function

    ''' <summary>A goods account picked in the account picker dialog; Nothing when cancelled.</summary>
    Private Function SelectGoods() As dsAccounts.AccListRow
        Using Dialog As New WareSelectTotal
            Dialog.Text = "انتخاب كالا"
            If Dialog.ShowDialog(Me) <> DialogResult.OK Then Return Nothing
            Return CType(Dialog.SelectedRow, dsAccounts.AccListRow)
        End Using
    End Function

    ''' <summary>
    ''' What a warehouse list asks to show: a voucher line (DocEventType.Ledger with its ID) opens
    ''' as the ledgers open it; a warehouse form has no form of its own here.
    ''' </summary>
    Private Sub ShowWarehouseDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        If e.HeaderID = DocEventType.Ledger AndAlso e.ItemID > 0 Then
            ShowLedgerDocument(sender, New LedgerShow.ShowDocEvent(0, e.ItemID))
        End If
    End Sub
End Class
