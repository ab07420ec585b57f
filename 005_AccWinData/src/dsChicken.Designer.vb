Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsChicken.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsChicken")>  _
Partial Public Class dsChicken
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsChicken")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New AccDocHeaderDataTable())
        Me.Tables.Add(New AccDocItemDataTable())
        Me.Tables.Add(New ChickenDataTable())
        Me.Tables.Add(New viwChickenDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccDocHeader() As AccDocHeaderDataTable
        Get
            Return CType(Me.Tables("AccDocHeader"), AccDocHeaderDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccDocItem() As AccDocItemDataTable
        Get
            Return CType(Me.Tables("AccDocItem"), AccDocItemDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Chicken() As ChickenDataTable
        Get
            Return CType(Me.Tables("Chicken"), ChickenDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property viwChicken() As viwChickenDataTable
        Get
            Return CType(Me.Tables("viwChicken"), viwChickenDataTable)
        End Get
    End Property

    '''<summary>
    '''The table AccDocHeader.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccDocHeaderDataTable
        Inherits AccDataTable(Of AccDocHeaderRow)

        Public Sub New()
            MyBase.New("AccDocHeader")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public Overloads Sub AddAccDocHeaderRow(ByVal row As AccDocHeaderRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDocHeaderRow() As AccDocHeaderRow
            Return Me.AddRowValues(Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccDocHeaderRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccDocHeaderRow() As AccDocHeaderRow
            Return CType(Me.NewRow, AccDocHeaderRow)
        End Function

        Public Sub RemoveAccDocHeaderRow(ByVal row As AccDocHeaderRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccDocHeaderRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccDocHeader.
    '''</summary>
    Partial Public Class AccDocHeaderRow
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccDocItem.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccDocItemDataTable
        Inherits AccDataTable(Of AccDocItemRow)

        Public Sub New()
            MyBase.New("AccDocItem")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("HeaderID", GetType(Long))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("RelationID", GetType(Integer))
            Me.AddColumn("RelationTable", GetType(Integer))
            Me.AddColumn("RelationTableID", GetType(Long))
            Me.AddColumn("ShowOrder", GetType(Integer))
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property ControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlID")
            End Get
        End Property

        Public ReadOnly Property CreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Credit")
            End Get
        End Property

        Public ReadOnly Property DebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Debit")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property DetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DetailID1")
            End Get
        End Property

        Public ReadOnly Property DetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DetailID2")
            End Get
        End Property

        Public ReadOnly Property HeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HeaderID")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property RelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RelationID")
            End Get
        End Property

        Public ReadOnly Property RelationTableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RelationTable")
            End Get
        End Property

        Public ReadOnly Property RelationTableIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RelationTableID")
            End Get
        End Property

        Public ReadOnly Property ShowOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ShowOrder")
            End Get
        End Property

        Public ReadOnly Property TotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalID")
            End Get
        End Property

        Public ReadOnly Property UpdateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdateDate")
            End Get
        End Property

        Public ReadOnly Property UpdaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Updater")
            End Get
        End Property

        Public Overloads Sub AddAccDocItemRow(ByVal row As AccDocItemRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDocItemRow(ByVal ControlID As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal Description As String, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal HeaderID As Long, ByVal RelationID As Integer, ByVal RelationTable As Integer, ByVal RelationTableID As Long, ByVal ShowOrder As Integer, ByVal TotalID As Long, ByVal UpdateDate As Date, ByVal Updater As Long) As AccDocItemRow
            Return Me.AddRowValues(ControlID, Credit, Debit, Description, DetailID1, DetailID2, HeaderID, Nothing, RelationID, RelationTable, RelationTableID, ShowOrder, TotalID, UpdateDate, Updater)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccDocItemRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccDocItemRow() As AccDocItemRow
            Return CType(Me.NewRow, AccDocItemRow)
        End Function

        Public Sub RemoveAccDocItemRow(ByVal row As AccDocItemRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccDocItemRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccDocItem.
    '''</summary>
    Partial Public Class AccDocItemRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ControlID() As Long
            Get
                Return Me.GetValue(Of Long)("ControlID")
            End Get
            Set(ByVal value As Long)
                Me("ControlID") = value
            End Set
        End Property

        Public Property Credit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Credit")
            End Get
            Set(ByVal value As Decimal)
                Me("Credit") = value
            End Set
        End Property

        Public Property Debit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Debit")
            End Get
            Set(ByVal value As Decimal)
                Me("Debit") = value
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

        Public Property DetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("DetailID1")
            End Get
            Set(ByVal value As Long)
                Me("DetailID1") = value
            End Set
        End Property

        Public Property DetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("DetailID2")
            End Get
            Set(ByVal value As Long)
                Me("DetailID2") = value
            End Set
        End Property

        Public Property HeaderID() As Long
            Get
                Return Me.GetValue(Of Long)("HeaderID")
            End Get
            Set(ByVal value As Long)
                Me("HeaderID") = value
            End Set
        End Property

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Property RelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("RelationID")
            End Get
            Set(ByVal value As Integer)
                Me("RelationID") = value
            End Set
        End Property

        Public Property RelationTable() As Integer
            Get
                Return Me.GetValue(Of Integer)("RelationTable")
            End Get
            Set(ByVal value As Integer)
                Me("RelationTable") = value
            End Set
        End Property

        Public Property RelationTableID() As Long
            Get
                Return Me.GetValue(Of Long)("RelationTableID")
            End Get
            Set(ByVal value As Long)
                Me("RelationTableID") = value
            End Set
        End Property

        Public Property ShowOrder() As Integer
            Get
                Return Me.GetValue(Of Integer)("ShowOrder")
            End Get
            Set(ByVal value As Integer)
                Me("ShowOrder") = value
            End Set
        End Property

        Public Property TotalID() As Long
            Get
                Return Me.GetValue(Of Long)("TotalID")
            End Get
            Set(ByVal value As Long)
                Me("TotalID") = value
            End Set
        End Property

        Public Property UpdateDate() As Date
            Get
                Return Me.GetValue(Of Date)("UpdateDate")
            End Get
            Set(ByVal value As Date)
                Me("UpdateDate") = value
            End Set
        End Property

        Public Property Updater() As Long
            Get
                Return Me.GetValue(Of Long)("Updater")
            End Get
            Set(ByVal value As Long)
                Me("Updater") = value
            End Set
        End Property

        Public Function IsControlIDNull() As Boolean
            Return Me.IsNull("ControlID")
        End Function

        Public Sub SetControlIDNull()
            Me("ControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditNull() As Boolean
            Return Me.IsNull("Credit")
        End Function

        Public Sub SetCreditNull()
            Me("Credit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitNull() As Boolean
            Return Me.IsNull("Debit")
        End Function

        Public Sub SetDebitNull()
            Me("Debit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailID1Null() As Boolean
            Return Me.IsNull("DetailID1")
        End Function

        Public Sub SetDetailID1Null()
            Me("DetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailID2Null() As Boolean
            Return Me.IsNull("DetailID2")
        End Function

        Public Sub SetDetailID2Null()
            Me("DetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHeaderIDNull() As Boolean
            Return Me.IsNull("HeaderID")
        End Function

        Public Sub SetHeaderIDNull()
            Me("HeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRelationIDNull() As Boolean
            Return Me.IsNull("RelationID")
        End Function

        Public Sub SetRelationIDNull()
            Me("RelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRelationTableNull() As Boolean
            Return Me.IsNull("RelationTable")
        End Function

        Public Sub SetRelationTableNull()
            Me("RelationTable") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRelationTableIDNull() As Boolean
            Return Me.IsNull("RelationTableID")
        End Function

        Public Sub SetRelationTableIDNull()
            Me("RelationTableID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsShowOrderNull() As Boolean
            Return Me.IsNull("ShowOrder")
        End Function

        Public Sub SetShowOrderNull()
            Me("ShowOrder") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalIDNull() As Boolean
            Return Me.IsNull("TotalID")
        End Function

        Public Sub SetTotalIDNull()
            Me("TotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdateDateNull() As Boolean
            Return Me.IsNull("UpdateDate")
        End Function

        Public Sub SetUpdateDateNull()
            Me("UpdateDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNull() As Boolean
            Return Me.IsNull("Updater")
        End Function

        Public Sub SetUpdaterNull()
            Me("Updater") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table Chicken.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ChickenDataTable
        Inherits AccDataTable(Of ChickenRow)

        Public Sub New()
            MyBase.New("Chicken")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("OrderDate", GetType(Date))
            Me.AddColumn("TruckTotalID", GetType(Long))
            Me.AddColumn("TruckControlID", GetType(Long))
            Me.AddColumn("TruckDetailID1", GetType(Long))
            Me.AddColumn("TruckDetailID2", GetType(Long))
            Me.AddColumn("BuyPayTime", GetType(Date))
            Me.AddColumn("TruckDate", GetType(Date))
            Me.AddColumn("MelliCode", GetType(String))
            Me.AddColumn("Address", GetType(String))
            Me.AddColumn("ControlA", GetType(Boolean))
            Me.AddColumn("ControlB", GetType(Boolean))
            Me.AddColumn("ControlC", GetType(Boolean))
            Me.AddColumn("ControlD", GetType(Boolean))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("PrintCount", GetType(Integer))
            Me.AddColumn("ReportDate", GetType(Date))
            Me.AddColumn("SendDate", GetType(Date))
            Me.AddColumn("CancelDate", GetType(Date))
            Me.AddColumn("InsertDate", GetType(Date))
            Me.AddColumn("Inserter", GetType(Long))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("Box", GetType(Integer))
            Me.AddColumn("BuyDays", GetType(Integer))
            Me.AddColumn("BuyPrice", GetType(Decimal))
            Me.AddColumn("BuyType", GetType(Integer))
            Me.AddColumn("BuyerControlID", GetType(Long))
            Me.AddColumn("BuyerDetailID1", GetType(Long))
            Me.AddColumn("BuyerDetailID2", GetType(Long))
            Me.AddColumn("BuyerTotalID", GetType(Long))
            Me.AddColumn("City", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Destination", GetType(String))
            Me.AddColumn("DocHeaderID", GetType(Long))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("DocItemRelationID", GetType(Integer))
            Me.AddColumn("EachBox", GetType(Decimal))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Morghdari", GetType(String))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("SellDays", GetType(Integer))
            Me.AddColumn("SellPayTime", GetType(Date))
            Me.AddColumn("SellPrice", GetType(Decimal))
            Me.AddColumn("SellType", GetType(Integer))
            Me.AddColumn("SellerControlID", GetType(Long))
            Me.AddColumn("SellerDetailID1", GetType(Long))
            Me.AddColumn("SellerDetailID2", GetType(Long))
            Me.AddColumn("SellerTotalID", GetType(Long))
            Me.AddColumn("Source", GetType(String))
            Me.AddColumn("TruckNo", GetType(String))
            Me.AddColumn("TruckRunner", GetType(String))
            Me.AddColumn("Zayeat", GetType(Decimal))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDate")
            End Get
        End Property

        Public ReadOnly Property TruckTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckTotalID")
            End Get
        End Property

        Public ReadOnly Property TruckControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckControlID")
            End Get
        End Property

        Public ReadOnly Property TruckDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckDetailID1")
            End Get
        End Property

        Public ReadOnly Property TruckDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckDetailID2")
            End Get
        End Property

        Public ReadOnly Property BuyPayTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyPayTime")
            End Get
        End Property

        Public ReadOnly Property TruckDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckDate")
            End Get
        End Property

        Public ReadOnly Property MelliCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MelliCode")
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Address")
            End Get
        End Property

        Public ReadOnly Property ControlAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlA")
            End Get
        End Property

        Public ReadOnly Property ControlBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlB")
            End Get
        End Property

        Public ReadOnly Property ControlCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlC")
            End Get
        End Property

        Public ReadOnly Property ControlDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlD")
            End Get
        End Property

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
            End Get
        End Property

        Public ReadOnly Property PrintCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrintCount")
            End Get
        End Property

        Public ReadOnly Property ReportDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReportDate")
            End Get
        End Property

        Public ReadOnly Property SendDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SendDate")
            End Get
        End Property

        Public ReadOnly Property CancelDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CancelDate")
            End Get
        End Property

        Public ReadOnly Property InsertDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InsertDate")
            End Get
        End Property

        Public ReadOnly Property InserterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inserter")
            End Get
        End Property

        Public ReadOnly Property UpdateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdateDate")
            End Get
        End Property

        Public ReadOnly Property UpdaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Updater")
            End Get
        End Property

        Public ReadOnly Property BoxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Box")
            End Get
        End Property

        Public ReadOnly Property BuyDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyDays")
            End Get
        End Property

        Public ReadOnly Property BuyPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyPrice")
            End Get
        End Property

        Public ReadOnly Property BuyTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyType")
            End Get
        End Property

        Public ReadOnly Property BuyerControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerControlID")
            End Get
        End Property

        Public ReadOnly Property BuyerDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerDetailID1")
            End Get
        End Property

        Public ReadOnly Property BuyerDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerDetailID2")
            End Get
        End Property

        Public ReadOnly Property BuyerTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerTotalID")
            End Get
        End Property

        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("City")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property DestinationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Destination")
            End Get
        End Property

        Public ReadOnly Property DocHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocHeaderID")
            End Get
        End Property

        Public ReadOnly Property DocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemID")
            End Get
        End Property

        Public ReadOnly Property DocItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemRelationID")
            End Get
        End Property

        Public ReadOnly Property EachBoxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("EachBox")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property MorghdariColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Morghdari")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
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

        Public ReadOnly Property OrderTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTotalID")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property SellDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellDays")
            End Get
        End Property

        Public ReadOnly Property SellPayTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellPayTime")
            End Get
        End Property

        Public ReadOnly Property SellPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellPrice")
            End Get
        End Property

        Public ReadOnly Property SellTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellType")
            End Get
        End Property

        Public ReadOnly Property SellerControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerControlID")
            End Get
        End Property

        Public ReadOnly Property SellerDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerDetailID1")
            End Get
        End Property

        Public ReadOnly Property SellerDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerDetailID2")
            End Get
        End Property

        Public ReadOnly Property SellerTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerTotalID")
            End Get
        End Property

        Public ReadOnly Property SourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Source")
            End Get
        End Property

        Public ReadOnly Property TruckNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckNo")
            End Get
        End Property

        Public ReadOnly Property TruckRunnerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckRunner")
            End Get
        End Property

        Public ReadOnly Property ZayeatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Zayeat")
            End Get
        End Property

        Public Overloads Sub AddChickenRow(ByVal row As ChickenRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddChickenRow(ByVal OrderDate As Date, ByVal TruckTotalID As Long, ByVal TruckControlID As Long, ByVal TruckDetailID1 As Long, ByVal TruckDetailID2 As Long, ByVal BuyPayTime As Date, ByVal TruckDate As Date, ByVal MelliCode As String, ByVal Address As String, ByVal ControlA As Boolean, ByVal ControlB As Boolean, ByVal ControlC As Boolean, ByVal ControlD As Boolean, ByVal Flags As Integer, ByVal PrintCount As Integer, ByVal ReportDate As Date, ByVal SendDate As Date, ByVal CancelDate As Date, ByVal InsertDate As Date, ByVal Inserter As Long, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal Box As Integer, ByVal BuyDays As Integer, ByVal BuyPrice As Decimal, ByVal BuyType As Integer, ByVal BuyerControlID As Long, ByVal BuyerDetailID1 As Long, ByVal BuyerDetailID2 As Long, ByVal BuyerTotalID As Long, ByVal City As String, ByVal Description As String, ByVal Destination As String, ByVal DocHeaderID As Long, ByVal DocItemID As Long, ByVal DocItemRelationID As Integer, ByVal EachBox As Decimal, ByVal Morghdari As String, ByVal Number As Integer, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderTotalID As Long, ByVal Request As Decimal, ByVal SellDays As Integer, ByVal SellPayTime As Date, ByVal SellPrice As Decimal, ByVal SellType As Integer, ByVal SellerControlID As Long, ByVal SellerDetailID1 As Long, ByVal SellerDetailID2 As Long, ByVal SellerTotalID As Long, ByVal Source As String, ByVal TruckNo As String, ByVal TruckRunner As String, ByVal Zayeat As Decimal) As ChickenRow
            Return Me.AddRowValues(OrderDate, TruckTotalID, TruckControlID, TruckDetailID1, TruckDetailID2, BuyPayTime, TruckDate, MelliCode, Address, ControlA, ControlB, ControlC, ControlD, Flags, PrintCount, ReportDate, SendDate, CancelDate, InsertDate, Inserter, UpdateDate, Updater, Box, BuyDays, BuyPrice, BuyType, BuyerControlID, BuyerDetailID1, BuyerDetailID2, BuyerTotalID, City, Description, Destination, DocHeaderID, DocItemID, DocItemRelationID, EachBox, Nothing, Morghdari, Number, OrderControlID, OrderDetailID1, OrderDetailID2, OrderTotalID, Request, SellDays, SellPayTime, SellPrice, SellType, SellerControlID, SellerDetailID1, SellerDetailID2, SellerTotalID, Source, TruckNo, TruckRunner, Zayeat)
        End Function

        Public Function FindByID(ByVal ID As Long) As ChickenRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewChickenRow() As ChickenRow
            Return CType(Me.NewRow, ChickenRow)
        End Function

        Public Sub RemoveChickenRow(ByVal row As ChickenRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ChickenRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of Chicken.
    '''</summary>
    Partial Public Class ChickenRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property OrderDate() As Date
            Get
                Return Me.GetValue(Of Date)("OrderDate")
            End Get
            Set(ByVal value As Date)
                Me("OrderDate") = value
            End Set
        End Property

        Public Property TruckTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("TruckTotalID")
            End Get
            Set(ByVal value As Long)
                Me("TruckTotalID") = value
            End Set
        End Property

        Public Property TruckControlID() As Long
            Get
                Return Me.GetValue(Of Long)("TruckControlID")
            End Get
            Set(ByVal value As Long)
                Me("TruckControlID") = value
            End Set
        End Property

        Public Property TruckDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("TruckDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("TruckDetailID1") = value
            End Set
        End Property

        Public Property TruckDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("TruckDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("TruckDetailID2") = value
            End Set
        End Property

        Public Property BuyPayTime() As Date
            Get
                Return Me.GetValue(Of Date)("BuyPayTime")
            End Get
            Set(ByVal value As Date)
                Me("BuyPayTime") = value
            End Set
        End Property

        Public Property TruckDate() As Date
            Get
                Return Me.GetValue(Of Date)("TruckDate")
            End Get
            Set(ByVal value As Date)
                Me("TruckDate") = value
            End Set
        End Property

        Public Property MelliCode() As String
            Get
                Return Me.GetValue(Of String)("MelliCode")
            End Get
            Set(ByVal value As String)
                Me("MelliCode") = value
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

        Public Property ControlA() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ControlA")
            End Get
            Set(ByVal value As Boolean)
                Me("ControlA") = value
            End Set
        End Property

        Public Property ControlB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ControlB")
            End Get
            Set(ByVal value As Boolean)
                Me("ControlB") = value
            End Set
        End Property

        Public Property ControlC() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ControlC")
            End Get
            Set(ByVal value As Boolean)
                Me("ControlC") = value
            End Set
        End Property

        Public Property ControlD() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ControlD")
            End Get
            Set(ByVal value As Boolean)
                Me("ControlD") = value
            End Set
        End Property

        Public Property Flags() As Integer
            Get
                Return Me.GetValue(Of Integer)("Flags")
            End Get
            Set(ByVal value As Integer)
                Me("Flags") = value
            End Set
        End Property

        Public Property PrintCount() As Integer
            Get
                Return Me.GetValue(Of Integer)("PrintCount")
            End Get
            Set(ByVal value As Integer)
                Me("PrintCount") = value
            End Set
        End Property

        Public Property ReportDate() As Date
            Get
                Return Me.GetValue(Of Date)("ReportDate")
            End Get
            Set(ByVal value As Date)
                Me("ReportDate") = value
            End Set
        End Property

        Public Property SendDate() As Date
            Get
                Return Me.GetValue(Of Date)("SendDate")
            End Get
            Set(ByVal value As Date)
                Me("SendDate") = value
            End Set
        End Property

        Public Property CancelDate() As Date
            Get
                Return Me.GetValue(Of Date)("CancelDate")
            End Get
            Set(ByVal value As Date)
                Me("CancelDate") = value
            End Set
        End Property

        Public Property InsertDate() As Date
            Get
                Return Me.GetValue(Of Date)("InsertDate")
            End Get
            Set(ByVal value As Date)
                Me("InsertDate") = value
            End Set
        End Property

        Public Property Inserter() As Long
            Get
                Return Me.GetValue(Of Long)("Inserter")
            End Get
            Set(ByVal value As Long)
                Me("Inserter") = value
            End Set
        End Property

        Public Property UpdateDate() As Date
            Get
                Return Me.GetValue(Of Date)("UpdateDate")
            End Get
            Set(ByVal value As Date)
                Me("UpdateDate") = value
            End Set
        End Property

        Public Property Updater() As Long
            Get
                Return Me.GetValue(Of Long)("Updater")
            End Get
            Set(ByVal value As Long)
                Me("Updater") = value
            End Set
        End Property

        Public Property Box() As Integer
            Get
                Return Me.GetValue(Of Integer)("Box")
            End Get
            Set(ByVal value As Integer)
                Me("Box") = value
            End Set
        End Property

        Public Property BuyDays() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyDays")
            End Get
            Set(ByVal value As Integer)
                Me("BuyDays") = value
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

        Public Property BuyType() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyType")
            End Get
            Set(ByVal value As Integer)
                Me("BuyType") = value
            End Set
        End Property

        Public Property BuyerControlID() As Long
            Get
                Return Me.GetValue(Of Long)("BuyerControlID")
            End Get
            Set(ByVal value As Long)
                Me("BuyerControlID") = value
            End Set
        End Property

        Public Property BuyerDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("BuyerDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("BuyerDetailID1") = value
            End Set
        End Property

        Public Property BuyerDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("BuyerDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("BuyerDetailID2") = value
            End Set
        End Property

        Public Property BuyerTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("BuyerTotalID")
            End Get
            Set(ByVal value As Long)
                Me("BuyerTotalID") = value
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

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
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

        Public Property DocHeaderID() As Long
            Get
                Return Me.GetValue(Of Long)("DocHeaderID")
            End Get
            Set(ByVal value As Long)
                Me("DocHeaderID") = value
            End Set
        End Property

        Public Property DocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("DocItemID")
            End Get
            Set(ByVal value As Long)
                Me("DocItemID") = value
            End Set
        End Property

        Public Property DocItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("DocItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("DocItemRelationID") = value
            End Set
        End Property

        Public Property EachBox() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("EachBox")
            End Get
            Set(ByVal value As Decimal)
                Me("EachBox") = value
            End Set
        End Property

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Property Morghdari() As String
            Get
                Return Me.GetValue(Of String)("Morghdari")
            End Get
            Set(ByVal value As String)
                Me("Morghdari") = value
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

        Public Property OrderTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderTotalID")
            End Get
            Set(ByVal value As Long)
                Me("OrderTotalID") = value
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

        Public Property SellDays() As Integer
            Get
                Return Me.GetValue(Of Integer)("SellDays")
            End Get
            Set(ByVal value As Integer)
                Me("SellDays") = value
            End Set
        End Property

        Public Property SellPayTime() As Date
            Get
                Return Me.GetValue(Of Date)("SellPayTime")
            End Get
            Set(ByVal value As Date)
                Me("SellPayTime") = value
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

        Public Property SellType() As Integer
            Get
                Return Me.GetValue(Of Integer)("SellType")
            End Get
            Set(ByVal value As Integer)
                Me("SellType") = value
            End Set
        End Property

        Public Property SellerControlID() As Long
            Get
                Return Me.GetValue(Of Long)("SellerControlID")
            End Get
            Set(ByVal value As Long)
                Me("SellerControlID") = value
            End Set
        End Property

        Public Property SellerDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("SellerDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("SellerDetailID1") = value
            End Set
        End Property

        Public Property SellerDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("SellerDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("SellerDetailID2") = value
            End Set
        End Property

        Public Property SellerTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("SellerTotalID")
            End Get
            Set(ByVal value As Long)
                Me("SellerTotalID") = value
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

        Public Property TruckNo() As String
            Get
                Return Me.GetValue(Of String)("TruckNo")
            End Get
            Set(ByVal value As String)
                Me("TruckNo") = value
            End Set
        End Property

        Public Property TruckRunner() As String
            Get
                Return Me.GetValue(Of String)("TruckRunner")
            End Get
            Set(ByVal value As String)
                Me("TruckRunner") = value
            End Set
        End Property

        Public Property Zayeat() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Zayeat")
            End Get
            Set(ByVal value As Decimal)
                Me("Zayeat") = value
            End Set
        End Property

        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull("OrderDate")
        End Function

        Public Sub SetOrderDateNull()
            Me("OrderDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckTotalIDNull() As Boolean
            Return Me.IsNull("TruckTotalID")
        End Function

        Public Sub SetTruckTotalIDNull()
            Me("TruckTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckControlIDNull() As Boolean
            Return Me.IsNull("TruckControlID")
        End Function

        Public Sub SetTruckControlIDNull()
            Me("TruckControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckDetailID1Null() As Boolean
            Return Me.IsNull("TruckDetailID1")
        End Function

        Public Sub SetTruckDetailID1Null()
            Me("TruckDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckDetailID2Null() As Boolean
            Return Me.IsNull("TruckDetailID2")
        End Function

        Public Sub SetTruckDetailID2Null()
            Me("TruckDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyPayTimeNull() As Boolean
            Return Me.IsNull("BuyPayTime")
        End Function

        Public Sub SetBuyPayTimeNull()
            Me("BuyPayTime") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckDateNull() As Boolean
            Return Me.IsNull("TruckDate")
        End Function

        Public Sub SetTruckDateNull()
            Me("TruckDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMelliCodeNull() As Boolean
            Return Me.IsNull("MelliCode")
        End Function

        Public Sub SetMelliCodeNull()
            Me("MelliCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Sub SetAddressNull()
            Me("Address") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlANull() As Boolean
            Return Me.IsNull("ControlA")
        End Function

        Public Sub SetControlANull()
            Me("ControlA") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlBNull() As Boolean
            Return Me.IsNull("ControlB")
        End Function

        Public Sub SetControlBNull()
            Me("ControlB") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlCNull() As Boolean
            Return Me.IsNull("ControlC")
        End Function

        Public Sub SetControlCNull()
            Me("ControlC") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlDNull() As Boolean
            Return Me.IsNull("ControlD")
        End Function

        Public Sub SetControlDNull()
            Me("ControlD") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrintCountNull() As Boolean
            Return Me.IsNull("PrintCount")
        End Function

        Public Sub SetPrintCountNull()
            Me("PrintCount") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReportDateNull() As Boolean
            Return Me.IsNull("ReportDate")
        End Function

        Public Sub SetReportDateNull()
            Me("ReportDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSendDateNull() As Boolean
            Return Me.IsNull("SendDate")
        End Function

        Public Sub SetSendDateNull()
            Me("SendDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCancelDateNull() As Boolean
            Return Me.IsNull("CancelDate")
        End Function

        Public Sub SetCancelDateNull()
            Me("CancelDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInsertDateNull() As Boolean
            Return Me.IsNull("InsertDate")
        End Function

        Public Sub SetInsertDateNull()
            Me("InsertDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInserterNull() As Boolean
            Return Me.IsNull("Inserter")
        End Function

        Public Sub SetInserterNull()
            Me("Inserter") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdateDateNull() As Boolean
            Return Me.IsNull("UpdateDate")
        End Function

        Public Sub SetUpdateDateNull()
            Me("UpdateDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNull() As Boolean
            Return Me.IsNull("Updater")
        End Function

        Public Sub SetUpdaterNull()
            Me("Updater") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBoxNull() As Boolean
            Return Me.IsNull("Box")
        End Function

        Public Sub SetBoxNull()
            Me("Box") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyDaysNull() As Boolean
            Return Me.IsNull("BuyDays")
        End Function

        Public Sub SetBuyDaysNull()
            Me("BuyDays") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyPriceNull() As Boolean
            Return Me.IsNull("BuyPrice")
        End Function

        Public Sub SetBuyPriceNull()
            Me("BuyPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTypeNull() As Boolean
            Return Me.IsNull("BuyType")
        End Function

        Public Sub SetBuyTypeNull()
            Me("BuyType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerControlIDNull() As Boolean
            Return Me.IsNull("BuyerControlID")
        End Function

        Public Sub SetBuyerControlIDNull()
            Me("BuyerControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerDetailID1Null() As Boolean
            Return Me.IsNull("BuyerDetailID1")
        End Function

        Public Sub SetBuyerDetailID1Null()
            Me("BuyerDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerDetailID2Null() As Boolean
            Return Me.IsNull("BuyerDetailID2")
        End Function

        Public Sub SetBuyerDetailID2Null()
            Me("BuyerDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerTotalIDNull() As Boolean
            Return Me.IsNull("BuyerTotalID")
        End Function

        Public Sub SetBuyerTotalIDNull()
            Me("BuyerTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCityNull() As Boolean
            Return Me.IsNull("City")
        End Function

        Public Sub SetCityNull()
            Me("City") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestinationNull() As Boolean
            Return Me.IsNull("Destination")
        End Function

        Public Sub SetDestinationNull()
            Me("Destination") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocHeaderIDNull() As Boolean
            Return Me.IsNull("DocHeaderID")
        End Function

        Public Sub SetDocHeaderIDNull()
            Me("DocHeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocItemIDNull() As Boolean
            Return Me.IsNull("DocItemID")
        End Function

        Public Sub SetDocItemIDNull()
            Me("DocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocItemRelationIDNull() As Boolean
            Return Me.IsNull("DocItemRelationID")
        End Function

        Public Sub SetDocItemRelationIDNull()
            Me("DocItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsEachBoxNull() As Boolean
            Return Me.IsNull("EachBox")
        End Function

        Public Sub SetEachBoxNull()
            Me("EachBox") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMorghdariNull() As Boolean
            Return Me.IsNull("Morghdari")
        End Function

        Public Sub SetMorghdariNull()
            Me("Morghdari") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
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

        Public Function IsOrderTotalIDNull() As Boolean
            Return Me.IsNull("OrderTotalID")
        End Function

        Public Sub SetOrderTotalIDNull()
            Me("OrderTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellDaysNull() As Boolean
            Return Me.IsNull("SellDays")
        End Function

        Public Sub SetSellDaysNull()
            Me("SellDays") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellPayTimeNull() As Boolean
            Return Me.IsNull("SellPayTime")
        End Function

        Public Sub SetSellPayTimeNull()
            Me("SellPayTime") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellPriceNull() As Boolean
            Return Me.IsNull("SellPrice")
        End Function

        Public Sub SetSellPriceNull()
            Me("SellPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellTypeNull() As Boolean
            Return Me.IsNull("SellType")
        End Function

        Public Sub SetSellTypeNull()
            Me("SellType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellerControlIDNull() As Boolean
            Return Me.IsNull("SellerControlID")
        End Function

        Public Sub SetSellerControlIDNull()
            Me("SellerControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellerDetailID1Null() As Boolean
            Return Me.IsNull("SellerDetailID1")
        End Function

        Public Sub SetSellerDetailID1Null()
            Me("SellerDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellerDetailID2Null() As Boolean
            Return Me.IsNull("SellerDetailID2")
        End Function

        Public Sub SetSellerDetailID2Null()
            Me("SellerDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellerTotalIDNull() As Boolean
            Return Me.IsNull("SellerTotalID")
        End Function

        Public Sub SetSellerTotalIDNull()
            Me("SellerTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSourceNull() As Boolean
            Return Me.IsNull("Source")
        End Function

        Public Sub SetSourceNull()
            Me("Source") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckNoNull() As Boolean
            Return Me.IsNull("TruckNo")
        End Function

        Public Sub SetTruckNoNull()
            Me("TruckNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckRunnerNull() As Boolean
            Return Me.IsNull("TruckRunner")
        End Function

        Public Sub SetTruckRunnerNull()
            Me("TruckRunner") = Global.System.Convert.DBNull
        End Sub

        Public Function IsZayeatNull() As Boolean
            Return Me.IsNull("Zayeat")
        End Function

        Public Sub SetZayeatNull()
            Me("Zayeat") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table viwChicken.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class viwChickenDataTable
        Inherits AccDataTable(Of viwChickenRow)

        Public Sub New()
            MyBase.New("viwChicken")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("DocHeaderID", GetType(Long))
            Me.AddColumn("DocItemID", GetType(Long))
        End Sub

        Public ReadOnly Property DocHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocHeaderID")
            End Get
        End Property

        Public ReadOnly Property DocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemID")
            End Get
        End Property

        Public Overloads Sub AddviwChickenRow(ByVal row As viwChickenRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddviwChickenRow(ByVal DocHeaderID As Long, ByVal DocItemID As Long) As viwChickenRow
            Return Me.AddRowValues(DocHeaderID, DocItemID)
        End Function

        Public Function NewviwChickenRow() As viwChickenRow
            Return CType(Me.NewRow, viwChickenRow)
        End Function

        Public Sub RemoveviwChickenRow(ByVal row As viwChickenRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New viwChickenRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of viwChicken.
    '''</summary>
    Partial Public Class viwChickenRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DocHeaderID() As Long
            Get
                Return Me.GetValue(Of Long)("DocHeaderID")
            End Get
            Set(ByVal value As Long)
                Me("DocHeaderID") = value
            End Set
        End Property

        Public Property DocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("DocItemID")
            End Get
            Set(ByVal value As Long)
                Me("DocItemID") = value
            End Set
        End Property

        Public Function IsDocHeaderIDNull() As Boolean
            Return Me.IsNull("DocHeaderID")
        End Function

        Public Sub SetDocHeaderIDNull()
            Me("DocHeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocItemIDNull() As Boolean
            Return Me.IsNull("DocItemID")
        End Function

        Public Sub SetDocItemIDNull()
            Me("DocItemID") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class

Namespace dsChickenTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of Chicken.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class ChickenTableAdapter
        Inherits AccTableAdapter

        Public Sub New()
            MyBase.New("Chicken", "SELECT OrderDate, TruckTotalID, TruckControlID, TruckDetailID1, TruckDetailID2, BuyPayTime, TruckDate, MelliCode, Address, ControlA, ControlB, ControlC, ControlD, Flags, PrintCount, ReportDate, SendDate, CancelDate, InsertDate, Inserter, UpdateDate, Updater, Box, BuyDays, BuyPrice, BuyType, BuyerControlID, BuyerDetailID1, BuyerDetailID2, BuyerTotalID, City, Description, Destination, DocHeaderID, DocItemID, DocItemRelationID, EachBox, ID, Morghdari, Number, OrderControlID, OrderDetailID1, OrderDetailID2, OrderTotalID, Request, SellDays, SellPayTime, SellPrice, SellType, SellerControlID, SellerDetailID1, SellerDetailID2, SellerTotalID, Source, TruckNo, TruckRunner, Zayeat FROM Chicken")
        End Sub

        Protected Overrides Sub InitUpdateCommands()
            Me.BuildUpdateCommands("Chicken", New dsChicken.ChickenDataTable(), "ID")
        End Sub

        Public Overloads Overridable Function Fill(ByVal dataTable As dsChicken.ChickenDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function

        Public Overloads Overridable Function GetData() As dsChicken.ChickenDataTable
            Dim dataTable As New dsChicken.ChickenDataTable()
            Me.FillTable(dataTable)
            Return dataTable
        End Function

        Public Overloads Overridable Function Update(ByVal dataTable As dsChicken.ChickenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As dsChicken) As Integer
            Return Me.Adapter.Update(dataSet, "Chicken")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

    End Class

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of viwChicken.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class viwChickenTableAdapter
        Inherits AccTableAdapter

        Public Sub New()
            MyBase.New("viwChicken", "SELECT * FROM dbo.viwChicken AS Chicken")
        End Sub

        Public Overloads Overridable Function Fill(ByVal dataTable As dsChicken.viwChickenDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function

        '''<summary>Fills the table with the rows that the WHERE text Filter selects.</summary>
        Public Overloads Overridable Function Fill(ByVal dataTable As dsChicken.viwChickenDataTable, ByVal Filter As String) As Integer
            Return Me.FillTable(dataTable, Filter)
        End Function

        Public Overloads Overridable Function GetData() As dsChicken.viwChickenDataTable
            Dim dataTable As New dsChicken.viwChickenDataTable()
            Me.FillTable(dataTable)
            Return dataTable
        End Function

    End Class

End Namespace
