Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsExchange.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsExchange")>  _
Partial Public Class dsExchange
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsExchange")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New OrderDataTable())
        Me.Tables.Add(New XML2DataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Order() As OrderDataTable
        Get
            Return CType(Me.Tables("Order"), OrderDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property XML2() As XML2DataTable
        Get
            Return CType(Me.Tables("XML2"), XML2DataTable)
        End Get
    End Property

    '''<summary>
    '''The table Order.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class OrderDataTable
        Inherits AccDataTable(Of OrderRow)

        Public Sub New()
            MyBase.New("Order")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("OrderDate", GetType(Date))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderName", GetType(String))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("Source", GetType(String))
            Me.AddColumn("BuyerName", GetType(String))
            Me.AddColumn("SellerName", GetType(String))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("RequestText", GetType(String))
            Me.AddColumn("SendDate", GetType(String))
            Me.AddColumn("SellFactorType", GetType(String))
            Me.AddColumn("BuyType", GetType(Integer))
            Me.AddColumn("BuyTime", GetType(Integer))
            Me.AddColumn("SellPrice", GetType(Decimal))
            Me.AddColumn("BuyPrice", GetType(Decimal))
            Me.AddColumn("City", GetType(String))
            Me.AddColumn("Destination", GetType(String))
            Me.AddColumn("Address", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Trailer", GetType(Boolean))
            Me.AddColumn("MOrderNo", GetType(Long))
            Me.AddColumn("OrderDatePer", GetType(String))
            Me.AddColumn("Add1", GetType(String))
            Me.AddColumn("Add2", GetType(String))
            Me.AddColumn("MGoodNo", GetType(Integer))
            Me.AddColumn("Msin", GetType(Integer))
            Me.AddColumn("Mdob", GetType(Integer))
            Me.AddColumn("Period", GetType(Decimal))
            Me.AddColumn("Status", GetType(Integer))
            Me.AddColumn("MOrderRow", GetType(Integer))
            Me.AddColumn("Count1", GetType(Integer))
            Me.AddColumn("Count2", GetType(Integer))
            Me.AddColumn("MCustCode", GetType(Long))
            Me.AddColumn("Trl", GetType(Single))
            Me.AddColumn("Karshenas", GetType(String))
            Me.AddColumn("HAMLcode", GetType(String))
            Me.AddColumn("CompanyCode", GetType(String))
            Me.AddColumn("CustCode", GetType(String))
            Me.AddColumn("Meli", GetType(String))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("BuyerRef", GetType(Long))
            Me.AddColumn("PostalCode", GetType(String))
            Me.AddColumn("FinancialCode", GetType(String))
            Me.AddColumn("Tel", GetType(String), MaxLength:=50)
            Me.AddColumn("AddressBandar", GetType(String))
            Me.AddColumn("DestinationBandar", GetType(String))
            Me.AddColumn("DestCode", GetType(String))
            Me.AddColumn("AddressOrig", GetType(String))
            Me.AddColumn("Destination50", GetType(String))
            Me.AddColumn("CodeOstan", GetType(String))
            Me.AddColumn("Value1", GetType(Decimal))
            Me.AddColumn("Value2", GetType(Decimal))
            Me.AddColumn("Value3", GetType(Decimal))
            Me.AddColumn("Text1", GetType(String))
            Me.AddColumn("Text2", GetType(String))
            Me.AddColumn("Text3", GetType(String))
            Me.AddColumn("Text4", GetType(String))
            Me.AddColumn("Text5", GetType(String))
            Me.AddColumn("Text6", GetType(String))
            Me.AddColumn("Text7", GetType(String))
            Me.AddColumn("Text8", GetType(String))
            Me.AddColumn("Text9", GetType(String))
            Me.AddColumn("Flag1", GetType(Boolean))
            Me.AddColumn("Flag2", GetType(Boolean))
            Me.AddColumn("Value4", GetType(Decimal))
            Me.AddColumn("BTakhsis", GetType(String))
            Me.AddColumn("BKharidId", GetType(String))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDate")
            End Get
        End Property

        Public ReadOnly Property OrderTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTotalID")
            End Get
        End Property

        Public ReadOnly Property OrderControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderControlID")
            End Get
        End Property

        Public ReadOnly Property OrderDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDetailID1")
            End Get
        End Property

        Public ReadOnly Property OrderDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDetailID2")
            End Get
        End Property

        Public ReadOnly Property OrderNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderName")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property SourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Source")
            End Get
        End Property

        Public ReadOnly Property BuyerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerName")
            End Get
        End Property

        Public ReadOnly Property SellerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerName")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property RequestTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestText")
            End Get
        End Property

        Public ReadOnly Property SendDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SendDate")
            End Get
        End Property

        Public ReadOnly Property SellFactorTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellFactorType")
            End Get
        End Property

        Public ReadOnly Property BuyTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyType")
            End Get
        End Property

        Public ReadOnly Property BuyTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyTime")
            End Get
        End Property

        Public ReadOnly Property SellPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellPrice")
            End Get
        End Property

        Public ReadOnly Property BuyPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyPrice")
            End Get
        End Property

        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("City")
            End Get
        End Property

        Public ReadOnly Property DestinationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Destination")
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Address")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property TrailerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Trailer")
            End Get
        End Property

        Public ReadOnly Property MOrderNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MOrderNo")
            End Get
        End Property

        Public ReadOnly Property OrderDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDatePer")
            End Get
        End Property

        Public ReadOnly Property Add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Add1")
            End Get
        End Property

        Public ReadOnly Property Add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Add2")
            End Get
        End Property

        Public ReadOnly Property MGoodNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MGoodNo")
            End Get
        End Property

        Public ReadOnly Property MsinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Msin")
            End Get
        End Property

        Public ReadOnly Property MdobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Mdob")
            End Get
        End Property

        Public ReadOnly Property PeriodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Period")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
            End Get
        End Property

        Public ReadOnly Property MOrderRowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MOrderRow")
            End Get
        End Property

        Public ReadOnly Property Count1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Count1")
            End Get
        End Property

        Public ReadOnly Property Count2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Count2")
            End Get
        End Property

        Public ReadOnly Property MCustCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MCustCode")
            End Get
        End Property

        Public ReadOnly Property TrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Trl")
            End Get
        End Property

        Public ReadOnly Property KarshenasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Karshenas")
            End Get
        End Property

        Public ReadOnly Property HAMLcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HAMLcode")
            End Get
        End Property

        Public ReadOnly Property CompanyCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CompanyCode")
            End Get
        End Property

        Public ReadOnly Property CustCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CustCode")
            End Get
        End Property

        Public ReadOnly Property MeliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Meli")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property BuyerRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerRef")
            End Get
        End Property

        Public ReadOnly Property PostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PostalCode")
            End Get
        End Property

        Public ReadOnly Property FinancialCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FinancialCode")
            End Get
        End Property

        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tel")
            End Get
        End Property

        Public ReadOnly Property AddressBandarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AddressBandar")
            End Get
        End Property

        Public ReadOnly Property DestinationBandarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DestinationBandar")
            End Get
        End Property

        Public ReadOnly Property DestCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DestCode")
            End Get
        End Property

        Public ReadOnly Property AddressOrigColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AddressOrig")
            End Get
        End Property

        Public ReadOnly Property Destination50Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Destination50")
            End Get
        End Property

        Public ReadOnly Property CodeOstanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CodeOstan")
            End Get
        End Property

        Public ReadOnly Property Value1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value1")
            End Get
        End Property

        Public ReadOnly Property Value2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value2")
            End Get
        End Property

        Public ReadOnly Property Value3Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value3")
            End Get
        End Property

        Public ReadOnly Property Text1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Text1")
            End Get
        End Property

        Public ReadOnly Property Text2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Text2")
            End Get
        End Property

        Public ReadOnly Property Text3Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Text3")
            End Get
        End Property

        Public ReadOnly Property Text4Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Text4")
            End Get
        End Property

        Public ReadOnly Property Text5Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Text5")
            End Get
        End Property

        Public ReadOnly Property Text6Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Text6")
            End Get
        End Property

        Public ReadOnly Property Text7Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Text7")
            End Get
        End Property

        Public ReadOnly Property Text8Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Text8")
            End Get
        End Property

        Public ReadOnly Property Text9Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Text9")
            End Get
        End Property

        Public ReadOnly Property Flag1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flag1")
            End Get
        End Property

        Public ReadOnly Property Flag2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flag2")
            End Get
        End Property

        Public ReadOnly Property Value4Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value4")
            End Get
        End Property

        Public ReadOnly Property BTakhsisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BTakhsis")
            End Get
        End Property

        Public ReadOnly Property BKharidIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BKharidId")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public ReadOnly Property BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BackColor")
            End Get
        End Property

        Public Overloads Sub AddOrderRow(ByVal row As OrderRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddOrderRow(ByVal Number As Integer, ByVal OrderDate As Date, ByVal OrderTotalID As Long, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderName As String, ByVal Type As Integer, ByVal Source As String, ByVal BuyerName As String, ByVal SellerName As String, ByVal Request As Decimal, ByVal RequestText As String, ByVal SendDate As String, ByVal SellFactorType As String, ByVal BuyType As Integer, ByVal BuyTime As Integer, ByVal SellPrice As Decimal, ByVal BuyPrice As Decimal, ByVal City As String, ByVal Destination As String, ByVal Address As String, ByVal Description As String, ByVal Trailer As Boolean, ByVal MOrderNo As Long, ByVal OrderDatePer As String, ByVal Add1 As String, ByVal Add2 As String, ByVal MGoodNo As Integer, ByVal Msin As Integer, ByVal Mdob As Integer, ByVal Period As Decimal, ByVal Status As Integer, ByVal MOrderRow As Integer, ByVal Count1 As Integer, ByVal Count2 As Integer, ByVal MCustCode As Long, ByVal Trl As Single, ByVal Karshenas As String, ByVal HAMLcode As String, ByVal CompanyCode As String, ByVal CustCode As String, ByVal Meli As String, ByVal Selected As Boolean, ByVal BuyerRef As Long, ByVal PostalCode As String, ByVal FinancialCode As String, ByVal Tel As String, ByVal AddressBandar As String, ByVal DestinationBandar As String, ByVal DestCode As String, ByVal AddressOrig As String, ByVal Destination50 As String, ByVal CodeOstan As String, ByVal Value1 As Decimal, ByVal Value2 As Decimal, ByVal Value3 As Decimal, ByVal Text1 As String, ByVal Text2 As String, ByVal Text3 As String, ByVal Text4 As String, ByVal Text5 As String, ByVal Text6 As String, ByVal Text7 As String, ByVal Text8 As String, ByVal Text9 As String, ByVal Flag1 As Boolean, ByVal Flag2 As Boolean, ByVal Value4 As Decimal, ByVal BTakhsis As String, ByVal BKharidId As String) As OrderRow
            Return Me.AddRowValues(Nothing, Number, OrderDate, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, OrderName, Type, Source, BuyerName, SellerName, Request, RequestText, SendDate, SellFactorType, BuyType, BuyTime, SellPrice, BuyPrice, City, Destination, Address, Description, Trailer, MOrderNo, OrderDatePer, Add1, Add2, MGoodNo, Msin, Mdob, Period, Status, MOrderRow, Count1, Count2, MCustCode, Trl, Karshenas, HAMLcode, CompanyCode, CustCode, Meli, Selected, BuyerRef, PostalCode, FinancialCode, Tel, AddressBandar, DestinationBandar, DestCode, AddressOrig, Destination50, CodeOstan, Value1, Value2, Value3, Text1, Text2, Text3, Text4, Text5, Text6, Text7, Text8, Text9, Flag1, Flag2, Value4, BTakhsis, BKharidId, Nothing, Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As OrderRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewOrderRow() As OrderRow
            Return CType(Me.NewRow, OrderRow)
        End Function

        Public Sub RemoveOrderRow(ByVal row As OrderRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OrderRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of Order.
    '''</summary>
    Partial Public Class OrderRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Property Number() As Integer
            Get
                Return Me.GetValue(Of Integer)("Number")
            End Get
            Set(ByVal value As Integer)
                Me("Number") = value
            End Set
        End Property

        Public Property OrderDate() As Date
            Get
                Return Me.GetValue(Of Date)("OrderDate")
            End Get
            Set(ByVal value As Date)
                Me("OrderDate") = value
            End Set
        End Property

        Public Property OrderTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderTotalID")
            End Get
            Set(ByVal value As Long)
                Me("OrderTotalID") = value
            End Set
        End Property

        Public Property OrderControlID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderControlID")
            End Get
            Set(ByVal value As Long)
                Me("OrderControlID") = value
            End Set
        End Property

        Public Property OrderDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("OrderDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("OrderDetailID1") = value
            End Set
        End Property

        Public Property OrderDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("OrderDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("OrderDetailID2") = value
            End Set
        End Property

        Public Property OrderName() As String
            Get
                Return Me.GetValue(Of String)("OrderName")
            End Get
            Set(ByVal value As String)
                Me("OrderName") = value
            End Set
        End Property

        Public Property Type() As Integer
            Get
                Return Me.GetValue(Of Integer)("Type")
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property Source() As String
            Get
                Return Me.GetValue(Of String)("Source")
            End Get
            Set(ByVal value As String)
                Me("Source") = value
            End Set
        End Property

        Public Property BuyerName() As String
            Get
                Return Me.GetValue(Of String)("BuyerName")
            End Get
            Set(ByVal value As String)
                Me("BuyerName") = value
            End Set
        End Property

        Public Property SellerName() As String
            Get
                Return Me.GetValue(Of String)("SellerName")
            End Get
            Set(ByVal value As String)
                Me("SellerName") = value
            End Set
        End Property

        Public Property Request() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Request")
            End Get
            Set(ByVal value As Decimal)
                Me("Request") = value
            End Set
        End Property

        Public Property RequestText() As String
            Get
                Return Me.GetValue(Of String)("RequestText")
            End Get
            Set(ByVal value As String)
                Me("RequestText") = value
            End Set
        End Property

        Public Property SendDate() As String
            Get
                Return Me.GetValue(Of String)("SendDate", "")
            End Get
            Set(ByVal value As String)
                Me("SendDate") = value
            End Set
        End Property

        Public Property SellFactorType() As String
            Get
                Return Me.GetValue(Of String)("SellFactorType")
            End Get
            Set(ByVal value As String)
                Me("SellFactorType") = value
            End Set
        End Property

        Public Property BuyType() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyType")
            End Get
            Set(ByVal value As Integer)
                Me("BuyType") = value
            End Set
        End Property

        Public Property BuyTime() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyTime")
            End Get
            Set(ByVal value As Integer)
                Me("BuyTime") = value
            End Set
        End Property

        Public Property SellPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SellPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("SellPrice") = value
            End Set
        End Property

        Public Property BuyPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("BuyPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("BuyPrice") = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return Me.GetValue(Of String)("City")
            End Get
            Set(ByVal value As String)
                Me("City") = value
            End Set
        End Property

        Public Property Destination() As String
            Get
                Return Me.GetValue(Of String)("Destination")
            End Get
            Set(ByVal value As String)
                Me("Destination") = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return Me.GetValue(Of String)("Address")
            End Get
            Set(ByVal value As String)
                Me("Address") = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property

        Public Property Trailer() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Trailer")
            End Get
            Set(ByVal value As Boolean)
                Me("Trailer") = value
            End Set
        End Property

        Public Property MOrderNo() As Long
            Get
                Return Me.GetValue(Of Long)("MOrderNo")
            End Get
            Set(ByVal value As Long)
                Me("MOrderNo") = value
            End Set
        End Property

        Public Property OrderDatePer() As String
            Get
                Return Me.GetValue(Of String)("OrderDatePer")
            End Get
            Set(ByVal value As String)
                Me("OrderDatePer") = value
            End Set
        End Property

        Public Property Add1() As String
            Get
                Return Me.GetValue(Of String)("Add1")
            End Get
            Set(ByVal value As String)
                Me("Add1") = value
            End Set
        End Property

        Public Property Add2() As String
            Get
                Return Me.GetValue(Of String)("Add2")
            End Get
            Set(ByVal value As String)
                Me("Add2") = value
            End Set
        End Property

        Public Property MGoodNo() As Integer
            Get
                Return Me.GetValue(Of Integer)("MGoodNo")
            End Get
            Set(ByVal value As Integer)
                Me("MGoodNo") = value
            End Set
        End Property

        Public Property Msin() As Integer
            Get
                Return Me.GetValue(Of Integer)("Msin")
            End Get
            Set(ByVal value As Integer)
                Me("Msin") = value
            End Set
        End Property

        Public Property Mdob() As Integer
            Get
                Return Me.GetValue(Of Integer)("Mdob")
            End Get
            Set(ByVal value As Integer)
                Me("Mdob") = value
            End Set
        End Property

        Public Property Period() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Period")
            End Get
            Set(ByVal value As Decimal)
                Me("Period") = value
            End Set
        End Property

        Public Property Status() As Integer
            Get
                Return Me.GetValue(Of Integer)("Status")
            End Get
            Set(ByVal value As Integer)
                Me("Status") = value
            End Set
        End Property

        Public Property MOrderRow() As Integer
            Get
                Return Me.GetValue(Of Integer)("MOrderRow")
            End Get
            Set(ByVal value As Integer)
                Me("MOrderRow") = value
            End Set
        End Property

        Public Property Count1() As Integer
            Get
                Return Me.GetValue(Of Integer)("Count1")
            End Get
            Set(ByVal value As Integer)
                Me("Count1") = value
            End Set
        End Property

        Public Property Count2() As Integer
            Get
                Return Me.GetValue(Of Integer)("Count2")
            End Get
            Set(ByVal value As Integer)
                Me("Count2") = value
            End Set
        End Property

        Public Property MCustCode() As Long
            Get
                Return Me.GetValue(Of Long)("MCustCode")
            End Get
            Set(ByVal value As Long)
                Me("MCustCode") = value
            End Set
        End Property

        Public Property Trl() As Single
            Get
                Return Me.GetValue(Of Single)("Trl")
            End Get
            Set(ByVal value As Single)
                Me("Trl") = value
            End Set
        End Property

        Public Property Karshenas() As String
            Get
                Return Me.GetValue(Of String)("Karshenas")
            End Get
            Set(ByVal value As String)
                Me("Karshenas") = value
            End Set
        End Property

        Public Property HAMLcode() As String
            Get
                Return Me.GetValue(Of String)("HAMLcode")
            End Get
            Set(ByVal value As String)
                Me("HAMLcode") = value
            End Set
        End Property

        Public Property CompanyCode() As String
            Get
                Return Me.GetValue(Of String)("CompanyCode")
            End Get
            Set(ByVal value As String)
                Me("CompanyCode") = value
            End Set
        End Property

        Public Property CustCode() As String
            Get
                Return Me.GetValue(Of String)("CustCode")
            End Get
            Set(ByVal value As String)
                Me("CustCode") = value
            End Set
        End Property

        Public Property Meli() As String
            Get
                Return Me.GetValue(Of String)("Meli")
            End Get
            Set(ByVal value As String)
                Me("Meli") = value
            End Set
        End Property

        Public Property Selected() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Selected")
            End Get
            Set(ByVal value As Boolean)
                Me("Selected") = value
            End Set
        End Property

        Public Property BuyerRef() As Long
            Get
                Return Me.GetValue(Of Long)("BuyerRef")
            End Get
            Set(ByVal value As Long)
                Me("BuyerRef") = value
            End Set
        End Property

        Public Property PostalCode() As String
            Get
                Return Me.GetValue(Of String)("PostalCode")
            End Get
            Set(ByVal value As String)
                Me("PostalCode") = value
            End Set
        End Property

        Public Property FinancialCode() As String
            Get
                Return Me.GetValue(Of String)("FinancialCode")
            End Get
            Set(ByVal value As String)
                Me("FinancialCode") = value
            End Set
        End Property

        Public Property Tel() As String
            Get
                Return Me.GetValue(Of String)("Tel")
            End Get
            Set(ByVal value As String)
                Me("Tel") = value
            End Set
        End Property

        Public Property AddressBandar() As String
            Get
                Return Me.GetValue(Of String)("AddressBandar")
            End Get
            Set(ByVal value As String)
                Me("AddressBandar") = value
            End Set
        End Property

        Public Property DestinationBandar() As String
            Get
                Return Me.GetValue(Of String)("DestinationBandar")
            End Get
            Set(ByVal value As String)
                Me("DestinationBandar") = value
            End Set
        End Property

        Public Property DestCode() As String
            Get
                Return Me.GetValue(Of String)("DestCode")
            End Get
            Set(ByVal value As String)
                Me("DestCode") = value
            End Set
        End Property

        Public Property AddressOrig() As String
            Get
                Return Me.GetValue(Of String)("AddressOrig")
            End Get
            Set(ByVal value As String)
                Me("AddressOrig") = value
            End Set
        End Property

        Public Property Destination50() As String
            Get
                Return Me.GetValue(Of String)("Destination50")
            End Get
            Set(ByVal value As String)
                Me("Destination50") = value
            End Set
        End Property

        Public Property CodeOstan() As String
            Get
                Return Me.GetValue(Of String)("CodeOstan")
            End Get
            Set(ByVal value As String)
                Me("CodeOstan") = value
            End Set
        End Property

        Public Property Value1() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Value1")
            End Get
            Set(ByVal value As Decimal)
                Me("Value1") = value
            End Set
        End Property

        Public Property Value2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Value2")
            End Get
            Set(ByVal value As Decimal)
                Me("Value2") = value
            End Set
        End Property

        Public Property Value3() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Value3")
            End Get
            Set(ByVal value As Decimal)
                Me("Value3") = value
            End Set
        End Property

        Public Property Text1() As String
            Get
                Return Me.GetValue(Of String)("Text1")
            End Get
            Set(ByVal value As String)
                Me("Text1") = value
            End Set
        End Property

        Public Property Text2() As String
            Get
                Return Me.GetValue(Of String)("Text2")
            End Get
            Set(ByVal value As String)
                Me("Text2") = value
            End Set
        End Property

        Public Property Text3() As String
            Get
                Return Me.GetValue(Of String)("Text3")
            End Get
            Set(ByVal value As String)
                Me("Text3") = value
            End Set
        End Property

        Public Property Text4() As String
            Get
                Return Me.GetValue(Of String)("Text4")
            End Get
            Set(ByVal value As String)
                Me("Text4") = value
            End Set
        End Property

        Public Property Text5() As String
            Get
                Return Me.GetValue(Of String)("Text5")
            End Get
            Set(ByVal value As String)
                Me("Text5") = value
            End Set
        End Property

        Public Property Text6() As String
            Get
                Return Me.GetValue(Of String)("Text6")
            End Get
            Set(ByVal value As String)
                Me("Text6") = value
            End Set
        End Property

        Public Property Text7() As String
            Get
                Return Me.GetValue(Of String)("Text7")
            End Get
            Set(ByVal value As String)
                Me("Text7") = value
            End Set
        End Property

        Public Property Text8() As String
            Get
                Return Me.GetValue(Of String)("Text8")
            End Get
            Set(ByVal value As String)
                Me("Text8") = value
            End Set
        End Property

        Public Property Text9() As String
            Get
                Return Me.GetValue(Of String)("Text9")
            End Get
            Set(ByVal value As String)
                Me("Text9") = value
            End Set
        End Property

        Public Property Flag1() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Flag1")
            End Get
            Set(ByVal value As Boolean)
                Me("Flag1") = value
            End Set
        End Property

        Public Property Flag2() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Flag2")
            End Get
            Set(ByVal value As Boolean)
                Me("Flag2") = value
            End Set
        End Property

        Public Property Value4() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Value4")
            End Get
            Set(ByVal value As Decimal)
                Me("Value4") = value
            End Set
        End Property

        Public Property BTakhsis() As String
            Get
                Return Me.GetValue(Of String)("BTakhsis")
            End Get
            Set(ByVal value As String)
                Me("BTakhsis") = value
            End Set
        End Property

        Public Property BKharidId() As String
            Get
                Return Me.GetValue(Of String)("BKharidId")
            End Get
            Set(ByVal value As String)
                Me("BKharidId") = value
            End Set
        End Property

        Public Property ForeColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("ForeColor")
            End Get
            Set(ByVal value As Integer)
                Me("ForeColor") = value
            End Set
        End Property

        Public Property BackColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("BackColor")
            End Get
            Set(ByVal value As Integer)
                Me("BackColor") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull("OrderDate")
        End Function

        Public Sub SetOrderDateNull()
            Me("OrderDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderTotalIDNull() As Boolean
            Return Me.IsNull("OrderTotalID")
        End Function

        Public Sub SetOrderTotalIDNull()
            Me("OrderTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderControlIDNull() As Boolean
            Return Me.IsNull("OrderControlID")
        End Function

        Public Sub SetOrderControlIDNull()
            Me("OrderControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDetailID1Null() As Boolean
            Return Me.IsNull("OrderDetailID1")
        End Function

        Public Sub SetOrderDetailID1Null()
            Me("OrderDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDetailID2Null() As Boolean
            Return Me.IsNull("OrderDetailID2")
        End Function

        Public Sub SetOrderDetailID2Null()
            Me("OrderDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderNameNull() As Boolean
            Return Me.IsNull("OrderName")
        End Function

        Public Sub SetOrderNameNull()
            Me("OrderName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSourceNull() As Boolean
            Return Me.IsNull("Source")
        End Function

        Public Sub SetSourceNull()
            Me("Source") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerNameNull() As Boolean
            Return Me.IsNull("BuyerName")
        End Function

        Public Sub SetBuyerNameNull()
            Me("BuyerName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellerNameNull() As Boolean
            Return Me.IsNull("SellerName")
        End Function

        Public Sub SetSellerNameNull()
            Me("SellerName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestTextNull() As Boolean
            Return Me.IsNull("RequestText")
        End Function

        Public Sub SetRequestTextNull()
            Me("RequestText") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSendDateNull() As Boolean
            Return Me.IsNull("SendDate")
        End Function

        Public Sub SetSendDateNull()
            Me("SendDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellFactorTypeNull() As Boolean
            Return Me.IsNull("SellFactorType")
        End Function

        Public Sub SetSellFactorTypeNull()
            Me("SellFactorType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTypeNull() As Boolean
            Return Me.IsNull("BuyType")
        End Function

        Public Sub SetBuyTypeNull()
            Me("BuyType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTimeNull() As Boolean
            Return Me.IsNull("BuyTime")
        End Function

        Public Sub SetBuyTimeNull()
            Me("BuyTime") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellPriceNull() As Boolean
            Return Me.IsNull("SellPrice")
        End Function

        Public Sub SetSellPriceNull()
            Me("SellPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyPriceNull() As Boolean
            Return Me.IsNull("BuyPrice")
        End Function

        Public Sub SetBuyPriceNull()
            Me("BuyPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCityNull() As Boolean
            Return Me.IsNull("City")
        End Function

        Public Sub SetCityNull()
            Me("City") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestinationNull() As Boolean
            Return Me.IsNull("Destination")
        End Function

        Public Sub SetDestinationNull()
            Me("Destination") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Sub SetAddressNull()
            Me("Address") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTrailerNull() As Boolean
            Return Me.IsNull("Trailer")
        End Function

        Public Sub SetTrailerNull()
            Me("Trailer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMOrderNoNull() As Boolean
            Return Me.IsNull("MOrderNo")
        End Function

        Public Sub SetMOrderNoNull()
            Me("MOrderNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDatePerNull() As Boolean
            Return Me.IsNull("OrderDatePer")
        End Function

        Public Sub SetOrderDatePerNull()
            Me("OrderDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAdd1Null() As Boolean
            Return Me.IsNull("Add1")
        End Function

        Public Sub SetAdd1Null()
            Me("Add1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAdd2Null() As Boolean
            Return Me.IsNull("Add2")
        End Function

        Public Sub SetAdd2Null()
            Me("Add2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMGoodNoNull() As Boolean
            Return Me.IsNull("MGoodNo")
        End Function

        Public Sub SetMGoodNoNull()
            Me("MGoodNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMsinNull() As Boolean
            Return Me.IsNull("Msin")
        End Function

        Public Sub SetMsinNull()
            Me("Msin") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMdobNull() As Boolean
            Return Me.IsNull("Mdob")
        End Function

        Public Sub SetMdobNull()
            Me("Mdob") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPeriodNull() As Boolean
            Return Me.IsNull("Period")
        End Function

        Public Sub SetPeriodNull()
            Me("Period") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMOrderRowNull() As Boolean
            Return Me.IsNull("MOrderRow")
        End Function

        Public Sub SetMOrderRowNull()
            Me("MOrderRow") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCount1Null() As Boolean
            Return Me.IsNull("Count1")
        End Function

        Public Sub SetCount1Null()
            Me("Count1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCount2Null() As Boolean
            Return Me.IsNull("Count2")
        End Function

        Public Sub SetCount2Null()
            Me("Count2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMCustCodeNull() As Boolean
            Return Me.IsNull("MCustCode")
        End Function

        Public Sub SetMCustCodeNull()
            Me("MCustCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTrlNull() As Boolean
            Return Me.IsNull("Trl")
        End Function

        Public Sub SetTrlNull()
            Me("Trl") = Global.System.Convert.DBNull
        End Sub

        Public Function IsKarshenasNull() As Boolean
            Return Me.IsNull("Karshenas")
        End Function

        Public Sub SetKarshenasNull()
            Me("Karshenas") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHAMLcodeNull() As Boolean
            Return Me.IsNull("HAMLcode")
        End Function

        Public Sub SetHAMLcodeNull()
            Me("HAMLcode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCompanyCodeNull() As Boolean
            Return Me.IsNull("CompanyCode")
        End Function

        Public Sub SetCompanyCodeNull()
            Me("CompanyCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustCodeNull() As Boolean
            Return Me.IsNull("CustCode")
        End Function

        Public Sub SetCustCodeNull()
            Me("CustCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMeliNull() As Boolean
            Return Me.IsNull("Meli")
        End Function

        Public Sub SetMeliNull()
            Me("Meli") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerRefNull() As Boolean
            Return Me.IsNull("BuyerRef")
        End Function

        Public Sub SetBuyerRefNull()
            Me("BuyerRef") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPostalCodeNull() As Boolean
            Return Me.IsNull("PostalCode")
        End Function

        Public Sub SetPostalCodeNull()
            Me("PostalCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFinancialCodeNull() As Boolean
            Return Me.IsNull("FinancialCode")
        End Function

        Public Sub SetFinancialCodeNull()
            Me("FinancialCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTelNull() As Boolean
            Return Me.IsNull("Tel")
        End Function

        Public Sub SetTelNull()
            Me("Tel") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressBandarNull() As Boolean
            Return Me.IsNull("AddressBandar")
        End Function

        Public Sub SetAddressBandarNull()
            Me("AddressBandar") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestinationBandarNull() As Boolean
            Return Me.IsNull("DestinationBandar")
        End Function

        Public Sub SetDestinationBandarNull()
            Me("DestinationBandar") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestCodeNull() As Boolean
            Return Me.IsNull("DestCode")
        End Function

        Public Sub SetDestCodeNull()
            Me("DestCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressOrigNull() As Boolean
            Return Me.IsNull("AddressOrig")
        End Function

        Public Sub SetAddressOrigNull()
            Me("AddressOrig") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestination50Null() As Boolean
            Return Me.IsNull("Destination50")
        End Function

        Public Sub SetDestination50Null()
            Me("Destination50") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeOstanNull() As Boolean
            Return Me.IsNull("CodeOstan")
        End Function

        Public Sub SetCodeOstanNull()
            Me("CodeOstan") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue1Null() As Boolean
            Return Me.IsNull("Value1")
        End Function

        Public Sub SetValue1Null()
            Me("Value1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue2Null() As Boolean
            Return Me.IsNull("Value2")
        End Function

        Public Sub SetValue2Null()
            Me("Value2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue3Null() As Boolean
            Return Me.IsNull("Value3")
        End Function

        Public Sub SetValue3Null()
            Me("Value3") = Global.System.Convert.DBNull
        End Sub

        Public Function IsText1Null() As Boolean
            Return Me.IsNull("Text1")
        End Function

        Public Sub SetText1Null()
            Me("Text1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsText2Null() As Boolean
            Return Me.IsNull("Text2")
        End Function

        Public Sub SetText2Null()
            Me("Text2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsText3Null() As Boolean
            Return Me.IsNull("Text3")
        End Function

        Public Sub SetText3Null()
            Me("Text3") = Global.System.Convert.DBNull
        End Sub

        Public Function IsText4Null() As Boolean
            Return Me.IsNull("Text4")
        End Function

        Public Sub SetText4Null()
            Me("Text4") = Global.System.Convert.DBNull
        End Sub

        Public Function IsText5Null() As Boolean
            Return Me.IsNull("Text5")
        End Function

        Public Sub SetText5Null()
            Me("Text5") = Global.System.Convert.DBNull
        End Sub

        Public Function IsText6Null() As Boolean
            Return Me.IsNull("Text6")
        End Function

        Public Sub SetText6Null()
            Me("Text6") = Global.System.Convert.DBNull
        End Sub

        Public Function IsText7Null() As Boolean
            Return Me.IsNull("Text7")
        End Function

        Public Sub SetText7Null()
            Me("Text7") = Global.System.Convert.DBNull
        End Sub

        Public Function IsText8Null() As Boolean
            Return Me.IsNull("Text8")
        End Function

        Public Sub SetText8Null()
            Me("Text8") = Global.System.Convert.DBNull
        End Sub

        Public Function IsText9Null() As Boolean
            Return Me.IsNull("Text9")
        End Function

        Public Sub SetText9Null()
            Me("Text9") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlag1Null() As Boolean
            Return Me.IsNull("Flag1")
        End Function

        Public Sub SetFlag1Null()
            Me("Flag1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlag2Null() As Boolean
            Return Me.IsNull("Flag2")
        End Function

        Public Sub SetFlag2Null()
            Me("Flag2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue4Null() As Boolean
            Return Me.IsNull("Value4")
        End Function

        Public Sub SetValue4Null()
            Me("Value4") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBTakhsisNull() As Boolean
            Return Me.IsNull("BTakhsis")
        End Function

        Public Sub SetBTakhsisNull()
            Me("BTakhsis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBKharidIdNull() As Boolean
            Return Me.IsNull("BKharidId")
        End Function

        Public Sub SetBKharidIdNull()
            Me("BKharidId") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull("BackColor")
        End Function

        Public Sub SetBackColorNull()
            Me("BackColor") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table XML2.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class XML2DataTable
        Inherits AccDataTable(Of XML2Row)

        Public Sub New()
            MyBase.New("XML2")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("OrderDate", GetType(Date))
            Me.AddColumn("OrderName", GetType(String))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("Source", GetType(String))
            Me.AddColumn("BuyerName", GetType(String))
            Me.AddColumn("SellerName", GetType(String))
            Me.AddColumn("Request", GetType(String))
            Me.AddColumn("RequestText", GetType(String))
            Me.AddColumn("BuyType", GetType(Integer))
            Me.AddColumn("BuyTime", GetType(Integer))
            Me.AddColumn("BuyPrice", GetType(String))
            Me.AddColumn("City", GetType(String))
            Me.AddColumn("Destination", GetType(String))
            Me.AddColumn("Address", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Trailer", GetType(Boolean))
            Me.AddColumn("BuyerRef", GetType(String))
            Me.AddColumn("Meli", GetType(String))
            Me.AddColumn("PostalCode", GetType(String))
            Me.AddColumn("FinancialCode", GetType(String))
            Me.AddColumn("DestCode", GetType(String))
            Me.AddColumn("Tel", GetType(String))
        End Sub

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDate")
            End Get
        End Property

        Public ReadOnly Property OrderNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderName")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property SourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Source")
            End Get
        End Property

        Public ReadOnly Property BuyerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerName")
            End Get
        End Property

        Public ReadOnly Property SellerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerName")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property RequestTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestText")
            End Get
        End Property

        Public ReadOnly Property BuyTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyType")
            End Get
        End Property

        Public ReadOnly Property BuyTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyTime")
            End Get
        End Property

        Public ReadOnly Property BuyPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyPrice")
            End Get
        End Property

        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("City")
            End Get
        End Property

        Public ReadOnly Property DestinationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Destination")
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Address")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property TrailerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Trailer")
            End Get
        End Property

        Public ReadOnly Property BuyerRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerRef")
            End Get
        End Property

        Public ReadOnly Property MeliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Meli")
            End Get
        End Property

        Public ReadOnly Property PostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PostalCode")
            End Get
        End Property

        Public ReadOnly Property FinancialCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FinancialCode")
            End Get
        End Property

        Public ReadOnly Property DestCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DestCode")
            End Get
        End Property

        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tel")
            End Get
        End Property

        Public Overloads Sub AddXML2Row(ByVal row As XML2Row)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddXML2Row(ByVal Number As Integer, ByVal OrderDate As Date, ByVal OrderName As String, ByVal Type As Integer, ByVal Source As String, ByVal BuyerName As String, ByVal SellerName As String, ByVal Request As String, ByVal RequestText As String, ByVal BuyType As Integer, ByVal BuyTime As Integer, ByVal BuyPrice As String, ByVal City As String, ByVal Destination As String, ByVal Address As String, ByVal Description As String, ByVal Trailer As Boolean, ByVal BuyerRef As String, ByVal Meli As String, ByVal PostalCode As String, ByVal FinancialCode As String, ByVal DestCode As String, ByVal Tel As String) As XML2Row
            Return Me.AddRowValues(Number, OrderDate, OrderName, Type, Source, BuyerName, SellerName, Request, RequestText, BuyType, BuyTime, BuyPrice, City, Destination, Address, Description, Trailer, BuyerRef, Meli, PostalCode, FinancialCode, DestCode, Tel)
        End Function

        Public Function NewXML2Row() As XML2Row
            Return CType(Me.NewRow, XML2Row)
        End Function

        Public Sub RemoveXML2Row(ByVal row As XML2Row)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New XML2Row(builder)
        End Function
    End Class

    '''<summary>
    '''A row of XML2.
    '''</summary>
    Partial Public Class XML2Row
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Number() As Integer
            Get
                Return Me.GetValue(Of Integer)("Number")
            End Get
            Set(ByVal value As Integer)
                Me("Number") = value
            End Set
        End Property

        Public Property OrderDate() As Date
            Get
                Return Me.GetValue(Of Date)("OrderDate")
            End Get
            Set(ByVal value As Date)
                Me("OrderDate") = value
            End Set
        End Property

        Public Property OrderName() As String
            Get
                Return Me.GetValue(Of String)("OrderName")
            End Get
            Set(ByVal value As String)
                Me("OrderName") = value
            End Set
        End Property

        Public Property Type() As Integer
            Get
                Return Me.GetValue(Of Integer)("Type")
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property Source() As String
            Get
                Return Me.GetValue(Of String)("Source")
            End Get
            Set(ByVal value As String)
                Me("Source") = value
            End Set
        End Property

        Public Property BuyerName() As String
            Get
                Return Me.GetValue(Of String)("BuyerName")
            End Get
            Set(ByVal value As String)
                Me("BuyerName") = value
            End Set
        End Property

        Public Property SellerName() As String
            Get
                Return Me.GetValue(Of String)("SellerName")
            End Get
            Set(ByVal value As String)
                Me("SellerName") = value
            End Set
        End Property

        Public Property Request() As String
            Get
                Return Me.GetValue(Of String)("Request")
            End Get
            Set(ByVal value As String)
                Me("Request") = value
            End Set
        End Property

        Public Property RequestText() As String
            Get
                Return Me.GetValue(Of String)("RequestText")
            End Get
            Set(ByVal value As String)
                Me("RequestText") = value
            End Set
        End Property

        Public Property BuyType() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyType")
            End Get
            Set(ByVal value As Integer)
                Me("BuyType") = value
            End Set
        End Property

        Public Property BuyTime() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyTime")
            End Get
            Set(ByVal value As Integer)
                Me("BuyTime") = value
            End Set
        End Property

        Public Property BuyPrice() As String
            Get
                Return Me.GetValue(Of String)("BuyPrice")
            End Get
            Set(ByVal value As String)
                Me("BuyPrice") = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return Me.GetValue(Of String)("City")
            End Get
            Set(ByVal value As String)
                Me("City") = value
            End Set
        End Property

        Public Property Destination() As String
            Get
                Return Me.GetValue(Of String)("Destination")
            End Get
            Set(ByVal value As String)
                Me("Destination") = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return Me.GetValue(Of String)("Address")
            End Get
            Set(ByVal value As String)
                Me("Address") = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property

        Public Property Trailer() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Trailer")
            End Get
            Set(ByVal value As Boolean)
                Me("Trailer") = value
            End Set
        End Property

        Public Property BuyerRef() As String
            Get
                Return Me.GetValue(Of String)("BuyerRef")
            End Get
            Set(ByVal value As String)
                Me("BuyerRef") = value
            End Set
        End Property

        Public Property Meli() As String
            Get
                Return Me.GetValue(Of String)("Meli")
            End Get
            Set(ByVal value As String)
                Me("Meli") = value
            End Set
        End Property

        Public Property PostalCode() As String
            Get
                Return Me.GetValue(Of String)("PostalCode")
            End Get
            Set(ByVal value As String)
                Me("PostalCode") = value
            End Set
        End Property

        Public Property FinancialCode() As String
            Get
                Return Me.GetValue(Of String)("FinancialCode")
            End Get
            Set(ByVal value As String)
                Me("FinancialCode") = value
            End Set
        End Property

        Public Property DestCode() As String
            Get
                Return Me.GetValue(Of String)("DestCode")
            End Get
            Set(ByVal value As String)
                Me("DestCode") = value
            End Set
        End Property

        Public Property Tel() As String
            Get
                Return Me.GetValue(Of String)("Tel")
            End Get
            Set(ByVal value As String)
                Me("Tel") = value
            End Set
        End Property

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull("OrderDate")
        End Function

        Public Sub SetOrderDateNull()
            Me("OrderDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderNameNull() As Boolean
            Return Me.IsNull("OrderName")
        End Function

        Public Sub SetOrderNameNull()
            Me("OrderName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSourceNull() As Boolean
            Return Me.IsNull("Source")
        End Function

        Public Sub SetSourceNull()
            Me("Source") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerNameNull() As Boolean
            Return Me.IsNull("BuyerName")
        End Function

        Public Sub SetBuyerNameNull()
            Me("BuyerName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellerNameNull() As Boolean
            Return Me.IsNull("SellerName")
        End Function

        Public Sub SetSellerNameNull()
            Me("SellerName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestTextNull() As Boolean
            Return Me.IsNull("RequestText")
        End Function

        Public Sub SetRequestTextNull()
            Me("RequestText") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTypeNull() As Boolean
            Return Me.IsNull("BuyType")
        End Function

        Public Sub SetBuyTypeNull()
            Me("BuyType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTimeNull() As Boolean
            Return Me.IsNull("BuyTime")
        End Function

        Public Sub SetBuyTimeNull()
            Me("BuyTime") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyPriceNull() As Boolean
            Return Me.IsNull("BuyPrice")
        End Function

        Public Sub SetBuyPriceNull()
            Me("BuyPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCityNull() As Boolean
            Return Me.IsNull("City")
        End Function

        Public Sub SetCityNull()
            Me("City") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestinationNull() As Boolean
            Return Me.IsNull("Destination")
        End Function

        Public Sub SetDestinationNull()
            Me("Destination") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Sub SetAddressNull()
            Me("Address") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTrailerNull() As Boolean
            Return Me.IsNull("Trailer")
        End Function

        Public Sub SetTrailerNull()
            Me("Trailer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerRefNull() As Boolean
            Return Me.IsNull("BuyerRef")
        End Function

        Public Sub SetBuyerRefNull()
            Me("BuyerRef") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMeliNull() As Boolean
            Return Me.IsNull("Meli")
        End Function

        Public Sub SetMeliNull()
            Me("Meli") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPostalCodeNull() As Boolean
            Return Me.IsNull("PostalCode")
        End Function

        Public Sub SetPostalCodeNull()
            Me("PostalCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFinancialCodeNull() As Boolean
            Return Me.IsNull("FinancialCode")
        End Function

        Public Sub SetFinancialCodeNull()
            Me("FinancialCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestCodeNull() As Boolean
            Return Me.IsNull("DestCode")
        End Function

        Public Sub SetDestCodeNull()
            Me("DestCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTelNull() As Boolean
            Return Me.IsNull("Tel")
        End Function

        Public Sub SetTelNull()
            Me("Tel") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
