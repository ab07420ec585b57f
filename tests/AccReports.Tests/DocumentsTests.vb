Imports System.Reflection
Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

''' <summary>
''' The sample company ("AccWin 1405" on the SQL Server stand-in) opened once for the voucher
''' tests, signed in as its admin user. The sample holds vouchers 1 to 12 of 1405 (9 a note).
''' </summary>
Public Class DocumentsCompany
    Inherits SampleCompany

    ''' <summary>A designer member (a Friend control or component) of a form of 003.</summary>
    Public Shared Function Member(Of T)(ByVal Form As Object, ByVal Name As String) As T
        ' Designer members are looked up among both public and non-public instance members. In
        ' Visual Basic, a WithEvents field becomes a property over a hidden backing field, so the
        ' lookup can reach a control that is only a field as well as one wrapped in a property.
        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        ' The property is tried first. For a WithEvents control it is the property that yields the
        ' control.
        Dim p As PropertyInfo = Form.GetType().GetProperty(Name, Flags)
        If p IsNot Nothing Then Return CType(p.GetValue(Form), T)
        ' This is reached when no property has that name. If there is no field of that name
        ' either, GetField gives Nothing and the call fails with a NullReferenceException. If the
        ' member's type does not convert to T, CType throws an InvalidCastException.
        Return CType(Form.GetType().GetField(Name, Flags).GetValue(Form), T)
    End Function

    ''' <summary>Runs a job that opens modal windows, closing each message and error box it shows; gives their texts (the words of all their controls).</summary>
    Public Shared Function CloseMessages(ByVal Job As Action) As List(Of String)
        ' Gathers one string per closed box, in the order the timer found them; tests read this
        ' list with Single, Contains or Empty.
        Dim Texts As New List(Of String)
        ' The lambda is declared as Nothing first so that its own body can refer to Words and call
        ' itself on the child controls.
        Dim Words As Func(Of Control, IEnumerable(Of String)) = Nothing
        ' Yields the control's own text, then, depth first, the text of every nested control. A
        ' box's caption, message label and button captions all end up in one sequence.
        Words = Function(c) {c.Text}.Concat(c.Controls.Cast(Of Control).SelectMany(Words))
        ' A Windows Forms timer fires on the UI thread only while messages are pumped. While Job
        ' sits in a modal box's message loop, the tick runs every 200 ms inside that loop.
        Dim Closer As New Timer With {.Interval = 200}
        AddHandler Closer.Tick,
            Sub()
                ' OpenForms is copied with ToArray because closing a form removes it from the
                ' collection during the loop.
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                    ' Only modal forms whose type name contains one of the two names are closed.
                    ' Any other dialog the job opens stays up for the caller's own driver to
                    ' handle.
                    If f.Modal AndAlso (f.GetType.FullName.Contains("AzMsgBox") OrElse f.GetType.FullName.Contains("azExceptionShow")) Then
                        ' Joins all texts with spaces, which is why the tests check for a phrase
                        ' with Contains rather than an exact match.
                        Texts.Add(String.Join(" ", Words(f)))
                        ' Closing a modal form ends its ShowDialog, so control goes back to the
                        ' job's next step.
                        f.Close()
                    End If
                Next
            End Sub
        ' The timer starts before the job so that a box opened by the job's first call is already
        ' watched.
        Closer.Start()
        Try
            Job()
        Finally
            ' Stopping in Finally keeps the timer from closing boxes of later tests even when the
            ' job throws.
            Closer.Stop()
            Closer.Dispose()
        End Try
        ' An empty list means the job showed no message or error box, which is what Assert.Empty
        ' checks in the callers.
        Return Texts
    End Function
End Class

