Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsFactor.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsFactor")>  _
Partial Public Class dsFactor
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsFactor")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New AccDocHeaderDataTable())
        Me.Tables.Add(New AccDocItemDataTable())
        Me.Tables.Add(New AccFactorDataTable())
        Me.Tables.Add(New AccFactorDetailDataTable())
        Me.Tables.Add(New ViwAccFactorDetailDataTable())
        Me.Tables.Add(New ViwAccFactorFactorDetailDataTable())
        Me.Tables.Add(New ViwAccFactorSummaryDataTable())
        Me.AddRelation("AccDocItem_AccFactorDetail", "AccDocItem", "ID", "AccFactorDetail", "DocItemID")
        Me.AddRelation("FK_AccFactor_AccFactorDetail", "AccFactor", "ID", "AccFactorDetail", "FactorID", True)
        Me.AddRelation("AccFactor_ViwAccFactorDetail", "AccFactor", "ID", "ViwAccFactorDetail", "FactorID")
        Me.AddRelation("AccFactorDetail_ViwAccFactorDetail", "AccFactorDetail", "ID", "ViwAccFactorDetail", "ID")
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
    Public ReadOnly Property AccFactor() As AccFactorDataTable
        Get
            Return CType(Me.Tables("AccFactor"), AccFactorDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccFactorDetail() As AccFactorDetailDataTable
        Get
            Return CType(Me.Tables("AccFactorDetail"), AccFactorDetailDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccFactorDetail() As ViwAccFactorDetailDataTable
        Get
            Return CType(Me.Tables("ViwAccFactorDetail"), ViwAccFactorDetailDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccFactorFactorDetail() As ViwAccFactorFactorDetailDataTable
        Get
            Return CType(Me.Tables("ViwAccFactorFactorDetail"), ViwAccFactorFactorDetailDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccFactorSummary() As ViwAccFactorSummaryDataTable
        Get
            Return CType(Me.Tables("ViwAccFactorSummary"), ViwAccFactorSummaryDataTable)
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
            Me.AddColumn("ShowOrder", GetType(Integer))
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("RelationTableID", GetType(Long))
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

        Public ReadOnly Property RelationTableIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RelationTableID")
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

        Public Overloads Function AddAccDocItemRow(ByVal ControlID As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal Description As String, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal HeaderID As Long, ByVal RelationID As Integer, ByVal RelationTable As Integer, ByVal ShowOrder As Integer, ByVal TotalID As Long, ByVal RelationTableID As Long, ByVal UpdateDate As Date, ByVal Updater As Long) As AccDocItemRow
            Return Me.AddRowValues(ControlID, Credit, Debit, Description, DetailID1, DetailID2, HeaderID, Nothing, RelationID, RelationTable, ShowOrder, TotalID, RelationTableID, UpdateDate, Updater)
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

        Public Property RelationTableID() As Long
            Get
                Return Me.GetValue(Of Long)("RelationTableID")
            End Get
            Set(ByVal value As Long)
                Me("RelationTableID") = value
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

        Public Function IsRelationTableIDNull() As Boolean
            Return Me.IsNull("RelationTableID")
        End Function

        Public Sub SetRelationTableIDNull()
            Me("RelationTableID") = Global.System.Convert.DBNull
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

        Public Function GetAccFactorDetailRows() As AccFactorDetailRow()
            Return Me.GetChildren(Of AccFactorDetailRow)("AccDocItem_AccFactorDetail")
        End Function

    End Class

    '''<summary>
    '''The table AccFactor.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccFactorDataTable
        Inherits AccDataTable(Of AccFactorRow)

        Public Sub New()
            MyBase.New("AccFactor")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("WareOutID", GetType(Long))
            Me.AddColumn("Paid", GetType(Decimal))
            Me.AddColumn("IsPermanent", GetType(Boolean))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("Avarez", GetType(Decimal))
            Me.AddColumn("AvarezIsPercent", GetType(Boolean))
            Me.AddColumn("AvarezRial", GetType(Decimal))
            Me.AddColumn("BuyerCredit", GetType(Decimal))
            Me.AddColumn("DatePer", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Discont", GetType(Decimal))
            Me.AddColumn("DiscontIsPercent", GetType(Boolean))
            Me.AddColumn("DiscontRial", GetType(Decimal))
            Me.AddColumn("FromWarehouse", GetType(Boolean))
            Me.AddColumn("Haml", GetType(Decimal))
            Me.AddColumn("HamlIsPercent", GetType(Boolean))
            Me.AddColumn("HamlRial", GetType(Decimal))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("IrID", GetType(Long))
            Me.AddColumn("Irtaxid", GetType(String))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("OrderID", GetType(Long))
            Me.AddColumn("PaiedPrice", GetType(Decimal))
            Me.AddColumn("PayTime", GetType(Integer))
            Me.AddColumn("PayType", GetType(Integer))
            Me.AddColumn("PersonAddress", GetType(String))
            Me.AddColumn("PersonCodePosti", GetType(String))
            Me.AddColumn("PersonControlID", GetType(Long))
            Me.AddColumn("PersonDetailID1", GetType(Long))
            Me.AddColumn("PersonDetailID2", GetType(Long))
            Me.AddColumn("PersonEmail", GetType(String))
            Me.AddColumn("PersonFax", GetType(String))
            Me.AddColumn("PersonFinancialCode", GetType(String))
            Me.AddColumn("PersonName", GetType(String))
            Me.AddColumn("PersonSabt", GetType(String))
            Me.AddColumn("PersonShenase", GetType(String))
            Me.AddColumn("PersonTel", GetType(String))
            Me.AddColumn("PersonTotalID", GetType(Long))
            Me.AddColumn("PersonWeb", GetType(String))
            Me.AddColumn("PrePayment", GetType(Decimal))
            Me.AddColumn("SellType", GetType(Integer))
            Me.AddColumn("SellTypeName", GetType(String))
            Me.AddColumn("TaxIns", GetType(Decimal))
            Me.AddColumn("TaxUID", GetType(Global.System.Guid))
            Me.AddColumn("Taxid", GetType(String))
            Me.AddColumn("TotalPrice", GetType(Decimal))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("UserNumber", GetType(Integer))
            Me.AddColumn("VizitorControlID", GetType(Long), DefaultValue:=CType(0, Long))
            Me.AddColumn("VizitorDetailID1", GetType(Long), DefaultValue:=CType(0, Long))
            Me.AddColumn("VizitorDetailID2", GetType(Long), DefaultValue:=CType(0, Long))
            Me.AddColumn("VizitorName", GetType(String))
            Me.AddColumn("VizitorTotalID", GetType(Long), DefaultValue:=CType(0, Long))
            Me.AddColumn("WarehouseID", GetType(Long))
            Me.AddColumn("Date", GetType(Date))
            Me.AddColumn("DocGenerated", GetType(Boolean))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property WareOutIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareOutID")
            End Get
        End Property

        Public ReadOnly Property PaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Paid")
            End Get
        End Property

        Public ReadOnly Property IsPermanentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsPermanent")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property AvarezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Avarez")
            End Get
        End Property

        Public ReadOnly Property AvarezIsPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AvarezIsPercent")
            End Get
        End Property

        Public ReadOnly Property AvarezRialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AvarezRial")
            End Get
        End Property

        Public ReadOnly Property BuyerCreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerCredit")
            End Get
        End Property

        Public ReadOnly Property DatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DatePer")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property DiscontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Discont")
            End Get
        End Property

        Public ReadOnly Property DiscontIsPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DiscontIsPercent")
            End Get
        End Property

        Public ReadOnly Property DiscontRialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DiscontRial")
            End Get
        End Property

        Public ReadOnly Property FromWarehouseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FromWarehouse")
            End Get
        End Property

        Public ReadOnly Property HamlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Haml")
            End Get
        End Property

        Public ReadOnly Property HamlIsPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlIsPercent")
            End Get
        End Property

        Public ReadOnly Property HamlRialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlRial")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property IrIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IrID")
            End Get
        End Property

        Public ReadOnly Property IrtaxidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Irtaxid")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property OrderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderID")
            End Get
        End Property

        Public ReadOnly Property PaiedPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PaiedPrice")
            End Get
        End Property

        Public ReadOnly Property PayTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PayTime")
            End Get
        End Property

        Public ReadOnly Property PayTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PayType")
            End Get
        End Property

        Public ReadOnly Property PersonAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonAddress")
            End Get
        End Property

        Public ReadOnly Property PersonCodePostiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonCodePosti")
            End Get
        End Property

        Public ReadOnly Property PersonControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonControlID")
            End Get
        End Property

        Public ReadOnly Property PersonDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonDetailID1")
            End Get
        End Property

        Public ReadOnly Property PersonDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonDetailID2")
            End Get
        End Property

        Public ReadOnly Property PersonEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonEmail")
            End Get
        End Property

        Public ReadOnly Property PersonFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonFax")
            End Get
        End Property

        Public ReadOnly Property PersonFinancialCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonFinancialCode")
            End Get
        End Property

        Public ReadOnly Property PersonNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonName")
            End Get
        End Property

        Public ReadOnly Property PersonSabtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonSabt")
            End Get
        End Property

        Public ReadOnly Property PersonShenaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonShenase")
            End Get
        End Property

        Public ReadOnly Property PersonTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTel")
            End Get
        End Property

        Public ReadOnly Property PersonTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTotalID")
            End Get
        End Property

        Public ReadOnly Property PersonWebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonWeb")
            End Get
        End Property

        Public ReadOnly Property PrePaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrePayment")
            End Get
        End Property

        Public ReadOnly Property SellTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellType")
            End Get
        End Property

        Public ReadOnly Property SellTypeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellTypeName")
            End Get
        End Property

        Public ReadOnly Property TaxInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TaxIns")
            End Get
        End Property

        Public ReadOnly Property TaxUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TaxUID")
            End Get
        End Property

        Public ReadOnly Property TaxidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Taxid")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property UserNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UserNumber")
            End Get
        End Property

        Public ReadOnly Property VizitorControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VizitorControlID")
            End Get
        End Property

        Public ReadOnly Property VizitorDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VizitorDetailID1")
            End Get
        End Property

        Public ReadOnly Property VizitorDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VizitorDetailID2")
            End Get
        End Property

        Public ReadOnly Property VizitorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VizitorName")
            End Get
        End Property

        Public ReadOnly Property VizitorTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VizitorTotalID")
            End Get
        End Property

        Public ReadOnly Property WarehouseIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseID")
            End Get
        End Property

        Public ReadOnly Property _DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Date")
            End Get
        End Property

        Public ReadOnly Property DocGeneratedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocGenerated")
            End Get
        End Property

        Public Overloads Sub AddAccFactorRow(ByVal row As AccFactorRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccFactorRow(ByVal WareOutID As Long, ByVal Paid As Decimal, ByVal IsPermanent As Boolean, ByVal Selected As Boolean, ByVal Avarez As Decimal, ByVal AvarezIsPercent As Boolean, ByVal AvarezRial As Decimal, ByVal BuyerCredit As Decimal, ByVal DatePer As String, ByVal Description As String, ByVal Discont As Decimal, ByVal DiscontIsPercent As Boolean, ByVal DiscontRial As Decimal, ByVal FromWarehouse As Boolean, ByVal Haml As Decimal, ByVal HamlIsPercent As Boolean, ByVal HamlRial As Decimal, ByVal IrID As Long, ByVal Irtaxid As String, ByVal Number As Integer, ByVal OrderID As Long, ByVal PaiedPrice As Decimal, ByVal PayTime As Integer, ByVal PayType As Integer, ByVal PersonAddress As String, ByVal PersonCodePosti As String, ByVal PersonControlID As Long, ByVal PersonDetailID1 As Long, ByVal PersonDetailID2 As Long, ByVal PersonEmail As String, ByVal PersonFax As String, ByVal PersonFinancialCode As String, ByVal PersonName As String, ByVal PersonSabt As String, ByVal PersonShenase As String, ByVal PersonTel As String, ByVal PersonTotalID As Long, ByVal PersonWeb As String, ByVal PrePayment As Decimal, ByVal SellType As Integer, ByVal SellTypeName As String, ByVal TaxIns As Decimal, ByVal TaxUID As Global.System.Guid, ByVal Taxid As String, ByVal TotalPrice As Decimal, ByVal Type As Integer, ByVal UserNumber As Integer, ByVal VizitorControlID As Long, ByVal VizitorDetailID1 As Long, ByVal VizitorDetailID2 As Long, ByVal VizitorName As String, ByVal VizitorTotalID As Long, ByVal WarehouseID As Long, ByVal _Date As Date, ByVal DocGenerated As Boolean) As AccFactorRow
            Return Me.AddRowValues(WareOutID, Paid, IsPermanent, Selected, Avarez, AvarezIsPercent, AvarezRial, BuyerCredit, DatePer, Description, Discont, DiscontIsPercent, DiscontRial, FromWarehouse, Haml, HamlIsPercent, HamlRial, Nothing, IrID, Irtaxid, Number, OrderID, PaiedPrice, PayTime, PayType, PersonAddress, PersonCodePosti, PersonControlID, PersonDetailID1, PersonDetailID2, PersonEmail, PersonFax, PersonFinancialCode, PersonName, PersonSabt, PersonShenase, PersonTel, PersonTotalID, PersonWeb, PrePayment, SellType, SellTypeName, TaxIns, TaxUID, Taxid, TotalPrice, Type, UserNumber, VizitorControlID, VizitorDetailID1, VizitorDetailID2, VizitorName, VizitorTotalID, WarehouseID, _Date, DocGenerated)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccFactorRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccFactorRow() As AccFactorRow
            Return CType(Me.NewRow, AccFactorRow)
        End Function

        Public Sub RemoveAccFactorRow(ByVal row As AccFactorRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccFactorRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccFactor.
    '''</summary>
    Partial Public Class AccFactorRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property WareOutID() As Long
            Get
                Return Me.GetValue(Of Long)("WareOutID")
            End Get
            Set(ByVal value As Long)
                Me("WareOutID") = value
            End Set
        End Property

        Public Property Paid() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Paid")
            End Get
            Set(ByVal value As Decimal)
                Me("Paid") = value
            End Set
        End Property

        Public Property IsPermanent() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsPermanent")
            End Get
            Set(ByVal value As Boolean)
                Me("IsPermanent") = value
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

        Public Property Avarez() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Avarez")
            End Get
            Set(ByVal value As Decimal)
                Me("Avarez") = value
            End Set
        End Property

        Public Property AvarezIsPercent() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("AvarezIsPercent")
            End Get
            Set(ByVal value As Boolean)
                Me("AvarezIsPercent") = value
            End Set
        End Property

        Public Property AvarezRial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("AvarezRial")
            End Get
            Set(ByVal value As Decimal)
                Me("AvarezRial") = value
            End Set
        End Property

        Public Property BuyerCredit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("BuyerCredit")
            End Get
            Set(ByVal value As Decimal)
                Me("BuyerCredit") = value
            End Set
        End Property

        Public Property DatePer() As String
            Get
                Return Me.GetValue(Of String)("DatePer")
            End Get
            Set(ByVal value As String)
                Me("DatePer") = value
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

        Public Property Discont() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Discont")
            End Get
            Set(ByVal value As Decimal)
                Me("Discont") = value
            End Set
        End Property

        Public Property DiscontIsPercent() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DiscontIsPercent")
            End Get
            Set(ByVal value As Boolean)
                Me("DiscontIsPercent") = value
            End Set
        End Property

        Public Property DiscontRial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DiscontRial")
            End Get
            Set(ByVal value As Decimal)
                Me("DiscontRial") = value
            End Set
        End Property

        Public Property FromWarehouse() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("FromWarehouse")
            End Get
            Set(ByVal value As Boolean)
                Me("FromWarehouse") = value
            End Set
        End Property

        Public Property Haml() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Haml")
            End Get
            Set(ByVal value As Decimal)
                Me("Haml") = value
            End Set
        End Property

        Public Property HamlIsPercent() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("HamlIsPercent")
            End Get
            Set(ByVal value As Boolean)
                Me("HamlIsPercent") = value
            End Set
        End Property

        Public Property HamlRial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("HamlRial")
            End Get
            Set(ByVal value As Decimal)
                Me("HamlRial") = value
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

        Public Property IrID() As Long
            Get
                Return Me.GetValue(Of Long)("IrID")
            End Get
            Set(ByVal value As Long)
                Me("IrID") = value
            End Set
        End Property

        Public Property Irtaxid() As String
            Get
                Return Me.GetValue(Of String)("Irtaxid")
            End Get
            Set(ByVal value As String)
                Me("Irtaxid") = value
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

        Public Property OrderID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderID")
            End Get
            Set(ByVal value As Long)
                Me("OrderID") = value
            End Set
        End Property

        Public Property PaiedPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PaiedPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("PaiedPrice") = value
            End Set
        End Property

        Public Property PayTime() As Integer
            Get
                Return Me.GetValue(Of Integer)("PayTime")
            End Get
            Set(ByVal value As Integer)
                Me("PayTime") = value
            End Set
        End Property

        Public Property PayType() As Integer
            Get
                Return Me.GetValue(Of Integer)("PayType")
            End Get
            Set(ByVal value As Integer)
                Me("PayType") = value
            End Set
        End Property

        Public Property PersonAddress() As String
            Get
                Return Me.GetValue(Of String)("PersonAddress")
            End Get
            Set(ByVal value As String)
                Me("PersonAddress") = value
            End Set
        End Property

        Public Property PersonCodePosti() As String
            Get
                Return Me.GetValue(Of String)("PersonCodePosti")
            End Get
            Set(ByVal value As String)
                Me("PersonCodePosti") = value
            End Set
        End Property

        Public Property PersonControlID() As Long
            Get
                Return Me.GetValue(Of Long)("PersonControlID")
            End Get
            Set(ByVal value As Long)
                Me("PersonControlID") = value
            End Set
        End Property

        Public Property PersonDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("PersonDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("PersonDetailID1") = value
            End Set
        End Property

        Public Property PersonDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("PersonDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("PersonDetailID2") = value
            End Set
        End Property

        Public Property PersonEmail() As String
            Get
                Return Me.GetValue(Of String)("PersonEmail")
            End Get
            Set(ByVal value As String)
                Me("PersonEmail") = value
            End Set
        End Property

        Public Property PersonFax() As String
            Get
                Return Me.GetValue(Of String)("PersonFax")
            End Get
            Set(ByVal value As String)
                Me("PersonFax") = value
            End Set
        End Property

        Public Property PersonFinancialCode() As String
            Get
                Return Me.GetValue(Of String)("PersonFinancialCode")
            End Get
            Set(ByVal value As String)
                Me("PersonFinancialCode") = value
            End Set
        End Property

        Public Property PersonName() As String
            Get
                Return Me.GetValue(Of String)("PersonName")
            End Get
            Set(ByVal value As String)
                Me("PersonName") = value
            End Set
        End Property

        Public Property PersonSabt() As String
            Get
                Return Me.GetValue(Of String)("PersonSabt")
            End Get
            Set(ByVal value As String)
                Me("PersonSabt") = value
            End Set
        End Property

        Public Property PersonShenase() As String
            Get
                Return Me.GetValue(Of String)("PersonShenase")
            End Get
            Set(ByVal value As String)
                Me("PersonShenase") = value
            End Set
        End Property

        Public Property PersonTel() As String
            Get
                Return Me.GetValue(Of String)("PersonTel")
            End Get
            Set(ByVal value As String)
                Me("PersonTel") = value
            End Set
        End Property

        Public Property PersonTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("PersonTotalID")
            End Get
            Set(ByVal value As Long)
                Me("PersonTotalID") = value
            End Set
        End Property

        Public Property PersonWeb() As String
            Get
                Return Me.GetValue(Of String)("PersonWeb")
            End Get
            Set(ByVal value As String)
                Me("PersonWeb") = value
            End Set
        End Property

        Public Property PrePayment() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PrePayment")
            End Get
            Set(ByVal value As Decimal)
                Me("PrePayment") = value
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

        Public Property SellTypeName() As String
            Get
                Return Me.GetValue(Of String)("SellTypeName")
            End Get
            Set(ByVal value As String)
                Me("SellTypeName") = value
            End Set
        End Property

        Public Property TaxIns() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TaxIns")
            End Get
            Set(ByVal value As Decimal)
                Me("TaxIns") = value
            End Set
        End Property

        Public Property TaxUID() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("TaxUID")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("TaxUID") = value
            End Set
        End Property

        Public Property Taxid() As String
            Get
                Return Me.GetValue(Of String)("Taxid")
            End Get
            Set(ByVal value As String)
                Me("Taxid") = value
            End Set
        End Property

        Public Property TotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalPrice") = value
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

        Public Property UserNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("UserNumber")
            End Get
            Set(ByVal value As Integer)
                Me("UserNumber") = value
            End Set
        End Property

        Public Property VizitorControlID() As Long
            Get
                Return Me.GetValue(Of Long)("VizitorControlID")
            End Get
            Set(ByVal value As Long)
                Me("VizitorControlID") = value
            End Set
        End Property

        Public Property VizitorDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("VizitorDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("VizitorDetailID1") = value
            End Set
        End Property

        Public Property VizitorDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("VizitorDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("VizitorDetailID2") = value
            End Set
        End Property

        Public Property VizitorName() As String
            Get
                Return Me.GetValue(Of String)("VizitorName")
            End Get
            Set(ByVal value As String)
                Me("VizitorName") = value
            End Set
        End Property

        Public Property VizitorTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("VizitorTotalID")
            End Get
            Set(ByVal value As Long)
                Me("VizitorTotalID") = value
            End Set
        End Property

        Public Property WarehouseID() As Long
            Get
                Return Me.GetValue(Of Long)("WarehouseID")
            End Get
            Set(ByVal value As Long)
                Me("WarehouseID") = value
            End Set
        End Property

        Public Property _Date() As Date
            Get
                Return Me.GetValue(Of Date)("Date")
            End Get
            Set(ByVal value As Date)
                Me("Date") = value
            End Set
        End Property

        Public Property DocGenerated() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DocGenerated")
            End Get
            Set(ByVal value As Boolean)
                Me("DocGenerated") = value
            End Set
        End Property

        Public Function IsWareOutIDNull() As Boolean
            Return Me.IsNull("WareOutID")
        End Function

        Public Sub SetWareOutIDNull()
            Me("WareOutID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPaidNull() As Boolean
            Return Me.IsNull("Paid")
        End Function

        Public Sub SetPaidNull()
            Me("Paid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsPermanentNull() As Boolean
            Return Me.IsNull("IsPermanent")
        End Function

        Public Sub SetIsPermanentNull()
            Me("IsPermanent") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAvarezNull() As Boolean
            Return Me.IsNull("Avarez")
        End Function

        Public Sub SetAvarezNull()
            Me("Avarez") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAvarezIsPercentNull() As Boolean
            Return Me.IsNull("AvarezIsPercent")
        End Function

        Public Sub SetAvarezIsPercentNull()
            Me("AvarezIsPercent") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAvarezRialNull() As Boolean
            Return Me.IsNull("AvarezRial")
        End Function

        Public Sub SetAvarezRialNull()
            Me("AvarezRial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerCreditNull() As Boolean
            Return Me.IsNull("BuyerCredit")
        End Function

        Public Sub SetBuyerCreditNull()
            Me("BuyerCredit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDatePerNull() As Boolean
            Return Me.IsNull("DatePer")
        End Function

        Public Sub SetDatePerNull()
            Me("DatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscontNull() As Boolean
            Return Me.IsNull("Discont")
        End Function

        Public Sub SetDiscontNull()
            Me("Discont") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscontIsPercentNull() As Boolean
            Return Me.IsNull("DiscontIsPercent")
        End Function

        Public Sub SetDiscontIsPercentNull()
            Me("DiscontIsPercent") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscontRialNull() As Boolean
            Return Me.IsNull("DiscontRial")
        End Function

        Public Sub SetDiscontRialNull()
            Me("DiscontRial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFromWarehouseNull() As Boolean
            Return Me.IsNull("FromWarehouse")
        End Function

        Public Sub SetFromWarehouseNull()
            Me("FromWarehouse") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlNull() As Boolean
            Return Me.IsNull("Haml")
        End Function

        Public Sub SetHamlNull()
            Me("Haml") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlIsPercentNull() As Boolean
            Return Me.IsNull("HamlIsPercent")
        End Function

        Public Sub SetHamlIsPercentNull()
            Me("HamlIsPercent") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlRialNull() As Boolean
            Return Me.IsNull("HamlRial")
        End Function

        Public Sub SetHamlRialNull()
            Me("HamlRial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIrIDNull() As Boolean
            Return Me.IsNull("IrID")
        End Function

        Public Sub SetIrIDNull()
            Me("IrID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIrtaxidNull() As Boolean
            Return Me.IsNull("Irtaxid")
        End Function

        Public Sub SetIrtaxidNull()
            Me("Irtaxid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderIDNull() As Boolean
            Return Me.IsNull("OrderID")
        End Function

        Public Sub SetOrderIDNull()
            Me("OrderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPaiedPriceNull() As Boolean
            Return Me.IsNull("PaiedPrice")
        End Function

        Public Sub SetPaiedPriceNull()
            Me("PaiedPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPayTimeNull() As Boolean
            Return Me.IsNull("PayTime")
        End Function

        Public Sub SetPayTimeNull()
            Me("PayTime") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPayTypeNull() As Boolean
            Return Me.IsNull("PayType")
        End Function

        Public Sub SetPayTypeNull()
            Me("PayType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonAddressNull() As Boolean
            Return Me.IsNull("PersonAddress")
        End Function

        Public Sub SetPersonAddressNull()
            Me("PersonAddress") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonCodePostiNull() As Boolean
            Return Me.IsNull("PersonCodePosti")
        End Function

        Public Sub SetPersonCodePostiNull()
            Me("PersonCodePosti") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonControlIDNull() As Boolean
            Return Me.IsNull("PersonControlID")
        End Function

        Public Sub SetPersonControlIDNull()
            Me("PersonControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonDetailID1Null() As Boolean
            Return Me.IsNull("PersonDetailID1")
        End Function

        Public Sub SetPersonDetailID1Null()
            Me("PersonDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonDetailID2Null() As Boolean
            Return Me.IsNull("PersonDetailID2")
        End Function

        Public Sub SetPersonDetailID2Null()
            Me("PersonDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonEmailNull() As Boolean
            Return Me.IsNull("PersonEmail")
        End Function

        Public Sub SetPersonEmailNull()
            Me("PersonEmail") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonFaxNull() As Boolean
            Return Me.IsNull("PersonFax")
        End Function

        Public Sub SetPersonFaxNull()
            Me("PersonFax") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonFinancialCodeNull() As Boolean
            Return Me.IsNull("PersonFinancialCode")
        End Function

        Public Sub SetPersonFinancialCodeNull()
            Me("PersonFinancialCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonNameNull() As Boolean
            Return Me.IsNull("PersonName")
        End Function

        Public Sub SetPersonNameNull()
            Me("PersonName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonSabtNull() As Boolean
            Return Me.IsNull("PersonSabt")
        End Function

        Public Sub SetPersonSabtNull()
            Me("PersonSabt") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonShenaseNull() As Boolean
            Return Me.IsNull("PersonShenase")
        End Function

        Public Sub SetPersonShenaseNull()
            Me("PersonShenase") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonTelNull() As Boolean
            Return Me.IsNull("PersonTel")
        End Function

        Public Sub SetPersonTelNull()
            Me("PersonTel") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonTotalIDNull() As Boolean
            Return Me.IsNull("PersonTotalID")
        End Function

        Public Sub SetPersonTotalIDNull()
            Me("PersonTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonWebNull() As Boolean
            Return Me.IsNull("PersonWeb")
        End Function

        Public Sub SetPersonWebNull()
            Me("PersonWeb") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrePaymentNull() As Boolean
            Return Me.IsNull("PrePayment")
        End Function

        Public Sub SetPrePaymentNull()
            Me("PrePayment") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellTypeNull() As Boolean
            Return Me.IsNull("SellType")
        End Function

        Public Sub SetSellTypeNull()
            Me("SellType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellTypeNameNull() As Boolean
            Return Me.IsNull("SellTypeName")
        End Function

        Public Sub SetSellTypeNameNull()
            Me("SellTypeName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxInsNull() As Boolean
            Return Me.IsNull("TaxIns")
        End Function

        Public Sub SetTaxInsNull()
            Me("TaxIns") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxUIDNull() As Boolean
            Return Me.IsNull("TaxUID")
        End Function

        Public Sub SetTaxUIDNull()
            Me("TaxUID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxidNull() As Boolean
            Return Me.IsNull("Taxid")
        End Function

        Public Sub SetTaxidNull()
            Me("Taxid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNumberNull() As Boolean
            Return Me.IsNull("UserNumber")
        End Function

        Public Sub SetUserNumberNull()
            Me("UserNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVizitorControlIDNull() As Boolean
            Return Me.IsNull("VizitorControlID")
        End Function

        Public Sub SetVizitorControlIDNull()
            Me("VizitorControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVizitorDetailID1Null() As Boolean
            Return Me.IsNull("VizitorDetailID1")
        End Function

        Public Sub SetVizitorDetailID1Null()
            Me("VizitorDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVizitorDetailID2Null() As Boolean
            Return Me.IsNull("VizitorDetailID2")
        End Function

        Public Sub SetVizitorDetailID2Null()
            Me("VizitorDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVizitorNameNull() As Boolean
            Return Me.IsNull("VizitorName")
        End Function

        Public Sub SetVizitorNameNull()
            Me("VizitorName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVizitorTotalIDNull() As Boolean
            Return Me.IsNull("VizitorTotalID")
        End Function

        Public Sub SetVizitorTotalIDNull()
            Me("VizitorTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseIDNull() As Boolean
            Return Me.IsNull("WarehouseID")
        End Function

        Public Sub SetWarehouseIDNull()
            Me("WarehouseID") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_DateNull() As Boolean
            Return Me.IsNull("Date")
        End Function

        Public Sub Set_DateNull()
            Me("Date") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocGeneratedNull() As Boolean
            Return Me.IsNull("DocGenerated")
        End Function

        Public Sub SetDocGeneratedNull()
            Me("DocGenerated") = Global.System.Convert.DBNull
        End Sub

        Public Function GetAccFactorDetailRows() As AccFactorDetailRow()
            Return Me.GetChildren(Of AccFactorDetailRow)("FK_AccFactor_AccFactorDetail")
        End Function

        Public Function GetViwAccFactorDetailRows() As ViwAccFactorDetailRow()
            Return Me.GetChildren(Of ViwAccFactorDetailRow)("AccFactor_ViwAccFactorDetail")
        End Function

    End Class

    '''<summary>
    '''The table AccFactorDetail.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccFactorDetailDataTable
        Inherits AccDataTable(Of AccFactorDetailRow)

        Public Sub New()
            MyBase.New("AccFactorDetail")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("DocHeaderID", GetType(Long))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("DocItemRelationID", GetType(Integer))
            Me.AddColumn("FactorID", GetType(Long))
            Me.AddColumn("NetPrice", GetType(Decimal))
            Me.AddColumn("Oft", GetType(Decimal))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("OtherControlID", GetType(Long))
            Me.AddColumn("OtherDetailID1", GetType(Long))
            Me.AddColumn("OtherDetailID2", GetType(Long))
            Me.AddColumn("OtherTotalID", GetType(Long))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("TotalPrice", GetType(Decimal))
            Me.AddColumn("Value2", GetType(Decimal))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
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

        Public ReadOnly Property FactorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorID")
            End Get
        End Property

        Public ReadOnly Property NetPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NetPrice")
            End Get
        End Property

        Public ReadOnly Property OftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Oft")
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

        Public ReadOnly Property OtherControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OtherControlID")
            End Get
        End Property

        Public ReadOnly Property OtherDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OtherDetailID1")
            End Get
        End Property

        Public ReadOnly Property OtherDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OtherDetailID2")
            End Get
        End Property

        Public ReadOnly Property OtherTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OtherTotalID")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public ReadOnly Property Value2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value2")
            End Get
        End Property

        Public Overloads Sub AddAccFactorDetailRow(ByVal row As AccFactorDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccFactorDetailRow(ByVal DocHeaderID As Long, ByVal DocItemID As Long, ByVal DocItemRelationID As Integer, ByVal parentAccFactorRowByFK_AccFactor_AccFactorDetail As AccFactorRow, ByVal NetPrice As Decimal, ByVal Oft As Decimal, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderTotalID As Long, ByVal OtherControlID As Long, ByVal OtherDetailID1 As Long, ByVal OtherDetailID2 As Long, ByVal OtherTotalID As Long, ByVal Request As Decimal, ByVal TotalPrice As Decimal, ByVal Value2 As Decimal) As AccFactorDetailRow
            Return Me.AddRowValues(Nothing, DocHeaderID, DocItemID, DocItemRelationID, Me.ParentValue(parentAccFactorRowByFK_AccFactor_AccFactorDetail, "FK_AccFactor_AccFactorDetail"), NetPrice, Oft, OrderControlID, OrderDetailID1, OrderDetailID2, OrderTotalID, OtherControlID, OtherDetailID1, OtherDetailID2, OtherTotalID, Request, TotalPrice, Value2)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccFactorDetailRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccFactorDetailRow() As AccFactorDetailRow
            Return CType(Me.NewRow, AccFactorDetailRow)
        End Function

        Public Sub RemoveAccFactorDetailRow(ByVal row As AccFactorDetailRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccFactorDetailRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccFactorDetail.
    '''</summary>
    Partial Public Class AccFactorDetailRow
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

        Public Property FactorID() As Long
            Get
                Return Me.GetValue(Of Long)("FactorID")
            End Get
            Set(ByVal value As Long)
                Me("FactorID") = value
            End Set
        End Property

        Public Property NetPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("NetPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("NetPrice") = value
            End Set
        End Property

        Public Property Oft() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Oft")
            End Get
            Set(ByVal value As Decimal)
                Me("Oft") = value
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

        Public Property OtherControlID() As Long
            Get
                Return Me.GetValue(Of Long)("OtherControlID")
            End Get
            Set(ByVal value As Long)
                Me("OtherControlID") = value
            End Set
        End Property

        Public Property OtherDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("OtherDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("OtherDetailID1") = value
            End Set
        End Property

        Public Property OtherDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("OtherDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("OtherDetailID2") = value
            End Set
        End Property

        Public Property OtherTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("OtherTotalID")
            End Get
            Set(ByVal value As Long)
                Me("OtherTotalID") = value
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

        Public Property TotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalPrice") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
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

        Public Function IsFactorIDNull() As Boolean
            Return Me.IsNull("FactorID")
        End Function

        Public Sub SetFactorIDNull()
            Me("FactorID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNetPriceNull() As Boolean
            Return Me.IsNull("NetPrice")
        End Function

        Public Sub SetNetPriceNull()
            Me("NetPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOftNull() As Boolean
            Return Me.IsNull("Oft")
        End Function

        Public Sub SetOftNull()
            Me("Oft") = Global.System.Convert.DBNull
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

        Public Function IsOtherControlIDNull() As Boolean
            Return Me.IsNull("OtherControlID")
        End Function

        Public Sub SetOtherControlIDNull()
            Me("OtherControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOtherDetailID1Null() As Boolean
            Return Me.IsNull("OtherDetailID1")
        End Function

        Public Sub SetOtherDetailID1Null()
            Me("OtherDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOtherDetailID2Null() As Boolean
            Return Me.IsNull("OtherDetailID2")
        End Function

        Public Sub SetOtherDetailID2Null()
            Me("OtherDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOtherTotalIDNull() As Boolean
            Return Me.IsNull("OtherTotalID")
        End Function

        Public Sub SetOtherTotalIDNull()
            Me("OtherTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue2Null() As Boolean
            Return Me.IsNull("Value2")
        End Function

        Public Sub SetValue2Null()
            Me("Value2") = Global.System.Convert.DBNull
        End Sub

        Public Property AccDocItemRow() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItem_AccFactorDetail")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItem_AccFactorDetail")
            End Set
        End Property

        Public Property AccFactorRow() As AccFactorRow
            Get
                Return Me.GetParent(Of AccFactorRow)("FK_AccFactor_AccFactorDetail")
            End Get
            Set(ByVal value As AccFactorRow)
                Me.SetParent(value, "FK_AccFactor_AccFactorDetail")
            End Set
        End Property

        Public Function GetViwAccFactorDetailRows() As ViwAccFactorDetailRow()
            Return Me.GetChildren(Of ViwAccFactorDetailRow)("AccFactorDetail_ViwAccFactorDetail")
        End Function

    End Class

    '''<summary>
    '''The table ViwAccFactorDetail.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccFactorDetailDataTable
        Inherits AccDataTable(Of ViwAccFactorDetailRow)

        Public Sub New()
            MyBase.New("ViwAccFactorDetail")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("FactorID", GetType(Long))
            Me.AddColumn("Avarez", GetType(Decimal))
            Me.AddColumn("Discont", GetType(Decimal))
            Me.AddColumn("DiscontTotal", GetType(Decimal))
            Me.AddColumn("GrandTotal", GetType(Decimal))
            Me.AddColumn("Heigh", GetType(Decimal))
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("Lenght", GetType(Decimal))
            Me.AddColumn("Maliat", GetType(Decimal))
            Me.AddColumn("MaliatAvarez", GetType(Decimal))
            Me.AddColumn("NetPrice", GetType(Decimal))
            Me.AddColumn("OrderCode", GetType(String))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderTitle", GetType(String))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("SumInFactor", GetType(Decimal))
            Me.AddColumn("TotalPrice", GetType(Decimal))
            Me.AddColumn("Unit2Name", GetType(String))
            Me.AddColumn("UnitName", GetType(String))
            Me.AddColumn("Value2", GetType(Decimal))
            Me.AddColumn("Width", GetType(Decimal))
            Me.AddColumn("ZowjInUnit", GetType(Decimal))
            Me.AddColumn("ZowjKol", GetType(Decimal))
        End Sub

        Public ReadOnly Property FactorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorID")
            End Get
        End Property

        Public ReadOnly Property AvarezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Avarez")
            End Get
        End Property

        Public ReadOnly Property DiscontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Discont")
            End Get
        End Property

        Public ReadOnly Property DiscontTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DiscontTotal")
            End Get
        End Property

        Public ReadOnly Property GrandTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("GrandTotal")
            End Get
        End Property

        Public ReadOnly Property HeighColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Heigh")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property LenghtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Lenght")
            End Get
        End Property

        Public ReadOnly Property MaliatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Maliat")
            End Get
        End Property

        Public ReadOnly Property MaliatAvarezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MaliatAvarez")
            End Get
        End Property

        Public ReadOnly Property NetPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NetPrice")
            End Get
        End Property

        Public ReadOnly Property OrderCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderCode")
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

        Public ReadOnly Property OrderTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTitle")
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

        Public ReadOnly Property SumInFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SumInFactor")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public ReadOnly Property Unit2NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Unit2Name")
            End Get
        End Property

        Public ReadOnly Property UnitNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitName")
            End Get
        End Property

        Public ReadOnly Property Value2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value2")
            End Get
        End Property

        Public ReadOnly Property WidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Width")
            End Get
        End Property

        Public ReadOnly Property ZowjInUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ZowjInUnit")
            End Get
        End Property

        Public ReadOnly Property ZowjKolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ZowjKol")
            End Get
        End Property

        Public Overloads Sub AddViwAccFactorDetailRow(ByVal row As ViwAccFactorDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccFactorDetailRow(ByVal FactorID As Long, ByVal Avarez As Decimal, ByVal Discont As Decimal, ByVal DiscontTotal As Decimal, ByVal GrandTotal As Decimal, ByVal Heigh As Decimal, ByVal ID As Long, ByVal Lenght As Decimal, ByVal Maliat As Decimal, ByVal MaliatAvarez As Decimal, ByVal NetPrice As Decimal, ByVal OrderCode As String, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderTitle As String, ByVal OrderTotalID As Long, ByVal Request As Decimal, ByVal SumInFactor As Decimal, ByVal TotalPrice As Decimal, ByVal Unit2Name As String, ByVal UnitName As String, ByVal Value2 As Decimal, ByVal Width As Decimal, ByVal ZowjInUnit As Decimal, ByVal ZowjKol As Decimal) As ViwAccFactorDetailRow
            Return Me.AddRowValues(FactorID, Avarez, Discont, DiscontTotal, GrandTotal, Heigh, ID, Lenght, Maliat, MaliatAvarez, NetPrice, OrderCode, OrderControlID, OrderDetailID1, OrderDetailID2, OrderTitle, OrderTotalID, Request, SumInFactor, TotalPrice, Unit2Name, UnitName, Value2, Width, ZowjInUnit, ZowjKol)
        End Function

        Public Function NewViwAccFactorDetailRow() As ViwAccFactorDetailRow
            Return CType(Me.NewRow, ViwAccFactorDetailRow)
        End Function

        Public Sub RemoveViwAccFactorDetailRow(ByVal row As ViwAccFactorDetailRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccFactorDetailRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccFactorDetail.
    '''</summary>
    Partial Public Class ViwAccFactorDetailRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FactorID() As Long
            Get
                Return Me.GetValue(Of Long)("FactorID")
            End Get
            Set(ByVal value As Long)
                Me("FactorID") = value
            End Set
        End Property

        Public Property Avarez() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Avarez")
            End Get
            Set(ByVal value As Decimal)
                Me("Avarez") = value
            End Set
        End Property

        Public Property Discont() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Discont")
            End Get
            Set(ByVal value As Decimal)
                Me("Discont") = value
            End Set
        End Property

        Public Property DiscontTotal() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DiscontTotal")
            End Get
            Set(ByVal value As Decimal)
                Me("DiscontTotal") = value
            End Set
        End Property

        Public Property GrandTotal() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("GrandTotal")
            End Get
            Set(ByVal value As Decimal)
                Me("GrandTotal") = value
            End Set
        End Property

        Public Property Heigh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Heigh")
            End Get
            Set(ByVal value As Decimal)
                Me("Heigh") = value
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

        Public Property Lenght() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Lenght")
            End Get
            Set(ByVal value As Decimal)
                Me("Lenght") = value
            End Set
        End Property

        Public Property Maliat() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Maliat")
            End Get
            Set(ByVal value As Decimal)
                Me("Maliat") = value
            End Set
        End Property

        Public Property MaliatAvarez() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("MaliatAvarez")
            End Get
            Set(ByVal value As Decimal)
                Me("MaliatAvarez") = value
            End Set
        End Property

        Public Property NetPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("NetPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("NetPrice") = value
            End Set
        End Property

        Public Property OrderCode() As String
            Get
                Return Me.GetValue(Of String)("OrderCode")
            End Get
            Set(ByVal value As String)
                Me("OrderCode") = value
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

        Public Property OrderTitle() As String
            Get
                Return Me.GetValue(Of String)("OrderTitle")
            End Get
            Set(ByVal value As String)
                Me("OrderTitle") = value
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

        Public Property SumInFactor() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SumInFactor")
            End Get
            Set(ByVal value As Decimal)
                Me("SumInFactor") = value
            End Set
        End Property

        Public Property TotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalPrice") = value
            End Set
        End Property

        Public Property Unit2Name() As String
            Get
                Return Me.GetValue(Of String)("Unit2Name")
            End Get
            Set(ByVal value As String)
                Me("Unit2Name") = value
            End Set
        End Property

        Public Property UnitName() As String
            Get
                Return Me.GetValue(Of String)("UnitName")
            End Get
            Set(ByVal value As String)
                Me("UnitName") = value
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

        Public Property Width() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Width")
            End Get
            Set(ByVal value As Decimal)
                Me("Width") = value
            End Set
        End Property

        Public Property ZowjInUnit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ZowjInUnit")
            End Get
            Set(ByVal value As Decimal)
                Me("ZowjInUnit") = value
            End Set
        End Property

        Public Property ZowjKol() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ZowjKol")
            End Get
            Set(ByVal value As Decimal)
                Me("ZowjKol") = value
            End Set
        End Property

        Public Function IsFactorIDNull() As Boolean
            Return Me.IsNull("FactorID")
        End Function

        Public Sub SetFactorIDNull()
            Me("FactorID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAvarezNull() As Boolean
            Return Me.IsNull("Avarez")
        End Function

        Public Sub SetAvarezNull()
            Me("Avarez") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscontNull() As Boolean
            Return Me.IsNull("Discont")
        End Function

        Public Sub SetDiscontNull()
            Me("Discont") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscontTotalNull() As Boolean
            Return Me.IsNull("DiscontTotal")
        End Function

        Public Sub SetDiscontTotalNull()
            Me("DiscontTotal") = Global.System.Convert.DBNull
        End Sub

        Public Function IsGrandTotalNull() As Boolean
            Return Me.IsNull("GrandTotal")
        End Function

        Public Sub SetGrandTotalNull()
            Me("GrandTotal") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHeighNull() As Boolean
            Return Me.IsNull("Heigh")
        End Function

        Public Sub SetHeighNull()
            Me("Heigh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsLenghtNull() As Boolean
            Return Me.IsNull("Lenght")
        End Function

        Public Sub SetLenghtNull()
            Me("Lenght") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMaliatNull() As Boolean
            Return Me.IsNull("Maliat")
        End Function

        Public Sub SetMaliatNull()
            Me("Maliat") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMaliatAvarezNull() As Boolean
            Return Me.IsNull("MaliatAvarez")
        End Function

        Public Sub SetMaliatAvarezNull()
            Me("MaliatAvarez") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNetPriceNull() As Boolean
            Return Me.IsNull("NetPrice")
        End Function

        Public Sub SetNetPriceNull()
            Me("NetPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderCodeNull() As Boolean
            Return Me.IsNull("OrderCode")
        End Function

        Public Sub SetOrderCodeNull()
            Me("OrderCode") = Global.System.Convert.DBNull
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

        Public Function IsOrderTitleNull() As Boolean
            Return Me.IsNull("OrderTitle")
        End Function

        Public Sub SetOrderTitleNull()
            Me("OrderTitle") = Global.System.Convert.DBNull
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

        Public Function IsSumInFactorNull() As Boolean
            Return Me.IsNull("SumInFactor")
        End Function

        Public Sub SetSumInFactorNull()
            Me("SumInFactor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnit2NameNull() As Boolean
            Return Me.IsNull("Unit2Name")
        End Function

        Public Sub SetUnit2NameNull()
            Me("Unit2Name") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNameNull() As Boolean
            Return Me.IsNull("UnitName")
        End Function

        Public Sub SetUnitNameNull()
            Me("UnitName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue2Null() As Boolean
            Return Me.IsNull("Value2")
        End Function

        Public Sub SetValue2Null()
            Me("Value2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWidthNull() As Boolean
            Return Me.IsNull("Width")
        End Function

        Public Sub SetWidthNull()
            Me("Width") = Global.System.Convert.DBNull
        End Sub

        Public Function IsZowjInUnitNull() As Boolean
            Return Me.IsNull("ZowjInUnit")
        End Function

        Public Sub SetZowjInUnitNull()
            Me("ZowjInUnit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsZowjKolNull() As Boolean
            Return Me.IsNull("ZowjKol")
        End Function

        Public Sub SetZowjKolNull()
            Me("ZowjKol") = Global.System.Convert.DBNull
        End Sub

        Public Property AccFactorRow() As AccFactorRow
            Get
                Return Me.GetParent(Of AccFactorRow)("AccFactor_ViwAccFactorDetail")
            End Get
            Set(ByVal value As AccFactorRow)
                Me.SetParent(value, "AccFactor_ViwAccFactorDetail")
            End Set
        End Property

        Public Property AccFactorDetailRow() As AccFactorDetailRow
            Get
                Return Me.GetParent(Of AccFactorDetailRow)("AccFactorDetail_ViwAccFactorDetail")
            End Get
            Set(ByVal value As AccFactorDetailRow)
                Me.SetParent(value, "AccFactorDetail_ViwAccFactorDetail")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table ViwAccFactorFactorDetail.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccFactorFactorDetailDataTable
        Inherits AccDataTable(Of ViwAccFactorFactorDetailRow)

        Public Sub New()
            MyBase.New("ViwAccFactorFactorDetail")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("PayType", GetType(Integer))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("UserNumber", GetType(Integer))
            Me.AddColumn("OrderNumber", GetType(Integer))
            Me.AddColumn("AccRem", GetType(Decimal))
            Me.AddColumn("Avarez", GetType(Decimal))
            Me.AddColumn("AvarezRial", GetType(Decimal))
            Me.AddColumn("DatePer", GetType(String))
            Me.AddColumn("Discont", GetType(Decimal))
            Me.AddColumn("DiscontRial", GetType(Decimal))
            Me.AddColumn("DocDate", GetType(Date))
            Me.AddColumn("DocDatePer", GetType(String))
            Me.AddColumn("DocNum", GetType(Integer))
            Me.AddColumn("FactorID", GetType(Long))
            Me.AddColumn("FormType", GetType(String))
            Me.AddColumn("Haml", GetType(Decimal))
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("NetPrice", GetType(Decimal))
            Me.AddColumn("OrderCode", GetType(String))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderDocDate", GetType(Date))
            Me.AddColumn("OrderDocDatePer", GetType(String))
            Me.AddColumn("OrderDocNumber", GetType(Integer))
            Me.AddColumn("OrderName", GetType(String))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("PaiedPrice", GetType(Decimal))
            Me.AddColumn("PersonControlID", GetType(Long))
            Me.AddColumn("PersonDetailID1", GetType(Long))
            Me.AddColumn("PersonDetailID2", GetType(Long))
            Me.AddColumn("PersonName", GetType(String))
            Me.AddColumn("PersonTotalID", GetType(Long))
            Me.AddColumn("Profit", GetType(Decimal))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("RequestUnit", GetType(Long))
            Me.AddColumn("TotalPrice", GetType(Decimal))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("Unit2", GetType(Decimal))
            Me.AddColumn("Unit2Name", GetType(String))
            Me.AddColumn("UnitName", GetType(String))
            Me.AddColumn("Value2", GetType(Decimal))
            Me.AddColumn("WareFee", GetType(Decimal))
            Me.AddColumn("WareOutID", GetType(Long))
            Me.AddColumn("WareRem", GetType(Decimal))
            Me.AddColumn("WareRemTotal", GetType(Decimal))
            Me.AddColumn("WareTotal", GetType(Decimal))
            Me.AddColumn("WarehouseNo", GetType(Integer))
            Me.AddColumn("Date", GetType(Date))
        End Sub

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property PayTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PayType")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property UserNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UserNumber")
            End Get
        End Property

        Public ReadOnly Property OrderNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderNumber")
            End Get
        End Property

        Public ReadOnly Property AccRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccRem")
            End Get
        End Property

        Public ReadOnly Property AvarezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Avarez")
            End Get
        End Property

        Public ReadOnly Property AvarezRialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AvarezRial")
            End Get
        End Property

        Public ReadOnly Property DatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DatePer")
            End Get
        End Property

        Public ReadOnly Property DiscontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Discont")
            End Get
        End Property

        Public ReadOnly Property DiscontRialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DiscontRial")
            End Get
        End Property

        Public ReadOnly Property DocDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDate")
            End Get
        End Property

        Public ReadOnly Property DocDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDatePer")
            End Get
        End Property

        Public ReadOnly Property DocNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocNum")
            End Get
        End Property

        Public ReadOnly Property FactorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorID")
            End Get
        End Property

        Public ReadOnly Property FormTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FormType")
            End Get
        End Property

        Public ReadOnly Property HamlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Haml")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property NetPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NetPrice")
            End Get
        End Property

        Public ReadOnly Property OrderCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderCode")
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

        Public ReadOnly Property OrderDocDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDocDate")
            End Get
        End Property

        Public ReadOnly Property OrderDocDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDocDatePer")
            End Get
        End Property

        Public ReadOnly Property OrderDocNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDocNumber")
            End Get
        End Property

        Public ReadOnly Property OrderNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderName")
            End Get
        End Property

        Public ReadOnly Property OrderTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTotalID")
            End Get
        End Property

        Public ReadOnly Property PaiedPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PaiedPrice")
            End Get
        End Property

        Public ReadOnly Property PersonControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonControlID")
            End Get
        End Property

        Public ReadOnly Property PersonDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonDetailID1")
            End Get
        End Property

        Public ReadOnly Property PersonDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonDetailID2")
            End Get
        End Property

        Public ReadOnly Property PersonNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonName")
            End Get
        End Property

        Public ReadOnly Property PersonTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTotalID")
            End Get
        End Property

        Public ReadOnly Property ProfitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Profit")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property RequestUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestUnit")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property Unit2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Unit2")
            End Get
        End Property

        Public ReadOnly Property Unit2NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Unit2Name")
            End Get
        End Property

        Public ReadOnly Property UnitNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitName")
            End Get
        End Property

        Public ReadOnly Property Value2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value2")
            End Get
        End Property

        Public ReadOnly Property WareFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareFee")
            End Get
        End Property

        Public ReadOnly Property WareOutIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareOutID")
            End Get
        End Property

        Public ReadOnly Property WareRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareRem")
            End Get
        End Property

        Public ReadOnly Property WareRemTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareRemTotal")
            End Get
        End Property

        Public ReadOnly Property WareTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareTotal")
            End Get
        End Property

        Public ReadOnly Property WarehouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseNo")
            End Get
        End Property

        Public ReadOnly Property _DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Date")
            End Get
        End Property

        Public Overloads Sub AddViwAccFactorFactorDetailRow(ByVal row As ViwAccFactorFactorDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccFactorFactorDetailRow(ByVal Selected As Boolean, ByVal Number As Integer, ByVal PayType As Integer, ByVal Description As String, ByVal UserNumber As Integer, ByVal OrderNumber As Integer, ByVal AccRem As Decimal, ByVal Avarez As Decimal, ByVal AvarezRial As Decimal, ByVal DatePer As String, ByVal Discont As Decimal, ByVal DiscontRial As Decimal, ByVal DocDate As Date, ByVal DocDatePer As String, ByVal DocNum As Integer, ByVal FactorID As Long, ByVal FormType As String, ByVal Haml As Decimal, ByVal ID As Long, ByVal NetPrice As Decimal, ByVal OrderCode As String, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderDocDate As Date, ByVal OrderDocDatePer As String, ByVal OrderDocNumber As Integer, ByVal OrderName As String, ByVal OrderTotalID As Long, ByVal PaiedPrice As Decimal, ByVal PersonControlID As Long, ByVal PersonDetailID1 As Long, ByVal PersonDetailID2 As Long, ByVal PersonName As String, ByVal PersonTotalID As Long, ByVal Profit As Decimal, ByVal Request As Decimal, ByVal RequestUnit As Long, ByVal TotalPrice As Decimal, ByVal Type As Integer, ByVal Unit2 As Decimal, ByVal Unit2Name As String, ByVal UnitName As String, ByVal Value2 As Decimal, ByVal WareFee As Decimal, ByVal WareOutID As Long, ByVal WareRem As Decimal, ByVal WareRemTotal As Decimal, ByVal WareTotal As Decimal, ByVal WarehouseNo As Integer, ByVal _Date As Date) As ViwAccFactorFactorDetailRow
            Return Me.AddRowValues(Selected, Number, PayType, Description, UserNumber, OrderNumber, AccRem, Avarez, AvarezRial, DatePer, Discont, DiscontRial, DocDate, DocDatePer, DocNum, FactorID, FormType, Haml, ID, NetPrice, OrderCode, OrderControlID, OrderDetailID1, OrderDetailID2, OrderDocDate, OrderDocDatePer, OrderDocNumber, OrderName, OrderTotalID, PaiedPrice, PersonControlID, PersonDetailID1, PersonDetailID2, PersonName, PersonTotalID, Profit, Request, RequestUnit, TotalPrice, Type, Unit2, Unit2Name, UnitName, Value2, WareFee, WareOutID, WareRem, WareRemTotal, WareTotal, WarehouseNo, _Date)
        End Function

        Public Function NewViwAccFactorFactorDetailRow() As ViwAccFactorFactorDetailRow
            Return CType(Me.NewRow, ViwAccFactorFactorDetailRow)
        End Function

        Public Sub RemoveViwAccFactorFactorDetailRow(ByVal row As ViwAccFactorFactorDetailRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccFactorFactorDetailRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccFactorFactorDetail.
    '''</summary>
    Partial Public Class ViwAccFactorFactorDetailRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Selected() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Selected")
            End Get
            Set(ByVal value As Boolean)
                Me("Selected") = value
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

        Public Property PayType() As Integer
            Get
                Return Me.GetValue(Of Integer)("PayType")
            End Get
            Set(ByVal value As Integer)
                Me("PayType") = value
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

        Public Property UserNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("UserNumber")
            End Get
            Set(ByVal value As Integer)
                Me("UserNumber") = value
            End Set
        End Property

        Public Property OrderNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("OrderNumber")
            End Get
            Set(ByVal value As Integer)
                Me("OrderNumber") = value
            End Set
        End Property

        Public Property AccRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("AccRem")
            End Get
            Set(ByVal value As Decimal)
                Me("AccRem") = value
            End Set
        End Property

        Public Property Avarez() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Avarez")
            End Get
            Set(ByVal value As Decimal)
                Me("Avarez") = value
            End Set
        End Property

        Public Property AvarezRial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("AvarezRial")
            End Get
            Set(ByVal value As Decimal)
                Me("AvarezRial") = value
            End Set
        End Property

        Public Property DatePer() As String
            Get
                Return Me.GetValue(Of String)("DatePer")
            End Get
            Set(ByVal value As String)
                Me("DatePer") = value
            End Set
        End Property

        Public Property Discont() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Discont")
            End Get
            Set(ByVal value As Decimal)
                Me("Discont") = value
            End Set
        End Property

        Public Property DiscontRial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DiscontRial")
            End Get
            Set(ByVal value As Decimal)
                Me("DiscontRial") = value
            End Set
        End Property

        Public Property DocDate() As Date
            Get
                Return Me.GetValue(Of Date)("DocDate")
            End Get
            Set(ByVal value As Date)
                Me("DocDate") = value
            End Set
        End Property

        Public Property DocDatePer() As String
            Get
                Return Me.GetValue(Of String)("DocDatePer")
            End Get
            Set(ByVal value As String)
                Me("DocDatePer") = value
            End Set
        End Property

        Public Property DocNum() As Integer
            Get
                Return Me.GetValue(Of Integer)("DocNum")
            End Get
            Set(ByVal value As Integer)
                Me("DocNum") = value
            End Set
        End Property

        Public Property FactorID() As Long
            Get
                Return Me.GetValue(Of Long)("FactorID")
            End Get
            Set(ByVal value As Long)
                Me("FactorID") = value
            End Set
        End Property

        Public Property FormType() As String
            Get
                Return Me.GetValue(Of String)("FormType")
            End Get
            Set(ByVal value As String)
                Me("FormType") = value
            End Set
        End Property

        Public Property Haml() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Haml")
            End Get
            Set(ByVal value As Decimal)
                Me("Haml") = value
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

        Public Property NetPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("NetPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("NetPrice") = value
            End Set
        End Property

        Public Property OrderCode() As String
            Get
                Return Me.GetValue(Of String)("OrderCode")
            End Get
            Set(ByVal value As String)
                Me("OrderCode") = value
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

        Public Property OrderDocDate() As Date
            Get
                Return Me.GetValue(Of Date)("OrderDocDate")
            End Get
            Set(ByVal value As Date)
                Me("OrderDocDate") = value
            End Set
        End Property

        Public Property OrderDocDatePer() As String
            Get
                Return Me.GetValue(Of String)("OrderDocDatePer")
            End Get
            Set(ByVal value As String)
                Me("OrderDocDatePer") = value
            End Set
        End Property

        Public Property OrderDocNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("OrderDocNumber")
            End Get
            Set(ByVal value As Integer)
                Me("OrderDocNumber") = value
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

        Public Property OrderTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderTotalID")
            End Get
            Set(ByVal value As Long)
                Me("OrderTotalID") = value
            End Set
        End Property

        Public Property PaiedPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PaiedPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("PaiedPrice") = value
            End Set
        End Property

        Public Property PersonControlID() As Long
            Get
                Return Me.GetValue(Of Long)("PersonControlID")
            End Get
            Set(ByVal value As Long)
                Me("PersonControlID") = value
            End Set
        End Property

        Public Property PersonDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("PersonDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("PersonDetailID1") = value
            End Set
        End Property

        Public Property PersonDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("PersonDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("PersonDetailID2") = value
            End Set
        End Property

        Public Property PersonName() As String
            Get
                Return Me.GetValue(Of String)("PersonName")
            End Get
            Set(ByVal value As String)
                Me("PersonName") = value
            End Set
        End Property

        Public Property PersonTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("PersonTotalID")
            End Get
            Set(ByVal value As Long)
                Me("PersonTotalID") = value
            End Set
        End Property

        Public Property Profit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Profit")
            End Get
            Set(ByVal value As Decimal)
                Me("Profit") = value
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

        Public Property RequestUnit() As Long
            Get
                Return Me.GetValue(Of Long)("RequestUnit")
            End Get
            Set(ByVal value As Long)
                Me("RequestUnit") = value
            End Set
        End Property

        Public Property TotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalPrice") = value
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

        Public Property Unit2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Unit2")
            End Get
            Set(ByVal value As Decimal)
                Me("Unit2") = value
            End Set
        End Property

        Public Property Unit2Name() As String
            Get
                Return Me.GetValue(Of String)("Unit2Name")
            End Get
            Set(ByVal value As String)
                Me("Unit2Name") = value
            End Set
        End Property

        Public Property UnitName() As String
            Get
                Return Me.GetValue(Of String)("UnitName")
            End Get
            Set(ByVal value As String)
                Me("UnitName") = value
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

        Public Property WareFee() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("WareFee")
            End Get
            Set(ByVal value As Decimal)
                Me("WareFee") = value
            End Set
        End Property

        Public Property WareOutID() As Long
            Get
                Return Me.GetValue(Of Long)("WareOutID")
            End Get
            Set(ByVal value As Long)
                Me("WareOutID") = value
            End Set
        End Property

        Public Property WareRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("WareRem")
            End Get
            Set(ByVal value As Decimal)
                Me("WareRem") = value
            End Set
        End Property

        Public Property WareRemTotal() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("WareRemTotal")
            End Get
            Set(ByVal value As Decimal)
                Me("WareRemTotal") = value
            End Set
        End Property

        Public Property WareTotal() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("WareTotal")
            End Get
            Set(ByVal value As Decimal)
                Me("WareTotal") = value
            End Set
        End Property

        Public Property WarehouseNo() As Integer
            Get
                Return Me.GetValue(Of Integer)("WarehouseNo")
            End Get
            Set(ByVal value As Integer)
                Me("WarehouseNo") = value
            End Set
        End Property

        Public Property _Date() As Date
            Get
                Return Me.GetValue(Of Date)("Date")
            End Get
            Set(ByVal value As Date)
                Me("Date") = value
            End Set
        End Property

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPayTypeNull() As Boolean
            Return Me.IsNull("PayType")
        End Function

        Public Sub SetPayTypeNull()
            Me("PayType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNumberNull() As Boolean
            Return Me.IsNull("UserNumber")
        End Function

        Public Sub SetUserNumberNull()
            Me("UserNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderNumberNull() As Boolean
            Return Me.IsNull("OrderNumber")
        End Function

        Public Sub SetOrderNumberNull()
            Me("OrderNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccRemNull() As Boolean
            Return Me.IsNull("AccRem")
        End Function

        Public Sub SetAccRemNull()
            Me("AccRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAvarezNull() As Boolean
            Return Me.IsNull("Avarez")
        End Function

        Public Sub SetAvarezNull()
            Me("Avarez") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAvarezRialNull() As Boolean
            Return Me.IsNull("AvarezRial")
        End Function

        Public Sub SetAvarezRialNull()
            Me("AvarezRial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDatePerNull() As Boolean
            Return Me.IsNull("DatePer")
        End Function

        Public Sub SetDatePerNull()
            Me("DatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscontNull() As Boolean
            Return Me.IsNull("Discont")
        End Function

        Public Sub SetDiscontNull()
            Me("Discont") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscontRialNull() As Boolean
            Return Me.IsNull("DiscontRial")
        End Function

        Public Sub SetDiscontRialNull()
            Me("DiscontRial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDateNull() As Boolean
            Return Me.IsNull("DocDate")
        End Function

        Public Sub SetDocDateNull()
            Me("DocDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDatePerNull() As Boolean
            Return Me.IsNull("DocDatePer")
        End Function

        Public Sub SetDocDatePerNull()
            Me("DocDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocNumNull() As Boolean
            Return Me.IsNull("DocNum")
        End Function

        Public Sub SetDocNumNull()
            Me("DocNum") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFactorIDNull() As Boolean
            Return Me.IsNull("FactorID")
        End Function

        Public Sub SetFactorIDNull()
            Me("FactorID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFormTypeNull() As Boolean
            Return Me.IsNull("FormType")
        End Function

        Public Sub SetFormTypeNull()
            Me("FormType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlNull() As Boolean
            Return Me.IsNull("Haml")
        End Function

        Public Sub SetHamlNull()
            Me("Haml") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNetPriceNull() As Boolean
            Return Me.IsNull("NetPrice")
        End Function

        Public Sub SetNetPriceNull()
            Me("NetPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderCodeNull() As Boolean
            Return Me.IsNull("OrderCode")
        End Function

        Public Sub SetOrderCodeNull()
            Me("OrderCode") = Global.System.Convert.DBNull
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

        Public Function IsOrderDocDateNull() As Boolean
            Return Me.IsNull("OrderDocDate")
        End Function

        Public Sub SetOrderDocDateNull()
            Me("OrderDocDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDocDatePerNull() As Boolean
            Return Me.IsNull("OrderDocDatePer")
        End Function

        Public Sub SetOrderDocDatePerNull()
            Me("OrderDocDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDocNumberNull() As Boolean
            Return Me.IsNull("OrderDocNumber")
        End Function

        Public Sub SetOrderDocNumberNull()
            Me("OrderDocNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderNameNull() As Boolean
            Return Me.IsNull("OrderName")
        End Function

        Public Sub SetOrderNameNull()
            Me("OrderName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderTotalIDNull() As Boolean
            Return Me.IsNull("OrderTotalID")
        End Function

        Public Sub SetOrderTotalIDNull()
            Me("OrderTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPaiedPriceNull() As Boolean
            Return Me.IsNull("PaiedPrice")
        End Function

        Public Sub SetPaiedPriceNull()
            Me("PaiedPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonControlIDNull() As Boolean
            Return Me.IsNull("PersonControlID")
        End Function

        Public Sub SetPersonControlIDNull()
            Me("PersonControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonDetailID1Null() As Boolean
            Return Me.IsNull("PersonDetailID1")
        End Function

        Public Sub SetPersonDetailID1Null()
            Me("PersonDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonDetailID2Null() As Boolean
            Return Me.IsNull("PersonDetailID2")
        End Function

        Public Sub SetPersonDetailID2Null()
            Me("PersonDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonNameNull() As Boolean
            Return Me.IsNull("PersonName")
        End Function

        Public Sub SetPersonNameNull()
            Me("PersonName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonTotalIDNull() As Boolean
            Return Me.IsNull("PersonTotalID")
        End Function

        Public Sub SetPersonTotalIDNull()
            Me("PersonTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsProfitNull() As Boolean
            Return Me.IsNull("Profit")
        End Function

        Public Sub SetProfitNull()
            Me("Profit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestUnitNull() As Boolean
            Return Me.IsNull("RequestUnit")
        End Function

        Public Sub SetRequestUnitNull()
            Me("RequestUnit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnit2Null() As Boolean
            Return Me.IsNull("Unit2")
        End Function

        Public Sub SetUnit2Null()
            Me("Unit2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnit2NameNull() As Boolean
            Return Me.IsNull("Unit2Name")
        End Function

        Public Sub SetUnit2NameNull()
            Me("Unit2Name") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNameNull() As Boolean
            Return Me.IsNull("UnitName")
        End Function

        Public Sub SetUnitNameNull()
            Me("UnitName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue2Null() As Boolean
            Return Me.IsNull("Value2")
        End Function

        Public Sub SetValue2Null()
            Me("Value2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWareFeeNull() As Boolean
            Return Me.IsNull("WareFee")
        End Function

        Public Sub SetWareFeeNull()
            Me("WareFee") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWareOutIDNull() As Boolean
            Return Me.IsNull("WareOutID")
        End Function

        Public Sub SetWareOutIDNull()
            Me("WareOutID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWareRemNull() As Boolean
            Return Me.IsNull("WareRem")
        End Function

        Public Sub SetWareRemNull()
            Me("WareRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWareRemTotalNull() As Boolean
            Return Me.IsNull("WareRemTotal")
        End Function

        Public Sub SetWareRemTotalNull()
            Me("WareRemTotal") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWareTotalNull() As Boolean
            Return Me.IsNull("WareTotal")
        End Function

        Public Sub SetWareTotalNull()
            Me("WareTotal") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseNoNull() As Boolean
            Return Me.IsNull("WarehouseNo")
        End Function

        Public Sub SetWarehouseNoNull()
            Me("WarehouseNo") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_DateNull() As Boolean
            Return Me.IsNull("Date")
        End Function

        Public Sub Set_DateNull()
            Me("Date") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table ViwAccFactorSummary.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccFactorSummaryDataTable
        Inherits AccDataTable(Of ViwAccFactorSummaryRow)

        Public Sub New()
            MyBase.New("ViwAccFactorSummary")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("OrderCode", GetType(String))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderTotalID", GetType(Long))
        End Sub

        Public ReadOnly Property OrderCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderCode")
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

        Public Overloads Sub AddViwAccFactorSummaryRow(ByVal row As ViwAccFactorSummaryRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccFactorSummaryRow(ByVal OrderCode As String, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderTotalID As Long) As ViwAccFactorSummaryRow
            Return Me.AddRowValues(OrderCode, OrderControlID, OrderDetailID1, OrderDetailID2, OrderTotalID)
        End Function

        Public Function NewViwAccFactorSummaryRow() As ViwAccFactorSummaryRow
            Return CType(Me.NewRow, ViwAccFactorSummaryRow)
        End Function

        Public Sub RemoveViwAccFactorSummaryRow(ByVal row As ViwAccFactorSummaryRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccFactorSummaryRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccFactorSummary.
    '''</summary>
    Partial Public Class ViwAccFactorSummaryRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property OrderCode() As String
            Get
                Return Me.GetValue(Of String)("OrderCode")
            End Get
            Set(ByVal value As String)
                Me("OrderCode") = value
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

        Public Function IsOrderCodeNull() As Boolean
            Return Me.IsNull("OrderCode")
        End Function

        Public Sub SetOrderCodeNull()
            Me("OrderCode") = Global.System.Convert.DBNull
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

    End Class

End Class
