Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' The company's configuration: one section per part of the program (Company, Global, Factor,
''' SellAndBuy, POS, Warehouse, DefDocument, ...). Each section's fields are stored in the
''' company's database as text, one row per field (table AccConfig: Section, Name, Value);
''' Load reads them and Save writes them back.
''' </summary>
Public Class AccConfigurationValues

#Region " Types "
    ''' <summary>An account of the chart: the IDs of its four levels (0 where a level is not used).</summary>
    Public Structure Account
        ''' <summary>
        ''' Each level is a plain Long, and 0 means the level is unused, so an account set only to
        ''' its first two levels keeps DetailID1 and DetailID2 at 0.
        ''' </summary>
        Public TotalID As Long
        Public ControlID As Long
        Public DetailID1 As Long
        Public DetailID2 As Long

        Public Sub New(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long)
            Me.TotalID = TotalID
            Me.ControlID = ControlID
            Me.DetailID1 = DetailID1
            Me.DetailID2 = DetailID2
        End Sub

        ''' <summary>Clears the account (every level 0).</summary>
        Public Sub Empty()
            ' Because Account is a Structure, Empty clears only the variable or field it is called
            ' on; a copy taken before the call keeps its levels.
            TotalID = 0 : ControlID = 0 : DetailID1 = 0 : DetailID2 = 0
        End Sub

        ''' <summary>No account is set.</summary>
        Public ReadOnly Property IsEmpty As Boolean
            Get
                ' True only when all four levels are 0, as for New Account, so the empty account
                ' that GetFixedInAccount returns for an unknown warehouse tests as empty.
                Return TotalID = 0 AndAlso ControlID = 0 AndAlso DetailID1 = 0 AndAlso DetailID2 = 0
            End Get
        End Property

        Public Overrides Function ToString() As String
            ' This is the text Save stores for every Account field, because ToText hands the
            ' structure to Convert.ToString, which ends at this method; New Account(1, 12, 0, 0)
            ' becomes "1,12,0,0", which Parse reads back.
            Return TotalID & "," & ControlID & "," & DetailID1 & "," & DetailID2
        End Function

        Public Shared Function Parse(ByVal Value As String) As Account
            ' Appending ",,," makes sure p has at least four parts even for short or empty text;
            ' "7,3" becomes "7,3,,," and splits into "7", "3", "", "", "".
            Dim p() As String = (Value & ",,,").Split(","c)
            ' Val reads the leading number of each part and gives 0 for an empty or non-numeric
            ' one, so "7,3" yields Account(7, 3, 0, 0) and "" yields an empty account.
            Return New Account(Val(p(0)), Val(p(1)), Val(p(2)), Val(p(3)))
        End Function
    End Structure

    ''' <summary>Kind of a voucher line's source (AccDocItem's document-type column).</summary>
    Public Enum DocumentTypes
        ''' <summary>
        ''' These numbers are the values kept in data, and POS is 30 rather than 2, so code should
        ''' compare against the members and not against positions.
        ''' </summary>
        Normal = 0
        Sell = 1
        POS = 30
    End Enum

    ''' <summary>How the goods of an invoice are measured.</summary>
    Public Enum SellingTypes
        ''' <summary>
        ''' FactorValue.SellingType is saved as this number (ToText writes CInt of the enum), so
        ''' changing a member's value changes the meaning of saved rows.
        ''' </summary>
        Unit = 0
        ZowjKol = 1
        Tol = 2
        kg = 3
        Meters = 4
    End Enum

    ''' <summary>Kind of a unit conversion row.</summary>
    Public Enum UnitType
        One = 0
        Parcent = 1
    End Enum

    ''' <summary>Which code of the goods a printed invoice shows.</summary>
    Public Enum PrintCodeTypeStruct
        Code = 0
        BarCode = 1
        IranCode = 2
        StandardCode = 3
    End Enum

    ''' <summary>Whether a printed invoice shows the account code, and how.</summary>
    Public Enum FactorPrintCodeType
        No = 0
        [Default] = 1
        Settings = 2
    End Enum

    ''' <summary>Look of a printed invoice.</summary>
    Public Enum FactorFormatType
        Normal = 0
        Gray = 1
    End Enum

    ''' <summary>How the mean price of goods is taken.</summary>
    Public Enum WarehouseMeanTypes
        ''' <summary>
        ''' Warehouse.MeanType is saved as its number; FromText uses Enum.ToObject, which accepts a
        ''' number with no member, so an unknown stored number loads as an undefined value rather
        ''' than failing.
        ''' </summary>
        Weighted = 0
        Immediate = 1
        MonthPrice = 2
        MonthNetPrice = 3
        CurrentPrice = 4
        CurrentNetPrice = 5
        ByOutput = 6
        ByOutputMean = 7
        DeadLine = 8
        [Optional] = 9
        DargardanHayeTulidi = 10
        DargardanHayeEjra = 11
    End Enum

    ''' <summary>How vouchers are made from warehouse (and POS) forms.</summary>
    Public Enum WarehouseDocGenerationTypes
        ''' <summary>
        ''' POS.DocGeneration uses this enum as well as Warehouse.DocGeneration, so a member change
        ''' affects both sections' saved numbers.
        ''' </summary>
        Brief = 0
        Detailed = 1
        Coded = 2
        Temp2 = 3
    End Enum

    ''' <summary>The date no date is given.</summary>
    Public Shared ReadOnly NullDate As Date = New Date(1900, 1, 1)
#End Region

#Region " Sections "
    ''' <summary>
    ''' A nested section: its fields are stored under keys that begin with the name of the field
    ''' holding it, for example "Company.Title", and its own nested SellFactor under
    ''' "Company.SellFactor.&lt;name&gt;".
    ''' </summary>
    Public Class CompanyInfo
        ''' <summary>How amounts are cut to whole units.</summary>
        Public Enum DecimalCutType
            NoChange = 0
            Truncate = 1
            TwoDecimal = 2
        End Enum
        ''' <summary>How many decimals amounts show.</summary>
        Public Enum DecimalShowType
            NoDecimal = 0
            TwoDecimal = 1
        End Enum

        Public Title As String = ""
        Public SysName As String = ""
        Public Address As String = ""
        Public Tel As String = ""
        Public Fax As String = ""
        Public Email As String = ""
        Public Web As String = ""
        Public PostalCode As String = ""
        Public FinancialCode As String = ""
        Public ShomShenas As String = ""
        ''' <summary>
        ''' Field initializers are the defaults; Load overwrites a field only when AccConfig has a
        ''' row for its key, so a field with no row keeps this value.
        ''' </summary>
        Public PriceUnit As String = "ریال"
        Public TarikhShamsi As Boolean = True
        Public TarikhBaGharn As Boolean = True
        Public TarikhMask As String = "0000/00/00"
        Public Decimals As Integer = 0
        ''' <summary>
        ''' Saved as the enum number, so "0" is NoDecimal and "1" is TwoDecimal.
        ''' </summary>
        Public RialDecimal As DecimalShowType = DecimalShowType.NoDecimal
        Public RialDecimalBalance As DecimalCutType = DecimalCutType.NoChange
        Public RialDecimalLedger As DecimalCutType = DecimalCutType.NoChange
        Public ValueNegativeDebit As Boolean
        Public ValueNegativeCredit As Boolean
        Public ValueNegativeBoth As Boolean
        ''' <summary>
        ''' Each Account is stored as one row holding its "TotalID,ControlID,DetailID1,DetailID2"
        ''' text, not as four rows.
        ''' </summary>
        Public TotalAccountCash As Account
        Public TotalAccountBank As Account
        Public TotalAccountAshkhas As Account
        Public TotalAccountDaryaftani As Account
        Public TotalAccountPardakhtani As Account
        Public TotalAccountJarianVosul As Account
        Public TotalAccountSherkat As Account
        ''' <summary>The parts of the program the company uses (bits of SharedData.SystemAccessType).</summary>
        Public SystemAccess As Long
        ''' <summary>
        ''' Because SellFactorValue is a class, ReadSection and WriteSection recurse into this
        ''' instance, so it must not be Nothing when Load or Save runs; the recursion calls GetType
        ''' on it.
        ''' </summary>
        Public SellFactor As New SellFactorValue
    End Class

    Public Class SellFactorValue
        ''' <summary>
        ''' Decimals are written and read with the invariant culture, so 1.5 is stored as "1.5"
        ''' whatever the machine's number format.
        ''' </summary>
        Public UnitMultiply As Decimal = 1
        ''' <summary>The abbreviation of the orders' unit.</summary>
        Public UnitAbr As String = ""
        ''' <summary>A text message goes to the buyer on an order / on a truck, with these texts.</summary>
        Public SMSOrder2Buyer As Boolean
        Public SMSTruck2Buyer As Boolean
        Public SMSOrder2BuyerText As String = ""
        Public SMSTruck2BuyerText As String = ""
        Public OrderDecimals As Integer = 0
        Public AllSameUnit As Boolean
        ''' <summary>The second (weighed) document of an order is decided automatically: by value (ValueFrom..ValueTo), by percent (PercentFrom..PercentTo), as Conditions says (1 value, 2 percent, 3 both).</summary>
        Public Automatic As Boolean
        ''' <summary>
        ''' Conditions is a plain Integer, not an enum, so any number loads without a check.
        ''' </summary>
        Public Conditions As Integer
        Public ValueFrom As Decimal
        Public ValueTo As Decimal
        Public PercentFrom As Decimal
        Public PercentTo As Decimal
        Public CreateCostCenter As Boolean
        Public CCBuyerDoc As Integer
        Public CCSellerDoc As Integer
        Public PrjBuyerDoc As Integer
        Public PrjSellerDoc As Integer
        Public PriceSwap As Boolean
        Public Price2Doc As Boolean
        Public Price2DocBenefitAccAsOrder As Boolean
        Public ShowSellPrice2 As Boolean
        Public ShowBuyPrice2 As Boolean
        Public DocUseSellAccount As Boolean
        Public GenFullDoc As Boolean
        Public HamlAndChaperIsTotal As Boolean
        Public UseHamlAndChaper As Boolean
        Public Avarez As Boolean
        Public SeparetProlongedSalesProfit As Boolean
        Public OrderLoadPrevYear As Boolean
        Public ShowBarnamehInTrucks As Boolean
        Public ShowSellTypeInTrucks As Boolean
        Public ShowSellPriceInTrucks As Boolean
        Public ShowOrderDateInTrucks As Boolean
        Public ImportOrderCustCodeFromBuyer As Integer
        Public ImportOrderHamlCodeFromSeller As Integer
        Public ModallalCustCode As Long
        Public UseSign1 As Boolean
        Public UseSign2 As Boolean
        Public Buyer As String = ""
        Public MailOrderSubject As String = ""
        Public MailOrderBody As String = ""
        Public DescSell As String = ""
        Public DescSellMain As String = ""
        Public DescBuy As String = ""
        Public DescBuyMain As String = ""
        Public DescHaml As String = ""
        Public DescChapper As String = ""
        Public DescSood As String = ""
        Public DescSoodMain As String = ""
        Public DescZian As String = ""
        Public DescZianMain As String = ""
        Public DescAvarezSeller As String = ""
        Public DescAvarezBuyer As String = ""
    End Class

    ''' <summary>
    ''' Saved under "Global."; the field is declared as [Global] only because Global is a keyword,
    ''' and its FieldInfo.Name, which becomes the key prefix, is "Global".
    ''' </summary>
    Public Class GlobalValue
        ''' <summary>How books separate their dates and vouchers.</summary>
        Public Enum DateSeparatorType
            None = 0
            SingleLine = 1
            DoubleLine = 2
        End Enum

        Public ChangeDigitShapes As Boolean = True
        Public RevDate As Boolean
        Public StandardBalancReport As Boolean
        Public LeftMargin As Boolean
        Public UseMultilineDescription As Boolean
        ''' <summary>
        ''' Defaults to 30 rows until a saved value replaces it.
        ''' </summary>
        Public LedgerDailyRows As Integer = 30
        Public LedgerDailyRowsFixed As Boolean
        Public LedgerRowsFixed As Boolean
        Public ShowDocDescInJournal As Boolean
        Public ShowConstDescInLedgers As Boolean
        Public ShowConstDescInJournal As Boolean
        Public SearchSelect As Boolean
        Public DefaultUnit As Integer
        Public BookShowRowInPage As Boolean
        Public BookNotPrintSum As Boolean
        ''' <summary>
        ''' Both book separators share the DateSeparatorType enum and are each stored as its number.
        ''' </summary>
        Public BookDateSeparatorType As DateSeparatorType
        Public BookDocSeparatorType As DateSeparatorType
        Public SumUpInAccList As Boolean
        Public UseUniqueWarehouseInfo As Boolean
        Public JournalFactorNumShow As Integer
        Public HideNumberInChequeList As Boolean
        Public HideDateInChequeList As Boolean
        Public AllowTempDoc As Boolean
        Public ProfitAccount As Account
        Public ProfitAccount2 As Account
        Public ProfitAccount3 As Account
        Public LossAccount As Account
        Public LossAccount2 As Account
        Public LossAccount3 As Account
        Public SeparetProlongedSalesProfitAccount As Account
        Public AvarezSellerAccount As Account
        Public AvarezBuyerAccount As Account
    End Class

    ''' <summary>
    ''' Saved under the "Factor." prefix, one row per field and one row per array element.
    ''' </summary>
    Public Class FactorValue
        Public SellingType As SellingTypes = SellingTypes.Unit
        Public Use2Unit As Boolean
        Public UniqueUnit As Boolean
        Public UseNewTax As Boolean
        Public Decimals As Integer = 0
        Public NumberLen As Integer = 0
        ''' <summary>
        ''' Defaults to warehouse 1, not 0.
        ''' </summary>
        Public WarehouseNo As Integer = 1
        Public EditByListDays As Integer = 0
        Public FactorFormat As FactorFormatType = FactorFormatType.Normal
        Public PrintAccCode As FactorPrintCodeType = FactorPrintCodeType.No
        Public PrintCodeType As PrintCodeTypeStruct = PrintCodeTypeStruct.Code
        Public FixedAccForDocs As Boolean
        Public FixedAccount As Account
        Public AvarezAfterDiscont As Boolean
        ''' <summary>
        ''' The default names are used only while no saved row exists for them.
        ''' </summary>
        Public FactorName As String = "فاکتور فروش"
        Public FactorReturnName As String = "برگشت از فروش"
        Public FactorGheiRasmiName As String = "فاکتور غیر رسمی"
        Public PishFactorName As String = "پیش فاکتور"
        Public KharidName As String = "فاکتور خرید"
        ''' <summary>The texts printed under the invoice, the pro forma and the return.</summary>
        Public FactorDiscription As String = ""
        Public PishDiscription As String = ""
        Public ReturnDiscription As String = ""
        Public TitleText As String = ""
        Public FactorRightText As String = ""
        Public ValueText As String = "مقدار"
        Public ZowjText As String = ""
        Public MainUnitText As String = ""
        Public WidthText As String = "عرض"
        Public LenghtText As String = "طول"
        Public HeightText As String = "ارتفاع"
        Public DimentionText As String = "ابعاد"
        Public DetailText As String = ""
        Public DiscontText As String = ""
        Public MaliatText As String = ""
        Public PrePayText As String = ""
        Public HamlText As String = ""
        Public SumBuyerText As String = ""
        Public BuyDetailText As String = ""
        Public BuyDiscontText As String = ""
        Public BuyMaliatText As String = ""
        Public BuyPrePayText As String = ""
        Public BuyHamlText As String = ""
        Public BuySumBuyerText As String = ""
        Public SellerName As String = ""
        Public SellerSign As String = ""
        Public SellerSiteName As String = ""
        Public SellerEmailName As String = ""
        Public BuyerSign As String = ""
        Public BuyerSiteName As String = ""
        Public BuyerEmailName As String = ""
        Public PrintBuyerRemDebitText As String = ""
        Public PrintBuyerRemCreditText As String = ""
        Public QRCode As String = ""
        ''' <summary>Image files of the printed invoice (Nothing when none is set).</summary>
        Public HeaderImg As Byte()
        ''' <summary>
        ''' Save writes each image as Base64 text, or "" when the field is Nothing, and Load turns
        ''' "" back into Nothing and anything else into bytes; text that is not valid Base64 makes
        ''' Convert.FromBase64String throw and stops Load.
        ''' </summary>
        Public FactorLogoImg As Byte()
        Public SellerSignImg As Byte()
        Public BuyerSignImg As Byte()
        Public WatermarkImg As Byte()
        ''' <summary>
        ''' Singles are written with the invariant culture, so 45 is stored as "45" and a fraction
        ''' always uses ".".
        ''' </summary>
        Public WatermarkDegre As Single = 45
        Public WatermarkSize As Single = 1
        Public WatermarkTransparency As Integer = 64
        ''' <summary>Per invoice layout (DefineType): the watermark text and image are shown.</summary>
        Public ShowWatermakText(9) As Boolean
        ''' <summary>
        ''' An array of 10 Booleans (indexes 0 to 9), stored as keys "Factor.ShowWatermakImage(0)"
        ''' to "Factor.ShowWatermakImage(9)"; each is written as "True" or "False".
        ''' </summary>
        Public ShowWatermakImage(9) As Boolean
        ''' <summary>Bits of PrintBuyerRemainderITEM.</summary>
        Public PrintBuyerRemainder As Integer
        ''' <summary>
        ''' An Integer with no range check on load.
        ''' </summary>
        Public PrintRecCorners As Integer
        Public PrintRecForNumbers As Boolean
        Public PrintRecForAccNo As Boolean
        Public PrintRecForPostCode As Boolean
        Public PrintRecForID As Boolean
        Public PrintSellerBuyerAlone As Boolean
        Public PrintForDarman As Boolean
        ''' <summary>
        ''' Defaults of True hold only while no row exists; once Save has run, the stored "True" or
        ''' "False" decides.
        ''' </summary>
        Public PrintSeller As Boolean = True
        Public PrintSellerName As Boolean = True
        Public PrintSellerLogo As Boolean
        Public PrintSellerTel As Boolean
        Public PrintSellerFax As Boolean
        Public PrintSellerAddress As Boolean
        Public PrintSellerAccNo As Boolean
        Public PrintSellerEmail As Boolean
        Public PrintSignBox As Boolean
        Public PrintTaxs As Boolean
        Public PrintFormNums As Boolean
        Public PrintFullPage As Boolean
        Public PrintAutoRowHeight As Boolean
        Public PrintUserNumber As Boolean
        Public PrintSum As Boolean = True
        Public PrintRial As Boolean
        Public PrintLastTitle As Boolean
        Public ShowSumAllPage As Boolean
        Public ShowSignAllPage As Boolean
        Public ShowPrePayment As Boolean
        Public SellerInRight As Boolean
        Public TrimLastDash As Boolean
        Public TrimLastBraces As Boolean
    End Class

    ''' <summary>Colour of a sell/buy list row by its time (Type 1: by the time of day).</summary>
    Public Class DisplayColor
        ''' <summary>
        ''' Stored as a plain Integer with no conversion.
        ''' </summary>
        Public Color As Integer
        Public Time As Integer
        Public Type As Integer
    End Class

    Public Class SellAndBuyValue
        Public ColorizeF9 As Boolean
        Public ColorizeFactor As Boolean
        ''' <summary>
        ''' Black.ToArgb is a negative Integer (-16777216), and it is stored as that signed number.
        ''' </summary>
        Public DefaultDisplayColor As Integer = System.Drawing.Color.Black.ToArgb
        ''' <summary>
        ''' Each of the nine colour rules is its own nested section, for example
        ''' "SellAndBuy.DisplayColors01.Time".
        ''' </summary>
        Public DisplayColors01 As New DisplayColor
        Public DisplayColors02 As New DisplayColor
        Public DisplayColors03 As New DisplayColor
        Public DisplayColors04 As New DisplayColor
        Public DisplayColors05 As New DisplayColor
        Public DisplayColors06 As New DisplayColor
        Public DisplayColors07 As New DisplayColor
        Public DisplayColors08 As New DisplayColor
        Public DisplayColors09 As New DisplayColor
    End Class


    Public Class WarehouseValue
        Public Decimals As Integer = 0
        ''' <summary>
        ''' Defaults to one warehouse.
        ''' </summary>
        Public MaxWarehouseCount As Integer = 1
        ''' <summary>Names and codes of the warehouses, by number (1..MaxWarehouseCount).</summary>
        Public WareNames(20) As String
        ''' <summary>
        ''' Arrays declared (20) have 21 elements, indexes 0 to 20; ReadSection fills only the
        ''' indexes that exist, so a row such as "Warehouse.WareCodes(25)" is never read.
        ''' </summary>
        Public WareCodes(20) As String
        ''' <summary>The fixed input account of each warehouse, by number (read through GetFixedInAccount).</summary>
        Public FixedInAccounts(20) As Account
        ''' <summary>
        ''' Single accounts are stored like every other Account; the per-warehouse input accounts
        ''' are the FixedInAccounts array read by GetFixedInAccount.
        ''' </summary>
        Public FixedOutAccount As Account
        Public TotalAccountSell As Account
        Public TotalAccountGoods As Account
        Public TotalAccountFinal As Account
        Public HamlAccount As Account
        Public TakhfifAccount As Account
        Public MeanType As WarehouseMeanTypes = WarehouseMeanTypes.Weighted
        Public DocGeneration As WarehouseDocGenerationTypes = WarehouseDocGenerationTypes.Brief
        Public F9ValuesInDocs As Boolean
        Public SearchWareNames As Boolean
        Public AddDescription As Boolean
        Public AddDetailDescription As Boolean
        Public InsertByDoc As Boolean
        Public UseTotalFinalForDoc As Boolean
        Public UseTotalBuyForDoc As Boolean
        Public WareNetPriceNotUseTakhfif As Boolean
        Public WareNetPriceNotUseHaml As Boolean
        Public UseSerialNumbers As Boolean
        Public Use2Unit As Boolean
        Public NotUseWarehouseNo As Boolean
        ''' <summary>
        ''' A Decimal with an empty saved value loads as 0, because FromText creates the type's
        ''' default for "".
        ''' </summary>
        Public RotubatPayeh As Decimal
        Public RotubatFasli As Decimal
        Public Oft As Decimal
        ''' <summary>
        ''' Nullable: a field with no value is written as "" and read back as Nothing, while "2.5"
        ''' is read back as 2.5; this keeps "not set" apart from 0.
        ''' </summary>
        Public MohasebehStandard As Decimal?
        Public TotalInText As String = ""
        Public TotalOutText As String = ""
        ''' <summary>The signatures under a printed warehouse form.</summary>
        Public SignName1 As String = ""
        Public SignName2 As String = ""
        Public SignName3 As String = ""
        Public DetailInText As String = ""
        Public DetailOutText As String = ""

        ''' <summary>
        ''' ReadSection and WriteSection work on the array instances already present, so the arrays
        ''' must exist before Load; the constructor also turns the Nothing elements into "".
        ''' </summary>
        Public Sub New()
            ' Uses WareNames.Length for both arrays, which is valid because WareCodes is declared
            ' with the same bound.
            For i As Integer = 0 To WareNames.Length - 1
                WareNames(i) = "" : WareCodes(i) = ""
            Next
        End Sub
    End Class

    Public Class DefDocumentValue
        Public ShowCostCenter As Boolean
        Public ShowProject As Boolean
        ''' <summary>The captions of the cost center and project accounts.</summary>
        Public CostCenter As String = "مرکز هزینه"
        ''' <summary>
        ''' A caption default that a saved row replaces.
        ''' </summary>
        Public Project As String = "پروژه"
        Public PrintCodeColumn As Boolean
        Public Sign1 As String = ""
        Public Sign2 As String = ""
        Public Sign3 As String = ""
    End Class

    Public Class BackgroundValue
        ''' <summary>
        ''' The default comes from the system colour at construction time, so it can differ between
        ''' machines until a saved value exists.
        ''' </summary>
        Public Color1 As Integer = System.Drawing.SystemColors.Control.ToArgb
    End Class

    Public Class VisualsValue
        ''' <summary>
        ''' Nested twice: the key is "Visuals.Background.Color1".
        ''' </summary>
        Public Background As New BackgroundValue
    End Class

    Public Class AccWarehouseInfoValue
        ''' <summary>
        ''' Point is a Structure, so it is not treated as a section; ToText writes "X,Y" and
        ''' FromText reads "120,45" as Point(120, 45) and "" as (0, 0).
        ''' </summary>
        Public Location As System.Drawing.Point
    End Class

    Public Class ChickenValue
        ''' <summary>
        ''' Saved under the "Chicken." prefix like every other section.
        ''' </summary>
        Public Decimals As Integer = 0
        Public DocDecBuy As String = ""
        Public DocDecSell As String = ""
        Public DocDecHaml As String = ""
    End Class
