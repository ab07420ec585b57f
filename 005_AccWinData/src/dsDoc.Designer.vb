Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsDoc.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsDoc")>  _
Partial Public Class dsDoc
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsDoc")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New AccChequeFreeDataTable())
        Me.Tables.Add(New AccChequeInOwnerDataTable())
        Me.Tables.Add(New AccChequeOutDebitDataTable())
        Me.Tables.Add(New AccChequeReceiptItemDataTable())
        Me.Tables.Add(New AccPaiedForDataTable())
        Me.Tables.Add(New viwCashInOutListDataTable())
        Me.Tables.Add(New AccChequeAccountsDataTable())
        Me.Tables.Add(New AccChequeInDataTable())
        Me.Tables.Add(New AccChequeInCreditDataTable())
        Me.Tables.Add(New AccChequeInfoDataTable())
        Me.Tables.Add(New AccChequeOutDataTable())
        Me.Tables.Add(New AccChequeOutItemInfoDataTable())
        Me.Tables.Add(New AccChequeReceiptDataTable())
        Me.Tables.Add(New AccDocAttachDataTable())
        Me.Tables.Add(New AccDocHeaderDataTable())
        Me.Tables.Add(New AccDocItemDataTable())
        Me.Tables.Add(New AccSelAndBuyForm1DataTable())
        Me.Tables.Add(New AccSellFactorDataTable())
        Me.Tables.Add(New AccSellFactorAddressDataTable())
        Me.Tables.Add(New AccSellFactorShipDataTable())
        Me.Tables.Add(New AccSellFactorTrucksDataTable())
        Me.Tables.Add(New AccSellFactorTrucksViewDataTable())
        Me.Tables.Add(New AccValuesInDocsDataTable())
        Me.Tables.Add(New AccWarehouseDataTable())
        Me.Tables.Add(New AccWarehouseDeliveryDataTable())
        Me.Tables.Add(New AccWarehouseDetailsDataTable())
        Me.Tables.Add(New ChequeListDataTable())
        Me.Tables.Add(New ViwAccWarehouseDetailsDataTable())
        Me.Tables.Add(New viwPayaInOutListDataTable())
        Me.AddRelation("FK_AccDocHeader_AccDocItem", "AccDocHeader", "ID", "AccDocItem", "HeaderID", True)
        Me.AddRelation("AccDocItem_AccChequeIn", "AccDocItem", "ID", "AccChequeIn", "DocItemID")
        Me.AddRelation("AccDocItem_AccChequeIn1", "AccDocItem", "ID", "AccChequeIn", "CashDocItemID")
        Me.AddRelation("AccDocItem_AccChequeOut", "AccDocItem", "ID", "AccChequeOut", "DocItemID")
        Me.AddRelation("AccDocItem_AccChequeOutItemInfo_Cash", "AccDocItem", "ID", "AccChequeOutItemInfo", "CashDocItemID")
        Me.AddRelation("AccDocItem_AccChequeOutItemInfo_Return", "AccDocItem", "ID", "AccChequeOutItemInfo", "ReturnDocItemID")
        Me.AddRelation("FK_AccChequeOut_AccChequeOutItemInfo", "AccChequeOut", "ID", "AccChequeOutItemInfo", "ChequeOutID")
        Me.AddRelation("AccDocItem_AccSellFactorTrucks", "AccDocItem", "ID", "AccSellFactorTrucks", "DocItemID")
        Me.AddRelation("FK_AccSellFactor_AccSellFactorTrucks", "AccSellFactor", "ID", "AccSellFactorTrucks", "SellFactorID")
        Me.AddRelation("AccSellFactorTrucks_AccSellFactorTrucksView", "AccSellFactorTrucks", "ID", "AccSellFactorTrucksView", "ID")
        Me.AddRelation("FK_AccWarehouse_AccWarehouseDetails", "AccWarehouse", "ID", "AccWarehouseDetails", "WarehouseID")
        Me.AddRelation("AccDocItem_AccWarehouseDetails", "AccDocItem", "ID", "AccWarehouseDetails", "DocItemID")
        Me.AddRelation("AccDocItemAccWarehouseTakhfif", "AccDocItem", "ID", "AccWarehouse", "TakhfifDocItemID")
        Me.AddRelation("AccDocItemAccWarehouse1Haml", "AccDocItem", "ID", "AccWarehouse", "HamlDocItemID")
        Me.AddRelation("AccWarehouseDetails_ViwAccWarehouseDetails", "AccWarehouseDetails", "ID", "ViwAccWarehouseDetails", "ID")
        Me.AddRelation("ViwAccWarehouseDetails_AccWarehouseDetails", "ViwAccWarehouseDetails", "ID", "AccWarehouseDetails", "ID")
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeFree() As AccChequeFreeDataTable
        Get
            Return CType(Me.Tables("AccChequeFree"), AccChequeFreeDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeInOwner() As AccChequeInOwnerDataTable
        Get
            Return CType(Me.Tables("AccChequeInOwner"), AccChequeInOwnerDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeOutDebit() As AccChequeOutDebitDataTable
        Get
            Return CType(Me.Tables("AccChequeOutDebit"), AccChequeOutDebitDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeReceiptItem() As AccChequeReceiptItemDataTable
        Get
            Return CType(Me.Tables("AccChequeReceiptItem"), AccChequeReceiptItemDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccPaiedFor() As AccPaiedForDataTable
        Get
            Return CType(Me.Tables("AccPaiedFor"), AccPaiedForDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property viwCashInOutList() As viwCashInOutListDataTable
        Get
            Return CType(Me.Tables("viwCashInOutList"), viwCashInOutListDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeAccounts() As AccChequeAccountsDataTable
        Get
            Return CType(Me.Tables("AccChequeAccounts"), AccChequeAccountsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeIn() As AccChequeInDataTable
        Get
            Return CType(Me.Tables("AccChequeIn"), AccChequeInDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeInCredit() As AccChequeInCreditDataTable
        Get
            Return CType(Me.Tables("AccChequeInCredit"), AccChequeInCreditDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeInfo() As AccChequeInfoDataTable
        Get
            Return CType(Me.Tables("AccChequeInfo"), AccChequeInfoDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeOut() As AccChequeOutDataTable
        Get
            Return CType(Me.Tables("AccChequeOut"), AccChequeOutDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeOutItemInfo() As AccChequeOutItemInfoDataTable
        Get
            Return CType(Me.Tables("AccChequeOutItemInfo"), AccChequeOutItemInfoDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeReceipt() As AccChequeReceiptDataTable
        Get
            Return CType(Me.Tables("AccChequeReceipt"), AccChequeReceiptDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccDocAttach() As AccDocAttachDataTable
        Get
            Return CType(Me.Tables("AccDocAttach"), AccDocAttachDataTable)
        End Get
    End Property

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
    Public ReadOnly Property AccSelAndBuyForm1() As AccSelAndBuyForm1DataTable
        Get
            Return CType(Me.Tables("AccSelAndBuyForm1"), AccSelAndBuyForm1DataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccSellFactor() As AccSellFactorDataTable
        Get
            Return CType(Me.Tables("AccSellFactor"), AccSellFactorDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccSellFactorAddress() As AccSellFactorAddressDataTable
        Get
            Return CType(Me.Tables("AccSellFactorAddress"), AccSellFactorAddressDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccSellFactorShip() As AccSellFactorShipDataTable
        Get
            Return CType(Me.Tables("AccSellFactorShip"), AccSellFactorShipDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccSellFactorTrucks() As AccSellFactorTrucksDataTable
        Get
            Return CType(Me.Tables("AccSellFactorTrucks"), AccSellFactorTrucksDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccSellFactorTrucksView() As AccSellFactorTrucksViewDataTable
        Get
            Return CType(Me.Tables("AccSellFactorTrucksView"), AccSellFactorTrucksViewDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccValuesInDocs() As AccValuesInDocsDataTable
        Get
            Return CType(Me.Tables("AccValuesInDocs"), AccValuesInDocsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccWarehouse() As AccWarehouseDataTable
        Get
            Return CType(Me.Tables("AccWarehouse"), AccWarehouseDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccWarehouseDelivery() As AccWarehouseDeliveryDataTable
        Get
            Return CType(Me.Tables("AccWarehouseDelivery"), AccWarehouseDeliveryDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccWarehouseDetails() As AccWarehouseDetailsDataTable
        Get
            Return CType(Me.Tables("AccWarehouseDetails"), AccWarehouseDetailsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ChequeList() As ChequeListDataTable
        Get
            Return CType(Me.Tables("ChequeList"), ChequeListDataTable)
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
    Public ReadOnly Property viwPayaInOutList() As viwPayaInOutListDataTable
        Get
            Return CType(Me.Tables("viwPayaInOutList"), viwPayaInOutListDataTable)
        End Get
    End Property

    '''<summary>
    '''The table AccChequeFree.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeFreeDataTable
        Inherits AccDataTable(Of AccChequeFreeRow)

        Public Sub New()
            MyBase.New("AccChequeFree")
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

        Public Overloads Sub AddAccChequeFreeRow(ByVal row As AccChequeFreeRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeFreeRow() As AccChequeFreeRow
            Return Me.AddRowValues(Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeFreeRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeFreeRow() As AccChequeFreeRow
            Return CType(Me.NewRow, AccChequeFreeRow)
        End Function

        Public Sub RemoveAccChequeFreeRow(ByVal row As AccChequeFreeRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeFreeRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeFree.
    '''</summary>
    Partial Public Class AccChequeFreeRow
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
    '''The table AccChequeInOwner.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeInOwnerDataTable
        Inherits AccDataTable(Of AccChequeInOwnerRow)

        Public Sub New()
            MyBase.New("AccChequeInOwner")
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

        Public Overloads Sub AddAccChequeInOwnerRow(ByVal row As AccChequeInOwnerRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeInOwnerRow() As AccChequeInOwnerRow
            Return Me.AddRowValues(Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeInOwnerRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeInOwnerRow() As AccChequeInOwnerRow
            Return CType(Me.NewRow, AccChequeInOwnerRow)
        End Function

        Public Sub RemoveAccChequeInOwnerRow(ByVal row As AccChequeInOwnerRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeInOwnerRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeInOwner.
    '''</summary>
    Partial Public Class AccChequeInOwnerRow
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
    '''The table AccChequeOutDebit.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeOutDebitDataTable
        Inherits AccDataTable(Of AccChequeOutDebitRow)

        Public Sub New()
            MyBase.New("AccChequeOutDebit")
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

        Public Overloads Sub AddAccChequeOutDebitRow(ByVal row As AccChequeOutDebitRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeOutDebitRow() As AccChequeOutDebitRow
            Return Me.AddRowValues(Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeOutDebitRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeOutDebitRow() As AccChequeOutDebitRow
            Return CType(Me.NewRow, AccChequeOutDebitRow)
        End Function

        Public Sub RemoveAccChequeOutDebitRow(ByVal row As AccChequeOutDebitRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeOutDebitRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeOutDebit.
    '''</summary>
    Partial Public Class AccChequeOutDebitRow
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
    '''The table AccChequeReceiptItem.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeReceiptItemDataTable
        Inherits AccDataTable(Of AccChequeReceiptItemRow)

        Public Sub New()
            MyBase.New("AccChequeReceiptItem")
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

        Public Overloads Sub AddAccChequeReceiptItemRow(ByVal row As AccChequeReceiptItemRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeReceiptItemRow() As AccChequeReceiptItemRow
            Return Me.AddRowValues(Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeReceiptItemRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeReceiptItemRow() As AccChequeReceiptItemRow
            Return CType(Me.NewRow, AccChequeReceiptItemRow)
        End Function

        Public Sub RemoveAccChequeReceiptItemRow(ByVal row As AccChequeReceiptItemRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeReceiptItemRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeReceiptItem.
    '''</summary>
    Partial Public Class AccChequeReceiptItemRow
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
    '''The table AccPaiedFor.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccPaiedForDataTable
        Inherits AccDataTable(Of AccPaiedForRow)

        Public Sub New()
            MyBase.New("AccPaiedFor")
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

        Public Overloads Sub AddAccPaiedForRow(ByVal row As AccPaiedForRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccPaiedForRow() As AccPaiedForRow
            Return Me.AddRowValues(Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccPaiedForRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccPaiedForRow() As AccPaiedForRow
            Return CType(Me.NewRow, AccPaiedForRow)
        End Function

        Public Sub RemoveAccPaiedForRow(ByVal row As AccPaiedForRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccPaiedForRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccPaiedFor.
    '''</summary>
    Partial Public Class AccPaiedForRow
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
    '''The table viwCashInOutList.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class viwCashInOutListDataTable
        Inherits AccDataTable(Of viwCashInOutListRow)

        Public Sub New()
            MyBase.New("viwCashInOutList")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
        End Sub

        Public Overloads Sub AddviwCashInOutListRow(ByVal row As viwCashInOutListRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddviwCashInOutListRow() As viwCashInOutListRow
            Return Me.AddRowValues()
        End Function

        Public Function NewviwCashInOutListRow() As viwCashInOutListRow
            Return CType(Me.NewRow, viwCashInOutListRow)
        End Function

        Public Sub RemoveviwCashInOutListRow(ByVal row As viwCashInOutListRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New viwCashInOutListRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of viwCashInOutList.
    '''</summary>
    Partial Public Class viwCashInOutListRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

    End Class

    '''<summary>
    '''The table AccChequeAccounts.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeAccountsDataTable
        Inherits AccDataTable(Of AccChequeAccountsRow)

        Public Sub New()
            MyBase.New("AccChequeAccounts")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Integer))
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("ChequeValue", GetType(Decimal))
            Me.AddColumn("Type", GetType(Integer))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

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

        Public ReadOnly Property ChequeValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeValue")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public Overloads Sub AddAccChequeAccountsRow(ByVal row As AccChequeAccountsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeAccountsRow(ByVal ID As Integer, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal ChequeValue As Decimal, ByVal Type As Integer) As AccChequeAccountsRow
            Return Me.AddRowValues(ID, TotalID, ControlID, DetailID1, DetailID2, ChequeValue, Type)
        End Function

        Public Function FindByID(ByVal ID As Integer) As AccChequeAccountsRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeAccountsRow() As AccChequeAccountsRow
            Return CType(Me.NewRow, AccChequeAccountsRow)
        End Function

        Public Sub RemoveAccChequeAccountsRow(ByVal row As AccChequeAccountsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeAccountsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeAccounts.
    '''</summary>
    Partial Public Class AccChequeAccountsRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ID() As Integer
            Get
                Return Me.GetValue(Of Integer)("ID")
            End Get
            Set(ByVal value As Integer)
                Me("ID") = value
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

        Public Property ChequeValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeValue")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeValue") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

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

        Public Function IsChequeValueNull() As Boolean
            Return Me.IsNull("ChequeValue")
        End Function

        Public Sub SetChequeValueNull()
            Me("ChequeValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccChequeIn.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeInDataTable
        Inherits AccDataTable(Of AccChequeInRow)

        Public Sub New()
            MyBase.New("AccChequeIn")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("BankBranch", GetType(String))
            Me.AddColumn("BankName", GetType(String))
            Me.AddColumn("CashDate", GetType(Date))
            Me.AddColumn("CashDocItemID", GetType(Long))
            Me.AddColumn("CashItemRelationID", GetType(Integer))
            Me.AddColumn("ChequeDate", GetType(Date))
            Me.AddColumn("ChequeNo", GetType(Decimal))
            Me.AddColumn("ChequeValue", GetType(Decimal))
            Me.AddColumn("CreditControlID", GetType(Long))
            Me.AddColumn("CreditDetailID1", GetType(Long))
            Me.AddColumn("CreditDetailID2", GetType(Long))
            Me.AddColumn("CreditTotalID", GetType(Long))
            Me.AddColumn("DebitControlID", GetType(Long))
            Me.AddColumn("DebitDetailID1", GetType(Long))
            Me.AddColumn("DebitDetailID2", GetType(Long))
            Me.AddColumn("DebitTotalID", GetType(Long))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("DocItemRelationID", GetType(Integer))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("ReturnDocItemID", GetType(Long))
            Me.AddColumn("ReturnItemRelationID", GetType(Integer))
            Me.AddColumn("Status", GetType(Integer))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property BankBranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BankBranch")
            End Get
        End Property

        Public ReadOnly Property BankNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BankName")
            End Get
        End Property

        Public ReadOnly Property CashDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDate")
            End Get
        End Property

        Public ReadOnly Property CashDocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDocItemID")
            End Get
        End Property

        Public ReadOnly Property CashItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashItemRelationID")
            End Get
        End Property

        Public ReadOnly Property ChequeDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeDate")
            End Get
        End Property

        Public ReadOnly Property ChequeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeNo")
            End Get
        End Property

        Public ReadOnly Property ChequeValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeValue")
            End Get
        End Property

        Public ReadOnly Property CreditControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditControlID")
            End Get
        End Property

        Public ReadOnly Property CreditDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditDetailID1")
            End Get
        End Property

        Public ReadOnly Property CreditDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditDetailID2")
            End Get
        End Property

        Public ReadOnly Property CreditTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditTotalID")
            End Get
        End Property

        Public ReadOnly Property DebitControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitControlID")
            End Get
        End Property

        Public ReadOnly Property DebitDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitDetailID1")
            End Get
        End Property

        Public ReadOnly Property DebitDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitDetailID2")
            End Get
        End Property

        Public ReadOnly Property DebitTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitTotalID")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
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

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property ReturnDocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReturnDocItemID")
            End Get
        End Property

        Public ReadOnly Property ReturnItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReturnItemRelationID")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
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

        Public Overloads Sub AddAccChequeInRow(ByVal row As AccChequeInRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeInRow(ByVal BankBranch As String, ByVal BankName As String, ByVal CashDate As Date, ByVal CashDocItemID As Long, ByVal CashItemRelationID As Integer, ByVal ChequeDate As Date, ByVal ChequeNo As Decimal, ByVal ChequeValue As Decimal, ByVal CreditControlID As Long, ByVal CreditDetailID1 As Long, ByVal CreditDetailID2 As Long, ByVal CreditTotalID As Long, ByVal DebitControlID As Long, ByVal DebitDetailID1 As Long, ByVal DebitDetailID2 As Long, ByVal DebitTotalID As Long, ByVal Description As String, ByVal DocItemID As Long, ByVal DocItemRelationID As Integer, ByVal ReturnDocItemID As Long, ByVal ReturnItemRelationID As Integer, ByVal Status As Integer, ByVal UpdateDate As Date, ByVal Updater As Long) As AccChequeInRow
            Return Me.AddRowValues(BankBranch, BankName, CashDate, CashDocItemID, CashItemRelationID, ChequeDate, ChequeNo, ChequeValue, CreditControlID, CreditDetailID1, CreditDetailID2, CreditTotalID, DebitControlID, DebitDetailID1, DebitDetailID2, DebitTotalID, Description, DocItemID, DocItemRelationID, Nothing, ReturnDocItemID, ReturnItemRelationID, Status, UpdateDate, Updater)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeInRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeInRow() As AccChequeInRow
            Return CType(Me.NewRow, AccChequeInRow)
        End Function

        Public Sub RemoveAccChequeInRow(ByVal row As AccChequeInRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeInRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeIn.
    '''</summary>
    Partial Public Class AccChequeInRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property BankBranch() As String
            Get
                Return Me.GetValue(Of String)("BankBranch")
            End Get
            Set(ByVal value As String)
                Me("BankBranch") = value
            End Set
        End Property

        Public Property BankName() As String
            Get
                Return Me.GetValue(Of String)("BankName")
            End Get
            Set(ByVal value As String)
                Me("BankName") = value
            End Set
        End Property

        Public Property CashDate() As Date
            Get
                Return Me.GetValue(Of Date)("CashDate")
            End Get
            Set(ByVal value As Date)
                Me("CashDate") = value
            End Set
        End Property

        Public Property CashDocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("CashDocItemID")
            End Get
            Set(ByVal value As Long)
                Me("CashDocItemID") = value
            End Set
        End Property

        Public Property CashItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("CashItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("CashItemRelationID") = value
            End Set
        End Property

        Public Property ChequeDate() As Date
            Get
                Return Me.GetValue(Of Date)("ChequeDate")
            End Get
            Set(ByVal value As Date)
                Me("ChequeDate") = value
            End Set
        End Property

        Public Property ChequeNo() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeNo")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeNo") = value
            End Set
        End Property

        Public Property ChequeValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeValue")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeValue") = value
            End Set
        End Property

        Public Property CreditControlID() As Long
            Get
                Return Me.GetValue(Of Long)("CreditControlID")
            End Get
            Set(ByVal value As Long)
                Me("CreditControlID") = value
            End Set
        End Property

        Public Property CreditDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("CreditDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("CreditDetailID1") = value
            End Set
        End Property

        Public Property CreditDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("CreditDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("CreditDetailID2") = value
            End Set
        End Property

        Public Property CreditTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("CreditTotalID")
            End Get
            Set(ByVal value As Long)
                Me("CreditTotalID") = value
            End Set
        End Property

        Public Property DebitControlID() As Long
            Get
                Return Me.GetValue(Of Long)("DebitControlID")
            End Get
            Set(ByVal value As Long)
                Me("DebitControlID") = value
            End Set
        End Property

        Public Property DebitDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("DebitDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("DebitDetailID1") = value
            End Set
        End Property

        Public Property DebitDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("DebitDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("DebitDetailID2") = value
            End Set
        End Property

        Public Property DebitTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("DebitTotalID")
            End Get
            Set(ByVal value As Long)
                Me("DebitTotalID") = value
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

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Property ReturnDocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("ReturnDocItemID")
            End Get
            Set(ByVal value As Long)
                Me("ReturnDocItemID") = value
            End Set
        End Property

        Public Property ReturnItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("ReturnItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("ReturnItemRelationID") = value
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

        Public Function IsBankBranchNull() As Boolean
            Return Me.IsNull("BankBranch")
        End Function

        Public Sub SetBankBranchNull()
            Me("BankBranch") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBankNameNull() As Boolean
            Return Me.IsNull("BankName")
        End Function

        Public Sub SetBankNameNull()
            Me("BankName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashDateNull() As Boolean
            Return Me.IsNull("CashDate")
        End Function

        Public Sub SetCashDateNull()
            Me("CashDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashDocItemIDNull() As Boolean
            Return Me.IsNull("CashDocItemID")
        End Function

        Public Sub SetCashDocItemIDNull()
            Me("CashDocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashItemRelationIDNull() As Boolean
            Return Me.IsNull("CashItemRelationID")
        End Function

        Public Sub SetCashItemRelationIDNull()
            Me("CashItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeDateNull() As Boolean
            Return Me.IsNull("ChequeDate")
        End Function

        Public Sub SetChequeDateNull()
            Me("ChequeDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeNoNull() As Boolean
            Return Me.IsNull("ChequeNo")
        End Function

        Public Sub SetChequeNoNull()
            Me("ChequeNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeValueNull() As Boolean
            Return Me.IsNull("ChequeValue")
        End Function

        Public Sub SetChequeValueNull()
            Me("ChequeValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditControlIDNull() As Boolean
            Return Me.IsNull("CreditControlID")
        End Function

        Public Sub SetCreditControlIDNull()
            Me("CreditControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditDetailID1Null() As Boolean
            Return Me.IsNull("CreditDetailID1")
        End Function

        Public Sub SetCreditDetailID1Null()
            Me("CreditDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditDetailID2Null() As Boolean
            Return Me.IsNull("CreditDetailID2")
        End Function

        Public Sub SetCreditDetailID2Null()
            Me("CreditDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditTotalIDNull() As Boolean
            Return Me.IsNull("CreditTotalID")
        End Function

        Public Sub SetCreditTotalIDNull()
            Me("CreditTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitControlIDNull() As Boolean
            Return Me.IsNull("DebitControlID")
        End Function

        Public Sub SetDebitControlIDNull()
            Me("DebitControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitDetailID1Null() As Boolean
            Return Me.IsNull("DebitDetailID1")
        End Function

        Public Sub SetDebitDetailID1Null()
            Me("DebitDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitDetailID2Null() As Boolean
            Return Me.IsNull("DebitDetailID2")
        End Function

        Public Sub SetDebitDetailID2Null()
            Me("DebitDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitTotalIDNull() As Boolean
            Return Me.IsNull("DebitTotalID")
        End Function

        Public Sub SetDebitTotalIDNull()
            Me("DebitTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReturnDocItemIDNull() As Boolean
            Return Me.IsNull("ReturnDocItemID")
        End Function

        Public Sub SetReturnDocItemIDNull()
            Me("ReturnDocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReturnItemRelationIDNull() As Boolean
            Return Me.IsNull("ReturnItemRelationID")
        End Function

        Public Sub SetReturnItemRelationIDNull()
            Me("ReturnItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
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

        Public Property AccDocItemRowByAccDocItem_AccChequeIn() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItem_AccChequeIn")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItem_AccChequeIn")
            End Set
        End Property

        Public Property AccDocItemRowByAccDocItem_AccChequeIn1() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItem_AccChequeIn1")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItem_AccChequeIn1")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table AccChequeInCredit.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeInCreditDataTable
        Inherits AccDataTable(Of AccChequeInCreditRow)

        Public Sub New()
            MyBase.New("AccChequeInCredit")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ChequeInID", GetType(Long))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property ChequeInIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeInID")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public Overloads Sub AddAccChequeInCreditRow(ByVal row As AccChequeInCreditRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeInCreditRow(ByVal ChequeInID As Long) As AccChequeInCreditRow
            Return Me.AddRowValues(ChequeInID, Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeInCreditRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeInCreditRow() As AccChequeInCreditRow
            Return CType(Me.NewRow, AccChequeInCreditRow)
        End Function

        Public Sub RemoveAccChequeInCreditRow(ByVal row As AccChequeInCreditRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeInCreditRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeInCredit.
    '''</summary>
    Partial Public Class AccChequeInCreditRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ChequeInID() As Long
            Get
                Return Me.GetValue(Of Long)("ChequeInID")
            End Get
            Set(ByVal value As Long)
                Me("ChequeInID") = value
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

        Public Function IsChequeInIDNull() As Boolean
            Return Me.IsNull("ChequeInID")
        End Function

        Public Sub SetChequeInIDNull()
            Me("ChequeInID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccChequeInfo.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeInfoDataTable
        Inherits AccDataTable(Of AccChequeInfoRow)

        Public Sub New()
            MyBase.New("AccChequeInfo")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("IsComplete", GetType(Boolean))
            Me.AddColumn("NoFrom", GetType(Long))
            Me.AddColumn("NoTo", GetType(Long))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("TotalID", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property ControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlID")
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

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property IsCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsComplete")
            End Get
        End Property

        Public ReadOnly Property NoFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NoFrom")
            End Get
        End Property

        Public ReadOnly Property NoToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NoTo")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property TotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalID")
            End Get
        End Property

        Public Overloads Sub AddAccChequeInfoRow(ByVal row As AccChequeInfoRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeInfoRow(ByVal ControlID As Long, ByVal Description As String, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal IsComplete As Boolean, ByVal NoFrom As Long, ByVal NoTo As Long, ByVal Title As String, ByVal TotalID As Long) As AccChequeInfoRow
            Return Me.AddRowValues(ControlID, Description, DetailID1, DetailID2, Nothing, IsComplete, NoFrom, NoTo, Title, TotalID)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeInfoRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeInfoRow() As AccChequeInfoRow
            Return CType(Me.NewRow, AccChequeInfoRow)
        End Function

        Public Sub RemoveAccChequeInfoRow(ByVal row As AccChequeInfoRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeInfoRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeInfo.
    '''</summary>
    Partial Public Class AccChequeInfoRow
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

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Property IsComplete() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsComplete")
            End Get
            Set(ByVal value As Boolean)
                Me("IsComplete") = value
            End Set
        End Property

        Public Property NoFrom() As Long
            Get
                Return Me.GetValue(Of Long)("NoFrom")
            End Get
            Set(ByVal value As Long)
                Me("NoFrom") = value
            End Set
        End Property

        Public Property NoTo() As Long
            Get
                Return Me.GetValue(Of Long)("NoTo")
            End Get
            Set(ByVal value As Long)
                Me("NoTo") = value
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

        Public Property TotalID() As Long
            Get
                Return Me.GetValue(Of Long)("TotalID")
            End Get
            Set(ByVal value As Long)
                Me("TotalID") = value
            End Set
        End Property

        Public Function IsControlIDNull() As Boolean
            Return Me.IsNull("ControlID")
        End Function

        Public Sub SetControlIDNull()
            Me("ControlID") = Global.System.Convert.DBNull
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsCompleteNull() As Boolean
            Return Me.IsNull("IsComplete")
        End Function

        Public Sub SetIsCompleteNull()
            Me("IsComplete") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNoFromNull() As Boolean
            Return Me.IsNull("NoFrom")
        End Function

        Public Sub SetNoFromNull()
            Me("NoFrom") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNoToNull() As Boolean
            Return Me.IsNull("NoTo")
        End Function

        Public Sub SetNoToNull()
            Me("NoTo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalIDNull() As Boolean
            Return Me.IsNull("TotalID")
        End Function

        Public Sub SetTotalIDNull()
            Me("TotalID") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccChequeOut.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeOutDataTable
        Inherits AccDataTable(Of AccChequeOutRow)

        Public Sub New()
            MyBase.New("AccChequeOut")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("CreditControlID", GetType(Long))
            Me.AddColumn("CreditDetailID1", GetType(Long))
            Me.AddColumn("CreditDetailID2", GetType(Long))
            Me.AddColumn("CreditTotalID", GetType(Long))
            Me.AddColumn("DebitControlID", GetType(Long))
            Me.AddColumn("DebitDetailID1", GetType(Long))
            Me.AddColumn("DebitDetailID2", GetType(Long))
            Me.AddColumn("DebitTotalID", GetType(Long))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("DocItemRelationID", GetType(Integer))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property CreditControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditControlID")
            End Get
        End Property

        Public ReadOnly Property CreditDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditDetailID1")
            End Get
        End Property

        Public ReadOnly Property CreditDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditDetailID2")
            End Get
        End Property

        Public ReadOnly Property CreditTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditTotalID")
            End Get
        End Property

        Public ReadOnly Property DebitControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitControlID")
            End Get
        End Property

        Public ReadOnly Property DebitDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitDetailID1")
            End Get
        End Property

        Public ReadOnly Property DebitDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitDetailID2")
            End Get
        End Property

        Public ReadOnly Property DebitTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitTotalID")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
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

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public Overloads Sub AddAccChequeOutRow(ByVal row As AccChequeOutRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeOutRow(ByVal CreditControlID As Long, ByVal CreditDetailID1 As Long, ByVal CreditDetailID2 As Long, ByVal CreditTotalID As Long, ByVal DebitControlID As Long, ByVal DebitDetailID1 As Long, ByVal DebitDetailID2 As Long, ByVal DebitTotalID As Long, ByVal Description As String, ByVal DocItemID As Long, ByVal DocItemRelationID As Integer) As AccChequeOutRow
            Return Me.AddRowValues(CreditControlID, CreditDetailID1, CreditDetailID2, CreditTotalID, DebitControlID, DebitDetailID1, DebitDetailID2, DebitTotalID, Description, DocItemID, DocItemRelationID, Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeOutRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeOutRow() As AccChequeOutRow
            Return CType(Me.NewRow, AccChequeOutRow)
        End Function

        Public Sub RemoveAccChequeOutRow(ByVal row As AccChequeOutRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeOutRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeOut.
    '''</summary>
    Partial Public Class AccChequeOutRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CreditControlID() As Long
            Get
                Return Me.GetValue(Of Long)("CreditControlID")
            End Get
            Set(ByVal value As Long)
                Me("CreditControlID") = value
            End Set
        End Property

        Public Property CreditDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("CreditDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("CreditDetailID1") = value
            End Set
        End Property

        Public Property CreditDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("CreditDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("CreditDetailID2") = value
            End Set
        End Property

        Public Property CreditTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("CreditTotalID")
            End Get
            Set(ByVal value As Long)
                Me("CreditTotalID") = value
            End Set
        End Property

        Public Property DebitControlID() As Long
            Get
                Return Me.GetValue(Of Long)("DebitControlID")
            End Get
            Set(ByVal value As Long)
                Me("DebitControlID") = value
            End Set
        End Property

        Public Property DebitDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("DebitDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("DebitDetailID1") = value
            End Set
        End Property

        Public Property DebitDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("DebitDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("DebitDetailID2") = value
            End Set
        End Property

        Public Property DebitTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("DebitTotalID")
            End Get
            Set(ByVal value As Long)
                Me("DebitTotalID") = value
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

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Function IsCreditControlIDNull() As Boolean
            Return Me.IsNull("CreditControlID")
        End Function

        Public Sub SetCreditControlIDNull()
            Me("CreditControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditDetailID1Null() As Boolean
            Return Me.IsNull("CreditDetailID1")
        End Function

        Public Sub SetCreditDetailID1Null()
            Me("CreditDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditDetailID2Null() As Boolean
            Return Me.IsNull("CreditDetailID2")
        End Function

        Public Sub SetCreditDetailID2Null()
            Me("CreditDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditTotalIDNull() As Boolean
            Return Me.IsNull("CreditTotalID")
        End Function

        Public Sub SetCreditTotalIDNull()
            Me("CreditTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitControlIDNull() As Boolean
            Return Me.IsNull("DebitControlID")
        End Function

        Public Sub SetDebitControlIDNull()
            Me("DebitControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitDetailID1Null() As Boolean
            Return Me.IsNull("DebitDetailID1")
        End Function

        Public Sub SetDebitDetailID1Null()
            Me("DebitDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitDetailID2Null() As Boolean
            Return Me.IsNull("DebitDetailID2")
        End Function

        Public Sub SetDebitDetailID2Null()
            Me("DebitDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitTotalIDNull() As Boolean
            Return Me.IsNull("DebitTotalID")
        End Function

        Public Sub SetDebitTotalIDNull()
            Me("DebitTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Property AccDocItemRow() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItem_AccChequeOut")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItem_AccChequeOut")
            End Set
        End Property

        Public Function GetAccChequeOutItemInfoRows() As AccChequeOutItemInfoRow()
            Return Me.GetChildren(Of AccChequeOutItemInfoRow)("FK_AccChequeOut_AccChequeOutItemInfo")
        End Function

    End Class

    '''<summary>
    '''The table AccChequeOutItemInfo.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeOutItemInfoDataTable
        Inherits AccDataTable(Of AccChequeOutItemInfoRow)

        Public Sub New()
            MyBase.New("AccChequeOutItemInfo")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("CashDate", GetType(Date))
            Me.AddColumn("CashDocItemID", GetType(Long))
            Me.AddColumn("CashDocItemRelationID", GetType(Integer))
            Me.AddColumn("ChequeDate", GetType(Date))
            Me.AddColumn("ChequeInfoID", GetType(Long))
            Me.AddColumn("ChequeNo", GetType(Decimal))
            Me.AddColumn("ChequeOutID", GetType(Long))
            Me.AddColumn("ChequeValue", GetType(Decimal))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("ReturnDocItemID", GetType(Long))
            Me.AddColumn("ReturnItemRelationID", GetType(Integer))
            Me.AddColumn("Status", GetType(Integer))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property CashDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDate")
            End Get
        End Property

        Public ReadOnly Property CashDocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDocItemID")
            End Get
        End Property

        Public ReadOnly Property CashDocItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDocItemRelationID")
            End Get
        End Property

        Public ReadOnly Property ChequeDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeDate")
            End Get
        End Property

        Public ReadOnly Property ChequeInfoIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeInfoID")
            End Get
        End Property

        Public ReadOnly Property ChequeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeNo")
            End Get
        End Property

        Public ReadOnly Property ChequeOutIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeOutID")
            End Get
        End Property

        Public ReadOnly Property ChequeValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeValue")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property ReturnDocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReturnDocItemID")
            End Get
        End Property

        Public ReadOnly Property ReturnItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReturnItemRelationID")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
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

        Public Overloads Sub AddAccChequeOutItemInfoRow(ByVal row As AccChequeOutItemInfoRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeOutItemInfoRow(ByVal CashDate As Date, ByVal CashDocItemID As Long, ByVal CashDocItemRelationID As Integer, ByVal ChequeDate As Date, ByVal ChequeInfoID As Long, ByVal ChequeNo As Decimal, ByVal ChequeOutID As Long, ByVal ChequeValue As Decimal, ByVal ReturnDocItemID As Long, ByVal ReturnItemRelationID As Integer, ByVal Status As Integer, ByVal UpdateDate As Date, ByVal Updater As Long) As AccChequeOutItemInfoRow
            Return Me.AddRowValues(CashDate, CashDocItemID, CashDocItemRelationID, ChequeDate, ChequeInfoID, ChequeNo, ChequeOutID, ChequeValue, Nothing, ReturnDocItemID, ReturnItemRelationID, Status, UpdateDate, Updater)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeOutItemInfoRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeOutItemInfoRow() As AccChequeOutItemInfoRow
            Return CType(Me.NewRow, AccChequeOutItemInfoRow)
        End Function

        Public Sub RemoveAccChequeOutItemInfoRow(ByVal row As AccChequeOutItemInfoRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeOutItemInfoRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeOutItemInfo.
    '''</summary>
    Partial Public Class AccChequeOutItemInfoRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CashDate() As Date
            Get
                Return Me.GetValue(Of Date)("CashDate")
            End Get
            Set(ByVal value As Date)
                Me("CashDate") = value
            End Set
        End Property

        Public Property CashDocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("CashDocItemID")
            End Get
            Set(ByVal value As Long)
                Me("CashDocItemID") = value
            End Set
        End Property

        Public Property CashDocItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("CashDocItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("CashDocItemRelationID") = value
            End Set
        End Property

        Public Property ChequeDate() As Date
            Get
                Return Me.GetValue(Of Date)("ChequeDate")
            End Get
            Set(ByVal value As Date)
                Me("ChequeDate") = value
            End Set
        End Property

        Public Property ChequeInfoID() As Long
            Get
                Return Me.GetValue(Of Long)("ChequeInfoID")
            End Get
            Set(ByVal value As Long)
                Me("ChequeInfoID") = value
            End Set
        End Property

        Public Property ChequeNo() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeNo")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeNo") = value
            End Set
        End Property

        Public Property ChequeOutID() As Long
            Get
                Return Me.GetValue(Of Long)("ChequeOutID")
            End Get
            Set(ByVal value As Long)
                Me("ChequeOutID") = value
            End Set
        End Property

        Public Property ChequeValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeValue")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeValue") = value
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

        Public Property ReturnDocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("ReturnDocItemID")
            End Get
            Set(ByVal value As Long)
                Me("ReturnDocItemID") = value
            End Set
        End Property

        Public Property ReturnItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("ReturnItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("ReturnItemRelationID") = value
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

        Public Function IsCashDateNull() As Boolean
            Return Me.IsNull("CashDate")
        End Function

        Public Sub SetCashDateNull()
            Me("CashDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashDocItemIDNull() As Boolean
            Return Me.IsNull("CashDocItemID")
        End Function

        Public Sub SetCashDocItemIDNull()
            Me("CashDocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashDocItemRelationIDNull() As Boolean
            Return Me.IsNull("CashDocItemRelationID")
        End Function

        Public Sub SetCashDocItemRelationIDNull()
            Me("CashDocItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeDateNull() As Boolean
            Return Me.IsNull("ChequeDate")
        End Function

        Public Sub SetChequeDateNull()
            Me("ChequeDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeInfoIDNull() As Boolean
            Return Me.IsNull("ChequeInfoID")
        End Function

        Public Sub SetChequeInfoIDNull()
            Me("ChequeInfoID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeNoNull() As Boolean
            Return Me.IsNull("ChequeNo")
        End Function

        Public Sub SetChequeNoNull()
            Me("ChequeNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeOutIDNull() As Boolean
            Return Me.IsNull("ChequeOutID")
        End Function

        Public Sub SetChequeOutIDNull()
            Me("ChequeOutID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeValueNull() As Boolean
            Return Me.IsNull("ChequeValue")
        End Function

        Public Sub SetChequeValueNull()
            Me("ChequeValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReturnDocItemIDNull() As Boolean
            Return Me.IsNull("ReturnDocItemID")
        End Function

        Public Sub SetReturnDocItemIDNull()
            Me("ReturnDocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReturnItemRelationIDNull() As Boolean
            Return Me.IsNull("ReturnItemRelationID")
        End Function

        Public Sub SetReturnItemRelationIDNull()
            Me("ReturnItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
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

        Public Property AccDocItemRowByAccDocItem_AccChequeOutItemInfo_Cash() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItem_AccChequeOutItemInfo_Cash")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItem_AccChequeOutItemInfo_Cash")
            End Set
        End Property

        Public Property AccDocItemRowByAccDocItem_AccChequeOutItemInfo_Return() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItem_AccChequeOutItemInfo_Return")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItem_AccChequeOutItemInfo_Return")
            End Set
        End Property

        Public Property AccChequeOutRow() As AccChequeOutRow
            Get
                Return Me.GetParent(Of AccChequeOutRow)("FK_AccChequeOut_AccChequeOutItemInfo")
            End Get
            Set(ByVal value As AccChequeOutRow)
                Me.SetParent(value, "FK_AccChequeOut_AccChequeOutItemInfo")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table AccChequeReceipt.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeReceiptDataTable
        Inherits AccDataTable(Of AccChequeReceiptRow)

        Public Sub New()
            MyBase.New("AccChequeReceipt")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Numbr", GetType(Integer))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property NumbrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Numbr")
            End Get
        End Property

        Public Overloads Sub AddAccChequeReceiptRow(ByVal row As AccChequeReceiptRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeReceiptRow(ByVal Description As String, ByVal Numbr As Integer) As AccChequeReceiptRow
            Return Me.AddRowValues(Nothing, Description, Numbr)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeReceiptRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeReceiptRow() As AccChequeReceiptRow
            Return CType(Me.NewRow, AccChequeReceiptRow)
        End Function

        Public Sub RemoveAccChequeReceiptRow(ByVal row As AccChequeReceiptRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeReceiptRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeReceipt.
    '''</summary>
    Partial Public Class AccChequeReceiptRow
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

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property

        Public Property Numbr() As Integer
            Get
                Return Me.GetValue(Of Integer)("Numbr")
            End Get
            Set(ByVal value As Integer)
                Me("Numbr") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumbrNull() As Boolean
            Return Me.IsNull("Numbr")
        End Function

        Public Sub SetNumbrNull()
            Me("Numbr") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccDocAttach.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccDocAttachDataTable
        Inherits AccDataTable(Of AccDocAttachRow)

        Public Sub New()
            MyBase.New("AccDocAttach")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Description", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public Overloads Sub AddAccDocAttachRow(ByVal row As AccDocAttachRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDocAttachRow(ByVal Description As String) As AccDocAttachRow
            Return Me.AddRowValues(Nothing, Description)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccDocAttachRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccDocAttachRow() As AccDocAttachRow
            Return CType(Me.NewRow, AccDocAttachRow)
        End Function

        Public Sub RemoveAccDocAttachRow(ByVal row As AccDocAttachRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccDocAttachRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccDocAttach.
    '''</summary>
    Partial Public Class AccDocAttachRow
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

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

    End Class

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
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("UserNumber", GetType(Integer))
            Me.AddColumn("DocDate", GetType(Date))
            Me.AddColumn("DocValue", GetType(Decimal))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("IsPermanent", GetType(Boolean))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("DocDatePer", GetType(String))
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

        Public ReadOnly Property UserNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UserNumber")
            End Get
        End Property

        Public ReadOnly Property DocDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDate")
            End Get
        End Property

        Public ReadOnly Property DocValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocValue")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
            End Get
        End Property

        Public ReadOnly Property IsPermanentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsPermanent")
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

        Public ReadOnly Property DocDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDatePer")
            End Get
        End Property

        Public Overloads Sub AddAccDocHeaderRow(ByVal row As AccDocHeaderRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDocHeaderRow(ByVal Number As Integer, ByVal UserNumber As Integer, ByVal DocDate As Date, ByVal DocValue As Decimal, ByVal Description As String, ByVal Flags As Integer, ByVal IsPermanent As Boolean, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal DocDatePer As String) As AccDocHeaderRow
            Return Me.AddRowValues(Nothing, Number, UserNumber, DocDate, DocValue, Description, Flags, IsPermanent, UpdateDate, Updater, DocDatePer)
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

        Public Property Number() As Integer
            Get
                Return Me.GetValue(Of Integer)("Number")
            End Get
            Set(ByVal value As Integer)
                Me("Number") = value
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

        Public Property DocDate() As Date
            Get
                Return Me.GetValue(Of Date)("DocDate")
            End Get
            Set(ByVal value As Date)
                Me("DocDate") = value
            End Set
        End Property

        Public Property DocValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DocValue")
            End Get
            Set(ByVal value As Decimal)
                Me("DocValue") = value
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

        Public Property Flags() As Integer
            Get
                Return Me.GetValue(Of Integer)("Flags")
            End Get
            Set(ByVal value As Integer)
                Me("Flags") = value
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

        Public Property DocDatePer() As String
            Get
                Return Me.GetValue(Of String)("DocDatePer")
            End Get
            Set(ByVal value As String)
                Me("DocDatePer") = value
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

        Public Function IsUserNumberNull() As Boolean
            Return Me.IsNull("UserNumber")
        End Function

        Public Sub SetUserNumberNull()
            Me("UserNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDateNull() As Boolean
            Return Me.IsNull("DocDate")
        End Function

        Public Sub SetDocDateNull()
            Me("DocDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocValueNull() As Boolean
            Return Me.IsNull("DocValue")
        End Function

        Public Sub SetDocValueNull()
            Me("DocValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsPermanentNull() As Boolean
            Return Me.IsNull("IsPermanent")
        End Function

        Public Sub SetIsPermanentNull()
            Me("IsPermanent") = Global.System.Convert.DBNull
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

        Public Function IsDocDatePerNull() As Boolean
            Return Me.IsNull("DocDatePer")
        End Function

        Public Sub SetDocDatePerNull()
            Me("DocDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function GetAccDocItemRows() As AccDocItemRow()
            Return Me.GetChildren(Of AccDocItemRow)("FK_AccDocHeader_AccDocItem")
        End Function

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
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("HeaderID", GetType(Long))
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("ShowOrder", GetType(Integer))
            Me.AddColumn("RelationID", GetType(Integer))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("RelationTable", GetType(Integer))
            Me.AddColumn("RelationTableID", GetType(Long))
            Me.AddColumn("Confirmed", GetType(Long))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("FormData", GetType(String))
            Me.AddColumn("CostCenter", GetType(Integer))
            Me.AddColumn("Project", GetType(Integer))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property HeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HeaderID")
            End Get
        End Property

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

        Public ReadOnly Property ShowOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ShowOrder")
            End Get
        End Property

        Public ReadOnly Property RelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RelationID")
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

        Public ReadOnly Property ConfirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Confirmed")
            End Get
        End Property

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
            End Get
        End Property

        Public ReadOnly Property FormDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FormData")
            End Get
        End Property

        Public ReadOnly Property CostCenterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CostCenter")
            End Get
        End Property

        Public ReadOnly Property ProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Project")
            End Get
        End Property

        Public Overloads Sub AddAccDocItemRow(ByVal row As AccDocItemRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDocItemRow(ByVal parentAccDocHeaderRowByFK_AccDocHeader_AccDocItem As AccDocHeaderRow, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal Description As String, ByVal ShowOrder As Integer, ByVal RelationID As Integer, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal RelationTable As Integer, ByVal RelationTableID As Long, ByVal Confirmed As Long, ByVal Flags As Integer, ByVal FormData As String, ByVal CostCenter As Integer, ByVal Project As Integer) As AccDocItemRow
            Return Me.AddRowValues(Nothing, Me.ParentValue(parentAccDocHeaderRowByFK_AccDocHeader_AccDocItem, "FK_AccDocHeader_AccDocItem"), TotalID, ControlID, DetailID1, DetailID2, Credit, Debit, Description, ShowOrder, RelationID, UpdateDate, Updater, RelationTable, RelationTableID, Confirmed, Flags, FormData, CostCenter, Project)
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

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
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

        Public Property ShowOrder() As Integer
            Get
                Return Me.GetValue(Of Integer)("ShowOrder")
            End Get
            Set(ByVal value As Integer)
                Me("ShowOrder") = value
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

        Public Property Confirmed() As Long
            Get
                Return Me.GetValue(Of Long)("Confirmed")
            End Get
            Set(ByVal value As Long)
                Me("Confirmed") = value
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

        Public Property FormData() As String
            Get
                Return Me.GetValue(Of String)("FormData")
            End Get
            Set(ByVal value As String)
                Me("FormData") = value
            End Set
        End Property

        Public Property CostCenter() As Integer
            Get
                Return Me.GetValue(Of Integer)("CostCenter")
            End Get
            Set(ByVal value As Integer)
                Me("CostCenter") = value
            End Set
        End Property

        Public Property Project() As Integer
            Get
                Return Me.GetValue(Of Integer)("Project")
            End Get
            Set(ByVal value As Integer)
                Me("Project") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHeaderIDNull() As Boolean
            Return Me.IsNull("HeaderID")
        End Function

        Public Sub SetHeaderIDNull()
            Me("HeaderID") = Global.System.Convert.DBNull
        End Sub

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

        Public Function IsShowOrderNull() As Boolean
            Return Me.IsNull("ShowOrder")
        End Function

        Public Sub SetShowOrderNull()
            Me("ShowOrder") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRelationIDNull() As Boolean
            Return Me.IsNull("RelationID")
        End Function

        Public Sub SetRelationIDNull()
            Me("RelationID") = Global.System.Convert.DBNull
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

        Public Function IsConfirmedNull() As Boolean
            Return Me.IsNull("Confirmed")
        End Function

        Public Sub SetConfirmedNull()
            Me("Confirmed") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFormDataNull() As Boolean
            Return Me.IsNull("FormData")
        End Function

        Public Sub SetFormDataNull()
            Me("FormData") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCostCenterNull() As Boolean
            Return Me.IsNull("CostCenter")
        End Function

        Public Sub SetCostCenterNull()
            Me("CostCenter") = Global.System.Convert.DBNull
        End Sub

        Public Function IsProjectNull() As Boolean
            Return Me.IsNull("Project")
        End Function

        Public Sub SetProjectNull()
            Me("Project") = Global.System.Convert.DBNull
        End Sub

        Public Property AccDocHeaderRow() As AccDocHeaderRow
            Get
                Return Me.GetParent(Of AccDocHeaderRow)("FK_AccDocHeader_AccDocItem")
            End Get
            Set(ByVal value As AccDocHeaderRow)
                Me.SetParent(value, "FK_AccDocHeader_AccDocItem")
            End Set
        End Property

        Public Function GetAccChequeInRowsByAccDocItem_AccChequeIn() As AccChequeInRow()
            Return Me.GetChildren(Of AccChequeInRow)("AccDocItem_AccChequeIn")
        End Function

        Public Function GetAccChequeInRowsByAccDocItem_AccChequeIn1() As AccChequeInRow()
            Return Me.GetChildren(Of AccChequeInRow)("AccDocItem_AccChequeIn1")
        End Function

        Public Function GetAccChequeOutRows() As AccChequeOutRow()
            Return Me.GetChildren(Of AccChequeOutRow)("AccDocItem_AccChequeOut")
        End Function

        Public Function GetAccChequeOutItemInfoRowsByAccDocItem_AccChequeOutItemInfo_Cash() As AccChequeOutItemInfoRow()
            Return Me.GetChildren(Of AccChequeOutItemInfoRow)("AccDocItem_AccChequeOutItemInfo_Cash")
        End Function

        Public Function GetAccChequeOutItemInfoRowsByAccDocItem_AccChequeOutItemInfo_Return() As AccChequeOutItemInfoRow()
            Return Me.GetChildren(Of AccChequeOutItemInfoRow)("AccDocItem_AccChequeOutItemInfo_Return")
        End Function

        Public Function GetAccSellFactorTrucksRows() As AccSellFactorTrucksRow()
            Return Me.GetChildren(Of AccSellFactorTrucksRow)("AccDocItem_AccSellFactorTrucks")
        End Function

        Public Function GetAccWarehouseDetailsRows() As AccWarehouseDetailsRow()
            Return Me.GetChildren(Of AccWarehouseDetailsRow)("AccDocItem_AccWarehouseDetails")
        End Function

        Public Function GetAccWarehouseRowsByAccDocItemAccWarehouseTakhfif() As AccWarehouseRow()
            Return Me.GetChildren(Of AccWarehouseRow)("AccDocItemAccWarehouseTakhfif")
        End Function

        Public Function GetAccWarehouseRowsByAccDocItemAccWarehouse1Haml() As AccWarehouseRow()
            Return Me.GetChildren(Of AccWarehouseRow)("AccDocItemAccWarehouse1Haml")
        End Function

    End Class

    '''<summary>
    '''The table AccSelAndBuyForm1.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccSelAndBuyForm1DataTable
        Inherits AccDataTable(Of AccSelAndBuyForm1Row)

        Public Sub New()
            MyBase.New("AccSelAndBuyForm1")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("FactorNo", GetType(Integer))
            Me.AddColumn("Time", GetType(Integer))
            Me.AddColumn("TimeType", GetType(Integer))
            Me.AddColumn("TruckNo", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property DocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemID")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property FactorNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorNo")
            End Get
        End Property

        Public ReadOnly Property TimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Time")
            End Get
        End Property

        Public ReadOnly Property TimeTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TimeType")
            End Get
        End Property

        Public ReadOnly Property TruckNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckNo")
            End Get
        End Property

        Public Overloads Sub AddAccSelAndBuyForm1Row(ByVal row As AccSelAndBuyForm1Row)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccSelAndBuyForm1Row(ByVal DocItemID As Long, ByVal Description As String, ByVal FactorNo As Integer, ByVal Time As Integer, ByVal TimeType As Integer, ByVal TruckNo As String) As AccSelAndBuyForm1Row
            Return Me.AddRowValues(DocItemID, Nothing, Description, FactorNo, Time, TimeType, TruckNo)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccSelAndBuyForm1Row
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccSelAndBuyForm1Row() As AccSelAndBuyForm1Row
            Return CType(Me.NewRow, AccSelAndBuyForm1Row)
        End Function

        Public Sub RemoveAccSelAndBuyForm1Row(ByVal row As AccSelAndBuyForm1Row)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccSelAndBuyForm1Row(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccSelAndBuyForm1.
    '''</summary>
    Partial Public Class AccSelAndBuyForm1Row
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

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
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

        Public Property FactorNo() As Integer
            Get
                Return Me.GetValue(Of Integer)("FactorNo")
            End Get
            Set(ByVal value As Integer)
                Me("FactorNo") = value
            End Set
        End Property

        Public Property Time() As Integer
            Get
                Return Me.GetValue(Of Integer)("Time")
            End Get
            Set(ByVal value As Integer)
                Me("Time") = value
            End Set
        End Property

        Public Property TimeType() As Integer
            Get
                Return Me.GetValue(Of Integer)("TimeType")
            End Get
            Set(ByVal value As Integer)
                Me("TimeType") = value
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

        Public Function IsDocItemIDNull() As Boolean
            Return Me.IsNull("DocItemID")
        End Function

        Public Sub SetDocItemIDNull()
            Me("DocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFactorNoNull() As Boolean
            Return Me.IsNull("FactorNo")
        End Function

        Public Sub SetFactorNoNull()
            Me("FactorNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTimeNull() As Boolean
            Return Me.IsNull("Time")
        End Function

        Public Sub SetTimeNull()
            Me("Time") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTimeTypeNull() As Boolean
            Return Me.IsNull("TimeType")
        End Function

        Public Sub SetTimeTypeNull()
            Me("TimeType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckNoNull() As Boolean
            Return Me.IsNull("TruckNo")
        End Function

        Public Sub SetTruckNoNull()
            Me("TruckNo") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccSellFactor.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccSellFactorDataTable
        Inherits AccDataTable(Of AccSellFactorRow)

        Public Sub New()
            MyBase.New("AccSellFactor")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("AddDescriptionToDoc", GetType(Boolean))
            Me.AddColumn("Address", GetType(String))
            Me.AddColumn("AvarezBuyer", GetType(Decimal))
            Me.AddColumn("AvarezSeller", GetType(Decimal))
            Me.AddColumn("BPeygiri", GetType(String))
            Me.AddColumn("BuyPrice", GetType(Decimal))
            Me.AddColumn("BuyPrice2", GetType(Decimal))
            Me.AddColumn("BuyTime", GetType(Integer))
            Me.AddColumn("BuyType", GetType(Integer))
            Me.AddColumn("BuyerControlID", GetType(Long))
            Me.AddColumn("BuyerCostCenter", GetType(Integer))
            Me.AddColumn("BuyerDetailID1", GetType(Long))
            Me.AddColumn("BuyerDetailID2", GetType(Long))
            Me.AddColumn("BuyerProject", GetType(Integer))
            Me.AddColumn("BuyerTotalID", GetType(Long))
            Me.AddColumn("City", GetType(String))
            Me.AddColumn("ControlA", GetType(Boolean))
            Me.AddColumn("ControlB", GetType(Boolean))
            Me.AddColumn("ControlC", GetType(Boolean))
            Me.AddColumn("ControlD", GetType(Boolean))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("DestCode", GetType(String))
            Me.AddColumn("Destination", GetType(String))
            Me.AddColumn("DocItemRelationID", GetType(Integer))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("MelliCode", GetType(String))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDate", GetType(Date))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("PostalCode", GetType(String))
            Me.AddColumn("ProfitType", GetType(Integer))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("RequestText", GetType(String))
            Me.AddColumn("RequestUnit", GetType(Long))
            Me.AddColumn("SellPrice", GetType(Decimal))
            Me.AddColumn("SellPrice2", GetType(Decimal))
            Me.AddColumn("SellTime", GetType(Integer))
            Me.AddColumn("SellType", GetType(Integer))
            Me.AddColumn("SellerControlID", GetType(Long))
            Me.AddColumn("SellerCostCenter", GetType(Integer))
            Me.AddColumn("SellerDetailID1", GetType(Long))
            Me.AddColumn("SellerDetailID2", GetType(Long))
            Me.AddColumn("SellerProject", GetType(Integer))
            Me.AddColumn("SellerTotalID", GetType(Long))
            Me.AddColumn("Source", GetType(String))
            Me.AddColumn("Tel", GetType(String))
            Me.AddColumn("Type", GetType(Integer))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property AddDescriptionToDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AddDescriptionToDoc")
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Address")
            End Get
        End Property

        Public ReadOnly Property AvarezBuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AvarezBuyer")
            End Get
        End Property

        Public ReadOnly Property AvarezSellerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AvarezSeller")
            End Get
        End Property

        Public ReadOnly Property BPeygiriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BPeygiri")
            End Get
        End Property

        Public ReadOnly Property BuyPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyPrice")
            End Get
        End Property

        Public ReadOnly Property BuyPrice2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyPrice2")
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

        Public ReadOnly Property BuyerCostCenterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerCostCenter")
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

        Public ReadOnly Property BuyerProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyerProject")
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

        Public ReadOnly Property DocItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemRelationID")
            End Get
        End Property

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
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

        Public ReadOnly Property PostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PostalCode")
            End Get
        End Property

        Public ReadOnly Property ProfitTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ProfitType")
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

        Public ReadOnly Property SellPrice2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellPrice2")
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

        Public ReadOnly Property SellerCostCenterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerCostCenter")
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

        Public ReadOnly Property SellerProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellerProject")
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

        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tel")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public Overloads Sub AddAccSellFactorRow(ByVal row As AccSellFactorRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccSellFactorRow(ByVal AddDescriptionToDoc As Boolean, ByVal Address As String, ByVal AvarezBuyer As Decimal, ByVal AvarezSeller As Decimal, ByVal BPeygiri As String, ByVal BuyPrice As Decimal, ByVal BuyPrice2 As Decimal, ByVal BuyTime As Integer, ByVal BuyType As Integer, ByVal BuyerControlID As Long, ByVal BuyerCostCenter As Integer, ByVal BuyerDetailID1 As Long, ByVal BuyerDetailID2 As Long, ByVal BuyerProject As Integer, ByVal BuyerTotalID As Long, ByVal City As String, ByVal ControlA As Boolean, ByVal ControlB As Boolean, ByVal ControlC As Boolean, ByVal ControlD As Boolean, ByVal Description As String, ByVal DestCode As String, ByVal Destination As String, ByVal DocItemRelationID As Integer, ByVal Flags As Integer, ByVal MelliCode As String, ByVal Number As Integer, ByVal OrderControlID As Long, ByVal OrderDate As Date, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderTotalID As Long, ByVal PostalCode As String, ByVal ProfitType As Integer, ByVal Request As Decimal, ByVal RequestText As String, ByVal RequestUnit As Long, ByVal SellPrice As Decimal, ByVal SellPrice2 As Decimal, ByVal SellTime As Integer, ByVal SellType As Integer, ByVal SellerControlID As Long, ByVal SellerCostCenter As Integer, ByVal SellerDetailID1 As Long, ByVal SellerDetailID2 As Long, ByVal SellerProject As Integer, ByVal SellerTotalID As Long, ByVal Source As String, ByVal Tel As String, ByVal Type As Integer) As AccSellFactorRow
            Return Me.AddRowValues(Nothing, AddDescriptionToDoc, Address, AvarezBuyer, AvarezSeller, BPeygiri, BuyPrice, BuyPrice2, BuyTime, BuyType, BuyerControlID, BuyerCostCenter, BuyerDetailID1, BuyerDetailID2, BuyerProject, BuyerTotalID, City, ControlA, ControlB, ControlC, ControlD, Description, DestCode, Destination, DocItemRelationID, Flags, MelliCode, Number, OrderControlID, OrderDate, OrderDetailID1, OrderDetailID2, OrderTotalID, PostalCode, ProfitType, Request, RequestText, RequestUnit, SellPrice, SellPrice2, SellTime, SellType, SellerControlID, SellerCostCenter, SellerDetailID1, SellerDetailID2, SellerProject, SellerTotalID, Source, Tel, Type)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccSellFactorRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccSellFactorRow() As AccSellFactorRow
            Return CType(Me.NewRow, AccSellFactorRow)
        End Function

        Public Sub RemoveAccSellFactorRow(ByVal row As AccSellFactorRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccSellFactorRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccSellFactor.
    '''</summary>
    Partial Public Class AccSellFactorRow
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

        Public Property AddDescriptionToDoc() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("AddDescriptionToDoc")
            End Get
            Set(ByVal value As Boolean)
                Me("AddDescriptionToDoc") = value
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

        Public Property AvarezBuyer() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("AvarezBuyer")
            End Get
            Set(ByVal value As Decimal)
                Me("AvarezBuyer") = value
            End Set
        End Property

        Public Property AvarezSeller() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("AvarezSeller")
            End Get
            Set(ByVal value As Decimal)
                Me("AvarezSeller") = value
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

        Public Property BuyPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("BuyPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("BuyPrice") = value
            End Set
        End Property

        Public Property BuyPrice2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("BuyPrice2")
            End Get
            Set(ByVal value As Decimal)
                Me("BuyPrice2") = value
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

        Public Property BuyerCostCenter() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyerCostCenter")
            End Get
            Set(ByVal value As Integer)
                Me("BuyerCostCenter") = value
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

        Public Property BuyerProject() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyerProject")
            End Get
            Set(ByVal value As Integer)
                Me("BuyerProject") = value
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

        Public Property DocItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("DocItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("DocItemRelationID") = value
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

        Public Property PostalCode() As String
            Get
                Return Me.GetValue(Of String)("PostalCode")
            End Get
            Set(ByVal value As String)
                Me("PostalCode") = value
            End Set
        End Property

        Public Property ProfitType() As Integer
            Get
                Return Me.GetValue(Of Integer)("ProfitType")
            End Get
            Set(ByVal value As Integer)
                Me("ProfitType") = value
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

        Public Property SellPrice2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SellPrice2")
            End Get
            Set(ByVal value As Decimal)
                Me("SellPrice2") = value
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

        Public Property SellerCostCenter() As Integer
            Get
                Return Me.GetValue(Of Integer)("SellerCostCenter")
            End Get
            Set(ByVal value As Integer)
                Me("SellerCostCenter") = value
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

        Public Property SellerProject() As Integer
            Get
                Return Me.GetValue(Of Integer)("SellerProject")
            End Get
            Set(ByVal value As Integer)
                Me("SellerProject") = value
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

        Public Property Tel() As String
            Get
                Return Me.GetValue(Of String)("Tel")
            End Get
            Set(ByVal value As String)
                Me("Tel") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddDescriptionToDocNull() As Boolean
            Return Me.IsNull("AddDescriptionToDoc")
        End Function

        Public Sub SetAddDescriptionToDocNull()
            Me("AddDescriptionToDoc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Sub SetAddressNull()
            Me("Address") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAvarezBuyerNull() As Boolean
            Return Me.IsNull("AvarezBuyer")
        End Function

        Public Sub SetAvarezBuyerNull()
            Me("AvarezBuyer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAvarezSellerNull() As Boolean
            Return Me.IsNull("AvarezSeller")
        End Function

        Public Sub SetAvarezSellerNull()
            Me("AvarezSeller") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBPeygiriNull() As Boolean
            Return Me.IsNull("BPeygiri")
        End Function

        Public Sub SetBPeygiriNull()
            Me("BPeygiri") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyPriceNull() As Boolean
            Return Me.IsNull("BuyPrice")
        End Function

        Public Sub SetBuyPriceNull()
            Me("BuyPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyPrice2Null() As Boolean
            Return Me.IsNull("BuyPrice2")
        End Function

        Public Sub SetBuyPrice2Null()
            Me("BuyPrice2") = Global.System.Convert.DBNull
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

        Public Function IsBuyerCostCenterNull() As Boolean
            Return Me.IsNull("BuyerCostCenter")
        End Function

        Public Sub SetBuyerCostCenterNull()
            Me("BuyerCostCenter") = Global.System.Convert.DBNull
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

        Public Function IsBuyerProjectNull() As Boolean
            Return Me.IsNull("BuyerProject")
        End Function

        Public Sub SetBuyerProjectNull()
            Me("BuyerProject") = Global.System.Convert.DBNull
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

        Public Function IsDocItemRelationIDNull() As Boolean
            Return Me.IsNull("DocItemRelationID")
        End Function

        Public Sub SetDocItemRelationIDNull()
            Me("DocItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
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

        Public Function IsPostalCodeNull() As Boolean
            Return Me.IsNull("PostalCode")
        End Function

        Public Sub SetPostalCodeNull()
            Me("PostalCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsProfitTypeNull() As Boolean
            Return Me.IsNull("ProfitType")
        End Function

        Public Sub SetProfitTypeNull()
            Me("ProfitType") = Global.System.Convert.DBNull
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

        Public Function IsSellPrice2Null() As Boolean
            Return Me.IsNull("SellPrice2")
        End Function

        Public Sub SetSellPrice2Null()
            Me("SellPrice2") = Global.System.Convert.DBNull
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

        Public Function IsSellerCostCenterNull() As Boolean
            Return Me.IsNull("SellerCostCenter")
        End Function

        Public Sub SetSellerCostCenterNull()
            Me("SellerCostCenter") = Global.System.Convert.DBNull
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

        Public Function IsSellerProjectNull() As Boolean
            Return Me.IsNull("SellerProject")
        End Function

        Public Sub SetSellerProjectNull()
            Me("SellerProject") = Global.System.Convert.DBNull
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

        Public Function IsTelNull() As Boolean
            Return Me.IsNull("Tel")
        End Function

        Public Sub SetTelNull()
            Me("Tel") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function GetAccSellFactorTrucksRows() As AccSellFactorTrucksRow()
            Return Me.GetChildren(Of AccSellFactorTrucksRow)("FK_AccSellFactor_AccSellFactorTrucks")
        End Function

    End Class

    '''<summary>
    '''The table AccSellFactorAddress.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccSellFactorAddressDataTable
        Inherits AccDataTable(Of AccSellFactorAddressRow)

        Public Sub New()
            MyBase.New("AccSellFactorAddress")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Address", GetType(String))
            Me.AddColumn("NoSpace", GetType(String))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Address")
            End Get
        End Property

        Public ReadOnly Property NoSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NoSpace")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public Overloads Sub AddAccSellFactorAddressRow(ByVal row As AccSellFactorAddressRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccSellFactorAddressRow(ByVal Address As String, ByVal NoSpace As String, ByVal Selected As Boolean) As AccSellFactorAddressRow
            Return Me.AddRowValues(Nothing, Address, NoSpace, Selected)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccSellFactorAddressRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccSellFactorAddressRow() As AccSellFactorAddressRow
            Return CType(Me.NewRow, AccSellFactorAddressRow)
        End Function

        Public Sub RemoveAccSellFactorAddressRow(ByVal row As AccSellFactorAddressRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccSellFactorAddressRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccSellFactorAddress.
    '''</summary>
    Partial Public Class AccSellFactorAddressRow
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

        Public Property Address() As String
            Get
                Return Me.GetValue(Of String)("Address")
            End Get
            Set(ByVal value As String)
                Me("Address") = value
            End Set
        End Property

        Public Property NoSpace() As String
            Get
                Return Me.GetValue(Of String)("NoSpace")
            End Get
            Set(ByVal value As String)
                Me("NoSpace") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Sub SetAddressNull()
            Me("Address") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNoSpaceNull() As Boolean
            Return Me.IsNull("NoSpace")
        End Function

        Public Sub SetNoSpaceNull()
            Me("NoSpace") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccSellFactorShip.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccSellFactorShipDataTable
        Inherits AccDataTable(Of AccSellFactorShipRow)

        Public Sub New()
            MyBase.New("AccSellFactorShip")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Keshti", GetType(String))
            Me.AddColumn("Barbari", GetType(String))
            Me.AddColumn("Anbar", GetType(String))
            Me.AddColumn("KalaTotalID", GetType(Long))
            Me.AddColumn("KalaControlID", GetType(Long))
            Me.AddColumn("KalaDetailID1", GetType(Long))
            Me.AddColumn("KalaDetailID2", GetType(Long))
            Me.AddColumn("Shomareh", GetType(String))
            Me.AddColumn("TarikhShoro", GetType(Date))
            Me.AddColumn("Commision", GetType(Decimal))
            Me.AddColumn("Parvaneh", GetType(String))
            Me.AddColumn("Vazn", GetType(Decimal))
            Me.AddColumn("Oft", GetType(Decimal))
            Me.AddColumn("Cottage", GetType(String))
            Me.AddColumn("CottageDate", GetType(Date))
            Me.AddColumn("VaznCottage", GetType(Decimal))
            Me.AddColumn("TarikhVorodKeshti", GetType(Date))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("Froshandeh", GetType(String))
            Me.AddColumn("TarkhisKar", GetType(String))
            Me.AddColumn("Inserter", GetType(Long))
            Me.AddColumn("PishForosh", GetType(Boolean))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("ShomSabtJahad", GetType(Long))
            Me.AddColumn("txtParvaneh", GetType(String))
            Me.AddColumn("TarikhParvaneh", GetType(Date))
            Me.AddColumn("ShomarehNameJahad", GetType(Long))
            Me.AddColumn("ShomarehDakheli", GetType(String))
            Me.AddColumn("TarikhMojKhoroj", GetType(Date))
            Me.AddColumn("TarikhDarkhastBazarghah", GetType(Date))
            Me.AddColumn("InsertDate", GetType(Date))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("KalaName", GetType(String))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("SumVaznCottage", GetType(Decimal))
            Me.AddColumn("CottageDatePer", GetType(String))
            Me.AddColumn("TarikhShoroPer", GetType(String))
            Me.AddColumn("TarikhVorodKeshtiPer", GetType(String))
            Me.AddColumn("TarikhParvanehPer", GetType(String))
            Me.AddColumn("TarikhMojKhorojPer", GetType(String))
            Me.AddColumn("TarikhDarkhastBazarghahPer", GetType(String))
            Me.AddColumn("FroshandehName", GetType(String))
            Me.AddColumn("InserterName", GetType(String))
            Me.AddColumn("UpdaterName", GetType(String))
            Me.AddColumn("vaznRem", GetType(Decimal))
            Me.AddColumn("TrucksWeigh", GetType(Decimal))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property KeshtiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Keshti")
            End Get
        End Property

        Public ReadOnly Property BarbariColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Barbari")
            End Get
        End Property

        Public ReadOnly Property AnbarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Anbar")
            End Get
        End Property

        Public ReadOnly Property KalaTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("KalaTotalID")
            End Get
        End Property

        Public ReadOnly Property KalaControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("KalaControlID")
            End Get
        End Property

        Public ReadOnly Property KalaDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("KalaDetailID1")
            End Get
        End Property

        Public ReadOnly Property KalaDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("KalaDetailID2")
            End Get
        End Property

        Public ReadOnly Property ShomarehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Shomareh")
            End Get
        End Property

        Public ReadOnly Property TarikhShoroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhShoro")
            End Get
        End Property

        Public ReadOnly Property CommisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Commision")
            End Get
        End Property

        Public ReadOnly Property ParvanehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Parvaneh")
            End Get
        End Property

        Public ReadOnly Property VaznColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Vazn")
            End Get
        End Property

        Public ReadOnly Property OftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Oft")
            End Get
        End Property

        Public ReadOnly Property CottageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cottage")
            End Get
        End Property

        Public ReadOnly Property CottageDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CottageDate")
            End Get
        End Property

        Public ReadOnly Property VaznCottageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("VaznCottage")
            End Get
        End Property

        Public ReadOnly Property TarikhVorodKeshtiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhVorodKeshti")
            End Get
        End Property

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
            End Get
        End Property

        Public ReadOnly Property FroshandehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Froshandeh")
            End Get
        End Property

        Public ReadOnly Property TarkhisKarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarkhisKar")
            End Get
        End Property

        Public ReadOnly Property InserterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inserter")
            End Get
        End Property

        Public ReadOnly Property PishForoshColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PishForosh")
            End Get
        End Property

        Public ReadOnly Property UpdaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Updater")
            End Get
        End Property

        Public ReadOnly Property ShomSabtJahadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ShomSabtJahad")
            End Get
        End Property

        Public ReadOnly Property txtParvanehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("txtParvaneh")
            End Get
        End Property

        Public ReadOnly Property TarikhParvanehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhParvaneh")
            End Get
        End Property

        Public ReadOnly Property ShomarehNameJahadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ShomarehNameJahad")
            End Get
        End Property

        Public ReadOnly Property ShomarehDakheliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ShomarehDakheli")
            End Get
        End Property

        Public ReadOnly Property TarikhMojKhorojColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhMojKhoroj")
            End Get
        End Property

        Public ReadOnly Property TarikhDarkhastBazarghahColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhDarkhastBazarghah")
            End Get
        End Property

        Public ReadOnly Property InsertDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InsertDate")
            End Get
        End Property

        Public ReadOnly Property UpdateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdateDate")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property KalaNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("KalaName")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property SumVaznCottageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SumVaznCottage")
            End Get
        End Property

        Public ReadOnly Property CottageDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CottageDatePer")
            End Get
        End Property

        Public ReadOnly Property TarikhShoroPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhShoroPer")
            End Get
        End Property

        Public ReadOnly Property TarikhVorodKeshtiPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhVorodKeshtiPer")
            End Get
        End Property

        Public ReadOnly Property TarikhParvanehPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhParvanehPer")
            End Get
        End Property

        Public ReadOnly Property TarikhMojKhorojPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhMojKhorojPer")
            End Get
        End Property

        Public ReadOnly Property TarikhDarkhastBazarghahPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TarikhDarkhastBazarghahPer")
            End Get
        End Property

        Public ReadOnly Property FroshandehNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FroshandehName")
            End Get
        End Property

        Public ReadOnly Property InserterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InserterName")
            End Get
        End Property

        Public ReadOnly Property UpdaterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdaterName")
            End Get
        End Property

        Public ReadOnly Property vaznRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("vaznRem")
            End Get
        End Property

        Public ReadOnly Property TrucksWeighColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TrucksWeigh")
            End Get
        End Property

        Public Overloads Sub AddAccSellFactorShipRow(ByVal row As AccSellFactorShipRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccSellFactorShipRow(ByVal Keshti As String, ByVal Barbari As String, ByVal Anbar As String, ByVal KalaTotalID As Long, ByVal KalaControlID As Long, ByVal KalaDetailID1 As Long, ByVal KalaDetailID2 As Long, ByVal Shomareh As String, ByVal TarikhShoro As Date, ByVal Commision As Decimal, ByVal Parvaneh As String, ByVal Vazn As Decimal, ByVal Oft As Decimal, ByVal Cottage As String, ByVal CottageDate As Date, ByVal VaznCottage As Decimal, ByVal TarikhVorodKeshti As Date, ByVal Flags As Integer, ByVal Froshandeh As String, ByVal TarkhisKar As String, ByVal Inserter As Long, ByVal PishForosh As Boolean, ByVal Updater As Long, ByVal ShomSabtJahad As Long, ByVal txtParvaneh As String, ByVal TarikhParvaneh As Date, ByVal ShomarehNameJahad As Long, ByVal ShomarehDakheli As String, ByVal TarikhMojKhoroj As Date, ByVal TarikhDarkhastBazarghah As Date, ByVal InsertDate As Date, ByVal UpdateDate As Date, ByVal Description As String, ByVal KalaName As String, ByVal Selected As Boolean, ByVal SumVaznCottage As Decimal, ByVal CottageDatePer As String, ByVal TarikhShoroPer As String, ByVal TarikhVorodKeshtiPer As String, ByVal TarikhParvanehPer As String, ByVal TarikhMojKhorojPer As String, ByVal TarikhDarkhastBazarghahPer As String, ByVal FroshandehName As String, ByVal InserterName As String, ByVal UpdaterName As String, ByVal vaznRem As Decimal, ByVal TrucksWeigh As Decimal) As AccSellFactorShipRow
            Return Me.AddRowValues(Nothing, Keshti, Barbari, Anbar, KalaTotalID, KalaControlID, KalaDetailID1, KalaDetailID2, Shomareh, TarikhShoro, Commision, Parvaneh, Vazn, Oft, Cottage, CottageDate, VaznCottage, TarikhVorodKeshti, Flags, Froshandeh, TarkhisKar, Inserter, PishForosh, Updater, ShomSabtJahad, txtParvaneh, TarikhParvaneh, ShomarehNameJahad, ShomarehDakheli, TarikhMojKhoroj, TarikhDarkhastBazarghah, InsertDate, UpdateDate, Description, KalaName, Selected, SumVaznCottage, CottageDatePer, TarikhShoroPer, TarikhVorodKeshtiPer, TarikhParvanehPer, TarikhMojKhorojPer, TarikhDarkhastBazarghahPer, FroshandehName, InserterName, UpdaterName, vaznRem, TrucksWeigh)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccSellFactorShipRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccSellFactorShipRow() As AccSellFactorShipRow
            Return CType(Me.NewRow, AccSellFactorShipRow)
        End Function

        Public Sub RemoveAccSellFactorShipRow(ByVal row As AccSellFactorShipRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccSellFactorShipRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccSellFactorShip.
    '''</summary>
    Partial Public Class AccSellFactorShipRow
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

        Public Property Keshti() As String
            Get
                Return Me.GetValue(Of String)("Keshti")
            End Get
            Set(ByVal value As String)
                Me("Keshti") = value
            End Set
        End Property

        Public Property Barbari() As String
            Get
                Return Me.GetValue(Of String)("Barbari")
            End Get
            Set(ByVal value As String)
                Me("Barbari") = value
            End Set
        End Property

        Public Property Anbar() As String
            Get
                Return Me.GetValue(Of String)("Anbar")
            End Get
            Set(ByVal value As String)
                Me("Anbar") = value
            End Set
        End Property

        Public Property KalaTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("KalaTotalID")
            End Get
            Set(ByVal value As Long)
                Me("KalaTotalID") = value
            End Set
        End Property

        Public Property KalaControlID() As Long
            Get
                Return Me.GetValue(Of Long)("KalaControlID")
            End Get
            Set(ByVal value As Long)
                Me("KalaControlID") = value
            End Set
        End Property

        Public Property KalaDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("KalaDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("KalaDetailID1") = value
            End Set
        End Property

        Public Property KalaDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("KalaDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("KalaDetailID2") = value
            End Set
        End Property

        Public Property Shomareh() As String
            Get
                Return Me.GetValue(Of String)("Shomareh")
            End Get
            Set(ByVal value As String)
                Me("Shomareh") = value
            End Set
        End Property

        Public Property TarikhShoro() As Date
            Get
                Return Me.GetValue(Of Date)("TarikhShoro")
            End Get
            Set(ByVal value As Date)
                Me("TarikhShoro") = value
            End Set
        End Property

        Public Property Commision() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Commision")
            End Get
            Set(ByVal value As Decimal)
                Me("Commision") = value
            End Set
        End Property

        Public Property Parvaneh() As String
            Get
                Return Me.GetValue(Of String)("Parvaneh")
            End Get
            Set(ByVal value As String)
                Me("Parvaneh") = value
            End Set
        End Property

        Public Property Vazn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Vazn")
            End Get
            Set(ByVal value As Decimal)
                Me("Vazn") = value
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

        Public Property Cottage() As String
            Get
                Return Me.GetValue(Of String)("Cottage")
            End Get
            Set(ByVal value As String)
                Me("Cottage") = value
            End Set
        End Property

        Public Property CottageDate() As Date
            Get
                Return Me.GetValue(Of Date)("CottageDate")
            End Get
            Set(ByVal value As Date)
                Me("CottageDate") = value
            End Set
        End Property

        Public Property VaznCottage() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("VaznCottage")
            End Get
            Set(ByVal value As Decimal)
                Me("VaznCottage") = value
            End Set
        End Property

        Public Property TarikhVorodKeshti() As Date
            Get
                Return Me.GetValue(Of Date)("TarikhVorodKeshti")
            End Get
            Set(ByVal value As Date)
                Me("TarikhVorodKeshti") = value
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

        Public Property Froshandeh() As String
            Get
                Return Me.GetValue(Of String)("Froshandeh")
            End Get
            Set(ByVal value As String)
                Me("Froshandeh") = value
            End Set
        End Property

        Public Property TarkhisKar() As String
            Get
                Return Me.GetValue(Of String)("TarkhisKar")
            End Get
            Set(ByVal value As String)
                Me("TarkhisKar") = value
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

        Public Property PishForosh() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("PishForosh")
            End Get
            Set(ByVal value As Boolean)
                Me("PishForosh") = value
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

        Public Property ShomSabtJahad() As Long
            Get
                Return Me.GetValue(Of Long)("ShomSabtJahad")
            End Get
            Set(ByVal value As Long)
                Me("ShomSabtJahad") = value
            End Set
        End Property

        Public Property txtParvaneh() As String
            Get
                Return Me.GetValue(Of String)("txtParvaneh")
            End Get
            Set(ByVal value As String)
                Me("txtParvaneh") = value
            End Set
        End Property

        Public Property TarikhParvaneh() As Date
            Get
                Return Me.GetValue(Of Date)("TarikhParvaneh")
            End Get
            Set(ByVal value As Date)
                Me("TarikhParvaneh") = value
            End Set
        End Property

        Public Property ShomarehNameJahad() As Long
            Get
                Return Me.GetValue(Of Long)("ShomarehNameJahad")
            End Get
            Set(ByVal value As Long)
                Me("ShomarehNameJahad") = value
            End Set
        End Property

        Public Property ShomarehDakheli() As String
            Get
                Return Me.GetValue(Of String)("ShomarehDakheli")
            End Get
            Set(ByVal value As String)
                Me("ShomarehDakheli") = value
            End Set
        End Property

        Public Property TarikhMojKhoroj() As Date
            Get
                Return Me.GetValue(Of Date)("TarikhMojKhoroj")
            End Get
            Set(ByVal value As Date)
                Me("TarikhMojKhoroj") = value
            End Set
        End Property

        Public Property TarikhDarkhastBazarghah() As Date
            Get
                Return Me.GetValue(Of Date)("TarikhDarkhastBazarghah")
            End Get
            Set(ByVal value As Date)
                Me("TarikhDarkhastBazarghah") = value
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

        Public Property UpdateDate() As Date
            Get
                Return Me.GetValue(Of Date)("UpdateDate")
            End Get
            Set(ByVal value As Date)
                Me("UpdateDate") = value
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

        Public Property KalaName() As String
            Get
                Return Me.GetValue(Of String)("KalaName")
            End Get
            Set(ByVal value As String)
                Me("KalaName") = value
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

        Public Property SumVaznCottage() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SumVaznCottage")
            End Get
            Set(ByVal value As Decimal)
                Me("SumVaznCottage") = value
            End Set
        End Property

        Public Property CottageDatePer() As String
            Get
                Return Me.GetValue(Of String)("CottageDatePer")
            End Get
            Set(ByVal value As String)
                Me("CottageDatePer") = value
            End Set
        End Property

        Public Property TarikhShoroPer() As String
            Get
                Return Me.GetValue(Of String)("TarikhShoroPer")
            End Get
            Set(ByVal value As String)
                Me("TarikhShoroPer") = value
            End Set
        End Property

        Public Property TarikhVorodKeshtiPer() As String
            Get
                Return Me.GetValue(Of String)("TarikhVorodKeshtiPer")
            End Get
            Set(ByVal value As String)
                Me("TarikhVorodKeshtiPer") = value
            End Set
        End Property

        Public Property TarikhParvanehPer() As String
            Get
                Return Me.GetValue(Of String)("TarikhParvanehPer")
            End Get
            Set(ByVal value As String)
                Me("TarikhParvanehPer") = value
            End Set
        End Property

        Public Property TarikhMojKhorojPer() As String
            Get
                Return Me.GetValue(Of String)("TarikhMojKhorojPer")
            End Get
            Set(ByVal value As String)
                Me("TarikhMojKhorojPer") = value
            End Set
        End Property

        Public Property TarikhDarkhastBazarghahPer() As String
            Get
                Return Me.GetValue(Of String)("TarikhDarkhastBazarghahPer")
            End Get
            Set(ByVal value As String)
                Me("TarikhDarkhastBazarghahPer") = value
            End Set
        End Property

        Public Property FroshandehName() As String
            Get
                Return Me.GetValue(Of String)("FroshandehName")
            End Get
            Set(ByVal value As String)
                Me("FroshandehName") = value
            End Set
        End Property

        Public Property InserterName() As String
            Get
                Return Me.GetValue(Of String)("InserterName")
            End Get
            Set(ByVal value As String)
                Me("InserterName") = value
            End Set
        End Property

        Public Property UpdaterName() As String
            Get
                Return Me.GetValue(Of String)("UpdaterName")
            End Get
            Set(ByVal value As String)
                Me("UpdaterName") = value
            End Set
        End Property

        Public Property vaznRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("vaznRem")
            End Get
            Set(ByVal value As Decimal)
                Me("vaznRem") = value
            End Set
        End Property

        Public Property TrucksWeigh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TrucksWeigh")
            End Get
            Set(ByVal value As Decimal)
                Me("TrucksWeigh") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsKeshtiNull() As Boolean
            Return Me.IsNull("Keshti")
        End Function

        Public Sub SetKeshtiNull()
            Me("Keshti") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBarbariNull() As Boolean
            Return Me.IsNull("Barbari")
        End Function

        Public Sub SetBarbariNull()
            Me("Barbari") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAnbarNull() As Boolean
            Return Me.IsNull("Anbar")
        End Function

        Public Sub SetAnbarNull()
            Me("Anbar") = Global.System.Convert.DBNull
        End Sub

        Public Function IsKalaTotalIDNull() As Boolean
            Return Me.IsNull("KalaTotalID")
        End Function

        Public Sub SetKalaTotalIDNull()
            Me("KalaTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsKalaControlIDNull() As Boolean
            Return Me.IsNull("KalaControlID")
        End Function

        Public Sub SetKalaControlIDNull()
            Me("KalaControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsKalaDetailID1Null() As Boolean
            Return Me.IsNull("KalaDetailID1")
        End Function

        Public Sub SetKalaDetailID1Null()
            Me("KalaDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsKalaDetailID2Null() As Boolean
            Return Me.IsNull("KalaDetailID2")
        End Function

        Public Sub SetKalaDetailID2Null()
            Me("KalaDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsShomarehNull() As Boolean
            Return Me.IsNull("Shomareh")
        End Function

        Public Sub SetShomarehNull()
            Me("Shomareh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhShoroNull() As Boolean
            Return Me.IsNull("TarikhShoro")
        End Function

        Public Sub SetTarikhShoroNull()
            Me("TarikhShoro") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCommisionNull() As Boolean
            Return Me.IsNull("Commision")
        End Function

        Public Sub SetCommisionNull()
            Me("Commision") = Global.System.Convert.DBNull
        End Sub

        Public Function IsParvanehNull() As Boolean
            Return Me.IsNull("Parvaneh")
        End Function

        Public Sub SetParvanehNull()
            Me("Parvaneh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVaznNull() As Boolean
            Return Me.IsNull("Vazn")
        End Function

        Public Sub SetVaznNull()
            Me("Vazn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOftNull() As Boolean
            Return Me.IsNull("Oft")
        End Function

        Public Sub SetOftNull()
            Me("Oft") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCottageNull() As Boolean
            Return Me.IsNull("Cottage")
        End Function

        Public Sub SetCottageNull()
            Me("Cottage") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCottageDateNull() As Boolean
            Return Me.IsNull("CottageDate")
        End Function

        Public Sub SetCottageDateNull()
            Me("CottageDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVaznCottageNull() As Boolean
            Return Me.IsNull("VaznCottage")
        End Function

        Public Sub SetVaznCottageNull()
            Me("VaznCottage") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhVorodKeshtiNull() As Boolean
            Return Me.IsNull("TarikhVorodKeshti")
        End Function

        Public Sub SetTarikhVorodKeshtiNull()
            Me("TarikhVorodKeshti") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFroshandehNull() As Boolean
            Return Me.IsNull("Froshandeh")
        End Function

        Public Sub SetFroshandehNull()
            Me("Froshandeh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarkhisKarNull() As Boolean
            Return Me.IsNull("TarkhisKar")
        End Function

        Public Sub SetTarkhisKarNull()
            Me("TarkhisKar") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInserterNull() As Boolean
            Return Me.IsNull("Inserter")
        End Function

        Public Sub SetInserterNull()
            Me("Inserter") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPishForoshNull() As Boolean
            Return Me.IsNull("PishForosh")
        End Function

        Public Sub SetPishForoshNull()
            Me("PishForosh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNull() As Boolean
            Return Me.IsNull("Updater")
        End Function

        Public Sub SetUpdaterNull()
            Me("Updater") = Global.System.Convert.DBNull
        End Sub

        Public Function IsShomSabtJahadNull() As Boolean
            Return Me.IsNull("ShomSabtJahad")
        End Function

        Public Sub SetShomSabtJahadNull()
            Me("ShomSabtJahad") = Global.System.Convert.DBNull
        End Sub

        Public Function IstxtParvanehNull() As Boolean
            Return Me.IsNull("txtParvaneh")
        End Function

        Public Sub SettxtParvanehNull()
            Me("txtParvaneh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhParvanehNull() As Boolean
            Return Me.IsNull("TarikhParvaneh")
        End Function

        Public Sub SetTarikhParvanehNull()
            Me("TarikhParvaneh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsShomarehNameJahadNull() As Boolean
            Return Me.IsNull("ShomarehNameJahad")
        End Function

        Public Sub SetShomarehNameJahadNull()
            Me("ShomarehNameJahad") = Global.System.Convert.DBNull
        End Sub

        Public Function IsShomarehDakheliNull() As Boolean
            Return Me.IsNull("ShomarehDakheli")
        End Function

        Public Sub SetShomarehDakheliNull()
            Me("ShomarehDakheli") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhMojKhorojNull() As Boolean
            Return Me.IsNull("TarikhMojKhoroj")
        End Function

        Public Sub SetTarikhMojKhorojNull()
            Me("TarikhMojKhoroj") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhDarkhastBazarghahNull() As Boolean
            Return Me.IsNull("TarikhDarkhastBazarghah")
        End Function

        Public Sub SetTarikhDarkhastBazarghahNull()
            Me("TarikhDarkhastBazarghah") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInsertDateNull() As Boolean
            Return Me.IsNull("InsertDate")
        End Function

        Public Sub SetInsertDateNull()
            Me("InsertDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdateDateNull() As Boolean
            Return Me.IsNull("UpdateDate")
        End Function

        Public Sub SetUpdateDateNull()
            Me("UpdateDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsKalaNameNull() As Boolean
            Return Me.IsNull("KalaName")
        End Function

        Public Sub SetKalaNameNull()
            Me("KalaName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSumVaznCottageNull() As Boolean
            Return Me.IsNull("SumVaznCottage")
        End Function

        Public Sub SetSumVaznCottageNull()
            Me("SumVaznCottage") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCottageDatePerNull() As Boolean
            Return Me.IsNull("CottageDatePer")
        End Function

        Public Sub SetCottageDatePerNull()
            Me("CottageDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhShoroPerNull() As Boolean
            Return Me.IsNull("TarikhShoroPer")
        End Function

        Public Sub SetTarikhShoroPerNull()
            Me("TarikhShoroPer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhVorodKeshtiPerNull() As Boolean
            Return Me.IsNull("TarikhVorodKeshtiPer")
        End Function

        Public Sub SetTarikhVorodKeshtiPerNull()
            Me("TarikhVorodKeshtiPer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhParvanehPerNull() As Boolean
            Return Me.IsNull("TarikhParvanehPer")
        End Function

        Public Sub SetTarikhParvanehPerNull()
            Me("TarikhParvanehPer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhMojKhorojPerNull() As Boolean
            Return Me.IsNull("TarikhMojKhorojPer")
        End Function

        Public Sub SetTarikhMojKhorojPerNull()
            Me("TarikhMojKhorojPer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTarikhDarkhastBazarghahPerNull() As Boolean
            Return Me.IsNull("TarikhDarkhastBazarghahPer")
        End Function

        Public Sub SetTarikhDarkhastBazarghahPerNull()
            Me("TarikhDarkhastBazarghahPer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFroshandehNameNull() As Boolean
            Return Me.IsNull("FroshandehName")
        End Function

        Public Sub SetFroshandehNameNull()
            Me("FroshandehName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInserterNameNull() As Boolean
            Return Me.IsNull("InserterName")
        End Function

        Public Sub SetInserterNameNull()
            Me("InserterName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNameNull() As Boolean
            Return Me.IsNull("UpdaterName")
        End Function

        Public Sub SetUpdaterNameNull()
            Me("UpdaterName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsvaznRemNull() As Boolean
            Return Me.IsNull("vaznRem")
        End Function

        Public Sub SetvaznRemNull()
            Me("vaznRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTrucksWeighNull() As Boolean
            Return Me.IsNull("TrucksWeigh")
        End Function

        Public Sub SetTrucksWeighNull()
            Me("TrucksWeigh") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccSellFactorTrucks.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccSellFactorTrucksDataTable
        Inherits AccDataTable(Of AccSellFactorTrucksRow)

        Public Sub New()
            MyBase.New("AccSellFactorTrucks")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("SellFactorID", GetType(Long))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("BSK", GetType(String))
            Me.AddColumn("BarName", GetType(String))
            Me.AddColumn("BarnameSerial", GetType(String))
            Me.AddColumn("ChaperControlID", GetType(Long))
            Me.AddColumn("ChaperDetailID1", GetType(Long))
            Me.AddColumn("ChaperDetailID2", GetType(Long))
            Me.AddColumn("ChaperPrice", GetType(Decimal))
            Me.AddColumn("ChaperTotalID", GetType(Long))
            Me.AddColumn("DocHeaderID", GetType(Long))
            Me.AddColumn("DocItemRelationID", GetType(Integer))
            Me.AddColumn("HamlControlID", GetType(Long))
            Me.AddColumn("HamlDetailID1", GetType(Long))
            Me.AddColumn("HamlDetailID2", GetType(Long))
            Me.AddColumn("HamlPrice", GetType(Decimal))
            Me.AddColumn("HamlTotalID", GetType(Long))
            Me.AddColumn("Pack", GetType(Integer))
            Me.AddColumn("TruckName", GetType(String))
            Me.AddColumn("TruckNo", GetType(String))
            Me.AddColumn("TruckTel", GetType(String))
            Me.AddColumn("Weigh", GetType(Decimal))
            Me.AddColumn("Date", GetType(Date))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property SellFactorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellFactorID")
            End Get
        End Property

        Public ReadOnly Property DocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemID")
            End Get
        End Property

        Public ReadOnly Property BSKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BSK")
            End Get
        End Property

        Public ReadOnly Property BarNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BarName")
            End Get
        End Property

        Public ReadOnly Property BarnameSerialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BarnameSerial")
            End Get
        End Property

        Public ReadOnly Property ChaperControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChaperControlID")
            End Get
        End Property

        Public ReadOnly Property ChaperDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChaperDetailID1")
            End Get
        End Property

        Public ReadOnly Property ChaperDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChaperDetailID2")
            End Get
        End Property

        Public ReadOnly Property ChaperPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChaperPrice")
            End Get
        End Property

        Public ReadOnly Property ChaperTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChaperTotalID")
            End Get
        End Property

        Public ReadOnly Property DocHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocHeaderID")
            End Get
        End Property

        Public ReadOnly Property DocItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemRelationID")
            End Get
        End Property

        Public ReadOnly Property HamlControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlControlID")
            End Get
        End Property

        Public ReadOnly Property HamlDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDetailID1")
            End Get
        End Property

        Public ReadOnly Property HamlDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDetailID2")
            End Get
        End Property

        Public ReadOnly Property HamlPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlPrice")
            End Get
        End Property

        Public ReadOnly Property HamlTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlTotalID")
            End Get
        End Property

        Public ReadOnly Property PackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Pack")
            End Get
        End Property

        Public ReadOnly Property TruckNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckName")
            End Get
        End Property

        Public ReadOnly Property TruckNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckNo")
            End Get
        End Property

        Public ReadOnly Property TruckTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckTel")
            End Get
        End Property

        Public ReadOnly Property WeighColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Weigh")
            End Get
        End Property

        Public ReadOnly Property _DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Date")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public Overloads Sub AddAccSellFactorTrucksRow(ByVal row As AccSellFactorTrucksRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccSellFactorTrucksRow(ByVal SellFactorID As Long, ByVal DocItemID As Long, ByVal BSK As String, ByVal BarName As String, ByVal BarnameSerial As String, ByVal ChaperControlID As Long, ByVal ChaperDetailID1 As Long, ByVal ChaperDetailID2 As Long, ByVal ChaperPrice As Decimal, ByVal ChaperTotalID As Long, ByVal DocHeaderID As Long, ByVal DocItemRelationID As Integer, ByVal HamlControlID As Long, ByVal HamlDetailID1 As Long, ByVal HamlDetailID2 As Long, ByVal HamlPrice As Decimal, ByVal HamlTotalID As Long, ByVal Pack As Integer, ByVal TruckName As String, ByVal TruckNo As String, ByVal TruckTel As String, ByVal Weigh As Decimal, ByVal _Date As Date) As AccSellFactorTrucksRow
            Return Me.AddRowValues(SellFactorID, DocItemID, BSK, BarName, BarnameSerial, ChaperControlID, ChaperDetailID1, ChaperDetailID2, ChaperPrice, ChaperTotalID, DocHeaderID, DocItemRelationID, HamlControlID, HamlDetailID1, HamlDetailID2, HamlPrice, HamlTotalID, Pack, TruckName, TruckNo, TruckTel, Weigh, _Date, Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccSellFactorTrucksRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccSellFactorTrucksRow() As AccSellFactorTrucksRow
            Return CType(Me.NewRow, AccSellFactorTrucksRow)
        End Function

        Public Sub RemoveAccSellFactorTrucksRow(ByVal row As AccSellFactorTrucksRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccSellFactorTrucksRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccSellFactorTrucks.
    '''</summary>
    Partial Public Class AccSellFactorTrucksRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property SellFactorID() As Long
            Get
                Return Me.GetValue(Of Long)("SellFactorID")
            End Get
            Set(ByVal value As Long)
                Me("SellFactorID") = value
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

        Public Property BSK() As String
            Get
                Return Me.GetValue(Of String)("BSK")
            End Get
            Set(ByVal value As String)
                Me("BSK") = value
            End Set
        End Property

        Public Property BarName() As String
            Get
                Return Me.GetValue(Of String)("BarName")
            End Get
            Set(ByVal value As String)
                Me("BarName") = value
            End Set
        End Property

        Public Property BarnameSerial() As String
            Get
                Return Me.GetValue(Of String)("BarnameSerial")
            End Get
            Set(ByVal value As String)
                Me("BarnameSerial") = value
            End Set
        End Property

        Public Property ChaperControlID() As Long
            Get
                Return Me.GetValue(Of Long)("ChaperControlID")
            End Get
            Set(ByVal value As Long)
                Me("ChaperControlID") = value
            End Set
        End Property

        Public Property ChaperDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("ChaperDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("ChaperDetailID1") = value
            End Set
        End Property

        Public Property ChaperDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("ChaperDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("ChaperDetailID2") = value
            End Set
        End Property

        Public Property ChaperPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChaperPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("ChaperPrice") = value
            End Set
        End Property

        Public Property ChaperTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("ChaperTotalID")
            End Get
            Set(ByVal value As Long)
                Me("ChaperTotalID") = value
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

        Public Property DocItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("DocItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("DocItemRelationID") = value
            End Set
        End Property

        Public Property HamlControlID() As Long
            Get
                Return Me.GetValue(Of Long)("HamlControlID")
            End Get
            Set(ByVal value As Long)
                Me("HamlControlID") = value
            End Set
        End Property

        Public Property HamlDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("HamlDetailID1") = value
            End Set
        End Property

        Public Property HamlDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("HamlDetailID2") = value
            End Set
        End Property

        Public Property HamlPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("HamlPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("HamlPrice") = value
            End Set
        End Property

        Public Property HamlTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("HamlTotalID")
            End Get
            Set(ByVal value As Long)
                Me("HamlTotalID") = value
            End Set
        End Property

        Public Property Pack() As Integer
            Get
                Return Me.GetValue(Of Integer)("Pack")
            End Get
            Set(ByVal value As Integer)
                Me("Pack") = value
            End Set
        End Property

        Public Property TruckName() As String
            Get
                Return Me.GetValue(Of String)("TruckName")
            End Get
            Set(ByVal value As String)
                Me("TruckName") = value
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

        Public Property TruckTel() As String
            Get
                Return Me.GetValue(Of String)("TruckTel")
            End Get
            Set(ByVal value As String)
                Me("TruckTel") = value
            End Set
        End Property

        Public Property Weigh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Weigh")
            End Get
            Set(ByVal value As Decimal)
                Me("Weigh") = value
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

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Function IsSellFactorIDNull() As Boolean
            Return Me.IsNull("SellFactorID")
        End Function

        Public Sub SetSellFactorIDNull()
            Me("SellFactorID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocItemIDNull() As Boolean
            Return Me.IsNull("DocItemID")
        End Function

        Public Sub SetDocItemIDNull()
            Me("DocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBSKNull() As Boolean
            Return Me.IsNull("BSK")
        End Function

        Public Sub SetBSKNull()
            Me("BSK") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBarNameNull() As Boolean
            Return Me.IsNull("BarName")
        End Function

        Public Sub SetBarNameNull()
            Me("BarName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBarnameSerialNull() As Boolean
            Return Me.IsNull("BarnameSerial")
        End Function

        Public Sub SetBarnameSerialNull()
            Me("BarnameSerial") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChaperControlIDNull() As Boolean
            Return Me.IsNull("ChaperControlID")
        End Function

        Public Sub SetChaperControlIDNull()
            Me("ChaperControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChaperDetailID1Null() As Boolean
            Return Me.IsNull("ChaperDetailID1")
        End Function

        Public Sub SetChaperDetailID1Null()
            Me("ChaperDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChaperDetailID2Null() As Boolean
            Return Me.IsNull("ChaperDetailID2")
        End Function

        Public Sub SetChaperDetailID2Null()
            Me("ChaperDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChaperPriceNull() As Boolean
            Return Me.IsNull("ChaperPrice")
        End Function

        Public Sub SetChaperPriceNull()
            Me("ChaperPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChaperTotalIDNull() As Boolean
            Return Me.IsNull("ChaperTotalID")
        End Function

        Public Sub SetChaperTotalIDNull()
            Me("ChaperTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocHeaderIDNull() As Boolean
            Return Me.IsNull("DocHeaderID")
        End Function

        Public Sub SetDocHeaderIDNull()
            Me("DocHeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocItemRelationIDNull() As Boolean
            Return Me.IsNull("DocItemRelationID")
        End Function

        Public Sub SetDocItemRelationIDNull()
            Me("DocItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlControlIDNull() As Boolean
            Return Me.IsNull("HamlControlID")
        End Function

        Public Sub SetHamlControlIDNull()
            Me("HamlControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDetailID1Null() As Boolean
            Return Me.IsNull("HamlDetailID1")
        End Function

        Public Sub SetHamlDetailID1Null()
            Me("HamlDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDetailID2Null() As Boolean
            Return Me.IsNull("HamlDetailID2")
        End Function

        Public Sub SetHamlDetailID2Null()
            Me("HamlDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlPriceNull() As Boolean
            Return Me.IsNull("HamlPrice")
        End Function

        Public Sub SetHamlPriceNull()
            Me("HamlPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlTotalIDNull() As Boolean
            Return Me.IsNull("HamlTotalID")
        End Function

        Public Sub SetHamlTotalIDNull()
            Me("HamlTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPackNull() As Boolean
            Return Me.IsNull("Pack")
        End Function

        Public Sub SetPackNull()
            Me("Pack") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckNameNull() As Boolean
            Return Me.IsNull("TruckName")
        End Function

        Public Sub SetTruckNameNull()
            Me("TruckName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckNoNull() As Boolean
            Return Me.IsNull("TruckNo")
        End Function

        Public Sub SetTruckNoNull()
            Me("TruckNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckTelNull() As Boolean
            Return Me.IsNull("TruckTel")
        End Function

        Public Sub SetTruckTelNull()
            Me("TruckTel") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWeighNull() As Boolean
            Return Me.IsNull("Weigh")
        End Function

        Public Sub SetWeighNull()
            Me("Weigh") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_DateNull() As Boolean
            Return Me.IsNull("Date")
        End Function

        Public Sub Set_DateNull()
            Me("Date") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Property AccDocItemRow() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItem_AccSellFactorTrucks")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItem_AccSellFactorTrucks")
            End Set
        End Property

        Public Property AccSellFactorRow() As AccSellFactorRow
            Get
                Return Me.GetParent(Of AccSellFactorRow)("FK_AccSellFactor_AccSellFactorTrucks")
            End Get
            Set(ByVal value As AccSellFactorRow)
                Me.SetParent(value, "FK_AccSellFactor_AccSellFactorTrucks")
            End Set
        End Property

        Public Function GetAccSellFactorTrucksViewRows() As AccSellFactorTrucksViewRow()
            Return Me.GetChildren(Of AccSellFactorTrucksViewRow)("AccSellFactorTrucks_AccSellFactorTrucksView")
        End Function

    End Class

    '''<summary>
    '''The table AccSellFactorTrucksView.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccSellFactorTrucksViewDataTable
        Inherits AccDataTable(Of AccSellFactorTrucksViewRow)

        Public Sub New()
            MyBase.New("AccSellFactorTrucksView")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("Canceler", GetType(Long))
            Me.AddColumn("CancelerName", GetType(String))
            Me.AddColumn("HamlControlID", GetType(Long))
            Me.AddColumn("HamlDetailID1", GetType(Long))
            Me.AddColumn("HamlDetailID2", GetType(Long))
            Me.AddColumn("HamlTotalID", GetType(Long))
            Me.AddColumn("Inserter", GetType(Long))
            Me.AddColumn("InserterName", GetType(String))
            Me.AddColumn("TruckTel", GetType(String))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("UpdaterName", GetType(String))
            Me.AddColumn("_Haml_Driver", GetType(String))
            Me.AddColumn("UnitName", GetType(String))
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property CancelerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Canceler")
            End Get
        End Property

        Public ReadOnly Property CancelerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CancelerName")
            End Get
        End Property

        Public ReadOnly Property HamlControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlControlID")
            End Get
        End Property

        Public ReadOnly Property HamlDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDetailID1")
            End Get
        End Property

        Public ReadOnly Property HamlDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDetailID2")
            End Get
        End Property

        Public ReadOnly Property HamlTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlTotalID")
            End Get
        End Property

        Public ReadOnly Property InserterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inserter")
            End Get
        End Property

        Public ReadOnly Property InserterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InserterName")
            End Get
        End Property

        Public ReadOnly Property TruckTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TruckTel")
            End Get
        End Property

        Public ReadOnly Property UpdaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Updater")
            End Get
        End Property

        Public ReadOnly Property UpdaterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdaterName")
            End Get
        End Property

        Public ReadOnly Property _Haml_DriverColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("_Haml_Driver")
            End Get
        End Property

        Public ReadOnly Property UnitNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitName")
            End Get
        End Property

        Public Overloads Sub AddAccSellFactorTrucksViewRow(ByVal row As AccSellFactorTrucksViewRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccSellFactorTrucksViewRow(ByVal ID As Long, ByVal Canceler As Long, ByVal CancelerName As String, ByVal HamlControlID As Long, ByVal HamlDetailID1 As Long, ByVal HamlDetailID2 As Long, ByVal HamlTotalID As Long, ByVal Inserter As Long, ByVal InserterName As String, ByVal TruckTel As String, ByVal Updater As Long, ByVal UpdaterName As String, ByVal _Haml_Driver As String, ByVal UnitName As String) As AccSellFactorTrucksViewRow
            Return Me.AddRowValues(ID, Canceler, CancelerName, HamlControlID, HamlDetailID1, HamlDetailID2, HamlTotalID, Inserter, InserterName, TruckTel, Updater, UpdaterName, _Haml_Driver, UnitName)
        End Function

        Public Function NewAccSellFactorTrucksViewRow() As AccSellFactorTrucksViewRow
            Return CType(Me.NewRow, AccSellFactorTrucksViewRow)
        End Function

        Public Sub RemoveAccSellFactorTrucksViewRow(ByVal row As AccSellFactorTrucksViewRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccSellFactorTrucksViewRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccSellFactorTrucksView.
    '''</summary>
    Partial Public Class AccSellFactorTrucksViewRow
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

        Public Property Canceler() As Long
            Get
                Return Me.GetValue(Of Long)("Canceler")
            End Get
            Set(ByVal value As Long)
                Me("Canceler") = value
            End Set
        End Property

        Public Property CancelerName() As String
            Get
                Return Me.GetValue(Of String)("CancelerName")
            End Get
            Set(ByVal value As String)
                Me("CancelerName") = value
            End Set
        End Property

        Public Property HamlControlID() As Long
            Get
                Return Me.GetValue(Of Long)("HamlControlID")
            End Get
            Set(ByVal value As Long)
                Me("HamlControlID") = value
            End Set
        End Property

        Public Property HamlDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("HamlDetailID1") = value
            End Set
        End Property

        Public Property HamlDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("HamlDetailID2") = value
            End Set
        End Property

        Public Property HamlTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("HamlTotalID")
            End Get
            Set(ByVal value As Long)
                Me("HamlTotalID") = value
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

        Public Property InserterName() As String
            Get
                Return Me.GetValue(Of String)("InserterName")
            End Get
            Set(ByVal value As String)
                Me("InserterName") = value
            End Set
        End Property

        Public Property TruckTel() As String
            Get
                Return Me.GetValue(Of String)("TruckTel")
            End Get
            Set(ByVal value As String)
                Me("TruckTel") = value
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

        Public Property UpdaterName() As String
            Get
                Return Me.GetValue(Of String)("UpdaterName")
            End Get
            Set(ByVal value As String)
                Me("UpdaterName") = value
            End Set
        End Property

        Public Property _Haml_Driver() As String
            Get
                Return Me.GetValue(Of String)("_Haml_Driver")
            End Get
            Set(ByVal value As String)
                Me("_Haml_Driver") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCancelerNull() As Boolean
            Return Me.IsNull("Canceler")
        End Function

        Public Sub SetCancelerNull()
            Me("Canceler") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCancelerNameNull() As Boolean
            Return Me.IsNull("CancelerName")
        End Function

        Public Sub SetCancelerNameNull()
            Me("CancelerName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlControlIDNull() As Boolean
            Return Me.IsNull("HamlControlID")
        End Function

        Public Sub SetHamlControlIDNull()
            Me("HamlControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDetailID1Null() As Boolean
            Return Me.IsNull("HamlDetailID1")
        End Function

        Public Sub SetHamlDetailID1Null()
            Me("HamlDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDetailID2Null() As Boolean
            Return Me.IsNull("HamlDetailID2")
        End Function

        Public Sub SetHamlDetailID2Null()
            Me("HamlDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlTotalIDNull() As Boolean
            Return Me.IsNull("HamlTotalID")
        End Function

        Public Sub SetHamlTotalIDNull()
            Me("HamlTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInserterNull() As Boolean
            Return Me.IsNull("Inserter")
        End Function

        Public Sub SetInserterNull()
            Me("Inserter") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInserterNameNull() As Boolean
            Return Me.IsNull("InserterName")
        End Function

        Public Sub SetInserterNameNull()
            Me("InserterName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTruckTelNull() As Boolean
            Return Me.IsNull("TruckTel")
        End Function

        Public Sub SetTruckTelNull()
            Me("TruckTel") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNull() As Boolean
            Return Me.IsNull("Updater")
        End Function

        Public Sub SetUpdaterNull()
            Me("Updater") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNameNull() As Boolean
            Return Me.IsNull("UpdaterName")
        End Function

        Public Sub SetUpdaterNameNull()
            Me("UpdaterName") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_Haml_DriverNull() As Boolean
            Return Me.IsNull("_Haml_Driver")
        End Function

        Public Sub Set_Haml_DriverNull()
            Me("_Haml_Driver") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNameNull() As Boolean
            Return Me.IsNull("UnitName")
        End Function

        Public Sub SetUnitNameNull()
            Me("UnitName") = Global.System.Convert.DBNull
        End Sub

        Public Property AccSellFactorTrucksRow() As AccSellFactorTrucksRow
            Get
                Return Me.GetParent(Of AccSellFactorTrucksRow)("AccSellFactorTrucks_AccSellFactorTrucksView")
            End Get
            Set(ByVal value As AccSellFactorTrucksRow)
                Me.SetParent(value, "AccSellFactorTrucks_AccSellFactorTrucksView")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table AccValuesInDocs.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccValuesInDocsDataTable
        Inherits AccDataTable(Of AccValuesInDocsRow)

        Public Sub New()
            MyBase.New("AccValuesInDocs")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
        End Sub

        Public Overloads Sub AddAccValuesInDocsRow(ByVal row As AccValuesInDocsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccValuesInDocsRow() As AccValuesInDocsRow
            Return Me.AddRowValues()
        End Function

        Public Function NewAccValuesInDocsRow() As AccValuesInDocsRow
            Return CType(Me.NewRow, AccValuesInDocsRow)
        End Function

        Public Sub RemoveAccValuesInDocsRow(ByVal row As AccValuesInDocsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccValuesInDocsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccValuesInDocs.
    '''</summary>
    Partial Public Class AccValuesInDocsRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

    End Class

    '''<summary>
    '''The table AccWarehouse.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccWarehouseDataTable
        Inherits AccDataTable(Of AccWarehouseRow)

        Public Sub New()
            MyBase.New("AccWarehouse")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("HamlDocItemID", GetType(Long))
            Me.AddColumn("TakhfifDocItemID", GetType(Long))
            Me.AddColumn("CostCenter", GetType(Integer))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("HamlAndOther", GetType(Decimal))
            Me.AddColumn("HamlDocCreditControlID", GetType(Long))
            Me.AddColumn("HamlDocCreditDetailID1", GetType(Long))
            Me.AddColumn("HamlDocCreditDetailID2", GetType(Long))
            Me.AddColumn("HamlDocCreditTotalID", GetType(Long))
            Me.AddColumn("HamlDocDebitControlID", GetType(Long))
            Me.AddColumn("HamlDocDebitDetailID1", GetType(Long))
            Me.AddColumn("HamlDocDebitDetailID2", GetType(Long))
            Me.AddColumn("HamlDocDebitTotalID", GetType(Long))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("InOROut", GetType(Integer))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("PersonControlID", GetType(Long))
            Me.AddColumn("PersonDetailID1", GetType(Long))
            Me.AddColumn("PersonDetailID2", GetType(Long))
            Me.AddColumn("PersonTotalID", GetType(Long))
            Me.AddColumn("Project", GetType(Integer))
            Me.AddColumn("Takhfif", GetType(Decimal))
            Me.AddColumn("WarehouseID", GetType(Long))
            Me.AddColumn("Date", GetType(Date))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property HamlDocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDocItemID")
            End Get
        End Property

        Public ReadOnly Property TakhfifDocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TakhfifDocItemID")
            End Get
        End Property

        Public ReadOnly Property CostCenterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CostCenter")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
            End Get
        End Property

        Public ReadOnly Property HamlAndOtherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlAndOther")
            End Get
        End Property

        Public ReadOnly Property HamlDocCreditControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDocCreditControlID")
            End Get
        End Property

        Public ReadOnly Property HamlDocCreditDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDocCreditDetailID1")
            End Get
        End Property

        Public ReadOnly Property HamlDocCreditDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDocCreditDetailID2")
            End Get
        End Property

        Public ReadOnly Property HamlDocCreditTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDocCreditTotalID")
            End Get
        End Property

        Public ReadOnly Property HamlDocDebitControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDocDebitControlID")
            End Get
        End Property

        Public ReadOnly Property HamlDocDebitDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDocDebitDetailID1")
            End Get
        End Property

        Public ReadOnly Property HamlDocDebitDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDocDebitDetailID2")
            End Get
        End Property

        Public ReadOnly Property HamlDocDebitTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HamlDocDebitTotalID")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property InOROutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InOROut")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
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

        Public ReadOnly Property PersonTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTotalID")
            End Get
        End Property

        Public ReadOnly Property ProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Project")
            End Get
        End Property

        Public ReadOnly Property TakhfifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Takhfif")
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

        Public Overloads Sub AddAccWarehouseRow(ByVal row As AccWarehouseRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccWarehouseRow(ByVal HamlDocItemID As Long, ByVal TakhfifDocItemID As Long, ByVal CostCenter As Integer, ByVal Description As String, ByVal Flags As Integer, ByVal HamlAndOther As Decimal, ByVal HamlDocCreditControlID As Long, ByVal HamlDocCreditDetailID1 As Long, ByVal HamlDocCreditDetailID2 As Long, ByVal HamlDocCreditTotalID As Long, ByVal HamlDocDebitControlID As Long, ByVal HamlDocDebitDetailID1 As Long, ByVal HamlDocDebitDetailID2 As Long, ByVal HamlDocDebitTotalID As Long, ByVal InOROut As Integer, ByVal Number As Integer, ByVal PersonControlID As Long, ByVal PersonDetailID1 As Long, ByVal PersonDetailID2 As Long, ByVal PersonTotalID As Long, ByVal Project As Integer, ByVal Takhfif As Decimal, ByVal WarehouseID As Long, ByVal _Date As Date) As AccWarehouseRow
            Return Me.AddRowValues(HamlDocItemID, TakhfifDocItemID, CostCenter, Description, Flags, HamlAndOther, HamlDocCreditControlID, HamlDocCreditDetailID1, HamlDocCreditDetailID2, HamlDocCreditTotalID, HamlDocDebitControlID, HamlDocDebitDetailID1, HamlDocDebitDetailID2, HamlDocDebitTotalID, Nothing, InOROut, Number, PersonControlID, PersonDetailID1, PersonDetailID2, PersonTotalID, Project, Takhfif, WarehouseID, _Date)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccWarehouseRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccWarehouseRow() As AccWarehouseRow
            Return CType(Me.NewRow, AccWarehouseRow)
        End Function

        Public Sub RemoveAccWarehouseRow(ByVal row As AccWarehouseRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccWarehouseRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccWarehouse.
    '''</summary>
    Partial Public Class AccWarehouseRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property HamlDocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDocItemID")
            End Get
            Set(ByVal value As Long)
                Me("HamlDocItemID") = value
            End Set
        End Property

        Public Property TakhfifDocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("TakhfifDocItemID")
            End Get
            Set(ByVal value As Long)
                Me("TakhfifDocItemID") = value
            End Set
        End Property

        Public Property CostCenter() As Integer
            Get
                Return Me.GetValue(Of Integer)("CostCenter")
            End Get
            Set(ByVal value As Integer)
                Me("CostCenter") = value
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

        Public Property Flags() As Integer
            Get
                Return Me.GetValue(Of Integer)("Flags")
            End Get
            Set(ByVal value As Integer)
                Me("Flags") = value
            End Set
        End Property

        Public Property HamlAndOther() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("HamlAndOther")
            End Get
            Set(ByVal value As Decimal)
                Me("HamlAndOther") = value
            End Set
        End Property

        Public Property HamlDocCreditControlID() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDocCreditControlID")
            End Get
            Set(ByVal value As Long)
                Me("HamlDocCreditControlID") = value
            End Set
        End Property

        Public Property HamlDocCreditDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDocCreditDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("HamlDocCreditDetailID1") = value
            End Set
        End Property

        Public Property HamlDocCreditDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDocCreditDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("HamlDocCreditDetailID2") = value
            End Set
        End Property

        Public Property HamlDocCreditTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDocCreditTotalID")
            End Get
            Set(ByVal value As Long)
                Me("HamlDocCreditTotalID") = value
            End Set
        End Property

        Public Property HamlDocDebitControlID() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDocDebitControlID")
            End Get
            Set(ByVal value As Long)
                Me("HamlDocDebitControlID") = value
            End Set
        End Property

        Public Property HamlDocDebitDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDocDebitDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("HamlDocDebitDetailID1") = value
            End Set
        End Property

        Public Property HamlDocDebitDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDocDebitDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("HamlDocDebitDetailID2") = value
            End Set
        End Property

        Public Property HamlDocDebitTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("HamlDocDebitTotalID")
            End Get
            Set(ByVal value As Long)
                Me("HamlDocDebitTotalID") = value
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

        Public Property InOROut() As Integer
            Get
                Return Me.GetValue(Of Integer)("InOROut")
            End Get
            Set(ByVal value As Integer)
                Me("InOROut") = value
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

        Public Property PersonTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("PersonTotalID")
            End Get
            Set(ByVal value As Long)
                Me("PersonTotalID") = value
            End Set
        End Property

        Public Property Project() As Integer
            Get
                Return Me.GetValue(Of Integer)("Project")
            End Get
            Set(ByVal value As Integer)
                Me("Project") = value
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

        Public Function IsHamlDocItemIDNull() As Boolean
            Return Me.IsNull("HamlDocItemID")
        End Function

        Public Sub SetHamlDocItemIDNull()
            Me("HamlDocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTakhfifDocItemIDNull() As Boolean
            Return Me.IsNull("TakhfifDocItemID")
        End Function

        Public Sub SetTakhfifDocItemIDNull()
            Me("TakhfifDocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCostCenterNull() As Boolean
            Return Me.IsNull("CostCenter")
        End Function

        Public Sub SetCostCenterNull()
            Me("CostCenter") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlAndOtherNull() As Boolean
            Return Me.IsNull("HamlAndOther")
        End Function

        Public Sub SetHamlAndOtherNull()
            Me("HamlAndOther") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDocCreditControlIDNull() As Boolean
            Return Me.IsNull("HamlDocCreditControlID")
        End Function

        Public Sub SetHamlDocCreditControlIDNull()
            Me("HamlDocCreditControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDocCreditDetailID1Null() As Boolean
            Return Me.IsNull("HamlDocCreditDetailID1")
        End Function

        Public Sub SetHamlDocCreditDetailID1Null()
            Me("HamlDocCreditDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDocCreditDetailID2Null() As Boolean
            Return Me.IsNull("HamlDocCreditDetailID2")
        End Function

        Public Sub SetHamlDocCreditDetailID2Null()
            Me("HamlDocCreditDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDocCreditTotalIDNull() As Boolean
            Return Me.IsNull("HamlDocCreditTotalID")
        End Function

        Public Sub SetHamlDocCreditTotalIDNull()
            Me("HamlDocCreditTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDocDebitControlIDNull() As Boolean
            Return Me.IsNull("HamlDocDebitControlID")
        End Function

        Public Sub SetHamlDocDebitControlIDNull()
            Me("HamlDocDebitControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDocDebitDetailID1Null() As Boolean
            Return Me.IsNull("HamlDocDebitDetailID1")
        End Function

        Public Sub SetHamlDocDebitDetailID1Null()
            Me("HamlDocDebitDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDocDebitDetailID2Null() As Boolean
            Return Me.IsNull("HamlDocDebitDetailID2")
        End Function

        Public Sub SetHamlDocDebitDetailID2Null()
            Me("HamlDocDebitDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHamlDocDebitTotalIDNull() As Boolean
            Return Me.IsNull("HamlDocDebitTotalID")
        End Function

        Public Sub SetHamlDocDebitTotalIDNull()
            Me("HamlDocDebitTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInOROutNull() As Boolean
            Return Me.IsNull("InOROut")
        End Function

        Public Sub SetInOROutNull()
            Me("InOROut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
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

        Public Function IsPersonTotalIDNull() As Boolean
            Return Me.IsNull("PersonTotalID")
        End Function

        Public Sub SetPersonTotalIDNull()
            Me("PersonTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsProjectNull() As Boolean
            Return Me.IsNull("Project")
        End Function

        Public Sub SetProjectNull()
            Me("Project") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTakhfifNull() As Boolean
            Return Me.IsNull("Takhfif")
        End Function

        Public Sub SetTakhfifNull()
            Me("Takhfif") = Global.System.Convert.DBNull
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

        Public Function GetAccWarehouseDetailsRows() As AccWarehouseDetailsRow()
            Return Me.GetChildren(Of AccWarehouseDetailsRow)("FK_AccWarehouse_AccWarehouseDetails")
        End Function

        Public Property AccDocItemRowByAccDocItemAccWarehouseTakhfif() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItemAccWarehouseTakhfif")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItemAccWarehouseTakhfif")
            End Set
        End Property

        Public Property AccDocItemRowByAccDocItemAccWarehouse1Haml() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItemAccWarehouse1Haml")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItemAccWarehouse1Haml")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table AccWarehouseDelivery.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccWarehouseDeliveryDataTable
        Inherits AccDataTable(Of AccWarehouseDeliveryRow)

        Public Sub New()
            MyBase.New("AccWarehouseDelivery")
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

        Public Overloads Sub AddAccWarehouseDeliveryRow(ByVal row As AccWarehouseDeliveryRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccWarehouseDeliveryRow() As AccWarehouseDeliveryRow
            Return Me.AddRowValues(Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccWarehouseDeliveryRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccWarehouseDeliveryRow() As AccWarehouseDeliveryRow
            Return CType(Me.NewRow, AccWarehouseDeliveryRow)
        End Function

        Public Sub RemoveAccWarehouseDeliveryRow(ByVal row As AccWarehouseDeliveryRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccWarehouseDeliveryRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccWarehouseDelivery.
    '''</summary>
    Partial Public Class AccWarehouseDeliveryRow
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
    '''The table AccWarehouseDetails.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccWarehouseDetailsDataTable
        Inherits AccDataTable(Of AccWarehouseDetailsRow)

        Public Sub New()
            MyBase.New("AccWarehouseDetails")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("ExpDate", GetType(Date))
            Me.AddColumn("Haml", GetType(Decimal))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("NetPrice", GetType(Decimal))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("PrdDate", GetType(Date))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("RequestUnit", GetType(Long))
            Me.AddColumn("SFBarbari", GetType(String))
            Me.AddColumn("SFKeshti", GetType(String))
            Me.AddColumn("SFMabda", GetType(String))
            Me.AddColumn("SFMojavez", GetType(String))
            Me.AddColumn("Takhfif", GetType(Decimal))
            Me.AddColumn("Time", GetType(Integer))
            Me.AddColumn("TotalPrice", GetType(Decimal))
            Me.AddColumn("Value2", GetType(Decimal))
            Me.AddColumn("WarehouseID", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property DocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemID")
            End Get
        End Property

        Public ReadOnly Property ExpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ExpDate")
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

        Public ReadOnly Property PrdDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrdDate")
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

        Public ReadOnly Property SFBarbariColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SFBarbari")
            End Get
        End Property

        Public ReadOnly Property SFKeshtiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SFKeshti")
            End Get
        End Property

        Public ReadOnly Property SFMabdaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SFMabda")
            End Get
        End Property

        Public ReadOnly Property SFMojavezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SFMojavez")
            End Get
        End Property

        Public ReadOnly Property TakhfifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Takhfif")
            End Get
        End Property

        Public ReadOnly Property TimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Time")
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

        Public ReadOnly Property WarehouseIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseID")
            End Get
        End Property

        Public Overloads Sub AddAccWarehouseDetailsRow(ByVal row As AccWarehouseDetailsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccWarehouseDetailsRow(ByVal Description As String, ByVal DocItemID As Long, ByVal ExpDate As Date, ByVal Haml As Decimal, ByVal NetPrice As Decimal, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal OrderTotalID As Long, ByVal PrdDate As Date, ByVal Request As Decimal, ByVal RequestUnit As Long, ByVal SFBarbari As String, ByVal SFKeshti As String, ByVal SFMabda As String, ByVal SFMojavez As String, ByVal Takhfif As Decimal, ByVal Time As Integer, ByVal TotalPrice As Decimal, ByVal Value2 As Decimal, ByVal WarehouseID As Long) As AccWarehouseDetailsRow
            Return Me.AddRowValues(Description, DocItemID, ExpDate, Haml, Nothing, NetPrice, OrderControlID, OrderDetailID1, OrderDetailID2, OrderTotalID, PrdDate, Request, RequestUnit, SFBarbari, SFKeshti, SFMabda, SFMojavez, Takhfif, Time, TotalPrice, Value2, WarehouseID)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccWarehouseDetailsRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccWarehouseDetailsRow() As AccWarehouseDetailsRow
            Return CType(Me.NewRow, AccWarehouseDetailsRow)
        End Function

        Public Sub RemoveAccWarehouseDetailsRow(ByVal row As AccWarehouseDetailsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccWarehouseDetailsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccWarehouseDetails.
    '''</summary>
    Partial Public Class AccWarehouseDetailsRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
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

        Public Property ExpDate() As Date
            Get
                Return Me.GetValue(Of Date)("ExpDate")
            End Get
            Set(ByVal value As Date)
                Me("ExpDate") = value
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

        Public Property PrdDate() As Date
            Get
                Return Me.GetValue(Of Date)("PrdDate")
            End Get
            Set(ByVal value As Date)
                Me("PrdDate") = value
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

        Public Property SFBarbari() As String
            Get
                Return Me.GetValue(Of String)("SFBarbari")
            End Get
            Set(ByVal value As String)
                Me("SFBarbari") = value
            End Set
        End Property

        Public Property SFKeshti() As String
            Get
                Return Me.GetValue(Of String)("SFKeshti")
            End Get
            Set(ByVal value As String)
                Me("SFKeshti") = value
            End Set
        End Property

        Public Property SFMabda() As String
            Get
                Return Me.GetValue(Of String)("SFMabda")
            End Get
            Set(ByVal value As String)
                Me("SFMabda") = value
            End Set
        End Property

        Public Property SFMojavez() As String
            Get
                Return Me.GetValue(Of String)("SFMojavez")
            End Get
            Set(ByVal value As String)
                Me("SFMojavez") = value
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

        Public Property Time() As Integer
            Get
                Return Me.GetValue(Of Integer)("Time")
            End Get
            Set(ByVal value As Integer)
                Me("Time") = value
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

        Public Property WarehouseID() As Long
            Get
                Return Me.GetValue(Of Long)("WarehouseID")
            End Get
            Set(ByVal value As Long)
                Me("WarehouseID") = value
            End Set
        End Property

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocItemIDNull() As Boolean
            Return Me.IsNull("DocItemID")
        End Function

        Public Sub SetDocItemIDNull()
            Me("DocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsExpDateNull() As Boolean
            Return Me.IsNull("ExpDate")
        End Function

        Public Sub SetExpDateNull()
            Me("ExpDate") = Global.System.Convert.DBNull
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

        Public Function IsPrdDateNull() As Boolean
            Return Me.IsNull("PrdDate")
        End Function

        Public Sub SetPrdDateNull()
            Me("PrdDate") = Global.System.Convert.DBNull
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

        Public Function IsSFBarbariNull() As Boolean
            Return Me.IsNull("SFBarbari")
        End Function

        Public Sub SetSFBarbariNull()
            Me("SFBarbari") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSFKeshtiNull() As Boolean
            Return Me.IsNull("SFKeshti")
        End Function

        Public Sub SetSFKeshtiNull()
            Me("SFKeshti") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSFMabdaNull() As Boolean
            Return Me.IsNull("SFMabda")
        End Function

        Public Sub SetSFMabdaNull()
            Me("SFMabda") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSFMojavezNull() As Boolean
            Return Me.IsNull("SFMojavez")
        End Function

        Public Sub SetSFMojavezNull()
            Me("SFMojavez") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTakhfifNull() As Boolean
            Return Me.IsNull("Takhfif")
        End Function

        Public Sub SetTakhfifNull()
            Me("Takhfif") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTimeNull() As Boolean
            Return Me.IsNull("Time")
        End Function

        Public Sub SetTimeNull()
            Me("Time") = Global.System.Convert.DBNull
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

        Public Function IsWarehouseIDNull() As Boolean
            Return Me.IsNull("WarehouseID")
        End Function

        Public Sub SetWarehouseIDNull()
            Me("WarehouseID") = Global.System.Convert.DBNull
        End Sub

        Public Property AccWarehouseRow() As AccWarehouseRow
            Get
                Return Me.GetParent(Of AccWarehouseRow)("FK_AccWarehouse_AccWarehouseDetails")
            End Get
            Set(ByVal value As AccWarehouseRow)
                Me.SetParent(value, "FK_AccWarehouse_AccWarehouseDetails")
            End Set
        End Property

        Public Property AccDocItemRow() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("AccDocItem_AccWarehouseDetails")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "AccDocItem_AccWarehouseDetails")
            End Set
        End Property

        Public Function GetViwAccWarehouseDetailsRows() As ViwAccWarehouseDetailsRow()
            Return Me.GetChildren(Of ViwAccWarehouseDetailsRow)("AccWarehouseDetails_ViwAccWarehouseDetails")
        End Function

        Public Property ViwAccWarehouseDetailsRow() As ViwAccWarehouseDetailsRow
            Get
                Return Me.GetParent(Of ViwAccWarehouseDetailsRow)("ViwAccWarehouseDetails_AccWarehouseDetails")
            End Get
            Set(ByVal value As ViwAccWarehouseDetailsRow)
                Me.SetParent(value, "ViwAccWarehouseDetails_AccWarehouseDetails")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table ChequeList.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ChequeListDataTable
        Inherits AccDataTable(Of ChequeListRow)

        Public Sub New()
            MyBase.New("ChequeList")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("DebitTotalID", GetType(Long))
            Me.AddColumn("DebitControlID", GetType(Long))
            Me.AddColumn("DebitDetailID1", GetType(Long))
            Me.AddColumn("DebitDetailID2", GetType(Long))
            Me.AddColumn("CreditTotalID", GetType(Long))
            Me.AddColumn("CreditControlID", GetType(Long))
            Me.AddColumn("CreditDetailID1", GetType(Long))
            Me.AddColumn("CreditDetailID2", GetType(Long))
            Me.AddColumn("PrimaryTotalID", GetType(Long))
            Me.AddColumn("PrimaryControlID", GetType(Long))
            Me.AddColumn("PrimaryDetailID1", GetType(Long))
            Me.AddColumn("PrimaryDetailID2", GetType(Long))
            Me.AddColumn("PrimaryTitle", GetType(String))
            Me.AddColumn("DebitTitle", GetType(String))
            Me.AddColumn("CreditTitle", GetType(String))
            Me.AddColumn("ChequeNo", GetType(Decimal))
            Me.AddColumn("ChequeDatePer", GetType(String))
            Me.AddColumn("ChequeValue", GetType(Decimal))
            Me.AddColumn("ChequeTypeID", GetType(Integer))
            Me.AddColumn("ChequeType", GetType(Integer))
            Me.AddColumn("EO", GetType(Boolean))
            Me.AddColumn("ItemDescription", GetType(String))
            Me.AddColumn("Kind", GetType(String))
            Me.AddColumn("Status", GetType(Integer))
            Me.AddColumn("DocDate", GetType(Date))
            Me.AddColumn("CostCenter", GetType(Integer))
            Me.AddColumn("Project", GetType(Integer))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property DebitTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitTotalID")
            End Get
        End Property

        Public ReadOnly Property DebitControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitControlID")
            End Get
        End Property

        Public ReadOnly Property DebitDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitDetailID1")
            End Get
        End Property

        Public ReadOnly Property DebitDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitDetailID2")
            End Get
        End Property

        Public ReadOnly Property CreditTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditTotalID")
            End Get
        End Property

        Public ReadOnly Property CreditControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditControlID")
            End Get
        End Property

        Public ReadOnly Property CreditDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditDetailID1")
            End Get
        End Property

        Public ReadOnly Property CreditDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditDetailID2")
            End Get
        End Property

        Public ReadOnly Property PrimaryTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrimaryTotalID")
            End Get
        End Property

        Public ReadOnly Property PrimaryControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrimaryControlID")
            End Get
        End Property

        Public ReadOnly Property PrimaryDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrimaryDetailID1")
            End Get
        End Property

        Public ReadOnly Property PrimaryDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrimaryDetailID2")
            End Get
        End Property

        Public ReadOnly Property PrimaryTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrimaryTitle")
            End Get
        End Property

        Public ReadOnly Property DebitTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitTitle")
            End Get
        End Property

        Public ReadOnly Property CreditTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditTitle")
            End Get
        End Property

        Public ReadOnly Property ChequeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeNo")
            End Get
        End Property

        Public ReadOnly Property ChequeDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeDatePer")
            End Get
        End Property

        Public ReadOnly Property ChequeValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeValue")
            End Get
        End Property

        Public ReadOnly Property ChequeTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeTypeID")
            End Get
        End Property

        Public ReadOnly Property ChequeTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeType")
            End Get
        End Property

        Public ReadOnly Property EOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("EO")
            End Get
        End Property

        Public ReadOnly Property ItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ItemDescription")
            End Get
        End Property

        Public ReadOnly Property KindColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Kind")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
            End Get
        End Property

        Public ReadOnly Property DocDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDate")
            End Get
        End Property

        Public ReadOnly Property CostCenterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CostCenter")
            End Get
        End Property

        Public ReadOnly Property ProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Project")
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

        Public Overloads Sub AddChequeListRow(ByVal row As ChequeListRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddChequeListRow(ByVal ID As Long, ByVal DebitTotalID As Long, ByVal DebitControlID As Long, ByVal DebitDetailID1 As Long, ByVal DebitDetailID2 As Long, ByVal CreditTotalID As Long, ByVal CreditControlID As Long, ByVal CreditDetailID1 As Long, ByVal CreditDetailID2 As Long, ByVal PrimaryTotalID As Long, ByVal PrimaryControlID As Long, ByVal PrimaryDetailID1 As Long, ByVal PrimaryDetailID2 As Long, ByVal PrimaryTitle As String, ByVal DebitTitle As String, ByVal CreditTitle As String, ByVal ChequeNo As Decimal, ByVal ChequeDatePer As String, ByVal ChequeValue As Decimal, ByVal ChequeTypeID As Integer, ByVal ChequeType As Integer, ByVal EO As Boolean, ByVal ItemDescription As String, ByVal Kind As String, ByVal Status As Integer, ByVal DocDate As Date, ByVal CostCenter As Integer, ByVal Project As Integer) As ChequeListRow
            Return Me.AddRowValues(ID, DebitTotalID, DebitControlID, DebitDetailID1, DebitDetailID2, CreditTotalID, CreditControlID, CreditDetailID1, CreditDetailID2, PrimaryTotalID, PrimaryControlID, PrimaryDetailID1, PrimaryDetailID2, PrimaryTitle, DebitTitle, CreditTitle, ChequeNo, ChequeDatePer, ChequeValue, ChequeTypeID, ChequeType, EO, ItemDescription, Kind, Status, DocDate, CostCenter, Project, Nothing, Nothing)
        End Function

        Public Function FindByID(ByVal ID As Long) As ChequeListRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewChequeListRow() As ChequeListRow
            Return CType(Me.NewRow, ChequeListRow)
        End Function

        Public Sub RemoveChequeListRow(ByVal row As ChequeListRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ChequeListRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ChequeList.
    '''</summary>
    Partial Public Class ChequeListRow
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

        Public Property DebitTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("DebitTotalID")
            End Get
            Set(ByVal value As Long)
                Me("DebitTotalID") = value
            End Set
        End Property

        Public Property DebitControlID() As Long
            Get
                Return Me.GetValue(Of Long)("DebitControlID")
            End Get
            Set(ByVal value As Long)
                Me("DebitControlID") = value
            End Set
        End Property

        Public Property DebitDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("DebitDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("DebitDetailID1") = value
            End Set
        End Property

        Public Property DebitDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("DebitDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("DebitDetailID2") = value
            End Set
        End Property

        Public Property CreditTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("CreditTotalID")
            End Get
            Set(ByVal value As Long)
                Me("CreditTotalID") = value
            End Set
        End Property

        Public Property CreditControlID() As Long
            Get
                Return Me.GetValue(Of Long)("CreditControlID")
            End Get
            Set(ByVal value As Long)
                Me("CreditControlID") = value
            End Set
        End Property

        Public Property CreditDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("CreditDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("CreditDetailID1") = value
            End Set
        End Property

        Public Property CreditDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("CreditDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("CreditDetailID2") = value
            End Set
        End Property

        Public Property PrimaryTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("PrimaryTotalID")
            End Get
            Set(ByVal value As Long)
                Me("PrimaryTotalID") = value
            End Set
        End Property

        Public Property PrimaryControlID() As Long
            Get
                Return Me.GetValue(Of Long)("PrimaryControlID")
            End Get
            Set(ByVal value As Long)
                Me("PrimaryControlID") = value
            End Set
        End Property

        Public Property PrimaryDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("PrimaryDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("PrimaryDetailID1") = value
            End Set
        End Property

        Public Property PrimaryDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("PrimaryDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("PrimaryDetailID2") = value
            End Set
        End Property

        Public Property PrimaryTitle() As String
            Get
                Return Me.GetValue(Of String)("PrimaryTitle")
            End Get
            Set(ByVal value As String)
                Me("PrimaryTitle") = value
            End Set
        End Property

        Public Property DebitTitle() As String
            Get
                Return Me.GetValue(Of String)("DebitTitle")
            End Get
            Set(ByVal value As String)
                Me("DebitTitle") = value
            End Set
        End Property

        Public Property CreditTitle() As String
            Get
                Return Me.GetValue(Of String)("CreditTitle")
            End Get
            Set(ByVal value As String)
                Me("CreditTitle") = value
            End Set
        End Property

        Public Property ChequeNo() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeNo")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeNo") = value
            End Set
        End Property

        Public Property ChequeDatePer() As String
            Get
                Return Me.GetValue(Of String)("ChequeDatePer")
            End Get
            Set(ByVal value As String)
                Me("ChequeDatePer") = value
            End Set
        End Property

        Public Property ChequeValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeValue")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeValue") = value
            End Set
        End Property

        Public Property ChequeTypeID() As Integer
            Get
                Return Me.GetValue(Of Integer)("ChequeTypeID")
            End Get
            Set(ByVal value As Integer)
                Me("ChequeTypeID") = value
            End Set
        End Property

        Public Property ChequeType() As Integer
            Get
                Return Me.GetValue(Of Integer)("ChequeType")
            End Get
            Set(ByVal value As Integer)
                Me("ChequeType") = value
            End Set
        End Property

        Public Property EO() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("EO")
            End Get
            Set(ByVal value As Boolean)
                Me("EO") = value
            End Set
        End Property

        Public Property ItemDescription() As String
            Get
                Return Me.GetValue(Of String)("ItemDescription")
            End Get
            Set(ByVal value As String)
                Me("ItemDescription") = value
            End Set
        End Property

        Public Property Kind() As String
            Get
                Return Me.GetValue(Of String)("Kind")
            End Get
            Set(ByVal value As String)
                Me("Kind") = value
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

        Public Property DocDate() As Date
            Get
                Return Me.GetValue(Of Date)("DocDate")
            End Get
            Set(ByVal value As Date)
                Me("DocDate") = value
            End Set
        End Property

        Public Property CostCenter() As Integer
            Get
                Return Me.GetValue(Of Integer)("CostCenter")
            End Get
            Set(ByVal value As Integer)
                Me("CostCenter") = value
            End Set
        End Property

        Public Property Project() As Integer
            Get
                Return Me.GetValue(Of Integer)("Project")
            End Get
            Set(ByVal value As Integer)
                Me("Project") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitTotalIDNull() As Boolean
            Return Me.IsNull("DebitTotalID")
        End Function

        Public Sub SetDebitTotalIDNull()
            Me("DebitTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitControlIDNull() As Boolean
            Return Me.IsNull("DebitControlID")
        End Function

        Public Sub SetDebitControlIDNull()
            Me("DebitControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitDetailID1Null() As Boolean
            Return Me.IsNull("DebitDetailID1")
        End Function

        Public Sub SetDebitDetailID1Null()
            Me("DebitDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitDetailID2Null() As Boolean
            Return Me.IsNull("DebitDetailID2")
        End Function

        Public Sub SetDebitDetailID2Null()
            Me("DebitDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditTotalIDNull() As Boolean
            Return Me.IsNull("CreditTotalID")
        End Function

        Public Sub SetCreditTotalIDNull()
            Me("CreditTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditControlIDNull() As Boolean
            Return Me.IsNull("CreditControlID")
        End Function

        Public Sub SetCreditControlIDNull()
            Me("CreditControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditDetailID1Null() As Boolean
            Return Me.IsNull("CreditDetailID1")
        End Function

        Public Sub SetCreditDetailID1Null()
            Me("CreditDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditDetailID2Null() As Boolean
            Return Me.IsNull("CreditDetailID2")
        End Function

        Public Sub SetCreditDetailID2Null()
            Me("CreditDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrimaryTotalIDNull() As Boolean
            Return Me.IsNull("PrimaryTotalID")
        End Function

        Public Sub SetPrimaryTotalIDNull()
            Me("PrimaryTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrimaryControlIDNull() As Boolean
            Return Me.IsNull("PrimaryControlID")
        End Function

        Public Sub SetPrimaryControlIDNull()
            Me("PrimaryControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrimaryDetailID1Null() As Boolean
            Return Me.IsNull("PrimaryDetailID1")
        End Function

        Public Sub SetPrimaryDetailID1Null()
            Me("PrimaryDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrimaryDetailID2Null() As Boolean
            Return Me.IsNull("PrimaryDetailID2")
        End Function

        Public Sub SetPrimaryDetailID2Null()
            Me("PrimaryDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrimaryTitleNull() As Boolean
            Return Me.IsNull("PrimaryTitle")
        End Function

        Public Sub SetPrimaryTitleNull()
            Me("PrimaryTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitTitleNull() As Boolean
            Return Me.IsNull("DebitTitle")
        End Function

        Public Sub SetDebitTitleNull()
            Me("DebitTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditTitleNull() As Boolean
            Return Me.IsNull("CreditTitle")
        End Function

        Public Sub SetCreditTitleNull()
            Me("CreditTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeNoNull() As Boolean
            Return Me.IsNull("ChequeNo")
        End Function

        Public Sub SetChequeNoNull()
            Me("ChequeNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeDatePerNull() As Boolean
            Return Me.IsNull("ChequeDatePer")
        End Function

        Public Sub SetChequeDatePerNull()
            Me("ChequeDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeValueNull() As Boolean
            Return Me.IsNull("ChequeValue")
        End Function

        Public Sub SetChequeValueNull()
            Me("ChequeValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeTypeIDNull() As Boolean
            Return Me.IsNull("ChequeTypeID")
        End Function

        Public Sub SetChequeTypeIDNull()
            Me("ChequeTypeID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeTypeNull() As Boolean
            Return Me.IsNull("ChequeType")
        End Function

        Public Sub SetChequeTypeNull()
            Me("ChequeType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsEONull() As Boolean
            Return Me.IsNull("EO")
        End Function

        Public Sub SetEONull()
            Me("EO") = Global.System.Convert.DBNull
        End Sub

        Public Function IsItemDescriptionNull() As Boolean
            Return Me.IsNull("ItemDescription")
        End Function

        Public Sub SetItemDescriptionNull()
            Me("ItemDescription") = Global.System.Convert.DBNull
        End Sub

        Public Function IsKindNull() As Boolean
            Return Me.IsNull("Kind")
        End Function

        Public Sub SetKindNull()
            Me("Kind") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDateNull() As Boolean
            Return Me.IsNull("DocDate")
        End Function

        Public Sub SetDocDateNull()
            Me("DocDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCostCenterNull() As Boolean
            Return Me.IsNull("CostCenter")
        End Function

        Public Sub SetCostCenterNull()
            Me("CostCenter") = Global.System.Convert.DBNull
        End Sub

        Public Function IsProjectNull() As Boolean
            Return Me.IsNull("Project")
        End Function

        Public Sub SetProjectNull()
            Me("Project") = Global.System.Convert.DBNull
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
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("NetPrice", GetType(Decimal))
            Me.AddColumn("OrderTitle", GetType(String))
            Me.AddColumn("UnitName", GetType(String))
            Me.AddColumn("OrderCode", GetType(String))
            Me.AddColumn("Unit2Name", GetType(String))
            Me.AddColumn("UsedDocNumber", GetType(String))
        End Sub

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

        Public ReadOnly Property OrderTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTitle")
            End Get
        End Property

        Public ReadOnly Property UnitNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitName")
            End Get
        End Property

        Public ReadOnly Property OrderCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderCode")
            End Get
        End Property

        Public ReadOnly Property Unit2NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Unit2Name")
            End Get
        End Property

        Public ReadOnly Property UsedDocNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UsedDocNumber")
            End Get
        End Property

        Public Overloads Sub AddViwAccWarehouseDetailsRow(ByVal row As ViwAccWarehouseDetailsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwAccWarehouseDetailsRow(ByVal ID As Long, ByVal NetPrice As Decimal, ByVal OrderTitle As String, ByVal UnitName As String, ByVal OrderCode As String, ByVal Unit2Name As String, ByVal UsedDocNumber As String) As ViwAccWarehouseDetailsRow
            Return Me.AddRowValues(ID, NetPrice, OrderTitle, UnitName, OrderCode, Unit2Name, UsedDocNumber)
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

        Public Property OrderTitle() As String
            Get
                Return Me.GetValue(Of String)("OrderTitle")
            End Get
            Set(ByVal value As String)
                Me("OrderTitle") = value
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

        Public Property OrderCode() As String
            Get
                Return Me.GetValue(Of String)("OrderCode")
            End Get
            Set(ByVal value As String)
                Me("OrderCode") = value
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

        Public Property UsedDocNumber() As String
            Get
                Return Me.GetValue(Of String)("UsedDocNumber", "")
            End Get
            Set(ByVal value As String)
                Me("UsedDocNumber") = value
            End Set
        End Property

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

        Public Function IsOrderTitleNull() As Boolean
            Return Me.IsNull("OrderTitle")
        End Function

        Public Sub SetOrderTitleNull()
            Me("OrderTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNameNull() As Boolean
            Return Me.IsNull("UnitName")
        End Function

        Public Sub SetUnitNameNull()
            Me("UnitName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderCodeNull() As Boolean
            Return Me.IsNull("OrderCode")
        End Function

        Public Sub SetOrderCodeNull()
            Me("OrderCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnit2NameNull() As Boolean
            Return Me.IsNull("Unit2Name")
        End Function

        Public Sub SetUnit2NameNull()
            Me("Unit2Name") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUsedDocNumberNull() As Boolean
            Return Me.IsNull("UsedDocNumber")
        End Function

        Public Sub SetUsedDocNumberNull()
            Me("UsedDocNumber") = Global.System.Convert.DBNull
        End Sub

        Public Property AccWarehouseDetailsRow() As AccWarehouseDetailsRow
            Get
                Return Me.GetParent(Of AccWarehouseDetailsRow)("AccWarehouseDetails_ViwAccWarehouseDetails")
            End Get
            Set(ByVal value As AccWarehouseDetailsRow)
                Me.SetParent(value, "AccWarehouseDetails_ViwAccWarehouseDetails")
            End Set
        End Property

        Public Function GetAccWarehouseDetailsRows() As AccWarehouseDetailsRow()
            Return Me.GetChildren(Of AccWarehouseDetailsRow)("ViwAccWarehouseDetails_AccWarehouseDetails")
        End Function

    End Class

    '''<summary>
    '''The table viwPayaInOutList.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class viwPayaInOutListDataTable
        Inherits AccDataTable(Of viwPayaInOutListRow)

        Public Sub New()
            MyBase.New("viwPayaInOutList")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
        End Sub

        Public Overloads Sub AddviwPayaInOutListRow(ByVal row As viwPayaInOutListRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddviwPayaInOutListRow() As viwPayaInOutListRow
            Return Me.AddRowValues()
        End Function

        Public Function NewviwPayaInOutListRow() As viwPayaInOutListRow
            Return CType(Me.NewRow, viwPayaInOutListRow)
        End Function

        Public Sub RemoveviwPayaInOutListRow(ByVal row As viwPayaInOutListRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New viwPayaInOutListRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of viwPayaInOutList.
    '''</summary>
    Partial Public Class viwPayaInOutListRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

    End Class

End Class
