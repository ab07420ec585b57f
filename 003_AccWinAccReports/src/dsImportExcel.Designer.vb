Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsImportExcel: the columns of an Excel sheet that ImportExcel lists, and the
'''column of the target table each one goes to.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsImportExcel")>  _
Partial Public Class dsImportExcel
    Inherits Global.AccWinData.AccDataSet

    Public Sub New()
        MyBase.New("dsImportExcel")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New ImportExcelDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ImportExcel() As ImportExcelDataTable
        Get
            Return CType(Me.Tables("ImportExcel"), ImportExcelDataTable)
        End Get
    End Property

    '''<summary>
    '''The table ImportExcel: one row an Excel column (ExcelCol), with its title, longest sample
    '''value, type (number or text), longest length and the target column (ToColumn).
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ImportExcelDataTable
        Inherits Global.AccWinData.AccDataTable(Of ImportExcelRow)

        Public Sub New()
            MyBase.New("ImportExcel")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("FirstValue", GetType(String))
            Me.AddColumn("Type", GetType(String))
            Me.AddColumn("MaxLen", GetType(Integer))
            Me.AddColumn("ToColumn", GetType(String))
            Me.AddColumn("ExcelCol", GetType(Integer))
        End Sub

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property FirstValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FirstValue")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property MaxLenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MaxLen")
            End Get
        End Property

        Public ReadOnly Property ToColumnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ToColumn")
            End Get
        End Property

        Public ReadOnly Property ExcelColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ExcelCol")
            End Get
        End Property

        Public Overloads Sub AddImportExcelRow(ByVal row As ImportExcelRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddImportExcelRow(ByVal Selected As Boolean, ByVal Title As String, ByVal FirstValue As String, ByVal Type As String, ByVal MaxLen As Integer, ByVal ToColumn As String, ByVal ExcelCol As Integer) As ImportExcelRow
            Return Me.AddRowValues(Selected, Title, FirstValue, Type, MaxLen, ToColumn, ExcelCol)
        End Function

        Public Function NewImportExcelRow() As ImportExcelRow
            Return CType(Me.NewRow, ImportExcelRow)
        End Function

        Public Sub RemoveImportExcelRow(ByVal row As ImportExcelRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ImportExcelRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ImportExcel.
    '''</summary>
    Partial Public Class ImportExcelRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property Title() As String
            Get
                Return Me.GetValue(Of String)("Title")
            End Get
            Set(ByVal value As String)
                Me("Title") = value
            End Set
        End Property

        Public Property FirstValue() As String
            Get
                Return Me.GetValue(Of String)("FirstValue")
            End Get
            Set(ByVal value As String)
                Me("FirstValue") = value
            End Set
        End Property

        Public Property Type() As String
            Get
                Return Me.GetValue(Of String)("Type")
            End Get
            Set(ByVal value As String)
                Me("Type") = value
            End Set
        End Property

        Public Property MaxLen() As Integer
            Get
                Return Me.GetValue(Of Integer)("MaxLen")
            End Get
            Set(ByVal value As Integer)
                Me("MaxLen") = value
            End Set
        End Property

        Public Property ToColumn() As String
            Get
                Return Me.GetValue(Of String)("ToColumn")
            End Get
            Set(ByVal value As String)
                Me("ToColumn") = value
            End Set
        End Property

        Public Property ExcelCol() As Integer
            Get
                Return Me.GetValue(Of Integer)("ExcelCol")
            End Get
            Set(ByVal value As Integer)
                Me("ExcelCol") = value
            End Set
        End Property

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFirstValueNull() As Boolean
            Return Me.IsNull("FirstValue")
        End Function

        Public Sub SetFirstValueNull()
            Me("FirstValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMaxLenNull() As Boolean
            Return Me.IsNull("MaxLen")
        End Function

        Public Sub SetMaxLenNull()
            Me("MaxLen") = Global.System.Convert.DBNull
        End Sub

        Public Function IsToColumnNull() As Boolean
            Return Me.IsNull("ToColumn")
        End Function

        Public Sub SetToColumnNull()
            Me("ToColumn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsExcelColNull() As Boolean
            Return Me.IsNull("ExcelCol")
        End Function

        Public Sub SetExcelColNull()
            Me("ExcelCol") = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
