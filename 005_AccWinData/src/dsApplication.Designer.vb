Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsApplication.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsApplication")>  _
Partial Public Class dsApplication
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsApplication")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New MelliCardsDataTable())
        Me.Tables.Add(New SmallListsDataTable())
        Me.Tables.Add(New TitleVaueDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MelliCards() As MelliCardsDataTable
        Get
            Return CType(Me.Tables("MelliCards"), MelliCardsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SmallLists() As SmallListsDataTable
        Get
            Return CType(Me.Tables("SmallLists"), SmallListsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TitleVaue() As TitleVaueDataTable
        Get
            Return CType(Me.Tables("TitleVaue"), TitleVaueDataTable)
        End Get
    End Property

    '''<summary>
    '''The table MelliCards.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class MelliCardsDataTable
        Inherits AccDataTable(Of MelliCardsRow)

        Public Sub New()
            MyBase.New("MelliCards")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Name", GetType(String))
            Me.AddColumn("NameNoSpace", GetType(String))
            Me.SetKey("ID")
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

        Public ReadOnly Property NameNoSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NameNoSpace")
            End Get
        End Property

        Public Overloads Sub AddMelliCardsRow(ByVal row As MelliCardsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddMelliCardsRow(ByVal Name As String, ByVal NameNoSpace As String) As MelliCardsRow
            Return Me.AddRowValues(Nothing, Name, NameNoSpace)
        End Function

        Public Function FindByID(ByVal ID As Long) As MelliCardsRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewMelliCardsRow() As MelliCardsRow
            Return CType(Me.NewRow, MelliCardsRow)
        End Function

        Public Sub RemoveMelliCardsRow(ByVal row As MelliCardsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MelliCardsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of MelliCards.
    '''</summary>
    Partial Public Class MelliCardsRow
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

        Public Property Name() As String
            Get
                Return Me.GetValue(Of String)("Name")
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property NameNoSpace() As String
            Get
                Return Me.GetValue(Of String)("NameNoSpace")
            End Get
            Set(ByVal value As String)
                Me("NameNoSpace") = value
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

        Public Function IsNameNoSpaceNull() As Boolean
            Return Me.IsNull("NameNoSpace")
        End Function

        Public Sub SetNameNoSpaceNull()
            Me("NameNoSpace") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table SmallLists.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class SmallListsDataTable
        Inherits AccDataTable(Of SmallListsRow)

        Public Sub New()
            MyBase.New("SmallLists")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("OrderBy", GetType(Integer))
            Me.AddColumn("Description", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property OrderByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderBy")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public Overloads Sub AddSmallListsRow(ByVal row As SmallListsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddSmallListsRow(ByVal Type As Integer, ByVal Title As String, ByVal OrderBy As Integer, ByVal Description As String) As SmallListsRow
            Return Me.AddRowValues(Nothing, Type, Title, OrderBy, Description)
        End Function

        Public Function FindByID(ByVal ID As Long) As SmallListsRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewSmallListsRow() As SmallListsRow
            Return CType(Me.NewRow, SmallListsRow)
        End Function

        Public Sub RemoveSmallListsRow(ByVal row As SmallListsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SmallListsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of SmallLists.
    '''</summary>
    Partial Public Class SmallListsRow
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

        Public Property Type() As Integer
            Get
                Return Me.GetValue(Of Integer)("Type")
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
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

        Public Property OrderBy() As Integer
            Get
                Return Me.GetValue(Of Integer)("OrderBy")
            End Get
            Set(ByVal value As Integer)
                Me("OrderBy") = value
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

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderByNull() As Boolean
            Return Me.IsNull("OrderBy")
        End Function

        Public Sub SetOrderByNull()
            Me("OrderBy") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table TitleVaue.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class TitleVaueDataTable
        Inherits AccDataTable(Of TitleVaueRow)

        Public Sub New()
            MyBase.New("TitleVaue")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("OrderBy", GetType(Integer))
            Me.AddColumn("Value", GetType(Decimal))
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property OrderByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderBy")
            End Get
        End Property

        Public ReadOnly Property ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value")
            End Get
        End Property

        Public Overloads Sub AddTitleVaueRow(ByVal row As TitleVaueRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddTitleVaueRow(ByVal Title As String, ByVal OrderBy As Integer, ByVal Value As Decimal) As TitleVaueRow
            Return Me.AddRowValues(Nothing, Title, OrderBy, Value)
        End Function

        Public Function NewTitleVaueRow() As TitleVaueRow
            Return CType(Me.NewRow, TitleVaueRow)
        End Function

        Public Sub RemoveTitleVaueRow(ByVal row As TitleVaueRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TitleVaueRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of TitleVaue.
    '''</summary>
    Partial Public Class TitleVaueRow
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

        Public Property Title() As String
            Get
                Return Me.GetValue(Of String)("Title")
            End Get
            Set(ByVal value As String)
                Me("Title") = value
            End Set
        End Property

        Public Property OrderBy() As Integer
            Get
                Return Me.GetValue(Of Integer)("OrderBy")
            End Get
            Set(ByVal value As Integer)
                Me("OrderBy") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderByNull() As Boolean
            Return Me.IsNull("OrderBy")
        End Function

        Public Sub SetOrderByNull()
            Me("OrderBy") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValueNull() As Boolean
            Return Me.IsNull("Value")
        End Function

        Public Sub SetValueNull()
            Me("Value") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
