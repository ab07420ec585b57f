Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsUsers.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsUsers")>  _
Partial Public Class dsUsers
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsUsers")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New SecUserDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SecUser() As SecUserDataTable
        Get
            Return CType(Me.Tables("SecUser"), SecUserDataTable)
        End Get
    End Property

    '''<summary>
    '''The table SecUser.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class SecUserDataTable
        Inherits AccDataTable(Of SecUserRow)

        Public Sub New()
            MyBase.New("SecUser")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Family", GetType(String))
            Me.AddColumn("Name", GetType(String))
            Me.AddColumn("UserName", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property FamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Family")
            End Get
        End Property

        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Name")
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UserName")
            End Get
        End Property

        Public Overloads Sub AddSecUserRow(ByVal row As SecUserRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddSecUserRow(ByVal Family As String, ByVal Name As String, ByVal UserName As String) As SecUserRow
            Return Me.AddRowValues(Nothing, Family, Name, UserName)
        End Function

        Public Function FindByID(ByVal ID As Long) As SecUserRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewSecUserRow() As SecUserRow
            Return CType(Me.NewRow, SecUserRow)
        End Function

        Public Sub RemoveSecUserRow(ByVal row As SecUserRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SecUserRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of SecUser.
    '''</summary>
    Partial Public Class SecUserRow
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

        Public Property Family() As String
            Get
                Return Me.GetValue(Of String)("Family")
            End Get
            Set(ByVal value As String)
                Me("Family") = value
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

        Public Property UserName() As String
            Get
                Return Me.GetValue(Of String)("UserName")
            End Get
            Set(ByVal value As String)
                Me("UserName") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFamilyNull() As Boolean
            Return Me.IsNull("Family")
        End Function

        Public Sub SetFamilyNull()
            Me("Family") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNameNull() As Boolean
            Return Me.IsNull("Name")
        End Function

        Public Sub SetNameNull()
            Me("Name") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull("UserName")
        End Function

        Public Sub SetUserNameNull()
            Me("UserName") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
