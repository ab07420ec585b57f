' Holds the layout types for printing an invoice and the comparer that orders its detail rows.
' FactorPrintFlags is a bit set that switches optional parts on or off, such as the logo, each
' seller and buyer field, the code column, a second unit and the amount written in words.
' ActiveItems gives one number to each element on the page. FactorDefinitionType stores the
' rectangles, column widths, fonts, images and brushes for one invoice layout. RowComparer orders
' detail rows by reading the sort string of the owning table's default view.
Imports System.Windows
Imports AccWin.Tools
Imports AccWin.AccTools
Imports AccWinData.dsFactor

Partial Public Class FactorPrint
  Inherits BaseFormRad

  ''' <summary>
  ''' The type is Long, but each value is written as a power of two, so each member is one bit and
  ''' the members can be combined with Or. The seller fields sit in bits 4 to 12 and the buyer
  ''' fields in bits 16 to 24.
  ''' </summary>
  <Flags> Public Enum FactorPrintFlags As Long
    None = 0

    ''' <summary>
    ''' Bits 1 to 3 and 13 to 15 are not used by any member.
    ''' </summary>
    ShowLogo = 2 ^ 0

    ShowSellerName = 2 ^ 4
    ShowSellerFinancialCode = 2 ^ 5
    ShowSellerAddress = 2 ^ 6
    ShowSellerTel = 2 ^ 7
    ShowSellerFax = 2 ^ 8
    ShowSellerEmail = 2 ^ 9
    ShowSellerWeb = 2 ^ 10
    ShowSellerShenas = 2 ^ 11
    ShowSellerPosti = 2 ^ 12
    ''' <summary>
    ''' This is the Or of seller bits 4 through 12: 2^13 - 2^4 = 8192 - 16 = 8176. Adding a seller
    ''' bit outside that range means this total must change too.
    ''' </summary>
    ShowSeller = 8176

    ShowBuyerName = 2 ^ 16
    ShowBuyerFinancialCode = 2 ^ 17
    ShowBuyerAddress = 2 ^ 18
    ShowBuyerTel = 2 ^ 19
    ShowBuyerFax = 2 ^ 20
    ShowBuyerEmail = 2 ^ 21
    ShowBuyerWeb = 2 ^ 22
    ShowBuyerShenas = 2 ^ 23
    ShowBuyerPosti = 2 ^ 24
    ''' <summary>
    ''' This is the Or of buyer bits 16 through 24: 2^25 - 2^16 = 33554432 - 65536 = 33488896.
    ''' ShowUnit2 at bit 25 lies just outside it.
    ''' </summary>
    ShowBuyer = 33488896

    ''' <summary>
    ''' The members are declared out of bit order. The highest bit used is 27, so any combination of
    ''' these flags stays below 2^31.
    ''' </summary>
    ShowCode = 2 ^ 27
    ShowUnit2 = 2 ^ 25
    ShowAlphabetRial = 2 ^ 26

  End Enum

  ''' <summary>
  ''' Only None has an explicit value. Margin is 1 and each later member adds one, so Seller is 24
  ''' and PrePay is 103. Inserting a member renumbers every member after it.
  ''' </summary>
  Public Enum ActiveItems As Integer
    None = 0
    Margin
    Logo
    Title
    NumberLbl
    Number
    DateOfLbl
    DateOf
    TaxStatusLbl
    TaxStatus
    TaxidLbl
    Taxid
    IrTaxidLbl
    IrTaxid
    IrTaxNumLbl
    IrTaxNum
    TaxRefLbl
    TaxRef
    TaxFormTypeLbl
    TaxFormType
    TolidAzLbl
    TolidAz
    TolidLbl
    Tolid
    Seller
    SellerTitlelbl
    SellerTitle
    SellerName
    SellerFinancialCodeLbl
    SellerFinancialCode
    SellerAddressLbl
    SellerAddress
    SellerTelLbl
    SellerTel
    SellerFaxLbl
    SellerFax
    SellerEmailLbl
    SellerEmail
    SellerWebLbl
    SellerWeb
    SellerShenasLbl
    SellerShenas
    SellerPostiLbl
    SellerPosti
    Buyer
    BuyerTitleLbl
    BuyerTitle
    BuyerName
    BuyerFinancialCodeLbl
    BuyerFinancialCode
    BuyerAddressLbl
    BuyerAddress
    BuyerTelLbl
    BuyerTel
    BuyerFaxLbl
    BuyerFax
    BuyerEmailLbl
    BuyerEmail
    BuyerWebLbl
    BuyerWeb
    BuyerShenasLbl
    BuyerShenas
    BuyerPostiLbl
    BuyerPosti
    ''' <summary>
    ''' These members share their names with the FactorDefinitionType height and column-width
    ''' fields, for example GrandTotalLine and GrandTotalWidth. They are not rectangles.
    ''' </summary>
    DetailTitleHeight
    ItemHeight
    GrandTotalLine
    MaliatAvarezLine
    DiscontTotalLine
    DiscontLine
    TotalPriceLine
    NetPriceLine
    UnitLine
    ZowjKolLine
    ZowjInUnitLine
    WidthLine
    LenghtLine
    HeighLine
    ValueLine
    DescriptionLine
    Summary
    SumLine
    SumLbl
    Sum
    DiscontLbl
    Discont
    DiscontTotalLbl
    DiscontTotal
    AvarezLbl
    Avarez
    HamlLbl
    Haml
    PayableLbl
    Payable
    SellTypeLbl
    ''' <summary>
    ''' ValueSum sits between SellTypeLbl (94) and SellType (96), so its value is 95.
    ''' </summary>
    ValueSum
    SellType
    PayableAlphabet
    DescriptionLbl
    Description
    SellerSign
    BuyerSign
    PrePayLbl
    PrePay

  End Enum

  ''' <summary>
  ''' The structure is a value type, so assigning it copies every field. The array fields are
  ''' references, though, so a copy shares the same image bytes. A new instance has empty
  ''' rectangles, zero widths and Nothing in its fonts, brushes, arrays and strings.
  ''' </summary>
  Public Structure FactorDefinitionType
    'Image
    Public ShowFlag As Integer
    Public Margin As Rectangle
    Public LogoLoc As Rectangle

    ' Title
    Public TitleLoc As Rectangle

    'Details
    Public NumberLblLoc As Rectangle
    Public NumberLoc As Rectangle
    Public DateLblLoc As Rectangle
    Public DateLoc As Rectangle
    Public TaxStatusLblLoc As Rectangle
    Public TaxStatusLoc As Rectangle
    Public TaxidLblLoc As Rectangle
    Public TaxidLoc As Rectangle
    Public IrTaxidLblLoc As Rectangle
    Public IrTaxidLoc As Rectangle
    Public IrTaxNumLblLoc As Rectangle
    Public IrTaxNumLoc As Rectangle
    Public TaxRefLblLoc As Rectangle
    Public TaxRefLoc As Rectangle
    Public TaxFormTypeLblLoc As Rectangle
    Public TaxFormTypeLoc As Rectangle
    Public TolidAzLblLoc As Rectangle
    Public TolidAzLoc As Rectangle
    Public TolidLblLoc As Rectangle
    Public TolidLoc As Rectangle

    'Seller / Buyer
    Public SellerLoc As Rectangle
    Public SellerTitleLblLoc As Rectangle
    Public SellerTitleLoc As Rectangle
    Public SellerFinancialCodeLblLoc As Rectangle
    Public SellerFinancialCodeLoc As Rectangle
    Public SellerAddressLblLoc As Rectangle
    Public SellerAddressLoc As Rectangle
    Public SellerTelLblLoc As Rectangle
    Public SellerTelLoc As Rectangle
    Public SellerFaxLblLoc As Rectangle
    Public SellerFaxLoc As Rectangle
    Public SellerEmailLblLoc As Rectangle
    Public SellerEmailLoc As Rectangle
    Public SellerWebLblLoc As Rectangle
    Public SellerWebLoc As Rectangle
    Public SellerPostiLblLoc As Rectangle
    Public SellerPostiLoc As Rectangle
    Public SellerShenasLblLoc As Rectangle
    Public SellerShenasLoc As Rectangle

    Public BuyerLoc As Rectangle
    Public BuyerTitleLblLoc As Rectangle
    Public BuyerTitleLoc As Rectangle
    Public BuyerFinancialCodeLblLoc As Rectangle
    Public BuyerFinancialCodeLoc As Rectangle
    Public BuyerAddressLblLoc As Rectangle
    Public BuyerAddressLoc As Rectangle
    Public BuyerTelLblLoc As Rectangle
    Public BuyerTelLoc As Rectangle
    Public BuyerFaxLblLoc As Rectangle
    Public BuyerFaxLoc As Rectangle
    Public BuyerEmailLblLoc As Rectangle
    Public BuyerEmailLoc As Rectangle
    Public BuyerWebLblLoc As Rectangle
    Public BuyerWebLoc As Rectangle
    Public BuyerShenasLblLoc As Rectangle
    Public BuyerShenasLoc As Rectangle
    Public BuyerPostiLblLoc As Rectangle
    Public BuyerPostiLoc As Rectangle

    ' Data Grid
    Public DetailLoc As Rectangle
    ''' <summary>
    ''' The grid is described by the DetailLoc rectangle plus one title height, one row height and a
    ''' single width per column, not a rectangle per cell.
    ''' </summary>
    Public DetailTitleHeight As Integer
    Public ItemHeight As Integer
    Public TotalPriceWidth As Integer
    Public NetPriceWidth As Integer
    Public UnitWidth As Integer
    Public ValueWidth As Integer
    Public DescriptionWidth As Integer
    Public CodeWidth As Integer
    Public WidthWidth As Integer
    Public LenghtWidth As Integer
    Public HeighWidth As Integer
    Public ZowjKolWidth As Integer
    Public ZowjInUnitLineWidth As Integer

    'Summary
    Public SummaryLoc As Rectangle
    Public SumWidth As Integer
    Public SumLblLoc As Rectangle
    Public SumLoc As Rectangle
    Public AvarezLblLoc As Rectangle
    Public AvarezLoc As Rectangle
    Public HamlLblLoc As Rectangle
    Public HamlLoc As Rectangle
    Public PrePayLblLoc As Rectangle
    Public PrePayLoc As Rectangle
    Public DiscontLblLoc As Rectangle
    Public DiscontLoc As Rectangle
    Public PayableLblLoc As Rectangle
    Public PayableLoc As Rectangle
    Public SellTypeLblLoc As Rectangle
    Public SellTypeLoc As Rectangle
    Public PayableAlphabetLoc As Rectangle
    Public DescriptionLblLoc As Rectangle
    Public DescriptionLoc As Rectangle
    Public SellerSignLoc As Rectangle
    Public BuyerSignLoc As Rectangle

    'Fonts
    Public TitleFont As Font
    Public LableFont As Font
    Public ValueFont As Font
    Public VerticalTitleFont As Font
    Public SellerNameFont As Font
    Public BuyerNameFont As Font
    Public DetailTitleFont As Font
    Public DetailTextFont As Font
    Public DetailDigitFont As Font
    Public SummaryTextFont As Font
    Public SummaryDigitFont As Font
    Public PayableTextFont As Font
    Public PayableDigitFont As Font
    Public PayableAlphabetFont As Font
    Public DescriptionLblFont As Font
    Public DescriptionFont As Font

    'Image
    Public LogoImg As Byte()
    Public HeaderImg As Byte()
    Public BuyerSignImg As Byte()
    Public SellerSignImg As Byte()
    Public WatermarkImg As Byte()
    Public FactorImage As String

    Public GrandTotalWidth As Integer
    Public MaliatAvarezWidth As Integer


    Public DiscontTotalWidth As Integer
    Public DiscontWidth As Integer
    Public DiscontTotalLoc As Rectangle
    Public DiscontTotalLblLoc As Rectangle
    Public ValueSumLoc As Rectangle
    Public SellerBackground As SolidBrush
    Public DateSeparator As String
    Public PrintCentury As Boolean
    Public EvenBackground As SolidBrush
    Public PrintFormat As Integer
  End Structure

  Partial Public Class RowComparer
    Inherits System.Collections.Generic.Comparer(Of ViwAccFactorDetailRow)

    ''' <summary>
    ''' The result follows the sign convention of Comparer: -1 puts param1 first, 1 puts it after,
    ''' and 0 means equal. Only param1's table is consulted for the sort order. A Nothing param1
    ''' therefore fails at the cast before any comparison is made.
    ''' </summary>
    Public Overrides Function Compare(ByVal param1 As ViwAccFactorDetailRow, ByVal param2 As ViwAccFactorDetailRow) As Integer

      ' The sort string is read again on every call, and the match is exact after trimming. So
      ' "OrderTitle" without brackets, "[OrderTitle] ASC" or a sort on several columns all fall
      ' through to the ID ordering.
      Select Case CType(param1, DataRow).Table.DefaultView.Sort.Trim
        Case "[OrderTitle]"
          If param1.OrderTitle < param2.OrderTitle Then
            Return -1
          ElseIf param1.OrderTitle > param2.OrderTitle Then
            Return 1
          Else
            Return 0
          End If
        ' A DESC case returns the opposite sign of its ascending case. For example, with
        ' "[NetPrice] DESC" and net prices 5 and 9, 5 < 9 gives 1, so the row with 5 is placed
        ' after the row with 9.
        Case "[OrderTitle] DESC"
          If param1.OrderTitle < param2.OrderTitle Then
            Return 1
          ElseIf param1.OrderTitle > param2.OrderTitle Then
            Return -1
          Else
            Return 0
          End If
        Case "[OrderCode]"
          If param1.OrderCode < param2.OrderCode Then
            Return -1
          ElseIf param1.OrderCode > param2.OrderCode Then
            Return 1
          Else
            Return 0
          End If
        Case "[OrderCode] DESC"
          If param1.OrderCode < param2.OrderCode Then
            Return 1
          ElseIf param1.OrderCode > param2.OrderCode Then
            Return -1
          Else
            Return 0
          End If

        Case "[Request]"
          If param1.Request < param2.Request Then
            Return -1
          ElseIf param1.Request > param2.Request Then
            Return 1
          Else
            Return 0
          End If
        Case "[Request] DESC"
          If param1.Request < param2.Request Then
            Return 1
          ElseIf param1.Request > param2.Request Then
            Return -1
          Else
            Return 0
          End If
        ' Comparing strings with < and > follows the project's Option Compare setting, so whether
        ' case matters depends on that setting and not on the DataView.
        Case "[UnitName]"
          If param1.UnitName < param2.UnitName Then
            Return -1
          ElseIf param1.UnitName > param2.UnitName Then
            Return 1
          Else
            Return 0
          End If
        Case "[UnitName] DESC"
          If param1.UnitName < param2.UnitName Then
            Return 1
          ElseIf param1.UnitName > param2.UnitName Then
            Return -1
          Else
            Return 0
          End If
        Case "[NetPrice]"
          If param1.NetPrice < param2.NetPrice Then
            Return -1
          ElseIf param1.NetPrice > param2.NetPrice Then
            Return 1
          Else
            Return 0
          End If
        Case "[NetPrice] DESC"
          If param1.NetPrice < param2.NetPrice Then
            Return 1
          ElseIf param1.NetPrice > param2.NetPrice Then
            Return -1
          Else
            Return 0
          End If
        Case "[TotalPrice]"
          If param1.TotalPrice < param2.TotalPrice Then
            Return -1
          ElseIf param1.TotalPrice > param2.TotalPrice Then
            Return 1
          Else
            Return 0
          End If
        Case "[TotalPrice] DESC"
          If param1.TotalPrice < param2.TotalPrice Then
            Return 1
          ElseIf param1.TotalPrice > param2.TotalPrice Then
            Return -1
          Else
            Return 0
          End If
        ' Any sort string not matched above orders the rows by ascending ID. An empty Sort also
        ' lands here.
        Case Else
          If param1.ID < param2.ID Then
            Return -1
          ElseIf param1.ID > param2.ID Then
            Return 1
          Else
            Return 0
          End If
      End Select

    End Function

  End Class

End Class
