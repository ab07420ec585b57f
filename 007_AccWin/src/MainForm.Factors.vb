Imports AccWin.AccReports
Imports AccWin.AccTools

Partial Public Class MainForm

    ''' <summary>
    ''' The menu items of the jobs of this area.
    ''' </summary>
    Private Sub AddJobsFactors()
        ' Each of the five list jobs opens a FactorList for one invoice type; every list sends the
        ' invoices it opens to ShowFactor.
        AddJob(mnuFactor, "فهرست فاکتورهای فروش", Sub() ShowFactorList(AccTypes.FactorType.Sell))
        AddJob(mnuFactor, "فهرست فاکتورهای خرید", Sub() ShowFactorList(AccTypes.FactorType.Buy))
        AddJob(mnuFactor, "فهرست برگشت از فروش", Sub() ShowFactorList(AccTypes.FactorType.ReturnFactor))
        AddJob(mnuFactor, "فهرست برگشت از خرید", Sub() ShowFactorList(AccTypes.FactorType.Refound))
        AddJob(mnuFactor, "فهرست پیش فاکتورها", Sub() ShowFactorList(AccTypes.FactorType.Pish))
        ' The three report jobs differ only in the report kind given to FactorPanel; an invoice
        ' the panel opens also goes to ShowFactor.
        AddJob(mnuFactor, "گزارش فروش", Sub() ShowFactorPanel(AccTypes.FactorReportType.Factor))
        AddJob(mnuFactor, "گزارش خرید", Sub() ShowFactorPanel(AccTypes.FactorReportType.Kharid))
        AddJob(mnuFactor, "گزارش کالا", Sub() ShowFactorPanel(AccTypes.FactorReportType.Kala))
        AddJob(mnuFactor, "طراحی فرمت چاپ فاکتور فروش",
               Sub()
                   Using Designer As New FactorPrint
                       ' The cast gives Nothing the row type, so the call binds to the overload
                       ' that takes an invoice row; with no row and True, the sell layout opens
                       ' without invoice data.
                       Designer.ShowDialog(CType(Nothing, AccWinData.dsFactor.AccFactorRow), True, AccTypes.FactorType.Sell)
                   End Using
               End Sub)
    End Sub

    Private Sub ShowFactorList(ByVal Type As AccTypes.FactorType)
        Dim List As New FactorList
        List.MdiParent = Me
        AddHandler List.ShowForm, AddressOf ShowFactor
        List.Show(Type)
    End Sub

    Private Sub ShowFactorPanel(ByVal Type As AccTypes.FactorReportType)
        Dim Panel As New FactorPanel
        ' The panel is owned by the main window rather than made an MDI child, so it stays above
        ' the window instead of inside it.
        Panel.Owner = Me
        AddHandler Panel.ShowFactor, AddressOf ShowFactor
        Panel.Show(Type)
    End Sub

    ''' <summary>An invoice that a list or report opens, shown with its print layout.</summary>
    Private Sub ShowFactor(ByVal sender As Object, ByVal e As FactorList.ShowFactorEvent)
        ' ID 0 names no invoice, so nothing is loaded or shown.
        If e.ID = 0 Then Exit Sub
        Dim ds As New AccWinData.dsFactor
        Dim Data As New Factor
        Data.FillByID(e.ID, ds, False, True)
        ' The detail view holds lines of any invoice loaded into ds; the filter keeps only this
        ' invoice's lines, e.g. ID 42 gives "FactorID=42".
        ds.ViwAccFactorDetail.DefaultView.RowFilter = "FactorID=" & e.ID
        Using Preview As New FactorPrint
            Preview.ShowDialog(ds.AccFactor.FindByID(e.ID), False, e.Type, False, 1)
        End Using
    End Sub
End Class
