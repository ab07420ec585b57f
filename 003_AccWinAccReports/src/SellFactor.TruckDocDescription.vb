' Builds the description text for an accounting-document line of a truck shipment on a sell
' factor. A configured template, chosen by the description type, is filled by replacing
' guillemet-wrapped placeholder tokens with values from the truck row, its parent factor row,
' account lookups through SharedData and company settings. Numbers are rounded with
' Common.ActualPrecision and the order decimals, and dates are formatted as Persian dates. Due
' dates are derived from the buy or sell term type. The result is capped at 2000 characters and
' normalized with Language.StandardText.
Imports AccWin.AccTools
Imports AccWinData.dsDoc
Imports AccWinData.dsAccounts
Imports AccWinData.dsApplication
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ComponentFactory.Krypton.Toolkit

Imports FenletorLib
Imports FenletorLib.Language
Partial Public Class SellFactor
    Implements IDisposable

    ''' <summary>
    ''' Returns the filled description for one truck row, where DescType is compared against
    ''' DocDescType members. The parent AccSellFactorRow supplies most values. The truck row must
    ''' have at least one AccSellFactorTrucksView child row, because its first element is read
    ''' without a check. Null HamlPrice and ChaperPrice values are written back to the truck row as
    ''' zero.
    ''' </summary>
    Public Shared Function GenerateDocDescription(ByVal TruckRow As AccSellFactorTrucksRow, ByVal DescType As Integer) As String
        Dim sDescRow As String = String.Empty
        Dim sType As String = ""
        Dim oAcc1Row, oAcc2Row As AccWinData.dsAccounts.AccListRow

        ' Picks the raw template. A DescType that matches no case leaves the template empty, so
        ' the method returns an empty string after all the replacements run.
        Select Case DescType

            Case DocDescType.Bharg1
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescBuy
            Case DocDescType.Bharg2
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescSell

            Case DocDescType.Girande1
                ' Derives this template from the sell description by replacing one fixed word,
                ' including its trailing space. A sell template without that exact text is used
                ' unchanged.
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescSell.Replace("فروش ", "سایر درآمدها ")
            Case DocDescType.Girande2
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescBuy
            Case DocDescType.Girande3
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescSell

            Case DocDescType.Sood
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescSood
            Case DocDescType.Zian
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescZian
            Case DocDescType.Haml
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescHaml
            Case DocDescType.Chapper
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescChapper
            Case DocDescType.AvarezBuyer
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescAvarezBuyer
            Case DocDescType.AvarezSeller
                sDescRow = SharedData.AppConfig.Company.SellFactor.DescAvarezSeller
        End Select


        Dim SellFactorRow As AccSellFactorRow = TruckRow.AccSellFactorRow

        Dim sateDocDajax As String = String.Empty
        Dim sateDocBestan As String = String.Empty

        Dim BuyDate As Date = TruckRow._Date
        Dim SellDate As Date = TruckRow._Date
        ' For buy or sell type 10 or 11, the due-date base moves from the truck date to the
        ' factor's order date. Every other type keeps the truck date.
        If SellFactorRow.BuyType = 10 OrElse SellFactorRow.BuyType = 11 Then BuyDate = SellFactorRow.OrderDate
        If SellFactorRow.SellType = 10 OrElse SellFactorRow.SellType = 11 Then SellDate = SellFactorRow.OrderDate

        Dim PDateBuy As New PersianDate(BuyDate)
        Dim PDateSell As New PersianDate(SellDate)
        Dim PDateOrder As New PersianDate(SellFactorRow.OrderDate)

        ' Looks up the order account from the factor's four order IDs. When no account is found,
        ' the order placeholders stay in the text.
        oAcc2Row = SharedData.FindAccListRow(SellFactorRow.OrderTotalID, SellFactorRow.OrderControlID, SellFactorRow.OrderDetailID1, SellFactorRow.OrderDetailID2, True, False)

        Dim typRow As AccWinData.dsApplication.SmallListsRow = SharedData.dsoApp.SmallLists.FindByID(SellFactorRow.Type)
        ' A factor type missing from SmallLists shows a fixed marker title instead of failing.
        If typRow Is Nothing Then
            sType = "«نامشخص»"
        Else
            sType = typRow.Title
        End If

        If oAcc2Row IsNot Nothing Then
            ' One order placeholder gets the shortened account name and the other gets the full
            ' title. The trailing Trim applies to the whole text, not only to the inserted name.
            sDescRow = sDescRow.Replace(StandardText("«سفارش»"), Common.GetShortAccountName(oAcc2Row.Title).Trim)
            sDescRow = sDescRow.Replace(StandardText("«سفارش-»"), oAcc2Row.Title).Trim
        End If
        ' The type appears in parentheses only when the settings flag is on and the title is not
        ' blank. Otherwise its placeholder is removed.
        If AccToolsSettings.AccSellFactorTypeVisable AndAlso sType.Trim <> String.Empty Then
            sDescRow = sDescRow.Replace(StandardText("«نوع»"), "(" & sType.Trim & ")")
        Else
            sDescRow = sDescRow.Replace(StandardText("«نوع»"), String.Empty)
        End If

        ' The Decimal result of Math.Round is converted to a string implicitly by Replace. The
        ' same pattern is used for every numeric placeholder below.
        sDescRow = sDescRow.Replace(StandardText("«وزن»"), Math.Round(TruckRow.Weigh, Common.ActualPrecision(TruckRow.Weigh, SharedData.AppConfig.Company.SellFactor.OrderDecimals)))

        ' The unit name comes from the first view row. Two spellings of the placeholder, with and
        ' without a space, are both handled.
        If Not TruckRow.GetAccSellFactorTrucksViewRows()(0).IsUnitNameNull Then
            sDescRow = sDescRow.Replace(StandardText("«واحد حمل»"), TruckRow.GetAccSellFactorTrucksViewRows()(0).UnitName).Trim
            sDescRow = sDescRow.Replace(StandardText("«واحدحمل»"), TruckRow.GetAccSellFactorTrucksViewRows()(0).UnitName).Trim
        Else
            sDescRow = sDescRow.Replace(StandardText("«واحد حمل»"), String.Empty)
            sDescRow = sDescRow.Replace(StandardText("«واحدحمل»"), String.Empty)
        End If

        sDescRow = sDescRow.Replace(StandardText("«شماره خودرو»"), TruckRow.TruckNo.ToString)


        Dim fSellPrice, fBuyPrice, fSellPrice2, fBuyPrice2 As Decimal

        ' With PriceSwap on, the second prices become the primary ones, and a zero primary falls
        ' back to the first price. For example, SellPrice2 = 0 and SellPrice = 500 give fSellPrice
        ' = 500 and fSellPrice2 = 500.
        If SharedData.AppConfig.Company.SellFactor.PriceSwap Then
            fSellPrice = SellFactorRow.SellPrice2
            fBuyPrice = SellFactorRow.BuyPrice2
            fSellPrice2 = SellFactorRow.SellPrice
            fBuyPrice2 = SellFactorRow.BuyPrice
            If fSellPrice = 0 Then fSellPrice = fSellPrice2
            If fBuyPrice = 0 Then fBuyPrice = fBuyPrice2
        Else
            fSellPrice = SellFactorRow.SellPrice
            fBuyPrice = SellFactorRow.BuyPrice
            fSellPrice2 = SellFactorRow.SellPrice2
            fBuyPrice2 = SellFactorRow.BuyPrice2
        End If

        ' Girande2 and Girande3 print the secondary unit prices. All other types print the primary
        ' ones.
        If DescType = DocDescType.Girande2 OrElse DescType = DocDescType.Girande3 Then
            sDescRow = sDescRow.Replace(StandardText("«فی فروش»"), Math.Round(fSellPrice2, Common.ActualPrecision(fSellPrice2, SharedData.AppConfig.Company.SellFactor.OrderDecimals)))
            sDescRow = sDescRow.Replace(StandardText("«فی خرید»"), Math.Round(fBuyPrice2, Common.ActualPrecision(fBuyPrice2, SharedData.AppConfig.Company.SellFactor.OrderDecimals)))
        Else
            sDescRow = sDescRow.Replace(StandardText("«فی فروش»"), Math.Round(fSellPrice, Common.ActualPrecision(fSellPrice, SharedData.AppConfig.Company.SellFactor.OrderDecimals)))
            sDescRow = sDescRow.Replace(StandardText("«فی خرید»"), Math.Round(fBuyPrice, Common.ActualPrecision(fBuyPrice, SharedData.AppConfig.Company.SellFactor.OrderDecimals)))
        End If

        ' Profit and loss are both computed from the primary prices. For example, sell 1200 and
        ' buy 1000 give 200 for the profit token and -200 for the loss token.
        sDescRow = sDescRow.Replace(StandardText("«سود»"), Math.Round(fSellPrice - fBuyPrice, Common.ActualPrecision(fSellPrice - fBuyPrice, SharedData.AppConfig.Company.SellFactor.OrderDecimals)))
        sDescRow = sDescRow.Replace(StandardText("«زیان»"), Math.Round(fBuyPrice - fSellPrice, Common.ActualPrecision(fSellPrice - fBuyPrice, SharedData.AppConfig.Company.SellFactor.OrderDecimals)))

        sDescRow = sDescRow.Replace(StandardText("«مدت فروش»"), GetSellFactorType(SellFactorRow.SellType, SellFactorRow.SellTime))
        sDescRow = sDescRow.Replace(StandardText("«مدت خرید»"), GetSellFactorType(SellFactorRow.BuyType, SellFactorRow.BuyTime))

        ' Haml and Chapper descriptions never carry due dates, so both due placeholders are
        ' removed.
        If DescType = DocDescType.Haml OrElse DescType = DocDescType.Chapper Then
            sateDocDajax = String.Empty
            sateDocBestan = String.Empty
        ElseIf DescType = DocDescType.Bharg1 Then
            ' Buy type 4 produces due text but gets no date shift, because the inner branches do
            ' not cover it.
            If SellFactorRow.BuyType = 1 OrElse SellFactorRow.BuyType = 2 OrElse SellFactorRow.BuyType = 6 OrElse SellFactorRow.BuyType = 7 OrElse SellFactorRow.BuyType = 4 OrElse SellFactorRow.BuyType = 10 OrElse SellFactorRow.BuyType = 11 Then

                If SellFactorRow.BuyType = 1 OrElse SellFactorRow.BuyType = 10 Then
                    ' Types 1 and 10 advance both dates by BuyTime in "M" units, while 2, 6, 7 and
                    ' 11 use "D" units. For example, BuyType 2 with BuyTime 30 moves both dates
                    ' forward by 30 "D" units.
                    PDateBuy.Add("M", SellFactorRow.BuyTime)
                    PDateOrder.Add("M", SellFactorRow.BuyTime)
                ElseIf SellFactorRow.BuyType = 2 OrElse SellFactorRow.BuyType = 6 OrElse SellFactorRow.BuyType = 7 OrElse SellFactorRow.BuyType = 11 Then
                    PDateBuy.Add("D", SellFactorRow.BuyTime)
                    PDateOrder.Add("D", SellFactorRow.BuyTime)
                End If
                ' The reverse-date argument is RevDate when ChangeDigitShapes is on and its
                ' negation otherwise. The century flag is passed inverted.
                sateDocDajax = " سررسید " & PDateBuy.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                sateDocBestan = " سررسید " & PDateOrder.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            End If

        Else
            ' Every description type other than Bharg1, Haml and Chapper takes its due dates from
            ' the sell terms. Sell type 4 gets no due text here.
            If SellFactorRow.SellType = 1 OrElse SellFactorRow.SellType = 2 OrElse SellFactorRow.SellType = 6 OrElse SellFactorRow.SellType = 7 OrElse SellFactorRow.SellType = 10 OrElse SellFactorRow.SellType = 11 Then

                If SellFactorRow.SellType = 1 OrElse SellFactorRow.SellType = 10 Then
                    PDateSell.Add("M", SellFactorRow.SellTime)
                    PDateOrder.Add("M", SellFactorRow.SellTime)
                ElseIf SellFactorRow.SellType = 2 OrElse SellFactorRow.SellType = 6 OrElse SellFactorRow.SellType = 7 OrElse SellFactorRow.SellType = 11 Then
                    PDateSell.Add("D", SellFactorRow.SellTime)
                    PDateOrder.Add("D", SellFactorRow.SellTime)
                End If
                sateDocDajax = " سررسید " & PDateSell.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                sateDocBestan = " سررسید " & PDateOrder.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            End If
        End If

        ' A type with no due rule leaves both values empty, so the due placeholders simply
        ' disappear.
        sDescRow = sDescRow.Replace(StandardText("«سررسید»"), sateDocDajax)
        sDescRow = sDescRow.Replace(StandardText("«سررسیدسفارش»"), sateDocBestan)

        sDescRow = sDescRow.Replace(StandardText("«شماره سفارش»"), SellFactorRow.Number.ToString)

        Dim sDestination As String = SellFactorRow.Destination.Trim

        ' A destination starting with "@ac" holds account IDs separated by ';'. Parts 1 to 4 are
        ' parsed as Long and looked up. Fewer than five parts or a failed lookup keeps the raw
        ' text, and a non-numeric part makes Long.Parse throw.
        If sDestination.StartsWith("@ac") Then
            Dim ids() As String = Language.ReversNumFromStandardText(sDestination).Split(";"c)
            If ids.Length >= 5 Then
                Dim l As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(Long.Parse(ids(1)),
                                                                                      Long.Parse(ids(2)),
                                                                                      Long.Parse(ids(3)),
                                                                                      Long.Parse(ids(4)),
                                                                                      True,
                                                                                      False)
                If l IsNot Nothing Then
                    sDestination = l.Title
                End If
            End If
        End If

        ' The destination fills three tokens: the destination and two spellings of the receiver
        ' placeholder.
        sDescRow = sDescRow.Replace(StandardText("«مقصد»"), sDestination)
        sDescRow = sDescRow.Replace(StandardText("«گیرنده»"), sDestination)
        sDescRow = sDescRow.Replace(StandardText("«گيرنده»"), sDestination)
        ' Factor notes are inserted only when AddDescriptionToDoc is set. Otherwise the token is
        ' removed.
        If SellFactorRow.AddDescriptionToDoc Then
            sDescRow = sDescRow.Replace(StandardText("«توضیحات»"), SellFactorRow.Description).Trim
        Else
            sDescRow = sDescRow.Replace(StandardText("«توضیحات»"), String.Empty)
        End If

        sDescRow = sDescRow.Replace(StandardText("«شهر»"), SellFactorRow.City).Trim
        sDescRow = sDescRow.Replace(StandardText("«آدرس»"), SellFactorRow.Address).Trim
        sDescRow = sDescRow.Replace(StandardText("«كد ملی»"), SellFactorRow.MelliCode).Trim

        ' These assignments change the caller's data row, not just a local copy, so the row can be
        ' left modified after the call.
        If TruckRow.IsHamlPriceNull Then TruckRow.HamlPrice = 0
        If TruckRow.IsChaperPriceNull Then TruckRow.ChaperPrice = 0

        sDescRow = sDescRow.Replace(StandardText("«هزینه حمل»"), Math.Round(TruckRow.HamlPrice, Common.ActualPrecision(TruckRow.HamlPrice, SharedData.AppConfig.Company.SellFactor.OrderDecimals)))
        sDescRow = sDescRow.Replace(StandardText("«هزینه چاپر»"), Math.Round(TruckRow.ChaperPrice, Common.ActualPrecision(TruckRow.ChaperPrice, SharedData.AppConfig.Company.SellFactor.OrderDecimals)))
        sDescRow = sDescRow.Replace(StandardText("«مقدار کیسه»"), Math.Round(CDec(TruckRow.Pack), Common.ActualPrecision(CDec(TruckRow.Pack), SharedData.AppConfig.Company.SellFactor.OrderDecimals)))

        sDescRow = sDescRow.Replace(StandardText("«بارنامه»"), TruckRow.BarName)

        ' Seller and buyer accounts are each found from their own four IDs. A missing account
        ' prints a fixed marker name, and the same variable is reused for the buyer.
        oAcc1Row = SharedData.FindAccListRow(SellFactorRow.SellerTotalID, SellFactorRow.SellerControlID, SellFactorRow.SellerDetailID1, SellFactorRow.SellerDetailID2, True, False)
        Dim SellerName As String = String.Empty
        If oAcc1Row Is Nothing Then
            SellerName = "نامشخص"
        Else
            SellerName = oAcc1Row.Title
        End If

        sDescRow = sDescRow.Replace(StandardText("«نام فروشنده»"), SellerName)

        oAcc1Row = SharedData.FindAccListRow(SellFactorRow.BuyerTotalID, SellFactorRow.BuyerControlID, SellFactorRow.BuyerDetailID1, SellFactorRow.BuyerDetailID2, True, False)
        If oAcc1Row Is Nothing Then
            SellerName = "نامشخص"
        Else
            SellerName = oAcc1Row.Title
        End If

        sDescRow = sDescRow.Replace(StandardText("«نام خریدار»"), SellerName)

        sDescRow = sDescRow.Replace(StandardText("«پیگیری»"), SellFactorRow.BPeygiri)
        ' The "#" format prints nothing for a zero request amount, so a request of 0 leaves the
        ' token empty.
        sDescRow = sDescRow.Replace(StandardText("«درخواست»"), SellFactorRow.Request.ToString("#"))

        sDescRow = sDescRow.Replace(StandardText("«نام راننده»"), TruckRow.TruckName)
        sDescRow = sDescRow.Replace(StandardText("«تلفن راننده»"), TruckRow.TruckTel)

        ' The If operator skips the lookup entirely when RequestUnit is null, leaving the unit
        ' title empty.
        Dim RequestUnitRow As SmallListsRow = If(SellFactorRow.IsRequestUnitNull, Nothing, SharedData.dsoApp.SmallLists.FindByID(SellFactorRow.RequestUnit))
        Dim RequestUnitTitle As String = String.Empty
        If RequestUnitRow IsNot Nothing Then
            RequestUnitTitle = RequestUnitRow.Title.Trim
        End If

        sDescRow = sDescRow.Replace(StandardText("«واحد»"), RequestUnitTitle)

        ' Both date tokens get the order date. Unlike the PersianDate.Value calls above, the
        ' calendar flag is passed negated here.
        sDescRow = sDescRow.Replace(StandardText("«تاريخ»"), PersianDate.GeorgianToPersian(SellFactorRow.OrderDate, Not SharedData.AppConfig.Company.TarikhShamsi, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))
        sDescRow = sDescRow.Replace(StandardText("«تاريخ سفارش»"), PersianDate.GeorgianToPersian(SellFactorRow.OrderDate, Not SharedData.AppConfig.Company.TarikhShamsi, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))

        sDescRow = sDescRow.Replace(StandardText("«سریال»"), TruckRow.BarnameSerial)
        ' The shipment date comes from the truck row, not from the factor.
        sDescRow = sDescRow.Replace(StandardText("«تاریخ حمل»"), PersianDate.GeorgianToPersian(TruckRow._Date, Not SharedData.AppConfig.Company.TarikhShamsi, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))

        sDescRow = sDescRow.Replace(StandardText("«پته»"), TruckRow.BSK)
        sDescRow = sDescRow.Replace(StandardText("«مبدا»"), SellFactorRow.Source)
        sDescRow = sDescRow.Replace(StandardText("«مبداء»"), SellFactorRow.Source)

        SellFactorRow = Nothing

        Dim len As Integer = sDescRow.Length
        ' Caps the text at 2000 characters before normalizing, so any longer output is cut at that
        ' point.
        If len > 2000 Then len = 2000

        ' The final StandardText pass applies the global digit-shape setting to the whole text,
        ' including every inserted number.
        Return Language.StandardText(sDescRow.Substring(0, len), False, SharedData.AppConfig.Global.ChangeDigitShapes)
    End Function

End Class
