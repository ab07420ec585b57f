Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData

''' <summary>
''' The sample company with a tax service stand-in of its own: TAXSERVICE_DIR is set to a new folder
''' before the tax class is first called (the stand-in reads it once a process).
''' </summary>
Public Class TaxCompany
    Inherits SampleCompany
    Implements IDisposable

    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "taxservice-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        ' xUnit builds this fixture before the class's first test, so the variable is set before
        ' Tools.Tax is first called. That holds only if nothing earlier in the process read it.
        Environment.SetEnvironmentVariable("TAXSERVICE_DIR", Folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The folder is removed only when it exists, so a run that never created it ends without
        ' error.
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
    End Sub
End Class

''' <summary>
''' The tax jobs: the sample's sales invoices sent through Tools.Tax as the README shows,
''' their ids written back and logged by Factor, the service's status asked for, a refusal shown.
''' Sales 1 (ID 2): 500 kg rice x 45,000; sales 2 (ID 3): 200 kg rice + 50 kg oil, 500,000 off.
''' </summary>
Public Class TaxTests
    Implements IClassFixture(Of TaxCompany)

    ''' <summary>
    ''' The same memory id goes into the Tax constructor and into GenerateTaxId, so the tax ids
    ''' match the sender.
    ''' </summary>
    Private Const MemoryID As String = "A1B2C3"
    ' A plain key: a key stored with the MMABO prefix reads as "" here by design.
    Private Const PrivateKey As String = "TaxTestsKey"

    Private Shared Function Query(ByVal Sql As String, ByVal ID As Long) As DataTable
        Using Conn = PublicValues.GetConnection(60), Com As New SqlClient.SqlCommand(Sql, Conn)
            Com.Parameters.AddWithValue("@ID", ID)
            Dim Table As New DataTable
            Conn.Open()
            Table.Load(Com.ExecuteReader())
            Return Table
        End Using
    End Function

    Private Shared Sub Execute(ByVal Sql As String, ByVal ID As Long)
        Using Conn = PublicValues.GetConnection(60), Com As New SqlClient.SqlCommand(Sql, Conn)
            Com.Parameters.AddWithValue("@ID", ID)
            Conn.Open()
            Com.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>A sales invoice of the sample as the tax class takes it: its header row (Selected) and its lines.</summary>
    Private Shared Function Invoice(ByVal Tax As Tools.Tax, ByVal ID As Long) As dsTax
        Dim ds As New dsTax
        ' The LEFT JOIN keeps invoices whose person has no type-2 info row; ISNULL then gives
        ' MelliCode as ''.
        Dim f As DataRow = Query("SELECT f.Number, f.[Date], f.DatePer, f.PersonName, f.PersonCodePosti, f.Discont, ISNULL(p.MelliCode, N'') AS MelliCode " &
                                 "FROM AccFactor f LEFT JOIN AccPersonInfo p ON p.[Type] = 2 AND p.AccID = f.PersonDetailID1 WHERE f.ID = @ID", ID).Rows(0)
        Dim h As dsTax.FactorHeaderRow = ds.FactorHeader.NewFactorHeaderRow
        ' Every column is given a value first, because typed row properties throw on DBNull.
        ' Without this, the += on the totals further down would fail.
        For Each c As DataColumn In ds.FactorHeader.Columns
            h(c) = If(c.DataType Is GetType(String), CObj(""), If(c.DataType Is GetType(Date), CObj(Now), Activator.CreateInstance(c.DataType)))
        Next
        Dim Issued As Date = CDate(f("Date"))
        h.Selected = True
        h.ID = ID
        h.Number = CInt(f("Number"))
        h.Inno = h.Number.ToString
        h._Date = Issued
        h.CreateDate = Issued
        h.DatePer = f("DatePer").ToString
        ' Milliseconds since the Unix epoch, taken from UTC. For example, 1970-01-01 00:00:01 UTC
        ' gives 1000.
        h.Indatim = CLng((Issued.ToUniversalTime - New Date(1970, 1, 1)).TotalMilliseconds)
        h.Indati2m = h.Indatim
        h.Taxid = Tax.GenerateTaxId(MemoryID, CInt(ID), Issued)
        h.Ins = Tools.Tax.InsStatus.InsMain
        h.Inty = 1
        h.Inp = 1
        h.Setm = 1
        h.Tins = SharedData.AppConfig.Company.FinancialCode
        h.Tob = 1
        h.Bid = f("MelliCode").ToString
        h.Bpc = f("PersonCodePosti").ToString
        h.PersonTitle = f("PersonName").ToString
        ds.FactorHeader.AddFactorHeaderRow(h)
        For Each d As DataRow In Query("SELECT d.Request, d.NetPrice, d.TotalPrice, ISNULL(d.Maliat, 0) AS Maliat, d.Description, w.BarCode " &
                                       "FROM AccFactorDetail d LEFT JOIN AccWarehouseInfo w ON w.[Type] = -1 AND w.TotalID = d.OrderTotalID AND w.ControlID = d.OrderControlID " &
                                       "AND w.DetailID1 = d.OrderDetailID1 AND w.DetailID2 = d.OrderDetailID2 WHERE d.FactorID = @ID ORDER BY d.ShowOrder", ID).Rows
            Dim b As dsTax.FactorBodyRow = ds.FactorBody.NewFactorBodyRow
            For Each c As DataColumn In ds.FactorBody.Columns
                ' Each body row is defaulted column by column, for the same DBNull reason as the
                ' header.
                b(c) = If(c.DataType Is GetType(String), CObj(""), Activator.CreateInstance(c.DataType))
            Next
            b.HeaderID = ID
            b.Sstid = d("BarCode").ToString
            b.Sstt = d("Description").ToString
            b.Am = CDec(d("Request"))
            b.Fee = CDec(d("NetPrice"))
            ' A line has no discount of its own: Adis equals Prdis, and Tsstam adds the line's tax
            ' to it.
            b.Prdis = CDec(d("TotalPrice"))
            b.Adis = b.Prdis
            b.Vam = CDec(d("Maliat"))
            b.Tsstam = b.Adis + b.Vam
            ds.FactorBody.AddFactorBodyRow(b)
            h.TprdisTotalPrice += b.Prdis
            h.TvamMaliatAfzodeh += b.Vam
        Next
        h.TdisDiscont = CDec(f("Discont"))
        ' Worked number: lines of 9,000,000 and 1,000,000 with 500,000 off give Tadis 9,500,000.
        ' TbillPaid is Tadis plus the summed tax.
        h.Tadis = h.TprdisTotalPrice - h.TdisDiscont
        h.TbillPaid = h.Tadis + h.TvamMaliatAfzodeh
        Return ds
    End Function

    ''' <summary>Puts the sample back: no log of the invoice, no tax ids on it.</summary>
    Private Shared Sub Restore(ByVal ID As Long)
        ' TaxResults goes first because its subquery finds the ReferenceNumber through the header
        ' rows. Once those are deleted, the subquery would match nothing.
        Execute("DELETE FROM TaxResults WHERE ReferenceNumber IN (SELECT ReferenceNumber FROM TaxFactorHeader WHERE ID = @ID)", ID)
        Execute("DELETE FROM TaxFactorBody WHERE HeaderID = @ID", ID)
        Execute("DELETE FROM TaxFactorHeader WHERE ID = @ID", ID)
        ' The invoice's UID and TaxUID go back to the empty Guid, and its tax fields are cleared.
        Execute("UPDATE AccFactor SET UID = '00000000-0000-0000-0000-000000000000', TaxUID = '00000000-0000-0000-0000-000000000000', TaxIns = 0, Taxid = N'', Irtaxid = N'' WHERE ID = @ID", ID)
    End Sub

    <Fact>
    Public Sub SentInvoiceGetsItsIdsWrittenBackAndLogged()
        Dim Tax As New Tools.Tax(MemoryID, PrivateKey, "", False, "")
        Dim ds As dsTax = Invoice(Tax, 3)
        Dim Header As dsTax.FactorHeaderRow = ds.FactorHeader(0)
        Dim Sent As Integer
        ' Sent counts the invoices sent. The one Selected header gives 1.
        Assert.Empty(DocumentsCompany.CloseMessages(Sub() Sent = Tax.SendInvoicesByTable(ds)))
        Assert.Equal(1, Sent)
        ' SendInvoicesByTable writes the UID and ReferenceNumber back into the header row passed
        ' in.
        Assert.NotEqual(Guid.Empty, Header.UID)
        Assert.NotEqual(Guid.Empty, Header.ReferenceNumber)
        Try
            Using Data As New Factor
                ' UpdateUID stores the ids on invoice 3. GetTaxUIDByID then returns the
                ' ReferenceNumber.
                Assert.True(Data.UpdateUID(3, Header.UID, Header.ReferenceNumber, Header.Ins, Header.Taxid, Header.Irtaxid))
                Assert.Equal(Header.ReferenceNumber, Data.GetTaxUIDByID(3))
                ' SaveLog writes the header and its lines. LoadLog reads them back by invoice id.
                Assert.True(Data.SaveLog(Header))
                Dim Log As New dsTax
                Assert.True(Data.LoadLog(Log, 3))
                Assert.Equal(Header.UID, Log.TaxFactorHeader.Single.UID)
                Assert.Equal(Header.Taxid, Log.TaxFactorHeader.Single.Taxid)
                ' Sales 2 has a rice line and an oil line. The barcodes are sorted, so line order
                ' does not matter.
                Assert.Equal({"6260000000011", "6260000000028"}, Log.TaxFactorBody.Select(Function(b) b.Sstid).OrderBy(Function(s) s).ToArray)
            End Using
        Finally
            Restore(3)
        End Try
    End Sub

    <Fact>
    Public Sub InquiryGivesTheServiceStatusOfASentInvoice()
        Dim Tax As New Tools.Tax(MemoryID, PrivateKey, "", False, "")
        Dim ds As dsTax = Invoice(Tax, 2)
        Dim Header As dsTax.FactorHeaderRow = ds.FactorHeader(0)
        Assert.Empty(DocumentsCompany.CloseMessages(Sub() Tax.SendInvoicesByTable(ds)))
        ' The inquiry takes the reference id as text and answers with one Results row for this
        ' invoice.
        Dim Status As dsTax = Tax.InquiryByReferenceId(Header.ReferenceNumber.ToString)
        Dim Result As dsTax.ResultsRow = Status.Results.Single
        Assert.Equal("SUCCESS", Result.Status.Trim)
        Assert.Equal(Header.UID, Result.UID)
        Assert.NotEqual(Guid.Empty, Result.ConfirmationReferenceId)
        ' Logged with the answer, the invoice counts as sent.
        Try
            ' AddTables puts the inquiry results into the invoice's dataset, so SaveLog stores
            ' them with the header. TaxSendSuccess then reads the invoice as sent.
            Tools.Tax.AddTables(ds, Status.Results)
            Using Data As New Factor
                Assert.True(Data.SaveLog(Header))
                Assert.True(Data.TaxSendSuccess(2))
            End Using
        Finally
            Restore(2)
        End Try
    End Sub

    <Fact>
    Public Sub InvoiceWithoutTaxidIsRefusedWithTheServiceError()
        Dim Tax As New Tools.Tax(MemoryID, PrivateKey, "", False, "")
        Dim ds As dsTax = Invoice(Tax, 2)
        Dim Header As dsTax.FactorHeaderRow = ds.FactorHeader(0)
        ' With Taxid blank, the send is refused with a single message, and the header never gets a
        ' UID.
        Header.Taxid = ""
        Dim Messages As List(Of String) = DocumentsCompany.CloseMessages(Sub() Tax.SendInvoicesByTable(ds))
        Assert.Contains("PKT-02", Assert.Single(Messages))
        Assert.Equal(Guid.Empty, Header.UID)
    End Sub

    <Fact>
    Public Sub LineWithoutGoodsIdFailsAtTheServiceWithItsError()
        ' The service takes the invoice (it gets its ids) and fails it when it checks the lines.
        Dim Tax As New Tools.Tax(MemoryID, PrivateKey, "", False, "")
        Dim ds As dsTax = Invoice(Tax, 3)
        ' The second shown line loses its goods id. The send itself still raises no message.
        ds.FactorBody(1).Sstid = ""
        Assert.Empty(DocumentsCompany.CloseMessages(Sub() Tax.SendInvoicesByTable(ds)))
        Assert.NotEqual(Guid.Empty, ds.FactorHeader(0).UID)
        ' Only the result rows of the service's error type are kept, and then searched for the
        ' line check's code.
        Dim Errors = Tax.InquiryByReferenceId(ds.FactorHeader(0).ReferenceNumber.ToString).Results.Where(Function(r) r.Type = "خطا")
        Assert.Contains(Errors, Function(r) r.code = "BDY-02" AndAlso r.msg.Contains("Sstid") AndAlso r.Status.Trim = "FAILED")
    End Sub
End Class
