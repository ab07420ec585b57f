Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsCalendar: the users' calendar notes (Notes, filled and saved through
'''SharedData.daUserNotes) and the users a note can be sent to (Users).
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCalendar")>  _
Partial Public Class dsCalendar
    Inherits Global.AccWinData.AccDataSet

    Public Sub New()
        MyBase.New("dsCalendar")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New NotesDataTable())
        Me.Tables.Add(New UsersDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Notes() As NotesDataTable
        Get
            Return CType(Me.Tables("Notes"), NotesDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Users() As UsersDataTable
        Get
            Return CType(Me.Tables("Users"), UsersDataTable)
        End Get
    End Property

    '''<summary>
    '''The table Notes: the rows of UserNotes. Status 0 is an open note.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class NotesDataTable
        Inherits Global.AccWinData.AccDataTable(Of NotesRow)

        Public Sub New()
            MyBase.New("Notes")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Integer), Identity:=True)
            Me.AddColumn("UserID", GetType(Integer))
            Me.AddColumn("NoteDate", GetType(Date))
            Me.AddColumn("Subject", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Status", GetType(Integer))
            Me.AddColumn("InsertDate", GetType(Date))
            Me.AddColumn("Inserter", GetType(Integer))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property UserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UserID")
            End Get
        End Property

        Public ReadOnly Property NoteDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NoteDate")
            End Get
        End Property

        Public ReadOnly Property SubjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Subject")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
            End Get
        End Property

        Public ReadOnly Property InsertDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InsertDate")
            End Get
        End Property

        Public ReadOnly Property InserterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inserter")
            End Get
        End Property

        Public Overloads Sub AddNotesRow(ByVal row As NotesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddNotesRow(ByVal UserID As Integer, ByVal NoteDate As Date, ByVal Subject As String, ByVal Description As String, ByVal Status As Integer, ByVal InsertDate As Date, ByVal Inserter As Integer) As NotesRow
            Return Me.AddRowValues(Nothing, UserID, NoteDate, Subject, Description, Status, InsertDate, Inserter)
        End Function

        Public Function FindByID(ByVal ID As Integer) As NotesRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewNotesRow() As NotesRow
            Return CType(Me.NewRow, NotesRow)
        End Function

        Public Sub RemoveNotesRow(ByVal row As NotesRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NotesRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of Notes.
    '''</summary>
    Partial Public Class NotesRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property UserID() As Integer
            Get
                Return Me.GetValue(Of Integer)("UserID")
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property

        Public Property NoteDate() As Date
            Get
                Return Me.GetValue(Of Date)("NoteDate")
            End Get
            Set(ByVal value As Date)
                Me("NoteDate") = value
            End Set
        End Property

        Public Property Subject() As String
            Get
                Return Me.GetValue(Of String)("Subject")
            End Get
            Set(ByVal value As String)
                Me("Subject") = value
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

        Public Property Status() As Integer
            Get
                Return Me.GetValue(Of Integer)("Status")
            End Get
            Set(ByVal value As Integer)
                Me("Status") = value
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

        Public Property Inserter() As Integer
            Get
                Return Me.GetValue(Of Integer)("Inserter")
            End Get
            Set(ByVal value As Integer)
                Me("Inserter") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserIDNull() As Boolean
            Return Me.IsNull("UserID")
        End Function

        Public Sub SetUserIDNull()
            Me("UserID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNoteDateNull() As Boolean
            Return Me.IsNull("NoteDate")
        End Function

        Public Sub SetNoteDateNull()
            Me("NoteDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSubjectNull() As Boolean
            Return Me.IsNull("Subject")
        End Function

        Public Sub SetSubjectNull()
            Me("Subject") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInsertDateNull() As Boolean
            Return Me.IsNull("InsertDate")
        End Function

        Public Sub SetInsertDateNull()
            Me("InsertDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInserterNull() As Boolean
            Return Me.IsNull("Inserter")
        End Function

        Public Sub SetInserterNull()
            Me("Inserter") = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''The table Users: the users a note can be written for.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class UsersDataTable
        Inherits Global.AccWinData.AccDataTable(Of UsersRow)

        Public Sub New()
            MyBase.New("Users")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Integer))
            Me.AddColumn("Name", GetType(String))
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

        Public Overloads Sub AddUsersRow(ByVal row As UsersRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddUsersRow(ByVal ID As Integer, ByVal Name As String) As UsersRow
            Return Me.AddRowValues(ID, Name)
        End Function

        Public Function FindByID(ByVal ID As Integer) As UsersRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewUsersRow() As UsersRow
            Return CType(Me.NewRow, UsersRow)
        End Function

        Public Sub RemoveUsersRow(ByVal row As UsersRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UsersRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of Users.
    '''</summary>
    Partial Public Class UsersRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property Name() As String
            Get
                Return Me.GetValue(Of String)("Name")
            End Get
            Set(ByVal value As String)
                Me("Name") = value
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
    End Class
End Class
