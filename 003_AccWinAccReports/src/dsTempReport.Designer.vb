Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsTempReport: the warehouse's working tables. AccWareProductTree (the bill
'''of materials, filled by dsTempReportTableAdapters.AccWareProductTreeTableAdapter) and
'''WareNames (the warehouse list that Warehouse.FillWarehouseList puts in a BindingSource).
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsTempReport")>  _
Partial Public Class dsTempReport
    Inherits Global.AccWinData.AccDataSet

    Public Sub New()
        MyBase.New("dsTempReport")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New AccWareProductTreeDataTable())
        Me.Tables.Add(New WareNamesDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccWareProductTree() As AccWareProductTreeDataTable
        Get
            Return CType(Me.Tables("AccWareProductTree"), AccWareProductTreeDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WareNames() As WareNamesDataTable
        Get
            Return CType(Me.Tables("WareNames"), WareNamesDataTable)
        End Get
    End Property

    '''<summary>
    '''The table AccWareProductTree: the components (TotalID..DetailID2, Value per Type) of a
    '''product (MainTotalID..MainDetailID2) in a warehouse (0: every warehouse).
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccWareProductTreeDataTable
        Inherits Global.AccWinData.AccDataTable(Of AccWareProductTreeRow)

        Public Sub New()
            MyBase.New("AccWareProductTree")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("WarehouseNo", GetType(Integer))
            Me.AddColumn("MainTotalID", GetType(Long))
            Me.AddColumn("MainControlID", GetType(Long))
            Me.AddColumn("MainDetailID1", GetType(Long))
            Me.AddColumn("MainDetailID2", GetType(Long))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("MainUnit", GetType(Long))
            Me.AddColumn("Value", GetType(Decimal))
            Me.AddColumn("Unit", GetType(Long))
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property WarehouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WarehouseNo")
            End Get
        End Property

        Public ReadOnly Property MainTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MainTotalID")
            End Get
        End Property

        Public ReadOnly Property MainControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MainControlID")
            End Get
        End Property

        Public ReadOnly Property MainDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MainDetailID1")
            End Get
        End Property

        Public ReadOnly Property MainDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MainDetailID2")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property MainUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MainUnit")
            End Get
        End Property

        Public ReadOnly Property ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value")
            End Get
        End Property

        Public ReadOnly Property UnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Unit")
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

        Public Overloads Sub AddAccWareProductTreeRow(ByVal row As AccWareProductTreeRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccWareProductTreeRow(ByVal WarehouseNo As Integer, ByVal MainTotalID As Long, ByVal MainControlID As Long, ByVal MainDetailID1 As Long, ByVal MainDetailID2 As Long, ByVal Type As Integer, ByVal MainUnit As Long, ByVal Value As Decimal, ByVal Unit As Long, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal UpdateDate As Date, ByVal Updater As Long) As AccWareProductTreeRow
            Return Me.AddRowValues(Nothing, WarehouseNo, MainTotalID, MainControlID, MainDetailID1, MainDetailID2, Type, MainUnit, Value, Unit, TotalID, ControlID, DetailID1, DetailID2, UpdateDate, Updater)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccWareProductTreeRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccWareProductTreeRow() As AccWareProductTreeRow
            Return CType(Me.NewRow, AccWareProductTreeRow)
        End Function

        Public Sub RemoveAccWareProductTreeRow(ByVal row As AccWareProductTreeRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccWareProductTreeRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccWareProductTree.
    '''</summary>
    Partial Public Class AccWareProductTreeRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property WarehouseNo() As Integer
            Get
                Return Me.GetValue(Of Integer)("WarehouseNo")
            End Get
            Set(ByVal value As Integer)
                Me("WarehouseNo") = value
            End Set
        End Property

        Public Property MainTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("MainTotalID")
            End Get
            Set(ByVal value As Long)
                Me("MainTotalID") = value
            End Set
        End Property

        Public Property MainControlID() As Long
            Get
                Return Me.GetValue(Of Long)("MainControlID")
            End Get
            Set(ByVal value As Long)
                Me("MainControlID") = value
            End Set
        End Property

        Public Property MainDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("MainDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("MainDetailID1") = value
            End Set
        End Property

        Public Property MainDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("MainDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("MainDetailID2") = value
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

        Public Property MainUnit() As Long
            Get
                Return Me.GetValue(Of Long)("MainUnit")
            End Get
            Set(ByVal value As Long)
                Me("MainUnit") = value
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

        Public Property Unit() As Long
            Get
                Return Me.GetValue(Of Long)("Unit")
            End Get
            Set(ByVal value As Long)
                Me("Unit") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseNoNull() As Boolean
            Return Me.IsNull("WarehouseNo")
        End Function

        Public Sub SetWarehouseNoNull()
            Me("WarehouseNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainTotalIDNull() As Boolean
            Return Me.IsNull("MainTotalID")
        End Function

        Public Sub SetMainTotalIDNull()
            Me("MainTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainControlIDNull() As Boolean
            Return Me.IsNull("MainControlID")
        End Function

        Public Sub SetMainControlIDNull()
            Me("MainControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainDetailID1Null() As Boolean
            Return Me.IsNull("MainDetailID1")
        End Function

        Public Sub SetMainDetailID1Null()
            Me("MainDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainDetailID2Null() As Boolean
            Return Me.IsNull("MainDetailID2")
        End Function

        Public Sub SetMainDetailID2Null()
            Me("MainDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainUnitNull() As Boolean
            Return Me.IsNull("MainUnit")
        End Function

        Public Sub SetMainUnitNull()
            Me("MainUnit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValueNull() As Boolean
            Return Me.IsNull("Value")
        End Function

        Public Sub SetValueNull()
            Me("Value") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNull() As Boolean
            Return Me.IsNull("Unit")
        End Function

        Public Sub SetUnitNull()
            Me("Unit") = Global.System.Convert.DBNull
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
    '''The table WareNames: one row a warehouse (ID, name, code); IsExtra marks the rows that
    '''stand for no single warehouse (all warehouses, unknown warehouse, the caller's own item).
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class WareNamesDataTable
        Inherits Global.AccWinData.AccDataTable(Of WareNamesRow)

        Public Sub New()
            MyBase.New("WareNames")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Short))
            Me.AddColumn("Name", GetType(String))
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("IsExtra", GetType(Boolean))
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Name")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property IsExtraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsExtra")
            End Get
        End Property

        Public Overloads Sub AddWareNamesRow(ByVal row As WareNamesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddWareNamesRow(ByVal ID As Short, ByVal Name As String, ByVal Code As String, ByVal IsExtra As Boolean) As WareNamesRow
            Return Me.AddRowValues(ID, Name, Code, IsExtra)
        End Function

        Public Function NewWareNamesRow() As WareNamesRow
            Return CType(Me.NewRow, WareNamesRow)
        End Function

        Public Sub RemoveWareNamesRow(ByVal row As WareNamesRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WareNamesRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of WareNames.
    '''</summary>
    Partial Public Class WareNamesRow
        Inherits Global.AccWinData.AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ID() As Short
            Get
                Return Me.GetValue(Of Short)("ID")
            End Get
            Set(ByVal value As Short)
                Me("ID") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.GetValue(Of String)("Name")
            End Get
            Set(ByVal value As String)
                Me("Name") = value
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

        Public Property IsExtra() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsExtra")
            End Get
            Set(ByVal value As Boolean)
                Me("IsExtra") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNameNull() As Boolean
            Return Me.IsNull("Name")
        End Function

        Public Sub SetNameNull()
            Me("Name") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsExtraNull() As Boolean
            Return Me.IsNull("IsExtra")
        End Function

        Public Sub SetIsExtraNull()
            Me("IsExtra") = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
