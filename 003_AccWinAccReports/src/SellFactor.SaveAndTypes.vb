' Saves a sell factor together with its truck rows, document header and document items inside one
' SQL transaction, and builds display text for payment types and for accounting document
' descriptions. Save either opens its own connection and transaction or joins the one already held
' in LockTrans, and binds all four data adapters to it. It commits and closes only when
' TransIsMyOwn is set and the caller passes CloseConnecton. The two GetSellFactorType overloads
' turn payment-type codes into labels. GenerateDocDescription uses the two-argument overload to
' fill the term placeholders of a template, and reads its templates, date settings and digit
' settings from AppConfig and its lookup titles from dsoApp.SmallLists.
Imports System.Data.SqlClient
Imports AccData.AccDataSet
Imports AccTools
Imports FenletorLib
Imports Telerik.WinControls
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools.AccToolsSettings
Imports FenletorTools.TimeMessage
Imports AccData
Imports AccWin.AccTools.Common
Imports AccWinData

Partial Public Class SellFactor
    Implements IDisposable

    ''' <summary>
    ''' Does nothing when the dataset holds no sell factor row. Row 0 of AccSellFactor is the factor
    ''' being saved. Deleted selects the delete order of the adapters, Silent suppresses the number
    ''' message, and CloseConnecton lets a transaction this call owns be committed and closed here.
    ''' </summary>
    Public Sub Save(ds As dsDoc, Deleted As Boolean, Silent As Boolean, CloseConnecton As Boolean)
        If ds.AccSellFactor.Count > 0 Then
            ' With no transaction yet, a connection is opened and a read-committed transaction is
            ' started. With one already in LockTrans, the connection must still be open; otherwise
            ' the save stops after a message and nothing is written.
            If LockTrans Is Nothing Then
                myConnection.Open()
                LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            ElseIf myConnection.State <> ConnectionState.Open Then
                AzMsgBox.Show("ارتباط با بانک اطلاعاتی وجود ندارد", "خطای داخلی")
                Exit Sub
            End If
            ' All four adapters get the same transaction and connection, so every table is written
            ' under one transaction.
            SetDataAdapterTransaction(daSellFactor, LockTrans)
            SetDataAdapterTransaction(daSellFactorTrucks, LockTrans)
            SetDataAdapterTransaction(daDocHeader, LockTrans)
            SetDataAdapterTransaction(daDocItem, LockTrans)

            SetConnection(daSellFactor, myConnection)
            SetConnection(daSellFactorTrucks, myConnection)
            SetConnection(daDocHeader, myConnection)
            SetConnection(daDocItem, myConnection)

            ' NewNumber stays -1 unless the factor row is newly added. MyNumber is read only when
            ' not deleting, because reading a field of a deleted DataRow throws.
            Dim NewNumber As Integer = -1
            Dim MyNumber As Integer
            If Not Deleted Then
                MyNumber = CInt(ds.AccSellFactor(0).Number)
            End If
            Try
                ' When deleting, truck rows are sent first and document rows last. When saving,
                ' the document header and items go first and the truck rows last, so swapping the
                ' branches changes which rows reach the database first.
                If Deleted Then
                    daSellFactorTrucks.Update(ds.AccSellFactorTrucks)
                    daSellFactor.Update(ds.AccSellFactor)
                    daDocHeader.Update(ds.AccDocHeader)
                    daDocItem.Update(ds.AccDocItem)
                Else
                    ' A number clash is checked only for a new factor. Example: the user typed
                    ' 120, 120 already has an ID, and the last number is 150; the row is
                    ' renumbered to 151 before any adapter writes it.
                    If ds.AccSellFactor(0).RowState = DataRowState.Added Then
                        If GetIDByNumber(MyNumber) > 0 Then
                            NewNumber = GetLastNumber() + 1
                            ds.AccSellFactor(0).Number = NewNumber
                        Else
                            NewNumber = MyNumber
                        End If
                    End If
                    daDocHeader.Update(ds.AccDocHeader)
                    daDocItem.Update(ds.AccDocItem)

                    daSellFactor.Update(ds.AccSellFactor)
                    daSellFactorTrucks.Update(ds.AccSellFactorTrucks)
                End If
                ' Addresses are written by hand rather than through an adapter. An address is
                ' inserted only if no stored row has the same NoSpace, so a duplicate is skipped
                ' without notice.
                Dim dr As dsDoc.AccSellFactorAddressRow
                While ds.AccSellFactorAddress.Count > 0
                    dr = ds.AccSellFactorAddress(0)
                    Dim cmd As New SqlCommand("Select Count(*) from AccSellFactorAddress where NoSpace=@NoSpace", myConnection)
                    Using cmd
                        cmd.Parameters.AddWithValue("@NoSpace", dr.NoSpace)
                        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
                        cmd.Transaction = LockTrans
                        If CInt(cmd.ExecuteScalar()) <= 0 Then
                            ' The same command is reused for the insert, so the @NoSpace parameter
                            ' added for the count stays bound and only @Address and @Selected are
                            ' added.
                            cmd.CommandText = "Insert AccSellFactorAddress(Address, Selected, NoSpace) Values(@Address, @Selected, @NoSpace)"
                            cmd.Parameters.AddWithValue("@Address", dr.Address)
                            cmd.Parameters.AddWithValue("@Selected", IIf(dr.Selected, 1, 0))
                            cmd.ExecuteNonQuery()
                        End If
                        ' Deleting a row that was only added in memory removes it from the table,
                        ' which is how the loop moves on to the next row.
                        dr.Delete()
                    End Using
                End While
                ds.AccSellFactorTrucksView.AcceptChanges()
                ' The commit happens only when this call owns the transaction and was asked to
                ' close; otherwise the caller keeps the transaction open and commits it later.
                If TransIsMyOwn Then
                    If CloseConnecton Then
                        LockTrans.Commit()
                    End If
                End If

                ' A new row that kept its number gives NewNumber = MyNumber. A renumbered row
                ' gives a positive, different NewNumber. An edited row keeps NewNumber at -1,
                ' which fails the second test.
                If Not Deleted And Not Silent Then
                    Dim tm As New TimeMessage
                    If NewNumber = MyNumber Then
                        tm.Show(WaitMessageTime, "شماره سفارش جدید: <RED>" & MyNumber & "</RED>")
                    ElseIf NewNumber > 0 Then
                        tm.Show(WaitMessageTime, "شماره " & MyNumber & " وجود داشت." & vbCrLf & " شماره «<RED> " & NewNumber & "</RED> » ایجاد گردید.")
                    End If
                End If
            Catch ex As SqlException When ex.Number = -2
                ReportErrors(ex, "", True)
                azExceptionShow.Show(ex, String.Empty, "سفارش شماره " & MyNumber & "توسط فرد دیگری اصلاح شده است." & vbCrLf &
                                     "لطفاً جهت انجام اصلاحات لازم، این مورد را گزارش نمایید.")
                If Not (TransIsMyOwn AndAlso CloseConnecton) Then Throw
            Catch ex As Exception
                azExceptionShow.Show(ex, "خطای ذخیره", String.Empty)
                ReportErrors(ex, "", True)
                ' The caller still holds the open transaction, so it must learn that the save failed.
                If Not (TransIsMyOwn AndAlso CloseConnecton) Then Throw
            Finally
                ' Disposing an uncommitted SqlTransaction rolls it back, so after a failure an
                ' owned transaction is undone here before the connection closes. A transaction the
                ' caller holds is left open.
                If TransIsMyOwn Then
                    If CloseConnecton Then
                        LockTrans.Dispose()
                        LockTrans = Nothing
                        myConnection.Close()
                    End If
                End If
                ' The adapters are reset with the one-argument SetConnection on every path,
                ' whether the save succeeded or failed.
                SetConnection(daSellFactor)
                SetConnection(daSellFactorTrucks)
                SetConnection(daDocHeader)
                SetConnection(daDocItem)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Maps a payment-type code to its label without a duration. -1 has a label of its own, which
    ''' the two-argument overload lacks, and any code outside -1 to 11 gives an empty string.
    ''' </summary>
    Public Shared Function GetSellFactorType(Type As Integer) As String
        Select Case Type
            Case -1 : Return "«همه»"
            Case 0 : Return "نقدی"
            Case 1 : Return "مدت دار(ماه/خوردو))"
            Case 2 : Return "مدت دار(روز/خودرو))"
            Case 3 : Return "واریزی"
            Case 4 : Return "وزن پول"
            Case 5 : Return "نامشخص"
            Case 6 : Return "<<حواله>>"
            Case 7 : Return "تحویلی"
            Case 8 : Return "بار رسید"
            Case 9 : Return "عرف"
            Case 10 : Return "مدت دار(ماه/سفارش))"
            Case 11 : Return "مدت دار(روز/سفارش))"
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Covers the same codes, but inserts the duration in Time as a whole number with group
    ''' separators of the current culture; for example, 1200 becomes 1,200 where the comma is the
    ''' group separator.
    ''' </summary>
    Public Shared Function GetSellFactorType(Type As Integer, Time As Integer) As String
        Select Case Type
            Case 0 : Return "نقدی"
            ' Types 1, 2, 10 and 11 always show Time, even when it is zero.
            Case 1 : Return Time.ToString("N0") & " ماهه از حمل"
            Case 2 : Return Time.ToString("N0") & " روزه از حمل"
            Case 10 : Return Time.ToString("N0") & " ماهه از سفارش"
            Case 11 : Return Time.ToString("N0") & " روزه از سفارش"
            Case 3 : Return "واریزی"
            ' Types 4, 6 and 7 show Time only when it is positive, so 0 gives the bare label.
            Case 4
                If Time > 0 Then
                    Return "وزن پول " & Time.ToString("N0") & " روزه"
                Else
                    Return "وزن پول"
                End If
            Case 5 : Return "نامشخص"
            Case 6
                If Time > 0 Then
                    Return "حواله " & Time.ToString("N0") & " روزه"
                Else
                    Return "حواله"
                End If
            Case 7
                If Time > 0 Then
                    Return "تحویلی " & Time.ToString("N0") & " روزه"
                Else
                    Return "تحویلی"
                End If
            Case 8 : Return "بار رسید"
            Case 9 : Return "عرف"
            ' -1 also lands here and gives an empty string.
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' تولید متن شرح سفارش با توجه به نوع شرح و اطلاعات سفارش
    ''' توجه داشت قبلا شرح با جدول SmallLists بوده و لی جهت سرعت در خواندن، تغییرات ایجاد شده است
    ''' </summary>
    ''' <param name="DescType">نوع شر</param>
    ''' <param name="Number">شماره سفارش</param>
    ''' <param name="OrderTitle">حساب سفارش دهنده</param>
    ''' <param name="OrderDate">تاریخ سفارش</param>
    Public Shared Function GenerateDocDescription(DescType As Integer, Number As Integer, OrderTitle As String,
                                                  Weigh As Decimal, SellPrice As Decimal, BuyPrice As Decimal,
                                                  SellType As Integer, SellTime As Integer, BuyType As Integer, BuyTime As Integer,
                                                  Dest As String, City As String, Address As String, MelliCode As String,
                                                  Unit As Long, TypeNum As Integer, Peygiri As String, Request As Double,
                                                  TruckName As String, TruckTel As String, Unti As Integer, OrderDate As Date, OrderUnit As Long,
                                                  Serial As String, TruckDate As Date, BSK As String, Source As String) As String
        'توجه داشت، 3 تاریخ داریم 
        'Order>> TruckDate>>
        'Order>> ReceiptDate
        'Order>> CashDate
        'Order>> BaratDate
        'Order>> DiscountDate
        'توضیحات در این فرم فقط می‌تواند تاریخ حمل یا تاریخ بارنامه داشته باشد که در این صورت تاریخ حمل نشان داده می‌شود
        Dim t As String = String.Empty
        ' DueText and OrderDueText stay empty unless a due date is computed below.
        Dim DueText As String = String.Empty
        Dim OrderDueText As String = String.Empty
        Dim TypeRow As dsApplication.SmallListsRow
        Dim UnitRow As dsApplication.SmallListsRow
        Dim tst As String

        ' Picks the template from company settings by DescType. A DescType not listed leaves t
        ' empty, and every later Replace then works on an empty string. Girande1 reuses the sell
        ' template with one word swapped.
        Select Case DescType
            Case DocDescType.Bharg1
                t = AppConfig.Company.SellFactor.DescBuy
            Case DocDescType.Bharg2
                t = AppConfig.Company.SellFactor.DescSell
            Case DocDescType.Girande1
                t = AppConfig.Company.SellFactor.DescSell.Replace("فروش ", "سایر درآمدها ")
            Case DocDescType.Girande2
                t = AppConfig.Company.SellFactor.DescBuy
            Case DocDescType.Girande3
                t = AppConfig.Company.SellFactor.DescSell
            Case DocDescType.Sood
                t = AppConfig.Company.SellFactor.DescSood
            Case DocDescType.Zian
                t = AppConfig.Company.SellFactor.DescZian
            Case DocDescType.Haml
                t = AppConfig.Company.SellFactor.DescHaml
            Case DocDescType.Chapper
                t = AppConfig.Company.SellFactor.DescChapper
        End Select
        ' Each placeholder is searched in the form returned by Language.StandardText, and the
        ' account title fills it in short form here and in full form on the next line.
        t = t.Replace(Language.StandardText("«سفارش»"), Common.GetShortAccountName(OrderTitle)).Trim()
        t = t.Replace(Language.StandardText("«سفارش-»"), OrderTitle).Trim()
        ' An ID not found in SmallLists removes the type placeholder instead of leaving it in the
        ' text.
        TypeRow = dsoApp.SmallLists.FindByID(TypeNum)
        If TypeRow Is Nothing Then
            t = t.Replace(Language.StandardText("«نوع»"), String.Empty)
        Else
            t = t.Replace(Language.StandardText("«نوع»"), TypeRow.Title)
        End If
        ' Weight and prices are rounded to the digits ActualPrecision returns for the value and
        ' OrderDecimals, then turned into text by Replace's implicit string conversion.
        t = t.Replace(Language.StandardText("«وزن»"), Math.Round(Weigh, ActualPrecision(Weigh, AppConfig.Company.SellFactor.OrderDecimals)))
        UnitRow = dsoApp.SmallLists.FindByID(Unit)
        tst = String.Empty
        If Not UnitRow Is Nothing Then tst = UnitRow.Title.Trim
        t = t.Replace(Language.StandardText("«واحد حمل»"), tst)
        t = t.Replace(Language.StandardText("«واحدحمل»"), tst)
        ' The vehicle-number placeholder is always filled with a fixed word, not with any
        ' argument.
        t = t.Replace(Language.StandardText("«شماره خودرو»"), "نرفته")
        t = t.Replace(Language.StandardText("«فی فروش»"), Math.Round(SellPrice, ActualPrecision(SellPrice, AppConfig.Company.SellFactor.OrderDecimals)))
        t = t.Replace(Language.StandardText("«فی خرید»"), Math.Round(BuyPrice, ActualPrecision(BuyPrice, AppConfig.Company.SellFactor.OrderDecimals)))
        t = t.Replace(Language.StandardText("«سود»"), Math.Round(SellPrice - BuyPrice, ActualPrecision(SellPrice - BuyPrice, AppConfig.Company.SellFactor.OrderDecimals)))
        t = t.Replace(Language.StandardText("«زیان»"), Math.Round(BuyPrice - SellPrice, ActualPrecision(SellPrice - BuyPrice, AppConfig.Company.SellFactor.OrderDecimals)))
        ' The term placeholders reuse the two-argument GetSellFactorType; for example, SellType 2
        ' with SellTime 45 yields the day-based label containing 45.
        t = t.Replace(Language.StandardText("«مدت فروش»"), GetSellFactorType(SellType, SellTime))
        t = t.Replace(Language.StandardText("«مدت خرید»"), GetSellFactorType(BuyType, BuyTime))
        ' Due dates count from TruckDate, except for types 10 and 11, which count from OrderDate.
        Dim BuyDate As Date = TruckDate
        Dim SellDate As Date = TruckDate
        If BuyType = 10 OrElse BuyType = 11 Then
            BuyDate = OrderDate
        End If
        If SellType = 10 OrElse SellType = 11 Then
            SellDate = OrderDate
        End If

        Dim pBuyDate As New PersianDate(BuyDate)
        Dim pSellDate As New PersianDate(SellDate)
        Dim pOrderDate As New PersianDate(OrderDate)
        ' Haml and Chapper never get due text. Bharg1 uses the buy terms and every other DescType
        ' uses the sell terms, so Bharg1 gets no due text when its buy type has none, even if the
        ' sell type has one.
        If DescType = DocDescType.Haml OrElse DescType = DocDescType.Chapper Then
            DueText = String.Empty
            OrderDueText = String.Empty
        Else
            'تا مشخص شود آیا نیاز به تاریخ بارنامه هست یا خیر
            If DescType = DocDescType.Bharg1 Then
                ' Types 1 and 10 add months; types 2, 4, 6, 7 and 11 add days.
                If BuyType = 1 OrElse BuyType = 2 OrElse BuyType = 6 OrElse BuyType = 7 OrElse BuyType = 4 OrElse BuyType = 10 OrElse BuyType = 11 Then
                    If BuyType = 1 OrElse BuyType = 10 Then 'By Month
                        pBuyDate.Add("M", BuyTime)
                        pOrderDate.Add("M", BuyTime)
                    ElseIf BuyType = 2 OrElse BuyType = 6 OrElse BuyType = 7 OrElse BuyType = 4 OrElse BuyType = 11 Then
                        pBuyDate.Add("D", BuyTime)
                        pOrderDate.Add("D", BuyTime)
                    End If
                    ' OrderDueText adds the same interval to OrderDate, while DueText adds it to
                    ' the buy base date chosen above.
                    DueText = " سررسید " & pBuyDate.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/")
                    OrderDueText = " سررسید " & pOrderDate.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/")
                End If
            ElseIf SellType = 1 OrElse SellType = 2 OrElse SellType = 6 OrElse SellType = 7 OrElse SellType = 4 OrElse SellType = 10 OrElse SellType = 11 Then
                ' Types 0, 3, 5, 8 and 9 produce no due date. Example: SellType 11 with SellTime
                ' 30 moves both pSellDate and pOrderDate to OrderDate plus 30 days.
                If SellType = 1 OrElse SellType = 10 Then 'By Month
                    pSellDate.Add("M", SellTime)
                    pOrderDate.Add("M", SellTime)
                ElseIf SellType = 2 OrElse SellType = 6 OrElse SellType = 7 OrElse SellType = 4 OrElse SellType = 11 Then
                    pSellDate.Add("D", SellTime)
                    pOrderDate.Add("D", SellTime)
                End If
                DueText = " سررسید " & pSellDate.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/")
                OrderDueText = " سررسید " & pOrderDate.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/")
            End If
        End If
        ' Tokens end with a closing guillemet, so the shorter due token never matches inside the
        ' longer order-due token, whichever is replaced first.
        t = t.Replace(Language.StandardText("«سررسید»"), DueText)
        t = t.Replace(Language.StandardText("«سررسیدسفارش»"), OrderDueText)
        t = t.Replace(Language.StandardText("«شماره سفارش»"), Number.ToString)
        t = t.Replace(Language.StandardText("«سریال»"), Serial)
        ' Dates are rendered with the company's calendar and century settings and a slash
        ' separator.
        t = t.Replace(Language.StandardText("«تاريخ»"), PersianDate.GeorgianToPersian(OrderDate, Not AppConfig.Company.TarikhShamsi, Not AppConfig.Company.TarikhBaGharn, "/"))
        t = t.Replace(Language.StandardText("«تاريخ سفارش»"), PersianDate.GeorgianToPersian(OrderDate, Not AppConfig.Company.TarikhShamsi, Not AppConfig.Company.TarikhBaGharn, "/"))
        t = t.Replace(Language.StandardText("«تاریخ حمل»"), PersianDate.GeorgianToPersian(TruckDate, Not AppConfig.Company.TarikhShamsi, Not AppConfig.Company.TarikhBaGharn, "/"))
        t = t.Replace(Language.StandardText("«پته»"), BSK)
        t = t.Replace(Language.StandardText("«مبدا»"), Source)
        t = t.Replace(Language.StandardText("«مبداء»"), Source)

        tst = Dest.Trim
        ' A destination starting with @ac is turned back by Language.ReversNumFromStandardText and
        ' split on semicolons, and parts 1 to 4 are parsed as Long to find the account row whose
        ' title replaces it. Fewer than five parts or no matching row leaves the trimmed text
        ' unchanged, and a non-numeric part makes Long.Parse throw.
        If tst.StartsWith("@ac") Then
            Dim Tmp() As String = Language.ReversNumFromStandardText(tst).Split(";"c)
            If Tmp.Length >= 5 Then
                Dim dr As dsAccounts.AccListRow = FindAccListRow(Long.Parse(Tmp(1)), Long.Parse(Tmp(2)), Long.Parse(Tmp(3)), Long.Parse(Tmp(4)), True, False)
                If Not dr Is Nothing Then
                    tst = dr.Title
                End If
            End If
        End If
        t = t.Replace(Language.StandardText("«مقصد»"), tst)
        t = t.Replace(Language.StandardText("«گيرنده»"), tst)
        ' Placeholders with no matching argument are removed rather than left in the text.
        t = t.Replace(Language.StandardText("«توضیحات»"), String.Empty)
        t = t.Replace(Language.StandardText("«شهر»"), City)
        t = t.Replace(Language.StandardText("«آدرس»"), Address)
        t = t.Replace(Language.StandardText("«كد ملی»"), MelliCode)
        t = t.Replace(Language.StandardText("«هزینه حمل»"), String.Empty)
        t = t.Replace(Language.StandardText("«هزینه چاپر»"), String.Empty)
        t = t.Replace(Language.StandardText("«مقدار کیسه»"), String.Empty)
        t = t.Replace(Language.StandardText("«بارنامه»"), String.Empty)
        t = t.Replace(Language.StandardText("«نام فروشنده»"), String.Empty)
        t = t.Replace(Language.StandardText("«نام خریدار»"), String.Empty)
        t = t.Replace(Language.StandardText("«پیگیری»"), Peygiri)
        ' The "#" format turns 0 into an empty string and rounds fractions away; for example, 12.6
        ' gives 13.
        t = t.Replace(Language.StandardText("«درخواست»"), Request.ToString("#"))
        t = t.Replace(Language.StandardText("«نام راننده»"), TruckName)
        t = t.Replace(Language.StandardText("«تلفن راننده»"), TruckTel)
        ' OrderUnit fills the plain unit placeholder, separate from Unit, which filled the
        ' shipping-unit placeholders above.
        UnitRow = dsoApp.SmallLists.FindByID(OrderUnit)
        tst = String.Empty
        If Not UnitRow Is Nothing Then tst = UnitRow.Title.Trim
        t = t.Replace(Language.StandardText("«واحد»"), tst)
        t = t.Replace(Language.StandardText("«تاريخ»"), PersianDate.GeorgianToPersian(OrderDate, Not AppConfig.Company.TarikhShamsi, Not AppConfig.Company.TarikhBaGharn, "/"))
        t = t.Replace(Language.StandardText("«تاريخ سفارش»"), PersianDate.GeorgianToPersian(OrderDate, Not AppConfig.Company.TarikhShamsi, Not AppConfig.Company.TarikhBaGharn, "/"))
        t = t.Replace(Language.StandardText("«سریال»"), Serial)
        t = t.Replace(Language.StandardText("«تاریخ حمل»"), PersianDate.GeorgianToPersian(TruckDate, Not AppConfig.Company.TarikhShamsi, Not AppConfig.Company.TarikhBaGharn, "/"))
        t = t.Replace(Language.StandardText("«پته»"), BSK)
        t = t.Replace(Language.StandardText("«مبدا»"), Source)
        t = t.Replace(Language.StandardText("«مبداء»"), Source)
        ' The text is cut to at most 2000 characters before the final StandardText pass, which
        ' applies the digit-shape setting; a 2500-character text keeps its first 2000.
        Dim Max As Integer = t.Length
        If Max > 2000 Then Max = 2000
        Return Language.StandardText(t.Substring(0, Max), False, AppConfig.Global.ChangeDigitShapes)
    End Function

End Class
