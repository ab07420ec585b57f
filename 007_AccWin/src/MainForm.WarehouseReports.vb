Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData

Partial Public Class MainForm

    ''' <summary>
    ''' The menu items of the jobs of this area.
    ''' </summary>
    Private Sub AddJobsWarehouseReports()
        ' Each balance and cost panel opens as an MDI child whose document requests go to
        ' ShowWarehouseDocument, which opens only voucher lines.
        AddJob(mnuWarehouse, "گردش و موجودی انبار",
               Sub()
                   Dim Form As New WarehouseBalancePanel
                   AddHandler Form.ShowDocument, AddressOf ShowWarehouseDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuWarehouse, "گردش و موجودی انبار 8 ستونی",
               Sub()
                   Dim Form As New Warehouse8ColBalancePanel
                   AddHandler Form.ShowDocument, AddressOf ShowWarehouseDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuWarehouse, "لیست رسیدها و حواله‌ها",
               Sub()
                   Dim Form As New WarehouseInOutPanel
                   AddHandler Form.ShowDocument, AddressOf ShowWarehouseDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuWarehouse, "گزارش فروش خشك كنی",
               Sub()
                   Dim Form As New WarehouseKhoskKoniPanel
                   AddHandler Form.ShowDocument, AddressOf ShowWarehouseDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuWarehouse, "گزارش خرید خشك كنی",
               Sub()
                   Dim Form As New WarehouseKhoskKoniKharidPanel
                   AddHandler Form.ShowDocument, AddressOf ShowWarehouseDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuWarehouse, "دفتر مركز هزینه",
               Sub()
                   Dim Form As New WarehouseMarkazHazinehPanel
                   AddHandler Form.ShowDocument, AddressOf ShowWarehouseDocument
                   ShowChild(Form)
               End Sub)
        ' The count-sheet and tag panels raise no document requests here, so no handler is
        ' attached.
        AddJob(mnuWarehouse, "چاپ برگ شمارش انبارگردانی", Sub() ShowChild(New WareCountPanel))
        AddJob(mnuWarehouse, "لیست انبارگردانی",
               Sub()
                   Dim ds As New dsReports2
                   ' The list is loaded before the printer dialog, so it is read even when the
                   ' user then cancels.
                   FillWareCountList(ds)
                   Dim Options As New PrinterOptions
                   ' A5 portrait is disabled and A4 portrait preselected; the report is built only
                   ' when the options dialog returns OK.
                   Options.SetEnablePaper(PrinterOptions.PaperType.A5Portrait, False)
                   Options.rbA4Portrait.IsChecked = True
                   If Options.ShowDialog() = DialogResult.OK Then
                       Dim Form As New WareCountListPrint
                       Form.ShowReport("لیست انبارگردانی", ds.ViwWareCount, Options, Me)
                   End If
               End Sub)
        AddJob(mnuWarehouse, "چاپ تگ انبارگردانی", Sub() ShowChild(New WareTagPanel))
        AddJob(mnuWarehouse, "انتخاب حساب كل انبار",
               Sub()
                   Using Dialog As New WareSelectTotal
                       With SharedData.AppConfig.Warehouse.TotalAccountGoods
                           ' A saved goods total account (TotalID not 0) is preselected in the
                           ' picker by its four IDs.
                           If .TotalID <> 0 Then Dialog.SelectedRow = SharedData.FindAccListRow(.TotalID, .ControlID, .DetailID1, .DetailID2, False, False)
                       End With
                       ' Cancelling, or confirming with no row, leaves the saved account
                       ' unchanged.
                       If Dialog.ShowDialog(Me) = DialogResult.OK AndAlso Dialog.SelectedRow IsNot Nothing Then
                           With CType(Dialog.SelectedRow, dsAccounts.AccListRow)
                               SharedData.AppConfig.Warehouse.TotalAccountGoods = New AccConfigurationValues.Account(.TotalID, .ControlID, .DetailID1, .DetailID2)
                           End With
                           ' The new account's four IDs replace the setting, and the configuration
                           ' is saved for the signed-in user.
                           SharedData.AppConfig.Save(PublicValues.CurUser.ID)
                       End If
                   End Using
               End Sub)
        ' The two profit jobs differ only in where the sell price comes from: warehouse out forms
        ' or invoices.
        AddJob(mnuWarehouse, "سود و زیان فروش (بر اساس حواله‌ها)", Sub() ShowBenefit(WareTotalBenefit.SellPriceType.WareOut))
        AddJob(mnuWarehouse, "سود و زیان فروش (بر اساس فاکتورها)", Sub() ShowBenefit(WareTotalBenefit.SellPriceType.Factor))
    End Sub

    Private Sub ShowBenefit(ByVal Type As WareTotalBenefit.SellPriceType)
        Dim Form As New WareTotalBenefit
        Form.MdiParent = Me
        Form.Show(Type)
    End Sub

    ''' <summary>The stock-take rows of every warehouse, by warehouse and code.</summary>
    Friend Shared Sub FillWareCountList(ByVal ds As dsReports2)
        ' Rows with ID 0 are left out; the rest come by warehouse, then item code.
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ViwWareCount WITH(NOLOCK) WHERE ID<>0 ORDER BY WarehouseID, Code", SharedData.MainConnection)
            ' Constraints are switched off before Fill, so view rows that break the typed table's
            ' constraints do not make the fill throw.
            ds.EnforceConstraints = False
            da.Fill(ds.ViwWareCount)
        End Using
    End Sub
End Class
