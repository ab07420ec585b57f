' Builds an order exchange file from sell-invoice rows and emails it. CreateAndEmailFile copies
' each ViwAccSellFactor row into a new dsExchange Order table. ProcessOrderFile then normalises
' that table in place: it splits addresses, truncates names and descriptions, derives Period and
' MGoodNo, and sets RowError. SaveAddressToFile writes the table either as Deflate-compressed XML
' (type 1) or into a copy of a Jet .mdb template (types 2 to 4). The file is emailed, and the
' converted invoices are marked through SetPrintStatusBar, only when SaveAddressToFile reports at
' least one written row.
Imports AccWinData
Imports AccWinData.dsReports2
Imports AccWinData.dsReports2TableAdapters
Imports System.Data.OleDb
Imports AccWinData.dsAccounts
Imports AccWin.AccTools
Imports AccWin.AccTools.SharedData
Imports FenletorLib

Partial Public Class SellFactor
    Implements IDisposable

    ''' <summary>
    ''' Returns the number of rows written, or -1 when the old file cannot be deleted or the
    ''' template database is missing. FileType 2, 3 and 4 each pick a template that is copied to
    ''' FileNamePath and filled with one INSERT per row; any other value takes the XML branch. A
    ''' database error inside the loop is not caught here, so it propagates to the caller after
    ''' Finally closes the connection.
    ''' </summary>
    Private Function SaveAddressToFile(ByRef dtTable As dsExchange.OrderDataTable, ByVal FileNamePath As String, ByVal FileType As Integer) As Integer
        Dim FileRowNumber As Integer = 0
        Dim shTable As New ShahrDataTable
        ' The existing target is removed so the template copy below starts from a fresh file; a
        ' failure is reported and the method ends with -1.
        If IO.File.Exists(FileNamePath) Then
            Try
                IO.File.Delete(FileNamePath)
            Catch ex As Exception
                AccTools.Common.ReportErrors(ex, "", True)
                azExceptionShow.Show(ex, String.Empty, "خطا در حذف فایل" & vbCrLf & FileNamePath)
                Return -1
            End Try
        End If

        If FileType > 1 Then
            Dim orgFileName = String.Empty
            If FileType = 2 Then
                orgFileName = Application.StartupPath & "\New Changes\OrderToEmaniMCT.mdb"
            ElseIf FileType = 3 Then
                orgFileName = Application.StartupPath & "\New Changes\OrderMSCK.mdb"
                ' For type 3 the city list comes from Shahr.xml beside the executable; without
                ' that file shTable stays empty, no city is found and CityCode and OstanCode are
                ' written as 0.
                If IO.File.Exists(Application.StartupPath & "/Shahr.xml") Then
                    shTable.ReadXml(Application.StartupPath & "/Shahr.xml")
                End If
            ElseIf FileType = 4 Then
                orgFileName = Application.StartupPath & "\New Changes\HavSndMCT.mdb"
            End If
            If IO.File.Exists(orgFileName) Then
                ' The target was deleted above, so the copy normally runs.
                If IO.File.Exists(FileNamePath) = False Then
                    IO.File.Copy(orgFileName, FileNamePath)
                End If
            Else
                azMsgBox.Show("فایل زیر وجود ندارد. برای راهنمایی با پشتیبانی ارتباط بگیرید." & vbCrLf & orgFileName)
                Return -1
            End If

            Dim dbDaF As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileNamePath)


            ' The shared adapter is created on first use and rebound to this file's connection, so
            ' afterwards it points at the most recently written database.
            If OrderTableAdapter Is Nothing Then OrderTableAdapter = New OrderToEmaniDataSetTableAdapters.orderTableAdapter

            OrderTableAdapter.ClearBeforeFill = True
            OrderTableAdapter.daConnection = dbDaF
            Dim CmdDaf As New OleDbCommand(String.Empty, dbDaF)

            Dim ShListRow As dsAccounts.ShahrRow
            Try
                dbDaF.Open()
                If FileType = 4 Then
                    ' The template table is emptied first so the file holds only this batch; type
                    ' 4 uses the Send table, types 2 and 3 the Order table.
                    CmdDaf.CommandText = "Delete from [Send]"
                Else
                    CmdDaf.CommandText = "Delete from [Order]"
                End If
                CmdDaf.ExecuteNonQuery()

                For Each OrdRow As dsExchange.OrderRow In dtTable
                    ' Selected is cleared before the insert and set to True only after
                    ' ExecuteNonQuery succeeds, so a row that fails keeps False.
                    OrdRow.Selected = False
                    If OrdRow.Address.Length < 1 Then OrdRow.Address = "نامشخص"
                    Dim Tel = OrdRow.Tel
                    ' Phone is capped at 50 characters: a longer value starting with 0 loses the 0
                    ' first, then any excess is cut, e.g. 52 characters become 51, then 50. A
                    ' blank phone becomes "021".
                    If Tel.Length > 50 AndAlso Tel.StartsWith("0") Then Tel = Tel.Substring(1)
                    If Tel.Length > 50 Then
                        OrdRow.Tel = Tel.Substring(0, 50)
                    Else
                        OrdRow.Tel = Tel
                        If OrdRow.Tel.Trim.Length = 0 Then OrdRow.Tel = "021"
                    End If

                    CmdDaf.Parameters.Clear()
                    If FileType = 2 Then
                        ' Numeric fields are concatenated into the SQL with "/" replaced by ".",
                        ' so a value rendered as 12/5 reaches Jet as 12.5. Text fields use
                        ' positional ? markers; OleDb binds them by order, not by name, so the
                        ' AddWithValue calls must follow the ? order.
                        CmdDaf.CommandText = "INSERT INTO [Order](REF,Weight,add1,add2," & _
                            "Reciver,Trl,KalaName,Price,Period,Tozih, meli, postcode, tel) " & _
                            "Values(" & OrdRow.BuyerRef & "," & _
                            OrdRow.Request.ToString.Replace("/", ".") & ",?,?,?," & _
                            OrdRow.Trl & ",?," & _
                            OrdRow.BuyPrice.ToString.Replace("/", ".") & "," & _
                            OrdRow.Period.ToString.Replace("/", ".") & ",?,?,?,?)"
                        CmdDaf.Parameters.AddWithValue("@add1", OrdRow.Add1)
                        CmdDaf.Parameters.AddWithValue("@add2", OrdRow.Add2)
                        CmdDaf.Parameters.AddWithValue("@Reciver", OrdRow.Destination50)
                        CmdDaf.Parameters.AddWithValue("@KalaName", OrdRow.OrderName)
                        CmdDaf.Parameters.AddWithValue("@Tozih", OrdRow.Description)
                        CmdDaf.Parameters.AddWithValue("@meli", OrdRow.Meli.Trim)
                        CmdDaf.Parameters.AddWithValue("@postcode", OrdRow.PostalCode.Trim)
                        CmdDaf.Parameters.AddWithValue("@tel", OrdRow.Tel.Trim)
                    ElseIf FileType = 3 Then
                        ' Type 3 applies a second, 10-character phone limit to the already capped
                        ' value, e.g. an 11-character number starting with 0 loses that 0 and fits
                        ' exactly.
                        Tel = OrdRow.Tel
                        If Tel.Length > 10 AndAlso Tel.StartsWith("0") Then Tel = Tel.Substring(1)
                        If Tel.Length > 10 Then
                            OrdRow.Tel = Tel.Substring(0, 10)
                        Else
                            OrdRow.Tel = Tel
                            If OrdRow.Tel.Trim.Length = 0 Then OrdRow.Tel = "021"
                        End If

                        Dim CityCode As Integer = 0
                        Dim OstanCode As Integer = 0
                        ShListRow = shTable.FindByFullName(OrdRow.City)
                        If Not ShListRow Is Nothing Then
                            CityCode = ShListRow.Code
                            ' OstanCode is the first two digits of CityCode when CityCode is above
                            ' 10, e.g. 2315 gives 23; codes of 10 or less leave it 0.
                            If CityCode > 10 Then
                                OstanCode = Integer.Parse(CityCode.ToString.Substring(0, 2))
                            End If
                        End If

                        ' The seven ? markers take Add1, Add2, Tel, FactName, Meli, zipcode and
                        ' UniqueId in that order, matching the parameter calls below.
                        CmdDaf.CommandText = "INSERT INTO [Order](GoodNo,CustCode,OrderNo,OrderRow,Weight,Add1,Add2,Tel,Sin,Dob, " & _
                            "Trl, REF,FactName, Meli, CityCode, OstanCode, zipcode, UniqueId) " & _
                            "Values(" & OrdRow.MGoodNo & "," & _
                            OrdRow.MCustCode & "," & OrdRow.MOrderNo & "," & OrdRow.MOrderRow & "," & _
                            OrdRow.Request.ToString.Replace("/", ".") & ",?,?,?," & _
                            OrdRow.Msin & "," & OrdRow.Mdob & "," & OrdRow.Trl & "," & OrdRow.BuyerRef & ",?,?," & _
                            CityCode & "," & OstanCode & ",?,?)"
                        CmdDaf.Parameters.AddWithValue("@Add1", OrdRow.Add1.Trim)
                        CmdDaf.Parameters.AddWithValue("@Add2", OrdRow.Add2)
                        CmdDaf.Parameters.AddWithValue("@Tel", OrdRow.Tel)
                        CmdDaf.Parameters.AddWithValue("@FactName", OrdRow.Destination50)
                        CmdDaf.Parameters.AddWithValue("@Meli", OrdRow.Meli.Trim)
                        CmdDaf.Parameters.AddWithValue("@zipcode", OrdRow.PostalCode.Trim)
                        CmdDaf.Parameters.AddWithValue("@UniqueId", OrdRow.DestCode.Trim)

                    ElseIf FileType = 4 Then
                        ' Trail2 always receives an empty string here.
                        Dim KarshenasMasol As String = String.Empty
                        ' An empty CustCode is replaced by a single space before it is inserted.
                        If OrdRow.CustCode = String.Empty Then OrdRow.CustCode = " "

                        ' Eight ? markers, bound in order from recivename to JahadYektaCode by the
                        ' calls below.
                        CmdDaf.CommandText = "INSERT INTO [Send](hamlcode,havcode,weight,trail,recivename,address, cust_code, Trail2, meli, CodePosti, receivertel, JahadYektaCode) " & _
                            "Values(" & OrdRow.HAMLcode & "," & OrdRow.BuyerRef & "," & _
                            OrdRow.Request.ToString.Replace("/", ".") & "," & OrdRow.Trl & ",?,?,?,?,?,?,?,?)"
                        CmdDaf.Parameters.AddWithValue("@recivename", OrdRow.DestinationBandar)
                        CmdDaf.Parameters.AddWithValue("@address", OrdRow.AddressBandar)
                        CmdDaf.Parameters.AddWithValue("@cust_code", OrdRow.CustCode)
                        CmdDaf.Parameters.AddWithValue("@Trail2", KarshenasMasol)
                        CmdDaf.Parameters.AddWithValue("@meli", OrdRow.Meli.Trim)
                        CmdDaf.Parameters.AddWithValue("@CodePosti", OrdRow.PostalCode)
                        CmdDaf.Parameters.AddWithValue("@receivertel", OrdRow.Tel)
                        CmdDaf.Parameters.AddWithValue("@JahadYektaCode", OrdRow.DestCode)

                    End If

                    ' No transaction is used, so rows inserted before a failing one remain in the
                    ' file.
                    CmdDaf.ExecuteNonQuery()

                    OrdRow.Selected = True
                    FileRowNumber += 1
                Next
            Finally
                dbDaF.Close()
            End Try

        Else
            'Save to XML
            Dim xmlRow As New dsExchange.XML2DataTable
            For Each ordRow In dtTable
                ' Date text longer than 8 characters is shortened to a two-digit year: a
                ' yyyy/mm/dd form loses its first two characters, and any other form loses
                ' characters 6 and 7 (ab/cd/efgh becomes ab/cd/gh). CDate then parses it with the
                ' current culture.
                Dim orderDate = CStr(ordRow.OrderDate)
                If orderDate.Length > 8 Then
                    If orderDate.IndexOf("/") = 4 Then
                        orderDate = orderDate.Substring(2)
                    Else
                        orderDate = orderDate.Substring(0, 6) & orderDate.Substring(8)
                    End If
                End If
                xmlRow.AddXML2Row(ordRow.Number, CDate(orderDate), ordRow.OrderName, _
                                  ordRow.Type, ordRow.Source, ordRow.BuyerName, ordRow.SellerName, _
                                  ordRow.Request.ToString.Replace("/", "."), _
                                  ordRow.RequestText, ordRow.BuyType, ordRow.BuyTime, _
                                  ordRow.BuyPrice.ToString.Replace("/", "."), ordRow.City, ordRow.Destination, ordRow.AddressOrig, ordRow.Description, ordRow.Trailer, ordRow.BuyerRef, ordRow.Meli.Trim, ordRow.PostalCode.Trim, ordRow.FinancialCode.Trim, ordRow.DestCode.Trim, ordRow.Tel.Trim)
                FileRowNumber += 1
            Next
            ' The XML is written first and then compressed in place, so the final file is raw
            ' Deflate data that a reader must decompress before parsing.
            xmlRow.WriteXml(FileNamePath)

            ' The file is streamed in 10000-byte chunks into a .temp file. DeflateStream is opened
            ' with leaveOpen True, so outFile is closed separately after it.
            Dim inFile As New IO.FileStream(FileNamePath, IO.FileMode.Open, IO.FileAccess.Read)
            Dim outFile As New IO.FileStream(FileNamePath & ".temp", IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)
            Dim Compress As New IO.Compression.DeflateStream(outFile, IO.Compression.CompressionMode.Compress, True)
            Dim cdata(10000) As Byte
            Dim bytesread = inFile.Read(cdata, 0, 10000)
            Do While bytesread > 0
                Compress.Write(cdata, 0, bytesread)
                bytesread = inFile.Read(cdata, 0, 10000)
            Loop
            inFile.Close()
            inFile.Dispose()
            ' Closing the compressor flushes its final block; it must happen before outFile is
            ' closed or the output is incomplete.
            Compress.Close()
            Compress.Dispose()
            outFile.Close()
            outFile.Dispose()
            ' The plain XML is replaced by the compressed temp file under the original name.
            IO.File.Delete(FileNamePath)
            IO.File.Move(FileNamePath & ".temp", FileNamePath)
        End If
        ' In the XML branch this equals the number of rows in dtTable.
        Return FileRowNumber
    End Function


    ''' <summary>
    ''' Prepares every row of dtMain in place for SaveAddressToFile, fitting texts to the target
    ''' column sizes and recording a RowError per row. It then shows a summary message when any
    ''' address, receiver name or goods name was too long. Each new RowError assignment replaces the
    ''' previous one, so a row shows only the last problem found.
    ''' </summary>
    Private Sub ProcessOrderFile(ByRef dtMain As dsExchange.OrderDataTable)
        Dim BadAddressNumber = 0
        Dim BadDestinationLength = 0
        Dim BadKalaNameLength = 0
        Dim BadDestinationIDLength = 0
        Try
            For Each OrdRow In dtMain
                ' DoEvents keeps the UI responsive during long batches.
                Application.DoEvents()
                ' Tabs and CRLF pairs are removed before splitting, so the length checks below
                ' count only the remaining characters.
                Dim Addr = OrdRow.Address.Trim.Replace(vbTab, String.Empty).Replace(vbCrLf, String.Empty)
                Dim Addr1 = Addr
                Dim Addr2 = String.Empty
                ' Splits the address into two parts of at most 75 characters, breaking at the last
                ' space within the first 75. For example, a 100-character address whose last such
                ' space is at index 60 gives Add1 = characters 0–59 and Add2 = characters from
                ' index 61. With no space the split is at 75. An Add2 still over 75 is cut and
                ' counted as bad.
                If Addr1.Length > 75 Then
                    Addr1 = Addr1.Substring(0, 75)
                    Dim PrevSpaceIndex = Addr1.LastIndexOf(" ")
                    If PrevSpaceIndex > 0 Then
                        Addr1 = Addr1.Substring(0, PrevSpaceIndex)
                        PrevSpaceIndex += 1
                    Else
                        PrevSpaceIndex = 75
                    End If
                    Addr2 = Addr.Substring(PrevSpaceIndex)
                    If Addr2.Length > 75 Then
                        Addr2 = Addr2.Substring(0, 75)
                        OrdRow.RowError = "(برای فلاح و بندر کامل میرود) طول آدرس بیش از 150 حرف است. برای ارسال به مدلل و ایمانی، اضافی حذف شد."
                        BadAddressNumber += 1
                    End If
                End If
                OrdRow.Add1 = Addr1.Trim
                OrdRow.Add2 = Addr2.Trim
                ' Empty parts become "." so the inserted text is never empty.
                If OrdRow.Add1.Length = 0 Then OrdRow.Add1 = "."
                If OrdRow.Add2.Length = 0 Then OrdRow.Add2 = "."

                ' AddressBandar keeps the whole cleaned address, cut only to its column's
                ' MaxLength; a DataColumn MaxLength of -1 means unlimited, hence the > 0 test.
                ' When it is cut, the existing RowError text is rewritten by the two Replace
                ' calls.
                Dim BandarAddr = Addr
                If dtMain.AddressBandarColumn.MaxLength > 0 AndAlso _
                    BandarAddr.Length > dtMain.AddressBandarColumn.MaxLength Then
                    BandarAddr = BandarAddr.Substring(0, dtMain.AddressBandarColumn.MaxLength)
                    OrdRow.RowError = OrdRow.RowError.Replace(" و بندر ", " ")
                    OrdRow.RowError = OrdRow.RowError.Replace("و ایمانی", "و ایمانی و بندر(طول بیش از 250) ")
                End If
                OrdRow.AddressBandar = BandarAddr.Trim

                ' Destination50 holds the trimmed receiver name cut to its column length and is
                ' used by the type 2 and 3 inserts.
                Dim Destination50 = OrdRow.Destination.Trim
                If dtMain.Destination50Column.MaxLength > 0 AndAlso _
                    Destination50.Length > dtMain.Destination50Column.MaxLength Then
                    Destination50 = Destination50.Substring(0, dtMain.Destination50Column.MaxLength)
                    OrdRow.RowError = "طول نام گیرنده بیش از " & dtMain.Destination50Column.MaxLength & " حرف است. اضافی برای ارسال به مدلل و ایمانی حذف شد."
                    BadDestinationLength += 1
                End If
                OrdRow.Destination50 = Destination50

                ' DestinationBandar is the same name cut to its own column length and is used by
                ' type 4. A name too long for both columns is counted twice in
                ' BadDestinationLength.
                Dim DestinationBandar = OrdRow.Destination.Trim
                If dtMain.DestinationBandarColumn.MaxLength > 0 AndAlso _
                    DestinationBandar.Length > dtMain.DestinationBandarColumn.MaxLength Then
                    DestinationBandar = DestinationBandar.Substring(0, dtMain.DestinationBandarColumn.MaxLength)
                    OrdRow.RowError = "طول نام گیرنده بیش از " & dtMain.DestinationBandarColumn.MaxLength & " حرف است. اضافی برای ارسال به بندر حذف شد. همچنین اضافه بر " & dtMain.Destination50Column.MaxLength & " حرف برای ارسال به مدلل و ایمانی حذف خواهد شد."
                    BadDestinationLength += 1
                End If
                OrdRow.DestinationBandar = DestinationBandar

                ' An empty receiver name is replaced by the same placeholder in all three receiver
                ' fields.
                If OrdRow.Destination.Length = 0 Then
                    OrdRow.Destination = "نامشخص"
                    OrdRow.Destination50 = "نامشخص"
                    OrdRow.DestinationBandar = "نامشخص"
                    OrdRow.RowError = "نام گیرنده خالی است."
                    BadDestinationIDLength += 1
                End If

                OrdRow.OrderName = OrdRow.OrderName.Trim
                If OrdRow.OrderName.Length > 50 Then
                    OrdRow.OrderName = OrdRow.OrderName.Substring(0, 50)
                    OrdRow.RowError = "طول نام کالا بیش از 50 حرف است. اضافی حذف شد."
                    BadKalaNameLength += 1
                End If

                ' Period is derived from BuyType: 0 gives 1, 1 gives 30 × BuyTime (BuyTime 3 gives
                ' 90), 2 gives BuyTime, and every other value gives 0. Period is written only by
                ' the type 2 insert.
                Select Case OrdRow.BuyType
                    Case 0
                        OrdRow.Period = 1
                    Case 1
                        OrdRow.Period = 30 * OrdRow.BuyTime
                    Case 2
                        OrdRow.Period = OrdRow.BuyTime
                    Case 3
                        OrdRow.Period = 0
                    Case 4
                        OrdRow.Period = 0
                    Case 6
                        OrdRow.Period = 0
                    Case 7
                        OrdRow.Period = 0
                    Case 8
                        OrdRow.Period = 0
                    Case Else
                        OrdRow.Period = 0
                End Select

                ' A null Description is made empty so Trim and Length do not fail.
                If OrdRow.IsDescriptionNull Then OrdRow.Description = String.Empty
                OrdRow.Description = OrdRow.Description.Trim
                If OrdRow.Description.Length > 100 Then
                    OrdRow.Description = OrdRow.Description.Substring(0, 100)
                    OrdRow.RowError = "طول توضیحات بیش از 100 حرف است. اضافی حذف شد."
                End If

                ' ReversNumFromStandardText runs after truncation and only on these five fields;
                ' Destination50, DestinationBandar and AddressBandar were copied earlier and do
                ' not pass through it.
                OrdRow.Add1 = Language.ReversNumFromStandardText(OrdRow.Add1)
                OrdRow.Add2 = Language.ReversNumFromStandardText(OrdRow.Add2)
                OrdRow.Destination = Language.ReversNumFromStandardText(OrdRow.Destination)
                OrdRow.OrderName = Language.ReversNumFromStandardText(OrdRow.OrderName)
                OrdRow.Description = Language.ReversNumFromStandardText(OrdRow.Description)

                ' MGoodNo comes from the barcode of the warehouse info for the row's account.
                ' TryParse writes into the property through VB's ByRef copy-back, so a non-numeric
                ' barcode leaves MGoodNo 0. Continue For skips the error message only when parsing
                ' succeeds.
                Dim OrderAcc = SharedData.FindAccListRow(OrdRow.OrderTotalID, OrdRow.OrderControlID, OrdRow.OrderDetailID1, OrdRow.OrderDetailID2, True, False)
                If Not OrderAcc Is Nothing Then
                    Dim warehouseInfo = Common.GetWarehouseInfo(OrderAcc)
                    If Not warehouseInfo Is Nothing AndAlso Not warehouseInfo.IsBarCodeNull Then
                        If Integer.TryParse(warehouseInfo.BarCode, OrdRow.MGoodNo) Then
                            Continue For
                        End If
                    End If
                    ' This message replaces any earlier RowError on rows without a usable barcode.
                    OrdRow.RowError = "برای ارسال به مدلل، شماره کالا (بارکد) مشخص نشده است."
                Else
                    OrdRow.RowError = "برای ارسال به مدلل، شماره کالا (بارکد) مشخص نشده است."
                End If
            Next
        Catch ex As Exception
            ' An exception ends processing of the remaining rows; it is reported, and the summary
            ' below still runs.
            Common.ReportErrors(ex, "", True)
            azExceptionShow.Show(ex, String.Empty, String.Empty)
        Finally
            WaitMessage.Hide()
        End Try

        ' HasError starts at 1, and the message is shown only when at least one count raised it.
        ' Rows with only description or barcode problems do not trigger the summary.
        Dim HasError = 1
        Dim msg = "تعداد کل آدرس‌های ثبت شده :" & dtMain.Count
        If BadAddressNumber > 0 Then
            msg &= vbCrLf & "تعداد آدرس‌های با طول بیش از 150 حرف:" & BadAddressNumber
            msg &= vbCrLf & "    توضیح: با توجه به محدودیت بارنامه‌ها، آدرس بیش از 150 حرف قابل قبول نیست. باید خلاصه نویسی نمایید. این آدرس‌ها در لیست با رنگ قرمز مشخص شده اند"
            HasError += 2
        End If
        If BadDestinationLength > 0 Then
            msg &= vbCrLf & "تعداد نام تحویل گیرنده با طول بیش از 50 حرف: " & BadDestinationLength
            HasError += 1
        End If
        If BadKalaNameLength > 0 Then
            msg &= vbCrLf & "تعداد نام کالای با طول بیش از 50 حرف: " & BadKalaNameLength
            HasError += 1
        End If
        If HasError > 1 Then azMsgBox.Show(msg)

    End Sub

    ''' <summary>
    ''' Returns the built file path, or an empty string when there are no rows, the type is unknown
    ''' or the template check fails. Otherwise it returns the path even if saving failed, since the
    ''' email step depends only on SaveAddressToFile's result.
    ''' </summary>
    Private Function CreateAndEmailFile(ByVal FileType As Integer, ByRef dtTable As dsReports2.ViwAccSellFactorDataTable, _
                                        ByVal FilePath As String) As String
        If dtTable Is Nothing OrElse dtTable.Count <= 0 Then Return String.Empty

        Dim BaseFileName As String = String.Empty
        BaseFileName = FilePath

        ' A blank or nonexistent folder falls back to the user's temp folder; a trailing backslash
        ' is ensured before the name is appended.
        If BaseFileName = String.Empty OrElse IO.Directory.Exists(BaseFileName) = False Then BaseFileName = IO.Path.GetTempPath
        BaseFileName = BaseFileName.Trim
        If BaseFileName.EndsWith("\") = False Then BaseFileName &= "\"

        Dim Shamsi As New PersianDate
        Select Case FileType
            Case 1
                ' The type 1 name combines the configured buyer, the first row's seller, the
                ' current hour and minute, and the Persian date joined by "-", with the .haef
                ' extension.
                BaseFileName &= "لیست سفارش از " & AppConfig.Company.SellFactor.Buyer & _
                " به " & dtTable(0).SellerName & _
                Now.Hour.ToString("00") & Now.Minute.ToString("00") & "@" & _
                Shamsi.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), _
                                                                                Not AppConfig.Company.TarikhBaGharn, "-") & ".haef"
            Case 2
                BaseFileName &= "OrderToEmani.mdb"
            Case 3
                BaseFileName &= "Order.mdb"
            Case 4
                BaseFileName &= "HavSnd.mdb"
            Case Else
                Return String.Empty
        End Select
        ' All types require this template to exist, whatever FileType is.
        If Not IO.File.Exists(StartupPath & "\New Changes\OrderToEmani.mdb") Then Return String.Empty

        ' Each call starts from a new dsExchange, so the running count passed to AddOrderRow
        ' restarts at 1.
        Dim dsDaf As New dsExchange
        Dim ConvertedRows As New System.Collections.Generic.List(Of dsReports2.ViwAccSellFactorRow)
        ' Each invoice is converted inside its own Try; a failure is shown and the loop moves on
        ' to the next invoice.
        For Each ordRow As dsReports2.ViwAccSellFactorRow In dtTable
            Try
                ' Setting GeorgianValue makes the Shamsi.Value call below return this row's order
                ' date.
                Shamsi.GeorgianValue = ordRow.OrderDate

                ' The phone text is cut first to the tel column's MaxLength and then to at most 10
                ' characters.
                Dim Karshenas = String.Empty
                If Not ordRow.IsTelNull Then
                    Karshenas = ordRow.Tel.Trim
                    If Karshenas.Length > dsDaf.Order.Columns("tel").MaxLength Then Karshenas = Karshenas.Substring(0, dsDaf.Order.Columns("tel").MaxLength)
                End If
                If Karshenas.Length > 10 Then Karshenas = Karshenas.Substring(0, 10)

                ' These truncations write back into the rows of dtTable itself, not into copies.
                If dsDaf.Order.DestinationColumn.MaxLength > 0 AndAlso ordRow.Destination.Length > dsDaf.Order.DestinationColumn.MaxLength _
                    Then ordRow.Destination = ordRow.Destination.Substring(0, dsDaf.Order.DestinationColumn.MaxLength)
                If dsDaf.Order.DescriptionColumn.MaxLength > 0 AndAlso ordRow.Description.Length > dsDaf.Order.DescriptionColumn.MaxLength _
                    Then ordRow.Description = ordRow.Description.Substring(0, dsDaf.Order.DescriptionColumn.MaxLength)
                If dsDaf.Order.AddressColumn.MaxLength > 0 AndAlso ordRow.Address.Length > dsDaf.Order.AddressColumn.MaxLength _
                    Then ordRow.Address = ordRow.Address.Substring(0, dsDaf.Order.AddressColumn.MaxLength)

                ' Request is scaled by UnitMultiply, and Trailer is passed as 1 or 0. One value is
                ' ActiveYear Mod 100 + 100 × ID, e.g. a year ending in 05 and ID 57 give 5705.
                Dim newOrdRow = dsDaf.Order.AddOrderRow(ordRow.Number, ordRow.OrderDate, ordRow.OrderTotalID, ordRow.OrderControlID, _
                                   ordRow.OrderDetailID1, ordRow.OrderDetailID2, ordRow.OrderName, _
                                   ordRow.Type, ordRow.Source, ordRow.BuyerName, ordRow.SellerName, _
                                   ordRow.Request * AppConfig.Company.SellFactor.UnitMultiply, ordRow.RequestText, _
                                   ordRow.SendDate, GetSellFactorType(ordRow.BuyType, ordRow.BuyTime), ordRow.BuyType, ordRow.BuyTime, _
                                   0, ordRow.BuyPrice, ordRow.City, ordRow.Destination, ordRow.Address, ordRow.Description, ordRow.Trailer, _
                                   PublicValues.ActiveYear Mod 100 + 100L * ordRow.ID, _
                                   Shamsi.Value(AppConfig.Company.TarikhShamsi, False, _
                                                    Not AppConfig.Company.TarikhBaGharn, _
                                                    "/"), String.Empty, String.Empty, 0, 0, 0, 0, 1, _
                                   dsDaf.Order.Count + 1, 1, 1, _
                                   AppConfig.Company.SellFactor.ModallalCustCode, CSng(IIf(ordRow.Trailer, 1, 0)), Karshenas, ordRow.HamlCode, _
                                   ordRow.CompanyCode, String.Empty, ordRow.MelliCode, False, ordRow.ID, ordRow.PostalCode, _
                                   ordRow.FinancialCode, String.Empty, String.Empty, String.Empty, _
                                   ordRow.DestCode.Trim, ordRow.AddressOrig, String.Empty, String.Empty, 0, 0, _
                                   0, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, False, False, 0, _
                                   ordRow.BTakhsis, ordRow.BKharidId)
                ' Rows are added here, right after AddOrderRow succeeds. If a later step in this
                ' Try throws, the row stays in both the order table and ConvertedRows.
                ConvertedRows.Add(ordRow)

                ' The configured settings are 1-based positions, and GetCodePart receives them
                ' minus one.
                If AppConfig.Company.SellFactor.ImportOrderHamlCodeFromSeller > 0 Then newOrdRow.HAMLcode = Common.GetCodePart(ordRow.SellerCode, AppConfig.Company.SellFactor.ImportOrderHamlCodeFromSeller - 1)
                If AppConfig.Company.SellFactor.ImportOrderCustCodeFromBuyer > 0 Then
                    newOrdRow.CustCode = Common.GetCodePart(ordRow.BuyerCode, AppConfig.Company.SellFactor.ImportOrderCustCodeFromBuyer - 1)
                    ' CInt raises for a non-numeric code; the row's Catch shows the error.
                    newOrdRow.MCustCode = CInt(newOrdRow.CustCode)
                End If
                newOrdRow.SetForeColorNull()
                newOrdRow.SetBackColorNull()
            Catch ex As Exception
                azExceptionShow.Show(ex, String.Empty, "خطا در ايجاد فايل براي ارسال." & vbCrLf & "خطا در سفارش شماره «" & ordRow.Number & "» ايجاد شد.")
            End Try
        Next

        ' Rows are normalised before saving, because SaveAddressToFile reads fields such as Add1,
        ' Destination50 and Period that ProcessOrderFile sets.
        ProcessOrderFile(dsDaf.Order)
        ' A result of 0 or -1 skips both the email and the status update.
        If SaveAddressToFile(dsDaf.Order, BaseFileName, FileType) > 0 Then
            WaitMessage.Show("در حال ارسال نامه الکترونیکی", "")
            ' WareAddress is split on commas: element 1 is the recipient and element 0 the
            ' warehouse code, so it must contain at least one comma.
            AccTools.Email.SendMail(BaseFileName, InfoRow.WareAddress.Split(","c)(1), _
              AppConfig.Company.SellFactor.MailOrderSubject, AppConfig.Company.SellFactor.MailOrderBody, False)
            WaitMessage.Hide()

            Dim WareCode = InfoRow.WareAddress.Split(","c)(0)
            ' Only invoices that were added to the exchange rows above are marked.
            SetPrintStatusBar(ConvertedRows.ToArray(), WareCode)
        End If

        Return BaseFileName
    End Function
End Class
