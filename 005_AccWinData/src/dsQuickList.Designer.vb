Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsQuickList.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsQuickList")>  _
Partial Public Class dsQuickList
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsQuickList")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New dtQuickListDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtQuickList() As dtQuickListDataTable
        Get
            Return CType(Me.Tables("dtQuickList"), dtQuickListDataTable)
        End Get
    End Property

    '''<summary>
    '''The table dtQuickList.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class dtQuickListDataTable
        Inherits AccDataTable(Of dtQuickListRow)

        Public Sub New()
            MyBase.New("dtQuickList")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("Value", GetType(String))
        End Sub

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value")
            End Get
        End Property

        Public Overloads Sub AdddtQuickListRow(ByVal row As dtQuickListRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtQuickListRow(ByVal Title As String, ByVal Value As String) As dtQuickListRow
            Return Me.AddRowValues(Title, Value)
        End Function

        Public Function NewdtQuickListRow() As dtQuickListRow
            Return CType(Me.NewRow, dtQuickListRow)
        End Function

        Public Sub RemovedtQuickListRow(ByVal row As dtQuickListRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtQuickListRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of dtQuickList.
    '''</summary>
    Partial Public Class dtQuickListRow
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

        Public Property Value() As String
            Get
                Return Me.GetValue(Of String)("Value")
            End Get
            Set(ByVal value As String)
                Me("Value") = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValueNull() As Boolean
            Return Me.IsNull("Value")
        End Function

        Public Sub SetValueNull()
            Me("Value") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
