''' <summary>
''' The kinds the program passes between its forms: book and balance levels, invoice, warehouse
''' and cheque kinds, and the choices of the account picker. Bare numbers stand for the same
''' values, as they are stored in the database.
''' </summary>
Public Class AccTypes

    ''' <summary>Level of a ledger or balance (account level 0..3), or the journal.</summary>
    Public Enum BookType
        Total = 0
        Control = 1
        Detail1 = 2
        Detail2 = 3
        Journal = 4
    End Enum

    ''' <summary>
    ''' Kind of an invoice (AccFactor.Type; the same kind plus 1000 is its tax copy), as the reports
    ''' store and filter it: 0 pro forma, 1 sales invoice, 2 sales return, 4 unofficial sale and 8
    ''' purchase (the invoice panel's boxes); the kinds below 5 are the sales. A designed print layout
    ''' is kept under the kind plus 20 (A4) or 26 (A5), read back from 20 to 29.
    ''' </summary>
    Public Enum FactorType
        Pish = 0
        Sell = 1
        ReturnFactor = 2
        سایر_فروش = 3
        FakeFactor = 4
        سفارش_بازاریاب = 5
        سفارش_فروش = 6
        AmaniOrder = 7
        Buy = 8
        Refound = 9
        فروش_اقساطی = 10
        برگشت_از_فروش_اقساطی = 11
        ParvaneKharej = 12
        ''' <summary>Kinds from here up have the company as the buyer and the invoice's party as the seller.</summary>
        EmptyOptman = 50
    End Enum

    ''' <summary>The paper of a designed invoice layout (the layout's paper field).</summary>
    Public Enum DefineTypeAdd
        A4 = 20
        A5 = 26
    End Enum

    ''' <summary>The invoice reports (goods, invoices and purchases, with their returns and pro formas, by goods, person or invoice), and the groupings of their print (Person, PersonOrder, OrderPerson).</summary>
    Public Enum FactorReportType
        Kala = 0
        KalaInput_Order = 1
        Kala_Bargasht = 2
        Kala_Pish = 3
        KalaInput_Person = 4
        Kala_Bargasht_Person = 5
        Kala_Pish_Person = 6
        KalaInput_Person_Factor = 7
        Kala_Bargasht_Person_Factor = 8
        Kala_Pish_Person_Factor = 9
        Factor = 10
        FactorReturn = 11
        PishFactor = 12
        KharidFactors = 13
        KharidFactorsListedByPerson = 14
        KharidFactorsItemsPerPerson = 15
        Kharid = 16
        KharidFactorsItemsPerPersonTafsily = 17
        KharidFactorsItemsPerRiz = 18
        KharidFactorsItems = 19
        BargashtKharidFactorsItems = 20
        KharidFactorsItemsPerPersonBargasht = 21
        KharidFactorsItemsPerPersonTafsilyBargasht = 22
        KharidFactorsItemsPerRizBargasht = 23
        KharidFactorsBargasht = 24
        Person = 100
        PersonOrder = 101
        OrderPerson = 102
    End Enum

    ''' <summary>Layout of the sell-factor (order) report.</summary>
    Public Enum SellFactorReportType
        Normal = 0
        Trucks = 1
        LadingCard = 2
        ForRice = 3
    End Enum

    ''' <summary>Summary of the sell factors by side.</summary>
    Public Enum SellFactorSummaryType
        Seller = 0
        Buyer = 1
    End Enum

    ''' <summary>Kind of a warehouse form (AccWarehouse.FormType), in the order of the form names.</summary>
    Public Enum WarehouseType
        ResidKala = 0
        HavaleKala = 1
        FirstMojodi = 2
        BargashtAzKharid = 3
        BargashtAzMasraf = 4
        AmaniMaNazdDigaran = 5
        BargashtAmaniMaNazdDigaran = 6
        ResidAmaniKala = 7
        BargashtAmaniDigaranNazdMa = 8
        ResidTolidKala = 9
        BargashtBeTolid = 10
        ForoshKala = 11
        EntghalAzAnbar = 12
        BargashtAzForoshKala = 13
        EntghalBeAnbar = 120
    End Enum

    ''' <summary>State of a cheque (Status column of the cheque tables); All selects every state.</summary>
    Public Enum ChequeStatus
        All = 255
        UnCashed = 0
        Cashed = 1
        Refunded = 2
        Returned = 3
        Fraudulent = 4
        Substituted = 5
        Assigned = 6
        Deposit = 7
        Removed = 8
        ''' <summary>A cash record in error, and one kept for later (cash in and out).</summary>
        [ERROR] = 9
        TEMP = 10
        ''' <summary>A received cheque partly collected.</summary>
        JoziReceive = 11
    End Enum

    ''' <summary>Which code an account picker or a goods list shows and takes.</summary>
    Public Enum CodeTypes
        None = 0
        AccCode = 1
        BarCode = 2
        IranCode = 3
        StandardCode = 4
        InventoryCode = 5
    End Enum

    ''' <summary>Which committee (account group) an account picker is limited to.</summary>
    Public Enum CommitteeType1
        None = 0
        [Public] = 1
        UnionCommitee = 2
        AccountInvoiceBuySell = 3
        Both = 4
    End Enum

    ''' <summary>Which rows an account picker offers.</summary>
    Public Enum AccSellectType
        None = 0
        Account = 1
        Deleted = 2
        Both = 3
    End Enum

    ''' <summary>Kind of an account row (AccList.Type, from the Type of its level's table); Undefined takes every kind.</summary>
    Public Enum AccType
        Undefined = -1
        Warehouse = 4
        CostCenterCostCenter = 21
        CostCenterProject = 22
        People = 23
        ''' <summary>A bank's checking account (cheques are drawn on it).</summary>
        Checking = 24
    End Enum

    ''' <summary>Kind of a goods account (AccList.Type): goods kept in the warehouse, or a service.</summary>
    Public Enum DocumentReturn
        Line = 4
        Service = 5
    End Enum

    ''' <summary>The warehouse form kinds that bring goods in (AccWarehouse.InOrOut, also plus 1000), as an SQL list.</summary>
    Public Const WareTypeInputs As String = "(0,2,4,6,7,9,13,120,1000,1002,1004,1006,1007,1009,1013,1120)"
    ''' <summary>WareTypeInputs as text values, with the quotes doubled for use inside an SQL string.</summary>
    Public Const WareStrTypeInputs As String = "(''0'',''2'',''4'',''6'',''7'',''9'',''13'',''120'',''1000'',''1002'',''1004'',''1006'',''1007'',''1009'',''1013'',''1120'')"

    ''' <summary>How many characters an account picker's code takes before it looks the code up.</summary>
    Public Enum TextLength
        Undefined = 0
        Length13 = 13
    End Enum

    ''' <summary>State of an invoice at the tax service.</summary>
    Public Enum TaxStatus
        Normal = 0
        Edit = 1
        Back = 2
        CreditOff = 3
    End Enum

    ''' <summary>Kind of a small list (SmallLists.Type).</summary>
    Public Enum SmallListTypes
        Unit = 1
    End Enum

    ''' <summary>An invoice of this kind can be saved: one of the kinds above (also plus 1000, its other copy).</summary>
    Public Shared Function SaveableFactorType(ByVal Type As FactorType) As Boolean
        Return Type >= 0 AndAlso [Enum].IsDefined(GetType(FactorType), CInt(Type) Mod 1000)
    End Function
End Class

''' <summary>The levels of the chart of accounts, as the account information tables keep them (Type of AccWarehouseInfo and AccPersonInfo: the level whose table holds AccID).</summary>
Public Class AccLevels
    Public Enum Level
        Total = 0
        Control = 1
        Detail1 = 2
        Detail2 = 3
    End Enum
End Class

''' <summary>What an invoice print shows of the buyer's account (AccConfigurationValues.FactorValue.PrintBuyerRemainder).</summary>
<Flags>
Public Enum PrintBuyerRemainderITEM
    ShowRemainder = 1
    ExceptCurrent = 2
    InTop = 4
    AddBreakLine = 8
End Enum