#End Region

    ''' <summary>
    ''' Every public instance field from here down is a section that Load and Save find by
    ''' reflection, and its name is the first part of each key; renaming a field here or inside a
    ''' section changes its keys, so saved rows stop matching and the field returns to its default.
    ''' </summary>
    Public Company As New CompanyInfo
    Public [Global] As New GlobalValue
    Public Factor As New FactorValue
    Public SellAndBuy As New SellAndBuyValue
    ''' <summary>
    ''' ConfigurablePrint is declared outside this class but is still a class, so it is handled as a
    ''' section with keys such as "POS.CashAccount".
    ''' </summary>
    Public POS As New ConfigurablePrint
    Public Warehouse As New WarehouseValue
    Public DefDocument As New DefDocumentValue
    Public Visuals As New VisualsValue
    Public AccWarehouseInfo As New AccWarehouseInfoValue
    Public Chicken As New ChickenValue

#Region " Load and save "
    ''' <summary>The configuration of the company whose database is open (the defaults when none is).</summary>
    Public Sub New()
        ' Without an open database's connection string the object keeps its field defaults; Load
        ' can still be called later with a connection.
        If SharedData.MainConnection IsNot Nothing AndAlso SharedData.MainConnection.ConnectionString <> "" Then Load(SharedData.MainConnection)
    End Sub

    ''' <summary>Reads the configuration from the company's database (table AccConfig). Fields with no row keep their defaults.</summary>
    Public Sub Load(ByVal Connection As SqlConnection)
        ' Keys are compared without regard to case, so a row whose Section or Name differs only in
        ' case from a field still matches it; when two rows map to the same key, the one read
        ' later wins.
        Dim Values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ' The connection is opened only if it was closed and then closed again only in that case,
        ' so a caller's open connection is left open.
        Dim WasOpen As Boolean = Connection.State = ConnectionState.Open
        If Not WasOpen Then Connection.Open()
        Try
            Using com As New SqlCommand("SELECT Section, Name, Value FROM AccConfig", Connection)
                Using rd As SqlDataReader = com.ExecuteReader
                    While rd.Read
                        ' The key is Section & "." & Name, the same shape Save splits; Section and
                        ' Name are read with GetString and must be non-NULL text, while a NULL
                        ' Value becomes "".
                        Values(rd.GetString(0) & "." & rd.GetString(1)) = If(rd.IsDBNull(2), "", rd.GetString(2))
                    End While
                End Using
            End Using
        Finally
            ' Runs even when the query fails, so a connection opened here is not left open.
            If Not WasOpen Then Connection.Close()
        End Try
        ' All rows are already in memory, so fields are set after the connection has closed; the
        ' Instance flag leaves out the Shared NullDate.
        For Each f As FieldInfo In Me.GetType.GetFields(BindingFlags.Public Or BindingFlags.Instance)
            ' GetValue returns the section object itself, so ReadSection sets its fields in place
            ' and no assignment back is needed.
            ReadSection(f.Name, f.GetValue(Me), Values)
        Next
    End Sub

    ''' <summary>Writes the configuration back to the company's database (table AccConfig), every field of every section.</summary>
    Public Sub Save(Optional ByVal UserID As Integer = 0)
        ' Every field of every section is collected first, so Save writes a row for each one,
        ' changed or not.
        Dim Values As New Dictionary(Of String, String)
        For Each f As FieldInfo In Me.GetType.GetFields(BindingFlags.Public Or BindingFlags.Instance)
            WriteSection(f.Name, f.GetValue(Me), Values)
        Next
        ' Save opens its own connection instead of using the one Load was given, and the
        ' connection is disposed at the end of the block.
        Using cn As SqlConnection = PublicValues.GetConnection(60)
            cn.Open()
            ' All updates and inserts are in one transaction; if any statement throws before
            ' Commit, the transaction is disposed without commit and none of the rows change.
            Using tr As SqlTransaction = cn.BeginTransaction
                ' Each value is first tried as an UPDATE; a key with no row (for example a field
                ' added to a section after the last save) affects 0 rows and is then inserted.
                Using com As New SqlCommand("UPDATE AccConfig SET Value=@Value WHERE Section=@Section AND Name=@Name", cn, tr)
                    Dim pSection = com.Parameters.Add("@Section", SqlDbType.NVarChar, 100)
                    Dim pName = com.Parameters.Add("@Name", SqlDbType.NVarChar, 100)
                    ' Size -1 declares nvarchar(max), so long texts and Base64 images are not cut.
                    Dim pValue = com.Parameters.Add("@Value", SqlDbType.NVarChar, -1)
                    Using ins As New SqlCommand("INSERT INTO AccConfig (Section, Name, Value) VALUES (@Section, @Name, @Value)", cn, tr)
                        ins.Parameters.Add("@Section", SqlDbType.NVarChar, 100)
                        ins.Parameters.Add("@Name", SqlDbType.NVarChar, 100)
                        ins.Parameters.Add("@Value", SqlDbType.NVarChar, -1)
                        For Each kv In Values
                            ' The split is at the first dot, because section names are top-level
                            ' field names with no dot; "Company.SellFactor.UnitMultiply" becomes
                            ' Section "Company" and Name "SellFactor.UnitMultiply", which Load
                            ' joins back into the same key.
                            Dim Dot As Integer = kv.Key.IndexOf("."c)
                            pSection.Value = kv.Key.Substring(0, Dot)
                            pName.Value = kv.Key.Substring(Dot + 1)
                            pValue.Value = kv.Value
                            ' Relies on ExecuteNonQuery returning the count of updated rows; 0 is
                            ' taken to mean the row does not exist yet.
                            If com.ExecuteNonQuery() = 0 Then
                                ' The insert has its own parameter objects, so the current values
                                ' are copied over before it runs.
                                ins.Parameters("@Section").Value = pSection.Value
                                ins.Parameters("@Name").Value = pName.Value
                                ins.Parameters("@Value").Value = pValue.Value
                                ins.ExecuteNonQuery()
                            End If
                        Next
                    End Using
                End Using
                tr.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A type is a nested section when it is a class but not String and not an array;
    ''' SellFactorValue qualifies, while Byte(), arrays, String and structures such as Account,
    ''' Point, Decimal and Nullable are stored as values.
    ''' </summary>
    Private Shared Function IsSection(ByVal t As Type) As Boolean
        Return t.IsClass AndAlso t IsNot GetType(String) AndAlso Not t.IsArray
    End Function

    ''' <summary>
    ''' Recursive: Prefix grows by one name for each level, so a field two levels down is read from
    ''' "Visuals.Background.Color1".
    ''' </summary>
    Private Shared Sub ReadSection(ByVal Prefix As String, ByVal Section As Object, ByVal Values As Dictionary(Of String, String))
        For Each f As FieldInfo In Section.GetType.GetFields(BindingFlags.Public Or BindingFlags.Instance)
            ' ReadOnly fields are skipped here and in WriteSection alike, so the two methods
            ' always produce and expect the same keys.
            If f.IsInitOnly Then Continue For
            Dim Key As String = Prefix & "." & f.Name
            If IsSection(f.FieldType) Then
                ' Recurses into the existing instance, which must not be Nothing.
                ReadSection(Key, f.GetValue(Section), Values)
            ElseIf f.FieldType Is GetType(Byte()) Then
                Dim s As String = Nothing
                ' The field is set only when its row exists; "" gives Nothing and any other text
                ' is Base64-decoded.
                If Values.TryGetValue(Key, s) Then f.SetValue(Section, If(s = "", Nothing, Convert.FromBase64String(s)))
            ElseIf f.FieldType.IsArray Then
                ' The array is filled in place and keeps its declared length; each element has its
                ' own key, for example "Warehouse.WareNames(3)", and an element with no row keeps
                ' its value.
                Dim Arr As Array = CType(f.GetValue(Section), Array)
                For i As Integer = 0 To Arr.Length - 1
                    Dim s As String = Nothing
                    ' The element type decides the conversion, for example Account for
                    ' FixedInAccounts, so each element goes through the same FromText rules as a
                    ' single field.
                    If Values.TryGetValue(Key & "(" & i & ")", s) Then Arr.SetValue(FromText(s, f.FieldType.GetElementType), i)
                Next
            Else
                Dim s As String = Nothing
                ' A conversion failure in FromText throws here and stops Load with the earlier
                ' fields already set.
                If Values.TryGetValue(Key, s) Then f.SetValue(Section, FromText(s, f.FieldType))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors ReadSection branch for branch; any change to how keys or values are built must be
    ''' made in both, or saved rows will not load.
    ''' </summary>
    Private Shared Sub WriteSection(ByVal Prefix As String, ByVal Section As Object, ByVal Values As Dictionary(Of String, String))
        For Each f As FieldInfo In Section.GetType.GetFields(BindingFlags.Public Or BindingFlags.Instance)
            If f.IsInitOnly Then Continue For
            Dim Key As String = Prefix & "." & f.Name
            If IsSection(f.FieldType) Then
                WriteSection(Key, f.GetValue(Section), Values)
            ElseIf f.FieldType Is GetType(Byte()) Then
                Dim b As Byte() = CType(f.GetValue(Section), Byte())
                ' Nothing is stored as "", which ReadSection turns back into Nothing.
                Values(Key) = If(b Is Nothing, "", Convert.ToBase64String(b))
            ElseIf f.FieldType.IsArray Then
                Dim Arr As Array = CType(f.GetValue(Section), Array)
                For i As Integer = 0 To Arr.Length - 1
                    ' Every element is written, including empty ones, so an array always has as
                    ' many rows as its length.
                    Values(Key & "(" & i & ")") = ToText(Arr.GetValue(i))
                Next
            Else
                Values(Key) = ToText(f.GetValue(Section))
            End If
        Next
    End Sub

    Private Shared Function ToText(ByVal Value As Object) As String
        If Value Is Nothing Then Return ""
        ' Enums are stored as their numbers, so WarehouseMeanTypes.DeadLine becomes "8".
        If TypeOf Value Is [Enum] Then Return CInt(Value).ToString(Globalization.CultureInfo.InvariantCulture)
        If TypeOf Value Is System.Drawing.Point Then
            Dim p As System.Drawing.Point = CType(Value, System.Drawing.Point)
            ' Stored as "X,Y", the shape FromText splits on the comma.
            Return p.X & "," & p.Y
        End If
        ' Everything else, including Boolean ("True"/"False"), numbers and Account (through its
        ' ToString), is written with the invariant culture, so 1.5D becomes "1.5" on any machine.
        Return Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function FromText(ByVal Text As String, ByVal t As Type) As Object
        ' For a Nullable field, "" means no value; other text is converted as the underlying type,
        ' so "2.5" for a Decimal? gives 2.5.
        Dim Inner As Type = Nullable.GetUnderlyingType(t)
        If Inner IsNot Nothing Then
            If Text = "" Then Return Nothing
            t = Inner
        End If
        ' Text fields are returned unchanged, so "" stays "".
        If t Is GetType(String) Then Return Text
        ' Account text goes through Account.Parse, which accepts short or empty text.
        If t Is GetType(Account) Then Return Account.Parse(Text)
        If t Is GetType(System.Drawing.Point) Then
            ' The extra "," keeps p(1) present for text with no comma; "" becomes (0, 0).
            Dim p() As String = (Text & ",").Split(","c)
            Return New System.Drawing.Point(CInt(Val(p(0))), CInt(Val(p(1))))
        End If
        ' Only "1" or "True" (in any case) gives True; "False", "" and any other text give False.
        If t Is GetType(Boolean) Then Return Text = "1" OrElse Text.Equals("True", StringComparison.OrdinalIgnoreCase)
        ' Val makes the conversion lenient: "8" gives member 8, while "" or non-numeric text gives
        ' 0.
        If t.IsEnum Then Return [Enum].ToObject(t, CInt(Val(Text)))
        ' Empty text for other value types gives the type's default, such as 0 for Integer or
        ' Decimal, rather than a conversion error.
        If Text = "" Then Return Activator.CreateInstance(t)
        ' Uses the invariant culture to match ToText; text that does not fit the type, such as
        ' "abc" for an Integer, makes ChangeType throw.
        Return Convert.ChangeType(Text, t, Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region

#Region " Helpers "
    ''' <summary>The fixed input account of a warehouse (by its number).</summary>
    Public Shared Function GetFixedInAccount(ByVal WarehouseID As Integer) As Account
        ' Reads the shared application configuration rather than an instance, so it reflects
        ' whatever was last loaded into SharedData.AppConfig.
        Dim Accounts() As Account = SharedData.AppConfig.Warehouse.FixedInAccounts
        ' Any index from 0 to Accounts.Length - 1 (0 to 20 here) returns that element, which is a
        ' copy because Account is a structure; 25 or -1 returns an empty account.
        If WarehouseID >= 0 AndAlso WarehouseID < Accounts.Length Then Return Accounts(WarehouseID)
        Return New Account
    End Function

    ''' <summary>A font as the reports take it: "name;size;bold;italic;underline;strikeout".</summary>
    Public Shared Function Font2Str4Print(ByVal Font As System.Drawing.Font) As String
        ' The size uses the invariant culture, so a bold Arial at 9.75 gives "Arial;9.75;1;0;0;0";
        ' each style flag is "1" or "0".
        Return Font.Name & ";" & Font.Size.ToString(Globalization.CultureInfo.InvariantCulture) & ";" &
            If(Font.Bold, "1", "0") & ";" & If(Font.Italic, "1", "0") & ";" & If(Font.Underline, "1", "0") & ";" & If(Font.Strikeout, "1", "0")
    End Function

    ' The program keeps some of its values in a hidden form (tax keys and the list of tax memory
    ' IDs). That form is not made here: EnCode gives a one-way token that matches none of the
    ' stored values, and DeCode gives nothing, as when a value cannot be read.

    ''' <summary>A one-way token of the value; it matches no value hidden by the program's own form.</summary>
    Public Shared Function EnCode(ByVal Value As String) As String
        ' Nothing is hashed as ""; the result is "#" plus the Base64 of the 32-byte SHA-256 hash
        ' plus "#", and the same input always gives the same text.
        Using sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create
            Return "#" & Convert.ToBase64String(sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(If(Value, "")))) & "#"
        End Using
    End Function

    ''' <summary>Reads a hidden value; the program's hidden form is not read here, so the value cannot be read and the result is empty.</summary>
    Public Shared Function DeCode(ByVal Value As String) As String
        Return ""
    End Function

    ''' <summary>Reads a value hidden with a key; as DeCode, the result is empty.</summary>
    Public Shared Function DeCode(ByVal Key As String, ByVal Value As String) As String
        Return ""
    End Function
