Imports AccWin.AccReports
Imports AccWin.AccTools

Partial Public Class MainForm

    ''' <summary>
    ''' The menu items of the jobs of this area.
    ''' </summary>
    Private Sub AddJobsSellFactor()
        ' The three report jobs share PrintSellFactors and differ only in the report type.
        AddJob(mnuFactor, "گزارش سفارشات", Sub() PrintSellFactors(AccTypes.SellFactorReportType.Normal))
        AddJob(mnuFactor, "گزارش خودروهای سفارشات", Sub() PrintSellFactors(AccTypes.SellFactorReportType.Trucks))
        AddJob(mnuFactor, "کارت بارگیری خودروها", Sub() PrintSellFactors(AccTypes.SellFactorReportType.LadingCard))
        AddJob(mnuFactor, "ارسال فایل سفارشات با نامه الکترونیکی",
               Sub()
                   Using Order As New SellFactor
                       ' The startup path is set before sending; the SellFactor object is disposed
                       ' once the sending returns.
                       Order.ApplicationStartupPath = Application.StartupPath
                       Order.SendAddressEmails(1)
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' The orders (or their trucks) the search dialog finds, printed or previewed as the print
    ''' options say (SellFactorPrint; a truck list printed marks its trucks printed).
    ''' </summary>
    Private Sub PrintSellFactors(ByVal RepType As AccTypes.SellFactorReportType)
        Dim Filter As String
        Using Search As New SellFactorSearch
            ' A cancelled search ends the job before any query runs; the filter is read before the
            ' dialog is disposed.
            If Search.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Filter = Search.Filter
        End Using
        ' An empty filter leaves the query unfiltered; a filter such as "X=1" becomes " WHERE
        ' X=1".
        Dim Where As String = IIf(String.IsNullOrEmpty(Filter), "", " WHERE " & Filter)
        Dim Table As DataTable, Title As String, WeightColumn As String
        If RepType = AccTypes.SellFactorReportType.Normal Then
            Table = New AccWinData.dsReports2.ViwAccSellFactorDataTable
            Title = "گزارش سفارشات"
            WeightColumn = "TrucksWeight"
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM dbo.ViwAccSellFactor WITH(NOLOCK)" & Where & " ORDER BY Number", SharedData.MainConnection)
                da.Fill(Table)
            End Using
        Else
            Table = New AccWinData.dsReports2.ViwSellFactorDetailDataTable
            ' Any type other than Normal and Trucks gets the lading-card title.
            Title = IIf(RepType = AccTypes.SellFactorReportType.Trucks, "گزارش خودروهای سفارشات", "کارت بارگیری خودروها")
            WeightColumn = "Weigh"
            ' The search filter runs against the order view, and the matching order IDs pick the
            ' truck rows, so both truck reports find the same orders as the order report; rows
            ' come by order number, then truck date.
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM dbo.ViwSellFactorDetail WITH(NOLOCK) WHERE ID IN (SELECT ID FROM dbo.ViwAccSellFactor WITH(NOLOCK)" & Where & ") ORDER BY Number, TruckDate", SharedData.MainConnection)
                da.Fill(Table)
            End Using
        End If
        ' With no rows the user is told and the printer options never open.
        If Table.Rows.Count = 0 Then
            FenletorLib.AzMsgBox.Show("سفارشی با این شرایط یافت نشد", "توجه")
            Exit Sub
        End If
        Dim Options As New PrinterOptions
        If Options.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Sum over a column with no values gives DBNull, shown as 0; a sum of 1234.5 formats as
        ' "1,234.5".
        Dim WeightSum As Object = Table.Compute("Sum(" & WeightColumn & ")", "")
        Dim Report As New SellFactorPrint
        Report.MdiParent = Me
        ' The Boolean is True for both truck reports and False for the order report.
        Report.ShowReport(Title, Table, Options, "", 0, RepType <> AccTypes.SellFactorReportType.Normal,
                          "جمع وزن: " & Format(IIf(IsDBNull(WeightSum), 0, WeightSum), "#,0.###"), RepType, "", "")
    End Sub
End Class
