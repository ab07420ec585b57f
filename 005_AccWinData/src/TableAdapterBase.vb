Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

''' <summary>
''' What every TableAdapter of the library shares, as the designer's adapters hold it: the
''' SqlDataAdapter, the connection (from My.Settings.AccWinConnectionString unless one is set),
''' the transaction and ClearBeforeFill. pConnection and pTransaction are the names the callers
''' also use for Connection and Transaction.
''' </summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>
Public MustInherit Class AccTableAdapter
    Inherits Global.System.ComponentModel.Component

    ''' <summary>
    ''' Built lazily by Adapter. Its insert, update and delete commands come from
    ''' InitUpdateCommands, and its select command is set only when FillTable runs.
    ''' </summary>
    Private _adapter As SqlDataAdapter
    Private _connection As SqlConnection
    Private _transaction As SqlTransaction
    Private _selectCommand As SqlCommand
    ''' <summary>
    ''' _tableName names the DataTable that the adapter's default "Table" mapping fills. _selectText
    ''' is the base query, with no WHERE, that both FillTable overloads start from.
    ''' </summary>
    Private ReadOnly _tableName As String
    Private ReadOnly _selectText As String

    Protected Sub New(ByVal TableName As String, ByVal SelectText As String)
        MyBase.New()
        _tableName = TableName
        _selectText = SelectText
        Me.ClearBeforeFill = True
    End Sub

    Public ReadOnly Property Adapter() As SqlDataAdapter
        Get
            If _adapter Is Nothing Then
                _adapter = New SqlDataAdapter()
                Dim tableMapping As New Global.System.Data.Common.DataTableMapping("Table", _tableName)
                _adapter.TableMappings.Add(tableMapping)
                ' _adapter is assigned before this call because BuildUpdateCommands writes into it
                ' directly. SetCommands runs afterwards so the new commands get the connection and
                ' transaction.
                InitUpdateCommands()
                SetCommands()
            End If
            Return _adapter
        End Get
    End Property

    Protected ReadOnly Property SelectCommand() As SqlCommand
        Get
            ' Made once. The connection and transaction copied here are set again by FillTable
            ' before every fill, so a connection given later still applies.
            If _selectCommand Is Nothing Then
                _selectCommand = New SqlCommand(_selectText)
                _selectCommand.CommandType = CommandType.Text
                _selectCommand.Connection = _connection
                _selectCommand.Transaction = _transaction
            End If
            Return _selectCommand
        End Get
    End Property

    Public Property Connection() As SqlConnection
        Get
            ' With no connection given, one is built from the settings string (see DataSettings)
            ' and pushed onto every command that already exists.
            If _connection Is Nothing Then
                _connection = New SqlConnection(My.Settings.AccWinConnectionString)
                SetCommands()
            End If
            Return _connection
        End Get
        Set(ByVal value As SqlConnection)
            _connection = value
            SetCommands()
        End Set
    End Property

    Public Property Transaction() As SqlTransaction
        Get
            Return _transaction
        End Get
        Set(ByVal value As SqlTransaction)
            ' Every existing command is moved into the transaction at once, so a Fill or Update
            ' after this runs inside it.
            _transaction = value
            SetCommands()
        End Set
    End Property

    Public Property pConnection() As SqlConnection
        Get
            Return Me.Connection
        End Get
        Set(ByVal value As SqlConnection)
            Me.Connection = value
        End Set
    End Property

    Public Property pTransaction() As SqlTransaction
        Get
            Return Me.Transaction
        End Get
        Set(ByVal value As SqlTransaction)
            Me.Transaction = value
        End Set
    End Property

    Public Property ClearBeforeFill() As Boolean

    ''' <summary>Adapters that save their table build their commands here.</summary>
    Protected Overridable Sub InitUpdateCommands()
    End Sub

    ''' <summary>
    ''' Brings the select command and the adapter's three save commands onto one connection and the
    ''' current transaction; commands not yet made are skipped.
    ''' </summary>
    Private Sub SetCommands()
        ' Reading Connection when none is set creates it, and that getter calls SetCommands once
        ' more. The inner call sees _connection set, so this recurses only one level.
        Dim conn As SqlConnection = If(_connection, Me.Connection)
        For Each cmd As SqlCommand In New SqlCommand() {_selectCommand, If(_adapter Is Nothing, Nothing, _adapter.InsertCommand), If(_adapter Is Nothing, Nothing, _adapter.UpdateCommand), If(_adapter Is Nothing, Nothing, _adapter.DeleteCommand)}
            If cmd IsNot Nothing Then
                cmd.Connection = conn
                cmd.Transaction = _transaction
            End If
        Next
    End Sub

    Protected Function FillTable(ByVal dataTable As DataTable) As Integer
        ' Puts the base select back on the adapter, since the filtered overload swaps in its own
        ' command.
        Me.Adapter.SelectCommand = Me.SelectCommand
        Me.SelectCommand.Connection = Me.Connection
        Me.SelectCommand.Transaction = _transaction
        If Me.ClearBeforeFill Then dataTable.Clear()
        Return Me.Adapter.Fill(dataTable)
    End Function

    ''' <summary>Fills the table with the rows of the adapter's query that the WHERE text Filter selects.</summary>
    Protected Function FillTable(ByVal dataTable As DataTable, ByVal Filter As String) As Integer
        ' Filter is SQL text appended as it is: Filter "[TotalID] = 3" gives "... WHERE [TotalID]
        ' = 3". It must fit after _selectText, so a base query that already has a WHERE or ORDER
        ' BY cannot take it.
        Dim cmd As New SqlCommand(_selectText & " WHERE " & Filter, Me.Connection)
        cmd.Transaction = _transaction
        Me.Adapter.SelectCommand = cmd
        Try
            If Me.ClearBeforeFill Then dataTable.Clear()
            Return Me.Adapter.Fill(dataTable)
        Finally
            ' Restored even when Fill throws, so the adapter is left on the unfiltered query.
            Me.Adapter.SelectCommand = Me.SelectCommand
        End Try
    End Function

    ''' <summary>
    ''' Builds INSERT (reading the new identity back), UPDATE and DELETE by key from the typed
    ''' table's columns that the table holds.
    ''' </summary>
    Protected Sub BuildUpdateCommands(ByVal DbTable As String, ByVal Template As DataTable, ByVal ParamArray Keys() As String)
        ' Expression columns are skipped everywhere. The AutoIncrement column (the last one, if
        ' there are several) is kept out of the INSERT and read back instead. Example: columns ID
        ' (identity), Name, Amount and an expression Total, with Keys "ID". The INSERT writes
        ' [Name], [Amount], then selects [ID], [Name], [Amount] WHERE [ID] = SCOPE_IDENTITY().
        Dim cols As New List(Of DataColumn)
        Dim identity As DataColumn = Nothing
        For Each c As DataColumn In Template.Columns
            If c.Expression <> "" Then Continue For
            If c.AutoIncrement Then identity = c : Continue For
            cols.Add(c)
        Next
        Dim names As String = String.Join(", ", cols.Select(Function(c) "[" & c.ColumnName & "]"))
        Dim all As String = String.Join(", ", Template.Columns.Cast(Of DataColumn).Where(Function(c) c.Expression = "").Select(Function(c) "[" & c.ColumnName & "]"))
        Dim where As String = String.Join(" AND ", Keys.Select(Function(k) "([" & k & "] = @Original_" & k & ")"))

        Dim ins As New SqlCommand("INSERT INTO [dbo].[" & DbTable & "] (" & names & ") VALUES (" & String.Join(", ", cols.Select(Function(c) "@" & c.ColumnName)) & ")")
        For Each c In cols
            ins.Parameters.Add(NewParameter("@" & c.ColumnName, c, DataRowVersion.Current))
        Next
        If identity IsNot Nothing Then
            ins.CommandText &= ";" & vbCrLf & "SELECT " & all & " FROM [dbo].[" & DbTable & "] WHERE ([" & identity.ColumnName & "] = SCOPE_IDENTITY())"
            ' FirstReturnedRecord copies the re-read row into the DataRow, replacing its temporary
            ' negative identity with the one the server gave.
            ins.UpdatedRowSource = UpdateRowSource.FirstReturnedRecord
        End If

        ' With an identity column the keys are left out of the SET list. Without one, every stored
        ' column is set, so a changed key is written while the row is still found by its original
        ' key values.
        Dim upd As New SqlCommand("UPDATE [dbo].[" & DbTable & "] SET " & String.Join(", ", cols.Where(Function(c) Not Keys.Contains(c.ColumnName) OrElse identity Is Nothing).Select(Function(c) "[" & c.ColumnName & "] = @" & c.ColumnName)) & " WHERE " & where)
        For Each c In cols.Where(Function(x) Not Keys.Contains(x.ColumnName) OrElse identity Is Nothing)
            upd.Parameters.Add(NewParameter("@" & c.ColumnName, c, DataRowVersion.Current))
        Next
        For Each k In Keys
            ' Key parameters read the row's Original version, so the WHERE matches the row as it
            ' was loaded, before any edits.
            upd.Parameters.Add(NewParameter("@Original_" & k, Template.Columns(k), DataRowVersion.Original))
        Next

        Dim del As New SqlCommand("DELETE FROM [dbo].[" & DbTable & "] WHERE " & where)
        For Each k In Keys
            del.Parameters.Add(NewParameter("@Original_" & k, Template.Columns(k), DataRowVersion.Original))
        Next
        ' Needs _adapter to exist. This is reached from InitUpdateCommands inside the Adapter
        ' getter, and SetCommands then gives these commands the connection.
        _adapter.InsertCommand = ins
        _adapter.UpdateCommand = upd
        _adapter.DeleteCommand = del
    End Sub

    Private Shared Function NewParameter(ByVal Name As String, ByVal Column As DataColumn, ByVal Version As DataRowVersion) As SqlParameter
        ' The SQL type comes from the column's .NET type. SourceColumn and SourceVersion tell the
        ' adapter which row value to bind when Update runs.
        Dim p As New SqlParameter(Name, SqlType(Column.DataType))
        p.SourceColumn = Column.ColumnName
        p.SourceVersion = Version
        Return p
    End Function

    Private Shared Function SqlType(ByVal t As Global.System.Type) As SqlDbType
        ' Primitive types map by TypeCode. Byte arrays and Guid report TypeCode.Object, so they
        ' are checked after the Select. Example: Int32 maps to Int and Double to Float, while a
        ' Char or TimeSpan column ends at Variant.
        Select Case Global.System.Type.GetTypeCode(t)
            Case TypeCode.Int64 : Return SqlDbType.BigInt
            Case TypeCode.Int32 : Return SqlDbType.Int
            Case TypeCode.Int16 : Return SqlDbType.SmallInt
            Case TypeCode.Byte : Return SqlDbType.TinyInt
            Case TypeCode.Decimal : Return SqlDbType.Decimal
            Case TypeCode.Double : Return SqlDbType.Float
            Case TypeCode.Single : Return SqlDbType.Real
            Case TypeCode.Boolean : Return SqlDbType.Bit
            Case TypeCode.DateTime : Return SqlDbType.DateTime
            Case TypeCode.String : Return SqlDbType.NVarChar
        End Select
        If t Is GetType(Byte()) Then Return SqlDbType.VarBinary
        If t Is GetType(Guid) Then Return SqlDbType.UniqueIdentifier
        Return SqlDbType.Variant
    End Function
End Class
