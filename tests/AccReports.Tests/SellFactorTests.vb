Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

''' <summary>
''' The sales-order jobs on the sample orders: order 1 (2 t rice for حسن کریمی from شرکت
''' پارس تجارت at 46,000 / 40,000 a kg, trucks of 1000 and 800 kg), order 2 (1 t for علی رضایی, no
''' truck), order 3 (cancelled); the declaration 12345 of 5000 kg; last year's buyer محمد صادقی.
''' </summary>
Public Class SellFactorTests
    Implements IClassFixture(Of SampleCompany)

    ''' <summary>
    ''' Every test reaches a form's controls and tables by a name string through this helper, so
    ''' renaming a control inside a form breaks these tests only when they run, not when they
    ''' compile.
    ''' </summary>
    Private Shared Function Member(Of T)(ByVal Form As Object, ByVal Name As String) As T
        Return DocumentsCompany.Member(Of T)(Form, Name)
    End Function

    ''' <summary>
    ''' Opens a fresh connection on the main connection string for each statement and returns the
    ''' first column of the first row. The tests also use it for plain UPDATE, INSERT and DELETE
    ''' batches, where the result is simply ignored.
    ''' </summary>
    Private Shared Function Scalar(ByVal Sql As String) As Object
        Using cn As New SqlClient.SqlConnection(SharedData.MainConnection.ConnectionString), cmd As New SqlClient.SqlCommand(Sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>The order numbers the search dialog's filter selects, after Setup fills the dialog.</summary>
    Private Shared Function Search(ByVal Setup As Action(Of SellFactorSearch)) As List(Of Integer)
        ' Filter is copied out while the dialog still exists, because the Using block disposes the
        ' form before the query runs.
        Dim Filter As String
        Using Form As New SellFactorSearch
            Form.Show()
            Setup(Form)
            ' Filter is read only after btnSearch is clicked. That click is the step this helper
            ' relies on to turn the dialog's fields into a WHERE condition.
            Member(Of Button)(Form, "btnSearch").PerformClick()
            Filter = Form.Filter
        End Using
        Dim Numbers As New List(Of Integer)
        Using cn As New SqlClient.SqlConnection(SharedData.MainConnection.ConnectionString),
              cmd As New SqlClient.SqlCommand("SELECT Number FROM ViwAccSellFactor WITH(NOLOCK)" & If(String.IsNullOrEmpty(Filter), "", " WHERE " & Filter) & " ORDER BY Number", cn)
            cn.Open()
            Using rd = cmd.ExecuteReader
                While rd.Read
                    Numbers.Add(CInt(rd(0)))
                End While
            End Using
        End Using
        Return Numbers
    End Function

    <Fact>
    Public Sub SearchFindsTheOrdersOfABuyer()
        ' The buyer box holds only part of the buyer's name, yet order 1 is found. After btnClear
        ' all three orders come back, cancelled order 3 included, so the cleared dialog ticks
        ' every state.
        Assert.Equal({1}, Search(Sub(f) Member(Of TextBox)(f, "txtBuyer").Text = "کریمی").ToArray)
        Assert.Equal({1, 2, 3}, Search(Sub(f) Member(Of Button)(f, "btnClear").PerformClick()).ToArray)
    End Sub

    <Fact>
    Public Sub SearchKeepsOnlyTheTickedStates()
        ' order 3 is cancelled (ControlD); the others are confirmed (ControlA)
        Assert.Equal({3}, Search(Sub(f)
                                     ' Each Search call builds a new dialog. btnClear first puts
                                     ' it in the cleared state that lists all three orders, and
                                     ' the next lines narrow from there.
                                     Member(Of Button)(f, "btnClear").PerformClick()
                                     ' With the A, B and C states unticked, only the D state
                                     ' remains, and only order 3 carries it.
                                     Member(Of CheckBox)(f, "cbA").Checked = False
                                     Member(Of CheckBox)(f, "cbB").Checked = False
                                     Member(Of CheckBox)(f, "cbC").Checked = False
                                 End Sub).ToArray)
        Assert.Equal({2, 3}, Search(Sub(f)
                                        Member(Of Button)(f, "btnClear").PerformClick()
                                        ' The number range only counts once cbByNumber is ticked.
                                        ' The bounds are inclusive: From 2 and To 3 give both
                                        ' order 2 and order 3.
                                        Member(Of CheckBox)(f, "cbByNumber").Checked = True
                                        Member(Of NumericUpDown)(f, "txtNumFrom").Value = 2
                                        Member(Of NumericUpDown)(f, "txtNumTo").Value = 3
                                    End Sub).ToArray)
    End Sub

    <Fact>
    Public Sub StatusOfABuyersOrdersGivesWhatIsLeftToDeliver()
        Using Form As New SellFactorStatusShow
            ' The period spans one year of dates. The two FindAccListRow rows are the accounts
            ' 1-3-5 and 1-5-6 of the sample, and the Buyer summary type gives one row per buyer.
            Form.Show(New Date(2026, 3, 21), New Date(2027, 3, 20), SharedData.FindAccListRow(1, 3, 5, 0, True, False),
                      SharedData.FindAccListRow(1, 5, 6, 0, True, False), AccTypes.SellFactorSummaryType.Buyer)
            Dim t = Member(Of dsReports2.AccSellFactorSummaryDataTable)(Form, "dtMain")
            Assert.Equal(1, t.Count)
            ' 2 t ordered, 1800 kg loaded: 200 kg at 46,000
            Assert.Equal(200D, CDec(t(0)("Diffrence")))
            Assert.Equal(9200000D, CDec(t(0)("DiffBuyPrice")))
        End Using
    End Sub

    <Fact>
    Public Sub MeanDateDialogGivesTheChosenDate()
        Using Form As New SelectSellFactorMeanDateType
            Form.Show()
            Member(Of Telerik.WinControls.UI.RadRadioButton)(Form, "cbOrderDate").IsChecked = True
            ' Both radio buttons are set in turn, so the test checks which of the two the dialog
            ' reports after btnYes.
            Member(Of Telerik.WinControls.UI.RadRadioButton)(Form, "cbOrderDateSellTime").IsChecked = True
            Member(Of Button)(Form, "btnYes").PerformClick()
            Assert.Equal(DialogResult.OK, Form.DialogResult)
            ' one date only: the later choice replaces the earlier
            Assert.Equal(SelectSellFactorMeanDateType.SelectTypes.OrderDateSellTime, Form.UserSelection)
            Assert.True(Form.RepeatSelection)
        End Using
    End Sub

    <Fact>
    Public Sub ShipDeclarationKeepsWhatTheOrdersLeave()
        Using Ship As New SellFactorShip
            ' 5000 less the requests of orders 1 and 2 on declaration 12345
            Assert.Equal(4997D, Ship.CottageRem("12345"))
            ' -1 is the answer for a declaration number that no ship in the sample carries.
            Assert.Equal(-1D, Ship.CottageRem("99999"))
        End Using
        Using Box As New ComboBox
            ' SetKeshtiComboBox binds the box to a ship table of its own. The test reads that
            ' table back through DataSource.
            SellFactorShip.SetKeshtiComboBox(Box)
            Dim Ships = CType(Box.DataSource, dsDoc.AccSellFactorShipDataTable)
            ' the ship with what its trucks leave of its declaration, and the empty choice
            Assert.Equal(2, Ships.Count)
            ' The ship's Keshti text carries its remainder in brackets after the name.
            Assert.Contains("(مانده", Ships.FindByID(1).Keshti)
            Assert.NotNull(Ships.FindByID(-1))
        End Using
    End Sub

    <Fact>
    Public Sub ShipIsDeletedAfterItsCottageRem()
        ' SCOPE_IDENTITY in the same batch gives the id of this insert, and the cast to bigint
        ' lets CLng read it. KalaTotalID 1, 5, 6 puts the ship on the sample's goods account.
        Dim ID As Long = CLng(Scalar("INSERT INTO AccSellFactorShip (Cottage, VaznCottage, Keshti, KalaTotalID, KalaControlID, KalaDetailID1, TarikhShoro, Description) VALUES (N'99999-T', 100, N'test', 1, 5, 6, GETDATE(), N'test'); SELECT CAST(SCOPE_IDENTITY() AS bigint)"))
        ' The Finally deletes the row even when an assertion fails. If Save already removed it,
        ' the DELETE simply finds nothing.
        Try
            Using Ship As New SellFactorShip
                Dim ds As New dsDoc
                ' this ship alone, not the sample's ship 1 as well
                Ship.FillByID(ID, ds, False, Nothing)
                Assert.Equal({ID}, ds.AccSellFactorShip.Select(Function(r) r.ID).ToArray)
            End Using
            Using Ship As New SellFactorShip
                Dim ds As New dsDoc
                ' Fill takes a row filter as text, so "ID = n" loads just the inserted ship into
                ' the dataset that Save later writes.
                Ship.Fill(ds, "ID = " & ID)
                Assert.Equal(-1D, Ship.CottageRem("99999-T"))
                ds.AccSellFactorShip(0).Delete()
                ' CloseMessages returns the messages raised during the call. An empty list means
                ' the deleted row was saved without any warning.
                Assert.Empty(DocumentsCompany.CloseMessages(Sub() Ship.Save(ds, True)))
            End Using
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AccSellFactorShip WHERE ID = " & ID)))
        Finally
            Scalar("DELETE FROM AccSellFactorShip WHERE ID = " & ID)
        End Try
    End Sub

    <Fact>
    Public Sub BuyerOfLastYearIsFoundByNationalId()
        ' These variables are passed ByRef, and FindByCodeMelli fills them when it finds the code.
        Dim Address, City, Destination, Tel, PostalCode, FinancialCode, DestCode As String
        Using Order As New SellFactor
            ' Per the test's name, a buyer known only from last year's data must still be found by
            ' national id, with that year's postal code. The second code is the sample's card
            ' 0012345678. A code nobody has returns False.
            Assert.True(Order.FindByCodeMelli("0055555555", Address, City, Destination, Tel, PostalCode, FinancialCode, DestCode))
            Assert.Equal("1111111111", PostalCode)
            Assert.True(Order.FindByCodeMelli("0012345678", Address, City, Destination, Tel, PostalCode, FinancialCode, DestCode))
            Assert.Equal("1234567890", PostalCode)
            Assert.False(Order.FindByCodeMelli("0000000001", Address, City, Destination, Tel, PostalCode, FinancialCode, DestCode))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicateTruckIsRefused()
        Using Order As New SellFactor
            ' An own id of 0 means no truck of its own, so a truck with the same date, plate,
            ' weight, pack, bill and seal as truck 1 counts as a duplicate.
            Assert.True(Order.CheckTruckDupplicate(0, New Date(2026, 7, 23), "12ع345-11", 1000D, 20, "B-100", "S1"))
            ' the truck itself (its own id) is no duplicate, nor is another truck
            Assert.False(Order.CheckTruckDupplicate(1, New Date(2026, 7, 23), "12ع345-11", 1000D, 20, "B-100", "S1"))
            Assert.False(Order.CheckTruckDupplicate(0, New Date(2026, 7, 24), "33ج999-33", 900D, 18, "B-900", "S9"))
        End Using
    End Sub

    <Fact>
    Public Sub IDListOfAQuery()
        Using Order As New SellFactor
            ' GetValueList returns the ids joined by commas. Trim takes off any surrounding
            ' brackets, so the comparison is with "1,2,3".
            Assert.Equal("1,2,3", Order.GetValueList("SELECT ID FROM AccSellFactor WHERE ID > 0 ORDER BY ID").Trim("("c, ")"c))
        End Using
    End Sub

    <Theory>
    <InlineData(AccTypes.SellFactorReportType.Trucks)>
    <InlineData(AccTypes.SellFactorReportType.LadingCard)>
    Public Sub PrintedTruckReportMarksItsTrucksPrinted(RepType As AccTypes.SellFactorReportType)
        Dim Table As New dsReports2.ViwSellFactorDetailDataTable
        ' The rows come straight from the view, in the same columns ShowReport takes, ordered by
        ' truck date.
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ViwSellFactorDetail WHERE ID = 1 ORDER BY TruckDate", SharedData.MainConnection.ConnectionString)
            da.Fill(Table)
        End Using
        ' Order 1 has two trucks, so a count of 2 after printing means each of them was marked.
        Assert.Equal(2, Table.Count)
        Try
            Dim Options As New PrinterOptions
            ' Printing to the printer for all pages, rather than only previewing, is the case this
            ' test expects to mark the trucks.
            Options.rbPrintOn.IsChecked = True
            Options.rbPrintAll.IsChecked = True
            Using Print As New SellFactorPrint
                DocumentsCompany.CloseMessages(Sub() Print.ShowReport("خودروها", Table, Options, "", 0, True, "", RepType, "", ""))
            End Using
            ' Bit 1 of Flags is the printed mark. The mask leaves any other bits out of the count.
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM AccSellFactorTrucks WHERE SellFactorID = 1 AND (Flags & 1) = 1")))
        Finally
            ' Both Flags and ReportDate are reset, so later tests see order 1's trucks as never
            ' printed.
            Scalar("UPDATE AccSellFactorTrucks SET Flags = 0, ReportDate = NULL WHERE SellFactorID = 1")
        End Try
    End Sub

    <Fact>
    Public Sub ResetPrintStatusUnmarksTheTrucks()
        ' Both trucks are marked printed first, so the unmarking has something to undo.
        Scalar("UPDATE AccSellFactorTrucks SET Flags = 1 WHERE SellFactorID = 1")
        Try
            Dim Table As New dsReports2.ViwSellFactorDetailDataTable
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ViwSellFactorDetail WHERE ID = 1 ORDER BY TruckDate", SharedData.MainConnection.ConnectionString)
                da.Fill(Table)
            End Using
            ' Passing True here is the reset case. The rows passed in are updated in memory as
            ' well as in the table, which the next two asserts check.
            DocumentsCompany.CloseMessages(Sub() SellFactor.SetPrintStatus(Table.ToArray, True))
            ' the list's trucks are unmarked as the database's are
            Assert.All(Table, Sub(r) Assert.Equal(0, r.Flags And dsReports2.ViwSellFactorDetailBit.PrintStatus))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AccSellFactorTrucks WHERE SellFactorID = 1 AND (Flags & 1) = 1")))
        Finally
            Scalar("UPDATE AccSellFactorTrucks SET Flags = 0, ReportDate = NULL WHERE SellFactorID = 1")
        End Try
    End Sub

    <Fact>
    Public Sub OrderListPreviewShowsTheOrders()
        Dim Table As New dsReports2.ViwAccSellFactorDataTable
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ViwAccSellFactor ORDER BY Number", SharedData.MainConnection.ConnectionString)
            da.Fill(Table)
        End Using
        Dim Options As New PrinterOptions
        ' A5Landscape is expected to become paper size A5 with landscape orientation on the
        ' Crystal report.
        Options.Paper = PrinterOptions.PaperType.A5Landscape
        Using Print As New SellFactorPrint
            ' With no print choice ticked on Options, ShowReport only loads the report into the
            ' form's viewer, which the test then inspects.
            Print.ShowReport("سفارشات", Table, Options, "", 0, False, "", AccTypes.SellFactorReportType.Normal, "", "")
            Dim Viewer = Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer2")
            Dim Report = CType(Viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            Assert.NotNull(Report)
            Assert.Equal(3, Table.Count)
            ' on the paper chosen
            Assert.Equal(CrystalDecisions.Shared.PaperSize.PaperA5, Report.PrintOptions.PaperSize)
            Assert.Equal(CrystalDecisions.Shared.PaperOrientation.Landscape, Report.PrintOptions.PaperOrientation)
        End Using
    End Sub

    <Fact>
    Public Sub PrintedOrderListEndsWithoutAMessage()
        Dim Table As New dsReports2.ViwAccSellFactorDataTable
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ViwAccSellFactor ORDER BY Number", SharedData.MainConnection.ConnectionString)
            da.Fill(Table)
        End Using
        Dim Options As New PrinterOptions
        Options.rbPrintOn.IsChecked = True
        Options.rbPrintAll.IsChecked = True
        Using Print As New SellFactorPrint
            ' only a truck list marks (and says so); an order list has no trucks to mark
            Assert.Empty(DocumentsCompany.CloseMessages(Sub() Print.ShowReport("سفارشات", Table, Options, "", 0, False, "", AccTypes.SellFactorReportType.Normal, "", "")))
        End Using
    End Sub

    <Fact>
    Public Sub OrderFileIsMailedToTheGoodsAddress()
        ' The folder is emptied first, so the single .haef file counted later can only come from
        ' this run.
        Dim Folder As String = SampleCompany.TempFile("accwin-order-mail")
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "New Changes"))
        ' the file every file type looks for beside the program, as the build ships it
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(SellFactor).Assembly.Location), "New Changes", "OrderToEmani.mdb"), IO.Path.Combine(Folder, "New Changes", "OrderToEmani.mdb"))
        ' ACC_MAIL_DIR, when set, replaces the Mail folder under the user profile. Mails are
        ' counted before the send, so only a new file raises the count.
        Dim MailDir As String = If(Environment.GetEnvironmentVariable("ACC_MAIL_DIR"), IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Mail"))
        IO.Directory.CreateDirectory(MailDir)
        Dim Before As Integer = IO.Directory.GetFiles(MailDir, "*.eml").Length
        ' The goods' WareAddress holds a label, then a comma, then the mail address the order file
        ' is sent to.
        Scalar("UPDATE AccWarehouseInfo SET WareAddress = N'W1,orders@partner.example' WHERE [Type] = -1 AND TotalID = 1 AND ControlID = 5 AND DetailID1 = 6")
        ' The account and warehouse lists are reloaded after the direct UPDATE, so
        ' SendAddressEmails sees the new address rather than the cached one.
        Accounts.LoadAccList(SharedData.dsoAccounts, SharedData.MainConnection)
        SharedData.daWarehouseInfo.Fill(SharedData.dsoAccounts.AccWarehouseInfo)
        Try
            Using Order As New SellFactor
                ' The copied mdb sits under this folder, and the .haef file is written into it
                ' (checked below).
                Order.ApplicationStartupPath = Folder
                DocumentsCompany.CloseMessages(Sub() Order.SendAddressEmails(1))
            End Using
            Dim Mails = IO.Directory.GetFiles(MailDir, "*.eml")
            Assert.Equal(Before + 1, Mails.Length)
            ' The newest .eml by write time is taken as the one this send produced.
            Dim Mail As String = IO.File.ReadAllText(Mails.OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last)
            Assert.Contains("orders@partner.example", Mail)
            ' the order file (.haef) goes as the mail's attachment
            Assert.Contains("application/octet-stream; name=", Mail)
            Assert.Single(IO.Directory.GetFiles(Folder, "*.haef"))
            ' both live orders of the rice are marked sent
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM AccSellFactor WHERE PrintCount > 0")))
        Finally
            ' The Finally puts the address back, clears PrintCount and SendDate on every order,
            ' and reloads the account, warehouse and person lists, so later tests start from the
            ' sample.
            Scalar("UPDATE AccWarehouseInfo SET WareAddress = N'قفسه الف' WHERE [Type] = -1 AND TotalID = 1 AND ControlID = 5 AND DetailID1 = 6")
            Scalar("UPDATE AccSellFactor SET PrintCount = 0, SendDate = NULL WHERE ID > 0")
            Accounts.LoadAccList(SharedData.dsoAccounts, SharedData.MainConnection, True)
            SharedData.daWarehouseInfo.Fill(SharedData.dsoAccounts.AccWarehouseInfo)
            SharedData.daPersonInfo.Fill(SharedData.dsoAccounts.AccPersonInfo)
        End Try
    End Sub

    <Fact>
    Public Sub OrderOpenedWithItsLockIsLockedForOthers()
        Using Editor As New SellFactor, Other As New SellFactor
            Dim ds As New dsDoc
            ' The third argument opens order 2 with its lock, so a second SellFactor instance sees
            ' it as locked while order 1 stays free.
            Editor.FillByID(2, ds, True)
            Assert.Equal(1, ds.AccSellFactor.Count)
            Assert.Equal(2, ds.AccSellFactor(0).Number)
            Assert.True(Other.IsLocked(2))
            Assert.False(Other.IsLocked(1))
            ' Clear gives up the lock that the editor took.
            Editor.Clear()
            Assert.False(Other.IsLocked(2))
        End Using
    End Sub

    <Fact>
    Public Sub TrucksOfAFilterFillTheTruckList()
        Using Order As New SellFactor
            Dim ds As New dsDoc
            ' The filter is applied to the trucks view. Order 1's two trucks fill
            ' AccSellFactorTrucksView.
            Order.FillTrucksByFilter("SellFactorID = 1", ds)
            Assert.Equal(2, ds.AccSellFactorTrucksView.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CardNamesAreSavedInStandardForm()
        ' card 1's name written with the Arabic yeh; the sample's cards have no NameNoSpace
        Scalar("UPDATE MelliCards SET Name = N'حس" & ChrW(&H64A) & "ن' WHERE MelliCode = N'0012345678'")
        Try
            ' The Arabic yeh (U+064A) in a card name is expected to be rewritten as the Persian
            ' yeh (U+06CC).
            SellFactor.AppStandardTexts()
            Assert.Equal("حس" & ChrW(&H6CC) & "ن", CStr(Scalar("SELECT Name FROM MelliCards WHERE MelliCode = N'0012345678'")))
        Finally
            Scalar("UPDATE MelliCards SET Name = N'حسن' WHERE MelliCode = N'0012345678'")
        End Try
    End Sub

    <Fact>
    Public Sub PermitListLeavesWhatItsOrdersTake()
        ' a permit of 3000 in warehouse form 3 (number 2); order 1 (2 t) is loaded on it
        Dim ID As Long = CLng(Scalar("INSERT INTO AccWarehouseDetails (WarehouseID, OrderTotalID, OrderControlID, OrderDetailID1, SFMojavez, SFTonaj, SFAfzayesh1, SFSarak) " &
                                     "VALUES (3, 1, 5, 6, N'M-77', 3000, 3000, N'0'); SELECT CAST(SCOPE_IDENTITY() AS bigint)"))
        Try
            ' Linking order 1 to the new permit through WareOrderID is what makes its request
            ' count against the permit.
            Scalar("UPDATE AccSellFactor SET WareOrderID = " & ID & " WHERE ID = 1")
            Dim dt As New dsTemp.AnbarSelectDataTable
            Using Order As New SellFactor
                Assert.True(Order.FillAnbarSelect(dt, Nothing, New Date(2027, 1, 1), New Date(2026, 1, 1), 0, True))
            End Using
            Assert.Equal(1, dt.Count)
            ' Worked number: 3000 on the permit less order 1's request of 2 leaves 2998.
            Assert.Equal(2998D, dt(0).RemTonaj)
            ' SharayetFarush carries the number 2 of warehouse form 3, as set up above.
            Assert.Equal("2", dt(0).SharayetFarush)
        Finally
            ' The order is unlinked before the permit row is deleted, both in one batch.
            Scalar("UPDATE AccSellFactor SET WareOrderID = 0 WHERE ID = 1; DELETE FROM AccWarehouseDetails WHERE ID = " & ID)
        End Try
    End Sub

    <Fact>
    Public Sub OrderIsDeletedWithItsTrucks()
        ' Order 99 is inserted confirmed (ControlA 1), with the sample's goods, buyer and seller
        ' accounts.
        Dim ID As Long = CLng(Scalar("INSERT INTO AccSellFactor (Number, [Type], OrderDate, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, BuyerTotalID, BuyerControlID, BuyerDetailID1, BuyerDetailID2, " &
                                     "SellerTotalID, SellerControlID, SellerDetailID1, SellerDetailID2, Request, SellPrice, BuyPrice, ControlA, ControlB, ControlC, ControlD) " &
                                     "VALUES (99, 0, GETDATE(), 1, 5, 6, 0, 1, 3, 3, 0, 2, 6, 4, 0, 1, 1, 1, 1, 0, 0, 0); SELECT CAST(SCOPE_IDENTITY() AS bigint)"))
        Try
            ' One truck is enough to show that DeleteFull removes both the order and its trucks.
            Scalar("INSERT INTO AccSellFactorTrucks (SellFactorID, [Date], TruckNo, Weigh, Pack) VALUES (" & ID & ", GETDATE(), N'99الف999', 10, 1)")
            Using Order As New SellFactor
                Assert.True(Order.DeleteFull(ID))
            End Using
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AccSellFactor WHERE ID = " & ID)))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AccSellFactorTrucks WHERE SellFactorID = " & ID)))
        Finally
            ' Anything DeleteFull left behind is removed, trucks first and then their order.
            Scalar("DELETE FROM AccSellFactorTrucks WHERE SellFactorID = " & ID & "; DELETE FROM AccSellFactor WHERE ID = " & ID)
        End Try
    End Sub
End Class