''' <summary>
''' The voucher jobs that only read: range helpers, the voucher-line browser, the line
''' popup, the cash and Paya lists, the password and calendar dialogs and the timed message.
''' </summary>
Public Class DocumentsTests
    Implements IClassFixture(Of DocumentsCompany)

    <Fact>
    Public Sub RangeHelpersGiveTheFirstVoucher()
        Using Doc As New Document
            ' The sample's first voucher has number 1 and falls on the first day of its year.
            Assert.Equal(1L, Doc.GetFirstNumber)
            ' Date drops any time part, so only the day is compared.
            Assert.Equal(New Date(2026, 3, 21), Doc.GetFirstDate.Date)
            ' At least is used rather than equals, because the sample's last number and count only
            ' set a floor.
            Assert.True(Doc.GetLastNumber >= 12)
            ' An empty filter counts all vouchers.
            Assert.True(Doc.GetCount("") >= 12)
        End Using
    End Sub

    <Fact>
    Public Sub FillByIDLoadsTheVoucherWithItsCheque()
        Dim ds As New dsDoc
        Using Doc As New Document
            ' FillByID must run without any message or error box; CloseMessages would have closed
            ' and recorded one.
            Assert.Empty(DocumentsCompany.CloseMessages(Sub() Doc.FillByID(4, ds, False, True, False, True)))
        End Using
        Dim Header = ds.AccDocHeader.FindByID(4)
        Assert.NotNull(Header)
        ' Voucher 4 is a two-line voucher, and both of its lines come back as child rows of the
        ' header.
        Assert.Equal(2, Header.GetAccDocItemRows.Length)
        ' The filter keeps only rows with a positive ID before the first row's cheque number is
        ' taken.
        Assert.Equal(123456D, ds.AccChequeIn.Select("ID>0").Cast(Of dsDoc.AccChequeInRow).First.ChequeNo)
    End Sub

    <Fact>
    Public Sub RelatedObjectOfAChequeLineIsTheReceivedCheque()
        Dim ObjectID As Long
        Using Doc As New Document
            Assert.Equal(Document.RelatedObjectType.ChequeIn, Doc.FindRelatedObject(9, ObjectID))
        End Using
        Assert.Equal(1L, ObjectID)
    End Sub

    <Fact>
    Public Sub DocsShowListsTheLinesOfTheChosenVouchers()
        Using Form As New DocsShow
            ' Show(4) opens the line browser on voucher 4 only.
            Form.Show(4)
            ' DoEvents processes pending messages so the form's loading work is done before the
            ' data set is read.
            Application.DoEvents()
            Dim Lines = DocumentsCompany.Member(Of dsReports2)(Form, "dsMain").AccDocs
            Assert.Equal(2, Lines.Count)
            ' Compute over the whole table, with an empty filter, sums every line. Debit and
            ' credit both come to 15,000,000, so the voucher balances.
            Assert.Equal(15000000D, CDec(Lines.Compute("SUM(Debit)", "")))
            Assert.Equal(15000000D, CDec(Lines.Compute("SUM(Credit)", "")))
            Assert.True(Lines.All(Function(r) r.Number = 4))
        End Using
    End Sub

    <Fact>
    Public Sub DocsShowAllVouchersBalance()
        Using Form As New DocsShow
            ' Show(0) is followed by the reload button, and the two together list every voucher.
            Form.Show(0)
            Application.DoEvents()
            DocumentsCompany.Member(Of Telerik.WinControls.UI.RadButton)(Form, "btnReload").PerformClick()
            Dim Lines = DocumentsCompany.Member(Of dsReports2)(Form, "dsMain").AccDocs
            ' At least 26 lines are expected across the sample's vouchers. Equal sums on the next
            ' line show the whole book balances.
            Assert.True(Lines.Count >= 26)
            Assert.Equal(CDec(Lines.Compute("SUM(Debit)", "")), CDec(Lines.Compute("SUM(Credit)", "")))
        End Using
    End Sub

    ''' <summary>The print rows of a voucher as the print panel's adapter reads them.</summary>
    Private Shared Function PrintRows(ByVal Number As Integer) As dsReports.ViwDocumentDataTable
        Dim dt As New dsReports.ViwDocumentDataTable
        ' Voucher rows are read straight from the view. Number is an integer, so concatenating it
        ' into the query needs no quoting.
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ViwDocument WITH(NOLOCK) WHERE ID>0 AND Number=" & Number, SharedData.MainConnection)
            ' View columns that the typed table lacks are dropped instead of added, so the table
            ' keeps its own schema.
            da.MissingSchemaAction = MissingSchemaAction.Ignore
            ' Fill opens a closed connection itself and closes it again afterwards.
            da.Fill(dt)
        End Using
        Return dt
    End Function

    <Fact>
    Public Sub VoucherPreviewUsesThePaperLayoutAndTheCompany()
        ' These are the two rows of voucher 4 that both passes below print.
        Dim Rows = PrintRows(4)
        Assert.Equal(2, Rows.Count)
        Using Options As New PrinterOptions, Form As New DocPrint
            ' The portrait pass, with the last argument False, expects the portrait report. The
            ' landscape pass further down, with True, expects the landscape report.
            Options.rbA4Portrait.IsChecked = True
            Options.rbPreview.IsChecked = True
            Form.ShowReport(Rows, Options, Nothing, False)
            Dim Viewer = DocumentsCompany.Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Form, "CrystalReportViewer")
            Dim Report = Assert.IsType(Of rptDocument)(Viewer.ReportSource)
            Dim Names = Report.DataDefinition.ParameterFields.Cast(Of CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition).Select(Function(f) f.Name).ToList
            ' The report defines 17 parameter fields, among them the company name.
            Assert.Equal(17, Names.Count)
            Assert.Contains("CoName", Names)
            Dim File = SampleCompany.TempFile("DocumentsTests.txt")
            ' Exporting to text lets the test find the company title and the first line's
            ' description in the rendered report.
            Report.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Text, File)
            Dim Text = IO.File.ReadAllText(File)
            Assert.Contains(SharedData.AppConfig.Company.Title, Text)
            Assert.Contains(Rows(0).Description, Text)
        End Using
        Using Options As New PrinterOptions, Form As New DocPrint
            Options.rbA4Landscape.IsChecked = True
            Options.rbPreview.IsChecked = True
            Form.ShowReport(Rows, Options, Nothing, True)
            Dim Viewer = DocumentsCompany.Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Form, "CrystalReportViewer")
            Assert.IsType(Of rptDocumentLandscape)(Viewer.ReportSource)
        End Using
    End Sub

    <Fact>
    Public Sub SearchPanelOffersTheWholeRangeOrOneVoucher()
        Using Form As New DocSearchPanel, Doc As New Document
            ' An empty argument gives the whole range, from the first to the last voucher number.
            Form.Show("")
            Assert.True(Form.Visible)
            ' The numeric boxes hold Decimal values, so the helper's numbers are converted before
            ' comparing.
            Assert.Equal(CDec(Doc.GetFirstNumber), DocumentsCompany.Member(Of azNumericUpDown)(Form, "txtNumberFrom").Value)
            Assert.Equal(CDec(Doc.GetLastNumber), DocumentsCompany.Member(Of azNumericUpDown)(Form, "txtNumberTo").Value)
        End Using
        Using Form As New DocSearchPanel
            ' The Long overload narrows both ends of the range to that one voucher.
            Form.Show(4L)
            Assert.Equal(4D, DocumentsCompany.Member(Of azNumericUpDown)(Form, "txtNumberFrom").Value)
            Assert.Equal(4D, DocumentsCompany.Member(Of azNumericUpDown)(Form, "txtNumberTo").Value)
        End Using
    End Sub

    <Fact>
    Public Sub SearchPanelStaysClosedWithoutTheRight()
        ' The current user's document rights are shared by every test in the fixture, so they are
        ' saved here and put back in Finally.
        Dim Rights As Long = PublicValues.CurUser.Access.Document
        PublicValues.CurUser.Access.Document = 0
        Try
            Using Form As New DocSearchPanel
                ' Without the right, Show returns with the form still hidden.
                Form.Show("")
                Assert.False(Form.Visible)
            End Using
        Finally
            PublicValues.CurUser.Access.Document = Rights
        End Try
    End Sub

    <Fact>
    Public Sub DocsShowSearchKeepsTheMatchingLines()
        Using Form As New DocsShow
            Form.Show(0)
            Application.DoEvents()
            ' The reload button loads all vouchers before the search is tried.
            DocumentsCompany.Member(Of Telerik.WinControls.UI.RadButton)(Form, "btnReload").PerformClick()
            Dim Lines = DocumentsCompany.Member(Of dsReports2)(Form, "dsMain").AccDocs
            Dim Search = DocumentsCompany.Member(Of Control)(Form, "txtSearch")
            ' The assertions right after each change of Text show that the filter is applied as
            ' the text changes, with no message pumping in between.
            Search.Text = "پایا"
            ' Only the two lines of voucher 12 match this word.
            Assert.Equal(2, Lines.DefaultView.Count)
            Assert.True(Lines.DefaultView.Cast(Of DataRowView).All(Function(r) CInt(r("Number")) = 12))
            ' A digit matches at least voucher 4's lines. Other lines may match too, so Any is
            ' used rather than All.
            Search.Text = "4"
            Assert.True(Lines.DefaultView.Cast(Of DataRowView).Any(Function(r) CInt(r("Number")) = 4))
            Search.Text = ""
            ' An empty search brings back every line.
            Assert.Equal(Lines.Count, Lines.DefaultView.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DocsShowSearchTakesBracketsAndStarsAsText()
        Using Form As New DocsShow
            Form.Show(4)
            Application.DoEvents()
            Dim Lines = DocumentsCompany.Member(Of dsReports2)(Form, "dsMain").AccDocs
            Dim Search = DocumentsCompany.Member(Of Control)(Form, "txtSearch")
            ' In a DataView row filter pattern, a bracket escapes and a star is a wildcard. No row
            ' matching either text shows that the search takes both characters literally.
            Search.Text = "[چک"
            Assert.Equal(0, Lines.DefaultView.Count)
            Search.Text = "چک*123"
            Assert.Equal(0, Lines.DefaultView.Count)
        End Using
    End Sub

    ''' <summary>Prints voucher Number from the print panel (as entered or standard) to the preview; gives the preview's rows.</summary>
    Private Shared Function PrintPreview(ByVal Number As Integer, ByVal Standard As Boolean) As DataTable
        Dim Preview As DocPrint = Nothing
        Using Panel As New DocPrintPanel
            ' The call goes through Form, so it reaches Form.Show rather than any Show the panel
            ' declares itself.
            CType(Panel, Form).Show()
            DocumentsCompany.Member(Of RadioButton)(Panel, "rbByDocNo").Checked = True
            DocumentsCompany.Member(Of azNumericUpDown)(Panel, "txtDocFrom").Value = Number
            DocumentsCompany.Member(Of azNumericUpDown)(Panel, "txtDocTo").Value = Number
            ' This chooses between printing the voucher as entered and printing it in the standard
            ' layout.
            DocumentsCompany.Member(Of RadioButton)(Panel, If(Standard, "rbTypeStandard", "rbTypeAsIs")).Checked = True
            ' The print button opens the printer options modally and blocks. This timer, pumped by
            ' that dialog's loop, chooses preview and sets the dialog's result to OK.
            Dim Driver As New Timer With {.Interval = 200}
            AddHandler Driver.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                        If f.Modal AndAlso TypeOf f Is PrinterOptions Then
                            CType(f, PrinterOptions).rbPreview.IsChecked = True
                            ' Setting DialogResult on a modal form closes it, so the options
                            ' dialog returns OK to the print code.
                            f.DialogResult = DialogResult.OK
                        End If
                    Next
                End Sub
            Driver.Start()
            DocumentsCompany.Member(Of Button)(Panel, "btnPrint").PerformClick()
            ' The timer is never stopped inside its tick. Any further options dialog during the
            ' click is answered the same way until it is disposed here.
            Driver.Dispose()
            ' The preview stays open after the panel is disposed. Last takes the most recently
            ' opened one.
            Preview = Application.OpenForms.OfType(Of DocPrint).Last
        End Using
        Dim Viewer = DocumentsCompany.Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Preview, "CrystalReportViewer")
        Dim File = SampleCompany.TempFile("DocumentsTests.csv")
        ' The report is exported as tab-separated text, and its first line holds the column names.
        CType(Viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).ExportToDisk(CrystalDecisions.Shared.ExportFormatType.TabSeperatedText, File)
        Preview.Close()
        Dim Lines = IO.File.ReadAllLines(File)
        Dim Table As New DataTable
        ' Every column is a string column, so the callers convert with CDec and CBool.
        For Each Name As String In Lines(0).Split(ControlChars.Tab)
            Table.Columns.Add(Name)
        Next
        For Each Line As String In Lines.Skip(1)
            ' Each line's fields fill the columns in order. A line with more fields than the
            ' header would make Rows.Add throw.
            Table.Rows.Add(Line.Split(ControlChars.Tab))
        Next
        Return Table
    End Function

    <Fact>
    Public Sub PrintPanelPrintsTheVoucherAsEntered()
        Dim Rows = PrintPreview(4, False)
        Assert.Equal(2, Rows.Rows.Count)
        Assert.Equal(15000000D, Rows.AsEnumerable.Sum(Function(r) CDec(r("Debit"))))
        ' In the as-entered print, both rows carry IsTotal as True.
        Assert.True(Rows.AsEnumerable.All(Function(r) CBool(r("IsTotal"))))
    End Sub

    <Fact>
    Public Sub PrintPanelPrintsTheVoucherWithTotalRows()
        Dim Rows = PrintPreview(4, True).AsEnumerable.ToList
        Dim Totals = Rows.Where(Function(r) CBool(r("IsTotal"))).ToList
        Dim Lines = Rows.Where(Function(r) Not CBool(r("IsTotal"))).ToList
        ' One total row for the debit side and one for the credit side of total account 1.
        Assert.Equal(2, Totals.Count)
        ' Both total rows are on total account 1 with control 0. Their sums match the voucher's
        ' 15,000,000 on each side, and the two original lines remain.
        Assert.True(Totals.All(Function(r) CLng(r("TotalID")) = 1 AndAlso CLng(r("ControlID")) = 0))
        Assert.Equal(15000000D, Totals.Sum(Function(r) CDec(r("Debit"))))
        Assert.Equal(15000000D, Totals.Sum(Function(r) CDec(r("Credit"))))
        Assert.Equal(2, Lines.Count)
    End Sub

    <Fact>
    Public Sub ShowDocItemShowsTheLine()
        Using Form As New ShowDocItem
            ' Any box the popup shows is closed; the texts are not checked.
            DocumentsCompany.CloseMessages(Sub()
                                              ' The timer closes the popup after 300 ms so that
                                              ' ShowDialog returns.
                                              Dim t As New Timer With {.Interval = 300}
                                              AddHandler t.Tick, Sub() Form.Close()
                                              t.Start()
                                              Form.ShowDialog(9L)
                                              t.Dispose()
                                          End Sub)
            ' A form closed from ShowDialog is hidden but not disposed, so its controls can still
            ' be read until the Using ends.
            Dim Item = DocumentsCompany.Member(Of ucDocItems)(Form, "DocItem")
            Assert.Equal(15000000D, Item.ValueDebit)
            Assert.Equal(0D, Item.ValueCredit)
        End Using
    End Sub

    <Fact>
    Public Sub SecondPopupShowsTheAccountAndClosesOnAnArrowKey()
        Using Form As New ShowDocItem2
            Dim Driver As New Timer With {.Interval = 200}
            AddHandler Driver.Tick,
                Sub()
                    ' Stopping first makes the tick run once, since the key handler ends the modal
                    ' loop.
                    Driver.Stop()
                    ' Invokes the private key handler as if the Down arrow had been pressed on the
                    ' form.
                    Form.GetType.GetMethod("me_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, {Form, New KeyEventArgs(Keys.Down)})
                End Sub
            Driver.Start()
            Form.ShowDialog("حسابداری", "صندوق", "1-01-001", "موجودی اول دوره صندوق")
            Driver.Dispose()
            ' The arrow key hid the popup, yet its labels still hold the title and code that were
            ' passed in.
            Assert.False(Form.Visible)
            Assert.Equal("صندوق", DocumentsCompany.Member(Of TextBox)(Form, "txtAccTitle").Text)
            Assert.Equal("1-01-001", DocumentsCompany.Member(Of Label)(Form, "txtAccCode").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CashListHoldsTheCashPayment()
        Dim ds As New dsDoc
        Using Cash As New CashInOut
            ' The sample has exactly one cash entry, of 3,000,000.
            Cash.Fill(ds)
            Assert.Equal(New Date(2026, 5, 31), Cash.GetFirstDate.Date)
        End Using
        Assert.Equal(1, ds.viwCashInOutList.Count)
        Assert.Equal(3000000D, CDec(ds.viwCashInOutList(0)("Value")))
    End Sub

    <Fact>
    Public Sub PayaListHoldsTheTransfer()
        Dim ds As New dsDoc
        Using Paya As New PayaInOut
            ' The sample has one Paya transfer, of 5,000,000, and its reference is checked.
            Paya.Fill(ds)
            Assert.Equal(New Date(2026, 9, 6), Paya.GetLastDate.Date)
        End Using
        Assert.Equal(1, ds.viwPayaInOutList.Count)
        Assert.Equal(5000000D, CDec(ds.viwPayaInOutList(0)("Value")))
        Assert.Equal("PY-778899", CStr(ds.viwPayaInOutList(0)("Reference")))
    End Sub

    <Fact>
    Public Sub LiveHenOrdersAreListed()
        Dim ds As New dsChicken
        Using Orders As New Chicken
            Orders.Fill(ds, "ID>0")
            ' Fill and GetCount are given the same filter and must agree on the number of orders.
            Assert.Equal(ds.Chicken.Count, Orders.GetCount("ID>0"))
        End Using
        Assert.True(ds.Chicken.Count >= 1)
    End Sub

    <Fact>
    Public Sub ChangedPasswordIsHashedWithTheSalt()
        Using Form As New SecChangedPass
            ' The dialog is shown modelessly and clicked directly, so the hashes can be read from
            ' the form afterwards.
            Form.Show()
            DocumentsCompany.Member(Of TextBox)(Form, "txtCurPass").Text = "admin"
            DocumentsCompany.Member(Of TextBox)(Form, "txtPassword").Text = "new-pass"
            DocumentsCompany.Member(Of TextBox)(Form, "txtRepeat").Text = "new-pass"
            DocumentsCompany.Member(Of Button)(Form, "btnOk").PerformClick()
            Dim Salt As String = Form.HashSalt
            Assert.False(String.IsNullOrEmpty(Salt))
            ' The new and the old password are both hashed with the same non-empty salt that the
            ' form exposes.
            Assert.Equal(Security.EncryptPassword("new-pass", Salt), Form.HashedPassword)
            Assert.Equal(Security.EncryptPassword("admin", Salt), Form.OldPassword)
        End Using
    End Sub

    <Fact>
    Public Sub DifferentRepeatKeepsThePasswordDialogOpen()
        Using Form As New SecChangedPass
            Form.Show()
            DocumentsCompany.Member(Of TextBox)(Form, "txtPassword").Text = "one"
            DocumentsCompany.Member(Of TextBox)(Form, "txtRepeat").Text = "two"
            ' Clicking OK with differing passwords shows exactly one box, which is closed and
            ' counted.
            Dim Messages = DocumentsCompany.CloseMessages(Sub() DocumentsCompany.Member(Of Button)(Form, "btnOk").PerformClick())
            ' The result stays None, so a modal caller would still see the dialog open, and no
            ' hash is produced.
            Assert.Equal(DialogResult.None, Form.DialogResult)
            Assert.Null(Form.HashedPassword)
            Assert.Single(Messages)
        End Using
    End Sub

    ''' <summary>A calendar data set with two notes of the current user on one day.</summary>
    Private Shared Function CalendarWithNotes(ByVal Day As Date) As dsCalendar
        Dim ds As New dsCalendar
        ' The notes need a user row for the current user, whose ID every note below carries.
        ds.Users.AddUsersRow(PublicValues.CurUser.ID, "مدیر")
        ds.Notes.AddNotesRow(PublicValues.CurUser.ID, Day, "جلسه", "شرح جلسه", 0, Day, PublicValues.CurUser.ID)
        ds.Notes.AddNotesRow(PublicValues.CurUser.ID, Day, "تماس", "", 0, Day, PublicValues.CurUser.ID)
        ' The third note falls on the next day, so a view of Day lists only two of the three.
        ds.Notes.AddNotesRow(PublicValues.CurUser.ID, Day.AddDays(1), "فردا", "", 0, Day, PublicValues.CurUser.ID)
        ' AcceptChanges makes the three rows unchanged. A later Delete then leaves a row in the
        ' Deleted state, and GetChanges reports only the form's edits. Deleting a row that is
        ' still Added would remove it outright.
        ds.AcceptChanges()
        Return ds
    End Function

    <Fact>
    Public Sub CalendarViewShowsTheNotesOfTheDayAndMarksThemDone()
        Dim Day As New Date(2026, 9, 6)
        Dim ds = CalendarWithNotes(Day)
        Using Form As New azCalendarView With {.CalendarData = ds, .Date = New PersianDate(Day)}
            Form.Show()
            Dim List = DocumentsCompany.Member(Of ListView)(Form, "lvNotes")
            Assert.Equal(2, List.Items.Count)
            List.Items(0).Selected = True
            ' Done on the first listed note sets its Status to 1. Delete on the second marks that
            ' row Deleted.
            DocumentsCompany.Member(Of Button)(Form, "btnDone").PerformClick()
            List.Items(1).Selected = True
            DocumentsCompany.Member(Of Button)(Form, "btnDelete").PerformClick()
            DocumentsCompany.Member(Of Button)(Form, "btnOk").PerformClick()
            Assert.Equal(DialogResult.OK, Form.DialogResult)
        End Using
        Assert.Equal(1, ds.Notes.Select("Status=1").Length)
        ' Deleted rows are found only by asking for the Deleted row state.
        Assert.Equal(1, ds.Notes.Select("", "", DataViewRowState.Deleted).Length)
    End Sub

    <Fact>
    Public Sub CalendarViewCancelUndoesTheChanges()
        Dim Day As New Date(2026, 9, 6)
        Dim ds = CalendarWithNotes(Day)
        Using Form As New azCalendarView With {.CalendarData = ds, .Date = New PersianDate(Day)}
            Form.Show()
            Dim List = DocumentsCompany.Member(Of ListView)(Form, "lvNotes")
            List.Items(0).Selected = True
            DocumentsCompany.Member(Of Button)(Form, "btnDelete").PerformClick()
            DocumentsCompany.Member(Of Button)(Form, "btnCancel").PerformClick()
        End Using
        ' Count also includes rows marked Deleted, so it is the Nothing from GetChanges that shows
        ' Cancel rejected the deletion.
        Assert.Equal(3, ds.Notes.Count)
        Assert.Null(ds.GetChanges)
    End Sub

    <Fact>
    Public Sub CalendarNoteForOwnUserAddsOneRow()
        Dim Day As New Date(2026, 9, 6)
        Dim ds = CalendarWithNotes(Day)
        Using Form As New azCalendarNote With {.CalendarData = ds, .Date = New PersianDate(Day)}
            Form.Show()
            DocumentsCompany.Member(Of TextBox)(Form, "txtSubject").Text = "یادداشت آزمون"
            ' OK adds the note for the form's date and the current user.
            DocumentsCompany.Member(Of Button)(Form, "btnOk").PerformClick()
            Assert.Equal(DialogResult.OK, Form.DialogResult)
        End Using
        Dim Added = ds.Notes.Select("Subject='یادداشت آزمون'")
        Assert.Single(Added)
        Assert.Equal(PublicValues.CurUser.ID, CInt(Added(0)("UserID")))
    End Sub

    <Fact>
    Public Sub ExcelSheetIsImportedThroughTheColumnMapping()
        ' The sheet is a grid exported from the program: the voucher-line browser's lines of
        ' voucher 4 (its title in row 1, the column headers in row 2, a row per line below).
        Dim File As String
        Dim Shown As New List(Of String)
        Using Form As New DocsShow
            Form.Show(4)
            Application.DoEvents()
            Dim Grid = DocumentsCompany.Member(Of azDataGridViw)(Form, "grdMainNoAutoSize")
            ' The grid writes the Excel file and returns its path; this is the file the import
            ' reads below.
            File = Grid.ExportExcel("اسناد 4 تا 4", False, False)
            For Each Row As DataGridViewRow In Grid.Rows
                ' The new-row placeholder is skipped. Each remaining row is recorded as code and
                ' description, as the grid formats them.
                If Not Row.IsNewRow Then Shown.Add(Row.Cells("dgcCode1").FormattedValue & "|" & Row.Cells("dgcDescription").FormattedValue)
            Next
        End Using
        Assert.Equal(2, Shown.Count)

        Dim Table As New DataTable
        Table.Columns.Add("Code", GetType(String))
        Table.Columns.Add("Title", GetType(String))
        Using Form As New ImportExcel
            ' ShowDialog blocks, so the timer fills the import form from inside the dialog's
            ' message loop; it stops first so the filling runs once.
            Dim Driver As New Timer With {.Interval = 200}
            AddHandler Driver.Tick,
                Sub()
                    Driver.Stop()
                    DocumentsCompany.Member(Of TextBox)(Form, "txtFilePath").Text = File
                    ' Row 2 holds the column headers, since the title occupies row 1.
                    DocumentsCompany.Member(Of azNumericUpDown)(Form, "txtTitleRow").Value = 2
                    ' Refresh reads the headers into the mapping table. Each Excel column gets a
                    ' row with its title and its column number.
                    DocumentsCompany.Member(Of Button)(Form, "btnRefresh").PerformClick()
                    Dim Columns = DocumentsCompany.Member(Of dsImportExcel)(Form, "DsImportExcel").ImportExcel
                    Dim Code = Columns.First(Function(c) c.Title = "کد حساب")
                    Code.ToColumn = "Code"
                    Columns.First(Function(c) c.Title = "شرح بند").ToColumn = "Title"
                    ' The base column is set to the code's Excel column.
                    DocumentsCompany.Member(Of azNumericUpDown)(Form, "txtBaseCol").Value = Code.ExcelCol
                    DocumentsCompany.Member(Of Button)(Form, "btnOk").PerformClick()
                End Sub
            Driver.Start()
            ' OK copies the mapped columns into Table, one row per sheet row. The comparison at
            ' the end needs the same codes and descriptions in the same order as the grid showed.
            Assert.Equal(DialogResult.OK, Form.ShowDialog(Table))
            Driver.Dispose()
        End Using
        ' The exported file is removed before the last check.
        IO.File.Delete(File)
        Assert.Equal(Shown, Table.AsEnumerable.Select(Function(r) r("Code") & "|" & r("Title")).ToList)
    End Sub

    <Fact>
    Public Sub TimeMessageShowsTheMarkedTextAndFades()
        Dim Form As New TimeMessage
        ' The form shows the text without its colour tags; the number inside them stays.
        Form.Show(1, "شماره جدید: <RED>13</RED>")
        Dim Text = DocumentsCompany.Member(Of RichTextBox)(Form, "lblMsg").Text
        Assert.Contains("13", Text)
        Assert.DoesNotContain("<RED>", Text)
        Dim Watch = Diagnostics.Stopwatch.StartNew
        ' Messages are pumped for up to ten seconds so the form can fade and dispose of itself;
        ' the test fails if it is still alive by then.
        While Not Form.IsDisposed AndAlso Watch.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub CalendarShowsTheEventsOfMonthTen()
        ' The events file is written in Unicode to the working directory. Its section is the month
        ' and its key is the day.
        IO.File.WriteAllText("AzCalendarEvents.ini", "[10]" & vbCrLf & "5=جشن 1" & vbCrLf, Text.Encoding.Unicode)
        Try
            Using Form As New azCalendar
                ' Show takes the Gregorian date of that Persian date.
                Form.Show(New PersianDate(1404, 10, 5).GeorgianValue)
                ' Days of neighbouring months shown in the grid are drawn in InactiveBorder, so
                ' the filter picks the fifth of the month itself.
                Dim Day = DocumentsCompany.Member(Of ListView)(Form, "lvDays").Items.Cast(Of ListViewItem).First(Function(i) i.Text = "5" AndAlso i.ForeColor <> SystemColors.InactiveBorder)
                Assert.Equal("جشن" & vbCrLf, Day.ToolTipText)
            End Using
        Finally
            ' The file is deleted in Finally so that later calendar tests see no events.
            IO.File.Delete("AzCalendarEvents.ini")
        End Try
    End Sub
End Class

''' <summary>The voucher tests that write: they run alone, on vouchers 9001 and up that they remove again.</summary>
<CollectionDefinition("Voucher writes", DisableParallelization:=True)>
Public Class VoucherWritesCollection
    Implements ICollectionFixture(Of DocumentsCompany)
End Class

''' <summary>
''' Voucher maintenance, export and import on vouchers the tests save
''' through Document.Save: 9001 and up, cash (1-01-001) against capital (3-01).
''' </summary>
<Collection("Voucher writes")>
Public Class DocumentWritesTests
    Implements IDisposable

    Public Sub New()
        ' xUnit creates a new instance for each test and disposes of it afterwards. Clearing here
        ' as well means a test starts with no vouchers or live-hen orders from 9001 up, even after
        ' a run that stopped early.
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removes every voucher numbered from 9001 to 9999.
        Document.DeleteDocs(9001, 9999)
        Using com As New SqlClient.SqlCommand("DELETE FROM Chicken WHERE Number>=9001", SharedData.MainConnection)
            ' The shared connection is opened only when it was closed, and is closed again only in
            ' that case, so its state stays as the caller left it.
            Dim WasOpen As Boolean = SharedData.MainConnection.State = ConnectionState.Open
            If Not WasOpen Then SharedData.MainConnection.Open()
            com.ExecuteNonQuery()
            If Not WasOpen Then SharedData.MainConnection.Close()
        End Using
    End Sub

    ''' <summary>Saves a voucher of the given lines (each debit cash and credit capital); gives its ID.</summary>
    Private Shared Function SaveVoucher(ByVal Number As Integer, ByVal Day As Date, ParamArray Amounts() As Decimal) As Long
        Dim ds As New dsDoc
        ' The header total is the sum of the amounts. An empty list gives a header with total 0
        ' and no lines.
        Dim Header = ds.AccDocHeader.AddAccDocHeaderRow(Number, Number, Day, Amounts.Sum, "سند آزمون " & Number, 1, False, Now, 1, "")
        Dim Order As Integer = 1
        ' Each amount gives a pair of lines, first the cash debit and then the capital credit, and
        ' Order advances by 2. For amounts 2000 and 3000, the orders are 1 and 2, then 3 and 4.
        For Each Amount As Decimal In Amounts
            ' the debit line typed with the Arabic kaf
            ds.AccDocItem.AddAccDocItemRow(Header, 1, 1, 1, 0, 0, Amount, "بده" & ChrW(&H643) & "ار " & Amount, Order, Order, Now, 1, 0, 0, 0, 0, "", 0, 0)
            ds.AccDocItem.AddAccDocItemRow(Header, 3, 8, 0, 0, Amount, 0, "بستانکار " & Amount, Order + 1, Order, Now, 1, 0, 0, 0, 0, "", 0, 0)
            Order += 2
        Next
        Using Doc As New Document
            ' Save must succeed. The ID is then read back through the number, because the saved
            ' header's ID is not taken from the data set.
            Assert.True(Doc.Save(ds, False, True, False, False))
            Return Doc.GetIDByNumber(Number)
        End Using
    End Function

    Private Shared Function Numbers() As List(Of Long)
        Using Doc As New Document
            ' Numbers are sorted ascending, so tests can compare against fixed lists.
            Return Doc.Select("Number>=9001").Select(Function(r) CLng(r.Number)).OrderBy(Function(n) n).ToList
        End Using
    End Function

    Private Shared Function ItemCount(ByVal Number As Integer) As Integer
        Using Doc As New Document
            Return Doc.GetItemCount(CLng(Number))
        End Using
    End Function

    <Fact>
    Public Sub SaveWritesTheVoucherAndItsLines()
        Dim ID = SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        Assert.True(ID > 0)
        ' One amount gives two lines.
        Assert.Equal(2, ItemCount(9001))
        Using Doc As New Document
            Assert.True(Doc.IsExistNum(9001))
        End Using
        ' the new line's text is stored in the standard form (Persian kaf)
        Assert.Equal("بدهکار 1000", CStr(FactorsTests.Scalar("SELECT Description FROM AccDocItem WHERE Debit > 0 AND HeaderID = " & ID)))
    End Sub

    <Fact>
    Public Sub CombiningLeavesOneVoucherWithBothSetsOfLines()
        SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        SaveVoucher(9002, New Date(2026, 10, 2), 2000, 3000)
        ' Voucher 9001's two lines join 9002's four. Only 9002 remains, with 2 plus 4, that is 6
        ' lines.
        Assert.Equal(2, CInt(Document.CombineDocs(9001, 9002)))
        Assert.Equal(New List(Of Long) From {9002}, Numbers())
        Assert.Equal(6, ItemCount(9002))
    End Sub

    <Fact>
    Public Sub CombiningByDateMergesTheVouchersOfEachDay()
        SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        SaveVoucher(9002, New Date(2026, 10, 1), 2000)
        SaveVoucher(9003, New Date(2026, 10, 2), 3000)
        ' On the first day, 9001 and 9002 merge into 9001, with 2 plus 2, that is 4 lines. The
        ' second day's 9003 has no partner and stays.
        Assert.Equal(1, Document.CombineDocs(New Date(2026, 10, 1), New Date(2026, 10, 2)))
        Assert.Equal(New List(Of Long) From {9001, 9003}, Numbers())
        Assert.Equal(4, ItemCount(9001))
    End Sub

    <Fact>
    Public Sub RenumberingGivesConsecutiveNumbers()
        SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        SaveVoucher(9005, New Date(2026, 10, 2), 2000)
        SaveVoucher(9009, New Date(2026, 10, 3), 3000)
        Using Doc As New Document
            ' The three vouchers 9001, 9005 and 9009 are renumbered from 9001, and the call
            ' returns 3.
            Assert.Equal(3, Doc.RearrangeDocNumbers(9001, 9001, 9009, False))
        End Using
        Assert.Equal(New List(Of Long) From {9001, 9002, 9003}, Numbers())
    End Sub

    <Fact>
    Public Sub MovedLinesLeaveBothVouchersUnbalanced()
        Dim IDFrom = SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        Dim IDTo = SaveVoucher(9002, New Date(2026, 10, 2), 2000)
        Dim Moved As Long
        Using Doc As New Document
            Dim ds As New dsDoc
            Assert.Empty(DocumentsCompany.CloseMessages(Sub() Doc.FillByID(IDFrom, ds, False, True, False, True)))
            ' The line to move is the debit line of the first voucher.
            Moved = ds.AccDocItem.Select("HeaderID=" & IDFrom & " AND Debit>0").Cast(Of dsDoc.AccDocItemRow).First.ID
            ' After the move, 9001 keeps only its credit of 1000. Voucher 9002 has debits of 2000
            ' and 1000 against a credit of 2000, so neither balances.
            Assert.Equal(1, CInt(Document.MoveDocItems(CStr(Moved), Doc.GetMaxRelationID(IDTo), IDTo)))
            Dim Unbalanced = Doc.GetUnBalancedDocs.Select(Function(r) CLng(r.Number)).ToList
            Assert.Contains(9001L, Unbalanced)
            Assert.Contains(9002L, Unbalanced)
        End Using
        Assert.Equal(1, ItemCount(9001))
        Assert.Equal(3, ItemCount(9002))
    End Sub

    <Fact>
    Public Sub EmptyAndZeroVouchersAreDeleted()
        ' A voucher with no lines at all.
        Dim Empty = SaveVoucher(9001, New Date(2026, 10, 1))
        ' A voucher whose two lines are both zero.
        SaveVoucher(9002, New Date(2026, 10, 2), 0)
        SaveVoucher(9003, New Date(2026, 10, 3), 1000)
        Assert.True(Empty > 0)
        ' At least one is expected, since other empty vouchers may also be removed.
        Assert.True(Document.DeleteEmptyDocs() >= 1)
        Using Doc As New Document
            ' The zero voucher is removed by its ID; only 9003, with real amounts, remains.
            Doc.DeleteZeroDocs(Doc.GetIDByNumber(9002))
        End Using
        Assert.Equal(New List(Of Long) From {9003}, Numbers())
    End Sub

    <Fact>
    Public Sub PermanentFlagIsSetAndCleared()
        SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        SaveVoucher(9002, New Date(2026, 10, 2), 2000)
        Using Doc As New Document
            ' The flag is set on both vouchers in the range and cleared on one; the other keeps
            ' it.
            Assert.Equal(2, Doc.SetPermanentFlag(9001, 9002))
            Assert.True(Doc.IsPermanent(Doc.GetIDByNumber(9002)))
            Assert.Equal(1, Doc.ClearPermanentFlag(9002, 9002))
            Assert.False(Doc.IsPermanent(Doc.GetIDByNumber(9002)))
            Assert.True(Doc.IsPermanent(Doc.GetIDByNumber(9001)))
        End Using
    End Sub

    ''' <summary>Saves a voucher of cash or Paya lines, one per FormData text (Cash2;date;value;status;...;number).</summary>
    Private Shared Sub SaveTransferVoucher(ByVal Number As Integer, ParamArray FormData() As String)
        Dim ds As New dsDoc
        ' Each transfer line stands alone, with no counter line, and the header total is 0.
        Dim Header = ds.AccDocHeader.AddAccDocHeaderRow(Number, Number, New Date(2026, 10, 1), 0, "سند آزمون " & Number, 1, False, Now, 1, "")
        Dim Order As Integer = 1
        For Each Text As String In FormData
            ' The third field of the text, as split on semicolons, is the line's amount.
            Dim Amount As Decimal = CDec(Text.Split(";"c)(2))
            ' The whole text is stored on the line, which the cash and Paya lists then read.
            ds.AccDocItem.AddAccDocItemRow(Header, 1, 1, 1, 0, Amount, 0, "انتقال " & Order, Order, Order, Now, 1, 19, 0, 0, 0, Text, 0, 0)
            Order += 1
        Next
        Using Doc As New Document
            Assert.True(Doc.Save(ds, False, True, False, False))
        End Using
    End Sub

    <Fact>
    Public Sub CashInErrorListsTheTemporaryOnesToo()
        ' The fourth fields are 9, 10 and 0. The ERROR list returns the lines with 9 and 10, and
        ' the UnCashed list returns the 3000 line with 0.
        SaveTransferVoucher(9001, "Cash2;2026/10/01;1000;9;0;0;0;0;0;0;;101", "Cash2;2026/10/01;2000;10;0;0;0;0;0;0;;102", "Cash2;2026/10/01;3000;0;0;0;0;0;0;0;;103")
        Dim ds As New dsDoc
        Using Cash As New CashInOut
            Cash.Fill(ds, AccTypes.ChequeStatus.ERROR, "DocNumber=9001")
            Assert.Equal(2, ds.viwCashInOutList.Count)
            ds.viwCashInOutList.Clear()
            Cash.Fill(ds, AccTypes.ChequeStatus.UnCashed, "DocNumber=9001")
            Assert.Equal(1, ds.viwCashInOutList.Count)
            Assert.Equal(3000D, CDec(ds.viwCashInOutList(0)("Value")))
            ' The last fields reach 103, so the next number is at least 104.
            Assert.True(Cash.GetNewNumber(2) >= 104)
        End Using
    End Sub

    <Fact>
    Public Sub PayaNotCashedListsTheCashedOnesToo()
        ' With fourth fields 0, 1 and 3, UnCashed lists two lines and All lists three.
        SaveTransferVoucher(9001, "Paya2;2026/10/01;1000;0;0;0;0;0;0;0;R1;101", "Paya2;2026/10/01;2000;1;0;0;0;0;0;0;R2;102", "Paya2;2026/10/01;3000;3;0;0;0;0;0;0;R3;103")
        Dim ds As New dsDoc
        Using Paya As New PayaInOut
            Paya.Fill(ds, AccTypes.ChequeStatus.UnCashed, "DocNumber=9001")
            Assert.Equal(2, ds.viwPayaInOutList.Count)
            ds.viwPayaInOutList.Clear()
            Paya.Fill(ds, AccTypes.ChequeStatus.All, "DocNumber=9001")
            Assert.Equal(3, ds.viwPayaInOutList.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LiveHenOrderLoadsItsOwnViewRow()
        ' The order is written with SQL, so Dispose's delete of numbers from 9001 up removes it
        ' again.
        Using com As New SqlClient.SqlCommand("INSERT INTO Chicken (Number, OrderDate, Request, Description, Updater) VALUES (9001, GETDATE(), 500, N'سفارش آزمون', 1)", SharedData.MainConnection)
            Dim WasOpen As Boolean = SharedData.MainConnection.State = ConnectionState.Open
            If Not WasOpen Then SharedData.MainConnection.Open()
            com.ExecuteNonQuery()
            If Not WasOpen Then SharedData.MainConnection.Close()
        End Using
        Dim ds As New dsChicken
        Using Orders As New Chicken
            ' FillByID loads the table row and the matching view row.
            Orders.FillByID(Orders.GetIDByNumber(9001), ds, False)
        End Using
        Assert.Equal(9001, ds.Chicken(0).Number)
        Assert.Single(ds.viwChicken)
        Assert.Equal(9001, CInt(ds.viwChicken(0)("Number")))
        Assert.Equal(500D, CDec(ds.viwChicken(0)("Request")))
    End Sub

    ''' <summary>The lines of vouchers 9001 and up as text, to compare before and after.</summary>
    Private Shared Function Snapshot() As String
        Dim ds As New dsDoc
        Using Doc As New Document
            ' Only vouchers from 9001 up are loaded, so the sample's vouchers do not affect the
            ' comparison.
            Doc.FillByFilter("ID>0 AND Number>=9001", ds, Nothing)
        End Using
        ' IDs are left out and the lines are sorted. Vouchers re-imported with new IDs or a new
        ' row order still compare equal on number, header text, accounts, amounts, description and
        ' show order.
        Return String.Join(vbLf, ds.AccDocItem.Where(Function(i) i.ID > 0).
            Select(Function(i) ds.AccDocHeader.FindByID(i.HeaderID).Number & "|" & ds.AccDocHeader.FindByID(i.HeaderID).Description & "|" &
                               i.TotalID & "-" & i.ControlID & "-" & i.DetailID1 & "|" & i.Debit & "|" & i.Credit & "|" & i.Description & "|" & i.ShowOrder).
            OrderBy(Function(s) s))
    End Function

    ''' <summary>Exports vouchers 9001 to 9002 through the export form into File.</summary>
    Private Shared Sub Export(ByVal File As String, Optional ByVal AccountCodes As Boolean = False)
        Using Form As New DocExport
            Form.Show()
            DocumentsCompany.Member(Of CheckBox)(Form, "cbUseAccountCode").Checked = AccountCodes
            DocumentsCompany.Member(Of RadioButton)(Form, "rbByDocNo").Checked = True
            Dim NumFrom = DocumentsCompany.Member(Of azNumericUpDown)(Form, "txtDocFrom")
            Dim NumTo = DocumentsCompany.Member(Of azNumericUpDown)(Form, "txtDocTo")
            ' The maximums are raised before the values are set, since a number above a box's
            ' maximum is not accepted.
            NumTo.Maximum = 9999 : NumFrom.Maximum = 9999
            NumFrom.Value = 9001 : NumTo.Value = 9002
            DocumentsCompany.Member(Of TextBox)(Form, "txtFile").Text = File
            ' The export's closing message is closed and ignored.
            DocumentsCompany.CloseMessages(Sub() DocumentsCompany.Member(Of Button)(Form, "btnExport").PerformClick())
        End Using
    End Sub

    ''' <summary>Imports File through the import form with its default rule (a taken number gets a new one).</summary>
    Private Shared Sub Import(ByVal File As String, Optional ByVal Rule As String = "rbRepeatNew")
        Using Form As New DocImport
            Form.Show()
            ' Choosing a rule may show a message, so the choice is also wrapped.
            DocumentsCompany.CloseMessages(Sub() DocumentsCompany.Member(Of RadioButton)(Form, Rule).Checked = True)
            DocumentsCompany.Member(Of TextBox)(Form, "txtFile").Text = File
            DocumentsCompany.CloseMessages(Sub() DocumentsCompany.Member(Of Button)(Form, "btnImport").PerformClick())
        End Using
    End Sub

    <Fact>
    Public Sub ExportReadBackByTheImportGivesTheSameVouchers()
        SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        SaveVoucher(9002, New Date(2026, 10, 2), 2000, 3000)
        Dim Before = Snapshot()
        Dim File = SampleCompany.TempFile("DocumentsTests.ACDF")
        Export(File)
        Assert.True(IO.File.Exists(File))
        ' Both vouchers are deleted, so the import has to recreate them under their own numbers.
        Document.DeleteDocs(9001, 9002)
        Assert.Empty(Numbers())
        Import(File)
        Assert.Equal(Before, Snapshot())
    End Sub

    <Fact>
    Public Sub ImportMapsTheLinesToTheChartByAccountCode()
        ' Loads the chart into the shared data set, so the detail and control counts below are
        ' taken from it.
        SampleCompany.LoadChart()
        ' the credit line on total 5 alone: its control ID 0 is no control
        FactorsTests.Scalar("UPDATE AccDocItem SET TotalID = 5, ControlID = 0 WHERE Credit > 0 AND HeaderID = " & SaveVoucher(9001, New Date(2026, 10, 1), 1000))
        Dim Before = Snapshot()
        Dim Details As Integer = SharedData.dsoAccounts.AccDetail.Count, Controls As Integer = SharedData.dsoAccounts.AccControl.Count
        Dim File = SampleCompany.TempFile("DocumentsTests3.ACDF")
        Export(File, True)
        ' With account codes, the export also writes a second file, named like the first with a
        ' trailing letter.
        Assert.True(IO.File.Exists(File & "a"))
        Document.DeleteDocs(9001, 9001)
        Import(File)
        Assert.Equal(Before, Snapshot())
        ' The import maps lines onto existing accounts by code, so neither detail nor control
        ' accounts grow.
        Assert.Equal(Details, SharedData.dsoAccounts.AccDetail.Count)
        Assert.Equal(Controls, SharedData.dsoAccounts.AccControl.Count)
    End Sub

    <Fact>
    Public Sub AutomaticImportRestoresTheLinesOfTheSameVoucher()
        SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        Dim Before = Snapshot()
        Dim File = SampleCompany.TempFile("DocumentsTests4.ACDF")
        Export(File)
        ' The debit line is changed by SQL so that the import has something to restore.
        Using com As New SqlClient.SqlCommand("UPDATE AccDocItem SET Debit=Debit+5, Description=N'تغییر' WHERE Debit>0 AND HeaderID IN (SELECT ID FROM AccDocHeader WHERE Number=9001)", SharedData.MainConnection)
            Dim WasOpen As Boolean = SharedData.MainConnection.State = ConnectionState.Open
            If Not WasOpen Then SharedData.MainConnection.Open()
            com.ExecuteNonQuery()
            If Not WasOpen Then SharedData.MainConnection.Close()
        End Using
        Assert.NotEqual(Before, Snapshot())
        ' The automatic rule puts back the exported lines of the same voucher instead of adding a
        ' new one.
        Import(File, "rbRepeatAutomatic")
        Assert.Equal(Before, Snapshot())
        Assert.Equal(New List(Of Long) From {9001}, Numbers())
    End Sub

    <Fact>
    Public Sub IgnoringImportLeavesTakenNumbersAlone()
        SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        Dim File = SampleCompany.TempFile("DocumentsTests5.ACDF")
        Export(File)
        ' The file's 9001 is already taken, so the ignoring rule leaves it alone. The voucher
        ' keeps its two lines.
        Import(File, "rbRepeatIgnore")
        Assert.Equal(New List(Of Long) From {9001}, Numbers())
        Assert.Equal(2, ItemCount(9001))
    End Sub

    <Fact>
    Public Sub ImportOfTakenNumbersGivesNewNumbers()
        SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        SaveVoucher(9002, New Date(2026, 10, 2), 2000)
        Dim File = SampleCompany.TempFile("DocumentsTests2.ACDF")
        Export(File)
        ' Both numbers are taken, so the default rule gives the imported vouchers the next free
        ' ones, 9003 and 9004.
        Import(File)
        Dim Now = Numbers()
        Assert.Equal(4, Now.Count)
        Assert.Equal(New List(Of Long) From {9001, 9002, 9003, 9004}, Now)
    End Sub

    <Fact>
    Public Sub ReplacingImportLeavesOneVoucherWithTheFileLines()
        SaveVoucher(9001, New Date(2026, 10, 1), 1000)
        Dim Before = Snapshot()
        Dim File = SampleCompany.TempFile("DocumentsTests6.ACDF")
        Export(File)
        Document.DeleteDocs(9001, 9001)
        ' A different 9001, with lines of 7000 and 8000, takes the number.
        SaveVoucher(9001, New Date(2026, 10, 1), 7000, 8000)
        ' Replacing swaps those lines for the file's. The snapshot matches the first voucher
        ' again, and there is still a single 9001.
        Import(File, "rbRepeatReplace")
        Assert.Equal(New List(Of Long) From {9001}, Numbers())
        Assert.Equal(Before, Snapshot())
    End Sub
End Class
