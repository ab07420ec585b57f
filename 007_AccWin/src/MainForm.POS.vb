Partial Public Class MainForm

    ''' <summary>
    ''' The menu items of the jobs of this area.
    ''' </summary>
    Private Sub AddJobsPOS()
        ' The till, shift-cash and options jobs are modal dialogs, so the main window waits until
        ' they close; the two reports open as MDI children through ShowChild.
        AddJob(mnuPOS, "صندوق فروشگاه", Sub() Call New POS.POSForm().ShowDialog())
        AddJob(mnuPOS, "عملیات صندوق و پایان شیفت", Sub() Call New POS.POSCash().ShowDialog())
        AddJob(mnuPOS, "گزارش عملیات صندوق", Sub() ShowChild(New POS.POSCashPanel))
        AddJob(mnuPOS, "گزارش فروش", Sub() ShowChild(New POS.POSReportPanel))
        AddJob(mnuPOS, "تنظیمات فروشگاه", Sub() Call New POS.POSOptions().ShowDialog())
        ' One POSPrintListGoods form serves two jobs: False prints the price list, True opens its
        ' layout design.
        AddJob(mnuPOS, "فهرست قیمت کالاها", Sub() Call New POS.POSPrintListGoods().ShowDialog(False))
        AddJob(mnuPOS, "طراحی فرمت فهرست قیمت کالاها", Sub() Call New POS.POSPrintListGoods().ShowDialog(True))
        ' The design jobs pass Nothing or zeros as data, with the design flag True.
        AddJob(mnuPOS, "طراحی فرمت رسید فروش", Sub() Call New POS.POSPrint().ShowDialog(Nothing, True))
        AddJob(mnuPOS, "طراحی فرمت رسید صندوق", Sub() Call New POS.POSPrintCash().ShowDialog(0, 0D, True, False))
        AddJob(mnuPOS, "طراحی فرمت فهرست صندوق", Sub() Call New POS.POSPrintCashList().ShowDialog(Nothing, True))
        AddJob(mnuPOS, "طراحی فرمت فهرست فروش", Sub() Call New POS.POSPrintList().ShowDialog(Nothing, True))
    End Sub
End Class
