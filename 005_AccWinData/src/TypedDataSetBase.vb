Option Strict Off
Option Explicit On


''' <summary>
''' What every typed table of the library shares: the typed rows by index, the row count,
''' adding and removing rows, and the columns made as the DataSet designer makes them.
''' </summary>
<Global.System.Serializable()>
Public MustInherit Class AccDataTable(Of TRow As DataRow)
    Inherits Global.System.Data.TypedTableBase(Of TRow)

    ''' <summary>The expression columns, set once every column is there (the designer's InitExpressions).</summary>
    <Global.System.NonSerialized()>
    Private Expressions As New Global.System.Collections.Generic.List(Of KeyValuePair(Of DataColumn, String))

    Protected Sub New(ByVal TableName As String)
        MyBase.New()
        Me.TableName = TableName
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
        For Each e As KeyValuePair(Of DataColumn, String) In Me.Expressions
            e.Key.Expression = e.Value
        Next
    End Sub

    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

    ''' <summary>Adds the columns and the key.</summary>
    Protected MustOverride Sub InitClass()

    <Global.System.ComponentModel.Browsable(False)>
    Public ReadOnly Property Count() As Integer
        Get
            Return Me.Rows.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As TRow
        Get
            Return CType(Me.Rows(index), TRow)
        End Get
    End Property

    ''' <summary>Adds a column as the designer does: AllowDBNull on, identity columns counting down from -1.</summary>
    Protected Function AddColumn(ByVal Name As String, ByVal DataType As Global.System.Type, Optional ByVal Identity As Boolean = False, Optional ByVal Expression As String = Nothing, Optional ByVal DefaultValue As Object = Nothing, Optional ByVal MaxLength As Integer = -1) As DataColumn
        Dim col As New DataColumn(Name, DataType, Nothing, Global.System.Data.MappingType.Element)
        Me.Columns.Add(col)
        If Identity Then
            col.AutoIncrement = True
            col.AutoIncrementSeed = -1
            col.AutoIncrementStep = -1
            col.AllowDBNull = False
        End If
        If DefaultValue IsNot Nothing Then col.DefaultValue = DefaultValue
        If MaxLength > 0 Then col.MaxLength = MaxLength
        If Expression IsNot Nothing Then Me.Expressions.Add(New KeyValuePair(Of DataColumn, String)(col, Expression))
        Return col
    End Function

    ''' <summary>Makes the named columns the primary key.</summary>
    Protected Sub SetKey(ByVal ParamArray Names() As String)
        Dim cols(Names.Length - 1) As DataColumn
        For i As Integer = 0 To Names.Length - 1
            cols(i) = Me.Columns(Names(i))
            cols(i).AllowDBNull = False
        Next
        Me.Constraints.Add(New UniqueConstraint("Constraint1", cols, True))
        If Names.Length = 1 Then cols(0).Unique = True
    End Sub

    ''' <summary>Adds a row from the values of an Add...Row call; Nothing leaves the identity to count.</summary>
    Protected Function AddRowValues(ByVal ParamArray Values() As Object) As TRow
        Dim row As TRow = CType(Me.NewRow(), TRow)
        row.ItemArray = Values
        Me.Rows.Add(row)
        Return row
    End Function

    ''' <summary>The key value a parent row gives its child through the named relation.</summary>
    Protected Function ParentValue(ByVal Parent As DataRow, ByVal Relation As String) As Object
        If Parent Is Nothing Then Return Nothing
        Dim rel As DataRelation = If(Me.DataSet Is Nothing, Nothing, Me.DataSet.Relations(Relation))
        If rel Is Nothing Then Return Parent(0)
        Return Parent(rel.ParentColumns(0).ColumnName)
    End Function

    Protected Function FindRow(ByVal ParamArray Key() As Object) As TRow
        Return CType(Me.Rows.Find(Key), TRow)
    End Function

    Protected Overrides Function GetRowType() As Global.System.Type
        Return GetType(TRow)
    End Function

    Protected Overrides Function CreateInstance() As DataTable
        Return CType(Global.System.Activator.CreateInstance(Me.GetType()), DataTable)
    End Function
End Class

''' <summary>
''' What every typed row shares: reading a column as its type (DBNull gives StrongTypingException
''' as in the designer's rows), and the rows of a relation.
''' </summary>
Public MustInherit Class AccDataRow
    Inherits DataRow

    Protected Sub New(ByVal rb As DataRowBuilder)
        MyBase.New(rb)
    End Sub

    Protected Function GetValue(Of T)(ByVal Column As String) As T
        Dim v As Object = Me(Column)
        If v Is Global.System.DBNull.Value Then
            Throw New Global.System.Data.StrongTypingException("The value for column '" & Column & "' in table '" & Me.Table.TableName & "' is DBNull.", New Global.System.InvalidCastException())
        End If
        Return CType(v, T)
    End Function

    ''' <summary>Reads a column whose DBNull reads as the given value (the designer's NullValue setting).</summary>
    Protected Function GetValue(Of T)(ByVal Column As String, ByVal NullValue As T) As T
        Dim v As Object = Me(Column)
        If v Is Global.System.DBNull.Value Then Return NullValue
        Return CType(v, T)
    End Function

    Protected Function GetChildren(Of T As DataRow)(ByVal Relation As String) As T()
        Dim rel As DataRelation = Me.Table.ChildRelations(Relation)
        If rel Is Nothing Then Return New T() {}
        Return CType(MyBase.GetChildRows(rel), T())
    End Function

    Protected Function GetParent(Of T As DataRow)(ByVal Relation As String) As T
        Return CType(MyBase.GetParentRow(Me.Table.ParentRelations(Relation)), T)
    End Function

    Protected Sub SetParent(ByVal Parent As DataRow, ByVal Relation As String)
        MyBase.SetParentRow(Parent, Me.Table.ParentRelations(Relation))
    End Sub
End Class

''' <summary>
''' What every typed DataSet shares: adding its relations as the designer does.
''' </summary>
<Global.System.Serializable()>
Public MustInherit Class AccDataSet
    Inherits DataSet

    Protected Sub New(ByVal Name As String)
        MyBase.New()
        Me.DataSetName = Name
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/" & Name & ".xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>Adds the tables and the relations.</summary>
    Protected MustOverride Sub InitClass()

    ''' <summary>Adds a relation; with Constraint it also adds the foreign key constraint.</summary>
    Protected Sub AddRelation(ByVal Name As String, ByVal Parent As String, ByVal ParentColumn As String, ByVal Child As String, ByVal ChildColumn As String, Optional ByVal Constraint As Boolean = False)
        Dim pc As DataColumn = Me.Tables(Parent).Columns(ParentColumn)
        Dim cc As DataColumn = Me.Tables(Child).Columns(ChildColumn)
        Me.Relations.Add(New DataRelation(Name, New DataColumn() {pc}, New DataColumn() {cc}, Constraint))
        If Constraint Then
            Dim fk As ForeignKeyConstraint = Me.Tables(Child).Constraints(Name)
            If fk IsNot Nothing Then
                fk.AcceptRejectRule = AcceptRejectRule.None
                fk.DeleteRule = Rule.Cascade
                fk.UpdateRule = Rule.Cascade
            End If
        End If
    End Sub
End Class
