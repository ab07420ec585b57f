Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

''' <summary>
''' The warehouse reports and stock-take jobs on the sample's warehouse lines: rice
''' (1-05-001) 1000 kg opening @ 30,000 + 2000 kg received @ 33,000 − 500 and 1000 kg issued @
''' 32,000 = 1500 kg; oil (1-05-002) 300 + 100 kg received @ 55,000 = 400 kg.
''' </summary>
Public Class WarehouseReportsTests
    Implements IClassFixture(Of SampleCompany)

    ''' <summary>
    ''' Every form member the tests read or drive is reached through this by its field name as a
    ''' string, so a renamed or retyped field fails only when the test runs.
    ''' </summary>
    Private Shared Function Member(Of T)(ByVal Form As Object, ByVal Name As String) As T
        Return DocumentsCompany.Member(Of T)(Form, Name)
    End Function

    ''' <summary>
    ''' Reads the show form's "dsMain" data set, whose tables hold the rows the report computed and
    ''' the assertions inspect.
    ''' </summary>
    Private Shared Function Main(ByVal Form As Form) As dsReports2
        Return Member(Of dsReports2)(Form, "dsMain")
    End Function

    ''' <summary>A report panel shown (its Load sets the sample's whole date range), then Job.</summary>
    Private Shared Sub WithPanel(Of T As {Form, New})(ByVal Job As Action(Of T))
        ' The New constraint lets each test name only the panel type, and Using disposes the panel
        ' even when Job throws.
        Using Panel As New T
            ' Shown before Job so the panel's Load runs and sets the sample's whole date range
            ' before any option is changed or a show form reads it.
            Panel.Show()
            Job(Panel)
        End Using
    End Sub

    ''' <summary>The rows a print form's preview shows (its report exported as text).</summary>
    Private Shared Function Printed(ByVal Print As Form) As DataTable
        Dim Viewer = Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer2")
        ' Every call writes to the same file name in this run's folder, so each export replaces
        ' the last one.
        Dim File = SampleCompany.TempFile("WarehouseReportsTests.txt")
        ' The export is tab-separated text whose first line holds the column names, which the loop
        ' below turns into an untyped table.
        CType(Viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).ExportToDisk(CrystalDecisions.Shared.ExportFormatType.TabSeperatedText, File)
        Dim Lines = IO.File.ReadAllLines(File)
        Dim Table As New DataTable
        ' Each column is added with no type, so every cell is a string and callers convert with
        ' CDec before comparing numbers.
        For Each Name As String In Lines(0).Split(ControlChars.Tab)
            Table.Columns.Add(Name)
        Next
        For Each Line As String In Lines.Skip(1)
            ' Each data line becomes one row, its fields filled in column order.
            Table.Rows.Add(Line.Split(ControlChars.Tab))
        Next
        Return Table
    End Function

    Private Shared Function A4Portrait() As PrinterOptions
        ' A new options object on each call, so a test that changes it affects no other.
        Dim Options As New PrinterOptions
        Options.Paper = PrinterOptions.PaperType.A4Portrait
        Return Options
    End Function

    <Fact>
    Public Sub BalanceShowsTheMovementAndRemainderOfEachItem()
        WithPanel(Of WarehouseBalancePanel)(
            Sub(Panel)
                ' Buying and selling are left out and counts come with their values, so the rows
                ' below hold only the warehouse forms and carry rial columns.
                Member(Of CheckBox)(Panel, "cbIncludeSellAndBuy").Checked = False
                Member(Of CheckBox)(Panel, "cbCountOnly").Checked = False
                Using Show As New WarehouseBalanceShow
                    Show.Show(Panel)
                    Dim Rice = Main(Show).AccWarehouseBalance.Single(Function(r) r.Title = "برنج هاشمی")
                    ' Rice in is 1000 opening + 2000 received = 3000; out is 500 + 1000 = 1500.
                    Assert.Equal(3000D, Rice.RequestIn)
                    Assert.Equal(1500D, Rice.RequestOut)
                    ' The mean follows from the receipts: (1000 × 30,000 + 2000 × 33,000) / 3000 =
                    ' 96,000,000 / 3000 = 32,000.
                    Assert.Equal(1500D, Rice.RemRequest)
                    ' Valued at the weighted mean: 1500 kg × 32,000.
                    Assert.Equal(32000D, Rice.Mean)
                    Assert.Equal(48000000D, Rice.RialRemRequest)
                    Dim Oil = Main(Show).AccWarehouseBalance.Single(Function(r) r.Title = "روغن نباتی")
                    ' Oil has no issues, so its remainder is the whole 300 + 100 = 400.
                    Assert.Equal(400D, Oil.RemRequest)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub BalanceOfOneWarehouse()
        WithPanel(Of WarehouseBalancePanel)(
            Sub(Panel)
                Member(Of CheckBox)(Panel, "cbIncludeSellAndBuy").Checked = False
                ' With one warehouse number set, Single asserts that exactly one row remains, and
                ' its remainder must be 100.
                Member(Of azNumericUpDown)(Panel, "txtWarehouse").Value = 2
                Using Show As New WarehouseBalanceShow
                    Show.Show(Panel)
                    Assert.Equal(100D, Main(Show).AccWarehouseBalance.Single.RemRequest)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub EightColumnBalanceCarriesWhatCameBeforeThePeriod()
        WithPanel(Of Warehouse8ColBalancePanel)(
            Sub(Panel)
                ' Once the period starts later, every rice receipt falls before it and moves into
                ' the opening column, while both issues stay within the period.
                Member(Of AccDateFull)(Panel, "txtDateFrom").DateValue = New PersianDate(1405, 2, 1)
                Using Show As New Warehouse8ColBalanceShow
                    Show.Show(Panel)
                    Dim Rice = Main(Show).AccWarehouse8ColBalance.Single(Function(r) r.Title = "برنج هاشمی")
                    Assert.Equal(3000D, Rice.RequestFirst)
                    Assert.Equal(0D, Rice.RequestIn)
                    Assert.Equal(1500D, Rice.RequestOut)
                    ' The opening value is 3000 × 32,000 = 96,000,000, and the issues are 1500 ×
                    ' 32,000 = 48,000,000.
                    Assert.Equal(96000000D, Rice.RequestFirstRial)
                    Assert.Equal(48000000D, Rice.RequestOutRial)
                    Assert.Equal(1500D, Rice.RequestRem)
                    ' The remainder 3000 − 1500 = 1500 is valued at the same mean: 1500 × 32,000 =
                    ' 48,000,000.
                    Assert.Equal(48000000D, Rice.RequestRemRial)
                    Dim Oil = Main(Show).AccWarehouse8ColBalance.Single(Function(r) r.Title = "روغن نباتی")
                    ' All oil movement falls inside the period, so nothing opens it and all 400 kg
                    ' come in: 400 × 55,000 = 22,000,000.
                    Assert.Equal(0D, Oil.RequestFirst)
                    Assert.Equal(400D, Oil.RequestIn)
                    Assert.Equal(22000000D, Oil.RequestInRial)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub EightColumnBalanceTakesOnlyTheCheckedKinds()
        WithPanel(Of Warehouse8ColBalancePanel)(
            Sub(Panel)
                ' With issues unchecked, the issue column must be zero even though rice has 1500
                ' kg issued.
                Member(Of CheckBox)(Panel, "cbOutput").Checked = False
                Using Show As New Warehouse8ColBalanceShow
                    Show.Show(Panel)
                    Assert.Equal(0D, Main(Show).AccWarehouse8ColBalance.Single(Function(r) r.Title = "برنج هاشمی").RequestOut)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub EightColumnBalanceAsksForAKindWhenNoneIsChecked()
        WithPanel(Of Warehouse8ColBalancePanel)(
            Sub(Panel)
                ' Every kind checkbox in the group is cleared, which leaves the show button with
                ' nothing to report.
                For Each Kind In Member(Of GroupBox)(Panel, "gbFormType").Controls.OfType(Of CheckBox)()
                    Kind.Checked = False
                Next
                ' CloseMessages returns the messages that came up while the click ran, and
                ' Assert.Single below expects exactly one.
                Dim Said = DocumentsCompany.CloseMessages(Sub() Member(Of Button)(Panel, "btnShow").PerformClick())
                Dim Shown = Application.OpenForms.OfType(Of Warehouse8ColBalanceShow).ToArray
                ' Any show form is closed before the asserts, so a failing assert leaves no window
                ' open for later tests.
                For Each Show In Shown
                    Show.Close()
                Next
                Assert.Empty(Shown)
                Assert.Single(Said)
            End Sub)
    End Sub

    <Fact>
    Public Sub EightColumnDrillDownShowsThePricesWhenTheMeanIsAsked()
        WithPanel(Of Warehouse8ColBalancePanel)(
            Sub(Panel)
                ' The drill-down book's price column must be visible only when the mean is asked
                ' for.
                Member(Of CheckBox)(Panel, "cbShowMean").Checked = True
                Using Show As New Warehouse8ColBalanceShow
                    Show.Show(Panel)
                    Member(Of Button)(Show, "btnShowDoc").PerformClick()
                    ' Last takes the goods book opened most recently, which is the one this click
                    ' opened.
                    Dim Book = Application.OpenForms.OfType(Of WarehouseShow).Last
                    Try
                        Assert.True(Member(Of DataGridViewColumn)(Book, "dgcTotalPrice").Visible)
                    Finally
                        ' Closed in Finally so a failed assert does not leave the book open.
                        Book.Close()
                    End Try
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub BalancePrintsFromItsMenu()
        WithPanel(Of WarehouseBalancePanel)(
            Sub(Panel)
                ' AcceptPrintOptions presses OK on the options dialog the menu opens, and the
                ' empty message list means the print ran without any message.
                Assert.Empty(DocumentsCompany.CloseMessages(Sub() SampleCompany.AcceptPrintOptions(Sub() Member(Of MenuItem)(Panel, "miPrint").PerformClick())))
                ' Single requires that the menu left exactly one balance print open, and closing
                ' it keeps it out of the later tests' OpenForms.
                Application.OpenForms.OfType(Of WarehouseBalancePrint).Single.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptsAndIssuesListEveryLineWithItsVerification()
        WithPanel(Of WarehouseInOutPanel)(
            Sub(Panel)
                Using Show As New WarehouseInOutShow
                    Show.Show(Panel)
                    Dim Lines = Main(Show).ViwAccWarehouse
                    ' Six lines in all: rice's opening, receipt and two issues, plus oil's lines.
                    Assert.Equal(6, Lines.Count)
                    ' In is 3000 rice + 400 oil = 3400; out is the 1500 kg of rice issued.
                    Assert.Equal(3400D, Lines.Sum(Function(r) r.RequestIn))
                    Assert.Equal(1500D, Lines.Sum(Function(r) r.RequestOut))
                    ' a form with no person (IDs 0) names none
                    Assert.Equal("", CStr(Lines.Single(Function(r) CLng(r("PersonTotalID")) = 0)("PersonTitle")))
                    ' The sums run up to the current row; the last one gives the whole list.
                    Member(Of azDataGridViw)(Show, "grdMain").CurrentRowIndex = 5
                    ' On the last row the running sum covers both directions: 3400 + 1500 = 4900.
                    Assert.Equal(4900D, Member(Of AccRialLabel)(Show, "lblSum").Value)
                    Assert.Equal(3000D, Member(Of AccRialLabel)(Show, "lblVerify").Value)
                    ' Rial sum at the last row: rice in 96,000,000 + rice out 48,000,000 + oil in
                    ' 22,000,000 = 166,000,000.
                    Assert.Equal(166000000D, Member(Of AccRialLabel)(Show, "lblRialSum").Value)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptsAndIssuesSummedByKindOfForm()
        WithPanel(Of WarehouseInOutPanel)(
            Sub(Panel)
                Using Show As New WarehouseInOutSummaryShow
                    Show.Show(Panel)
                    Dim Kinds = Main(Show).ViwAccWarehouse
                    ' One row per kind of form, in this order, with the kind's name carried in the
                    ' PersonTitle column.
                    Assert.Equal({"رسید انبار", "حواله انبار", "موجودی اول دوره"}, Kinds.Select(Function(r) r.PersonTitle).ToArray)
                    ' Receipts 2000 rice + 400 oil = 2400; the opening kind holds the 1000 kg of
                    ' rice.
                    Assert.Equal({2400D, 0D, 1000D}, Kinds.Select(Function(r) r.RequestIn).ToArray)
                    Assert.Equal({0D, 1500D, 0D}, Kinds.Select(Function(r) r.RequestOut).ToArray)
                    ' Receipts 2000 × 33,000 + 400 × 55,000 = 88,000,000; opening 1000 × 30,000 =
                    ' 30,000,000; issues 1500 × 32,000 = 48,000,000.
                    Assert.Equal({88000000D, 48000000D, 30000000D}, Kinds.Select(Function(r) r.TotalPrice).ToArray)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptsListOfOnePerson()
        WithPanel(Of WarehouseInOutPanel)(
            Sub(Panel)
                ' Choosing one person account limits PrepareData to that person's lines, here
                ' forms 2, 3 and 6.
                Panel.Controls.Find("acPerson", True).OfType(Of AccAccountFull).Single.SetSelected(2, 6, 4, 0)
                Dim ds As New dsReports2
                Panel.PrepareData(ds, False)
                ' IDs are sorted first, so the assert does not depend on the order PrepareData
                ' returns.
                Assert.Equal({2L, 3L, 6L}, ds.ViwAccWarehouse.Select(Function(r) r.ID).OrderBy(Function(i) i).ToArray)
            End Sub)
    End Sub

    <Fact>
    Public Sub DryingSalesListTheReceiptsWithTheirPersons()
        WithPanel(Of WarehouseKhoskKoniPanel)(
            Sub(Panel)
                Using Show As New WarehouseKhoskKoniShow
                    Show.Show(Panel)
                    Dim Lines = Main(Show).ViwAccWarehouse
                    Assert.Equal(4, Lines.Count)
                    ' Three of the four listed receipts belong to one person.
                    Assert.Equal(3, Lines.AsEnumerable.Count(Function(r) r.PersonTitle = "شرکت پارس تجارت"))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub DryingSalesShowTheWeightOfEachLine()
        WithPanel(Of WarehouseKhoskKoniPanel)(
            Sub(Panel)
                Using Show As New WarehouseKhoskKoniShow
                    Show.Show(Panel)
                    Dim Rows = Member(Of azDataGridViw)(Show, "grdMain").Rows.Cast(Of DataGridViewRow).ToArray
                    ' Each grid row's weight cell must equal the Request of the data row bound to
                    ' it.
                    Assert.All(Rows, Sub(r) Assert.Equal(CDec(CType(r.DataBoundItem, DataRowView)("Request")), CDec(r.Cells("RequestPayeh").Value)))
                    ' The weights add up to the whole 3400 kg received.
                    Assert.Equal(3400D, Rows.Sum(Function(r) CDec(r.Cells("RequestPayeh").Value)))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub DryingPurchasesListTheReceiptsWithTheirPersons()
        WithPanel(Of WarehouseKhoskKoniKharidPanel)(
            Sub(Panel)
                Dim ds As New dsReports2
                Panel.PrepareData(ds)
                Assert.Equal(3400D, ds.ViwAccWarehouse.Sum(Function(r) r.RequestIn))
                ' Here a line with no person gets a placeholder title, whereas the
                ' receipts-and-issues list leaves it empty.
                Assert.Equal("««نامشخص»»", ds.ViwAccWarehouse.Single(Function(r) r.ID = 1).PersonTitle)
            End Sub)
    End Sub

    <Fact>
    Public Sub CostCentreBookListsTheLinesWithTheirPersons()
        WithPanel(Of WarehouseMarkazHazinehPanel)(
            Sub(Panel)
                Dim ds As New dsReports2
                Panel.PrepareData(ds)
                ' The cost-centre book lists the same six lines as the receipts-and-issues list.
                Assert.Equal(6, ds.ViwAccWarehouse.Count)
                Assert.Equal("علی رضایی", ds.ViwAccWarehouse.Single(Function(r) r.ID = 4).PersonTitle)
            End Sub)
    End Sub

    <Fact>
    Public Sub CountSheetsListEveryGoodsAccountWithBlankCounts()
        WithPanel(Of WareCountPanel)(
            Sub(Panel)
                Dim ds As New dsReports2
                Panel.PrepareData(ds)
                Dim Rice = ds.ViwWareCount.First(Function(r) r.Title = "برنج هاشمی")
                Assert.Equal("کیلوگرم", Rice.UnitName)
                ' Count columns start empty so that the counts can be written in by hand.
                Assert.True(Rice.IsCount1Null)
                ' Only leaf accounts get count sheets, as tested by Common.IsAccountLeaf on each
                ' code.
                Assert.True(ds.ViwWareCount.All(Function(r) Common.IsAccountLeaf(r.Code)))
            End Sub)
    End Sub

    <Fact>
    Public Sub TagsPrintTheCountRows()
        WithPanel(Of WareTagPanel)(
            Sub(Panel)
                Dim ds As New dsReports2
                Panel.PrepareData(ds)
                Using Print As New WareTagPrint
                    ' With no printer options passed, the tag print must still choose its A4
                    ' portrait report and carry the title in its caption.
                    Print.ShowReport("تگ انبارگردانی", ds.ViwWareCount, Nothing)
                    Dim Report = Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer2").ReportSource
                    Assert.IsType(Of rptWareTagA4Portrait)(Report)
                    Assert.Contains("تگ انبارگردانی", Print.Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingTheTotalAccountGivesTheAccount()
        Using Dialog As New WareSelectTotal
            ' A Windows Forms timer ticks on the UI thread inside ShowDialog's modal loop, so it
            ' can fill the dialog and close it while the test waits.
            Dim Closer As New Timer With {.Interval = 300}
            AddHandler Closer.Tick, Sub()
                                        ' Stopped first, so the dialog is filled and closed only
                                        ' once.
                                        Closer.Stop()
                                        Member(Of AccAccountFull)(Dialog, "acAccount").SetSelected(1, 5, 0, 0)
                                        ' Setting DialogResult closes the modal dialog, and
                                        ' ShowDialog returns that result.
                                        Dialog.DialogResult = DialogResult.OK
                                    End Sub
            Closer.Start()
            Assert.Equal(DialogResult.OK, Dialog.ShowDialog())
            Assert.Equal("موجودی کالا", CStr(Dialog.SelectedRow("Title")))
        End Using
    End Sub

    <Fact>
    Public Sub ProfitOfTheIssuesIsTheirValueLessTheMeanCostOfWhatWasSold()
        Using Form As New WareTotalBenefit
            Form.Show(WareTotalBenefit.SellPriceType.WareOut)
            ' The sample's issues have no vouchers yet.
            Member(Of CheckBox)(Form, "cbIncludeDocumented").Checked = False
            Member(Of Button)(Form, "btnRefresh").PerformClick()
            ' Deleted rows are skipped because reading their fields throws; DetailID1 6 marks the
            ' rice row.
            Dim Rice = Member(Of dsTemp)(Form, "dsoTemp").WareTotalBenefit.Single(Function(r) r.RowState <> DataRowState.Deleted AndAlso r.DetailID1 = 6)
            Assert.Equal(1500D, Rice.OutCount)
            ' Sold at the issue value, 1500 × 32,000 = 48,000,000, against a cost of the same
            ' amount, so the profit is zero.
            Assert.Equal(48000000D, Rice.SellTotalPrice)
            ' 1500 of the 3000 kg received for 96,000,000.
            Assert.Equal(48000000D, Rice.TotalPrice)
            Assert.Equal(0D, Rice.TotalBenefit)
            Dim Oil = Member(Of dsTemp)(Form, "dsoTemp").WareTotalBenefit.Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso r.DetailID1 = 7)
            ' Oil has no issues, so no oil row is kept.
            Assert.Empty(Oil)
        End Using
    End Sub
    <Fact>
    Public Sub ProfitByInvoicesCountsTheSalesNotThePurchase()
        Using Form As New WareTotalBenefit
            Form.Show(WareTotalBenefit.SellPriceType.Factor)
            Member(Of CheckBox)(Form, "cbIncludeDocumented").Checked = False
            ' Only the invoice sales are counted here, not the issue forms.
            Member(Of CheckBox)(Form, "cbIncludeNonOutput").Checked = False
            Member(Of Button)(Form, "btnRefresh").PerformClick()
            Dim Rows = Member(Of dsTemp)(Form, "dsoTemp").WareTotalBenefit.Where(Function(r) r.RowState <> DataRowState.Deleted).ToList
            ' Sales 1 and 2: 500 + 200 kg rice (22,500,000 + 9,400,000), not the 2000 kg purchased.
            Dim Rice = Rows.Single(Function(r) r.DetailID1 = 6)
            Assert.Equal(700D, Rice.OutCount)
            Assert.Equal(31900000D, Rice.SellTotalPrice)
            ' 700 of the 3000 kg received for 96,000,000.
            Assert.Equal(22400000D, Rice.TotalPrice)
            Dim Oil = Rows.Single(Function(r) r.DetailID1 = 7)
            ' Oil sold 50 kg for 3,100,000 in total.
            Assert.Equal(50D, Oil.OutCount)
            Assert.Equal(3100000D, Oil.SellTotalPrice)
        End Using
    End Sub

    <Fact>
    Public Sub EightColumnBalancePrintsItsRows()
        WithPanel(Of Warehouse8ColBalancePanel)(
            Sub(Panel)
                Using Show As New Warehouse8ColBalanceShow, Print As New Warehouse8ColBalancePrint
                    Show.Show(Panel)
                    Dim Options As New PrinterOptions
                    Options.Paper = PrinterOptions.PaperType.A4Landscape
                    ' All rows print, though the grid shows only those selected.
                    Main(Show).AccWarehouse8ColBalance.DefaultView.RowFilter = "Selected"
                    Print.ShowReport("گردش و موجودی انبار 8 ستونی", Main(Show).AccWarehouse8ColBalance, "", "", "", "", Options, Nothing)
                    Dim Rows = Printed(Print)
                    Assert.Equal(2, Rows.Rows.Count)
                    ' The exported text is converted back to a number; rice's 3000 kg in is the
                    ' whole-range figure.
                    Assert.Equal(3000D, CDec(Rows.Select("Title='برنج هاشمی'")(0)("RequestIn")))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptsAndIssuesPrintTheirLines()
        WithPanel(Of WarehouseInOutPanel)(
            Sub(Panel)
                Dim ds As New dsReports2
                Panel.PrepareData(ds, False)
                Using Print As New WarehouseInOutPrint
                    ' The print receives the same rows the panel prepared, on A4 portrait.
                    Print.ShowReport("لیست رسیدها و حواله‌ها", ds.ViwAccWarehouse, "", "", A4Portrait(), Nothing)
                    Dim Rows = Printed(Print)
                    Assert.Equal(6, Rows.Rows.Count)
                    ' Request carries each line's quantity whichever way it moves, so the six
                    ' lines add up to 3400 in + 1500 out = 4900.
                    Assert.Equal(4900D, Rows.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("Request"))))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub CountSheetsPrintOnThePaperChosen()
        WithPanel(Of WareCountPanel)(
            Sub(Panel)
                Dim ds As New dsReports2
                Panel.PrepareData(ds)
                Using Print As New WareCountPrint
                    Print.ShowReport("برگ شمارش", ds.ViwWareCount, A4Portrait(), Nothing)
                    ' On A4 portrait the portrait count-sheet report is used, and every prepared
                    ' row must be printed.
                    Assert.IsType(Of rptWareCountA4Portrait)(Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer2").ReportSource)
                    Assert.Equal(ds.ViwWareCount.Count, Printed(Print).Rows.Count)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub CountListPrintsTheCountsTaken()
        Dim ds As New dsReports2
        ' Reads the view directly rather than through a panel, leaving out the row with ID 0.
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ViwWareCount WITH(NOLOCK) WHERE ID<>0", SharedData.MainConnection)
            ' Constraints are switched off so the rows fill the typed table without being checked
            ' against its constraints.
            ds.EnforceConstraints = False
            da.Fill(ds.ViwWareCount)
        End Using
        Using Print As New WareCountListPrint
            Print.ShowReport("لیست انبارگردانی", ds.ViwWareCount, A4Portrait(), Nothing, 1)
            Assert.IsType(Of rptWareCountSimpleA4Portraint)(Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer2").ReportSource)
            Dim Rows = Printed(Print)
            ' Counts are formatted with no decimals, so the exported text compares as whole
            ' numbers: 1500 and 295.
            Assert.Equal({"1500", "295"}, Rows.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("Count1")).ToString("0")).ToArray)
        End Using
    End Sub

    ''' <summary>Clicks a panel's print, its print options taken as offered (preview); checks the preview it leaves open (no message shown), then closes it.</summary>
    Private Shared Sub PrintFromPanel(Of T As Form)(ByVal Panel As Form, ByVal Check As Action(Of T))
        ' The panel's print button runs with the options dialog accepted, and no message may come
        ' up.
        Assert.Empty(DocumentsCompany.CloseMessages(Sub() SampleCompany.AcceptPrintOptions(Sub() Member(Of Button)(Panel, "btnPrint").PerformClick())))
        ' SingleOrDefault with NotNull reports a missing preview as a failed assert, and it throws
        ' if more than one preview is open.
        Dim Print As T = Application.OpenForms.OfType(Of T).SingleOrDefault
        Assert.NotNull(Print)
        Try
            Check(Print)
        Finally
            ' Closed in Finally so the preview never outlasts its test.
            Print.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DryingPurchasesPreviewStaysOpen()
        WithPanel(Of WarehouseKhoskKoniKharidPanel)(
            Sub(Panel) PrintFromPanel(Of WarehouseKhoskKoniKharidPrint)(Panel,
                Sub(Print)
                    ' The preview must still be shown once the print button's handler has
                    ' returned.
                    Assert.True(Print.Visible)
                    ' The printed receipts add up to the 3400 kg received.
                    Assert.Equal(3400D, Printed(Print).Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("RequestIn"))))
                End Sub))
    End Sub

    <Fact>
    Public Sub CostCentreBookPrintsFromItsPanel()
        WithPanel(Of WarehouseMarkazHazinehPanel)(
            Sub(Panel) PrintFromPanel(Of WarehouseMarkazHazinehPrint)(Panel,
                Sub(Print)
                    ' Printing from the panel uses the A4 portrait cost-centre report and prints
                    ' all six lines.
                    Assert.IsType(Of rptWarehouseMarkazHazinehA4Portrait)(Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer2").ReportSource)
                    Assert.Equal(6, Printed(Print).Rows.Count)
                End Sub))
    End Sub

    <Fact>
    Public Sub CountSheetsPrintOnTheOtherPapersToo()
        WithPanel(Of WareCountPanel)(
            Sub(Panel)
                Dim ds As New dsReports2
                Panel.PrepareData(ds)
                Dim Options As New PrinterOptions
                ' Asked for A5 portrait, the count sheet uses the report type asserted below and
                ' still prints every row.
                Options.Paper = PrinterOptions.PaperType.A5Portrait
                Using Print As New WareCountPrint
                    Print.ShowReport("برگ شمارش", ds.ViwWareCount, Options, Nothing)
                    Assert.IsType(Of rptWareCountA4Landscape)(Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer2").ReportSource)
                    Assert.Equal(ds.ViwWareCount.Count, Printed(Print).Rows.Count)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ProfitRowOpensTheGoodsBookOfItsItem()
        Using Form As New WareTotalBenefit
            Form.Show(WareTotalBenefit.SellPriceType.WareOut)
            Member(Of CheckBox)(Form, "cbIncludeDocumented").Checked = False
            Member(Of Button)(Form, "btnRefresh").PerformClick()
            Dim Grid = Member(Of azDataGridViw)(Form, "grdMain")
            ' The grid row whose bound WareTotalBenefit row has DetailID1 6 is the rice row.
            Dim RiceRow = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(CType(r.DataBoundItem, DataRowView).Row, dsTemp.WareTotalBenefitRow).DetailID1 = 6)
            ' The current cell is set to the first visible cell of that row, because a hidden cell
            ' cannot become current.
            Grid.CurrentCell = RiceRow.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
            Member(Of Button)(Form, "btnShowWarebook").PerformClick()
            Dim Book = Application.OpenForms.OfType(Of WarehouseShow).Last
            Try
                Dim Lines = Member(Of dsReports2)(Book, "dsMain").ViwAccWarehouse
                ' Rice's book has four lines: the opening, the receipt and the two issues, each
                ' with rice's DetailID1.
                Assert.Equal(4, Lines.Count)
                Assert.True(Lines.All(Function(r) r.OrderDetailID1 = 6))
            Finally
                Book.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DryingSalesSelectedReceiptCountsItsPriceOnce()
        WithPanel(Of WarehouseKhoskKoniPanel)(
            Sub(Panel)
                Using Show As New WarehouseKhoskKoniShow
                    Show.Show(Panel)
                    ' DefaultView(0) is the first row in the grid's view order, not necessarily
                    ' the first row in the table.
                    Dim Row = CType(Main(Show).ViwAccWarehouse.DefaultView(0).Row, dsReports2.ViwAccWarehouseRow)
                    Member(Of azDataGridViw)(Show, "grdMain").SelectRow(Row, True)
                    ' The row is a receipt with nothing issued, so the selected sum must be its
                    ' price once, not twice.
                    Assert.Equal(0D, Row.RequestOut)
                    Assert.Equal(CDec(Row.TotalPrice), Member(Of AccRialLabel)(Show, "lblTotalSelSum").Value)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub DryingSalesSortWhileTheSearchShowsOneLine()
        WithPanel(Of WarehouseKhoskKoniPanel)(
            Sub(Panel)
                Using Show As New WarehouseKhoskKoniShow
                    Show.Show(Panel)
                    ' Excluding that person's three receipts leaves one of the four lines.
                    Main(Show).ViwAccWarehouse.DefaultView.RowFilter = "PersonTitle <> 'شرکت پارس تجارت'"
                    Dim Grid = Member(Of azDataGridViw)(Show, "grdMain")
                    Grid.Sort(Grid.Columns("dgcNumber"), System.ComponentModel.ListSortDirection.Descending)
                    ' Sorting by number keeps the filter, so the grid still shows one line.
                    Assert.Equal(1, Grid.Rows.Count)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub DryingSalesOfAWarehouseNamedInLettersAreNone()
        WithPanel(Of WarehouseKhoskKoniPanel)(
            Sub(Panel)
                ' A warehouse given in letters instead of a number must give no lines rather than
                ' an error.
                Member(Of TextBox)(Panel, "txtWarehouse").Text = "اصلی"
                Dim ds As New dsReports2
                Panel.PrepareData(ds)
                Assert.Equal(0, ds.ViwAccWarehouse.Count)
            End Sub)
    End Sub
End Class
