Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Namespace OrderToEmaniDataSetTableAdapters

    ''' <summary>
    ''' The adapter of the order export file (OrderToEmani.mdb, a Jet database): the caller
    ''' points daConnection at the file it writes.
    ''' </summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True),
     Global.System.ComponentModel.DataObjectAttribute(True),
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
    Partial Public Class orderTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Created on the first read of Adapter, taking whatever connection is set at that moment;
        ''' from then on the Connection setter keeps its select command in step.
        ''' </summary>
        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Public Sub New()
            MyBase.New()
            Me.ClearBeforeFill = True
        End Sub

        Public ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If _adapter Is Nothing Then
                    _adapter = New OleDbDataAdapter("SELECT * FROM [Order]", _connection)
                End If
                Return _adapter
            End Get
        End Property

        ''' <summary>
        ''' Setting the connection reads Adapter, so the adapter is built on first use and its
        ''' SELECT is pointed at the new connection; the adapter itself is never rebuilt.
        ''' </summary>
        Public Property Connection() As OleDbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As OleDbConnection)
                _connection = value
                Me.Adapter.SelectCommand.Connection = value
            End Set
        End Property

        Public Property daConnection() As OleDbConnection
            Get
                Return Me.Connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me.Connection = value
            End Set
        End Property

        Public Property ClearBeforeFill() As Boolean

        ''' <summary>
        ''' With ClearBeforeFill (True from the constructor) the table is emptied first, so it ends
        ''' up holding exactly the [Order] rows. The result is the count of rows the adapter added
        ''' or refreshed, and Fill opens a closed connection and closes it again.
        ''' </summary>
        Public Overridable Function Fill(ByVal dataTable As DataTable) As Integer
            If Me.ClearBeforeFill Then dataTable.Clear()
            Return Me.Adapter.Fill(dataTable)
        End Function
    End Class
End Namespace
