' Builds the accounting-document description for a sell-factor order row by choosing a configured
' text template for the requested description type and filling its «…» placeholders from the row.
' Placeholders are swapped one by one with String.Replace in a fixed order: account titles come
' from FindAccListRow, lookup titles from dsoApp.SmallLists, and prices, dates and due dates come
' from the row and the company settings. Placeholders with no data here are replaced with empty
' text rather than left in place, and the finished text is capped at 2000 characters before a
' final pass through Language.StandardText.
Imports System.Data.SqlClient
Imports AccWin.AccTools.Common
Imports AccWin.AccTools.SharedData
Imports AccWinData.dsDoc
Imports FenletorLib
Imports AccWinData.dsAccounts
Imports AccWinData.dsApplication
Imports AccWin.AccTools

Partial Public Class SellFactor
  Implements IDisposable
  ''' <summary>
  ''' DescType is compared against DocDescType members. A value matching none of them leaves the
  ''' template empty, so every later Replace works on an empty string and the result is empty. Each
  ''' placeholder key goes through Language.StandardText before matching, so keys are compared in
  ''' the same normalized form the configured templates are expected to use.
  ''' </summary>
  Public Shared Function GenerateDocDescription(ByVal OrderRow As AccSellFactorRow, ByVal DescType As Int32) As String
    Dim FinalDescription As String = String.Empty

    Select Case DescType
      Case DocDescType.Bharg1
        FinalDescription = AppConfig.Company.SellFactor.DescBuyMain
      Case DocDescType.Bharg2
        FinalDescription = AppConfig.Company.SellFactor.DescSellMain
      Case DocDescType.Girande1
        ' Girande1 has no template of its own; it reuses the sell template and replaces one fixed
        ' phrase in it with another.
        FinalDescription = AppConfig.Company.SellFactor.DescSellMain.Replace("فروش ", "سایر درآمدها ")
      Case DocDescType.Girande2
        FinalDescription = AppConfig.Company.SellFactor.DescBuyMain
      Case DocDescType.Girande3
        FinalDescription = AppConfig.Company.SellFactor.DescSellMain
      Case DocDescType.Sood
        FinalDescription = AppConfig.Company.SellFactor.DescSoodMain
      Case DocDescType.Zian
        FinalDescription = AppConfig.Company.SellFactor.DescZianMain
      Case DocDescType.Haml
        FinalDescription = AppConfig.Company.SellFactor.DescHaml
      Case DocDescType.Chapper
        FinalDescription = AppConfig.Company.SellFactor.DescChapper
      Case DocDescType.AvarezBuyer
        FinalDescription = AppConfig.Company.SellFactor.DescAvarezBuyer
      Case DocDescType.AvarezSeller
        FinalDescription = AppConfig.Company.SellFactor.DescAvarezSeller
    End Select

    With OrderRow
      Dim BuyTime As String = String.Empty
      Dim SellTime As String = String.Empty
      Dim ShamsiDate As New PersianDate(.OrderDate)
      ' Resolves the order's account from its four-level ID (total, control, detail 1, detail 2).
      ' When no row is found, the order placeholders are left untouched.
      Dim OrderAccount As AccListRow = FindAccListRow(.OrderTotalID, .OrderControlID, .OrderDetailID1, .OrderDetailID2, True, False)
      Dim r As SmallListsRow = dsoApp.SmallLists.FindByID(.Type)
      Dim SellFactorType As String
      ' A Type with no SmallLists row falls back to a fixed "unknown" label, so SellFactorType is
      ' never Nothing when it is trimmed below.
      If r Is Nothing Then SellFactorType = "«نامشخص»" Else SellFactorType = r.Title

      If OrderAccount IsNot Nothing Then
        ' The first placeholder gets the shortened account name and the second gets the full
        ' title.
        FinalDescription = FinalDescription.Replace(Language.StandardText("«سفارش»"), GetShortAccountName(OrderAccount.Title).Trim)
        FinalDescription = FinalDescription.Replace(Language.StandardText("«سفارش-»"), OrderAccount.Title).Trim
      End If


      ' One statement spread over continuation lines. The type is shown in parentheses only when
      ' the AccSellFactorTypeVisable setting is on and the title is not blank; otherwise the
      ' placeholder is removed.
      If AccToolsSettings.AccSellFactorTypeVisable AndAlso SellFactorType.Trim <> String.Empty Then _
      FinalDescription = FinalDescription.Replace(Language.StandardText("«نوع»"), $"({SellFactorType.Trim})") _
          Else FinalDescription = FinalDescription.Replace(Language.StandardText("«نوع»"), String.Empty)


      ' Numbers are rounded to the digit count ActualPrecision returns for the value and the
      ' configured OrderDecimals, then implicitly converted to text for Replace.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«وزن»"), Math.Round(.Request, ActualPrecision(.Request, AppConfig.Company.SellFactor.OrderDecimals)))
      ' Both spellings of the carry-unit placeholder, with and without a space, are handled. A
      ' null RequestUnit blanks them instead of calling GetUnitName.
      If Not OrderRow.IsRequestUnitNull Then
        FinalDescription = FinalDescription.Replace(Language.StandardText("«واحد حمل»"), GetUnitName(.RequestUnit)).Trim
        FinalDescription = FinalDescription.Replace(Language.StandardText("«واحدحمل»"), GetUnitName(.RequestUnit)).Trim
      Else
        FinalDescription = FinalDescription.Replace(Language.StandardText("«واحد حمل»"), String.Empty)
        FinalDescription = FinalDescription.Replace(Language.StandardText("«واحدحمل»"), String.Empty)
      End If

      FinalDescription = FinalDescription.Replace(Language.StandardText("«شماره خودرو»"), String.Empty)

      Dim SellPrice As Decimal
      Dim BuyPrice As Decimal
      Dim SellPrice2 As Decimal
      Dim BuyPrice2 As Decimal
      ' With PriceSwap on, the second prices become primary and the first become secondary. A zero
      ' swapped price falls back to the first one: SellPrice2 = 0 and SellPrice = 100 gives
      ' SellPrice = 100 and SellPrice2 = 100.
      If AppConfig.Company.SellFactor.PriceSwap Then
        SellPrice = .SellPrice2
        BuyPrice = .BuyPrice2
        SellPrice2 = .SellPrice : BuyPrice2 = .BuyPrice
        If SellPrice = 0 Then SellPrice = SellPrice2
        If BuyPrice = 0 Then BuyPrice = BuyPrice2
      Else
        SellPrice = .SellPrice : BuyPrice = .BuyPrice
        SellPrice2 = .SellPrice2 : BuyPrice2 = .BuyPrice2
      End If

      ' Girande2 and Girande3 print the secondary prices, and every other type prints the primary
      ' ones. Profit and loss below always use the primary pair.
      If DescType = DocDescType.Girande2 OrElse DescType = DocDescType.Girande3 Then
        FinalDescription = FinalDescription.Replace(Language.StandardText("«فی فروش»"), Math.Round(SellPrice2, ActualPrecision(SellPrice2, AppConfig.Company.SellFactor.OrderDecimals)))
        FinalDescription = FinalDescription.Replace(Language.StandardText("«فی خرید»"), Math.Round(BuyPrice2, ActualPrecision(BuyPrice2, AppConfig.Company.SellFactor.OrderDecimals)))

      Else
        FinalDescription = FinalDescription.Replace(Language.StandardText("«فی فروش»"), Math.Round(SellPrice, ActualPrecision(SellPrice, AppConfig.Company.SellFactor.OrderDecimals)))
        FinalDescription = FinalDescription.Replace(Language.StandardText("«فی خرید»"), Math.Round(BuyPrice, ActualPrecision(BuyPrice, AppConfig.Company.SellFactor.OrderDecimals)))
      End If


      ' Profit is sell minus buy and loss is buy minus sell. With sell 120 and buy 100, profit
      ' shows 20 and loss shows -20.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«سود»"), Math.Round(SellPrice - BuyPrice, ActualPrecision(SellPrice - BuyPrice, AppConfig.Company.SellFactor.OrderDecimals)))
      FinalDescription = FinalDescription.Replace(Language.StandardText("«زیان»"), Math.Round(BuyPrice - SellPrice, ActualPrecision(SellPrice - BuyPrice, AppConfig.Company.SellFactor.OrderDecimals)))
      ' The sell and buy term placeholders are filled by GetSellFactorType from each side's type
      ' and time fields.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«مدت فروش»"), GetSellFactorType(.SellType, .SellTime))
      FinalDescription = FinalDescription.Replace(Language.StandardText("«مدت خرید»"), GetSellFactorType(.BuyType, .BuyTime))


      ' Due dates are computed only for these paths. Haml and Chapper clear them, Bharg1 uses the
      ' buy terms, and every other type uses the sell terms. A type code outside the listed sets
      ' leaves both texts empty.
      If DescType = DocDescType.Haml OrElse DescType = DocDescType.Chapper Then
        BuyTime = String.Empty : SellTime = String.Empty
      ElseIf DescType = DocDescType.Bharg1 Then
        If .BuyType = 1 OrElse .BuyType = 2 OrElse .BuyType = 6 OrElse .BuyType = 7 OrElse .BuyType = 4 OrElse .BuyType = 10 OrElse .BuyType = 11 Then
          ' Type codes 1 and 10 count the time in months ("M"), and codes 2, 4, 6, 7 and 11 count
          ' it in days ("D"). The offset is added to ShamsiDate, which starts from OrderDate.
          If .BuyType = 1 OrElse .BuyType = 10 Then ShamsiDate.Add("M", .BuyTime) _
          Else If .BuyType = 2 OrElse .BuyType = 6 OrElse .BuyType = 7 OrElse .BuyType = 4 OrElse .BuyType = 11 Then ShamsiDate.Add("D", .BuyTime)

          ' BuyTime and SellTime are built from the same ShamsiDate, so the two due-date
          ' placeholders receive identical text. The reverse-date flag passed on is RevDate when
          ' ChangeDigitShapes is on and its negation otherwise.
          BuyTime = " سررسید " & ShamsiDate.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/")
          SellTime = " سررسید " & ShamsiDate.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/")
        End If
      ElseIf .SellType = 1 OrElse .SellType = 2 OrElse .SellType = 6 OrElse .SellType = 7 OrElse .SellType = 4 OrElse .SellType = 10 OrElse .SellType = 11 Then
        If .SellType = 1 OrElse .SellType = 10 Then ShamsiDate.Add("M", .SellTime) _
        Else If .SellType = 2 OrElse .SellType = 6 OrElse .SellType = 7 OrElse .SellType = 4 OrElse .SellType = 11 Then ShamsiDate.Add("D", .SellTime)
        BuyTime = " سررسید " & ShamsiDate.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/")
        SellTime = " سررسید " & ShamsiDate.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/")
      End If

      ' The empty strings set at the start matter here: when no branch above runs, the due-date
      ' placeholders are removed rather than left in the text.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«سررسید»"), BuyTime)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«سررسیدسفارش»"), SellTime)


      FinalDescription = FinalDescription.Replace(Language.StandardText("«شماره سفارش»"), .Number.ToString)

      ' A destination starting with "@ac" encodes an account reference as semicolon-separated
      ' parts. For example, "@ac;10;20;30;40" yields IDs 10, 20, 30 and 40 from positions 1 to 4.
      Dim Destination As String = .Destination.Trim
      If Destination.StartsWith("@ac") Then
        Dim ss() As String = Language.ReversNumFromStandardText(Destination).Split(";"c)
        ' At least five parts are required, otherwise the raw text is kept. Long.Parse throws if
        ' any of positions 1 to 4 is not numeric.
        If ss.Length >= 5 Then
          Dim tempDestination As AccListRow = FindAccListRow(Long.Parse(ss(1)), Long.Parse(ss(2)), Long.Parse(ss(3)), Long.Parse(ss(4)), True, False)
          ' When the referenced account is found, its title replaces the encoded text. When it is
          ' not found, the encoded text itself is printed.
          If tempDestination IsNot Nothing Then Destination = tempDestination.Title
        End If
      End If
      FinalDescription = FinalDescription.Replace(Language.StandardText("«مقصد»"), Destination)
      ' Two spellings of the recipient placeholder, differing in one letter form, both receive the
      ' destination.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«گیرنده»"), Destination)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«گيرنده»"), Destination)


      ' The order's own Description is inserted only when AddDescriptionToDoc is set; otherwise
      ' its placeholder is removed.
      If .AddDescriptionToDoc Then FinalDescription = FinalDescription.Replace(Language.StandardText("«توضیحات»"), .Description).Trim() Else FinalDescription = FinalDescription.Replace(Language.StandardText("«توضیحات»"), String.Empty)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«شهر»"), .City).Trim()
      FinalDescription = FinalDescription.Replace(Language.StandardText("«آدرس»"), .Address).Trim()
      FinalDescription = FinalDescription.Replace(Language.StandardText("«كد ملی»"), .MelliCode).Trim()

      ' Freight, bag-count, waybill and similar placeholders have no data on an order row, so they
      ' are blanked to keep raw tags out of the document.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«هزینه حمل»"), String.Empty)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«هزینه چاپر»"), String.Empty)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«مقدار کیسه»"), String.Empty)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«بارنامه»"), String.Empty)


      ' A seller or buyer whose account cannot be resolved is shown with a fixed "unknown" label.
      ' tmp is reused for both lookups.
      Dim PartyAccount As AccListRow = FindAccListRow(.SellerTotalID, .SellerControlID, .SellerDetailID1, .SellerDetailID2, True, False)
      Dim tmp As String = String.Empty
      If PartyAccount Is Nothing Then tmp = "نامشخص" Else tmp = PartyAccount.Title
      FinalDescription = FinalDescription.Replace(Language.StandardText("«نام فروشنده»"), tmp)

      PartyAccount = FindAccListRow(.BuyerTotalID, .BuyerControlID, .BuyerDetailID1, .BuyerDetailID2, True, False)
      If PartyAccount Is Nothing Then tmp = "نامشخص" Else tmp = PartyAccount.Title
      FinalDescription = FinalDescription.Replace(Language.StandardText("«نام خریدار»"), tmp)

      FinalDescription = FinalDescription.Replace(Language.StandardText("«پیگیری»"), .BPeygiri)
      ' Format "#" prints the request with no decimals; a request of 0 prints as empty text.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«درخواست»"), .Request.ToString("#"))
      FinalDescription = FinalDescription.Replace(Language.StandardText("«نام راننده»"), String.Empty)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«تلفن راننده»"), String.Empty)


      If Not .IsRequestUnitNull Then FinalDescription = FinalDescription.Replace(Language.StandardText("«واحد»"), GetUnitName(.RequestUnit)) Else FinalDescription = FinalDescription.Replace(Language.StandardText("«واحد»"), String.Empty)

      ' Both date placeholders show the order date converted by GeorgianToPersian, using the
      ' negated TarikhShamsi and TarikhBaGharn settings.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«تاريخ»"), PersianDate.GeorgianToPersian(.OrderDate, Not AppConfig.Company.TarikhShamsi, Not AppConfig.Company.TarikhBaGharn, "/"))

      FinalDescription = FinalDescription.Replace(Language.StandardText("«تاريخ سفارش»"), PersianDate.GeorgianToPersian(.OrderDate, Not AppConfig.Company.TarikhShamsi, Not AppConfig.Company.TarikhBaGharn, "/"))

      ' The order number was already substituted earlier, so this second Replace only matters if
      ' the key text still appears in the template after the intervening replacements.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«شماره سفارش»"), .Number.ToString)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«سریال»"), String.Empty)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«تاریخ حمل»"), String.Empty)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«پته»"), String.Empty)

      ' Two spellings of the origin placeholder both receive Source.
      FinalDescription = FinalDescription.Replace(Language.StandardText("«مبدا»"), .Source)
      FinalDescription = FinalDescription.Replace(Language.StandardText("«مبداء»"), .Source)
    End With

    ' The text is cut to at most 2000 characters before the final StandardText pass. Shorter text
    ' keeps its full length, because n is only lowered when it exceeds the limit.
    Dim n As Int32 = FinalDescription.Length
    If n > 2000 Then n = 2000
    Return Language.StandardText(FinalDescription.Substring(0, n), False, AppConfig.Global.ChangeDigitShapes)
  End Function
End Class
