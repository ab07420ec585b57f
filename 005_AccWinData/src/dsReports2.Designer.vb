Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsReports2.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsReports2")>  _
Partial Public Class dsReports2
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsReports2")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New ViwAccWarehouseRem2DataTable())
        Me.Tables.Add(New ViwAccWarehouseDetailsDataTable())
        Me.Tables.Add(New ViwAccWarehouseSumAccountDataTable())
        Me.Tables.Add(New WareCountDataTable())
        Me.Tables.Add(New AccDocsDataTable())
        Me.Tables.Add(New AccSellFactorSummaryDataTable())
        Me.Tables.Add(New AccWarehouse8ColBalanceDataTable())
        Me.Tables.Add(New AccWarehouseBalanceDataTable())
        Me.Tables.Add(New ViwAccSellFactorDataTable())
        Me.Tables.Add(New ViwAccWarehouseDataTable())
        Me.Tables.Add(New ViwAccWarehouseInfoDataTable())
        Me.Tables.Add(New ViwAccWarehouseRemDataTable())
        Me.Tables.Add(New ViwSellAndBuyForm1DocumentDataTable())
        Me.Tables.Add(New ViwSellFactorDetailDataTable())
        Me.Tables.Add(New ViwWareCountDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccWarehouseRem2() As ViwAccWarehouseRem2DataTable
        Get
            Return CType(Me.Tables("ViwAccWarehouseRem2"), ViwAccWarehouseRem2DataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccWarehouseDetails() As ViwAccWarehouseDetailsDataTable
        Get
            Return CType(Me.Tables("ViwAccWarehouseDetails"), ViwAccWarehouseDetailsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccWarehouseSumAccount() As ViwAccWarehouseSumAccountDataTable
        Get
            Return CType(Me.Tables("ViwAccWarehouseSumAccount"), ViwAccWarehouseSumAccountDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WareCount() As WareCountDataTable
        Get
            Return CType(Me.Tables("WareCount"), WareCountDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccDocs() As AccDocsDataTable
        Get
            Return CType(Me.Tables("AccDocs"), AccDocsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccSellFactorSummary() As AccSellFactorSummaryDataTable
        Get
            Return CType(Me.Tables("AccSellFactorSummary"), AccSellFactorSummaryDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccWarehouse8ColBalance() As AccWarehouse8ColBalanceDataTable
        Get
            Return CType(Me.Tables("AccWarehouse8ColBalance"), AccWarehouse8ColBalanceDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccWarehouseBalance() As AccWarehouseBalanceDataTable
        Get
            Return CType(Me.Tables("AccWarehouseBalance"), AccWarehouseBalanceDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccSellFactor() As ViwAccSellFactorDataTable
        Get
            Return CType(Me.Tables("ViwAccSellFactor"), ViwAccSellFactorDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccWarehouse() As ViwAccWarehouseDataTable
        Get
            Return CType(Me.Tables("ViwAccWarehouse"), ViwAccWarehouseDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccWarehouseInfo() As ViwAccWarehouseInfoDataTable
        Get
            Return CType(Me.Tables("ViwAccWarehouseInfo"), ViwAccWarehouseInfoDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwAccWarehouseRem() As ViwAccWarehouseRemDataTable
        Get
            Return CType(Me.Tables("ViwAccWarehouseRem"), ViwAccWarehouseRemDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwSellAndBuyForm1Document() As ViwSellAndBuyForm1DocumentDataTable
        Get
            Return CType(Me.Tables("ViwSellAndBuyForm1Document"), ViwSellAndBuyForm1DocumentDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwSellFactorDetail() As ViwSellFactorDetailDataTable
        Get
            Return CType(Me.Tables("ViwSellFactorDetail"), ViwSellFactorDetailDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwWareCount() As ViwWareCountDataTable
        Get
            Return CType(Me.Tables("ViwWareCount"), ViwWareCountDataTable)
        End Get
    End Property

    '''<summary>
    '''The table ViwAccWarehouseRem2.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccWarehouseRem2DataTable
        Inherits AccDataTable(Of ViwAccWarehouseRem2Row)

        Public Sub New()
            MyBase.New("ViwAccWarehouseRem2")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("WarehouseName", GetType(String))
            Me.AddColumn("OrderTitle", GetType(String))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("DeliveryValue", GetType(Decimal))
            Me.AddColumn("RequestRem", GetType(Decimal))
            Me.AddColumn("RequestIn", GetType(Decimal))
            Me.AddColumn("RequestOut", GetType(Decimal))
            Me.AddColumn("WareRem", GetType(Decimal))
            Me.AddColumn("TotalDiff", GetType(Decimal))
            Me.AddColumn("DeliveryRem", GetType(Decimal))
            Me.AddColumn("Diff", GetType(Decimal))
        End Sub

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property WarehouseNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseName")
            End Get
        End Property

        Public ReadOnly Property OrderTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTitle")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property DeliveryValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DeliveryValue")
            End Get
        End Property

        Public ReadOnly Property RequestRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestRem")
            End Get
        End Property

        Public ReadOnly Property RequestInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestIn")
            End Get
        End Property

        Public ReadOnly Property RequestOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestOut")
            End Get
        End Property

        Public ReadOnly Property WareRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareRem")
            End Get
        End Property

        Public ReadOnly Property TotalDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalDiff")
            End Get
        End Property

        Public ReadOnly Property DeliveryRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DeliveryRem")
            End Get
        End Property

        Public ReadOnly Property DiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Diff")
            End Get
        End Property

        Public Overloads Sub AddViwAccWarehouseRem2Row(ByVal row As ViwAccWarehouseRem2Row)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccWarehouseRem2Row(ByVal Selected As Boolean, ByVal WarehouseName As String, ByVal OrderTitle As String, ByVal Request As Decimal, ByVal DeliveryValue As Decimal, ByVal RequestRem As Decimal, ByVal RequestIn As Decimal, ByVal RequestOut As Decimal, ByVal WareRem As Decimal, ByVal TotalDiff As Decimal, ByVal DeliveryRem As Decimal, ByVal Diff As Decimal) As ViwAccWarehouseRem2Row
            Return Me.AddRowValues(Selected, WarehouseName, OrderTitle, Request, DeliveryValue, RequestRem, RequestIn, RequestOut, WareRem, TotalDiff, DeliveryRem, Diff)
        End Function

        Public Function NewViwAccWarehouseRem2Row() As ViwAccWarehouseRem2Row
            Return CType(Me.NewRow, ViwAccWarehouseRem2Row)
        End Function

        Public Sub RemoveViwAccWarehouseRem2Row(ByVal row As ViwAccWarehouseRem2Row)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccWarehouseRem2Row(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccWarehouseRem2.
    '''</summary>
    Partial Public Class ViwAccWarehouseRem2Row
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

        Public Property WarehouseName() As String
            Get
                Return Me.GetValue(Of String)("WarehouseName")
            End Get
            Set(ByVal value As String)
                Me("WarehouseName") = value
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

        Public Property Request() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Request")
            End Get
            Set(ByVal value As Decimal)
                Me("Request") = value
            End Set
        End Property

        Public Property DeliveryValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DeliveryValue")
            End Get
            Set(ByVal value As Decimal)
                Me("DeliveryValue") = value
            End Set
        End Property

        Public Property RequestRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestRem")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestRem") = value
            End Set
        End Property

        Public Property RequestIn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestIn")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestIn") = value
            End Set
        End Property

        Public Property RequestOut() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestOut")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestOut") = value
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

        Public Property TotalDiff() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalDiff")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalDiff") = value
            End Set
        End Property

        Public Property DeliveryRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DeliveryRem")
            End Get
            Set(ByVal value As Decimal)
                Me("DeliveryRem") = value
            End Set
        End Property

        Public Property Diff() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Diff")
            End Get
            Set(ByVal value As Decimal)
                Me("Diff") = value
            End Set
        End Property

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseNameNull() As Boolean
            Return Me.IsNull("WarehouseName")
        End Function

        Public Sub SetWarehouseNameNull()
            Me("WarehouseName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderTitleNull() As Boolean
            Return Me.IsNull("OrderTitle")
        End Function

        Public Sub SetOrderTitleNull()
            Me("OrderTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDeliveryValueNull() As Boolean
            Return Me.IsNull("DeliveryValue")
        End Function

        Public Sub SetDeliveryValueNull()
            Me("DeliveryValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestRemNull() As Boolean
            Return Me.IsNull("RequestRem")
        End Function

        Public Sub SetRequestRemNull()
            Me("RequestRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestInNull() As Boolean
            Return Me.IsNull("RequestIn")
        End Function

        Public Sub SetRequestInNull()
            Me("RequestIn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestOutNull() As Boolean
            Return Me.IsNull("RequestOut")
        End Function

        Public Sub SetRequestOutNull()
            Me("RequestOut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWareRemNull() As Boolean
            Return Me.IsNull("WareRem")
        End Function

        Public Sub SetWareRemNull()
            Me("WareRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalDiffNull() As Boolean
            Return Me.IsNull("TotalDiff")
        End Function

        Public Sub SetTotalDiffNull()
            Me("TotalDiff") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDeliveryRemNull() As Boolean
            Return Me.IsNull("DeliveryRem")
        End Function

        Public Sub SetDeliveryRemNull()
            Me("DeliveryRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiffNull() As Boolean
            Return Me.IsNull("Diff")
        End Function

        Public Sub SetDiffNull()
            Me("Diff") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table ViwAccWarehouseDetails.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccWarehouseDetailsDataTable
        Inherits AccDataTable(Of ViwAccWarehouseDetailsRow)

        Public Sub New()
            MyBase.New("ViwAccWarehouseDetails")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
        End Sub

        Public Overloads Sub AddViwAccWarehouseDetailsRow(ByVal row As ViwAccWarehouseDetailsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccWarehouseDetailsRow() As ViwAccWarehouseDetailsRow
            Return Me.AddRowValues()
        End Function

        Public Function NewViwAccWarehouseDetailsRow() As ViwAccWarehouseDetailsRow
            Return CType(Me.NewRow, ViwAccWarehouseDetailsRow)
        End Function

        Public Sub RemoveViwAccWarehouseDetailsRow(ByVal row As ViwAccWarehouseDetailsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccWarehouseDetailsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccWarehouseDetails.
    '''</summary>
    Partial Public Class ViwAccWarehouseDetailsRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

    End Class

    '''<summary>
    '''The table ViwAccWarehouseSumAccount.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccWarehouseSumAccountDataTable
        Inherits AccDataTable(Of ViwAccWarehouseSumAccountRow)

        Public Sub New()
            MyBase.New("ViwAccWarehouseSumAccount")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("Price", GetType(Decimal))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("MeanPrice", GetType(Decimal))
            Me.AddColumn("Request2", GetType(Decimal))
            Me.AddColumn("MeanPrice2", GetType(Decimal))
            Me.AddColumn("AccTitle", GetType(String))
            Me.AddColumn("AccCode", GetType(String))
        End Sub

        Public ReadOnly Property TotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalID")
            End Get
        End Property

        Public ReadOnly Property ControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlID")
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

        Public ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Price")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property MeanPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MeanPrice")
            End Get
        End Property

        Public ReadOnly Property Request2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request2")
            End Get
        End Property

        Public ReadOnly Property MeanPrice2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MeanPrice2")
            End Get
        End Property

        Public ReadOnly Property AccTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccTitle")
            End Get
        End Property

        Public ReadOnly Property AccCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccCode")
            End Get
        End Property

        Public Overloads Sub AddViwAccWarehouseSumAccountRow(ByVal row As ViwAccWarehouseSumAccountRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccWarehouseSumAccountRow(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Price As Decimal, ByVal Request As Decimal, ByVal MeanPrice As Decimal, ByVal Request2 As Decimal, ByVal MeanPrice2 As Decimal, ByVal AccTitle As String, ByVal AccCode As String) As ViwAccWarehouseSumAccountRow
            Return Me.AddRowValues(TotalID, ControlID, DetailID1, DetailID2, Price, Request, MeanPrice, Request2, MeanPrice2, AccTitle, AccCode)
        End Function

        Public Function NewViwAccWarehouseSumAccountRow() As ViwAccWarehouseSumAccountRow
            Return CType(Me.NewRow, ViwAccWarehouseSumAccountRow)
        End Function

        Public Sub RemoveViwAccWarehouseSumAccountRow(ByVal row As ViwAccWarehouseSumAccountRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccWarehouseSumAccountRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccWarehouseSumAccount.
    '''</summary>
    Partial Public Class ViwAccWarehouseSumAccountRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TotalID() As Long
            Get
                Return Me.GetValue(Of Long)("TotalID")
            End Get
            Set(ByVal value As Long)
                Me("TotalID") = value
            End Set
        End Property

        Public Property ControlID() As Long
            Get
                Return Me.GetValue(Of Long)("ControlID")
            End Get
            Set(ByVal value As Long)
                Me("ControlID") = value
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

        Public Property Price() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Price")
            End Get
            Set(ByVal value As Decimal)
                Me("Price") = value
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

        Public Property MeanPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("MeanPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("MeanPrice") = value
            End Set
        End Property

        Public Property Request2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Request2")
            End Get
            Set(ByVal value As Decimal)
                Me("Request2") = value
            End Set
        End Property

        Public Property MeanPrice2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("MeanPrice2")
            End Get
            Set(ByVal value As Decimal)
                Me("MeanPrice2") = value
            End Set
        End Property

        Public Property AccTitle() As String
            Get
                Return Me.GetValue(Of String)("AccTitle")
            End Get
            Set(ByVal value As String)
                Me("AccTitle") = value
            End Set
        End Property

        Public Property AccCode() As String
            Get
                Return Me.GetValue(Of String)("AccCode")
            End Get
            Set(ByVal value As String)
                Me("AccCode") = value
            End Set
        End Property

        Public Function IsTotalIDNull() As Boolean
            Return Me.IsNull("TotalID")
        End Function

        Public Sub SetTotalIDNull()
            Me("TotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlIDNull() As Boolean
            Return Me.IsNull("ControlID")
        End Function

        Public Sub SetControlIDNull()
            Me("ControlID") = Global.System.Convert.DBNull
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

        Public Function IsPriceNull() As Boolean
            Return Me.IsNull("Price")
        End Function

        Public Sub SetPriceNull()
            Me("Price") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMeanPriceNull() As Boolean
            Return Me.IsNull("MeanPrice")
        End Function

        Public Sub SetMeanPriceNull()
            Me("MeanPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequest2Null() As Boolean
            Return Me.IsNull("Request2")
        End Function

        Public Sub SetRequest2Null()
            Me("Request2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMeanPrice2Null() As Boolean
            Return Me.IsNull("MeanPrice2")
        End Function

        Public Sub SetMeanPrice2Null()
            Me("MeanPrice2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccTitleNull() As Boolean
            Return Me.IsNull("AccTitle")
        End Function

        Public Sub SetAccTitleNull()
            Me("AccTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccCodeNull() As Boolean
            Return Me.IsNull("AccCode")
        End Function

        Public Sub SetAccCodeNull()
            Me("AccCode") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table WareCount.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class WareCountDataTable
        Inherits AccDataTable(Of WareCountRow)

        Public Sub New()
            MyBase.New("WareCount")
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

        Public Overloads Sub AddWareCountRow(ByVal row As WareCountRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddWareCountRow() As WareCountRow
            Return Me.AddRowValues(Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As WareCountRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewWareCountRow() As WareCountRow
            Return CType(Me.NewRow, WareCountRow)
        End Function

        Public Sub RemoveWareCountRow(ByVal row As WareCountRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WareCountRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of WareCount.
    '''</summary>
    Partial Public Class WareCountRow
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
    '''The table AccDocs.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccDocsDataTable
        Inherits AccDataTable(Of AccDocsRow)

        Public Sub New()
            MyBase.New("AccDocs")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("DocDatePer", GetType(String))
            Me.AddColumn("UserNumber", GetType(Integer))
            Me.AddColumn("DocType", GetType(Integer))
            Me.AddColumn("Code1", GetType(String))
            Me.AddColumn("Code2", GetType(String))
            Me.AddColumn("gCode", GetType(String))
            Me.AddColumn("gTitle", GetType(String))
            Me.AddColumn("tCode", GetType(String))
            Me.AddColumn("tTitle", GetType(String))
            Me.AddColumn("cCode", GetType(String))
            Me.AddColumn("cTitle", GetType(String))
            Me.AddColumn("d1Code", GetType(String))
            Me.AddColumn("d1Title", GetType(String))
            Me.AddColumn("d2Code", GetType(String))
            Me.AddColumn("d2Title", GetType(String))
            Me.AddColumn("Rem", GetType(Decimal))
            Me.AddColumn("ccCode", GetType(String))
            Me.AddColumn("ccTitle", GetType(String))
            Me.AddColumn("prCode", GetType(String))
            Me.AddColumn("prTitle", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("ShowOrder", GetType(Integer))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("ItemID", GetType(Long))
        End Sub

        Public ReadOnly Property DocDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDatePer")
            End Get
        End Property

        Public ReadOnly Property UserNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UserNumber")
            End Get
        End Property

        Public ReadOnly Property DocTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocType")
            End Get
        End Property

        Public ReadOnly Property Code1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code1")
            End Get
        End Property

        Public ReadOnly Property Code2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code2")
            End Get
        End Property

        Public ReadOnly Property gCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("gCode")
            End Get
        End Property

        Public ReadOnly Property gTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("gTitle")
            End Get
        End Property

        Public ReadOnly Property tCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("tCode")
            End Get
        End Property

        Public ReadOnly Property tTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("tTitle")
            End Get
        End Property

        Public ReadOnly Property cCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("cCode")
            End Get
        End Property

        Public ReadOnly Property cTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("cTitle")
            End Get
        End Property

        Public ReadOnly Property d1CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("d1Code")
            End Get
        End Property

        Public ReadOnly Property d1TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("d1Title")
            End Get
        End Property

        Public ReadOnly Property d2CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("d2Code")
            End Get
        End Property

        Public ReadOnly Property d2TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("d2Title")
            End Get
        End Property

        Public ReadOnly Property _RemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Rem")
            End Get
        End Property

        Public ReadOnly Property ccCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ccCode")
            End Get
        End Property

        Public ReadOnly Property ccTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ccTitle")
            End Get
        End Property

        Public ReadOnly Property prCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("prCode")
            End Get
        End Property

        Public ReadOnly Property prTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("prTitle")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property ShowOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ShowOrder")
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

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property ItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ItemID")
            End Get
        End Property

        Public Overloads Sub AddAccDocsRow(ByVal row As AccDocsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDocsRow(ByVal DocDatePer As String, ByVal UserNumber As Integer, ByVal DocType As Integer, ByVal Code1 As String, ByVal Code2 As String, ByVal gCode As String, ByVal gTitle As String, ByVal tCode As String, ByVal tTitle As String, ByVal cCode As String, ByVal cTitle As String, ByVal d1Code As String, ByVal d1Title As String, ByVal d2Code As String, ByVal d2Title As String, ByVal _Rem As Decimal, ByVal ccCode As String, ByVal ccTitle As String, ByVal prCode As String, ByVal prTitle As String, ByVal Description As String, ByVal Number As Integer, ByVal Selected As Boolean, ByVal ShowOrder As Integer, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal ForeColor As Integer, ByVal ID As Long, ByVal ItemID As Long) As AccDocsRow
            Return Me.AddRowValues(DocDatePer, UserNumber, DocType, Code1, Code2, gCode, gTitle, tCode, tTitle, cCode, cTitle, d1Code, d1Title, d2Code, d2Title, _Rem, ccCode, ccTitle, prCode, prTitle, Description, Number, Selected, ShowOrder, Credit, Debit, ForeColor, ID, ItemID)
        End Function

        Public Function NewAccDocsRow() As AccDocsRow
            Return CType(Me.NewRow, AccDocsRow)
        End Function

        Public Sub RemoveAccDocsRow(ByVal row As AccDocsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccDocsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccDocs.
    '''</summary>
    Partial Public Class AccDocsRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DocDatePer() As String
            Get
                Return Me.GetValue(Of String)("DocDatePer")
            End Get
            Set(ByVal value As String)
                Me("DocDatePer") = value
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

        Public Property DocType() As Integer
            Get
                Return Me.GetValue(Of Integer)("DocType")
            End Get
            Set(ByVal value As Integer)
                Me("DocType") = value
            End Set
        End Property

        Public Property Code1() As String
            Get
                Return Me.GetValue(Of String)("Code1")
            End Get
            Set(ByVal value As String)
                Me("Code1") = value
            End Set
        End Property

        Public Property Code2() As String
            Get
                Return Me.GetValue(Of String)("Code2")
            End Get
            Set(ByVal value As String)
                Me("Code2") = value
            End Set
        End Property

        Public Property gCode() As String
            Get
                Return Me.GetValue(Of String)("gCode")
            End Get
            Set(ByVal value As String)
                Me("gCode") = value
            End Set
        End Property

        Public Property gTitle() As String
            Get
                Return Me.GetValue(Of String)("gTitle")
            End Get
            Set(ByVal value As String)
                Me("gTitle") = value
            End Set
        End Property

        Public Property tCode() As String
            Get
                Return Me.GetValue(Of String)("tCode")
            End Get
            Set(ByVal value As String)
                Me("tCode") = value
            End Set
        End Property

        Public Property tTitle() As String
            Get
                Return Me.GetValue(Of String)("tTitle")
            End Get
            Set(ByVal value As String)
                Me("tTitle") = value
            End Set
        End Property

        Public Property cCode() As String
            Get
                Return Me.GetValue(Of String)("cCode")
            End Get
            Set(ByVal value As String)
                Me("cCode") = value
            End Set
        End Property

        Public Property cTitle() As String
            Get
                Return Me.GetValue(Of String)("cTitle")
            End Get
            Set(ByVal value As String)
                Me("cTitle") = value
            End Set
        End Property

        Public Property d1Code() As String
            Get
                Return Me.GetValue(Of String)("d1Code")
            End Get
            Set(ByVal value As String)
                Me("d1Code") = value
            End Set
        End Property

        Public Property d1Title() As String
            Get
                Return Me.GetValue(Of String)("d1Title")
            End Get
            Set(ByVal value As String)
                Me("d1Title") = value
            End Set
        End Property

        Public Property d2Code() As String
            Get
                Return Me.GetValue(Of String)("d2Code")
            End Get
            Set(ByVal value As String)
                Me("d2Code") = value
            End Set
        End Property

        Public Property d2Title() As String
            Get
                Return Me.GetValue(Of String)("d2Title")
            End Get
            Set(ByVal value As String)
                Me("d2Title") = value
            End Set
        End Property

        Public Property _Rem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Rem")
            End Get
            Set(ByVal value As Decimal)
                Me("Rem") = value
            End Set
        End Property

        Public Property ccCode() As String
            Get
                Return Me.GetValue(Of String)("ccCode")
            End Get
            Set(ByVal value As String)
                Me("ccCode") = value
            End Set
        End Property

        Public Property ccTitle() As String
            Get
                Return Me.GetValue(Of String)("ccTitle")
            End Get
            Set(ByVal value As String)
                Me("ccTitle") = value
            End Set
        End Property

        Public Property prCode() As String
            Get
                Return Me.GetValue(Of String)("prCode")
            End Get
            Set(ByVal value As String)
                Me("prCode") = value
            End Set
        End Property

        Public Property prTitle() As String
            Get
                Return Me.GetValue(Of String)("prTitle")
            End Get
            Set(ByVal value As String)
                Me("prTitle") = value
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

        Public Property Number() As Integer
            Get
                Return Me.GetValue(Of Integer)("Number")
            End Get
            Set(ByVal value As Integer)
                Me("Number") = value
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

        Public Property ShowOrder() As Integer
            Get
                Return Me.GetValue(Of Integer)("ShowOrder")
            End Get
            Set(ByVal value As Integer)
                Me("ShowOrder") = value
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

        Public Property ForeColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("ForeColor")
            End Get
            Set(ByVal value As Integer)
                Me("ForeColor") = value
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

        Public Property ItemID() As Long
            Get
                Return Me.GetValue(Of Long)("ItemID")
            End Get
            Set(ByVal value As Long)
                Me("ItemID") = value
            End Set
        End Property

        Public Function IsDocDatePerNull() As Boolean
            Return Me.IsNull("DocDatePer")
        End Function

        Public Sub SetDocDatePerNull()
            Me("DocDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNumberNull() As Boolean
            Return Me.IsNull("UserNumber")
        End Function

        Public Sub SetUserNumberNull()
            Me("UserNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocTypeNull() As Boolean
            Return Me.IsNull("DocType")
        End Function

        Public Sub SetDocTypeNull()
            Me("DocType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCode1Null() As Boolean
            Return Me.IsNull("Code1")
        End Function

        Public Sub SetCode1Null()
            Me("Code1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCode2Null() As Boolean
            Return Me.IsNull("Code2")
        End Function

        Public Sub SetCode2Null()
            Me("Code2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsgCodeNull() As Boolean
            Return Me.IsNull("gCode")
        End Function

        Public Sub SetgCodeNull()
            Me("gCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsgTitleNull() As Boolean
            Return Me.IsNull("gTitle")
        End Function

        Public Sub SetgTitleNull()
            Me("gTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IstCodeNull() As Boolean
            Return Me.IsNull("tCode")
        End Function

        Public Sub SettCodeNull()
            Me("tCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IstTitleNull() As Boolean
            Return Me.IsNull("tTitle")
        End Function

        Public Sub SettTitleNull()
            Me("tTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IscCodeNull() As Boolean
            Return Me.IsNull("cCode")
        End Function

        Public Sub SetcCodeNull()
            Me("cCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IscTitleNull() As Boolean
            Return Me.IsNull("cTitle")
        End Function

        Public Sub SetcTitleNull()
            Me("cTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function Isd1CodeNull() As Boolean
            Return Me.IsNull("d1Code")
        End Function

        Public Sub Setd1CodeNull()
            Me("d1Code") = Global.System.Convert.DBNull
        End Sub

        Public Function Isd1TitleNull() As Boolean
            Return Me.IsNull("d1Title")
        End Function

        Public Sub Setd1TitleNull()
            Me("d1Title") = Global.System.Convert.DBNull
        End Sub

        Public Function Isd2CodeNull() As Boolean
            Return Me.IsNull("d2Code")
        End Function

        Public Sub Setd2CodeNull()
            Me("d2Code") = Global.System.Convert.DBNull
        End Sub

        Public Function Isd2TitleNull() As Boolean
            Return Me.IsNull("d2Title")
        End Function

        Public Sub Setd2TitleNull()
            Me("d2Title") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_RemNull() As Boolean
            Return Me.IsNull("Rem")
        End Function

        Public Sub Set_RemNull()
            Me("Rem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsccCodeNull() As Boolean
            Return Me.IsNull("ccCode")
        End Function

        Public Sub SetccCodeNull()
            Me("ccCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsccTitleNull() As Boolean
            Return Me.IsNull("ccTitle")
        End Function

        Public Sub SetccTitleNull()
            Me("ccTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsprCodeNull() As Boolean
            Return Me.IsNull("prCode")
        End Function

        Public Sub SetprCodeNull()
            Me("prCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsprTitleNull() As Boolean
            Return Me.IsNull("prTitle")
        End Function

        Public Sub SetprTitleNull()
            Me("prTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsShowOrderNull() As Boolean
            Return Me.IsNull("ShowOrder")
        End Function

        Public Sub SetShowOrderNull()
            Me("ShowOrder") = Global.System.Convert.DBNull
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

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsItemIDNull() As Boolean
            Return Me.IsNull("ItemID")
        End Function

        Public Sub SetItemIDNull()
            Me("ItemID") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccSellFactorSummary.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccSellFactorSummaryDataTable
        Inherits AccDataTable(Of AccSellFactorSummaryRow)

        Public Sub New()
            MyBase.New("AccSellFactorSummary")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("BuyPrice", GetType(Decimal))
            Me.AddColumn("BuyType", GetType(Integer))
            Me.AddColumn("BuyTypeName", GetType(String))
            Me.AddColumn("DiffBuyPrice", GetType(Decimal))
            Me.AddColumn("Diffrence", GetType(Decimal))
            Me.AddColumn("Number", GetType(Integer))
        End Sub

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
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

        Public ReadOnly Property BuyTypeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyTypeName")
            End Get
        End Property

        Public ReadOnly Property DiffBuyPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DiffBuyPrice")
            End Get
        End Property

        Public ReadOnly Property DiffrenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Diffrence")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public Overloads Sub AddAccSellFactorSummaryRow(ByVal row As AccSellFactorSummaryRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccSellFactorSummaryRow(ByVal Selected As Boolean, ByVal BuyPrice As Decimal, ByVal BuyType As Integer, ByVal BuyTypeName As String, ByVal DiffBuyPrice As Decimal, ByVal Diffrence As Decimal, ByVal Number As Integer) As AccSellFactorSummaryRow
            Return Me.AddRowValues(Selected, BuyPrice, BuyType, BuyTypeName, DiffBuyPrice, Diffrence, Number)
        End Function

        Public Function NewAccSellFactorSummaryRow() As AccSellFactorSummaryRow
            Return CType(Me.NewRow, AccSellFactorSummaryRow)
        End Function

        Public Sub RemoveAccSellFactorSummaryRow(ByVal row As AccSellFactorSummaryRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccSellFactorSummaryRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccSellFactorSummary.
    '''</summary>
    Partial Public Class AccSellFactorSummaryRow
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

        Public Property BuyTypeName() As String
            Get
                Return Me.GetValue(Of String)("BuyTypeName")
            End Get
            Set(ByVal value As String)
                Me("BuyTypeName") = value
            End Set
        End Property

        Public Property DiffBuyPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DiffBuyPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("DiffBuyPrice") = value
            End Set
        End Property

        Public Property Diffrence() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Diffrence")
            End Get
            Set(ByVal value As Decimal)
                Me("Diffrence") = value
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

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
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

        Public Function IsBuyTypeNameNull() As Boolean
            Return Me.IsNull("BuyTypeName")
        End Function

        Public Sub SetBuyTypeNameNull()
            Me("BuyTypeName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiffBuyPriceNull() As Boolean
            Return Me.IsNull("DiffBuyPrice")
        End Function

        Public Sub SetDiffBuyPriceNull()
            Me("DiffBuyPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiffrenceNull() As Boolean
            Return Me.IsNull("Diffrence")
        End Function

        Public Sub SetDiffrenceNull()
            Me("Diffrence") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccWarehouse8ColBalance.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccWarehouse8ColBalanceDataTable
        Inherits AccDataTable(Of AccWarehouse8ColBalanceRow)

        Public Sub New()
            MyBase.New("AccWarehouse8ColBalance")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("AccCode", GetType(String))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("Mean", GetType(Decimal))
            Me.AddColumn("RequestFirst", GetType(Decimal))
            Me.AddColumn("RequestFirstRial", GetType(Decimal))
            Me.AddColumn("RequestFirstRial2", GetType(Decimal))
            Me.AddColumn("RequestIn", GetType(Decimal))
            Me.AddColumn("RequestInRial", GetType(Decimal))
            Me.AddColumn("RequestInRial2", GetType(Decimal))
            Me.AddColumn("RequestOut", GetType(Decimal))
            Me.AddColumn("RequestOutRial", GetType(Decimal))
            Me.AddColumn("RequestOutRial2", GetType(Decimal))
            Me.AddColumn("RequestRem", GetType(Decimal))
            Me.AddColumn("RequestRemRial", GetType(Decimal))
            Me.AddColumn("RialRemRequest", GetType(Decimal))
            Me.AddColumn("ShowCode", GetType(String))
            Me.AddColumn("WarehouseAddress", GetType(String))
        End Sub

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property AccCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccCode")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public ReadOnly Property MeanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Mean")
            End Get
        End Property

        Public ReadOnly Property RequestFirstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestFirst")
            End Get
        End Property

        Public ReadOnly Property RequestFirstRialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestFirstRial")
            End Get
        End Property

        Public ReadOnly Property RequestFirstRial2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestFirstRial2")
            End Get
        End Property

        Public ReadOnly Property RequestInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestIn")
            End Get
        End Property

        Public ReadOnly Property RequestInRialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestInRial")
            End Get
        End Property

        Public ReadOnly Property RequestInRial2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestInRial2")
            End Get
        End Property

        Public ReadOnly Property RequestOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestOut")
            End Get
        End Property

        Public ReadOnly Property RequestOutRialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestOutRial")
            End Get
        End Property

        Public ReadOnly Property RequestOutRial2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestOutRial2")
            End Get
        End Property

        Public ReadOnly Property RequestRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestRem")
            End Get
        End Property

        Public ReadOnly Property RequestRemRialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestRemRial")
            End Get
        End Property

        Public ReadOnly Property RialRemRequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RialRemRequest")
            End Get
        End Property

        Public ReadOnly Property ShowCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ShowCode")
            End Get
        End Property

        Public ReadOnly Property WarehouseAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseAddress")
            End Get
        End Property

        Public Overloads Sub AddAccWarehouse8ColBalanceRow(ByVal row As AccWarehouse8ColBalanceRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccWarehouse8ColBalanceRow(ByVal Title As String, ByVal Selected As Boolean, ByVal AccCode As String, ByVal ForeColor As Integer, ByVal Mean As Decimal, ByVal RequestFirst As Decimal, ByVal RequestFirstRial As Decimal, ByVal RequestFirstRial2 As Decimal, ByVal RequestIn As Decimal, ByVal RequestInRial As Decimal, ByVal RequestInRial2 As Decimal, ByVal RequestOut As Decimal, ByVal RequestOutRial As Decimal, ByVal RequestOutRial2 As Decimal, ByVal RequestRem As Decimal, ByVal RequestRemRial As Decimal, ByVal RialRemRequest As Decimal, ByVal ShowCode As String, ByVal WarehouseAddress As String) As AccWarehouse8ColBalanceRow
            Return Me.AddRowValues(Title, Selected, AccCode, ForeColor, Mean, RequestFirst, RequestFirstRial, RequestFirstRial2, RequestIn, RequestInRial, RequestInRial2, RequestOut, RequestOutRial, RequestOutRial2, RequestRem, RequestRemRial, RialRemRequest, ShowCode, WarehouseAddress)
        End Function

        Public Function NewAccWarehouse8ColBalanceRow() As AccWarehouse8ColBalanceRow
            Return CType(Me.NewRow, AccWarehouse8ColBalanceRow)
        End Function

        Public Sub RemoveAccWarehouse8ColBalanceRow(ByVal row As AccWarehouse8ColBalanceRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccWarehouse8ColBalanceRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccWarehouse8ColBalance.
    '''</summary>
    Partial Public Class AccWarehouse8ColBalanceRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Title() As String
            Get
                Return Me.GetValue(Of String)("Title")
            End Get
            Set(ByVal value As String)
                Me("Title") = value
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

        Public Property AccCode() As String
            Get
                Return Me.GetValue(Of String)("AccCode")
            End Get
            Set(ByVal value As String)
                Me("AccCode") = value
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

        Public Property Mean() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Mean")
            End Get
            Set(ByVal value As Decimal)
                Me("Mean") = value
            End Set
        End Property

        Public Property RequestFirst() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestFirst")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestFirst") = value
            End Set
        End Property

        Public Property RequestFirstRial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestFirstRial")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestFirstRial") = value
            End Set
        End Property

        Public Property RequestFirstRial2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestFirstRial2")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestFirstRial2") = value
            End Set
        End Property

        Public Property RequestIn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestIn")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestIn") = value
            End Set
        End Property

        Public Property RequestInRial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestInRial")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestInRial") = value
            End Set
        End Property

        Public Property RequestInRial2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestInRial2")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestInRial2") = value
            End Set
        End Property

        Public Property RequestOut() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestOut")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestOut") = value
            End Set
        End Property

        Public Property RequestOutRial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestOutRial")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestOutRial") = value
            End Set
        End Property

        Public Property RequestOutRial2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestOutRial2")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestOutRial2") = value
            End Set
        End Property

        Public Property RequestRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestRem")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestRem") = value
            End Set
        End Property

        Public Property RequestRemRial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestRemRial")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestRemRial") = value
            End Set
        End Property

        Public Property RialRemRequest() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RialRemRequest")
            End Get
            Set(ByVal value As Decimal)
                Me("RialRemRequest") = value
            End Set
        End Property

        Public Property ShowCode() As String
            Get
                Return Me.GetValue(Of String)("ShowCode")
            End Get
            Set(ByVal value As String)
                Me("ShowCode") = value
            End Set
        End Property

        Public Property WarehouseAddress() As String
            Get
                Return Me.GetValue(Of String)("WarehouseAddress")
            End Get
            Set(ByVal value As String)
                Me("WarehouseAddress") = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccCodeNull() As Boolean
            Return Me.IsNull("AccCode")
        End Function

        Public Sub SetAccCodeNull()
            Me("AccCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMeanNull() As Boolean
            Return Me.IsNull("Mean")
        End Function

        Public Sub SetMeanNull()
            Me("Mean") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestFirstNull() As Boolean
            Return Me.IsNull("RequestFirst")
        End Function

        Public Sub SetRequestFirstNull()
            Me("RequestFirst") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestFirstRialNull() As Boolean
            Return Me.IsNull("RequestFirstRial")
        End Function

        Public Sub SetRequestFirstRialNull()
            Me("RequestFirstRial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestFirstRial2Null() As Boolean
            Return Me.IsNull("RequestFirstRial2")
        End Function

        Public Sub SetRequestFirstRial2Null()
            Me("RequestFirstRial2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestInNull() As Boolean
            Return Me.IsNull("RequestIn")
        End Function

        Public Sub SetRequestInNull()
            Me("RequestIn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestInRialNull() As Boolean
            Return Me.IsNull("RequestInRial")
        End Function

        Public Sub SetRequestInRialNull()
            Me("RequestInRial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestInRial2Null() As Boolean
            Return Me.IsNull("RequestInRial2")
        End Function

        Public Sub SetRequestInRial2Null()
            Me("RequestInRial2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestOutNull() As Boolean
            Return Me.IsNull("RequestOut")
        End Function

        Public Sub SetRequestOutNull()
            Me("RequestOut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestOutRialNull() As Boolean
            Return Me.IsNull("RequestOutRial")
        End Function

        Public Sub SetRequestOutRialNull()
            Me("RequestOutRial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestOutRial2Null() As Boolean
            Return Me.IsNull("RequestOutRial2")
        End Function

        Public Sub SetRequestOutRial2Null()
            Me("RequestOutRial2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestRemNull() As Boolean
            Return Me.IsNull("RequestRem")
        End Function

        Public Sub SetRequestRemNull()
            Me("RequestRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestRemRialNull() As Boolean
            Return Me.IsNull("RequestRemRial")
        End Function

        Public Sub SetRequestRemRialNull()
            Me("RequestRemRial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRialRemRequestNull() As Boolean
            Return Me.IsNull("RialRemRequest")
        End Function

        Public Sub SetRialRemRequestNull()
            Me("RialRemRequest") = Global.System.Convert.DBNull
        End Sub

        Public Function IsShowCodeNull() As Boolean
            Return Me.IsNull("ShowCode")
        End Function

        Public Sub SetShowCodeNull()
            Me("ShowCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseAddressNull() As Boolean
            Return Me.IsNull("WarehouseAddress")
        End Function

        Public Sub SetWarehouseAddressNull()
            Me("WarehouseAddress") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccWarehouseBalance.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccWarehouseBalanceDataTable
        Inherits AccDataTable(Of AccWarehouseBalanceRow)

        Public Sub New()
            MyBase.New("AccWarehouseBalance")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("RequestIn", GetType(Decimal))
            Me.AddColumn("RequestOut", GetType(Decimal))
            Me.AddColumn("RemRequest", GetType(Decimal))
            Me.AddColumn("AccID", GetType(Long))
            Me.AddColumn("AccCode", GetType(String))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("RialRemRequest", GetType(Decimal))
            Me.AddColumn("Mean", GetType(Decimal))
            Me.AddColumn("OrderPoint", GetType(Decimal))
            Me.AddColumn("RemOrderPoint", GetType(Decimal), Expression:="RemRequest - OrderPoint")
            Me.AddColumn("RequestIn2", GetType(Decimal))
            Me.AddColumn("RemRequest2", GetType(Decimal))
            Me.AddColumn("RequestOut2", GetType(Decimal))
            Me.AddColumn("ErrorText", GetType(String))
            Me.AddColumn("WarehouseNo", GetType(Integer))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.AddColumn("WarehouseName", GetType(String))
            Me.AddColumn("WarehouseAddress", GetType(String))
        End Sub

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property RequestInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestIn")
            End Get
        End Property

        Public ReadOnly Property RequestOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestOut")
            End Get
        End Property

        Public ReadOnly Property RemRequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemRequest")
            End Get
        End Property

        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccID")
            End Get
        End Property

        Public ReadOnly Property AccCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccCode")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property RialRemRequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RialRemRequest")
            End Get
        End Property

        Public ReadOnly Property MeanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Mean")
            End Get
        End Property

        Public ReadOnly Property OrderPointColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderPoint")
            End Get
        End Property

        Public ReadOnly Property RemOrderPointColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemOrderPoint")
            End Get
        End Property

        Public ReadOnly Property RequestIn2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestIn2")
            End Get
        End Property

        Public ReadOnly Property RemRequest2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemRequest2")
            End Get
        End Property

        Public ReadOnly Property RequestOut2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestOut2")
            End Get
        End Property

        Public ReadOnly Property ErrorTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ErrorText")
            End Get
        End Property

        Public ReadOnly Property WarehouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseNo")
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

        Public ReadOnly Property WarehouseNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseName")
            End Get
        End Property

        Public ReadOnly Property WarehouseAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseAddress")
            End Get
        End Property

        Public Overloads Sub AddAccWarehouseBalanceRow(ByVal row As AccWarehouseBalanceRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccWarehouseBalanceRow(ByVal Selected As Boolean, ByVal RequestIn As Decimal, ByVal RequestOut As Decimal, ByVal RemRequest As Decimal, ByVal AccID As Long, ByVal AccCode As String, ByVal Title As String, ByVal RialRemRequest As Decimal, ByVal Mean As Decimal, ByVal OrderPoint As Decimal, ByVal RemOrderPoint As Decimal, ByVal RequestIn2 As Decimal, ByVal RemRequest2 As Decimal, ByVal RequestOut2 As Decimal, ByVal ErrorText As String, ByVal WarehouseNo As Integer, ByVal ForeColor As Integer, ByVal BackColor As Integer, ByVal WarehouseName As String, ByVal WarehouseAddress As String) As AccWarehouseBalanceRow
            Return Me.AddRowValues(Selected, RequestIn, RequestOut, RemRequest, AccID, AccCode, Title, RialRemRequest, Mean, OrderPoint, Nothing, RequestIn2, RemRequest2, RequestOut2, ErrorText, WarehouseNo, ForeColor, BackColor, WarehouseName, WarehouseAddress)
        End Function

        Public Function NewAccWarehouseBalanceRow() As AccWarehouseBalanceRow
            Return CType(Me.NewRow, AccWarehouseBalanceRow)
        End Function

        Public Sub RemoveAccWarehouseBalanceRow(ByVal row As AccWarehouseBalanceRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccWarehouseBalanceRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccWarehouseBalance.
    '''</summary>
    Partial Public Class AccWarehouseBalanceRow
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

        Public Property RequestIn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestIn")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestIn") = value
            End Set
        End Property

        Public Property RequestOut() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestOut")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestOut") = value
            End Set
        End Property

        Public Property RemRequest() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemRequest")
            End Get
            Set(ByVal value As Decimal)
                Me("RemRequest") = value
            End Set
        End Property

        Public Property AccID() As Long
            Get
                Return Me.GetValue(Of Long)("AccID")
            End Get
            Set(ByVal value As Long)
                Me("AccID") = value
            End Set
        End Property

        Public Property AccCode() As String
            Get
                Return Me.GetValue(Of String)("AccCode")
            End Get
            Set(ByVal value As String)
                Me("AccCode") = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return Me.GetValue(Of String)("Title")
            End Get
            Set(ByVal value As String)
                Me("Title") = value
            End Set
        End Property

        Public Property RialRemRequest() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RialRemRequest")
            End Get
            Set(ByVal value As Decimal)
                Me("RialRemRequest") = value
            End Set
        End Property

        Public Property Mean() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Mean")
            End Get
            Set(ByVal value As Decimal)
                Me("Mean") = value
            End Set
        End Property

        Public Property OrderPoint() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderPoint")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderPoint") = value
            End Set
        End Property

        Public Property RemOrderPoint() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemOrderPoint")
            End Get
            Set(ByVal value As Decimal)
                Me("RemOrderPoint") = value
            End Set
        End Property

        Public Property RequestIn2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestIn2")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestIn2") = value
            End Set
        End Property

        Public Property RemRequest2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemRequest2")
            End Get
            Set(ByVal value As Decimal)
                Me("RemRequest2") = value
            End Set
        End Property

        Public Property RequestOut2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestOut2")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestOut2") = value
            End Set
        End Property

        Public Property ErrorText() As String
            Get
                Return Me.GetValue(Of String)("ErrorText")
            End Get
            Set(ByVal value As String)
                Me("ErrorText") = value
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

        Public Property WarehouseName() As String
            Get
                Return Me.GetValue(Of String)("WarehouseName")
            End Get
            Set(ByVal value As String)
                Me("WarehouseName") = value
            End Set
        End Property

        Public Property WarehouseAddress() As String
            Get
                Return Me.GetValue(Of String)("WarehouseAddress")
            End Get
            Set(ByVal value As String)
                Me("WarehouseAddress") = value
            End Set
        End Property

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestInNull() As Boolean
            Return Me.IsNull("RequestIn")
        End Function

        Public Sub SetRequestInNull()
            Me("RequestIn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestOutNull() As Boolean
            Return Me.IsNull("RequestOut")
        End Function

        Public Sub SetRequestOutNull()
            Me("RequestOut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemRequestNull() As Boolean
            Return Me.IsNull("RemRequest")
        End Function

        Public Sub SetRemRequestNull()
            Me("RemRequest") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccIDNull() As Boolean
            Return Me.IsNull("AccID")
        End Function

        Public Sub SetAccIDNull()
            Me("AccID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccCodeNull() As Boolean
            Return Me.IsNull("AccCode")
        End Function

        Public Sub SetAccCodeNull()
            Me("AccCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRialRemRequestNull() As Boolean
            Return Me.IsNull("RialRemRequest")
        End Function

        Public Sub SetRialRemRequestNull()
            Me("RialRemRequest") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMeanNull() As Boolean
            Return Me.IsNull("Mean")
        End Function

        Public Sub SetMeanNull()
            Me("Mean") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderPointNull() As Boolean
            Return Me.IsNull("OrderPoint")
        End Function

        Public Sub SetOrderPointNull()
            Me("OrderPoint") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemOrderPointNull() As Boolean
            Return Me.IsNull("RemOrderPoint")
        End Function

        Public Sub SetRemOrderPointNull()
            Me("RemOrderPoint") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestIn2Null() As Boolean
            Return Me.IsNull("RequestIn2")
        End Function

        Public Sub SetRequestIn2Null()
            Me("RequestIn2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemRequest2Null() As Boolean
            Return Me.IsNull("RemRequest2")
        End Function

        Public Sub SetRemRequest2Null()
            Me("RemRequest2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestOut2Null() As Boolean
            Return Me.IsNull("RequestOut2")
        End Function

        Public Sub SetRequestOut2Null()
            Me("RequestOut2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsErrorTextNull() As Boolean
            Return Me.IsNull("ErrorText")
        End Function

        Public Sub SetErrorTextNull()
            Me("ErrorText") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseNoNull() As Boolean
            Return Me.IsNull("WarehouseNo")
        End Function

        Public Sub SetWarehouseNoNull()
            Me("WarehouseNo") = Global.System.Convert.DBNull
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

        Public Function IsWarehouseNameNull() As Boolean
            Return Me.IsNull("WarehouseName")
        End Function

        Public Sub SetWarehouseNameNull()
            Me("WarehouseName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseAddressNull() As Boolean
            Return Me.IsNull("WarehouseAddress")
        End Function

        Public Sub SetWarehouseAddressNull()
            Me("WarehouseAddress") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table ViwAccSellFactor.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccSellFactorDataTable
        Inherits AccDataTable(Of ViwAccSellFactorRow)

        Public Sub New()
            MyBase.New("ViwAccSellFactor")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Address", GetType(String))
            Me.AddColumn("AddressOrig", GetType(String))
            Me.AddColumn("BKharidId", GetType(String))
            Me.AddColumn("BPeygiri", GetType(String))
            Me.AddColumn("BTakhsis", GetType(String))
            Me.AddColumn("BuyPrice", GetType(Decimal))
            Me.AddColumn("BuyTime", GetType(Integer))
            Me.AddColumn("BuyType", GetType(Integer))
            Me.AddColumn("BuyerCode", GetType(String))
            Me.AddColumn("BuyerControlID", GetType(Long))
            Me.AddColumn("BuyerDetailID1", GetType(Long))
            Me.AddColumn("BuyerDetailID2", GetType(Long))
            Me.AddColumn("BuyerName", GetType(String))
            Me.AddColumn("BuyerTotalID", GetType(Long))
            Me.AddColumn("City", GetType(String))
            Me.AddColumn("CodeOstan", GetType(String))
            Me.AddColumn("CodeShar", GetType(String))
            Me.AddColumn("CompanyCode", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("DestCode", GetType(String))
            Me.AddColumn("Destination", GetType(String))
            Me.AddColumn("DocNumber", GetType(Integer))
            Me.AddColumn("FinancialCode", GetType(String))
            Me.AddColumn("HamlCode", GetType(String))
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("MelliCode", GetType(String))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("OrderCode", GetType(String))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDate", GetType(Date))
            Me.AddColumn("OrderDatePer", GetType(String))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderName", GetType(String))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("PostalCode", GetType(String))
            Me.AddColumn("PrintCount", GetType(Integer))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("RequestText", GetType(String))
            Me.AddColumn("RequestTrucksUnit", GetType(String))
            Me.AddColumn("RequestUnit", GetType(Long))
            Me.AddColumn("SellPrice", GetType(Decimal))
            Me.AddColumn("SellTime", GetType(Integer))
            Me.AddColumn("SellType", GetType(Integer))
            Me.AddColumn("SellerCode", GetType(String))
            Me.AddColumn("SellerControlID", GetType(Long))
            Me.AddColumn("SellerDetailID1", GetType(Long))
            Me.AddColumn("SellerDetailID2", GetType(Long))
            Me.AddColumn("SellerName", GetType(String))
            Me.AddColumn("SellerTotalID", GetType(Long))
            Me.AddColumn("SendDate", GetType(String))
            Me.AddColumn("ShomHavaleh", GetType(String))
            Me.AddColumn("Source", GetType(String))
            Me.AddColumn("Tel", GetType(String))
            Me.AddColumn("Trailer", GetType(Boolean))
            Me.AddColumn("TruckNo", GetType(String))
            Me.AddColumn("TrucksWeight", GetType(Decimal))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("UnitName", GetType(String))
        End Sub

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Address")
            End Get
        End Property

        Public ReadOnly Property AddressOrigColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AddressOrig")
            End Get
        End Property

        Public ReadOnly Property BKharidIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BKharidId")
            End Get
        End Property

        Public ReadOnly Property BPeygiriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BPeygiri")
            End Get
        End Property

        Public ReadOnly Property BTakhsisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BTakhsis")
            End Get
        End Property

        Public ReadOnly Property BuyPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyPrice")
            End Get
        End Property

        Public ReadOnly Property BuyTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyTime")
            End Get
        End Property

        Public ReadOnly Property BuyTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyType")
            End Get
        End Property

        Public ReadOnly Property BuyerCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerCode")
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

        Public ReadOnly Property BuyerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerName")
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

        Public ReadOnly Property CodeOstanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CodeOstan")
            End Get
        End Property

        Public ReadOnly Property CodeSharColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CodeShar")
            End Get
        End Property

        Public ReadOnly Property CompanyCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CompanyCode")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property DestCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DestCode")
            End Get
        End Property

        Public ReadOnly Property DestinationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Destination")
            End Get
        End Property

        Public ReadOnly Property DocNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocNumber")
            End Get
        End Property

        Public ReadOnly Property FinancialCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FinancialCode")
            End Get
        End Property

        Public ReadOnly Property HamlCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlCode")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property MelliCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MelliCode")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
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

        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDate")
            End Get
        End Property

        Public ReadOnly Property OrderDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDatePer")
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

        Public ReadOnly Property OrderTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTotalID")
            End Get
        End Property

        Public ReadOnly Property PostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PostalCode")
            End Get
        End Property

        Public ReadOnly Property PrintCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrintCount")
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

        Public ReadOnly Property RequestTrucksUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestTrucksUnit")
            End Get
        End Property

        Public ReadOnly Property RequestUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestUnit")
            End Get
        End Property

        Public ReadOnly Property SellPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellPrice")
            End Get
        End Property

        Public ReadOnly Property SellTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellTime")
            End Get
        End Property

        Public ReadOnly Property SellTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellType")
            End Get
        End Property

        Public ReadOnly Property SellerCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerCode")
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

        Public ReadOnly Property SellerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerName")
            End Get
        End Property

        Public ReadOnly Property SellerTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerTotalID")
            End Get
        End Property

        Public ReadOnly Property SendDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SendDate")
            End Get
        End Property

        Public ReadOnly Property ShomHavalehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ShomHavaleh")
            End Get
        End Property

        Public ReadOnly Property SourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Source")
            End Get
        End Property

        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tel")
            End Get
        End Property

        Public ReadOnly Property TrailerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Trailer")
            End Get
        End Property

        Public ReadOnly Property TruckNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckNo")
            End Get
        End Property

        Public ReadOnly Property TrucksWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TrucksWeight")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property UnitNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitName")
            End Get
        End Property

        Public Overloads Sub AddViwAccSellFactorRow(ByVal row As ViwAccSellFactorRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccSellFactorRow(ByVal Address As String, ByVal AddressOrig As String, ByVal BKharidId As String, ByVal BPeygiri As String, ByVal BTakhsis As String, ByVal BuyPrice As Decimal, ByVal BuyTime As Integer, ByVal BuyType As Integer, ByVal BuyerCode As String, ByVal BuyerControlID As Long, ByVal BuyerDetailID1 As Long, ByVal BuyerDetailID2 As Long, ByVal BuyerName As String, ByVal BuyerTotalID As Long, ByVal City As String, ByVal CodeOstan As String, ByVal CodeShar As String, ByVal CompanyCode As String, ByVal Description As String, ByVal DestCode As String, ByVal Destination As String, ByVal DocNumber As Integer, ByVal FinancialCode As String, ByVal HamlCode As String, ByVal ID As Long, ByVal MelliCode As String, ByVal Number As Integer, ByVal OrderCode As String, ByVal OrderControlID As Long, ByVal OrderDate As Date, ByVal OrderDatePer As String, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderName As String, ByVal OrderTotalID As Long, ByVal PostalCode As String, ByVal PrintCount As Integer, ByVal Request As Decimal, ByVal RequestText As String, ByVal RequestTrucksUnit As String, ByVal RequestUnit As Long, ByVal SellPrice As Decimal, ByVal SellTime As Integer, ByVal SellType As Integer, ByVal SellerCode As String, ByVal SellerControlID As Long, ByVal SellerDetailID1 As Long, ByVal SellerDetailID2 As Long, ByVal SellerName As String, ByVal SellerTotalID As Long, ByVal SendDate As String, ByVal ShomHavaleh As String, ByVal Source As String, ByVal Tel As String, ByVal Trailer As Boolean, ByVal TruckNo As String, ByVal TrucksWeight As Decimal, ByVal Type As Integer, ByVal UnitName As String) As ViwAccSellFactorRow
            Return Me.AddRowValues(Address, AddressOrig, BKharidId, BPeygiri, BTakhsis, BuyPrice, BuyTime, BuyType, BuyerCode, BuyerControlID, BuyerDetailID1, BuyerDetailID2, BuyerName, BuyerTotalID, City, CodeOstan, CodeShar, CompanyCode, Description, DestCode, Destination, DocNumber, FinancialCode, HamlCode, ID, MelliCode, Number, OrderCode, OrderControlID, OrderDate, OrderDatePer, OrderDetailID1, OrderDetailID2, OrderName, OrderTotalID, PostalCode, PrintCount, Request, RequestText, RequestTrucksUnit, RequestUnit, SellPrice, SellTime, SellType, SellerCode, SellerControlID, SellerDetailID1, SellerDetailID2, SellerName, SellerTotalID, SendDate, ShomHavaleh, Source, Tel, Trailer, TruckNo, TrucksWeight, Type, UnitName)
        End Function

        Public Function NewViwAccSellFactorRow() As ViwAccSellFactorRow
            Return CType(Me.NewRow, ViwAccSellFactorRow)
        End Function

        Public Sub RemoveViwAccSellFactorRow(ByVal row As ViwAccSellFactorRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccSellFactorRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccSellFactor.
    '''</summary>
    Partial Public Class ViwAccSellFactorRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Address() As String
            Get
                Return Me.GetValue(Of String)("Address")
            End Get
            Set(ByVal value As String)
                Me("Address") = value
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

        Public Property BKharidId() As String
            Get
                Return Me.GetValue(Of String)("BKharidId")
            End Get
            Set(ByVal value As String)
                Me("BKharidId") = value
            End Set
        End Property

        Public Property BPeygiri() As String
            Get
                Return Me.GetValue(Of String)("BPeygiri")
            End Get
            Set(ByVal value As String)
                Me("BPeygiri") = value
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

        Public Property BuyPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("BuyPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("BuyPrice") = value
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

        Public Property BuyType() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyType")
            End Get
            Set(ByVal value As Integer)
                Me("BuyType") = value
            End Set
        End Property

        Public Property BuyerCode() As String
            Get
                Return Me.GetValue(Of String)("BuyerCode")
            End Get
            Set(ByVal value As String)
                Me("BuyerCode") = value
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

        Public Property BuyerName() As String
            Get
                Return Me.GetValue(Of String)("BuyerName")
            End Get
            Set(ByVal value As String)
                Me("BuyerName") = value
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

        Public Property CodeOstan() As String
            Get
                Return Me.GetValue(Of String)("CodeOstan")
            End Get
            Set(ByVal value As String)
                Me("CodeOstan") = value
            End Set
        End Property

        Public Property CodeShar() As String
            Get
                Return Me.GetValue(Of String)("CodeShar")
            End Get
            Set(ByVal value As String)
                Me("CodeShar") = value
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

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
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

        Public Property Destination() As String
            Get
                Return Me.GetValue(Of String)("Destination")
            End Get
            Set(ByVal value As String)
                Me("Destination") = value
            End Set
        End Property

        Public Property DocNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("DocNumber")
            End Get
            Set(ByVal value As Integer)
                Me("DocNumber") = value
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

        Public Property HamlCode() As String
            Get
                Return Me.GetValue(Of String)("HamlCode")
            End Get
            Set(ByVal value As String)
                Me("HamlCode") = value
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

        Public Property MelliCode() As String
            Get
                Return Me.GetValue(Of String)("MelliCode")
            End Get
            Set(ByVal value As String)
                Me("MelliCode") = value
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

        Public Property OrderDate() As Date
            Get
                Return Me.GetValue(Of Date)("OrderDate")
            End Get
            Set(ByVal value As Date)
                Me("OrderDate") = value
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

        Public Property OrderTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderTotalID")
            End Get
            Set(ByVal value As Long)
                Me("OrderTotalID") = value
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

        Public Property PrintCount() As Integer
            Get
                Return Me.GetValue(Of Integer)("PrintCount")
            End Get
            Set(ByVal value As Integer)
                Me("PrintCount") = value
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

        Public Property RequestTrucksUnit() As String
            Get
                Return Me.GetValue(Of String)("RequestTrucksUnit")
            End Get
            Set(ByVal value As String)
                Me("RequestTrucksUnit") = value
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

        Public Property SellPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SellPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("SellPrice") = value
            End Set
        End Property

        Public Property SellTime() As Integer
            Get
                Return Me.GetValue(Of Integer)("SellTime")
            End Get
            Set(ByVal value As Integer)
                Me("SellTime") = value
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

        Public Property SellerCode() As String
            Get
                Return Me.GetValue(Of String)("SellerCode")
            End Get
            Set(ByVal value As String)
                Me("SellerCode") = value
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

        Public Property SellerName() As String
            Get
                Return Me.GetValue(Of String)("SellerName")
            End Get
            Set(ByVal value As String)
                Me("SellerName") = value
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

        Public Property SendDate() As String
            Get
                Return Me.GetValue(Of String)("SendDate", "")
            End Get
            Set(ByVal value As String)
                Me("SendDate") = value
            End Set
        End Property

        Public Property ShomHavaleh() As String
            Get
                Return Me.GetValue(Of String)("ShomHavaleh")
            End Get
            Set(ByVal value As String)
                Me("ShomHavaleh") = value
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

        Public Property Tel() As String
            Get
                Return Me.GetValue(Of String)("Tel")
            End Get
            Set(ByVal value As String)
                Me("Tel") = value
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

        Public Property TruckNo() As String
            Get
                Return Me.GetValue(Of String)("TruckNo")
            End Get
            Set(ByVal value As String)
                Me("TruckNo") = value
            End Set
        End Property

        Public Property TrucksWeight() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TrucksWeight")
            End Get
            Set(ByVal value As Decimal)
                Me("TrucksWeight") = value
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

        Public Property UnitName() As String
            Get
                Return Me.GetValue(Of String)("UnitName")
            End Get
            Set(ByVal value As String)
                Me("UnitName") = value
            End Set
        End Property

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Sub SetAddressNull()
            Me("Address") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressOrigNull() As Boolean
            Return Me.IsNull("AddressOrig")
        End Function

        Public Sub SetAddressOrigNull()
            Me("AddressOrig") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBKharidIdNull() As Boolean
            Return Me.IsNull("BKharidId")
        End Function

        Public Sub SetBKharidIdNull()
            Me("BKharidId") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBPeygiriNull() As Boolean
            Return Me.IsNull("BPeygiri")
        End Function

        Public Sub SetBPeygiriNull()
            Me("BPeygiri") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBTakhsisNull() As Boolean
            Return Me.IsNull("BTakhsis")
        End Function

        Public Sub SetBTakhsisNull()
            Me("BTakhsis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyPriceNull() As Boolean
            Return Me.IsNull("BuyPrice")
        End Function

        Public Sub SetBuyPriceNull()
            Me("BuyPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTimeNull() As Boolean
            Return Me.IsNull("BuyTime")
        End Function

        Public Sub SetBuyTimeNull()
            Me("BuyTime") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTypeNull() As Boolean
            Return Me.IsNull("BuyType")
        End Function

        Public Sub SetBuyTypeNull()
            Me("BuyType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyerCodeNull() As Boolean
            Return Me.IsNull("BuyerCode")
        End Function

        Public Sub SetBuyerCodeNull()
            Me("BuyerCode") = Global.System.Convert.DBNull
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

        Public Function IsBuyerNameNull() As Boolean
            Return Me.IsNull("BuyerName")
        End Function

        Public Sub SetBuyerNameNull()
            Me("BuyerName") = Global.System.Convert.DBNull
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

        Public Function IsCodeOstanNull() As Boolean
            Return Me.IsNull("CodeOstan")
        End Function

        Public Sub SetCodeOstanNull()
            Me("CodeOstan") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeSharNull() As Boolean
            Return Me.IsNull("CodeShar")
        End Function

        Public Sub SetCodeSharNull()
            Me("CodeShar") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCompanyCodeNull() As Boolean
            Return Me.IsNull("CompanyCode")
        End Function

        Public Sub SetCompanyCodeNull()
            Me("CompanyCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestCodeNull() As Boolean
            Return Me.IsNull("DestCode")
        End Function

        Public Sub SetDestCodeNull()
            Me("DestCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestinationNull() As Boolean
            Return Me.IsNull("Destination")
        End Function

        Public Sub SetDestinationNull()
            Me("Destination") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocNumberNull() As Boolean
            Return Me.IsNull("DocNumber")
        End Function

        Public Sub SetDocNumberNull()
            Me("DocNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFinancialCodeNull() As Boolean
            Return Me.IsNull("FinancialCode")
        End Function

        Public Sub SetFinancialCodeNull()
            Me("FinancialCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlCodeNull() As Boolean
            Return Me.IsNull("HamlCode")
        End Function

        Public Sub SetHamlCodeNull()
            Me("HamlCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMelliCodeNull() As Boolean
            Return Me.IsNull("MelliCode")
        End Function

        Public Sub SetMelliCodeNull()
            Me("MelliCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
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

        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull("OrderDate")
        End Function

        Public Sub SetOrderDateNull()
            Me("OrderDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDatePerNull() As Boolean
            Return Me.IsNull("OrderDatePer")
        End Function

        Public Sub SetOrderDatePerNull()
            Me("OrderDatePer") = Global.System.Convert.DBNull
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

        Public Function IsOrderTotalIDNull() As Boolean
            Return Me.IsNull("OrderTotalID")
        End Function

        Public Sub SetOrderTotalIDNull()
            Me("OrderTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPostalCodeNull() As Boolean
            Return Me.IsNull("PostalCode")
        End Function

        Public Sub SetPostalCodeNull()
            Me("PostalCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrintCountNull() As Boolean
            Return Me.IsNull("PrintCount")
        End Function

        Public Sub SetPrintCountNull()
            Me("PrintCount") = Global.System.Convert.DBNull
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

        Public Function IsRequestTrucksUnitNull() As Boolean
            Return Me.IsNull("RequestTrucksUnit")
        End Function

        Public Sub SetRequestTrucksUnitNull()
            Me("RequestTrucksUnit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestUnitNull() As Boolean
            Return Me.IsNull("RequestUnit")
        End Function

        Public Sub SetRequestUnitNull()
            Me("RequestUnit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellPriceNull() As Boolean
            Return Me.IsNull("SellPrice")
        End Function

        Public Sub SetSellPriceNull()
            Me("SellPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellTimeNull() As Boolean
            Return Me.IsNull("SellTime")
        End Function

        Public Sub SetSellTimeNull()
            Me("SellTime") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellTypeNull() As Boolean
            Return Me.IsNull("SellType")
        End Function

        Public Sub SetSellTypeNull()
            Me("SellType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellerCodeNull() As Boolean
            Return Me.IsNull("SellerCode")
        End Function

        Public Sub SetSellerCodeNull()
            Me("SellerCode") = Global.System.Convert.DBNull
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

        Public Function IsSellerNameNull() As Boolean
            Return Me.IsNull("SellerName")
        End Function

        Public Sub SetSellerNameNull()
            Me("SellerName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellerTotalIDNull() As Boolean
            Return Me.IsNull("SellerTotalID")
        End Function

        Public Sub SetSellerTotalIDNull()
            Me("SellerTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSendDateNull() As Boolean
            Return Me.IsNull("SendDate")
        End Function

        Public Sub SetSendDateNull()
            Me("SendDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsShomHavalehNull() As Boolean
            Return Me.IsNull("ShomHavaleh")
        End Function

        Public Sub SetShomHavalehNull()
            Me("ShomHavaleh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSourceNull() As Boolean
            Return Me.IsNull("Source")
        End Function

        Public Sub SetSourceNull()
            Me("Source") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTelNull() As Boolean
            Return Me.IsNull("Tel")
        End Function

        Public Sub SetTelNull()
            Me("Tel") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTrailerNull() As Boolean
            Return Me.IsNull("Trailer")
        End Function

        Public Sub SetTrailerNull()
            Me("Trailer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckNoNull() As Boolean
            Return Me.IsNull("TruckNo")
        End Function

        Public Sub SetTruckNoNull()
            Me("TruckNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTrucksWeightNull() As Boolean
            Return Me.IsNull("TrucksWeight")
        End Function

        Public Sub SetTrucksWeightNull()
            Me("TrucksWeight") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNameNull() As Boolean
            Return Me.IsNull("UnitName")
        End Function

        Public Sub SetUnitNameNull()
            Me("UnitName") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table ViwAccWarehouse.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccWarehouseDataTable
        Inherits AccDataTable(Of ViwAccWarehouseRow)

        Public Sub New()
            MyBase.New("ViwAccWarehouse")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("DatePer", GetType(String))
            Me.AddColumn("OtherTitle", GetType(String))
            Me.AddColumn("FactorFee", GetType(Decimal))
            Me.AddColumn("FactorProfit", GetType(Decimal))
            Me.AddColumn("DetailUserNumber", GetType(Integer))
            Me.AddColumn("RequestPayeh", GetType(Decimal))
            Me.AddColumn("IsInOrOut", GetType(Integer))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("Decrease", GetType(Decimal))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("DetailDescription", GetType(String))
            Me.AddColumn("DetailHaml", GetType(Decimal))
            Me.AddColumn("DetailTakhfif", GetType(Decimal))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("ErrorText", GetType(String))
            Me.AddColumn("FactorID", GetType(Long))
            Me.AddColumn("FactorNum", GetType(Integer))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("InOrOut", GetType(Integer))
            Me.AddColumn("NetPrice", GetType(Decimal))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderTitle", GetType(String))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("PersonControlID", GetType(Long))
            Me.AddColumn("PersonDetailID1", GetType(Long))
            Me.AddColumn("PersonDetailID2", GetType(Long))
            Me.AddColumn("PersonTitle", GetType(String))
            Me.AddColumn("PersonTotalID", GetType(Long))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("RequestIn", GetType(Decimal))
            Me.AddColumn("RequestIn2", GetType(Decimal))
            Me.AddColumn("RequestOut", GetType(Decimal))
            Me.AddColumn("RequestOut2", GetType(Decimal))
            Me.AddColumn("RequestRem", GetType(Decimal))
            Me.AddColumn("RequestRem2", GetType(Decimal))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("Takhfif", GetType(Decimal))
            Me.AddColumn("TotalPrice", GetType(Decimal))
            Me.AddColumn("VDatePer", GetType(String))
            Me.AddColumn("VRequest", GetType(Decimal))
            Me.AddColumn("VUpdater", GetType(Long))
            Me.AddColumn("VUpdatername", GetType(String))
            Me.AddColumn("WarehouseID", GetType(Long))
            Me.AddColumn("WarehouseIDTo", GetType(Long))
            Me.AddColumn("VDate", GetType(Date))
            Me.AddColumn("WarehouseName", GetType(String))
            Me.AddColumn("WarehouseNo", GetType(Integer))
            Me.AddColumn("Date", GetType(Date))
        End Sub

        Public ReadOnly Property DatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DatePer")
            End Get
        End Property

        Public ReadOnly Property OtherTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OtherTitle")
            End Get
        End Property

        Public ReadOnly Property FactorFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorFee")
            End Get
        End Property

        Public ReadOnly Property FactorProfitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorProfit")
            End Get
        End Property

        Public ReadOnly Property DetailUserNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DetailUserNumber")
            End Get
        End Property

        Public ReadOnly Property RequestPayehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestPayeh")
            End Get
        End Property

        Public ReadOnly Property IsInOrOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsInOrOut")
            End Get
        End Property

        Public ReadOnly Property BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BackColor")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property DecreaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Decrease")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property DetailDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DetailDescription")
            End Get
        End Property

        Public ReadOnly Property DetailHamlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DetailHaml")
            End Get
        End Property

        Public ReadOnly Property DetailTakhfifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DetailTakhfif")
            End Get
        End Property

        Public ReadOnly Property DocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemID")
            End Get
        End Property

        Public ReadOnly Property ErrorTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ErrorText")
            End Get
        End Property

        Public ReadOnly Property FactorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorID")
            End Get
        End Property

        Public ReadOnly Property FactorNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorNum")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property InOrOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InOrOut")
            End Get
        End Property

        Public ReadOnly Property NetPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NetPrice")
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

        Public ReadOnly Property PersonTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTitle")
            End Get
        End Property

        Public ReadOnly Property PersonTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTotalID")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property RequestInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestIn")
            End Get
        End Property

        Public ReadOnly Property RequestIn2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestIn2")
            End Get
        End Property

        Public ReadOnly Property RequestOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestOut")
            End Get
        End Property

        Public ReadOnly Property RequestOut2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestOut2")
            End Get
        End Property

        Public ReadOnly Property RequestRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestRem")
            End Get
        End Property

        Public ReadOnly Property RequestRem2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestRem2")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property TakhfifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Takhfif")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public ReadOnly Property VDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VDatePer")
            End Get
        End Property

        Public ReadOnly Property VRequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VRequest")
            End Get
        End Property

        Public ReadOnly Property VUpdaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VUpdater")
            End Get
        End Property

        Public ReadOnly Property VUpdaternameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VUpdatername")
            End Get
        End Property

        Public ReadOnly Property WarehouseIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseID")
            End Get
        End Property

        Public ReadOnly Property WarehouseIDToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseIDTo")
            End Get
        End Property

        Public ReadOnly Property VDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VDate")
            End Get
        End Property

        Public ReadOnly Property WarehouseNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseName")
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

        Public Overloads Sub AddViwAccWarehouseRow(ByVal row As ViwAccWarehouseRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccWarehouseRow(ByVal DatePer As String, ByVal OtherTitle As String, ByVal FactorFee As Decimal, ByVal FactorProfit As Decimal, ByVal DetailUserNumber As Integer, ByVal RequestPayeh As Decimal, ByVal IsInOrOut As Integer, ByVal BackColor As Integer, ByVal Code As String, ByVal Decrease As Decimal, ByVal Description As String, ByVal DetailDescription As String, ByVal DetailHaml As Decimal, ByVal DetailTakhfif As Decimal, ByVal DocItemID As Long, ByVal ErrorText As String, ByVal FactorID As Long, ByVal FactorNum As Integer, ByVal ForeColor As Integer, ByVal ID As Long, ByVal InOrOut As Integer, ByVal NetPrice As Decimal, ByVal Number As Integer, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderTitle As String, ByVal OrderTotalID As Long, ByVal PersonControlID As Long, ByVal PersonDetailID1 As Long, ByVal PersonDetailID2 As Long, ByVal PersonTitle As String, ByVal PersonTotalID As Long, ByVal Request As Decimal, ByVal RequestIn As Decimal, ByVal RequestIn2 As Decimal, ByVal RequestOut As Decimal, ByVal RequestOut2 As Decimal, ByVal RequestRem As Decimal, ByVal RequestRem2 As Decimal, ByVal Selected As Boolean, ByVal Takhfif As Decimal, ByVal TotalPrice As Decimal, ByVal VDatePer As String, ByVal VRequest As Decimal, ByVal VUpdater As Long, ByVal VUpdatername As String, ByVal WarehouseID As Long, ByVal WarehouseIDTo As Long, ByVal WarehouseName As String, ByVal WarehouseNo As Integer, ByVal _Date As Date) As ViwAccWarehouseRow
            Return Me.AddRowValues(DatePer, OtherTitle, FactorFee, FactorProfit, DetailUserNumber, RequestPayeh, IsInOrOut, BackColor, Code, Decrease, Description, DetailDescription, DetailHaml, DetailTakhfif, DocItemID, ErrorText, FactorID, FactorNum, ForeColor, ID, InOrOut, NetPrice, Number, OrderControlID, OrderDetailID1, OrderDetailID2, OrderTitle, OrderTotalID, PersonControlID, PersonDetailID1, PersonDetailID2, PersonTitle, PersonTotalID, Request, RequestIn, RequestIn2, RequestOut, RequestOut2, RequestRem, RequestRem2, Selected, Takhfif, TotalPrice, VDatePer, VRequest, VUpdater, VUpdatername, WarehouseID, WarehouseIDTo, Nothing, WarehouseName, WarehouseNo, _Date)
        End Function

        Public Function NewViwAccWarehouseRow() As ViwAccWarehouseRow
            Return CType(Me.NewRow, ViwAccWarehouseRow)
        End Function

        Public Sub RemoveViwAccWarehouseRow(ByVal row As ViwAccWarehouseRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccWarehouseRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccWarehouse.
    '''</summary>
    Partial Public Class ViwAccWarehouseRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DatePer() As String
            Get
                Return Me.GetValue(Of String)("DatePer")
            End Get
            Set(ByVal value As String)
                Me("DatePer") = value
            End Set
        End Property

        Public Property OtherTitle() As String
            Get
                Return Me.GetValue(Of String)("OtherTitle")
            End Get
            Set(ByVal value As String)
                Me("OtherTitle") = value
            End Set
        End Property

        Public Property FactorFee() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("FactorFee")
            End Get
            Set(ByVal value As Decimal)
                Me("FactorFee") = value
            End Set
        End Property

        Public Property FactorProfit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("FactorProfit")
            End Get
            Set(ByVal value As Decimal)
                Me("FactorProfit") = value
            End Set
        End Property

        Public Property DetailUserNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("DetailUserNumber")
            End Get
            Set(ByVal value As Integer)
                Me("DetailUserNumber") = value
            End Set
        End Property

        Public Property RequestPayeh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestPayeh")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestPayeh") = value
            End Set
        End Property

        Public Property IsInOrOut() As Integer
            Get
                Return Me.GetValue(Of Integer)("IsInOrOut")
            End Get
            Set(ByVal value As Integer)
                Me("IsInOrOut") = value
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

        Public Property Code() As String
            Get
                Return Me.GetValue(Of String)("Code")
            End Get
            Set(ByVal value As String)
                Me("Code") = value
            End Set
        End Property

        Public Property Decrease() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Decrease")
            End Get
            Set(ByVal value As Decimal)
                Me("Decrease") = value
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

        Public Property DetailDescription() As String
            Get
                Return Me.GetValue(Of String)("DetailDescription")
            End Get
            Set(ByVal value As String)
                Me("DetailDescription") = value
            End Set
        End Property

        Public Property DetailHaml() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DetailHaml")
            End Get
            Set(ByVal value As Decimal)
                Me("DetailHaml") = value
            End Set
        End Property

        Public Property DetailTakhfif() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DetailTakhfif")
            End Get
            Set(ByVal value As Decimal)
                Me("DetailTakhfif") = value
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

        Public Property ErrorText() As String
            Get
                Return Me.GetValue(Of String)("ErrorText")
            End Get
            Set(ByVal value As String)
                Me("ErrorText") = value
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

        Public Property FactorNum() As Integer
            Get
                Return Me.GetValue(Of Integer)("FactorNum")
            End Get
            Set(ByVal value As Integer)
                Me("FactorNum") = value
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

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Property InOrOut() As Integer
            Get
                Return Me.GetValue(Of Integer)("InOrOut")
            End Get
            Set(ByVal value As Integer)
                Me("InOrOut") = value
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

        Public Property PersonTitle() As String
            Get
                Return Me.GetValue(Of String)("PersonTitle")
            End Get
            Set(ByVal value As String)
                Me("PersonTitle") = value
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

        Public Property Request() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Request")
            End Get
            Set(ByVal value As Decimal)
                Me("Request") = value
            End Set
        End Property

        Public Property RequestIn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestIn")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestIn") = value
            End Set
        End Property

        Public Property RequestIn2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestIn2")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestIn2") = value
            End Set
        End Property

        Public Property RequestOut() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestOut")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestOut") = value
            End Set
        End Property

        Public Property RequestOut2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestOut2")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestOut2") = value
            End Set
        End Property

        Public Property RequestRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestRem")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestRem") = value
            End Set
        End Property

        Public Property RequestRem2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestRem2")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestRem2") = value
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

        Public Property Takhfif() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Takhfif")
            End Get
            Set(ByVal value As Decimal)
                Me("Takhfif") = value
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

        Public Property VDatePer() As String
            Get
                Return Me.GetValue(Of String)("VDatePer")
            End Get
            Set(ByVal value As String)
                Me("VDatePer") = value
            End Set
        End Property

        Public Property VRequest() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("VRequest")
            End Get
            Set(ByVal value As Decimal)
                Me("VRequest") = value
            End Set
        End Property

        Public Property VUpdater() As Long
            Get
                Return Me.GetValue(Of Long)("VUpdater")
            End Get
            Set(ByVal value As Long)
                Me("VUpdater") = value
            End Set
        End Property

        Public Property VUpdatername() As String
            Get
                Return Me.GetValue(Of String)("VUpdatername")
            End Get
            Set(ByVal value As String)
                Me("VUpdatername") = value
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

        Public Property WarehouseIDTo() As Long
            Get
                Return Me.GetValue(Of Long)("WarehouseIDTo")
            End Get
            Set(ByVal value As Long)
                Me("WarehouseIDTo") = value
            End Set
        End Property

        Public Property VDate() As Date
            Get
                Return Me.GetValue(Of Date)("VDate")
            End Get
            Set(ByVal value As Date)
                Me("VDate") = value
            End Set
        End Property

        Public Property WarehouseName() As String
            Get
                Return Me.GetValue(Of String)("WarehouseName")
            End Get
            Set(ByVal value As String)
                Me("WarehouseName") = value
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

        Public Function IsDatePerNull() As Boolean
            Return Me.IsNull("DatePer")
        End Function

        Public Sub SetDatePerNull()
            Me("DatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOtherTitleNull() As Boolean
            Return Me.IsNull("OtherTitle")
        End Function

        Public Sub SetOtherTitleNull()
            Me("OtherTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFactorFeeNull() As Boolean
            Return Me.IsNull("FactorFee")
        End Function

        Public Sub SetFactorFeeNull()
            Me("FactorFee") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFactorProfitNull() As Boolean
            Return Me.IsNull("FactorProfit")
        End Function

        Public Sub SetFactorProfitNull()
            Me("FactorProfit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailUserNumberNull() As Boolean
            Return Me.IsNull("DetailUserNumber")
        End Function

        Public Sub SetDetailUserNumberNull()
            Me("DetailUserNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestPayehNull() As Boolean
            Return Me.IsNull("RequestPayeh")
        End Function

        Public Sub SetRequestPayehNull()
            Me("RequestPayeh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsInOrOutNull() As Boolean
            Return Me.IsNull("IsInOrOut")
        End Function

        Public Sub SetIsInOrOutNull()
            Me("IsInOrOut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull("BackColor")
        End Function

        Public Sub SetBackColorNull()
            Me("BackColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDecreaseNull() As Boolean
            Return Me.IsNull("Decrease")
        End Function

        Public Sub SetDecreaseNull()
            Me("Decrease") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailDescriptionNull() As Boolean
            Return Me.IsNull("DetailDescription")
        End Function

        Public Sub SetDetailDescriptionNull()
            Me("DetailDescription") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailHamlNull() As Boolean
            Return Me.IsNull("DetailHaml")
        End Function

        Public Sub SetDetailHamlNull()
            Me("DetailHaml") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailTakhfifNull() As Boolean
            Return Me.IsNull("DetailTakhfif")
        End Function

        Public Sub SetDetailTakhfifNull()
            Me("DetailTakhfif") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocItemIDNull() As Boolean
            Return Me.IsNull("DocItemID")
        End Function

        Public Sub SetDocItemIDNull()
            Me("DocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsErrorTextNull() As Boolean
            Return Me.IsNull("ErrorText")
        End Function

        Public Sub SetErrorTextNull()
            Me("ErrorText") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFactorIDNull() As Boolean
            Return Me.IsNull("FactorID")
        End Function

        Public Sub SetFactorIDNull()
            Me("FactorID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFactorNumNull() As Boolean
            Return Me.IsNull("FactorNum")
        End Function

        Public Sub SetFactorNumNull()
            Me("FactorNum") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInOrOutNull() As Boolean
            Return Me.IsNull("InOrOut")
        End Function

        Public Sub SetInOrOutNull()
            Me("InOrOut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNetPriceNull() As Boolean
            Return Me.IsNull("NetPrice")
        End Function

        Public Sub SetNetPriceNull()
            Me("NetPrice") = Global.System.Convert.DBNull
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

        Public Function IsPersonTitleNull() As Boolean
            Return Me.IsNull("PersonTitle")
        End Function

        Public Sub SetPersonTitleNull()
            Me("PersonTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonTotalIDNull() As Boolean
            Return Me.IsNull("PersonTotalID")
        End Function

        Public Sub SetPersonTotalIDNull()
            Me("PersonTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestInNull() As Boolean
            Return Me.IsNull("RequestIn")
        End Function

        Public Sub SetRequestInNull()
            Me("RequestIn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestIn2Null() As Boolean
            Return Me.IsNull("RequestIn2")
        End Function

        Public Sub SetRequestIn2Null()
            Me("RequestIn2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestOutNull() As Boolean
            Return Me.IsNull("RequestOut")
        End Function

        Public Sub SetRequestOutNull()
            Me("RequestOut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestOut2Null() As Boolean
            Return Me.IsNull("RequestOut2")
        End Function

        Public Sub SetRequestOut2Null()
            Me("RequestOut2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestRemNull() As Boolean
            Return Me.IsNull("RequestRem")
        End Function

        Public Sub SetRequestRemNull()
            Me("RequestRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestRem2Null() As Boolean
            Return Me.IsNull("RequestRem2")
        End Function

        Public Sub SetRequestRem2Null()
            Me("RequestRem2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTakhfifNull() As Boolean
            Return Me.IsNull("Takhfif")
        End Function

        Public Sub SetTakhfifNull()
            Me("Takhfif") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVDatePerNull() As Boolean
            Return Me.IsNull("VDatePer")
        End Function

        Public Sub SetVDatePerNull()
            Me("VDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVRequestNull() As Boolean
            Return Me.IsNull("VRequest")
        End Function

        Public Sub SetVRequestNull()
            Me("VRequest") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVUpdaterNull() As Boolean
            Return Me.IsNull("VUpdater")
        End Function

        Public Sub SetVUpdaterNull()
            Me("VUpdater") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVUpdaternameNull() As Boolean
            Return Me.IsNull("VUpdatername")
        End Function

        Public Sub SetVUpdaternameNull()
            Me("VUpdatername") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseIDNull() As Boolean
            Return Me.IsNull("WarehouseID")
        End Function

        Public Sub SetWarehouseIDNull()
            Me("WarehouseID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseIDToNull() As Boolean
            Return Me.IsNull("WarehouseIDTo")
        End Function

        Public Sub SetWarehouseIDToNull()
            Me("WarehouseIDTo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVDateNull() As Boolean
            Return Me.IsNull("VDate")
        End Function

        Public Sub SetVDateNull()
            Me("VDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseNameNull() As Boolean
            Return Me.IsNull("WarehouseName")
        End Function

        Public Sub SetWarehouseNameNull()
            Me("WarehouseName") = Global.System.Convert.DBNull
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
    '''The table ViwAccWarehouseInfo.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccWarehouseInfoDataTable
        Inherits AccDataTable(Of ViwAccWarehouseInfoRow)

        Public Sub New()
            MyBase.New("ViwAccWarehouseInfo")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("AccCode", GetType(String))
            Me.AddColumn("BarCode", GetType(String))
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("IranCode", GetType(String))
            Me.AddColumn("PriceSell", GetType(Decimal))
            Me.AddColumn("StandardCode", GetType(String))
            Me.AddColumn("Title", GetType(String))
        End Sub

        Public ReadOnly Property AccCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccCode")
            End Get
        End Property

        Public ReadOnly Property BarCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BarCode")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property IranCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IranCode")
            End Get
        End Property

        Public ReadOnly Property PriceSellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PriceSell")
            End Get
        End Property

        Public ReadOnly Property StandardCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("StandardCode")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public Overloads Sub AddViwAccWarehouseInfoRow(ByVal row As ViwAccWarehouseInfoRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccWarehouseInfoRow(ByVal AccCode As String, ByVal BarCode As String, ByVal ID As Long, ByVal IranCode As String, ByVal PriceSell As Decimal, ByVal StandardCode As String, ByVal Title As String) As ViwAccWarehouseInfoRow
            Return Me.AddRowValues(AccCode, BarCode, ID, IranCode, PriceSell, StandardCode, Title)
        End Function

        Public Function NewViwAccWarehouseInfoRow() As ViwAccWarehouseInfoRow
            Return CType(Me.NewRow, ViwAccWarehouseInfoRow)
        End Function

        Public Sub RemoveViwAccWarehouseInfoRow(ByVal row As ViwAccWarehouseInfoRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccWarehouseInfoRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccWarehouseInfo.
    '''</summary>
    Partial Public Class ViwAccWarehouseInfoRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property AccCode() As String
            Get
                Return Me.GetValue(Of String)("AccCode")
            End Get
            Set(ByVal value As String)
                Me("AccCode") = value
            End Set
        End Property

        Public Property BarCode() As String
            Get
                Return Me.GetValue(Of String)("BarCode")
            End Get
            Set(ByVal value As String)
                Me("BarCode") = value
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

        Public Property IranCode() As String
            Get
                Return Me.GetValue(Of String)("IranCode")
            End Get
            Set(ByVal value As String)
                Me("IranCode") = value
            End Set
        End Property

        Public Property PriceSell() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PriceSell")
            End Get
            Set(ByVal value As Decimal)
                Me("PriceSell") = value
            End Set
        End Property

        Public Property StandardCode() As String
            Get
                Return Me.GetValue(Of String)("StandardCode")
            End Get
            Set(ByVal value As String)
                Me("StandardCode") = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return Me.GetValue(Of String)("Title")
            End Get
            Set(ByVal value As String)
                Me("Title") = value
            End Set
        End Property

        Public Function IsAccCodeNull() As Boolean
            Return Me.IsNull("AccCode")
        End Function

        Public Sub SetAccCodeNull()
            Me("AccCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBarCodeNull() As Boolean
            Return Me.IsNull("BarCode")
        End Function

        Public Sub SetBarCodeNull()
            Me("BarCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIranCodeNull() As Boolean
            Return Me.IsNull("IranCode")
        End Function

        Public Sub SetIranCodeNull()
            Me("IranCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPriceSellNull() As Boolean
            Return Me.IsNull("PriceSell")
        End Function

        Public Sub SetPriceSellNull()
            Me("PriceSell") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStandardCodeNull() As Boolean
            Return Me.IsNull("StandardCode")
        End Function

        Public Sub SetStandardCodeNull()
            Me("StandardCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table ViwAccWarehouseRem.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwAccWarehouseRemDataTable
        Inherits AccDataTable(Of ViwAccWarehouseRemRow)

        Public Sub New()
            MyBase.New("ViwAccWarehouseRem")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("DeliveryValue", GetType(Decimal))
            Me.AddColumn("RequestIn", GetType(Decimal))
            Me.AddColumn("RequestOut", GetType(Decimal))
            Me.AddColumn("WareRem", GetType(Decimal))
            Me.AddColumn("DeliveryRem", GetType(Decimal))
            Me.AddColumn("Diff", GetType(Decimal))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderTitle", GetType(String))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("RequestRem", GetType(Decimal))
            Me.AddColumn("TotalDiff", GetType(Decimal))
            Me.AddColumn("WarehouseName", GetType(String))
            Me.AddColumn("WarehouseNo", GetType(Integer))
        End Sub

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property DeliveryValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DeliveryValue")
            End Get
        End Property

        Public ReadOnly Property RequestInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestIn")
            End Get
        End Property

        Public ReadOnly Property RequestOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestOut")
            End Get
        End Property

        Public ReadOnly Property WareRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareRem")
            End Get
        End Property

        Public ReadOnly Property DeliveryRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DeliveryRem")
            End Get
        End Property

        Public ReadOnly Property DiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Diff")
            End Get
        End Property

        Public ReadOnly Property BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BackColor")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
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

        Public ReadOnly Property RequestRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RequestRem")
            End Get
        End Property

        Public ReadOnly Property TotalDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalDiff")
            End Get
        End Property

        Public ReadOnly Property WarehouseNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseName")
            End Get
        End Property

        Public ReadOnly Property WarehouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseNo")
            End Get
        End Property

        Public Overloads Sub AddViwAccWarehouseRemRow(ByVal row As ViwAccWarehouseRemRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccWarehouseRemRow(ByVal Selected As Boolean, ByVal Request As Decimal, ByVal DeliveryValue As Decimal, ByVal RequestIn As Decimal, ByVal RequestOut As Decimal, ByVal WareRem As Decimal, ByVal DeliveryRem As Decimal, ByVal Diff As Decimal, ByVal BackColor As Integer, ByVal ForeColor As Integer, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderTitle As String, ByVal OrderTotalID As Long, ByVal RequestRem As Decimal, ByVal TotalDiff As Decimal, ByVal WarehouseName As String, ByVal WarehouseNo As Integer) As ViwAccWarehouseRemRow
            Return Me.AddRowValues(Selected, Request, DeliveryValue, RequestIn, RequestOut, WareRem, DeliveryRem, Diff, BackColor, ForeColor, OrderControlID, OrderDetailID1, OrderDetailID2, OrderTitle, OrderTotalID, RequestRem, TotalDiff, WarehouseName, WarehouseNo)
        End Function

        Public Function NewViwAccWarehouseRemRow() As ViwAccWarehouseRemRow
            Return CType(Me.NewRow, ViwAccWarehouseRemRow)
        End Function

        Public Sub RemoveViwAccWarehouseRemRow(ByVal row As ViwAccWarehouseRemRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwAccWarehouseRemRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwAccWarehouseRem.
    '''</summary>
    Partial Public Class ViwAccWarehouseRemRow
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

        Public Property Request() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Request")
            End Get
            Set(ByVal value As Decimal)
                Me("Request") = value
            End Set
        End Property

        Public Property DeliveryValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DeliveryValue")
            End Get
            Set(ByVal value As Decimal)
                Me("DeliveryValue") = value
            End Set
        End Property

        Public Property RequestIn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestIn")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestIn") = value
            End Set
        End Property

        Public Property RequestOut() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestOut")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestOut") = value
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

        Public Property DeliveryRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DeliveryRem")
            End Get
            Set(ByVal value As Decimal)
                Me("DeliveryRem") = value
            End Set
        End Property

        Public Property Diff() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Diff")
            End Get
            Set(ByVal value As Decimal)
                Me("Diff") = value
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

        Public Property ForeColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("ForeColor")
            End Get
            Set(ByVal value As Integer)
                Me("ForeColor") = value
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

        Public Property RequestRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RequestRem")
            End Get
            Set(ByVal value As Decimal)
                Me("RequestRem") = value
            End Set
        End Property

        Public Property TotalDiff() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalDiff")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalDiff") = value
            End Set
        End Property

        Public Property WarehouseName() As String
            Get
                Return Me.GetValue(Of String)("WarehouseName")
            End Get
            Set(ByVal value As String)
                Me("WarehouseName") = value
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

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDeliveryValueNull() As Boolean
            Return Me.IsNull("DeliveryValue")
        End Function

        Public Sub SetDeliveryValueNull()
            Me("DeliveryValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestInNull() As Boolean
            Return Me.IsNull("RequestIn")
        End Function

        Public Sub SetRequestInNull()
            Me("RequestIn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestOutNull() As Boolean
            Return Me.IsNull("RequestOut")
        End Function

        Public Sub SetRequestOutNull()
            Me("RequestOut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWareRemNull() As Boolean
            Return Me.IsNull("WareRem")
        End Function

        Public Sub SetWareRemNull()
            Me("WareRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDeliveryRemNull() As Boolean
            Return Me.IsNull("DeliveryRem")
        End Function

        Public Sub SetDeliveryRemNull()
            Me("DeliveryRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiffNull() As Boolean
            Return Me.IsNull("Diff")
        End Function

        Public Sub SetDiffNull()
            Me("Diff") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull("BackColor")
        End Function

        Public Sub SetBackColorNull()
            Me("BackColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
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

        Public Function IsRequestRemNull() As Boolean
            Return Me.IsNull("RequestRem")
        End Function

        Public Sub SetRequestRemNull()
            Me("RequestRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalDiffNull() As Boolean
            Return Me.IsNull("TotalDiff")
        End Function

        Public Sub SetTotalDiffNull()
            Me("TotalDiff") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseNameNull() As Boolean
            Return Me.IsNull("WarehouseName")
        End Function

        Public Sub SetWarehouseNameNull()
            Me("WarehouseName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseNoNull() As Boolean
            Return Me.IsNull("WarehouseNo")
        End Function

        Public Sub SetWarehouseNoNull()
            Me("WarehouseNo") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table ViwSellAndBuyForm1Document.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwSellAndBuyForm1DocumentDataTable
        Inherits AccDataTable(Of ViwSellAndBuyForm1DocumentRow)

        Public Sub New()
            MyBase.New("ViwSellAndBuyForm1Document")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("DocControlID", GetType(Long))
            Me.AddColumn("DocDate", GetType(Date))
            Me.AddColumn("DocDetailID1", GetType(Long))
            Me.AddColumn("DocDetailID2", GetType(Long))
            Me.AddColumn("DocTotalID", GetType(Long))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("Price", GetType(Decimal))
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("Unit2", GetType(Decimal))
            Me.AddColumn("UnitName", GetType(String))
            Me.AddColumn("UnitName2", GetType(String))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("Value", GetType(Decimal))
            Me.AddColumn("Value2", GetType(Decimal))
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

        Public ReadOnly Property DocControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocControlID")
            End Get
        End Property

        Public ReadOnly Property DocDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDate")
            End Get
        End Property

        Public ReadOnly Property DocDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDetailID1")
            End Get
        End Property

        Public ReadOnly Property DocDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDetailID2")
            End Get
        End Property

        Public ReadOnly Property DocTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocTotalID")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Price")
            End Get
        End Property

        Public ReadOnly Property TotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalID")
            End Get
        End Property

        Public ReadOnly Property Unit2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Unit2")
            End Get
        End Property

        Public ReadOnly Property UnitNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitName")
            End Get
        End Property

        Public ReadOnly Property UnitName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitName2")
            End Get
        End Property

        Public ReadOnly Property UpdaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Updater")
            End Get
        End Property

        Public ReadOnly Property ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value")
            End Get
        End Property

        Public ReadOnly Property Value2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value2")
            End Get
        End Property

        Public Overloads Sub AddViwSellAndBuyForm1DocumentRow(ByVal row As ViwSellAndBuyForm1DocumentRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwSellAndBuyForm1DocumentRow(ByVal ControlID As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal DocControlID As Long, ByVal DocDate As Date, ByVal DocDetailID1 As Long, ByVal DocDetailID2 As Long, ByVal DocTotalID As Long, ByVal Number As Integer, ByVal Price As Decimal, ByVal TotalID As Long, ByVal Unit2 As Decimal, ByVal UnitName As String, ByVal UnitName2 As String, ByVal Updater As Long, ByVal Value As Decimal, ByVal Value2 As Decimal) As ViwSellAndBuyForm1DocumentRow
            Return Me.AddRowValues(ControlID, Credit, Debit, DetailID1, DetailID2, DocControlID, DocDate, DocDetailID1, DocDetailID2, DocTotalID, Number, Price, TotalID, Unit2, UnitName, UnitName2, Updater, Value, Value2)
        End Function

        Public Function NewViwSellAndBuyForm1DocumentRow() As ViwSellAndBuyForm1DocumentRow
            Return CType(Me.NewRow, ViwSellAndBuyForm1DocumentRow)
        End Function

        Public Sub RemoveViwSellAndBuyForm1DocumentRow(ByVal row As ViwSellAndBuyForm1DocumentRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwSellAndBuyForm1DocumentRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwSellAndBuyForm1Document.
    '''</summary>
    Partial Public Class ViwSellAndBuyForm1DocumentRow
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

        Public Property DocControlID() As Long
            Get
                Return Me.GetValue(Of Long)("DocControlID")
            End Get
            Set(ByVal value As Long)
                Me("DocControlID") = value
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

        Public Property DocDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("DocDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("DocDetailID1") = value
            End Set
        End Property

        Public Property DocDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("DocDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("DocDetailID2") = value
            End Set
        End Property

        Public Property DocTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("DocTotalID")
            End Get
            Set(ByVal value As Long)
                Me("DocTotalID") = value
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

        Public Property Price() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Price")
            End Get
            Set(ByVal value As Decimal)
                Me("Price") = value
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

        Public Property Unit2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Unit2")
            End Get
            Set(ByVal value As Decimal)
                Me("Unit2") = value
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

        Public Property UnitName2() As String
            Get
                Return Me.GetValue(Of String)("UnitName2")
            End Get
            Set(ByVal value As String)
                Me("UnitName2") = value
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

        Public Property Value() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Value")
            End Get
            Set(ByVal value As Decimal)
                Me("Value") = value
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

        Public Function IsDocControlIDNull() As Boolean
            Return Me.IsNull("DocControlID")
        End Function

        Public Sub SetDocControlIDNull()
            Me("DocControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDateNull() As Boolean
            Return Me.IsNull("DocDate")
        End Function

        Public Sub SetDocDateNull()
            Me("DocDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDetailID1Null() As Boolean
            Return Me.IsNull("DocDetailID1")
        End Function

        Public Sub SetDocDetailID1Null()
            Me("DocDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDetailID2Null() As Boolean
            Return Me.IsNull("DocDetailID2")
        End Function

        Public Sub SetDocDetailID2Null()
            Me("DocDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocTotalIDNull() As Boolean
            Return Me.IsNull("DocTotalID")
        End Function

        Public Sub SetDocTotalIDNull()
            Me("DocTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPriceNull() As Boolean
            Return Me.IsNull("Price")
        End Function

        Public Sub SetPriceNull()
            Me("Price") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalIDNull() As Boolean
            Return Me.IsNull("TotalID")
        End Function

        Public Sub SetTotalIDNull()
            Me("TotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnit2Null() As Boolean
            Return Me.IsNull("Unit2")
        End Function

        Public Sub SetUnit2Null()
            Me("Unit2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNameNull() As Boolean
            Return Me.IsNull("UnitName")
        End Function

        Public Sub SetUnitNameNull()
            Me("UnitName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitName2Null() As Boolean
            Return Me.IsNull("UnitName2")
        End Function

        Public Sub SetUnitName2Null()
            Me("UnitName2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNull() As Boolean
            Return Me.IsNull("Updater")
        End Function

        Public Sub SetUpdaterNull()
            Me("Updater") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValueNull() As Boolean
            Return Me.IsNull("Value")
        End Function

        Public Sub SetValueNull()
            Me("Value") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue2Null() As Boolean
            Return Me.IsNull("Value2")
        End Function

        Public Sub SetValue2Null()
            Me("Value2") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table ViwSellFactorDetail.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwSellFactorDetailDataTable
        Inherits AccDataTable(Of ViwSellFactorDetailRow)

        Public Sub New()
            MyBase.New("ViwSellFactorDetail")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("TrucksDocHeaderID", GetType(Long))
            Me.AddColumn("TrucksDocItemID", GetType(Long))
            Me.AddColumn("BuyTime", GetType(Integer))
            Me.AddColumn("BuyType", GetType(Integer))
            Me.AddColumn("BuyerControlID", GetType(Long))
            Me.AddColumn("BuyerDetailID1", GetType(Long))
            Me.AddColumn("BuyerDetailID2", GetType(Long))
            Me.AddColumn("BuyerTotalID", GetType(Long))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("ReportDate", GetType(Date))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("SellTime", GetType(Integer))
            Me.AddColumn("SellType", GetType(Integer))
            Me.AddColumn("SellerControlID", GetType(Long))
            Me.AddColumn("SellerDetailID1", GetType(Long))
            Me.AddColumn("SellerDetailID2", GetType(Long))
            Me.AddColumn("SellerTotalID", GetType(Long))
            Me.AddColumn("TruckNo", GetType(String))
            Me.AddColumn("TrucksID", GetType(Long))
        End Sub

        Public ReadOnly Property DocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemID")
            End Get
        End Property

        Public ReadOnly Property TrucksDocHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TrucksDocHeaderID")
            End Get
        End Property

        Public ReadOnly Property TrucksDocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TrucksDocItemID")
            End Get
        End Property

        Public ReadOnly Property BuyTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyTime")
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

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
            End Get
        End Property

        Public ReadOnly Property ReportDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReportDate")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property SellTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellTime")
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

        Public ReadOnly Property TruckNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckNo")
            End Get
        End Property

        Public ReadOnly Property TrucksIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TrucksID")
            End Get
        End Property

        Public Overloads Sub AddViwSellFactorDetailRow(ByVal row As ViwSellFactorDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwSellFactorDetailRow(ByVal DocItemID As Long, ByVal TrucksDocHeaderID As Long, ByVal TrucksDocItemID As Long, ByVal BuyTime As Integer, ByVal BuyType As Integer, ByVal BuyerControlID As Long, ByVal BuyerDetailID1 As Long, ByVal BuyerDetailID2 As Long, ByVal BuyerTotalID As Long, ByVal Flags As Integer, ByVal ReportDate As Date, ByVal Selected As Boolean, ByVal SellTime As Integer, ByVal SellType As Integer, ByVal SellerControlID As Long, ByVal SellerDetailID1 As Long, ByVal SellerDetailID2 As Long, ByVal SellerTotalID As Long, ByVal TruckNo As String, ByVal TrucksID As Long) As ViwSellFactorDetailRow
            Return Me.AddRowValues(DocItemID, TrucksDocHeaderID, TrucksDocItemID, BuyTime, BuyType, BuyerControlID, BuyerDetailID1, BuyerDetailID2, BuyerTotalID, Flags, ReportDate, Selected, SellTime, SellType, SellerControlID, SellerDetailID1, SellerDetailID2, SellerTotalID, TruckNo, TrucksID)
        End Function

        Public Function NewViwSellFactorDetailRow() As ViwSellFactorDetailRow
            Return CType(Me.NewRow, ViwSellFactorDetailRow)
        End Function

        Public Sub RemoveViwSellFactorDetailRow(ByVal row As ViwSellFactorDetailRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwSellFactorDetailRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwSellFactorDetail.
    '''</summary>
    Partial Public Class ViwSellFactorDetailRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("DocItemID")
            End Get
            Set(ByVal value As Long)
                Me("DocItemID") = value
            End Set
        End Property

        Public Property TrucksDocHeaderID() As Long
            Get
                Return Me.GetValue(Of Long)("TrucksDocHeaderID")
            End Get
            Set(ByVal value As Long)
                Me("TrucksDocHeaderID") = value
            End Set
        End Property

        Public Property TrucksDocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("TrucksDocItemID")
            End Get
            Set(ByVal value As Long)
                Me("TrucksDocItemID") = value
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

        Public Property Flags() As Integer
            Get
                Return Me.GetValue(Of Integer)("Flags")
            End Get
            Set(ByVal value As Integer)
                Me("Flags") = value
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

        Public Property Selected() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Selected")
            End Get
            Set(ByVal value As Boolean)
                Me("Selected") = value
            End Set
        End Property

        Public Property SellTime() As Integer
            Get
                Return Me.GetValue(Of Integer)("SellTime")
            End Get
            Set(ByVal value As Integer)
                Me("SellTime") = value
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

        Public Property TruckNo() As String
            Get
                Return Me.GetValue(Of String)("TruckNo")
            End Get
            Set(ByVal value As String)
                Me("TruckNo") = value
            End Set
        End Property

        Public Property TrucksID() As Long
            Get
                Return Me.GetValue(Of Long)("TrucksID")
            End Get
            Set(ByVal value As Long)
                Me("TrucksID") = value
            End Set
        End Property

        Public Function IsDocItemIDNull() As Boolean
            Return Me.IsNull("DocItemID")
        End Function

        Public Sub SetDocItemIDNull()
            Me("DocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTrucksDocHeaderIDNull() As Boolean
            Return Me.IsNull("TrucksDocHeaderID")
        End Function

        Public Sub SetTrucksDocHeaderIDNull()
            Me("TrucksDocHeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTrucksDocItemIDNull() As Boolean
            Return Me.IsNull("TrucksDocItemID")
        End Function

        Public Sub SetTrucksDocItemIDNull()
            Me("TrucksDocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTimeNull() As Boolean
            Return Me.IsNull("BuyTime")
        End Function

        Public Sub SetBuyTimeNull()
            Me("BuyTime") = Global.System.Convert.DBNull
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

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReportDateNull() As Boolean
            Return Me.IsNull("ReportDate")
        End Function

        Public Sub SetReportDateNull()
            Me("ReportDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellTimeNull() As Boolean
            Return Me.IsNull("SellTime")
        End Function

        Public Sub SetSellTimeNull()
            Me("SellTime") = Global.System.Convert.DBNull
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

        Public Function IsTruckNoNull() As Boolean
            Return Me.IsNull("TruckNo")
        End Function

        Public Sub SetTruckNoNull()
            Me("TruckNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTrucksIDNull() As Boolean
            Return Me.IsNull("TrucksID")
        End Function

        Public Sub SetTrucksIDNull()
            Me("TrucksID") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table ViwWareCount.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwWareCountDataTable
        Inherits AccDataTable(Of ViwWareCountRow)

        Public Sub New()
            MyBase.New("ViwWareCount")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("AccID", GetType(Long))
            Me.AddColumn("Count1", GetType(Decimal))
            Me.AddColumn("Count2", GetType(Decimal))
            Me.AddColumn("Count3", GetType(Decimal))
            Me.AddColumn("Type", GetType(Long))
            Me.AddColumn("Price1", GetType(Decimal))
            Me.AddColumn("Price2", GetType(Decimal))
            Me.AddColumn("Price3", GetType(Decimal))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("CountDate", GetType(Date))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("BarCode", GetType(String))
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("UnitName", GetType(String))
            Me.AddColumn("Price", GetType(Decimal))
            Me.AddColumn("PriceSell", GetType(Decimal))
            Me.AddColumn("StoreTitle", GetType(String))
            Me.AddColumn("Value", GetType(Decimal))
        End Sub

        Public ReadOnly Property TotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalID")
            End Get
        End Property

        Public ReadOnly Property ControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlID")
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

        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccID")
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

        Public ReadOnly Property Count3Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Count3")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property Price1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Price1")
            End Get
        End Property

        Public ReadOnly Property Price2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Price2")
            End Get
        End Property

        Public ReadOnly Property Price3Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Price3")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property CountDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CountDate")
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

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property BarCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BarCode")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property UnitNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitName")
            End Get
        End Property

        Public ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Price")
            End Get
        End Property

        Public ReadOnly Property PriceSellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PriceSell")
            End Get
        End Property

        Public ReadOnly Property StoreTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("StoreTitle")
            End Get
        End Property

        Public ReadOnly Property ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value")
            End Get
        End Property

        Public Overloads Sub AddViwWareCountRow(ByVal row As ViwWareCountRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwWareCountRow(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal AccID As Long, ByVal Count1 As Decimal, ByVal Count2 As Decimal, ByVal Count3 As Decimal, ByVal Type As Long, ByVal Price1 As Decimal, ByVal Price2 As Decimal, ByVal Price3 As Decimal, ByVal Title As String, ByVal CountDate As Date, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal Description As String, ByVal BarCode As String, ByVal Code As String, ByVal UnitName As String, ByVal Price As Decimal, ByVal PriceSell As Decimal, ByVal StoreTitle As String, ByVal Value As Decimal) As ViwWareCountRow
            Return Me.AddRowValues(TotalID, ControlID, DetailID1, DetailID2, AccID, Count1, Count2, Count3, Type, Price1, Price2, Price3, Title, CountDate, UpdateDate, Updater, Description, BarCode, Code, UnitName, Price, PriceSell, StoreTitle, Value)
        End Function

        Public Function NewViwWareCountRow() As ViwWareCountRow
            Return CType(Me.NewRow, ViwWareCountRow)
        End Function

        Public Sub RemoveViwWareCountRow(ByVal row As ViwWareCountRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwWareCountRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwWareCount.
    '''</summary>
    Partial Public Class ViwWareCountRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TotalID() As Long
            Get
                Return Me.GetValue(Of Long)("TotalID")
            End Get
            Set(ByVal value As Long)
                Me("TotalID") = value
            End Set
        End Property

        Public Property ControlID() As Long
            Get
                Return Me.GetValue(Of Long)("ControlID")
            End Get
            Set(ByVal value As Long)
                Me("ControlID") = value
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

        Public Property AccID() As Long
            Get
                Return Me.GetValue(Of Long)("AccID")
            End Get
            Set(ByVal value As Long)
                Me("AccID") = value
            End Set
        End Property

        Public Property Count1() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Count1")
            End Get
            Set(ByVal value As Decimal)
                Me("Count1") = value
            End Set
        End Property

        Public Property Count2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Count2")
            End Get
            Set(ByVal value As Decimal)
                Me("Count2") = value
            End Set
        End Property

        Public Property Count3() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Count3")
            End Get
            Set(ByVal value As Decimal)
                Me("Count3") = value
            End Set
        End Property

        Public Property Type() As Long
            Get
                Return Me.GetValue(Of Long)("Type")
            End Get
            Set(ByVal value As Long)
                Me("Type") = value
            End Set
        End Property

        Public Property Price1() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Price1")
            End Get
            Set(ByVal value As Decimal)
                Me("Price1") = value
            End Set
        End Property

        Public Property Price2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Price2")
            End Get
            Set(ByVal value As Decimal)
                Me("Price2") = value
            End Set
        End Property

        Public Property Price3() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Price3")
            End Get
            Set(ByVal value As Decimal)
                Me("Price3") = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return Me.GetValue(Of String)("Title")
            End Get
            Set(ByVal value As String)
                Me("Title") = value
            End Set
        End Property

        Public Property CountDate() As Date
            Get
                Return Me.GetValue(Of Date)("CountDate")
            End Get
            Set(ByVal value As Date)
                Me("CountDate") = value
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

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property

        Public Property BarCode() As String
            Get
                Return Me.GetValue(Of String)("BarCode")
            End Get
            Set(ByVal value As String)
                Me("BarCode") = value
            End Set
        End Property

        Public Property Code() As String
            Get
                Return Me.GetValue(Of String)("Code")
            End Get
            Set(ByVal value As String)
                Me("Code") = value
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

        Public Property Price() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Price")
            End Get
            Set(ByVal value As Decimal)
                Me("Price") = value
            End Set
        End Property

        Public Property PriceSell() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PriceSell")
            End Get
            Set(ByVal value As Decimal)
                Me("PriceSell") = value
            End Set
        End Property

        Public Property StoreTitle() As String
            Get
                Return Me.GetValue(Of String)("StoreTitle")
            End Get
            Set(ByVal value As String)
                Me("StoreTitle") = value
            End Set
        End Property

        Public Property Value() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Value")
            End Get
            Set(ByVal value As Decimal)
                Me("Value") = value
            End Set
        End Property

        Public Function IsTotalIDNull() As Boolean
            Return Me.IsNull("TotalID")
        End Function

        Public Sub SetTotalIDNull()
            Me("TotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlIDNull() As Boolean
            Return Me.IsNull("ControlID")
        End Function

        Public Sub SetControlIDNull()
            Me("ControlID") = Global.System.Convert.DBNull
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

        Public Function IsAccIDNull() As Boolean
            Return Me.IsNull("AccID")
        End Function

        Public Sub SetAccIDNull()
            Me("AccID") = Global.System.Convert.DBNull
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

        Public Function IsCount3Null() As Boolean
            Return Me.IsNull("Count3")
        End Function

        Public Sub SetCount3Null()
            Me("Count3") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrice1Null() As Boolean
            Return Me.IsNull("Price1")
        End Function

        Public Sub SetPrice1Null()
            Me("Price1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrice2Null() As Boolean
            Return Me.IsNull("Price2")
        End Function

        Public Sub SetPrice2Null()
            Me("Price2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrice3Null() As Boolean
            Return Me.IsNull("Price3")
        End Function

        Public Sub SetPrice3Null()
            Me("Price3") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountDateNull() As Boolean
            Return Me.IsNull("CountDate")
        End Function

        Public Sub SetCountDateNull()
            Me("CountDate") = Global.System.Convert.DBNull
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

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBarCodeNull() As Boolean
            Return Me.IsNull("BarCode")
        End Function

        Public Sub SetBarCodeNull()
            Me("BarCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNameNull() As Boolean
            Return Me.IsNull("UnitName")
        End Function

        Public Sub SetUnitNameNull()
            Me("UnitName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPriceNull() As Boolean
            Return Me.IsNull("Price")
        End Function

        Public Sub SetPriceNull()
            Me("Price") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPriceSellNull() As Boolean
            Return Me.IsNull("PriceSell")
        End Function

        Public Sub SetPriceSellNull()
            Me("PriceSell") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStoreTitleNull() As Boolean
            Return Me.IsNull("StoreTitle")
        End Function

        Public Sub SetStoreTitleNull()
            Me("StoreTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValueNull() As Boolean
            Return Me.IsNull("Value")
        End Function

        Public Sub SetValueNull()
            Me("Value") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class

Namespace dsReports2TableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of ViwAccWarehouseInfo.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class ViwAccWarehouseInfoTableAdapter
        Inherits AccTableAdapter

        Public Sub New()
            MyBase.New("ViwAccWarehouseInfo", "SELECT AccCode, BarCode, ID, IranCode, PriceSell, StandardCode, Title FROM ViwAccWarehouseInfo")
        End Sub

        Public Overloads Overridable Function Fill(ByVal dataTable As dsReports2.ViwAccWarehouseInfoDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function

        Public Overloads Overridable Function GetData() As dsReports2.ViwAccWarehouseInfoDataTable
            Dim dataTable As New dsReports2.ViwAccWarehouseInfoDataTable()
            Me.FillTable(dataTable)
            Return dataTable
        End Function

    End Class

End Namespace
