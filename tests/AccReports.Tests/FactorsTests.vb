Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData

''' <summary>
''' The invoice jobs on the sample: purchase 1 (66,000,000), sales 1 (22,500,000) and
''' sales 2 (9,400,000 + 3,100,000 less a discount of 500,000).
''' </summary>
Public Class FactorsTests
    Implements IClassFixture(Of SampleCompany)

    ''' <summary>The invoice list of a kind, all dates.</summary>
    Private Shared Function List(ByVal Type As AccTypes.FactorType) As FactorList
        ' The form is shown for the kind before cbShowAll is ticked, and no refresh is clicked
        ' here; tests that change other filters click btnRefresh themselves before they read
        ' dsoMain. The caller owns the returned form and disposes it with Using.
        Dim Form As New FactorList
        Form.Show(Type)
        ChequeForms.Control(Of Telerik.WinControls.UI.RadCheckBox)(Form, "cbShowAll").Checked = True
        Return Form
    End Function

    <Fact>
    Public Sub SalesListTotalsAreTheSumsOfTheirLines()
        ' Rows 2 and 3 are sales 1 and 2. Row 3 holds 9,400,000 + 3,100,000 = 12,500,000 as
        ' TotalPrice, with the 500,000 discount kept apart in Discont rather than taken off.
        Using Form As FactorList = List(AccTypes.FactorType.Sell)
            Dim Rows = Form.dsoMain.AccFactor
            Assert.Equal(2, Rows.Count)
            Assert.Equal(22500000D, Rows.FindByID(2).TotalPrice)
            Assert.Equal(12500000D, Rows.FindByID(3).TotalPrice)
            Assert.Equal(500000D, Rows.FindByID(3).Discont)
            ' The totals run up to the current row: on the first invoice they are its own.
            Dim Grid = ChequeForms.Control(Of DataGridView)(Form, "grdMain")
            ' The first visible cell is picked because DataGridView throws when CurrentCell is set
            ' to a hidden cell. Moving the current row is what makes lblSumTotal change.
            Grid.CurrentCell = Grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
            Assert.Equal(22500000D, ChequeForms.Control(Of FenletorLib.AccRialLabel)(Form, "lblSumTotal").Value)
            Grid.CurrentCell = Grid.Rows(1).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
            ' With row 1 current, the running total is 22,500,000 + 12,500,000 = 35,000,000, so
            ' row 0 must be sales 1 and row 1 sales 2.
            Assert.Equal(35000000D, ChequeForms.Control(Of FenletorLib.AccRialLabel)(Form, "lblSumTotal").Value)
            ' Paid = lines - discount: 22,500,000 + 12,000,000.
            Assert.Equal(34500000D, ChequeForms.Control(Of FenletorLib.AccRialLabel)(Form, "lblSumPaied").Value)
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseListHoldsOnlyPurchases()
        ' Only the single purchase, 66,000,000, comes back; neither sales invoice leaks into the
        ' Buy list.
        Using Form As FactorList = List(AccTypes.FactorType.Buy)
            Assert.Equal(1, Form.dsoMain.AccFactor.Count)
            Assert.Equal(66000000D, Form.dsoMain.AccFactor(0).TotalPrice)
        End Using
    End Sub

    <Fact>
    Public Sub TaxStatusFilterKeepsOnlySentInvoices()
        ' No invoice of the sample has gone to the tax system: without "not sent" the list is empty.
        Using Form As FactorList = List(AccTypes.FactorType.Sell)
            ' The tax-status boxes take effect only when the list reloads, hence the refresh click
            ' after clearing the box.
            ChequeForms.Control(Of Telerik.WinControls.UI.RadCheckBox)(Form, "cbTaxNotSend").Checked = False
            ChequeForms.Control(Of Telerik.WinControls.UI.RadButton)(Form, "btnRefresh").PerformClick()
            Assert.Equal(0, Form.dsoMain.AccFactor.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NotSentBoxKeepsTheUnsentInvoicesBesideTheAcceptedOnes()
        Using Form As FactorList = List(AccTypes.FactorType.Sell)
            ' "not sent" and "accepted" checked, "failed" clear: both unsent sales invoices stay.
            ChequeForms.Control(Of Telerik.WinControls.UI.RadCheckBox)(Form, "cbTaxSendFailed").Checked = False
            ' With "failed" cleared and the list reloaded, both sales invoices (IDs 2 and 3) must
            ' still be there.
            ChequeForms.Control(Of Telerik.WinControls.UI.RadButton)(Form, "btnRefresh").PerformClick()
            Assert.Equal(2, Form.dsoMain.AccFactor.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SearchTakesAPercentSignAsItIs()
        Using Form As FactorList = List(AccTypes.FactorType.Sell)
            ' The description is changed only in memory, so the search filters the loaded rows
            ' rather than the database.
            Form.dsoMain.AccFactor.FindByID(3).Description = "تخفیف 5% نقدی"
            ' Setting the text alone must filter DefaultView. Single fails on zero or on two
            ' matches, so the % in the search text must neither break the filter nor widen it to
            ' take in row 2.
            ChequeForms.Control(Of Control)(Form, "txtSearch").Text = "5% نقدی"
            Assert.Equal(3L, CType(Form.dsoMain.AccFactor.DefaultView.Cast(Of DataRowView).Single.Row, dsFactor.AccFactorRow).ID)
        End Using
    End Sub

    <Fact>
    Public Sub CorrectionTakesThePlaceOfTheInvoiceItCorrectsInTheTotals()
        ' Sales 2 sent to the tax system as the correction (TaxIns 2) of sales 1.
        Scalar("UPDATE AccFactor SET TaxIns = 2, IrID = 2 WHERE ID = 3")
        ' The UPDATE is written to the sample shared by every test. The Finally sets TaxIns and
        ' IrID on row 3 back to 0, and other tests rely on that, such as the one expecting no sent
        ' invoice.
        Try
            Using Form As FactorList = List(AccTypes.FactorType.Sell)
                ' the corrected invoice is left out, unless asked for; its amounts are netted out then
                Assert.Equal(3L, Form.dsoMain.AccFactor.Single.ID)
                ' Ticking cbTaxIrSource and reloading brings sales 1 (ID 2) back beside its
                ' correction.
                ChequeForms.Control(Of Telerik.WinControls.UI.RadCheckBox)(Form, "cbTaxIrSource").Checked = True
                ChequeForms.Control(Of Telerik.WinControls.UI.RadButton)(Form, "btnRefresh").PerformClick()
                Assert.Equal(2, Form.dsoMain.AccFactor.Count)
                Dim Grid = ChequeForms.Control(Of DataGridView)(Form, "grdMain")
                ' A plain running sum at the last row would give 22,500,000 + 12,500,000 =
                ' 35,000,000. The expected 12,500,000 shows that the corrected invoice's
                ' 22,500,000 is not counted on top of the correction.
                Grid.CurrentCell = Grid.Rows(Grid.RowCount - 1).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                Assert.Equal(12500000D, ChequeForms.Control(Of FenletorLib.AccRialLabel)(Form, "lblSumTotal").Value)
            End Using
        Finally
            ' Puts row 3 back whether the asserts passed or not.
            Scalar("UPDATE AccFactor SET TaxIns = 0, IrID = 0 WHERE ID = 3")
        End Try
    End Sub

    <Fact>
    Public Sub SalesReportListsTheSalesLines()
        ' The panel picks the report kind in Show, and FillDataTable then loads into the given
        ' table only the lines that pass the panel's current boxes.
        Using Panel As New FactorPanel
            Panel.Show(AccTypes.FactorReportType.Factor)
            Dim Lines As New dsFactor.ViwAccFactorFactorDetailDataTable
            Panel.FillDataTable(Lines)
            ' Three lines, 22,500,000 + 9,400,000 + 3,100,000 = 35,000,000, which is exactly the
            ' sales lines, so the purchase line is left out of this report by default.
            Assert.Equal(3, Lines.Count)
            Assert.Equal(35000000D, CDec(Lines.Compute("SUM(TotalPrice)", "")))
            ' With no invoice kind left there is nothing to print, and the print button says so once.
            ChequeForms.Control(Of CheckBox)(Panel, "cbUseFactors").Checked = False
            ' Assert.Single needs exactly one message to be collected while the click runs; a
            ' second message or none fails the test.
            Assert.Single(DocumentsCompany.CloseMessages(Sub() ChequeForms.Control(Of Button)(Panel, "btnPrint").PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub SalesReportOfExportsAloneListsThem()
        Using Panel As New FactorPanel
            Panel.Show(AccTypes.FactorReportType.Factor)
            ' Domestic sales cleared: the sample's sales (sell type 0, not domestic) are exports.
            ChequeForms.Control(Of CheckBox)(Panel, "cbIran").Checked = False
            ' The count stays at the unfiltered 3, so clearing cbIran drops none of the sample's
            ' lines.
            Dim Lines As New dsFactor.ViwAccFactorFactorDetailDataTable
            Panel.FillDataTable(Lines)
            Assert.Equal(3, Lines.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SalesReportWithoutVisitorListsAnInvoiceWhoseVisitorIsNull()
        ' A sales invoice of the test's own whose visitor columns hold NULL (no visitor), with one line.
        Dim ID As Long = CLng(Scalar("INSERT INTO AccFactor ([Type], Number, UserNumber, [Date], Description, VizitorTotalID, VizitorControlID, VizitorDetailID1, VizitorDetailID2) VALUES (1, 2, 2, CONVERT(datetime, '2026/09/06', 111), N'test', NULL, NULL, NULL, NULL); SELECT CAST(SCOPE_IDENTITY() AS bigint)"))
        ' The Finally removes the test's own rows, the detail row first and then the invoice it
        ' points to through FactorID.
        Try
            Scalar("INSERT INTO AccFactorDetail (FactorID, Request, NetPrice, TotalPrice, Description) VALUES (" & ID & ", 1, 1000, 1000, N'test')")
            Using Panel As New FactorPanel
                Panel.Show(AccTypes.FactorReportType.Factor)
                Dim Lines As New dsFactor.ViwAccFactorFactorDetailDataTable
                ' neither box, 'no visitor' alone, then both boxes: the sample's three lines and the test's own
                Panel.FillDataTable(Lines)
                ' Four lines: the sample's three sales lines plus the one line of the test's own
                ' invoice.
                Assert.Equal(4, Lines.Count)
                ChequeForms.Control(Of CheckBox)(Panel, "cbVizitorNull").Checked = True
                Panel.FillDataTable(Lines)
                Assert.Equal(4, Lines.Count)
                ChequeForms.Control(Of CheckBox)(Panel, "cbVizitorNotNull").Checked = True
                Panel.FillDataTable(Lines)
                Assert.Equal(4, Lines.Count)
                ' 'has visitor' alone: none has one
                ChequeForms.Control(Of CheckBox)(Panel, "cbVizitorNull").Checked = False
                Panel.FillDataTable(Lines)
                ' Empty with "has visitor" alone means none of the four lines, the sample's
                ' included, has a visitor set.
                Assert.Empty(Lines)
            End Using
        Finally
            ' Runs even when an assert fails, so later tests see only the sample's rows.
            Scalar("DELETE FROM AccFactorDetail WHERE FactorID=" & ID)
            Scalar("DELETE FROM AccFactor WHERE ID=" & ID)
        End Try
    End Sub

    <Fact>
    Public Sub GoodsReportNamesTheKindOfEachLine()
        Using Panel As New FactorPanel
            ' The goods report, unlike the Factor report, takes in purchase lines too; the four
            ' kinds counted below include the purchase.
            Panel.Show(AccTypes.FactorReportType.Kala)
            Dim Lines As New dsFactor.ViwAccFactorFactorDetailDataTable
            Panel.FillDataTable(Lines)
            Using Report As New FactorReport
                ' Report.Show reads the panel's settings. Assert.Empty requires that no message
                ' box came up while it ran.
                Assert.Empty(DocumentsCompany.CloseMessages(Sub() Report.Show(Lines, AccTypes.FactorReportType.Kala, Panel, False)))
                ' the kind's name in the column "نوع فاکتور" of each line
                Dim Grid = ChequeForms.Control(Of DataGridView)(Report, "grdMain")
                ' The grid's placeholder new row is skipped, and each remaining row's dgcFormType
                ' cell is read as text.
                Dim Kinds = Grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("dgcFormType").Value)).ToList
                ' The expected names come from Common.FactorFormName, so the test follows that
                ' function's wording: one purchase line and three sales lines.
                Assert.Equal(1, Kinds.Where(Function(k) k = Common.FactorFormName(AccTypes.FactorType.Buy, 1)).Count)
                Assert.Equal(3, Kinds.Where(Function(k) k = Common.FactorFormName(AccTypes.FactorType.Sell, 1)).Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub GoodsReportGivesALineWithoutItsGoodsAccountNoStock()
        Using Panel As New FactorPanel
            Panel.Show(AccTypes.FactorReportType.Kala)
            Dim Lines As New dsFactor.ViwAccFactorFactorDetailDataTable
            Panel.FillDataTable(Lines)
            ' the goods of the second line has no account (any more)
            Lines(1).OrderCode = "99999"
            Using Report As New FactorReport
                Assert.Empty(DocumentsCompany.CloseMessages(Sub() Report.Show(Lines, AccTypes.FactorReportType.Kala, Panel, False)))
                Assert.NotEqual(0D, Lines(0).WareFee)
                Assert.Equal(0D, Lines(1).WareFee)
                Assert.Equal(0D, Lines(1).WareRem)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DiscountAndFreightShowInTheListAndTheReport()
        ' Sales 2 (less 500,000) with a freight of 2% of what is left (12,000,000).
        Scalar("UPDATE AccFactor SET Haml = 2, HamlIsPercent = 1 WHERE ID = 3")
        ' The Finally clears Haml and HamlIsPercent on row 3 so the shared sample is left as it
        ' was.
        Try
            Using Form As FactorList = List(AccTypes.FactorType.Sell)
                ' Freight is 2% of 12,500,000 − 500,000 = 12,000,000, which gives 240,000. The
                ' discount stays 500,000 in rials.
                Assert.Equal(500000D, Form.dsoMain.AccFactor.FindByID(3).DiscontRial)
                Assert.Equal(240000D, Form.dsoMain.AccFactor.FindByID(3).HamlRial)
            End Using
            Using Panel As New FactorPanel
                Panel.Show(AccTypes.FactorReportType.Factor)
                Dim Lines As New dsFactor.ViwAccFactorFactorDetailDataTable
                Panel.FillDataTable(Lines)
                Using Report As New FactorReport
                    Report.Show(Lines, AccTypes.FactorReportType.Factor, Panel, False)
                    ' Each line of invoice 3, two of them, carries the whole invoice discount of
                    ' 500,000 rather than a share split between the lines.
                    Assert.All(Lines.Where(Function(r) r.FactorID = 3), Sub(r) Assert.Equal(500000D, r.DiscontRial))
                End Using
            End Using
        Finally
            Scalar("UPDATE AccFactor SET Haml = 0, HamlIsPercent = 0 WHERE ID = 3")
        End Try
    End Sub

    <Fact>
    Public Sub SummaryByGoodsAddsUpEachGoods()
        Using Panel As New FactorPanel
            Panel.Show(AccTypes.FactorReportType.Factor)
            ' Grouping by goods makes FillSummaryDataTable give one row per goods instead of one
            ' per invoice.
            ChequeForms.Control(Of RadioButton)(Panel, "rbGroupByOrder").Checked = True
            Dim ds As New dsFactor
            Panel.FillSummaryDataTable(ds.ViwAccFactorSummary)
            ' Two goods groups. The group with OrderDetailID1=6 has 31,900,000 = 22,500,000 +
            ' 9,400,000, so the other group holds only the 3,100,000 line, and the purchase is not
            ' counted.
            Assert.Equal(2, ds.ViwAccFactorSummary.Count)
            Dim Rice = ds.ViwAccFactorSummary.Select("OrderDetailID1=6")(0)
            Assert.Equal(700D, CDec(Rice("Request")))
            Assert.Equal(31900000D, CDec(Rice("BaseTotalPrice")))
        End Using
    End Sub

    <Fact>
    Public Sub FactorGivesTheRangeOfItsKind()
        Dim Data As New Factor
        ' GetLastNumber returns text, possibly padded, so it is trimmed before comparing. "2" is
        ' the highest sales number in the sample.
        Assert.Equal("2", Data.GetLastNumber(AccTypes.FactorType.Sell).Trim)
        ' The first date counts the zero row (the year's template) as well.
        Assert.True(Data.GetFirstDate(AccTypes.FactorType.Sell).Date <= New Date(2026, 4, 30))
        ' The first date is tested only as an upper bound, because the zero row may lie earlier
        ' than any real invoice.
        Assert.Equal(New Date(2026, 9, 6), Data.GetLastDate(AccTypes.FactorType.Sell).Date)
    End Sub

    <Fact>
    Public Sub SavingDropsANewInvoiceOfAKindThatIsNotKept()
        Dim ds As New dsFactor
        Dim Row = ds.AccFactor.NewAccFactorRow
        ' Type -1 is no kind the application keeps, and the row is only added to the data set,
        ' never to the database.
        Row.Type = -1
        ds.AccFactor.AddAccFactorRow(Row)
        Using Data As New Factor
            ' Save returns False for that row.
            Assert.False(Data.Save(ds, False, False))
        End Using
        ' The row is also gone from the data set, not just left unsaved.
        Assert.Equal(0, ds.AccFactor.Count)
    End Sub

    ''' <summary>Runs a statement on the sample and gives its first value.</summary>
    Friend Shared Function Scalar(ByVal Sql As String) As Object
        ' Each call opens its own connection and disposes it. ExecuteScalar gives the first column
        ' of the first row, which for the INSERT batches is the SELECT's new ID, and Nothing for a
        ' plain UPDATE or DELETE.
        Using Conn = PublicValues.GetConnection(60), Com As New SqlClient.SqlCommand(Sql, Conn)
            Conn.Open()
            Return Com.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub DeletingAnInvoiceTakesItsLinesAndVoucherLines()
        ' An invoice of the test's own (sales, number 90) with one line and one voucher line of its own.
        Dim ID As Long = CLng(Scalar("INSERT INTO AccFactor ([Type], Number, UserNumber, [Date], Description) VALUES (1, 90, 90, GETDATE(), N'test'); SELECT CAST(SCOPE_IDENTITY() AS bigint)"))
        Try
            Scalar("INSERT INTO AccFactorDetail (FactorID, Request, NetPrice, TotalPrice, Description) VALUES (" & ID & ", 1, 1000, 1000, N'test')")
            ' The voucher line is tied to the invoice only through RelationTable 12 and
            ' RelationTableID; its HeaderID is 0.
            Scalar("INSERT INTO AccDocItem (HeaderID, Description, RelationTable, RelationTableID) VALUES (0, N'test', 12, " & ID & ")")
            Dim Data As New Factor
            ' One DeleteFull call has to remove all three: the invoice, its line and the voucher
            ' line that points at it.
            Data.DeleteFull(ID)
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AccFactor WHERE ID=" & ID)))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AccFactorDetail WHERE FactorID=" & ID)))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AccDocItem WHERE RelationTable=12 AND RelationTableID=" & ID)))
        Finally
            ' Deletes whatever DeleteFull left behind; a DELETE that matches nothing does no harm.
            Scalar("DELETE FROM AccDocItem WHERE RelationTable=12 AND RelationTableID=" & ID)
            Scalar("DELETE FROM AccFactorDetail WHERE FactorID=" & ID)
            Scalar("DELETE FROM AccFactor WHERE ID=" & ID)
        End Try
    End Sub

    <Fact>
    Public Sub BriefInvoiceVoucherLineWithoutItsInvoiceLosesItsTemporaryLink()
        ' A voucher line of a brief invoice (link 13) still holding a temporary link number,
        ' with no invoice line of its own in the data set.
        Dim ID As Long = CLng(Scalar("INSERT INTO AccDocItem (HeaderID, Description, RelationTable, RelationTableID) VALUES (0, N'test', 13, 0); SELECT CAST(SCOPE_IDENTITY() AS bigint)"))
        Try
            Dim ds As New dsFactor
            ' Only the test's voucher line is loaded; ds holds no invoice rows for its link number
            ' to map to.
            Using Conn = PublicValues.GetConnection(60), da As New SqlClient.SqlDataAdapter("SELECT * FROM AccDocItem WHERE ID=" & ID, Conn)
                da.Fill(ds.AccDocItem)
            End Using
            Dim Line = ds.AccDocItem(0)
            ' Changed only in memory, so the database still holds the 0 the row was inserted with.
            Line.RelationTableID = 10000001
            ' The error message is closed; a second one means the line kept its number and the
            ' loop went round again: the line is made a plain one so that the case ends.
            Dim Messages As Integer = 0
            ' The message box is modal, so the reflected call below blocks until it closes. A
            ' Forms timer ticks on the UI thread inside that box's message loop, so its handler is
            ' what closes the box.
            Dim Closer As New Timer With {.Interval = 200}
            AddHandler Closer.Tick,
                Sub()
                    ' OpenForms is copied with ToArray because closing a form changes that
                    ' collection while it is being walked.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                        If f.Modal AndAlso f.GetType.FullName.Contains("AzMsgBox") Then
                            Messages += 1
                            If Messages > 1 Then Line.RelationTable = 0
                            f.Close()
                        End If
                    Next
                End Sub
            Closer.Start()
            Try
                ' UpdateRelationTableIDs is private and shared, so it is reached by reflection
                ' with ds as its only argument; an exception from it would come wrapped by Invoke.
                GetType(Factor).GetMethod("UpdateRelationTableIDs", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, New Object() {ds})
            Finally
                ' The timer is stopped and disposed even if the call throws, so it cannot go on
                ' closing forms during later tests.
                Closer.Stop()
                Closer.Dispose()
            End Try
            ' Exactly one message: the error was shown once and the loop did not come back to the
            ' line.
            Assert.Equal(1, Messages)
            ' The stored link must still read 0 after the call.
            Assert.Equal(0L, CLng(Scalar("SELECT RelationTableID FROM AccDocItem WHERE ID=" & ID)))
        Finally
            Scalar("DELETE FROM AccDocItem WHERE ID=" & ID)
        End Try
    End Sub

    <Fact>
    Public Sub RenumberingMovesTheNumbersAndBack()
        Dim Data As New Factor
        Try
            ' The arguments are read as kind, new first number, then the old range. Sales 1..2
            ' start at 10, so ID 2 gets 10 and ID 3 gets 11; the Finally call maps 10..11 back to
            ' 1.
            Data.RearrangeFactorNumbers(AccTypes.FactorType.Sell, 10, 1, 2)
            Assert.Equal(10, Data.GetNumberByID(2))
            Assert.Equal(11, Data.GetNumberByID(3))
        Finally
            Data.RearrangeFactorNumbers(AccTypes.FactorType.Sell, 1, 10, 11)
        End Try
        ' Checked after the Finally so that the restore itself is tested as well.
        Assert.Equal(1, Data.GetNumberByID(2))
        Assert.Equal(2, Data.GetNumberByID(3))
    End Sub
    <Fact>
    Public Sub LayoutSavedByTheDesignerIsReadByTheNextPrintOfItsKind()
        ' The rectangles are filled inside the Shown handlers and read only after ShowDialog
        ' returns.
        Dim Original, Moved, Printed As Rectangle
        Try
            ' The designer of sales invoices (on the first one): the title picked, moved 3 mm
            ' right with the arrow key, and the layout saved.
            Using Designer As New FactorPrint
                ' ShowDialog blocks until the form closes, so the steps run in Shown, and that
                ' handler closes the form itself.
                AddHandler Designer.Shown,
                    Sub()
                        Original = ChequeForms.Control(Of FactorPrint.FactorDefinitionType)(Designer, "ActiveFactor").TitleLoc
                        Designer.ActiveItem = FactorPrint.ActiveItems.Title
                        ' The private key handler is called directly, three times with Keys.Right.
                        ' The assert below expects X to grow by exactly 3, one unit per press.
                        Dim KeyDown = GetType(FactorPrint).GetMethod("me_KeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                        For i As Integer = 1 To 3
                            KeyDown.Invoke(Designer, New Object() {Designer, New KeyEventArgs(Keys.Right)})
                        Next
                        Moved = ChequeForms.Control(Of FactorPrint.FactorDefinitionType)(Designer, "ActiveFactor").TitleLoc
                        ChequeForms.Control(Of ToolStripButton)(Designer, "btnSave").PerformClick()
                        Designer.Close()
                    End Sub
                ' CType on Nothing picks the overload that takes an invoice row; no row with True
                ' opens the designer for the sales kind.
                Designer.ShowDialog(CType(Nothing, dsFactor.AccFactorRow), True, AccTypes.FactorType.Sell)
            End Using
            Assert.Equal(Original.X + 3, Moved.X)
            ' The print of sales invoice 2 lays it out with the saved title.
            Dim ds As New dsFactor
            Dim Data As New Factor
            ' Sales 2 is loaded on its own, and its detail view is limited to its own lines before
            ' printing.
            Data.FillByID(3, ds, False, True)
            ds.ViwAccFactorDetail.DefaultView.RowFilter = "FactorID=3"
            Using Print As New FactorPrint
                AddHandler Print.Shown,
                    Sub()
                        Printed = ChequeForms.Control(Of FactorPrint.FactorDefinitionType)(Print, "ActiveFactor").TitleLoc
                        Print.Close()
                    End Sub
                ' The print form is given the row and False, so it has to find the saved layout by
                ' the row's kind.
                Print.ShowDialog(ds.AccFactor.FindByID(3), False)
            End Using
            ' The whole rectangle must match, position and size, not just the moved X.
            Assert.Equal(Moved, Printed)
        Finally
            ' The sales layout on A4 (the kind + 20).
            Scalar("DELETE FROM SmallLists WHERE [Type]=21")
        End Try
    End Sub

    <Fact>
    Public Sub EachPrintFlagHasABitOfItsOwn()
        ' A value is kept when it is a single bit: 4 And 3 = 0 keeps 4, while 6 And 5 = 4 drops 6.
        ' Zero and combined values are skipped, and two names on the same bit make Distinct
        ' shorter, which fails the test.
        Dim t = GetType(FactorPrint.FactorPrintFlags)
        Dim Bits = [Enum].GetNames(t).Select(Function(n) CLng([Enum].Parse(t, n))).Where(Function(v) v > 0 AndAlso (v And (v - 1)) = 0).ToList
        Assert.Equal(Bits.Count, Bits.Distinct.Count)
    End Sub

    <Fact>
    Public Sub InvoiceWithoutLinesIsLaidOutOnOnePage()
        ' The private field and method are reached by reflection. Def is written back with
        ' SetValue, so the change reaches the form even if the type is a structure, whose GetValue
        ' gives a boxed copy.
        Dim Field = GetType(FactorPrint).GetField("ActiveFactor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim Draw = GetType(FactorPrint).GetMethod("DrawItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim Pages As Integer = -1
        Dim Failure As Exception = Nothing
        Dim ds As New dsFactor
        Dim Data As New Factor
        Data.FillByID(3, ds, False, True)
        ' Clearing the detail rows leaves invoice 3 with no lines at all.
        ds.ViwAccFactorDetail.Clear()
        ' PrintFullPage is shared application configuration, so its old value is kept and put back
        ' in the Finally.
        Dim FullPage As Boolean = SharedData.AppConfig.Factor.PrintFullPage
        SharedData.AppConfig.Factor.PrintFullPage = True
        Try
            Using Print As New FactorPrint
                AddHandler Print.Shown,
                    Sub()
                        ' a layout whose blocks under the table are flattened: the table reaches the bottom margin
                        Dim Def = CType(Field.GetValue(Print), FactorPrint.FactorDefinitionType)
                        Def.SummaryLoc.Height = 0
                        Def.PayableAlphabetLoc.Height = 0
                        Def.DescriptionLoc.Height = 0
                        Def.SellerSignLoc.Height = 0
                        Field.SetValue(Print, Def)
                        Try
                            ' The 100 by 100 bitmap only supplies a Graphics for DrawItems; the
                            ' drawing itself is not checked.
                            Using Page As New Bitmap(100, 100), gr As Graphics = Graphics.FromImage(Page)
                                Draw.Invoke(Print, New Object() {gr, False})
                            End Using
                        Catch ex As Exception
                            Failure = ex
                        End Try
                        ' The page count is read from the pages offered in cbPageNumber.
                        Pages = ChequeForms.Control(Of ToolStripComboBox)(Print, "cbPageNumber").Items.Count
                        Print.Close()
                    End Sub
                Print.ShowDialog(ds.AccFactor.FindByID(3), False)
            End Using
        Finally
            SharedData.AppConfig.Factor.PrintFullPage = FullPage
        End Try
        Assert.Null(Failure)
        Assert.Equal(1, Pages)
    End Sub

    <Fact>
    Public Sub LayoutWithABoldItalicTitleIsReadBackWhole()
        Dim Field = GetType(FactorPrint).GetField("ActiveFactor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim Printed As FactorPrint.FactorDefinitionType
        Try
            ' The designer of sales invoices: the title's font made bold and italic, and the layout saved.
            Using Designer As New FactorPrint
                AddHandler Designer.Shown,
                    Sub()
                        Dim Def = CType(Field.GetValue(Designer), FactorPrint.FactorDefinitionType)
                        ' The Font constructor with a prototype keeps the title's family and size
                        ' and changes only the style.
                        Def.TitleFont = New Font(Def.TitleFont, FontStyle.Bold Or FontStyle.Italic)
                        Field.SetValue(Designer, Def)
                        ChequeForms.Control(Of ToolStripButton)(Designer, "btnSave").PerformClick()
                        Designer.Close()
                    End Sub
                Designer.ShowDialog(CType(Nothing, dsFactor.AccFactorRow), True, AccTypes.FactorType.Sell)
            End Using
            Dim ds As New dsFactor
            Dim Data As New Factor
            Data.FillByID(3, ds, False, True)
            Using Print As New FactorPrint
                AddHandler Print.Shown,
                    Sub()
                        Printed = CType(Field.GetValue(Print), FactorPrint.FactorDefinitionType)
                        Print.Close()
                    End Sub
                ' Reading the saved layout back must raise no message box.
                Assert.Empty(DocumentsCompany.CloseMessages(Sub() Print.ShowDialog(ds.AccFactor.FindByID(3), False)))
            End Using
            ' Both style bits have to survive the save and the reading back.
            Assert.Equal(FontStyle.Bold Or FontStyle.Italic, Printed.TitleFont.Style)
        Finally
            ' The saved sales layout is deleted so that other tests print with the layout they had
            ' before.
            Scalar("DELETE FROM SmallLists WHERE [Type]=21")
        End Try
    End Sub
End Class
