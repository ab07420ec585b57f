Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsAccounts.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAccounts")>  _
Partial Public Class dsAccounts
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsAccounts")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New AccCommitteeDataTable())
        Me.Tables.Add(New AccControlDataTable())
        Me.Tables.Add(New AccControlDetailDataTable())
        Me.Tables.Add(New AccDetailDataTable())
        Me.Tables.Add(New AccDetailDetailDataTable())
        Me.Tables.Add(New AccListDataTable())
        Me.Tables.Add(New AccPersonInfoDataTable())
        Me.Tables.Add(New AccTotalDataTable())
        Me.Tables.Add(New AccTotalControlDataTable())
        Me.Tables.Add(New AccWarehouseInfoDataTable())
        Me.Tables.Add(New ShahrDataTable())
        Me.AddRelation("FK_AccTotal_AccTotalControl", "AccTotal", "ID", "AccTotalControl", "TotalID", True)
        Me.AddRelation("FK_AccControl_AccTotalControl", "AccControl", "ID", "AccTotalControl", "ControlID", True)
        Me.AddRelation("FK_AccControl_AccControlDetail", "AccControl", "ID", "AccControlDetail", "ControlID", True)
        Me.AddRelation("FK_AccDetail_AccControlDetail", "AccDetail", "ID", "AccControlDetail", "DetailID", True)
        Me.AddRelation("FK_AccDetail_AccDetailDetail", "AccDetail", "ID", "AccDetailDetail", "DetailID1", True)
        Me.AddRelation("FK_AccDetail_AccDetailDetail1", "AccDetail", "ID", "AccDetailDetail", "DetailID2", True)
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccCommittee() As AccCommitteeDataTable
        Get
            Return CType(Me.Tables("AccCommittee"), AccCommitteeDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccControl() As AccControlDataTable
        Get
            Return CType(Me.Tables("AccControl"), AccControlDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccControlDetail() As AccControlDetailDataTable
        Get
            Return CType(Me.Tables("AccControlDetail"), AccControlDetailDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccDetail() As AccDetailDataTable
        Get
            Return CType(Me.Tables("AccDetail"), AccDetailDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccDetailDetail() As AccDetailDetailDataTable
        Get
            Return CType(Me.Tables("AccDetailDetail"), AccDetailDetailDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccList() As AccListDataTable
        Get
            Return CType(Me.Tables("AccList"), AccListDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccPersonInfo() As AccPersonInfoDataTable
        Get
            Return CType(Me.Tables("AccPersonInfo"), AccPersonInfoDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccTotal() As AccTotalDataTable
        Get
            Return CType(Me.Tables("AccTotal"), AccTotalDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccTotalControl() As AccTotalControlDataTable
        Get
            Return CType(Me.Tables("AccTotalControl"), AccTotalControlDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccWarehouseInfo() As AccWarehouseInfoDataTable
        Get
            Return CType(Me.Tables("AccWarehouseInfo"), AccWarehouseInfoDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Shahr() As ShahrDataTable
        Get
            Return CType(Me.Tables("Shahr"), ShahrDataTable)
        End Get
    End Property

    '''<summary>
    '''The table AccCommittee.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccCommitteeDataTable
        Inherits AccDataTable(Of AccCommitteeRow)

        Public Sub New()
            MyBase.New("AccCommittee")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Title", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public Overloads Sub AddAccCommitteeRow(ByVal row As AccCommitteeRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccCommitteeRow(ByVal Description As String, ByVal Title As String) As AccCommitteeRow
            Return Me.AddRowValues(Nothing, Description, Title)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccCommitteeRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccCommitteeRow() As AccCommitteeRow
            Return CType(Me.NewRow, AccCommitteeRow)
        End Function

        Public Sub RemoveAccCommitteeRow(ByVal row As AccCommitteeRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccCommitteeRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccCommittee.
    '''</summary>
    Partial Public Class AccCommitteeRow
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

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccControl.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccControlDataTable
        Inherits AccDataTable(Of AccControlRow)

        Public Sub New()
            MyBase.New("AccControl")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("CreditType", GetType(Integer))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("Active", GetType(Boolean))
            Me.AddColumn("AttachPath", GetType(String))
            Me.AddColumn("TitleNoSpace", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property CreditTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditType")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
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

        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Active")
            End Get
        End Property

        Public ReadOnly Property AttachPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AttachPath")
            End Get
        End Property

        Public ReadOnly Property TitleNoSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TitleNoSpace")
            End Get
        End Property

        Public Overloads Sub AddAccControlRow(ByVal row As AccControlRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccControlRow(ByVal Code As String, ByVal Title As String, ByVal Type As Integer, ByVal CreditType As Integer, ByVal Description As String, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal Active As Boolean, ByVal AttachPath As String, ByVal TitleNoSpace As String) As AccControlRow
            Return Me.AddRowValues(Nothing, Code, Title, Type, CreditType, Description, Credit, Debit, UpdateDate, Updater, Active, AttachPath, TitleNoSpace)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccControlRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccControlRow() As AccControlRow
            Return CType(Me.NewRow, AccControlRow)
        End Function

        Public Sub RemoveAccControlRow(ByVal row As AccControlRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccControlRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccControl.
    '''</summary>
    Partial Public Class AccControlRow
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

        Public Property Code() As String
            Get
                Return Me.GetValue(Of String)("Code")
            End Get
            Set(ByVal value As String)
                Me("Code") = value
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

        Public Property Type() As Integer
            Get
                Return Me.GetValue(Of Integer)("Type")
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property CreditType() As Integer
            Get
                Return Me.GetValue(Of Integer)("CreditType")
            End Get
            Set(ByVal value As Integer)
                Me("CreditType") = value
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

        Public Property Active() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Active")
            End Get
            Set(ByVal value As Boolean)
                Me("Active") = value
            End Set
        End Property

        Public Property AttachPath() As String
            Get
                Return Me.GetValue(Of String)("AttachPath")
            End Get
            Set(ByVal value As String)
                Me("AttachPath") = value
            End Set
        End Property

        Public Property TitleNoSpace() As String
            Get
                Return Me.GetValue(Of String)("TitleNoSpace")
            End Get
            Set(ByVal value As String)
                Me("TitleNoSpace") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditTypeNull() As Boolean
            Return Me.IsNull("CreditType")
        End Function

        Public Sub SetCreditTypeNull()
            Me("CreditType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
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

        Public Function IsActiveNull() As Boolean
            Return Me.IsNull("Active")
        End Function

        Public Sub SetActiveNull()
            Me("Active") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAttachPathNull() As Boolean
            Return Me.IsNull("AttachPath")
        End Function

        Public Sub SetAttachPathNull()
            Me("AttachPath") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNoSpaceNull() As Boolean
            Return Me.IsNull("TitleNoSpace")
        End Function

        Public Sub SetTitleNoSpaceNull()
            Me("TitleNoSpace") = Global.System.Convert.DBNull
        End Sub

        Public Function GetAccTotalControlRows() As AccTotalControlRow()
            Return Me.GetChildren(Of AccTotalControlRow)("FK_AccControl_AccTotalControl")
        End Function

        Public Function GetAccControlDetailRows() As AccControlDetailRow()
            Return Me.GetChildren(Of AccControlDetailRow)("FK_AccControl_AccControlDetail")
        End Function

    End Class

    '''<summary>
    '''The table AccControlDetail.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccControlDetailDataTable
        Inherits AccDataTable(Of AccControlDetailRow)

        Public Sub New()
            MyBase.New("AccControlDetail")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property ControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlID")
            End Get
        End Property

        Public ReadOnly Property DetailIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DetailID")
            End Get
        End Property

        Public Overloads Sub AddAccControlDetailRow(ByVal row As AccControlDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccControlDetailRow(ByVal parentAccControlRowByFK_AccControl_AccControlDetail As AccControlRow, ByVal parentAccDetailRowByFK_AccDetail_AccControlDetail As AccDetailRow) As AccControlDetailRow
            Return Me.AddRowValues(Nothing, Me.ParentValue(parentAccControlRowByFK_AccControl_AccControlDetail, "FK_AccControl_AccControlDetail"), Me.ParentValue(parentAccDetailRowByFK_AccDetail_AccControlDetail, "FK_AccDetail_AccControlDetail"))
        End Function

        Public Function FindByID(ByVal ID As Long) As AccControlDetailRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccControlDetailRow() As AccControlDetailRow
            Return CType(Me.NewRow, AccControlDetailRow)
        End Function

        Public Sub RemoveAccControlDetailRow(ByVal row As AccControlDetailRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccControlDetailRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccControlDetail.
    '''</summary>
    Partial Public Class AccControlDetailRow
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

        Public Property ControlID() As Long
            Get
                Return Me.GetValue(Of Long)("ControlID")
            End Get
            Set(ByVal value As Long)
                Me("ControlID") = value
            End Set
        End Property

        Public Property DetailID() As Long
            Get
                Return Me.GetValue(Of Long)("DetailID")
            End Get
            Set(ByVal value As Long)
                Me("DetailID") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlIDNull() As Boolean
            Return Me.IsNull("ControlID")
        End Function

        Public Sub SetControlIDNull()
            Me("ControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailIDNull() As Boolean
            Return Me.IsNull("DetailID")
        End Function

        Public Sub SetDetailIDNull()
            Me("DetailID") = Global.System.Convert.DBNull
        End Sub

        Public Property AccControlRow() As AccControlRow
            Get
                Return Me.GetParent(Of AccControlRow)("FK_AccControl_AccControlDetail")
            End Get
            Set(ByVal value As AccControlRow)
                Me.SetParent(value, "FK_AccControl_AccControlDetail")
            End Set
        End Property

        Public Property AccDetailRow() As AccDetailRow
            Get
                Return Me.GetParent(Of AccDetailRow)("FK_AccDetail_AccControlDetail")
            End Get
            Set(ByVal value As AccDetailRow)
                Me.SetParent(value, "FK_AccDetail_AccControlDetail")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table AccDetail.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccDetailDataTable
        Inherits AccDataTable(Of AccDetailRow)

        Public Sub New()
            MyBase.New("AccDetail")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("CreditType", GetType(Integer))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("Active", GetType(Boolean))
            Me.AddColumn("AttachPath", GetType(String))
            Me.AddColumn("TitleNoSpace", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property CreditTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditType")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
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

        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Active")
            End Get
        End Property

        Public ReadOnly Property AttachPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AttachPath")
            End Get
        End Property

        Public ReadOnly Property TitleNoSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TitleNoSpace")
            End Get
        End Property

        Public Overloads Sub AddAccDetailRow(ByVal row As AccDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDetailRow(ByVal Code As String, ByVal Title As String, ByVal Type As Integer, ByVal CreditType As Integer, ByVal Description As String, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal Active As Boolean, ByVal AttachPath As String, ByVal TitleNoSpace As String) As AccDetailRow
            Return Me.AddRowValues(Nothing, Code, Title, Type, CreditType, Description, Credit, Debit, UpdateDate, Updater, Active, AttachPath, TitleNoSpace)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccDetailRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccDetailRow() As AccDetailRow
            Return CType(Me.NewRow, AccDetailRow)
        End Function

        Public Sub RemoveAccDetailRow(ByVal row As AccDetailRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccDetailRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccDetail.
    '''</summary>
    Partial Public Class AccDetailRow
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

        Public Property Code() As String
            Get
                Return Me.GetValue(Of String)("Code")
            End Get
            Set(ByVal value As String)
                Me("Code") = value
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

        Public Property Type() As Integer
            Get
                Return Me.GetValue(Of Integer)("Type")
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property CreditType() As Integer
            Get
                Return Me.GetValue(Of Integer)("CreditType")
            End Get
            Set(ByVal value As Integer)
                Me("CreditType") = value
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

        Public Property Active() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Active")
            End Get
            Set(ByVal value As Boolean)
                Me("Active") = value
            End Set
        End Property

        Public Property AttachPath() As String
            Get
                Return Me.GetValue(Of String)("AttachPath")
            End Get
            Set(ByVal value As String)
                Me("AttachPath") = value
            End Set
        End Property

        Public Property TitleNoSpace() As String
            Get
                Return Me.GetValue(Of String)("TitleNoSpace")
            End Get
            Set(ByVal value As String)
                Me("TitleNoSpace") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditTypeNull() As Boolean
            Return Me.IsNull("CreditType")
        End Function

        Public Sub SetCreditTypeNull()
            Me("CreditType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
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

        Public Function IsActiveNull() As Boolean
            Return Me.IsNull("Active")
        End Function

        Public Sub SetActiveNull()
            Me("Active") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAttachPathNull() As Boolean
            Return Me.IsNull("AttachPath")
        End Function

        Public Sub SetAttachPathNull()
            Me("AttachPath") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNoSpaceNull() As Boolean
            Return Me.IsNull("TitleNoSpace")
        End Function

        Public Sub SetTitleNoSpaceNull()
            Me("TitleNoSpace") = Global.System.Convert.DBNull
        End Sub

        Public Function GetAccControlDetailRows() As AccControlDetailRow()
            Return Me.GetChildren(Of AccControlDetailRow)("FK_AccDetail_AccControlDetail")
        End Function

        Public Function GetAccDetailDetailRowsByFK_AccDetail_AccDetailDetail() As AccDetailDetailRow()
            Return Me.GetChildren(Of AccDetailDetailRow)("FK_AccDetail_AccDetailDetail")
        End Function

        Public Function GetAccDetailDetailRowsByFK_AccDetail_AccDetailDetail1() As AccDetailDetailRow()
            Return Me.GetChildren(Of AccDetailDetailRow)("FK_AccDetail_AccDetailDetail1")
        End Function

    End Class

    '''<summary>
    '''The table AccDetailDetail.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccDetailDetailDataTable
        Inherits AccDataTable(Of AccDetailDetailRow)

        Public Sub New()
            MyBase.New("AccDetailDetail")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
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

        Public Overloads Sub AddAccDetailDetailRow(ByVal row As AccDetailDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDetailDetailRow(ByVal parentAccDetailRowByFK_AccDetail_AccDetailDetail As AccDetailRow, ByVal parentAccDetailRowByFK_AccDetail_AccDetailDetail1 As AccDetailRow) As AccDetailDetailRow
            Return Me.AddRowValues(Nothing, Me.ParentValue(parentAccDetailRowByFK_AccDetail_AccDetailDetail, "FK_AccDetail_AccDetailDetail"), Me.ParentValue(parentAccDetailRowByFK_AccDetail_AccDetailDetail1, "FK_AccDetail_AccDetailDetail1"))
        End Function

        Public Function FindByID(ByVal ID As Long) As AccDetailDetailRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccDetailDetailRow() As AccDetailDetailRow
            Return CType(Me.NewRow, AccDetailDetailRow)
        End Function

        Public Sub RemoveAccDetailDetailRow(ByVal row As AccDetailDetailRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccDetailDetailRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccDetailDetail.
    '''</summary>
    Partial Public Class AccDetailDetailRow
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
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

        Public Property AccDetailRowByFK_AccDetail_AccDetailDetail() As AccDetailRow
            Get
                Return Me.GetParent(Of AccDetailRow)("FK_AccDetail_AccDetailDetail")
            End Get
            Set(ByVal value As AccDetailRow)
                Me.SetParent(value, "FK_AccDetail_AccDetailDetail")
            End Set
        End Property

        Public Property AccDetailRowByFK_AccDetail_AccDetailDetail1() As AccDetailRow
            Get
                Return Me.GetParent(Of AccDetailRow)("FK_AccDetail_AccDetailDetail1")
            End Get
            Set(ByVal value As AccDetailRow)
                Me.SetParent(value, "FK_AccDetail_AccDetailDetail1")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table AccList.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccListDataTable
        Inherits AccDataTable(Of AccListRow)

        Public Sub New()
            MyBase.New("AccList")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("SumCredit", GetType(Decimal))
            Me.AddColumn("SumDebit", GetType(Decimal))
            Me.AddColumn("RemCredit", GetType(Decimal))
            Me.AddColumn("RemDebit", GetType(Decimal))
            Me.AddColumn("RemSumCredit", GetType(Decimal))
            Me.AddColumn("RemSumDebit", GetType(Decimal))
            Me.AddColumn("CommCode", GetType(String))
            Me.AddColumn("CommTitle", GetType(String))
            Me.AddColumn("CommType", GetType(Integer))
            Me.AddColumn("Active", GetType(Boolean))
            Me.AddColumn("AccType", GetType(Integer))
            Me.AddColumn("Level", GetType(Integer))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("TitleNoSpace", GetType(String))
            Me.AddColumn("FullTitle", GetType(String))
            Me.AddColumn("Value1", GetType(Double))
            Me.AddColumn("Value2", GetType(Double))
            Me.AddColumn("Value3", GetType(Double))
            Me.AddColumn("Value4", GetType(Double))
            Me.AddColumn("CreditType", GetType(Integer))
            ' The account's own ID: the ID of its lowest level (a cost center's or project's ID).
            Me.AddColumn("ID", GetType(Long), Expression:="IIF(DetailID2 <> 0, DetailID2, IIF(DetailID1 <> 0, DetailID1, IIF(ControlID <> 0, ControlID, TotalID)))")
        End Sub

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

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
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

        Public ReadOnly Property SumCreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SumCredit")
            End Get
        End Property

        Public ReadOnly Property SumDebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SumDebit")
            End Get
        End Property

        Public ReadOnly Property RemCreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemCredit")
            End Get
        End Property

        Public ReadOnly Property RemDebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemDebit")
            End Get
        End Property

        Public ReadOnly Property RemSumCreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemSumCredit")
            End Get
        End Property

        Public ReadOnly Property RemSumDebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemSumDebit")
            End Get
        End Property

        Public ReadOnly Property CommCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CommCode")
            End Get
        End Property

        Public ReadOnly Property CommTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CommTitle")
            End Get
        End Property

        Public ReadOnly Property CommTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CommType")
            End Get
        End Property

        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Active")
            End Get
        End Property

        Public ReadOnly Property AccTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccType")
            End Get
        End Property

        Public ReadOnly Property LevelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Level")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property TitleNoSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TitleNoSpace")
            End Get
        End Property

        Public ReadOnly Property FullTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FullTitle")
            End Get
        End Property

        Public ReadOnly Property Value1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value1")
            End Get
        End Property

        Public ReadOnly Property Value2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value2")
            End Get
        End Property

        Public ReadOnly Property Value3Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value3")
            End Get
        End Property

        Public ReadOnly Property Value4Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value4")
            End Get
        End Property

        Public ReadOnly Property CreditTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditType")
            End Get
        End Property

        Public Overloads Sub AddAccListRow(ByVal row As AccListRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccListRow(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Code As String, ByVal Title As String, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal SumCredit As Decimal, ByVal SumDebit As Decimal, ByVal RemCredit As Decimal, ByVal RemDebit As Decimal, ByVal RemSumCredit As Decimal, ByVal RemSumDebit As Decimal, ByVal CommCode As String, ByVal CommTitle As String, ByVal CommType As Integer, ByVal Active As Boolean, ByVal AccType As Integer, ByVal Level As Integer, ByVal Selected As Boolean, ByVal Type As Integer, ByVal TitleNoSpace As String, ByVal FullTitle As String, ByVal Value1 As Double, ByVal Value2 As Double, ByVal Value3 As Double, ByVal Value4 As Double, ByVal CreditType As Integer) As AccListRow
            Return Me.AddRowValues(TotalID, ControlID, DetailID1, DetailID2, Code, Title, Credit, Debit, SumCredit, SumDebit, RemCredit, RemDebit, RemSumCredit, RemSumDebit, CommCode, CommTitle, CommType, Active, AccType, Level, Selected, Type, TitleNoSpace, FullTitle, Value1, Value2, Value3, Value4, CreditType)
        End Function

        Public Function NewAccListRow() As AccListRow
            Return CType(Me.NewRow, AccListRow)
        End Function

        Public Sub RemoveAccListRow(ByVal row As AccListRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccListRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccList.
    '''</summary>
    Partial Public Class AccListRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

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

        Public Property Code() As String
            Get
                Return Me.GetValue(Of String)("Code")
            End Get
            Set(ByVal value As String)
                Me("Code") = value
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

        Public Property SumCredit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SumCredit")
            End Get
            Set(ByVal value As Decimal)
                Me("SumCredit") = value
            End Set
        End Property

        Public Property SumDebit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SumDebit")
            End Get
            Set(ByVal value As Decimal)
                Me("SumDebit") = value
            End Set
        End Property

        Public Property RemCredit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemCredit")
            End Get
            Set(ByVal value As Decimal)
                Me("RemCredit") = value
            End Set
        End Property

        Public Property RemDebit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemDebit")
            End Get
            Set(ByVal value As Decimal)
                Me("RemDebit") = value
            End Set
        End Property

        Public Property RemSumCredit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemSumCredit")
            End Get
            Set(ByVal value As Decimal)
                Me("RemSumCredit") = value
            End Set
        End Property

        Public Property RemSumDebit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemSumDebit")
            End Get
            Set(ByVal value As Decimal)
                Me("RemSumDebit") = value
            End Set
        End Property

        Public Property CommCode() As String
            Get
                Return Me.GetValue(Of String)("CommCode")
            End Get
            Set(ByVal value As String)
                Me("CommCode") = value
            End Set
        End Property

        Public Property CommTitle() As String
            Get
                Return Me.GetValue(Of String)("CommTitle")
            End Get
            Set(ByVal value As String)
                Me("CommTitle") = value
            End Set
        End Property

        Public Property CommType() As Integer
            Get
                Return Me.GetValue(Of Integer)("CommType")
            End Get
            Set(ByVal value As Integer)
                Me("CommType") = value
            End Set
        End Property

        Public Property Active() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Active")
            End Get
            Set(ByVal value As Boolean)
                Me("Active") = value
            End Set
        End Property

        Public Property AccType() As Integer
            Get
                Return Me.GetValue(Of Integer)("AccType")
            End Get
            Set(ByVal value As Integer)
                Me("AccType") = value
            End Set
        End Property

        Public Property Level() As Integer
            Get
                Return Me.GetValue(Of Integer)("Level")
            End Get
            Set(ByVal value As Integer)
                Me("Level") = value
            End Set
        End Property

        Public Property Selected() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Selected")
            End Get
            Set(ByVal value As Boolean)
                Me("Selected") = value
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

        Public Property TitleNoSpace() As String
            Get
                Return Me.GetValue(Of String)("TitleNoSpace")
            End Get
            Set(ByVal value As String)
                Me("TitleNoSpace") = value
            End Set
        End Property

        Public Property FullTitle() As String
            Get
                Return Me.GetValue(Of String)("FullTitle")
            End Get
            Set(ByVal value As String)
                Me("FullTitle") = value
            End Set
        End Property

        Public Property Value1() As Double
            Get
                Return Me.GetValue(Of Double)("Value1")
            End Get
            Set(ByVal value As Double)
                Me("Value1") = value
            End Set
        End Property

        Public Property Value2() As Double
            Get
                Return Me.GetValue(Of Double)("Value2")
            End Get
            Set(ByVal value As Double)
                Me("Value2") = value
            End Set
        End Property

        Public Property Value3() As Double
            Get
                Return Me.GetValue(Of Double)("Value3")
            End Get
            Set(ByVal value As Double)
                Me("Value3") = value
            End Set
        End Property

        Public Property Value4() As Double
            Get
                Return Me.GetValue(Of Double)("Value4")
            End Get
            Set(ByVal value As Double)
                Me("Value4") = value
            End Set
        End Property

        Public Property CreditType() As Integer
            Get
                Return Me.GetValue(Of Integer)("CreditType")
            End Get
            Set(ByVal value As Integer)
                Me("CreditType") = value
            End Set
        End Property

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

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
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

        Public Function IsSumCreditNull() As Boolean
            Return Me.IsNull("SumCredit")
        End Function

        Public Sub SetSumCreditNull()
            Me("SumCredit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSumDebitNull() As Boolean
            Return Me.IsNull("SumDebit")
        End Function

        Public Sub SetSumDebitNull()
            Me("SumDebit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemCreditNull() As Boolean
            Return Me.IsNull("RemCredit")
        End Function

        Public Sub SetRemCreditNull()
            Me("RemCredit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemDebitNull() As Boolean
            Return Me.IsNull("RemDebit")
        End Function

        Public Sub SetRemDebitNull()
            Me("RemDebit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemSumCreditNull() As Boolean
            Return Me.IsNull("RemSumCredit")
        End Function

        Public Sub SetRemSumCreditNull()
            Me("RemSumCredit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemSumDebitNull() As Boolean
            Return Me.IsNull("RemSumDebit")
        End Function

        Public Sub SetRemSumDebitNull()
            Me("RemSumDebit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCommCodeNull() As Boolean
            Return Me.IsNull("CommCode")
        End Function

        Public Sub SetCommCodeNull()
            Me("CommCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCommTitleNull() As Boolean
            Return Me.IsNull("CommTitle")
        End Function

        Public Sub SetCommTitleNull()
            Me("CommTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCommTypeNull() As Boolean
            Return Me.IsNull("CommType")
        End Function

        Public Sub SetCommTypeNull()
            Me("CommType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsActiveNull() As Boolean
            Return Me.IsNull("Active")
        End Function

        Public Sub SetActiveNull()
            Me("Active") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccTypeNull() As Boolean
            Return Me.IsNull("AccType")
        End Function

        Public Sub SetAccTypeNull()
            Me("AccType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsLevelNull() As Boolean
            Return Me.IsNull("Level")
        End Function

        Public Sub SetLevelNull()
            Me("Level") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNoSpaceNull() As Boolean
            Return Me.IsNull("TitleNoSpace")
        End Function

        Public Sub SetTitleNoSpaceNull()
            Me("TitleNoSpace") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFullTitleNull() As Boolean
            Return Me.IsNull("FullTitle")
        End Function

        Public Sub SetFullTitleNull()
            Me("FullTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue1Null() As Boolean
            Return Me.IsNull("Value1")
        End Function

        Public Sub SetValue1Null()
            Me("Value1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue2Null() As Boolean
            Return Me.IsNull("Value2")
        End Function

        Public Sub SetValue2Null()
            Me("Value2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue3Null() As Boolean
            Return Me.IsNull("Value3")
        End Function

        Public Sub SetValue3Null()
            Me("Value3") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValue4Null() As Boolean
            Return Me.IsNull("Value4")
        End Function

        Public Sub SetValue4Null()
            Me("Value4") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditTypeNull() As Boolean
            Return Me.IsNull("CreditType")
        End Function

        Public Sub SetCreditTypeNull()
            Me("CreditType") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccPersonInfo.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccPersonInfoDataTable
        Inherits AccDataTable(Of AccPersonInfoRow)

        Public Sub New()
            MyBase.New("AccPersonInfo")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("AccID", GetType(Long))
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Address", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Fax", GetType(String))
            Me.AddColumn("FinancialCode", GetType(String))
            Me.AddColumn("Mobile", GetType(String))
            Me.AddColumn("Name", GetType(String))
            Me.AddColumn("Tel1", GetType(String))
            Me.AddColumn("Tel2", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccID")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Address")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Fax")
            End Get
        End Property

        Public ReadOnly Property FinancialCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FinancialCode")
            End Get
        End Property

        Public ReadOnly Property MobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Mobile")
            End Get
        End Property

        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Name")
            End Get
        End Property

        Public ReadOnly Property Tel1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tel1")
            End Get
        End Property

        Public ReadOnly Property Tel2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tel2")
            End Get
        End Property

        Public Overloads Sub AddAccPersonInfoRow(ByVal row As AccPersonInfoRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccPersonInfoRow(ByVal AccID As Long, ByVal Address As String, ByVal Description As String, ByVal Fax As String, ByVal FinancialCode As String, ByVal Mobile As String, ByVal Name As String, ByVal Tel1 As String, ByVal Tel2 As String) As AccPersonInfoRow
            Return Me.AddRowValues(AccID, Nothing, Address, Description, Fax, FinancialCode, Mobile, Name, Tel1, Tel2)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccPersonInfoRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccPersonInfoRow() As AccPersonInfoRow
            Return CType(Me.NewRow, AccPersonInfoRow)
        End Function

        Public Sub RemoveAccPersonInfoRow(ByVal row As AccPersonInfoRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccPersonInfoRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccPersonInfo.
    '''</summary>
    Partial Public Class AccPersonInfoRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property AccID() As Long
            Get
                Return Me.GetValue(Of Long)("AccID")
            End Get
            Set(ByVal value As Long)
                Me("AccID") = value
            End Set
        End Property

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return Me.GetValue(Of String)("Address", "")
            End Get
            Set(ByVal value As String)
                Me("Address") = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description", "")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property

        Public Property Fax() As String
            Get
                Return Me.GetValue(Of String)("Fax", "")
            End Get
            Set(ByVal value As String)
                Me("Fax") = value
            End Set
        End Property

        Public Property FinancialCode() As String
            Get
                Return Me.GetValue(Of String)("FinancialCode", "")
            End Get
            Set(ByVal value As String)
                Me("FinancialCode") = value
            End Set
        End Property

        Public Property Mobile() As String
            Get
                Return Me.GetValue(Of String)("Mobile", "")
            End Get
            Set(ByVal value As String)
                Me("Mobile") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.GetValue(Of String)("Name", "")
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property Tel1() As String
            Get
                Return Me.GetValue(Of String)("Tel1", "")
            End Get
            Set(ByVal value As String)
                Me("Tel1") = value
            End Set
        End Property

        Public Property Tel2() As String
            Get
                Return Me.GetValue(Of String)("Tel2", "")
            End Get
            Set(ByVal value As String)
                Me("Tel2") = value
            End Set
        End Property

        Public Function IsAccIDNull() As Boolean
            Return Me.IsNull("AccID")
        End Function

        Public Sub SetAccIDNull()
            Me("AccID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Sub SetAddressNull()
            Me("Address") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull("Fax")
        End Function

        Public Sub SetFaxNull()
            Me("Fax") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFinancialCodeNull() As Boolean
            Return Me.IsNull("FinancialCode")
        End Function

        Public Sub SetFinancialCodeNull()
            Me("FinancialCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMobileNull() As Boolean
            Return Me.IsNull("Mobile")
        End Function

        Public Sub SetMobileNull()
            Me("Mobile") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNameNull() As Boolean
            Return Me.IsNull("Name")
        End Function

        Public Sub SetNameNull()
            Me("Name") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTel1Null() As Boolean
            Return Me.IsNull("Tel1")
        End Function

        Public Sub SetTel1Null()
            Me("Tel1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTel2Null() As Boolean
            Return Me.IsNull("Tel2")
        End Function

        Public Sub SetTel2Null()
            Me("Tel2") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccTotal.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccTotalDataTable
        Inherits AccDataTable(Of AccTotalRow)

        Public Sub New()
            MyBase.New("AccTotal")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("CreditType", GetType(Integer))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("CommitteRef", GetType(Long))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("AttachPath", GetType(String))
            Me.AddColumn("TitleNoSpace", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property CreditTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditType")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property CommitteRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CommitteRef")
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

        Public ReadOnly Property AttachPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AttachPath")
            End Get
        End Property

        Public ReadOnly Property TitleNoSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TitleNoSpace")
            End Get
        End Property

        Public Overloads Sub AddAccTotalRow(ByVal row As AccTotalRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccTotalRow(ByVal Code As String, ByVal Title As String, ByVal Type As Integer, ByVal CreditType As Integer, ByVal Description As String, ByVal CommitteRef As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal AttachPath As String, ByVal TitleNoSpace As String) As AccTotalRow
            Return Me.AddRowValues(Nothing, Code, Title, Type, CreditType, Description, CommitteRef, Credit, Debit, UpdateDate, Updater, AttachPath, TitleNoSpace)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccTotalRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccTotalRow() As AccTotalRow
            Return CType(Me.NewRow, AccTotalRow)
        End Function

        Public Sub RemoveAccTotalRow(ByVal row As AccTotalRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccTotalRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccTotal.
    '''</summary>
    Partial Public Class AccTotalRow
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

        Public Property Code() As String
            Get
                Return Me.GetValue(Of String)("Code")
            End Get
            Set(ByVal value As String)
                Me("Code") = value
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

        Public Property Type() As Integer
            Get
                Return Me.GetValue(Of Integer)("Type")
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property CreditType() As Integer
            Get
                Return Me.GetValue(Of Integer)("CreditType")
            End Get
            Set(ByVal value As Integer)
                Me("CreditType") = value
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

        Public Property CommitteRef() As Long
            Get
                Return Me.GetValue(Of Long)("CommitteRef")
            End Get
            Set(ByVal value As Long)
                Me("CommitteRef") = value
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

        Public Property AttachPath() As String
            Get
                Return Me.GetValue(Of String)("AttachPath")
            End Get
            Set(ByVal value As String)
                Me("AttachPath") = value
            End Set
        End Property

        Public Property TitleNoSpace() As String
            Get
                Return Me.GetValue(Of String)("TitleNoSpace")
            End Get
            Set(ByVal value As String)
                Me("TitleNoSpace") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditTypeNull() As Boolean
            Return Me.IsNull("CreditType")
        End Function

        Public Sub SetCreditTypeNull()
            Me("CreditType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCommitteRefNull() As Boolean
            Return Me.IsNull("CommitteRef")
        End Function

        Public Sub SetCommitteRefNull()
            Me("CommitteRef") = Global.System.Convert.DBNull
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

        Public Function IsAttachPathNull() As Boolean
            Return Me.IsNull("AttachPath")
        End Function

        Public Sub SetAttachPathNull()
            Me("AttachPath") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNoSpaceNull() As Boolean
            Return Me.IsNull("TitleNoSpace")
        End Function

        Public Sub SetTitleNoSpaceNull()
            Me("TitleNoSpace") = Global.System.Convert.DBNull
        End Sub

        Public Function GetAccTotalControlRows() As AccTotalControlRow()
            Return Me.GetChildren(Of AccTotalControlRow)("FK_AccTotal_AccTotalControl")
        End Function

    End Class

    '''<summary>
    '''The table AccTotalControl.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccTotalControlDataTable
        Inherits AccDataTable(Of AccTotalControlRow)

        Public Sub New()
            MyBase.New("AccTotalControl")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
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

        Public Overloads Sub AddAccTotalControlRow(ByVal row As AccTotalControlRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccTotalControlRow(ByVal parentAccTotalRowByFK_AccTotal_AccTotalControl As AccTotalRow, ByVal parentAccControlRowByFK_AccControl_AccTotalControl As AccControlRow) As AccTotalControlRow
            Return Me.AddRowValues(Nothing, Me.ParentValue(parentAccTotalRowByFK_AccTotal_AccTotalControl, "FK_AccTotal_AccTotalControl"), Me.ParentValue(parentAccControlRowByFK_AccControl_AccTotalControl, "FK_AccControl_AccTotalControl"))
        End Function

        Public Function FindByID(ByVal ID As Long) As AccTotalControlRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccTotalControlRow() As AccTotalControlRow
            Return CType(Me.NewRow, AccTotalControlRow)
        End Function

        Public Sub RemoveAccTotalControlRow(ByVal row As AccTotalControlRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccTotalControlRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccTotalControl.
    '''</summary>
    Partial Public Class AccTotalControlRow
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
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

        Public Property AccTotalRow() As AccTotalRow
            Get
                Return Me.GetParent(Of AccTotalRow)("FK_AccTotal_AccTotalControl")
            End Get
            Set(ByVal value As AccTotalRow)
                Me.SetParent(value, "FK_AccTotal_AccTotalControl")
            End Set
        End Property

        Public Property AccControlRow() As AccControlRow
            Get
                Return Me.GetParent(Of AccControlRow)("FK_AccControl_AccTotalControl")
            End Get
            Set(ByVal value As AccControlRow)
                Me.SetParent(value, "FK_AccControl_AccTotalControl")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table AccWarehouseInfo.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccWarehouseInfoDataTable
        Inherits AccDataTable(Of AccWarehouseInfoRow)

        Public Sub New()
            MyBase.New("AccWarehouseInfo")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("AccID", GetType(Long))
            Me.AddColumn("UnitSecondary", GetType(Long))
            Me.AddColumn("Unit", GetType(Long))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Price", GetType(Decimal))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("PriceSell", GetType(Decimal))
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("MinimumIn", GetType(Decimal))
            Me.AddColumn("BarCode", GetType(String))
            Me.AddColumn("IranCode", GetType(String))
            Me.AddColumn("StandardCode", GetType(String))
            Me.AddColumn("OrderPoint", GetType(Decimal))
            Me.AddColumn("WareAddress", GetType(String))
            Me.AddColumn("Oft", GetType(Decimal))
            Me.AddColumn("RotubatPayeh", GetType(Decimal))
            Me.AddColumn("RotubatFasli", GetType(Decimal))
            Me.AddColumn("MohasebehStandard", GetType(Integer))
            Me.AddColumn("Inactive", GetType(Boolean))
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("Name", GetType(String))
            Me.AddColumn("Pakaging", GetType(Decimal))
            Me.AddColumn("Avarez", GetType(Decimal))
            Me.AddColumn("Maliat", GetType(Decimal))
            Me.AddColumn("Lenght", GetType(Decimal))
            Me.AddColumn("Width", GetType(Decimal))
            Me.AddColumn("Heigh", GetType(Decimal))
            Me.AddColumn("ZowjInUnit", GetType(Decimal))
            Me.AddColumn("ZowjKol", GetType(Decimal))
            Me.AddColumn("Weigh", GetType(Decimal))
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

        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccID")
            End Get
        End Property

        Public ReadOnly Property UnitSecondaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitSecondary")
            End Get
        End Property

        Public ReadOnly Property UnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Unit")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Price")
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

        Public ReadOnly Property PriceSellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PriceSell")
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

        Public ReadOnly Property MinimumInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MinimumIn")
            End Get
        End Property

        Public ReadOnly Property BarCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BarCode")
            End Get
        End Property

        Public ReadOnly Property IranCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IranCode")
            End Get
        End Property

        Public ReadOnly Property StandardCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("StandardCode")
            End Get
        End Property

        Public ReadOnly Property OrderPointColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderPoint")
            End Get
        End Property

        Public ReadOnly Property WareAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareAddress")
            End Get
        End Property

        Public ReadOnly Property OftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Oft")
            End Get
        End Property

        Public ReadOnly Property RotubatPayehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RotubatPayeh")
            End Get
        End Property

        Public ReadOnly Property RotubatFasliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RotubatFasli")
            End Get
        End Property

        Public ReadOnly Property MohasebehStandardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MohasebehStandard")
            End Get
        End Property

        Public ReadOnly Property InactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inactive")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Name")
            End Get
        End Property

        Public ReadOnly Property PakagingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Pakaging")
            End Get
        End Property

        Public ReadOnly Property AvarezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Avarez")
            End Get
        End Property

        Public ReadOnly Property MaliatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Maliat")
            End Get
        End Property

        Public ReadOnly Property LenghtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Lenght")
            End Get
        End Property

        Public ReadOnly Property WidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Width")
            End Get
        End Property

        Public ReadOnly Property HeighColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Heigh")
            End Get
        End Property

        Public ReadOnly Property ZowjInUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ZowjInUnit")
            End Get
        End Property

        Public ReadOnly Property ZowjKolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ZowjKol")
            End Get
        End Property

        Public ReadOnly Property WeighColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Weigh")
            End Get
        End Property

        Public Overloads Sub AddAccWarehouseInfoRow(ByVal row As AccWarehouseInfoRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccWarehouseInfoRow(ByVal Type As Integer, ByVal AccID As Long, ByVal UnitSecondary As Long, ByVal Unit As Long, ByVal Description As String, ByVal Price As Decimal, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal PriceSell As Decimal, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal MinimumIn As Decimal, ByVal BarCode As String, ByVal IranCode As String, ByVal StandardCode As String, ByVal OrderPoint As Decimal, ByVal WareAddress As String, ByVal Oft As Decimal, ByVal RotubatPayeh As Decimal, ByVal RotubatFasli As Decimal, ByVal MohasebehStandard As Integer, ByVal Inactive As Boolean, ByVal Code As String, ByVal Name As String, ByVal Pakaging As Decimal, ByVal Avarez As Decimal, ByVal Maliat As Decimal, ByVal Lenght As Decimal, ByVal Width As Decimal, ByVal Heigh As Decimal, ByVal ZowjInUnit As Decimal, ByVal ZowjKol As Decimal, ByVal Weigh As Decimal) As AccWarehouseInfoRow
            Return Me.AddRowValues(Nothing, Type, AccID, UnitSecondary, Unit, Description, Price, UpdateDate, Updater, PriceSell, TotalID, ControlID, DetailID1, DetailID2, MinimumIn, BarCode, IranCode, StandardCode, OrderPoint, WareAddress, Oft, RotubatPayeh, RotubatFasli, MohasebehStandard, Inactive, Code, Name, Pakaging, Avarez, Maliat, Lenght, Width, Heigh, ZowjInUnit, ZowjKol, Weigh)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccWarehouseInfoRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccWarehouseInfoRow() As AccWarehouseInfoRow
            Return CType(Me.NewRow, AccWarehouseInfoRow)
        End Function

        Public Sub RemoveAccWarehouseInfoRow(ByVal row As AccWarehouseInfoRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccWarehouseInfoRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccWarehouseInfo.
    '''</summary>
    Partial Public Class AccWarehouseInfoRow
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

        Public Property AccID() As Long
            Get
                Return Me.GetValue(Of Long)("AccID")
            End Get
            Set(ByVal value As Long)
                Me("AccID") = value
            End Set
        End Property

        Public Property UnitSecondary() As Long
            Get
                Return Me.GetValue(Of Long)("UnitSecondary")
            End Get
            Set(ByVal value As Long)
                Me("UnitSecondary") = value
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

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description", "")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property

        Public Property Price() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Price")
            End Get
            Set(ByVal value As Decimal)
                Me("Price") = value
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

        Public Property PriceSell() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PriceSell")
            End Get
            Set(ByVal value As Decimal)
                Me("PriceSell") = value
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

        Public Property MinimumIn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("MinimumIn")
            End Get
            Set(ByVal value As Decimal)
                Me("MinimumIn") = value
            End Set
        End Property

        Public Property BarCode() As String
            Get
                Return Me.GetValue(Of String)("BarCode")
            End Get
            Set(ByVal value As String)
                Me("BarCode") = value
            End Set
        End Property

        Public Property IranCode() As String
            Get
                Return Me.GetValue(Of String)("IranCode")
            End Get
            Set(ByVal value As String)
                Me("IranCode") = value
            End Set
        End Property

        Public Property StandardCode() As String
            Get
                Return Me.GetValue(Of String)("StandardCode")
            End Get
            Set(ByVal value As String)
                Me("StandardCode") = value
            End Set
        End Property

        Public Property OrderPoint() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderPoint")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderPoint") = value
            End Set
        End Property

        Public Property WareAddress() As String
            Get
                Return Me.GetValue(Of String)("WareAddress")
            End Get
            Set(ByVal value As String)
                Me("WareAddress") = value
            End Set
        End Property

        Public Property Oft() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Oft")
            End Get
            Set(ByVal value As Decimal)
                Me("Oft") = value
            End Set
        End Property

        Public Property RotubatPayeh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RotubatPayeh")
            End Get
            Set(ByVal value As Decimal)
                Me("RotubatPayeh") = value
            End Set
        End Property

        Public Property RotubatFasli() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RotubatFasli")
            End Get
            Set(ByVal value As Decimal)
                Me("RotubatFasli") = value
            End Set
        End Property

        Public Property MohasebehStandard() As Integer
            Get
                Return Me.GetValue(Of Integer)("MohasebehStandard")
            End Get
            Set(ByVal value As Integer)
                Me("MohasebehStandard") = value
            End Set
        End Property

        Public Property Inactive() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Inactive")
            End Get
            Set(ByVal value As Boolean)
                Me("Inactive") = value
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

        Public Property Name() As String
            Get
                Return Me.GetValue(Of String)("Name", "")
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property Pakaging() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Pakaging")
            End Get
            Set(ByVal value As Decimal)
                Me("Pakaging") = value
            End Set
        End Property

        Public Property Avarez() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Avarez")
            End Get
            Set(ByVal value As Decimal)
                Me("Avarez") = value
            End Set
        End Property

        Public Property Maliat() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Maliat")
            End Get
            Set(ByVal value As Decimal)
                Me("Maliat") = value
            End Set
        End Property

        Public Property Lenght() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Lenght")
            End Get
            Set(ByVal value As Decimal)
                Me("Lenght") = value
            End Set
        End Property

        Public Property Width() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Width")
            End Get
            Set(ByVal value As Decimal)
                Me("Width") = value
            End Set
        End Property

        Public Property Heigh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Heigh")
            End Get
            Set(ByVal value As Decimal)
                Me("Heigh") = value
            End Set
        End Property

        Public Property ZowjInUnit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ZowjInUnit")
            End Get
            Set(ByVal value As Decimal)
                Me("ZowjInUnit") = value
            End Set
        End Property

        Public Property ZowjKol() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ZowjKol")
            End Get
            Set(ByVal value As Decimal)
                Me("ZowjKol") = value
            End Set
        End Property

        Public Property Weigh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Weigh")
            End Get
            Set(ByVal value As Decimal)
                Me("Weigh") = value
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

        Public Function IsAccIDNull() As Boolean
            Return Me.IsNull("AccID")
        End Function

        Public Sub SetAccIDNull()
            Me("AccID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitSecondaryNull() As Boolean
            Return Me.IsNull("UnitSecondary")
        End Function

        Public Sub SetUnitSecondaryNull()
            Me("UnitSecondary") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNull() As Boolean
            Return Me.IsNull("Unit")
        End Function

        Public Sub SetUnitNull()
            Me("Unit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPriceNull() As Boolean
            Return Me.IsNull("Price")
        End Function

        Public Sub SetPriceNull()
            Me("Price") = Global.System.Convert.DBNull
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

        Public Function IsPriceSellNull() As Boolean
            Return Me.IsNull("PriceSell")
        End Function

        Public Sub SetPriceSellNull()
            Me("PriceSell") = Global.System.Convert.DBNull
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

        Public Function IsMinimumInNull() As Boolean
            Return Me.IsNull("MinimumIn")
        End Function

        Public Sub SetMinimumInNull()
            Me("MinimumIn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBarCodeNull() As Boolean
            Return Me.IsNull("BarCode")
        End Function

        Public Sub SetBarCodeNull()
            Me("BarCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIranCodeNull() As Boolean
            Return Me.IsNull("IranCode")
        End Function

        Public Sub SetIranCodeNull()
            Me("IranCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStandardCodeNull() As Boolean
            Return Me.IsNull("StandardCode")
        End Function

        Public Sub SetStandardCodeNull()
            Me("StandardCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderPointNull() As Boolean
            Return Me.IsNull("OrderPoint")
        End Function

        Public Sub SetOrderPointNull()
            Me("OrderPoint") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWareAddressNull() As Boolean
            Return Me.IsNull("WareAddress")
        End Function

        Public Sub SetWareAddressNull()
            Me("WareAddress") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOftNull() As Boolean
            Return Me.IsNull("Oft")
        End Function

        Public Sub SetOftNull()
            Me("Oft") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRotubatPayehNull() As Boolean
            Return Me.IsNull("RotubatPayeh")
        End Function

        Public Sub SetRotubatPayehNull()
            Me("RotubatPayeh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRotubatFasliNull() As Boolean
            Return Me.IsNull("RotubatFasli")
        End Function

        Public Sub SetRotubatFasliNull()
            Me("RotubatFasli") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMohasebehStandardNull() As Boolean
            Return Me.IsNull("MohasebehStandard")
        End Function

        Public Sub SetMohasebehStandardNull()
            Me("MohasebehStandard") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull("Inactive")
        End Function

        Public Sub SetInactiveNull()
            Me("Inactive") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNameNull() As Boolean
            Return Me.IsNull("Name")
        End Function

        Public Sub SetNameNull()
            Me("Name") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPakagingNull() As Boolean
            Return Me.IsNull("Pakaging")
        End Function

        Public Sub SetPakagingNull()
            Me("Pakaging") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAvarezNull() As Boolean
            Return Me.IsNull("Avarez")
        End Function

        Public Sub SetAvarezNull()
            Me("Avarez") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMaliatNull() As Boolean
            Return Me.IsNull("Maliat")
        End Function

        Public Sub SetMaliatNull()
            Me("Maliat") = Global.System.Convert.DBNull
        End Sub

        Public Function IsLenghtNull() As Boolean
            Return Me.IsNull("Lenght")
        End Function

        Public Sub SetLenghtNull()
            Me("Lenght") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWidthNull() As Boolean
            Return Me.IsNull("Width")
        End Function

        Public Sub SetWidthNull()
            Me("Width") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHeighNull() As Boolean
            Return Me.IsNull("Heigh")
        End Function

        Public Sub SetHeighNull()
            Me("Heigh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsZowjInUnitNull() As Boolean
            Return Me.IsNull("ZowjInUnit")
        End Function

        Public Sub SetZowjInUnitNull()
            Me("ZowjInUnit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsZowjKolNull() As Boolean
            Return Me.IsNull("ZowjKol")
        End Function

        Public Sub SetZowjKolNull()
            Me("ZowjKol") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWeighNull() As Boolean
            Return Me.IsNull("Weigh")
        End Function

        Public Sub SetWeighNull()
            Me("Weigh") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table Shahr.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ShahrDataTable
        Inherits AccDataTable(Of ShahrRow)

        Public Sub New()
            MyBase.New("Shahr")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("FullName", GetType(String))
            Me.SetKey("FullName")
        End Sub

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FullName")
            End Get
        End Property

        Public Overloads Sub AddShahrRow(ByVal row As ShahrRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddShahrRow(ByVal Code As String, ByVal FullName As String) As ShahrRow
            Return Me.AddRowValues(Code, FullName)
        End Function

        Public Function FindByFullName(ByVal FullName As String) As ShahrRow
            Return Me.FindRow(FullName)
        End Function

        Public Function NewShahrRow() As ShahrRow
            Return CType(Me.NewRow, ShahrRow)
        End Function

        Public Sub RemoveShahrRow(ByVal row As ShahrRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ShahrRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of Shahr.
    '''</summary>
    Partial Public Class ShahrRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Code() As String
            Get
                Return Me.GetValue(Of String)("Code")
            End Get
            Set(ByVal value As String)
                Me("Code") = value
            End Set
        End Property

        Public Property FullName() As String
            Get
                Return Me.GetValue(Of String)("FullName")
            End Get
            Set(ByVal value As String)
                Me("FullName") = value
            End Set
        End Property

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFullNameNull() As Boolean
            Return Me.IsNull("FullName")
        End Function

        Public Sub SetFullNameNull()
            Me("FullName") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
