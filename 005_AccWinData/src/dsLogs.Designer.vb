Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsLogs.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsLogs")>  _
Partial Public Class dsLogs
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsLogs")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New DocItemDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DocItem() As DocItemDataTable
        Get
            Return CType(Me.Tables("DocItem"), DocItemDataTable)
        End Get
    End Property

    '''<summary>
    '''The table DocItem.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class DocItemDataTable
        Inherits AccDataTable(Of DocItemRow)

        Public Sub New()
            MyBase.New("DocItem")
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

        Public Overloads Sub AddDocItemRow(ByVal row As DocItemRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddDocItemRow(ByVal HeaderID As Long, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal Description As String, ByVal ShowOrder As Integer, ByVal RelationID As Integer, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal RelationTable As Integer, ByVal RelationTableID As Long, ByVal Confirmed As Long, ByVal Flags As Integer, ByVal FormData As String, ByVal CostCenter As Integer, ByVal Project As Integer) As DocItemRow
            Return Me.AddRowValues(Nothing, HeaderID, TotalID, ControlID, DetailID1, DetailID2, Credit, Debit, Description, ShowOrder, RelationID, UpdateDate, Updater, RelationTable, RelationTableID, Confirmed, Flags, FormData, CostCenter, Project)
        End Function

        Public Function FindByID(ByVal ID As Long) As DocItemRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewDocItemRow() As DocItemRow
            Return CType(Me.NewRow, DocItemRow)
        End Function

        Public Sub RemoveDocItemRow(ByVal row As DocItemRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DocItemRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of DocItem.
    '''</summary>
    Partial Public Class DocItemRow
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

    End Class

End Class

Namespace dsLogsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of DocItem.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class DocItemTableAdapter
        Inherits AccTableAdapter

        Public Sub New()
            MyBase.New("DocItem", "SELECT ID, HeaderID, TotalID, ControlID, DetailID1, DetailID2, Credit, Debit, Description, ShowOrder, RelationID, UpdateDate, Updater, RelationTable, RelationTableID, Confirmed, Flags, FormData, CostCenter, Project FROM AccDocItem")
        End Sub

        Public Overloads Overridable Function Fill(ByVal dataTable As dsLogs.DocItemDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function

        Public Overloads Overridable Function GetData() As dsLogs.DocItemDataTable
            Dim dataTable As New dsLogs.DocItemDataTable()
            Me.FillTable(dataTable)
            Return dataTable
        End Function

    End Class

End Namespace