#End Region
End Class

''' <summary>The point of sale's settings, with the layout of its printed receipt.</summary>
Public Class ConfigurablePrint
    ''' <summary>
    ''' Fields here are stored under "POS.&lt;name&gt;" through AccConfigurationValues.POS, so
    ''' renaming one changes its key and the saved value is no longer found.
    ''' </summary>
    Public POSName As String = ""
    Public POSDiscription As String = ""
    Public POSLogoFile As String = ""
    Public SellerName As String = ""
    Public Note1 As String = ""
    Public Note2 As String = ""
    Public Note3 As String = ""
    Public NoteEnd As String = ""
    Public CodeLen As Integer = 13
    Public ValueLen As Integer = 5
    Public FixedLen As Integer = 2
    Public FixedDecimal As Boolean
    Public HundredValue As Integer = 0
    Public HundredDiscont As Boolean
    ''' <summary>The discount and the levy (percent) of a sale.</summary>
    Public POSDiscont As Decimal
    ''' <summary>
    ''' Decimals are stored with the invariant culture, so a percent such as 9.5 is saved as "9.5".
    ''' </summary>
    Public AvarezPercent As Decimal
    ''' <summary>The columns of the receipt.</summary>
    Public PrintTitle As Boolean = True
    Public PrintRequest As Boolean = True
    Public PrintUnit As Boolean = True
    Public PrintNetPrice As Boolean = True
    Public PrintTotalPrice As Boolean = True
    ''' <summary>
    ''' Enums from AccTypes are stored as their numbers too, so their numbering must stay stable for
    ''' saved rows to load correctly.
    ''' </summary>
    Public UseCode As AccTypes.CodeTypes = AccTypes.CodeTypes.AccCode
    Public PrintCode As Boolean
    Public PrintCodeType As AccTypes.CodeTypes = AccTypes.CodeTypes.None
    Public PrintPayAsRial As Boolean = True
    Public PrintPayAsType As Boolean
    Public PrintPayLetterAsRial As Boolean = True
    Public PrintPayLetterAsType As Boolean
    Public ShowPayAsRial As Boolean = True
    Public ShowPayLetterAsRial As Boolean = True
    Public PrintPayableInRectangle As Boolean
    Public PrintPayableInAlphabetRectangle As Boolean
    Public DocGeneration As AccConfigurationValues.WarehouseDocGenerationTypes = AccConfigurationValues.WarehouseDocGenerationTypes.Brief
    ''' <summary>
    ''' Each receipt account is stored as one "TotalID,ControlID,DetailID1,DetailID2" row and starts
    ''' empty (all levels 0) until one is saved.
    ''' </summary>
    Public CashAccount As AccConfigurationValues.Account
    Public SellAccount As AccConfigurationValues.Account
    Public OutAccount As AccConfigurationValues.Account
    Public MissedAccount As AccConfigurationValues.Account
    Public BankAccount As AccConfigurationValues.Account
    Public BankPOSAccount As AccConfigurationValues.Account
    Public AddAccount As AccConfigurationValues.Account
    Public DiscontAccount As AccConfigurationValues.Account
    Public AvarezAccount As AccConfigurationValues.Account
End Class
