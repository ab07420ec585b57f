Imports System.Reflection
Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData

''' <summary>The designer controls (Friend members) of the cheque and invoice forms, for the tests.</summary>
Public Module ChequeForms
    Public Function Control(Of T)(ByVal Form As Object, ByVal Name As String) As T
        ' Public and non-public instance members are searched, since designer controls are Friend.
        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        ' A control declared WithEvents is a property in VB, while other controls are fields, so
        ' the property is tried first.
        Dim p As PropertyInfo = Form.GetType().GetProperty(Name, Flags)
        If p IsNot Nothing Then Return CType(p.GetValue(Form), T)
        ' A name that is neither a property nor a field leaves GetField with Nothing, and the call
        ' then fails with an exception.
        Return CType(Form.GetType().GetField(Name, Flags).GetValue(Form), T)
    End Function
End Module

''' <summary>
''' The cheque jobs on the sample: received cheques 123456 (15,000,000, cashed) and
''' 654321 (20,000,000, in hand), issued cheque 7001 (40,000,000) and the cash and Paya transfers.
''' </summary>
Public Class ChequesTests
    Implements IClassFixture(Of SampleCompany)

    ''' <summary>The rows the cheque report gives for the kinds of a panel (all dates).</summary>
    Private Shared Function Report(ByVal ChequeIn As Boolean, ByVal ChequeOut As Boolean, ByVal CashIn As Boolean, ByVal CashOut As Boolean,
                                   ByVal PayaIn As Boolean, ByVal PayaOut As Boolean, Optional ByVal Status As String = "rbShowAll") As dsReports.AccChequeReportDataTable
        Using Panel As New ChequePanel
            Panel.Show(ChequeIn, ChequeOut, CashIn, CashOut, PayaIn, PayaOut)
            ' The status radio is set after Show, so it overrides the panel's default status
            ' choice.
            ChequeForms.Control(Of Telerik.WinControls.UI.RadRadioButton)(Panel, Status).IsChecked = True
            Dim ds As New dsReports
            ' FillData writes into a new dataset, so each call starts from empty rows.
            ChequeReport.FillData(ds, Panel)
            Return ds.AccChequeReport
        End Using
    End Function

    <Fact>
    Public Sub ReceivedChequesAreListedWithTheirStatus()
        Dim Rows = Report(True, False, False, False, False, False)
        ' The sample holds exactly two received cheques.
        Assert.Equal(2, Rows.Count)
        Dim Cashed = Rows.Select("ChequeNo=123456")(0)
        Dim InHand = Rows.Select("ChequeNo=654321")(0)
        ' Status 1 marks the cashed cheque and 0 the one still in hand.
        Assert.Equal(1, CInt(Cashed("Status")))
        Assert.Equal(15000000D, CDec(Cashed("ChequeValue")))
        Assert.Equal(0, CInt(InHand("Status")))
        Assert.Equal(20000000D, CDec(InHand("ChequeValue")))
        Assert.Equal(CInt(Document.HeaderType.eDebitCheque), CInt(InHand("Type")))
    End Sub

    <Fact>
    Public Sub StatusChoiceKeepsOnlyThoseCheques()
        ' Each status radio filters the same received cheques down to that status.
        Dim UnCashed = Report(True, False, False, False, False, False, "rbShowUnCashed")
        Assert.Equal(1, UnCashed.Count)
        Assert.Equal(654321D, UnCashed(0).ChequeNo)
        Dim Cashed = Report(True, False, False, False, False, False, "rbShowCashed")
        Assert.Equal(1, Cashed.Count)
        Assert.Equal(123456D, Cashed(0).ChequeNo)
        ' No received cheque was returned, so this choice gives an empty list.
        Assert.Equal(0, Report(True, False, False, False, False, False, "rbShowReturned").Count)
    End Sub

    <Fact>
    Public Sub IssuedChequeNamesTheBankAndThePayee()
        Dim Rows = Report(False, True, False, False, False, False)
        Assert.Equal(1, Rows.Count)
        Assert.Equal(7001D, Rows(0).ChequeNo)
        Assert.Equal(40000000D, Rows(0).ChequeValue)
        ' Paid from the Mellat account (2-7-4) to Pars Tejarat (2-6-4).
        Assert.Equal(7L, Rows(0).ControlID)
        Assert.Equal(6L, Rows(0).PersonControlID)
        Assert.Equal(4L, Rows(0).PersonDetailID1)
    End Sub

    <Fact>
    Public Sub CashAndPayaTransfersComeFromTheirVoucherLines()
        ' Choosing both cash kinds yields the one 3,000,000 cash transfer.
        Dim Cash = Report(False, False, True, True, False, False)
        Assert.Equal(1, Cash.Count)
        Assert.Equal(3000000D, Cash(0).ChequeValue)
        Assert.Equal(CInt(Document.HeaderType.eCreditCash), Cash(0).Type)
        ' Choosing both Paya kinds yields the one 5,000,000 transfer, whose reference is carried
        ' in AccTo.
        Dim Paya = Report(False, False, False, False, True, True)
        Assert.Equal(1, Paya.Count)
        Assert.Equal(5000000D, Paya(0).ChequeValue)
        Assert.Equal("PY-778899", Paya(0).AccTo)
    End Sub

    <Fact>
    Public Sub WeightedMeanDateOfTwoChequesIsTheValueWeightedMeanOfTheirDates()
        Dim ds As New dsReports
        ' Merging copies the rows into a fresh dataset, which is what the form is given.
        ds.AccChequeReport.Merge(Report(True, False, False, False, False, False))
        Using Form As New ChequeWeightedMean
            Form.Show(ds, False)
            Dim BaseDate As Date = ChequeForms.Control(Of AccDateFull)(Form, "txtBaseDate").GeorgianValue.Date
            ' (15 x 2026/07/06 + 20 x 2026/12/22) / 35 = 2026/07/06 + 20 x 169 / 35 days.
            Dim Expected As Date = New Date(2026, 7, 6).AddDays(20 * 169 / 35)
            ' 20 × 169 / 35 ≈ 96.57 days, and Expected.Date drops the fraction. A one-day
            ' tolerance covers the form rounding either way.
            Assert.InRange(Math.Abs((BaseDate - Expected.Date).TotalDays), 0, 1)
        End Using
    End Sub

    <Fact>
    Public Sub WeightedMeanGridKeepsItsChequesOnRefresh()
        Dim ds As New dsReports
        ds.AccChequeReport.Merge(Report(True, False, False, False, False, False))
        Using Form As New ChequeWeightedMean
            Form.Show(ds, False)
            ChequeForms.Control(Of Button)(Form, "btnRefresh").PerformClick()
            ' The grid's placeholder new row is not counted, so both cheques must remain after the
            ' refresh.
            Assert.Equal(2, ChequeForms.Control(Of azDataGridViw)(Form, "grdMain").Rows.Cast(Of DataGridViewRow).Count(Function(Row) Not Row.IsNewRow))
        End Using
    End Sub

    ''' <summary>Runs a statement on the sample (a fault made for a test, and its undoing).</summary>
    Private Shared Sub Execute(ByVal Sql As String)
        Using Conn = PublicValues.GetConnection(60), Com As New SqlClient.SqlCommand(Sql, Conn)
            Conn.Open()
            Com.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub SampleFaultyIssuedChequeIsFound()
        Using Form As New ChequeErrors
            ' CloseMessages returns the messages it closed, and an empty list means the form
            ' opened silently.
            Assert.Empty(DocumentsCompany.CloseMessages(Sub() Form.Show()))
            ' Cheque 7002 of the Mellat book is paid by voucher 11 but has no issued-cheque record.
            Dim Found As String = ChequeForms.Control(Of TextBox)(Form, "TextBox2").Text
            Assert.Contains("7002", Found)
            Assert.DoesNotContain("7001", Found)
            ' The matched cheque is listed with its voucher.
            Dim Rows = ChequeForms.Control(Of dsReports)(Form, "dsMain").AccChequeReport
            ' The matched cheque appears exactly once, so it is not also listed as a fault.
            Assert.Equal(1, Rows.Select("ChequeNo=7001").Length)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingAllIssuedChequesTwiceKeepsTheirSum()
        Using Form As New ChequeErrors
            Assert.Empty(DocumentsCompany.CloseMessages(Sub() Form.Show()))
            Dim Grid = ChequeForms.Control(Of azDataGridViw)(Form, "grdMain")
            ' Selecting all twice must not count the selected cheques twice: the sum stays
            ' 40,000,000 and not 80,000,000.
            Grid.SelectAll()
            Grid.SelectAll()
            ' Cheque 7001 (40,000,000) is not cashed.
            Assert.Equal(40000000D, ChequeForms.Control(Of FenletorLib.AccRialLabel)(Form, "lblSelValueSumUnCashed").Value)
        End Using
    End Sub

    <Fact>
    Public Sub IssuedChequeWhoseAmountDiffersFromItsVoucherIsFound()
        ' The record now says 39,000,000 while its voucher line pays 40,000,000. The value is
        ' restored in Finally.
        Execute("UPDATE AccChequeOutItemInfo SET ChequeValue=39000000 WHERE ChequeNo=7001")
        Try
            Using Form As New ChequeErrors
                Assert.Empty(DocumentsCompany.CloseMessages(Sub() Form.Show()))
                Dim Found As String = ChequeForms.Control(Of TextBox)(Form, "TextBox2").Text
                Assert.Contains("7001", Found)
            End Using
        Finally
            Execute("UPDATE AccChequeOutItemInfo SET ChequeValue=40000000 WHERE ChequeNo=7001")
        End Try
    End Sub

    <Fact>
    Public Sub IssuedChequeWithNoCashingOrReturnLineIsLoaded()
        ' The table lets an issued cheque hold no cashing or return line at all (null).
        Execute("UPDATE AccChequeOutItemInfo SET CashDocItemID=NULL, ReturnDocItemID=NULL WHERE ChequeNo=7001")
        Try
            Dim ds As New dsDoc
            Using Doc As New Document
                ' The issued cheque with ID 1 is loaded together with the voucher line that paid
                ' it.
                Doc.FindChequeOutByID(1, ds)
            End Using
            Assert.Equal(7001D, ds.AccChequeOutItemInfo.Single.ChequeNo)
            ' The line of voucher 11 that paid it.
            Assert.Equal(12L, ds.AccDocItem.Single.ID)
        Finally
            ' The columns are put back to 0, the value they held before the test.
            Execute("UPDATE AccChequeOutItemInfo SET CashDocItemID=0, ReturnDocItemID=0 WHERE ChequeNo=7001")
        End Try
    End Sub

    <Fact>
    Public Sub ReceivedChequeWhoseAmountDiffersFromItsVoucherIsListed()
        ' The record's 21,000,000 no longer matches the 20,000,000 on its voucher, so this cheque
        ' alone is listed.
        Execute("UPDATE AccChequeIn SET ChequeValue=21000000 WHERE ChequeNo=654321")
        Try
            Using Form As New ChequeInErrors
                Form.Show()
                Dim Rows = ChequeForms.Control(Of dsReports)(Form, "dsMain").AccChequeReport
                Assert.Equal(1, Rows.Count)
                Assert.Equal(654321D, Rows(0).ChequeNo)
                Assert.Contains("-", Rows(0).Description)
            End Using
        Finally
            Execute("UPDATE AccChequeIn SET ChequeValue=20000000 WHERE ChequeNo=654321")
        End Try
    End Sub

    <Fact>
    Public Sub LinkingAFaultyReceivedChequeFindsItsReceiptLine()
        ' Cheque 123456 has lost its links to its receipt (line 9) and cashing (line 15) and
        ' stands as in hand: the list shows it.
        Execute("UPDATE AccChequeIn SET DocItemID=0, CashDocItemID=0, Status=0 WHERE ChequeNo=123456")
        Try
            Using Form As New ChequeInErrors
                Form.Show()
                Assert.Equal(123456D, ChequeForms.Control(Of dsReports)(Form, "dsMain").AccChequeReport.Single.ChequeNo)
                ' Button1 relinks the faulty cheques. Single demands exactly one message,
                ' reporting one cheque matched.
                Dim Said = DocumentsCompany.CloseMessages(Sub() ChequeForms.Control(Of Button)(Form, "Button1").PerformClick())
                Assert.Contains("«1» چک با بندهای دریافت", Said.Single)
            End Using
            Using Cheques As New ChequeIn
                Dim ds As New dsDoc
                Cheques.Fill(ds, AccTypes.ChequeStatus.All)
                Assert.Equal(9L, ds.AccChequeIn.Select("ChequeNo=123456")(0)("DocItemID"))
            End Using
            Using Form As New ChequeInErrors
                Form.Show()
                ' Once linked, the cheque no longer appears as faulty.
                Assert.Empty(ChequeForms.Control(Of dsReports)(Form, "dsMain").AccChequeReport)
            End Using
        Finally
            ' All five columns are restored, including the relation IDs and the cashed status.
            Execute("UPDATE AccChequeIn SET DocItemID=9, DocItemRelationID=1, CashDocItemID=15, CashItemRelationID=1, Status=1 WHERE ChequeNo=123456")
        End Try
    End Sub

    <Fact>
    Public Sub SearchFindsTheNextChequeInTheNumberRange()
        Dim Rows = Report(True, False, False, False, False, False)
        ' Sorted by number, the view holds 123456 at index 0 and 654321 at index 1.
        Rows.DefaultView.Sort = "ChequeNo"
        Using Search As New ChequeSearch
            ChequeForms.Control(Of CheckBox)(Search, "cbByNumber").Checked = True
            ' NumericUpDown rejects a Value above Maximum, so the maximum is raised before the
            ' range is set.
            ChequeForms.Control(Of NumericUpDown)(Search, "txtNumFrom").Maximum = 999999999
            ChequeForms.Control(Of NumericUpDown)(Search, "txtNumTo").Maximum = 999999999
            ChequeForms.Control(Of NumericUpDown)(Search, "txtNumFrom").Value = 600000
            ChequeForms.Control(Of NumericUpDown)(Search, "txtNumTo").Value = 700000
            ' Starting from −1 searches from the first row; only 654321 lies between 600,000 and
            ' 700,000.
            Assert.Equal(1, Search.FindNext(Rows.DefaultView, -1))
            ' Searching on from the found row finds nothing more.
            Assert.Equal(-1, Search.FindNext(Rows.DefaultView, 1))
        End Using
    End Sub

    <Fact>
    Public Sub ChequeDataClassesReadTheSampleCheques()
        Using Cheques As New ChequeIn
            ' The first date counts the zero row (the year's template) as well.
            Assert.True(Cheques.GetFirstDate.Date <= New Date(2026, 7, 6))
            Assert.Equal(New Date(2026, 12, 22), Cheques.GetLastDate.Date)
            Dim ds As New dsDoc
            Cheques.Fill(ds, AccTypes.ChequeStatus.All)
            ' The filter ID > 0 leaves out the zero row.
            Assert.Equal(2, ds.AccChequeIn.Select("ID>0").Length)
        End Using
        Using Cheques As New ChequeOut
            Dim ds As New dsDoc
            ' Filling the issued cheques must show no message.
            Assert.Empty(DocumentsCompany.CloseMessages(Sub() Cheques.Fill(ds, AccTypes.ChequeStatus.All)))
            Assert.Equal(1, ds.AccChequeOutItemInfo.Select("ID>0").Length)
            Assert.Equal(1, ds.AccChequeOutDebit.Select("ID>0").Length)
        End Using
        Using Receipts As New ChequeReceipt
            Dim ds As New dsDoc
            Receipts.Fill(ds)
            Assert.Equal(1, ds.AccChequeReceipt.Select("ID>0").Length)
            ' The receipt's item links cheque record 1 to cheque number 123456.
            Assert.Equal(123456D, CDec(ds.AccChequeReceiptItem.Select("ChequeInID=1")(0)("ChequeNo")))
        End Using
    End Sub
End Class
