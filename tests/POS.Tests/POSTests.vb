Imports System.Data.SqlClient
Imports Xunit
Imports AccWin.AccTools

''' <summary>
''' The sample company ("AccWin 1405" on the SQL Server stand-in) opened once for the POS tests, signed in
''' as its admin user. What the tests add (sales, drawer rows, voucher lines, layouts, settings) is taken
''' out again at the end, so the sample stays as it was for the other tests.
''' </summary>
Public Class POSCompany
    Implements IDisposable

    ''' <summary>The tables the POS jobs write, in the order their rows can be deleted.</summary>
    Private Shared ReadOnly Tables() As String = {"AccDocItem", "POSDetail", "POSMain", "POSCash", "SmallLists"}
    Private ReadOnly LastIDs As New Dictionary(Of String, Long)
    Private ReadOnly Config As New DataTable
    Private ReadOnly SaleLinks As New DataTable

    Public Sub New()
        Dim Port As String = If(Environment.GetEnvironmentVariable("ACC_SQL_PORT"), "14330")
        SharedData.Open("Data Source=127.0.0.1," & Port & ";Initial Catalog=AccWin 1405;User ID=sa;Password=AccWin")
        SharedData.LoadConfiguration()
        SharedData.SetCurrentUser("admin")
        ' The small lists (units), the chart of accounts, the goods and the persons, read as the start reads them.
        SharedData.daSmallLists.Fill(SharedData.dsoApp.SmallLists)
        AccWin.AccReports.Accounts.LoadAccList(SharedData.dsoAccounts, SharedData.MainConnection, True)
        SharedData.daWarehouseInfo.Fill(SharedData.dsoAccounts.AccWarehouseInfo)
        SharedData.daPersonInfo.Fill(SharedData.dsoAccounts.AccPersonInfo)
        For Each Table As String In Tables
            LastIDs(Table) = CLng(Query("SELECT ISNULL(MAX(ID), 0) FROM " & Table).Rows(0)(0))
        Next
        Config = Query("SELECT Section, Name, Value FROM AccConfig")
        SaleLinks = Query("SELECT ID, CashIDPay, CashIDPos, CashIDCredit, DocHeaderID, DocItemID, Description FROM POSMain")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using Connection As New SqlConnection(SharedData.MainConnection.ConnectionString)
            Connection.Open()
            Using Transaction As SqlTransaction = Connection.BeginTransaction(), com As New SqlCommand("", Connection, Transaction)
                com.Parameters.AddWithValue("@ID", 0L)
                For Each Table As String In Tables
                    com.CommandText = "DELETE FROM " & Table & " WHERE ID > @ID"
                    com.Parameters("@ID").Value = LastIDs(Table)
                    com.ExecuteNonQuery()
                Next
                ' The end of shift links the sales it posts (the sample's too) to its drawer rows and voucher
                ' lines, and reading a sale marks its description (POSData.FillByID).
                com.CommandText = "UPDATE POSMain SET CashIDPay = @CashIDPay, CashIDPos = @CashIDPos, CashIDCredit = @CashIDCredit, DocHeaderID = @DocHeaderID, DocItemID = @DocItemID, Description = @Description WHERE ID = @ID"
                For Each Row As DataRow In SaleLinks.Rows
                    com.Parameters.Clear()
                    For Each Column As DataColumn In SaleLinks.Columns
                        com.Parameters.AddWithValue("@" & Column.ColumnName, Row(Column))
                    Next
                    com.ExecuteNonQuery()
                Next
                com.Parameters.Clear()
                com.CommandText = "DELETE FROM AccConfig"
                com.ExecuteNonQuery()
                com.CommandText = "INSERT INTO AccConfig (Section, Name, Value) VALUES (@Section, @Name, @Value)"
                com.Parameters.Add("@Section", SqlDbType.NVarChar, 100)
                com.Parameters.Add("@Name", SqlDbType.NVarChar, 100)
                com.Parameters.Add("@Value", SqlDbType.NVarChar, -1)
                For Each Row As DataRow In Config.Rows
                    com.Parameters("@Section").Value = Row("Section")
                    com.Parameters("@Name").Value = Row("Name")
                    com.Parameters("@Value").Value = Row("Value")
                    com.ExecuteNonQuery()
                Next
                Transaction.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>The rows of a query on the company's database; Args are its parameters @p0, @p1, ...</summary>
    Public Shared Function Query(ByVal Sql As String, ByVal ParamArray Args() As Object) As DataTable
        Dim Result As New DataTable
        Using da As New SqlDataAdapter(Sql, SharedData.MainConnection)
            For i As Integer = 0 To Args.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, Args(i))
            Next
            da.Fill(Result)
        End Using
        Return Result
    End Function

    ''' <summary>
    ''' Opens a form as its job opens it (Open) and does Work once it shows; the form is closed after.
    ''' A failure of Work, or a message box the job raises on the way (closed so that the run goes on),
    ''' fails the test. A dialog the job opens is answered by Answer when it handles it (gives True).
    ''' </summary>
    Public Shared Sub WhileShown(ByVal Form As Form, ByVal Open As Action, ByVal Work As Action, Optional ByVal Answer As Func(Of Form, Boolean) = Nothing)
        Dim Failure As Exception = Nothing
        Dim Messages As New List(Of String)
        Using Watch As New Timer With {.Interval = 500}
            AddHandler Watch.Tick, Sub()
                                       For Each Box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           If Box Is Form OrElse Not Box.Modal Then Continue For
                                           If Answer IsNot Nothing AndAlso Answer(Box) Then Continue For
                                           Messages.Add(String.Join(" ", Box.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                           Box.Close()
                                       Next
                                   End Sub
            AddHandler Form.Shown, Sub()
                                       Watch.Start()
                                       Try
                                           Work()
                                       Catch ex As Exception
                                           Failure = ex
                                       End Try
                                       Form.Close()
                                   End Sub
            Open()
        End Using
        If Failure IsNot Nothing Then Throw New InvalidOperationException(Failure.Message, Failure)
        If Messages.Count > 0 Then Throw New InvalidOperationException("The job said: " & String.Join(" | ", Messages))
    End Sub

    ''' <summary>
    ''' A key pressed in a control of a shown form, handed on as the message loop hands on the window system's
    ''' key message: to the control's PreProcessMessage (shortcuts, dialog keys) and, when that does not take
    ''' it, to the control's window procedure (the form's key preview, then the control's own key events).
    ''' </summary>
    Public Shared Sub Press(ByVal Target As Control, ByVal Key As Keys)
        Dim Msg As Message = Message.Create(Target.Handle, &H100, New IntPtr(Key), IntPtr.Zero)
        If Target.PreProcessMessage(Msg) Then Return
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {Msg})
    End Sub

    ''' <summary>
    ''' Sells at the cash desk: each line is typed as the goods' code followed by the quantity and added
    ''' (F9), then the sale is saved (F2). Gives the sum the desk showed.
    ''' </summary>
    Public Shared Function Sell(ByVal ParamArray Lines() As String) As Decimal
        Dim Total As Decimal
        Using Desk As New POS.POSForm
            WhileShown(Desk, Sub() Desk.ShowDialog(),
                       Sub()
                           For Each Line As String In Lines
                               Desk.txtOrderCode.Text = Line
                               Desk.btnAdd.PerformClick()
                           Next
                           Total = Desk.lblTotalSum.Value
                           Desk.btnSave.PerformClick()
                       End Sub)
        End Using
        Return Total
    End Function

    ''' <summary>
    ''' The text (pdftotext) of the newest PDF that the printer stand-in (cups-pdf, ACC_PDF_DIR or ~/PDF) wrote
    ''' since Start, once its file stops growing; waits up to 30 s for it (printing runs in the background).
    ''' </summary>
    Public Shared Function PrintedText(ByVal Start As Date) As String
        Dim Folder As String = If(Environment.GetEnvironmentVariable("ACC_PDF_DIR"), IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF"))
        Dim Size As Long = -1
        For i As Integer = 1 To 60
            Threading.Thread.Sleep(500)
            Dim Newest As IO.FileInfo = New IO.DirectoryInfo(Folder).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= Start).OrderBy(Function(f) f.LastWriteTime).LastOrDefault()
            If Newest Is Nothing OrElse Newest.Length = 0 OrElse Newest.Length <> Size Then
                Size = If(Newest Is Nothing, -1, Newest.Length)
                Continue For
            End If
            Using Reader As Process = Process.Start(New ProcessStartInfo("pdftotext", "-q """ & Newest.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim Text As String = Reader.StandardOutput.ReadToEnd()
                Reader.WaitForExit()
                Return Text
            End Using
        Next
        Return ""
    End Function
End Class

''' <summary>
''' The jobs of the point of sale on the sample company, whose goods 1001 (rice, 45,000 a kg) and
''' 1002 (oil, 62,000) the cash desk finds by their four-digit code.
''' </summary>
Public Class POSTests
    Implements IClassFixture(Of POSCompany)

    <Fact>
    Public Sub SaleOfTwoGoodsIsSavedAndInTheSalesReport()
        ' 2 kg of rice and 3 of oil: 2 x 45,000 + 3 x 62,000.
        Dim Start As Date = Now
        Dim Total As Decimal = POSCompany.Sell("10012", "10023")
        Assert.Equal(276000D, Total)

        Dim Sale As POS.dsPOS.POSMainRow
        Using Data As New POS.POSData
            Sale = Data.GetLastPOS(PublicValues.CurUser.ID)
        End Using
        Assert.Equal(276000D, Sale.PayCash)

        Using Report As New POS.POSReportShow With {.PanelForm = Nothing}
            Report.Show()
            Dim Listed As POS.dsPOS.POSMainRow = Report.dsoPOS.POSMain.FindByID(Sale.ID)
            Assert.NotNull(Listed)
            Assert.Equal(276000D, Listed.PayCash)
            Dim Lines() As POS.dsPOS.ViwPOSDetailRow = Listed.GetViwPOSDetailRows()
            Assert.Equal(2, Lines.Length)
            Assert.Equal(276000D, Lines.Sum(Function(l) l.TotalPrice))
        End Using

        ' The save printed the receipt: it comes out of the printer with its texts, the total as the receipt writes it.
        Assert.Contains("276/000", POSCompany.PrintedText(Start))
    End Sub

    <Fact>
    Public Sub SaleRungUpWithTheKeysAloneIsSaved()
        ' The code of 2 kg of rice typed, added with F9 and the sale saved with F2, the keys as the desk gets them.
        Dim LastID As Long = CLng(POSCompany.Query("SELECT ISNULL(MAX(ID), 0) FROM POSMain").Rows(0)(0))
        Dim LastSaleShown As Decimal
        Using Desk As New POS.POSForm
            POSCompany.WhileShown(Desk, Sub() Desk.ShowDialog(),
                                  Sub()
                                      Desk.txtOrderCode.Text = "10012"
                                      POSCompany.Press(Desk.txtOrderCode, Keys.F9)
                                      POSCompany.Press(Desk.txtOrderCode, Keys.F2)
                                      LastSaleShown = Desk.lblPrevRial.Value
                                  End Sub)
        End Using
        Dim Sales As DataTable = POSCompany.Query("SELECT ID, PayCash FROM POSMain WHERE ID > @p0", LastID)
        Assert.Equal(1, Sales.Rows.Count)
        Assert.Equal(90000D, CDec(Sales.Rows(0)("PayCash")))
        Assert.Equal(90000D, CDec(POSCompany.Query("SELECT SUM(TotalPrice) FROM POSDetail WHERE MainID = @p0", Sales.Rows(0)("ID")).Rows(0)(0)))
        ' The new sale's panel shows what the saved one was to be paid.
        Assert.Equal(90000D, LastSaleShown)
    End Sub

    <Fact>
    Public Sub PayableWithoutRoundingIsTheTotalLessTheDiscount()
        ' No rounding (as the sample has it): 2 kg of rice (90,000) with 5,000 off are to be paid 85,000, in figures and in words.
        Dim Config = SharedData.AppConfig.POS
        Dim Saved As Integer = Config.HundredValue
        Config.HundredValue = 0
        Dim Payable As Decimal
        Dim Words As String = ""
        Try
            Using Desk As New POS.POSForm
                POSCompany.WhileShown(Desk, Sub() Desk.ShowDialog(),
                                      Sub()
                                          Desk.txtOrderCode.Text = "10012"
                                          Desk.btnAdd.PerformClick()
                                          Desk.txtDiscont.Value = 5000
                                          Payable = Desk.lblPayable.Value
                                          Words = Desk.lblPayText.Text
                                      End Sub)
            End Using
        Finally
            Config.HundredValue = Saved
        End Try
        Assert.Equal(85000D, Payable)
        Assert.Equal("هشتاد و پنج هزار ریال", Words)
    End Sub

    <Fact>
    Public Sub RoundingToThousandsPutsThePartRoundedAwayInTheDiscount()
        ' Rounding (not cutting) to 10^3: 12,345 and 12,500 (a half goes to the even thousand) are paid as 12,000.
        Dim Config = SharedData.AppConfig.POS
        Dim Saved = New With {Config.HundredValue, Config.HundredDiscont}
        Config.HundredValue = 3
        Config.HundredDiscont = False
        Try
            For Each Price As Decimal In {12345D, 12500D}
                Dim Discount, Cash, Payable As Decimal
                Using Desk As New POS.POSForm
                    POSCompany.WhileShown(Desk, Sub() Desk.ShowDialog(),
                                          Sub()
                                              Desk.txtNetPrice.Value = Price
                                              Desk.txtOrderCode.Text = "10011"
                                              Desk.btnAdd.PerformClick()
                                              Discount = Desk.txtDiscont.Value
                                              Cash = Desk.txtCash.Value
                                              Payable = Desk.lblPayable.Value
                                          End Sub)
                End Using
                Assert.Equal(Price - 12000D, Discount)
                Assert.Equal(12000D, Cash)
                Assert.Equal(12000D, Payable)
            Next
        Finally
            Config.HundredValue = Saved.HundredValue
            Config.HundredDiscont = Saved.HundredDiscont
        End Try
    End Sub

    <Fact>
    Public Sub ReopenedSaleWithALineDeletedKeepsTheOtherLine()
        POSCompany.Sell("10011", "10021")
        Dim ID As Long
        Using Data As New POS.POSData
            ID = Data.GetLastPOS(PublicValues.CurUser.ID).ID
        End Using
        ' The sale opened again by its ID; the newest line (the oil, listed first) deleted, confirmed, saved.
        Dim Total As Decimal
        Using Desk As New POS.POSForm
            POSCompany.WhileShown(Desk, Sub() Desk.ShowDialog(ID),
                                  Sub()
                                      Desk.grdMainAutoResize.Refresh()
                                      Desk.grdMainAutoResize.CurrentCell = Desk.grdMainAutoResize.Rows(0).Cells(Desk.grdMainAutoResize.FirstColumn)
                                      Desk.btnDelete.PerformClick()
                                      Total = Desk.lblTotalSum.Value
                                      Desk.btnSave.PerformClick()
                                  End Sub,
                                  Function(Question)
                                      Question.DialogResult = DialogResult.Yes
                                      Return True
                                  End Function)
        End Using
        Assert.Equal(45000D, Total)
        Dim Lines As DataTable = POSCompany.Query("SELECT TotalPrice FROM POSDetail WHERE MainID = @p0", ID)
        Assert.Equal(1, Lines.Rows.Count)
        Assert.Equal(45000D, CDec(Lines.Rows(0)(0)))
        Assert.Equal(45000D, CDec(POSCompany.Query("SELECT PayCash FROM POSMain WHERE ID = @p0", ID).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub SalesReportForADayAndAGoodsListsOnlyThatGoods()
        ' A sale of rice and oil; the report of today (to tomorrow's start) for rice alone.
        POSCompany.Sell("10011", "10021")
        Dim Sold As New POS.dsPOS
        Using Data As New POS.POSData
            Data.FillByID(Data.GetLastPOS(PublicValues.CurUser.ID).ID, Sold, False)
        End Using
        Dim Sale As POS.dsPOS.POSMainRow = CType(Sold.POSMain.Select("ID > 0")(0), POS.dsPOS.POSMainRow)
        Dim Rice As POS.dsPOS.POSDetailRow = Sale.GetPOSDetailRows()(0)
        Using Panel As New POS.POSReportPanel
            Panel.Show()
            Panel.rbByDate.Checked = True
            Panel.txtDateFrom.GeorgianValue = Today
            Panel.txtDateTo.GeorgianValue = Today.AddDays(1)
            Panel.acOrder.SetSelected(Rice.OrderTotalID, Rice.OrderControlID, Rice.OrderDetailID1, Rice.OrderDetailID2)
            Panel.btnShow.PerformClick()
            Dim Report As POS.POSReportShow = Application.OpenForms.OfType(Of POS.POSReportShow)().Last()
            Try
                Dim Listed As POS.dsPOS.POSMainRow = Report.dsoPOS.POSMain.FindByID(Sale.ID)
                Assert.NotNull(Listed)
                Assert.Equal(1, Report.dsoPOS.POSDetail.Select("MainID = " & Sale.ID).Length)
                Assert.All(Report.dsoPOS.POSMain.Rows.Cast(Of POS.dsPOS.POSMainRow), Sub(r) Assert.True(r._Date >= Today))
            Finally
                Report.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EndOfShiftPostsTheOpenSalesToTheVoucher()
        POSCompany.Sell("10011")
        Dim Sale As Long = SellPartlyByCard()
        Dim LastItem As Long = CLng(POSCompany.Query("SELECT ISNULL(MAX(ID), 0) FROM AccDocItem").Rows(0)(0))
        Dim Shown As Decimal
        Dim DocNumber As Integer
        Using Drawer As New POS.POSCash
            POSCompany.WhileShown(Drawer, Sub() Drawer.ShowDialog(),
                                  Sub()
                                      Shown = Drawer.txtPayCash.Value + Drawer.txtPayPOS.Value + Drawer.txtPayDiscont.Value
                                      DocNumber = CInt(Drawer.NumDocNumber.Value)
                                      Drawer.btnEndShift.PerformClick()
                                  End Sub)
        End Using

        Dim Posted As DataTable = POSCompany.Query("SELECT SUM(i.Debit) AS Debit, SUM(i.Credit) AS Credit FROM AccDocItem i INNER JOIN AccDocHeader h ON h.ID = i.HeaderID WHERE i.ID > @p0 AND h.Number = @p1", LastItem, DocNumber)
        Assert.True(Shown >= 45000D)
        Assert.Equal(Shown, CDec(Posted.Rows(0)("Debit")))
        Assert.Equal(Shown, CDec(Posted.Rows(0)("Credit")))

        ' No sale is left open for the next shift.
        Using Data As New POS.POSData
            Dim Open As New POS.dsPOS
            Data.FillForCash(Open, "Status=0")
            Assert.Equal(0, Open.POSMain.Select("Status=0").Length)
        End Using
        ' A sale paid in cash and by card is linked to the shift's cash row and to its card row.
        Assert.Equal({CInt(POS.POSCash.CashTypes.PayCash), CInt(POS.POSCash.CashTypes.PayPOS)}, LinkedCashRows(Sale))

        ' The same where each total of the shift gets its own voucher lines (coded).
        Dim Generation = SharedData.AppConfig.POS.DocGeneration
        SharedData.AppConfig.POS.DocGeneration = AccConfigurationValues.WarehouseDocGenerationTypes.Coded
        Try
            Sale = SellPartlyByCard()
            Using Drawer As New POS.POSCash
                POSCompany.WhileShown(Drawer, Sub() Drawer.ShowDialog(), Sub() Drawer.btnEndShift.PerformClick())
            End Using
        Finally
            SharedData.AppConfig.POS.DocGeneration = Generation
        End Try
        Assert.Equal({CInt(POS.POSCash.CashTypes.PayCash), CInt(POS.POSCash.CashTypes.PayPOS)}, LinkedCashRows(Sale))
    End Sub

    ''' <summary>Sells 2 kg of rice (90,000), 40,000 of it paid by card; gives the sale's ID.</summary>
    Private Shared Function SellPartlyByCard() As Long
        Using Desk As New POS.POSForm
            POSCompany.WhileShown(Desk, Sub() Desk.ShowDialog(),
                                  Sub()
                                      Desk.txtOrderCode.Text = "10012"
                                      Desk.btnAdd.PerformClick()
                                      Desk.txtPOS.Value = 40000
                                      Desk.btnSave.PerformClick()
                                  End Sub)
        End Using
        Using Data As New POS.POSData
            Return Data.GetLastPOS(PublicValues.CurUser.ID).ID
        End Using
    End Function

    ''' <summary>The actions of the drawer rows a sale's cash payment (CashIDPay) and card payment (CashIDPos) point to.</summary>
    Private Shared Function LinkedCashRows(ByVal Sale As Long) As Integer()
        Dim Links As DataRow = POSCompany.Query("SELECT p.Action, c.Action FROM POSMain m LEFT JOIN POSCash p ON p.ID = m.CashIDPay LEFT JOIN POSCash c ON c.ID = m.CashIDPos WHERE m.ID = @p0", Sale).Rows(0)
        Return {If(IsDBNull(Links(0)), -1, CInt(Links(0))), If(IsDBNull(Links(1)), -1, CInt(Links(1)))}
    End Function

    <Fact>
    Public Sub EndOfShiftWhoseVoucherCannotBeBuiltIsNotReportedAsMade()
        ' The sales account of the goods can't be found (the warehouse's sales total is not set), so the
        ' shift's voucher, in either of its forms, is not made, and the drawer is told so.
        POSCompany.Sell("10011")
        Dim Config = SharedData.AppConfig.Warehouse
        Dim Saved As AccConfigurationValues.Account = Config.TotalAccountSell
        Config.TotalAccountSell = Nothing
        Dim Made As New List(Of Boolean)
        Try
            Using Host As New Form, Data As New POS.POSData
                POSCompany.WhileShown(Host, Sub() Host.ShowDialog(),
                                      Sub()
                                          For Each Generation In {AccConfigurationValues.WarehouseDocGenerationTypes.Temp2, AccConfigurationValues.WarehouseDocGenerationTypes.Brief}
                                              Dim Open As New POS.dsPOS
                                              Data.FillForCash(Open, "Status=0")
                                              Made.Add(Data.CreateArticle(Generation, Data.GetDocLastNumber, Open))
                                          Next
                                      End Sub,
                                      Function(ErrorBox)
                                          ErrorBox.Close()
                                          Return True
                                      End Function)
            End Using
        Finally
            Config.TotalAccountSell = Saved
        End Try
        Assert.Equal({False, False}, Made)
    End Sub

    <Fact>
    Public Sub EndOfShiftPostsNothingToAVoucherSomeoneElseIsEditing()
        ' Another user holds the shift's voucher open for editing (its header row locked in their transaction,
        ' as the voucher form locks it): the shift's lines are not added to it, and the drawer is told so.
        POSCompany.Sell("10011")
        Dim LastItem As Long = CLng(POSCompany.Query("SELECT ISNULL(MAX(ID), 0) FROM AccDocItem").Rows(0)(0))
        Dim Made As Boolean = True
        Using Data As New POS.POSData, Host As New Form, Other As New SqlConnection(SharedData.MainConnection.ConnectionString)
            Dim DocNumber As Integer = Data.GetDocLastNumber
            Other.Open()
            Using Editing As SqlTransaction = Other.BeginTransaction(), Lock As New SqlCommand("UPDATE AccDocHeader SET Description = Description WHERE Number = @Number", Other, Editing)
                Lock.Parameters.AddWithValue("@Number", DocNumber)
                Lock.ExecuteNonQuery()
                POSCompany.WhileShown(Host, Sub() Host.ShowDialog(),
                                      Sub()
                                          Dim Open As New POS.dsPOS
                                          Data.FillForCash(Open, "Status=0")
                                          Made = Data.CreateArticle(SharedData.AppConfig.POS.DocGeneration, DocNumber, Open)
                                      End Sub,
                                      Function(LockedBox)
                                          LockedBox.Close()
                                          Return True
                                      End Function)
                Editing.Rollback()
            End Using
        End Using
        Assert.False(Made)
        Assert.Equal(0, CInt(POSCompany.Query("SELECT COUNT(*) FROM AccDocItem WHERE ID > @p0", LastItem).Rows(0)(0)))
    End Sub

    ''' <summary>The drawer's remainder the cash report shows for this desk (all dates, all rows), through its panel.</summary>
    Private Shared Function DrawerRemainder() As Decimal
        Using Panel As New POS.POSCashPanel
            Panel.Show()
            Panel.cbCashNames.SelectedItem = POS.My.MySettings.Default.CashName
            Panel.btnShow.PerformClick()
            Dim Report As POS.POSCashShow = Application.OpenForms.OfType(Of POS.POSCashShow)().Last()
            Try
                ' The report sums the rows down to the current one: the last row gives the whole drawer.
                If Report.grdMain.Rows.Count > 0 Then Report.grdMain.CurrentCell = Report.grdMain.Rows(Report.grdMain.Rows.Count - 1).Cells(Report.grdMain.FirstColumn)
                Return Report.lblRemainder.Value
            Finally
                Report.Close()
            End Try
        End Using
    End Function

    <Fact>
    Public Sub DrawerDepositRaisesTheRemainderInTheCashReport()
        Dim Before As Decimal = DrawerRemainder()
        Using Drawer As New POS.POSCash
            POSCompany.WhileShown(Drawer, Sub() Drawer.ShowDialog(),
                                  Sub()
                                      ' Saved with its key (F4), as the drawer gets it.
                                      Drawer.txtCashAdd.Value = 50000
                                      POSCompany.Press(Drawer.txtCashAdd, Keys.F4)
                                  End Sub)
        End Using
        Assert.Equal(Before + 50000D, DrawerRemainder())
    End Sub

    <Fact>
    Public Sub SavedReceiptLayoutIsTheOneTheNextPrintUses()
        ' The layout designer opens on the first sale; its left margin is set to 7 mm and saved.
        Dim Saved As String = Nothing
        Using Designer As New POS.POSPrint
            POSCompany.WhileShown(Designer, Sub() Designer.ShowDialog(Nothing, True),
                                  Sub()
                                      Designer.miMargins.PerformClick()
                                      Saved = Designer.FormDefinition
                                      Designer.btnSave.PerformClick()
                                  End Sub,
                                  Function(Dialog)
                                      Dim Margins = TryCast(Dialog, POS.PaperMargins)
                                      If Margins Is Nothing Then Return False
                                      Margins.txtLeft.Value = 7
                                      Margins.btnOk.PerformClick()
                                      Return True
                                  End Function)
        End Using
        ' The second field of a layout is its margin rectangle, "X;Y;Width;Height" in mm.
        Dim SavedMargin As String = Saved.Split(","c)(1)
        Assert.StartsWith("7;", SavedMargin)

        ' The receipt of a sale, opened for printing, takes the saved layout's margin.
        Dim Used As String = PrintedReceiptLayout()
        Assert.Equal(SavedMargin, Used.Split(","c)(1))
    End Sub

    ''' <summary>The layout of the first sale's receipt, opened for printing.</summary>
    Private Shared Function PrintedReceiptLayout() As String
        Dim Sale As New POS.dsPOS
        Using Data As New POS.POSData
            Data.FillByID(Data.GetFirstID(), Sale, False)
        End Using
        Dim Used As String = Nothing
        Using Receipt As New POS.POSPrint
            POSCompany.WhileShown(Receipt, Sub() Receipt.ShowDialog(CType(Sale.POSMain.Select("ID > 0")(0), POS.dsPOS.POSMainRow), False),
                                  Sub() Used = Receipt.FormDefinition)
        End Using
        Return Used
    End Function

    <Fact>
    Public Sub ReceiptLayoutWithABoldItalicFontIsReadBackWhole()
        ' The layout designer's title font (field 40, "name;size;style;unit;charset") is made bold
        ' italic and the layout saved.
        Dim Saved As String = Nothing
        Using Designer As New POS.POSPrint
            POSCompany.WhileShown(Designer, Sub() Designer.ShowDialog(Nothing, True),
                                  Sub()
                                      Dim Fields() As String = Designer.FormDefinition.Split(","c)
                                      Dim TitleFont() As String = Fields(40).Split(";"c)
                                      TitleFont(2) = CInt(FontStyle.Bold Or FontStyle.Italic).ToString
                                      Fields(40) = String.Join(";", TitleFont)
                                      Designer.FormDefinition = String.Join(",", Fields)
                                      Saved = Designer.FormDefinition
                                      Designer.btnSave.PerformClick()
                                  End Sub)
        End Using
        ' A layout has 62 fields; the last two are the paper's width and height.
        Assert.Equal(62, Saved.Split(","c).Length)

        ' The receipt of a sale, opened for printing, reads the whole layout back.
        Dim Used As String = PrintedReceiptLayout()
        Assert.Equal(Saved.Split(","c)(40), Used.Split(","c)(40))
        Assert.Equal("80", Used.Split(","c)(60))
    End Sub

    <Fact>
    Public Sub ReceiptTableWithAWideTotalColumnStaysInsideTheMargin()
        ' The receipt of a sale with the total price column (field 17) widened to 30 mm; fields 17 to
        ' 21 are the widths of total price, unit price, unit, quantity and title, and the row number
        ' keeps at least 5 mm of the 72 mm table.
        Dim Sale As New POS.dsPOS
        Using Data As New POS.POSData
            Data.FillByID(Data.GetFirstID(), Sale, False)
        End Using
        Dim Widths() As Integer = Nothing
        Using Receipt As New POS.POSPrint
            POSCompany.WhileShown(Receipt, Sub() Receipt.ShowDialog(CType(Sale.POSMain.Select("ID > 0")(0), POS.dsPOS.POSMainRow), False),
                                  Sub()
                                      Dim Fields() As String = Receipt.FormDefinition.Split(","c)
                                      Fields(17) = "30"
                                      Receipt.FormDefinition = String.Join(",", Fields)
                                      Receipt.SetLocations()
                                      Widths = Receipt.FormDefinition.Split(","c).Skip(17).Take(5).Select(Function(w) Integer.Parse(w)).ToArray()
                                  End Sub)
        End Using
        Assert.Equal(30, Widths(0))
        Assert.InRange(Widths.Sum() + 5, 0, 72)
    End Sub

    <Fact>
    Public Sub OptionsAreSavedAndReadBack()
        Using Options As New POS.POSOptions
            POSCompany.WhileShown(Options, Sub() Options.ShowDialog(),
                                  Sub()
                                      Options.txtSellerName.Text = "فروشگاه آزمون"
                                      Options.txtNote2.Text = "تا ساعت ۲۲ باز است"
                                      Options.txtHundred.Value = 3
                                      Options.rbHundredRound.Checked = True
                                      Options.cbPrintUnit.Checked = False
                                      Options.btnOk.PerformClick()
                                  End Sub)
        End Using

        Dim Saved As New AccConfigurationValues
        Saved.Load(SharedData.MainConnection)
        Assert.Equal("فروشگاه آزمون", Saved.POS.SellerName)
        Assert.Equal("تا ساعت ۲۲ باز است", Saved.POS.Note2)
        Assert.Equal(3, Saved.POS.HundredValue)
        Assert.False(Saved.POS.HundredDiscont)
        Assert.False(Saved.POS.PrintUnit)
    End Sub

    <Fact>
    Public Sub ButtonsBarredByTheUsersRightsStayOffWhileMovingBetweenSales()
        ' A user who may sell but not delete lines (bit 4), edit old sales (8), add customers (32) or print
        ' (64): the last sale is shown read-only, then the desk moves on to a new sale and a line is added.
        Dim Saved As Long = PublicValues.CurUser.Access.POS
        PublicValues.CurUser.Access.POS = Saved And Not (4L Or 8L Or 32L Or 64L)
        Dim NewCustomer, Print, DeleteLine As Boolean
        Try
            Using Desk As New POS.POSForm
                POSCompany.WhileShown(Desk, Sub() Desk.ShowDialog(),
                                      Sub()
                                          Desk.btnPrevNum.PerformClick()
                                          Desk.btnNextNum.PerformClick()
                                          NewCustomer = Desk.btnNewCustomer.Enabled
                                          Print = Desk.btnPrint.Enabled
                                          Desk.txtOrderCode.Text = "10011"
                                          Desk.btnAdd.PerformClick()
                                          Desk.grdMainAutoResize.Refresh()
                                          DeleteLine = Desk.btnDelete.Enabled
                                      End Sub)
            End Using
        Finally
            PublicValues.CurUser.Access.POS = Saved
        End Try
        Assert.False(NewCustomer)
        Assert.False(Print)
        Assert.False(DeleteLine)
    End Sub

    <Fact>
    Public Sub ShortcutTextsTypedAsTheCodeRunTheirCommand()
        ' A shortcut's text typed in the code box and added with F9 runs that shortcut: "F9" (add) only clears
        ' the box, "F11" moves to the customer's payment box.
        Dim Cleared As String = Nothing
        Dim PayedFocused As Boolean
        Using Desk As New POS.POSForm
            POSCompany.WhileShown(Desk, Sub() Desk.ShowDialog(),
                                  Sub()
                                      Desk.txtOrderCode.Text = "F9"
                                      POSCompany.Press(Desk.txtOrderCode, Keys.F9)
                                      Cleared = Desk.txtOrderCode.Text
                                      Desk.txtOrderCode.Text = "F11"
                                      POSCompany.Press(Desk.txtOrderCode, Keys.F9)
                                      PayedFocused = Desk.txtPayed.ContainsFocus
                                  End Sub)
        End Using
        Assert.Equal("", Cleared)
        Assert.True(PayedFocused)
    End Sub
End Class
