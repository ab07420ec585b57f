Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

''' <summary>
''' The warehouse stock card and delivery jobs on the sample: rice (1-05-001, IDs
''' 1,5,6,0) in warehouse 1: 1000 kg @ 30,000 opening (1405/01/01), 2000 kg @ 33,000 received
''' (1405/01/15), 500 and 1000 kg issued at the mean 32,000: 1500 kg worth 48,000,000 remain.
''' Oil (1,5,7,0): 300 kg with serials 1001..1300 in warehouse 1 (100 delivered, 50 being
''' delivered) and 100 kg in warehouse 2.
''' </summary>
Public Class WarehouseTests
    Implements IClassFixture(Of SampleCompany)

    ''' <summary>
    ''' The four IDs run in the order total, control, detail1, detail2, as AddForm writes them into
    ''' OrderTotalID through OrderDetailID2 and as Goods and SetSelected take them.
    ''' </summary>
    Private Shared ReadOnly Rice As Long() = {1, 5, 6, 0}
    Private Shared ReadOnly Oil As Long() = {1, 5, 7, 0}

    ''' <summary>
    ''' Every control these tests touch is reached by its field name as a string through
    ''' DocumentsCompany.Member, so each name here has to match the form's own field name.
    ''' </summary>
    Private Shared Function Member(Of T)(ByVal Form As Object, ByVal Name As String) As T
        Return DocumentsCompany.Member(Of T)(Form, Name)
    End Function

    ''' <summary>
    ''' Gives the number a rial label on the form holds, read from its Value rather than its text.
    ''' </summary>
    Private Shared Function Label(ByVal Form As Form, ByVal Name As String) As Decimal
        Return Member(Of AccRialLabel)(Form, Name).Value
    End Function

    ''' <summary>
    ''' Finds the goods' row in the shared chart by its four IDs; the two trailing False arguments
    ''' are passed as they stand.
    ''' </summary>
    Private Shared Function Goods(ByVal IDs As Long()) As dsAccounts.AccListRow
        Return SharedData.FindAccListRow(IDs(0), IDs(1), IDs(2), IDs(3), False, False)
    End Function

    ''' <summary>A goods book panel of an item over every date of the sample.</summary>
    Private Shared Function BookPanel(ByVal IDs As Long()) As WarehousePanel
        Dim Panel As New WarehousePanel
        Member(Of AccAccountFull)(Panel, "acAccount").SetSelected(IDs(0), IDs(1), IDs(2), IDs(3))
        ' The by-date choice makes the panel use the two dates set below; the range starts on the
        ' day of the opening stock, so every movement of the sample falls inside it.
        Member(Of RadioButton)(Panel, "rbByDate").Checked = True
        Member(Of AccDateFull)(Panel, "txtDateFrom").DateValue = New PersianDate(1405, 1, 1)
        Member(Of AccDateFull)(Panel, "txtDateTo").DateValue = New PersianDate(1405, 12, 29)
        Return Panel
    End Function

    <Fact>
    Public Sub StockCardShowsReceiptsAndIssuesWithTheRunningBalance()
        ' Show takes its query settings from the panel, so the panel has to be fully set up before
        ' the book opens.
        Using Panel As WarehousePanel = BookPanel(Rice), Book As New WarehouseShow
            Book.Show(Panel)
            Dim View As DataView = Member(Of dsReports2)(Book, "dsMain").ViwAccWarehouse.DefaultView
            ' The running balance traced: opening 1000, plus the 2000 received gives 3000, less
            ' 500 gives 2500, less 1000 gives 1500.
            Assert.Equal({1000D, 3000D, 2500D, 1500D}, View.Cast(Of DataRowView).Select(Function(r) CDec(r("RequestRem"))).ToArray)
            ' The totals run up to the current row: the last one gives the whole book.
            Member(Of azDataGridViw)(Book, "grdMain").CurrentRowIndex = 3
            ' On the last row every line is counted: received 1000 + 2000 = 3000 and issued 500 +
            ' 1000 = 1500.
            Assert.Equal(3000D, Label(Book, "lblRequestInSum"))
            Assert.Equal(1500D, Label(Book, "lblRequestOutSum"))
            ' In value: 1000 × 30,000 + 2000 × 33,000 = 96,000,000, and 96,000,000 / 3000 = 32,000
            ' is the mean the issues take, so 1500 × 32,000 = 48,000,000 goes out.
            Assert.Equal(96000000D, Label(Book, "lblRialRequestInSum"))
            Assert.Equal(48000000D, Label(Book, "lblRialRequestOutSum"))
            ' On the second row only the opening and the receipt are summed, so no issue has been
            ' counted yet.
            Member(Of azDataGridViw)(Book, "grdMain").CurrentRowIndex = 1
            Assert.Equal(3000D, Label(Book, "lblRequestInSum"))
            Assert.Equal(0D, Label(Book, "lblRequestOutSum"))
        End Using
    End Sub

    <Fact>
    Public Sub StockCardReloadRecountsTheBook()
        Using Panel As WarehousePanel = BookPanel(Rice), Book As New WarehouseShow
            Book.Show(Panel)
            ' Reload runs the query again on the same dataset; getting the same four balances
            ' shows the rows are replaced, not added onto the old ones.
            Member(Of Button)(Book, "btnReload").PerformClick()
            Dim View As DataView = Member(Of dsReports2)(Book, "dsMain").ViwAccWarehouse.DefaultView
            Assert.Equal({1000D, 3000D, 2500D, 1500D}, View.Cast(Of DataRowView).Select(Function(r) CDec(r("RequestRem"))).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub StockCardSearchKeepsTheLinesOfTheDates()
        Using Panel As WarehousePanel = BookPanel(Rice), Book As New WarehouseShow
            Book.Show(Panel)
            Dim Search As WarehouseSearch = Member(Of WarehouseSearch)(Book, "frmSearch")
            Member(Of CheckBox)(Search, "cbByDate").Checked = True
            Member(Of AccDateFull)(Search, "txtDateFrom").DateValue = New PersianDate(1405, 2, 1)
            Member(Of AccDateFull)(Search, "txtDateTo").DateValue = New PersianDate(1405, 12, 29)
            ' The search button opens the dialog modally and does not return while it is up; this
            ' timer, started first, fires from the dialog's own message loop and closes it with
            ' OK.
            Dim Closer As New Timer With {.Interval = 300}
            AddHandler Closer.Tick, Sub()
                                        Closer.Stop()
                                        Search.DialogResult = DialogResult.OK
                                    End Sub
            Closer.Start()
            Member(Of Button)(Book, "btnSearch").PerformClick()
            Dim View As DataView = Member(Of dsReports2)(Book, "dsMain").ViwAccWarehouse.DefaultView
            ' With the later start date both receipts drop out and only the two issues, 500 and
            ' 1000, remain.
            Assert.Equal({500D, 1000D}, View.Cast(Of DataRowView).Select(Function(r) CDec(r("RequestOut"))).ToArray)
        End Using
    End Sub

    ''' <summary>The layout the goods book's print previews for a paper, count-only choice and print kind.</summary>
    Private Shared Function PrintLayout(ByVal Paper As PrinterOptions.PaperType, ByVal CountOnly As Boolean, ByVal PrintType As Integer) As Object
        ' Everything here is disposed when the function returns; the caller only checks the type
        ' of the report object it got back.
        Using Panel As WarehousePanel = BookPanel(Rice), Book As New WarehouseShow, Options As New PrinterOptions, Print As New WarehousePrint
            Book.Show(Panel)
            Options.Paper = Paper
            Dim Lines = Member(Of dsReports2)(Book, "dsMain").ViwAccWarehouse
            ' Kind 0 uses the call without a print kind, so the report falls back to its default
            ' choice; any other kind is passed on.
            If PrintType = 0 Then
                Print.ShowReport("دفتر كالا", Lines, "", "", "", "", Options, Nothing, CountOnly)
            Else
                Print.ShowReport("دفتر كالا", Lines, "", "", "", "", Options, Nothing, CountOnly, PrintType)
            End If
            ' The viewer's ReportSource holds the report object the print chose, and its class
            ' tells which layout was picked.
            Return Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer2").ReportSource
        End Using
    End Function

    <Fact>
    Public Sub StockCardPrintsOnTheLayoutOfThePaper()
        Assert.IsType(Of rptWarehouseA4Portrait)(PrintLayout(PrinterOptions.PaperType.A4Portrait, False, 0))
        ' The count-only flag swaps in the portrait layout that leaves out the rial columns.
        Assert.IsType(Of rptWarehouseA4PortraitNoRiall)(PrintLayout(PrinterOptions.PaperType.A4Portrait, True, 0))
        Assert.IsType(Of rptWarehouseA4Landscape)(PrintLayout(PrinterOptions.PaperType.A4Landscape, False, 0))
        ' Print kind 2 gives the second landscape layout even though the paper is A4 portrait, so
        ' the kind outweighs the paper.
        Assert.IsType(Of rptWarehouseA4Landscape2)(PrintLayout(PrinterOptions.PaperType.A4Portrait, False, 2))
    End Sub

    <Fact>
    Public Sub GroupChangeSetsThePriceOfTheChosenLines()
        ' Reads the saved price of the detail with ID 6, oil in warehouse 2, straight from the
        ' database.
        Dim NetPriceOfLine6 = Function() As Decimal
                                  Using Command As New SqlClient.SqlCommand("SELECT NetPrice FROM AccWarehouseDetails WHERE ID=6", SharedData.MainConnection)
                                      ' The connection is shared with the application code, so it
                                      ' is opened only when closed and then put back in the state
                                      ' it was found in.
                                      Dim WasOpen As Boolean = SharedData.MainConnection.State = ConnectionState.Open
                                      If Not WasOpen Then SharedData.MainConnection.Open()
                                      Try
                                          Return CDec(Command.ExecuteScalar())
                                      Finally
                                          If Not WasOpen Then SharedData.MainConnection.Close()
                                      End Try
                                  End Using
                              End Function
        Dim ChangeTo = Sub(Price As Decimal)
                           Using Panel As WarehousePanel = BookPanel(Oil), Change As New WarehouseGroupChange
                               ' Warehouse 2 narrows the oil book to the single line of that
                               ' warehouse, so the group change touches only the detail with ID 6.
                               Member(Of TextBox)(Panel, "txtWarehouse").Text = "2"
                               Dim ds As New dsReports2
                               Panel.PrepareData(ds)
                               ' The dialog takes the price; its question is answered yes.
                               Dim Driver As New Timer With {.Interval = 200}
                               Dim Asked As Boolean = False
                               AddHandler Driver.Tick,
                                   Sub()
                                       ' Every 200 ms the driver looks for a modal MsgForm; when
                                       ' one is up, it is the question asked before the change,
                                       ' and its Yes button is clicked.
                                       Dim Question = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.GetType.Name = "MsgForm")
                                       If Question IsNot Nothing Then
                                           ' The buttons may sit on the form itself or one level
                                           ' down inside a container; the SelectMany flattens that
                                           ' one level.
                                           For Each b In Question.Controls.OfType(Of Control).SelectMany(Function(c) If(TypeOf c Is Button, {c}, c.Controls.OfType(Of Control)().ToArray)).OfType(Of Button)()
                                               If b.DialogResult = DialogResult.Yes Then b.PerformClick()
                                           Next
                                       ElseIf Not Asked AndAlso Change.Visible Then
                                           Asked = True
                                           Member(Of RadioButton)(Change, "rbNetPrice").Checked = True
                                           Member(Of AccCurrency)(Change, "txtNetPrice").Value = Price
                                           ' With recalculation and voucher making off, only the
                                           ' net price of the chosen lines changes, and no voucher
                                           ' is written that the test would have to undo.
                                           Member(Of CheckBox)(Change, "cbRecalculatePrice").Checked = False
                                           Member(Of CheckBox)(Change, "cbGenDoc").Checked = False
                                           Member(Of CheckBox)(Change, "cbRegenDoc").Checked = False
                                           ' Clicked after this tick returns, so the timer runs on under the question.
                                           Change.BeginInvoke(New Action(Sub() Member(Of Button)(Change, "btnOk").PerformClick()))
                                       End If
                                   End Sub
                               Driver.Start()
                               ' ShowDialog blocks until OK closes the dialog; it is given the
                               ' rows PrepareData produced as the lines to change.
                               Change.ShowDialog(ds.ViwAccWarehouse.Select().Cast(Of dsReports2.ViwAccWarehouseRow).ToArray)
                               ' Disposing the timer stops its ticks from reaching for a dialog
                               ' that is already closed.
                               Driver.Dispose()
                           End Using
                       End Sub
        ' The old price of 55,000 is put back in Finally even when the check fails, because the
        ' other tests share the same sample.
        Try
            ChangeTo(56000D)
            Assert.Equal(56000D, NetPriceOfLine6())
        Finally
            ChangeTo(55000D)
        End Try
        ' This check confirms the restore worked, so the sample is left as the other tests expect.
        Assert.Equal(55000D, NetPriceOfLine6())
    End Sub

    <Fact>
    Public Sub StockCardKeepsToTheChosenRangeAndKinds()
        Using Panel As WarehousePanel = BookPanel(Rice)
            ' From the later start date only the two issues fall in the range.
            Member(Of AccDateFull)(Panel, "txtDateFrom").DateValue = New PersianDate(1405, 2, 1)
            Dim ds As New dsReports2
            Panel.PrepareData(ds)
            Assert.Equal({500D, 1000D}, ds.ViwAccWarehouse.Select(Function(r) r.RequestOut).ToArray)
            Member(Of AccDateFull)(Panel, "txtDateFrom").DateValue = New PersianDate(1405, 1, 1)
            ' With issues left out, the full range gives just the opening and the receipt.
            Member(Of CheckBox)(Panel, "cbOutput").Checked = False
            ' The same dataset is filled again; a count of two with no issue among them shows the
            ' earlier rows are not kept.
            Panel.PrepareData(ds)
            Assert.Equal(2, ds.ViwAccWarehouse.Count)
            Assert.True(ds.ViwAccWarehouse.All(Function(r) r.RequestOut = 0))
        End Using
    End Sub

    <Fact>
    Public Sub StockCardOfOneWarehouseLeavesTheOthersOut()
        Using Panel As WarehousePanel = BookPanel(Oil)
            Dim ds As New dsReports2
            Panel.PrepareData(ds)
            ' A blank warehouse takes in every warehouse: 300 kg of oil in warehouse 1 plus 100 in
            ' warehouse 2 gives 400.
            Assert.Equal(400D, ds.ViwAccWarehouse.Sum(Function(r) r.RequestIn))
            Member(Of TextBox)(Panel, "txtWarehouse").Text = "2"
            Panel.PrepareData(ds)
            ' Warehouse 2 alone gives its 100.
            Assert.Equal(100D, ds.ViwAccWarehouse.Sum(Function(r) r.RequestIn))
        End Using
    End Sub

    <Fact>
    Public Sub StockCardTakesTheSaleFormsOfTheVouchersWhenAsked()
        Using Panel As WarehousePanel = BookPanel(Rice)
            Dim ds As New dsReports2
            ' With sale and buy forms included, the book also takes the sale-form line tied to a
            ' voucher item.
            Member(Of CheckBox)(Panel, "cbIncludeSellAndBuy").Checked = True
            Panel.PrepareData(ds)
            ' That line carries WarehouseID 0, which sets it apart from the warehouse forms' own
            ' lines.
            Dim Voucher = ds.ViwAccWarehouse.Single(Function(r) r.WarehouseID = 0)
            Assert.Equal(500D, Voucher.RequestOut)
            Assert.Equal(8L, Voucher.DocItemID)
        End Using
    End Sub

    <Fact>
    Public Sub DeliveryStatusComparesSerialReceiptsWithDeliveries()
        Using Form As New WarehouseRem
            Form.Show()
            ' OrderDetailID1 7 is oil, and warehouse 1 holds the serial receipts and deliveries.
            Dim Row = Member(Of dsReports2)(Form, "dsMain").ViwAccWarehouseRem.Single(Function(r) r.OrderDetailID1 = 7 AndAlso r.WarehouseNo = 1)
            Assert.Equal(300D, Row.Request)
            Assert.Equal(100D, Row.DeliveryValue)
            ' RequestRem is the quantity requested less the quantity delivered: 300 − 100 = 200.
            ' DeliveryRem holds the 50 still being delivered.
            Assert.Equal(200D, Row.RequestRem)
            Assert.Equal(50D, Row.DeliveryRem)
            Assert.Equal(300D, Row.WareRem)
        End Using
    End Sub

    <Fact>
    Public Sub DeliveryStatusReloadsOnItsTimerAndKeepsToTheSignsAsked()
        Using Form As New WarehouseRem
            Form.Show()
            Dim Rows = Member(Of dsReports2)(Form, "dsMain").ViwAccWarehouseRem
            ' Clearing the table first means a restored count can only come from a reload.
            Dim Count As Integer = Rows.Count
            Rows.Clear()
            ' The indeterminate state starts the one-minute timer, and because the count comes
            ' back at once, the change also reloads straight away rather than after the first
            ' tick.
            Member(Of CheckBox)(Form, "cbRefresh").CheckState = CheckState.Indeterminate
            Dim Timer As Timer = Member(Of Timer)(Form, "Timer1")
            Assert.True(Timer.Enabled)
            Assert.Equal(60000, Timer.Interval)
            Assert.Equal(Count, Rows.Count)
            ' Without the positive serial remainders the oil of warehouse 1 (200) goes.
            Member(Of CheckBox)(Form, "cbRemPlus").Checked = False
            ' Unchecking the box refilters the rows straight away, with no reload needed.
            Assert.DoesNotContain(Rows, Function(r) r.RequestRem > 0)
            ' Unchecked turns the automatic reload off again.
            Member(Of CheckBox)(Form, "cbRefresh").CheckState = CheckState.Unchecked
            Assert.False(Timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub BalanceScreensOpenTheBookOfTheirItem()
        Using Panel As WarehousePanel = BookPanel(Rice)
            ' ShowReport opens the book as a separate form, not modally; it is taken as the newest
            ' open WarehouseShow and closed in Finally, since the Using block disposes only the
            ' panel.
            Panel.ShowReport()
            Dim Book = Application.OpenForms.OfType(Of WarehouseShow).Last
            Try
                ' All four lines of rice are listed, and the label shows the goods' name.
                Assert.Equal(4, Member(Of dsReports2)(Book, "dsMain").ViwAccWarehouse.Count)
                Assert.Equal("برنج هاشمی", Member(Of Label)(Book, "lblAccount").Text)
            Finally
                Book.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DeliveryStatusOfEveryReceipt()
        Using Form As New WarehouseRem2
            Form.Show()
            ' Its rows go to the same table as the serial report's.
            Dim Rows = Member(Of dsReports2)(Form, "dsMain").ViwAccWarehouseRem
            ' OrderDetailID1 6 is rice in warehouse 1: 1000 + 2000 = 3000 received, of which 1500
            ' remain in stock.
            Dim RiceRow = Rows.Single(Function(r) r.OrderDetailID1 = 6 AndAlso r.WarehouseNo = 1)
            Assert.Equal(3000D, RiceRow.Request)
            Assert.Equal(1500D, RiceRow.WareRem)
        End Using
    End Sub

    <Fact>
    Public Sub GoodsInformationOpensTheItemsRow()
        ' The start reads the goods information when it opens the company.
        SharedData.dsoAccounts.AccWarehouseInfo.Clear()
        ' The goods information table is reloaded so that the dialog finds the rice row.
        SharedData.daWarehouseInfo.Fill(SharedData.dsoAccounts.AccWarehouseInfo)
        Using Info As New AccWarehouseInfo
            Dim Shown As DialogResult
            ' Show blocks while the dialog is up; the timer cancels it after 300 ms, and the
            ' Cancel result it returns is checked below.
            Dim Closer As New Timer With {.Interval = 300}
            AddHandler Closer.Tick, Sub()
                                        Closer.Stop()
                                        Info.DialogResult = DialogResult.Cancel
                                    End Sub
            Closer.Start()
            Shown = Info.Show(Goods(Rice), False)
            Assert.Equal(DialogResult.Cancel, Shown)
            ' The sale price and bar code come from the goods information row of rice.
            Assert.Equal(45000D, Member(Of AccCurrency)(Info, "txtPriceSell").Value)
            Assert.Equal("6260000000011", Member(Of TextBox)(Info, "txtBarCode").Text)
        End Using
    End Sub

    <Fact>
    Public Sub RemainderIsReceiptsLessIssues()
        Using wh As New Warehouse
            ' Warehouse 0 adds up every warehouse: rice 3000 − 1500 = 1500, oil 300 + 100 = 400;
            ' warehouse 2 alone holds its 100 kg of oil.
            Assert.Equal(1500D, wh.GetRemainder(0, Goods(Rice)))
            Assert.Equal(400D, wh.GetRemainder(0, Goods(Oil)))
            Assert.Equal(100D, wh.GetRemainder(2, Goods(Oil)))
        End Using
    End Sub

    <Fact>
    Public Sub MeanPriceIsTheWeightedMeanOfTheStock()
        Dim SumPrice, SumNum, Mean As Decimal
        ' SumPrice, SumNum and Mean come back through the arguments. The date falls after every
        ' movement of rice, so 1500 kg are left at the mean: 48,000,000 / 1500 = 32,000.
        Warehouse.ComputeNetPrice(Goods(Rice), New Date(2026, 12, 1), SumPrice, SumNum, Mean, AccConfigurationValues.WarehouseMeanTypes.Weighted, 0, 0)
        Assert.Equal(1500D, SumNum)
        Assert.Equal(48000000D, SumPrice)
        Assert.Equal(32000D, Mean)
        ' Before the issues: 3000 kg worth 96,000,000.
        Warehouse.ComputeNetPrice(Goods(Rice), New Date(2026, 4, 20), SumPrice, SumNum, Mean, AccConfigurationValues.WarehouseMeanTypes.Weighted, 0, 0)
        Assert.Equal(3000D, SumNum)
        Assert.Equal(96000000D, SumPrice)
    End Sub

    <Fact>
    Public Sub RenumberingKeepsTheDateOrder()
        Using wh As New Warehouse
            ' Renumbers the receipts of warehouse 1 from 1 and gives how many it renumbered; the
            ' last number then equals that count, so the numbers run from 1 to 2 with no gap.
            Assert.Equal(2, wh.RearrangeWareNumbers(AccTypes.WarehouseType.ResidKala, 1, 1))
            Assert.Equal(2L, wh.GetLastNumber(AccTypes.WarehouseType.ResidKala, 1))
        End Using
    End Sub

    ''' <summary>Runs a scalar query with its parameters on the sample.</summary>
    Private Shared Function Scalar(ByVal Sql As String, ByVal ParamArray Values() As Object) As Object
        ' Parameter names are @p0, @p1, … in the order the values are given, matching the
        ' placeholders in the SQL strings.
        Using Command As New SqlClient.SqlCommand(Sql, SharedData.MainConnection)
            For i As Integer = 0 To Values.Length - 1
                Command.Parameters.AddWithValue("@p" & i, Values(i))
            Next
            ' As with the price query, the shared connection is left in the state it was found in.
            Dim WasOpen As Boolean = SharedData.MainConnection.State = ConnectionState.Open
            If Not WasOpen Then SharedData.MainConnection.Open()
            Try
                Return Command.ExecuteScalar()
            Finally
                If Not WasOpen Then SharedData.MainConnection.Close()
            End Try
        End Using
    End Function

    <Fact>
    Public Sub DeletingAFormTakesItsLinesAndTheirDeliveries()
        ' SCOPE_IDENTITY is read in the same batch as the INSERT, so the new form's ID comes back
        ' from the one call.
        Dim FormID As Long = CLng(Scalar("INSERT INTO AccWarehouse (InOROut, Number, UserNumber, [Date], WarehouseID, PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2, Description, FromForm, FormID, Flags, Updater) " &
                                         "VALUES (0, @p0, @p0, @p1, 2, 0, 0, 0, 0, N'test', 0, 0, 0, 1); SELECT CAST(SCOPE_IDENTITY() AS bigint)", 99, New Date(2026, 6, 1)))
        ' The detail's WarehouseID column holds the ID of its form; that is how the lines are
        ' found again below. The line is 10 kg of oil.
        Dim LineID As Long = CLng(Scalar("INSERT INTO AccWarehouseDetails (WarehouseID, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, Request, RequestUnit, NetPrice, TotalPrice, Takhfif, Description, [Date], FactorID, ShowOrder, DocHeaderID, DocItemID, Updater) " &
                                         "VALUES (@p0, 1, 5, 7, 0, 10, 1, 55000, 550000, 0, N'test', @p1, 0, 1, 0, 0, 1); SELECT CAST(SCOPE_IDENTITY() AS bigint)", FormID, New Date(2026, 6, 1)))
        ' The delivery row points at the new line, so the delete has to reach it through the line.
        Scalar("INSERT INTO AccWarehouseDelivery (WareDetailsID, Request, Flags, Updater) VALUES (@p0, 10, 1, 1)", LineID)
        Using wh As New Warehouse
            ' 400 kg of oil in the sample plus the 10 just added gives 410.
            Assert.Equal(410D, wh.GetRemainder(0, Goods(Oil)))
            ' DeleteFull returns True, and the remainder goes back to 400.
            Assert.True(wh.DeleteFull(FormID))
            Assert.Equal(400D, wh.GetRemainder(0, Goods(Oil)))
        End Using
        ' The delivery row and the form are gone along with the line.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AccWarehouseDelivery WHERE WareDetailsID=@p0", LineID)))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AccWarehouse WHERE ID=@p0", FormID)))
    End Sub

    <Fact>
    Public Sub DeletingNoFormDeletesNothing()
        Using wh As New Warehouse
            ' There is no form with ID 0, so the call returns False and the rice stock keeps its
            ' 1500.
            Assert.False(wh.DeleteFull(0))
            Assert.Equal(1500D, wh.GetRemainder(0, Goods(Rice)))
        End Using
    End Sub

    ''' <summary>Adds a form of one line (Request of the goods IDs at NetPrice, no voucher) on Day; gives its ID.</summary>
    Private Shared Function AddForm(ByVal Type As AccTypes.WarehouseType, ByVal WarehouseNo As Integer, ByVal Day As Date, ByVal IDs As Long(), ByVal Request As Decimal, ByVal NetPrice As Decimal) As Long
        ' InOROut takes the numeric value of the form type, so Type decides whether the form
        ' counts as a receipt, an issue or a production receipt.
        Dim FormID As Long = CLng(Scalar("INSERT INTO AccWarehouse (InOROut, Number, UserNumber, [Date], WarehouseID, PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2, Description, FromForm, FormID, Flags, Updater) " &
                                         "VALUES (@p0, 99, 99, @p1, @p2, 0, 0, 0, 0, N'test', 0, 0, 0, 1); SELECT CAST(SCOPE_IDENTITY() AS bigint)", CInt(Type), Day, WarehouseNo))
        ' TotalPrice is written as Request × NetPrice, for example 100 × 12,000 = 1,200,000; an
        ' issue at price 0 gets a total of 0.
        Scalar("INSERT INTO AccWarehouseDetails (WarehouseID, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, Request, RequestUnit, NetPrice, TotalPrice, Takhfif, Description, [Date], FactorID, ShowOrder, DocHeaderID, DocItemID, Updater) " &
               "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 1, @p6, @p7, 0, N'test', @p8, 0, 1, 0, 0, 1)", FormID, IDs(0), IDs(1), IDs(2), IDs(3), Request, NetPrice, Request * NetPrice, Day)
        Return FormID
    End Function

    ''' <summary>Runs a re-pricing job over the sample's whole range as the menu does (its log folder made, its messages closed); gives how many lines it changed.</summary>
    Private Shared Function Reprice(ByVal Job As Func(Of Warehouse, Integer)) As Integer
        ' The job writes into a Log folder under the start path, so the folder is made first.
        IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "Log"))
        Dim Changed As Integer
        Using wh As New Warehouse
            ' The lambda stores the job's result in Changed while CloseMessages closes any
            ' messages the job raises, so the job runs to its end.
            DocumentsCompany.CloseMessages(Sub() Changed = Job(wh))
        End Using
        Return Changed
    End Function

    <Fact>
    Public Sub RepricingTheIssuesGivesThemTheMovingMean()
        ' Warehouse 2 gets 100 kg of rice at 12,000 and issues 40 kg with no price and no voucher.
        Dim Receipt As Long = AddForm(AccTypes.WarehouseType.ResidKala, 2, New Date(2026, 6, 1), Rice, 100, 12000)
        Dim Issue As Long = AddForm(AccTypes.WarehouseType.HavaleKala, 2, New Date(2026, 6, 2), Rice, 40, 0)
        Try
            ' Only the new issue changes: the sample's issues of rice already stand at their mean.
            Assert.Equal(1, Reprice(Function(wh) wh.RecalculateOutNetPrice(Nothing, wh.GetFirstDate(""), wh.GetLastDate(""), Nothing, "", True, False, False)))
            Assert.Equal(12000D, CDec(Scalar("SELECT NetPrice FROM AccWarehouseDetails WHERE WarehouseID=@p0", Issue)))
            ' 40 kg × 12,000 = 480,000.
            Assert.Equal(480000D, CDec(Scalar("SELECT TotalPrice FROM AccWarehouseDetails WHERE WarehouseID=@p0", Issue)))
        Finally
            ' The issue is deleted before its receipt, and both are deleted even when a check
            ' fails.
            Using wh As New Warehouse
                wh.DeleteFull(Issue)
                wh.DeleteFull(Receipt)
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub RepricingProductionReceiptsValuesThemAtPriceTimesQuantity()
        ' 10 kg of oil made in warehouse 1, whose product tree takes 0.5 kg of rice (mean 32,000) a kg.
        Dim Receipt As Long = AddForm(AccTypes.WarehouseType.ResidTolidKala, 1, New Date(2026, 6, 1), Oil, 10, 0)
        Try
            ' Exactly one line, the new production receipt, should be repriced.
            Assert.Equal(1, Reprice(Function(wh) wh.RecalculateInNetPrice(Nothing, wh.GetFirstDate(""), wh.GetLastDate(""), Nothing, "", False, True, True, "")))
            ' 0.5 kg of rice at 32,000 gives 16,000 a kg, and 10 kg × 16,000 = 160,000.
            Assert.Equal(16000D, CDec(Scalar("SELECT NetPrice FROM AccWarehouseDetails WHERE WarehouseID=@p0", Receipt)))
            Assert.Equal(160000D, CDec(Scalar("SELECT TotalPrice FROM AccWarehouseDetails WHERE WarehouseID=@p0", Receipt)))
        Finally
            Using wh As New Warehouse
                wh.DeleteFull(Receipt)
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub ProductTreeReadsTheBillOfMaterials()
        Dim ds As New dsTempReport
        Dim Adapter As New dsTempReportTableAdapters.AccWareProductTreeTableAdapter
        ' The adapter's Connection property is reached by reflection with both public and
        ' non-public flags, so it is set whatever its access, here to the sample's connection.
        Adapter.GetType().GetProperty("Connection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).SetValue(Adapter, SharedData.MainConnection)
        Adapter.Fill(ds.AccWareProductTree)
        ' The bill row for oil (MainDetailID1 7) takes rice (DetailID1 6) at 0.5 per unit.
        Dim Row = ds.AccWareProductTree.Single(Function(r) r.MainDetailID1 = 7)
        Assert.Equal(6L, Row.DetailID1)
        Assert.Equal(0.5D, Row.Value)
    End Sub

    <Fact>
    Public Sub DescriptionsOfReceiptsAndIssuesTakeTheirOwnTemplates()
        Dim ds As New dsDoc
        ' The configured templates are saved here and put back in Finally, because the
        ' configuration is shared with the other tests.
        Dim InText As String = SharedData.AppConfig.Warehouse.DetailInText
        Dim OutText As String = SharedData.AppConfig.Warehouse.DetailOutText
        ' Plain markers stand in for the two templates, so each result shows which template a type
        ' took.
        SharedData.AppConfig.Warehouse.DetailInText = "IN"
        SharedData.AppConfig.Warehouse.DetailOutText = "OUT"
        Try
            Using wh As New Warehouse
                ' Reads the form with ID 2 and its detail lines into the dataset; any one detail
                ' will do to feed the description.
                wh.FillByID(2, ds, False)
                Dim Detail = ds.AccWarehouseDetails.Single(Function(r) r.ID = 2)
                ' These types take the receipt template.
                For Each Type In {AccTypes.WarehouseType.ResidKala, AccTypes.WarehouseType.FirstMojodi, AccTypes.WarehouseType.EntghalBeAnbar, AccTypes.WarehouseType.BargashtAzForoshKala, AccTypes.WarehouseType.ResidTolidKala}
                    Assert.Equal("IN", wh.GenerateDocDescription(Detail, Type))
                Next
                ' These types take the issue template.
                For Each Type In {AccTypes.WarehouseType.HavaleKala, AccTypes.WarehouseType.ForoshKala, AccTypes.WarehouseType.EntghalAzAnbar, AccTypes.WarehouseType.BargashtAzKharid}
                    Assert.Equal("OUT", wh.GenerateDocDescription(Detail, Type))
                Next
            End Using
        Finally
            SharedData.AppConfig.Warehouse.DetailInText = InText
            SharedData.AppConfig.Warehouse.DetailOutText = OutText
        End Try
    End Sub

    <Fact>
    Public Sub GroupChangeOfTheQuantityRevaluesTheLines()
        ' The same group change as the price test, this time changing the quantity of the single
        ' oil line in warehouse 2.
        Dim ChangeTo = Sub(Request As Decimal)
                           Using Panel As WarehousePanel = BookPanel(Oil), Change As New WarehouseGroupChange
                               Member(Of TextBox)(Panel, "txtWarehouse").Text = "2"
                               Dim ds As New dsReports2
                               Panel.PrepareData(ds)
                               ' Choosing the quantity changes Request; with recalculation off,
                               ' the unit price stays at 55,000.
                               Member(Of RadioButton)(Change, "rbRequest").Checked = True
                               Member(Of CheckBox)(Change, "cbRecalculatePrice").Checked = False
                               Member(Of CheckBox)(Change, "cbGenDoc").Checked = False
                               Member(Of CheckBox)(Change, "cbRegenDoc").Checked = False
                               ' Its question is answered yes.
                               Dim Yes As New Timer With {.Interval = 200}
                               ' Clicks Yes on every open modal MsgForm; First throws when a
                               ' question has no Yes button, and the error is raised inside the
                               ' timer tick.
                               AddHandler Yes.Tick, Sub()
                                                        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(w) w.Modal AndAlso w.GetType.Name = "MsgForm").ToArray
                                                            f.Controls.OfType(Of Control).SelectMany(Function(c) If(TypeOf c Is Button, {c}, c.Controls.OfType(Of Control)().ToArray)).OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.Yes).PerformClick()
                                                        Next
                                                    End Sub
                               ' Shown fires once the dialog is up; the quantity is set, the Yes
                               ' timer started, and OK queued so that it runs after this handler
                               ' returns.
                               AddHandler Change.Shown, Sub()
                                                            Member(Of AccCurrency)(Change, "txtRequest").Value = Request
                                                            Yes.Start()
                                                            Change.BeginInvoke(New Action(Sub() Member(Of Button)(Change, "btnOk").PerformClick()))
                                                        End Sub
                               Change.ShowDialog(ds.ViwAccWarehouse.Select().Cast(Of dsReports2.ViwAccWarehouseRow).ToArray)
                               Yes.Dispose()
                           End Using
                       End Sub
        Try
            ChangeTo(60D)
            ' 60 × 55,000 = 3,300,000.
            Assert.Equal(3300000D, CDec(Scalar("SELECT TotalPrice FROM AccWarehouseDetails WHERE ID=6")))
        Finally
            ChangeTo(100D)
        End Try
        ' Put back to 100 kg: 100 × 55,000 = 5,500,000.
        Assert.Equal(5500000D, CDec(Scalar("SELECT TotalPrice FROM AccWarehouseDetails WHERE ID=6")))
    End Sub
End Class
