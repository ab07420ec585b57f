Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsPOS.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPOS")>  _
Partial Public Class dsPOS
    Inherits Global.AccWinData.AccDataSet

    Public Sub New()
        MyBase.New("dsPOS")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New POSMainDataTable())
        Me.Tables.Add(New POSDetailDataTable())
        Me.Tables.Add(New ViwPOSDetailDataTable())
        Me.Tables.Add(New POSCashDataTable())
        Me.Tables.Add(New AccDocHeaderDataTable())
        Me.Tables.Add(New AccDocItemDataTable())
        Me.AddRelation("FK_POSMain_POSDetail", "POSMain", "ID", "POSDetail", "MainID", True)
        Me.AddRelation("FK_POSMain_ViwPOSDetail", "POSMain", "ID", "ViwPOSDetail", "MainID", True)
        Me.AddRelation("FK_POSDetail_ViwPOSDetail", "POSDetail", "ID", "ViwPOSDetail", "ID", True)
        Me.AddRelation("FK_AccDocHeader_AccDocItem", "AccDocHeader", "ID", "AccDocItem", "HeaderID", True)
        Me.AddRelation("FK_POSCash_POSMain", "POSCash", "ID", "POSMain", "CashIDPay", True)
        Me.AddRelation("FK_POSCash_POSMain1", "POSCash", "ID", "POSMain", "CashIDPos", True)
        Me.AddRelation("FK_POSCash_POSMain2", "POSCash", "ID", "POSMain", "CashIDCredit", True)
        Me.AddRelation("FK_AccDocItem_POSMain", "AccDocItem", "ID", "POSMain", "DocItemID", True)
        Me.AddRelation("FK_AccDocItem_POSCash", "AccDocItem", "ID", "POSCash", "DocItemID", True)
        Me.AddRelation("FK_AccDocHeader_POSMain", "AccDocHeader", "ID", "POSMain", "DocHeaderID", True)
        Me.AddRelation("FK_AccDocHeader_POSCash", "AccDocHeader", "ID", "POSCash", "DocHeaderID", True)
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property POSMain() As POSMainDataTable
        Get
            Return CType(Me.Tables("POSMain"), POSMainDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property POSDetail() As POSDetailDataTable
        Get
            Return CType(Me.Tables("POSDetail"), POSDetailDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwPOSDetail() As ViwPOSDetailDataTable
        Get
            Return CType(Me.Tables("ViwPOSDetail"), ViwPOSDetailDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property POSCash() As POSCashDataTable
        Get
            Return CType(Me.Tables("POSCash"), POSCashDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccDocHeader() As AccDocHeaderDataTable
        Get
            Return CType(Me.Tables("AccDocHeader"), AccDocHeaderDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccDocItem() As AccDocItemDataTable
        Get
            Return CType(Me.Tables("AccDocItem"), AccDocItemDataTable)
        End Get
    End Property

    '''<summary>
    '''The table POSMain.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class POSMainDataTable
        Inherits Global.AccWinData.AccDataTable(Of POSMainRow)

        Public Sub New()
            MyBase.New("POSMain")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("POSNo", GetType(Integer))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("Date", GetType(Date))
            Me.AddColumn("PersonTotalID", GetType(Long))
            Me.AddColumn("PersonControlID", GetType(Long))
            Me.AddColumn("PersonDetailID1", GetType(Long))
            Me.AddColumn("PersonDetailID2", GetType(Long))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Discont", GetType(Decimal))
            Me.AddColumn("CashID", GetType(Long))
            Me.AddColumn("PayPOS", GetType(Decimal))
            Me.AddColumn("PayCash", GetType(Decimal))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("CashDate", GetType(Date))
            Me.AddColumn("Status", GetType(Integer))
            Me.AddColumn("CashName", GetType(String))
            Me.AddColumn("CashIDPay", GetType(Long))
            Me.AddColumn("CashIDPos", GetType(Long))
            Me.AddColumn("CashIDCredit", GetType(Long))
            Me.AddColumn("PersonName", GetType(String))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("UpdaterName", GetType(String))
            Me.AddColumn("PerUpdateDate", GetType(String))
            Me.AddColumn("DocHeaderID", GetType(Long))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property POSNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("POSNo")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property _DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Date")
            End Get
        End Property

        Public ReadOnly Property PersonTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTotalID")
            End Get
        End Property

        Public ReadOnly Property PersonControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonControlID")
            End Get
        End Property

        Public ReadOnly Property PersonDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonDetailID1")
            End Get
        End Property

        Public ReadOnly Property PersonDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonDetailID2")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property DiscontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Discont")
            End Get
        End Property

        Public ReadOnly Property CashIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashID")
            End Get
        End Property

        Public ReadOnly Property PayPOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PayPOS")
            End Get
        End Property

        Public ReadOnly Property PayCashColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PayCash")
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

        Public ReadOnly Property CashDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDate")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
            End Get
        End Property

        Public ReadOnly Property CashNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashName")
            End Get
        End Property

        Public ReadOnly Property CashIDPayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashIDPay")
            End Get
        End Property

        Public ReadOnly Property CashIDPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashIDPos")
            End Get
        End Property

        Public ReadOnly Property CashIDCreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashIDCredit")
            End Get
        End Property

        Public ReadOnly Property PersonNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonName")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property UpdaterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdaterName")
            End Get
        End Property

        Public ReadOnly Property PerUpdateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PerUpdateDate")
            End Get
        End Property

        Public ReadOnly Property DocHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocHeaderID")
            End Get
        End Property

        Public ReadOnly Property DocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemID")
            End Get
        End Property

        Public Overloads Sub AddPOSMainRow(ByVal row As POSMainRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddPOSMainRow(ByVal POSNo As Integer, ByVal Type As Integer, ByVal Number As Integer, ByVal _Date As Date, ByVal PersonTotalID As Long, ByVal PersonControlID As Long, ByVal PersonDetailID1 As Long, ByVal PersonDetailID2 As Long, ByVal Description As String, ByVal Discont As Decimal, ByVal CashID As Long, ByVal PayPOS As Decimal, ByVal PayCash As Decimal, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal CashDate As Date, ByVal Status As Integer, ByVal CashName As String, ByVal parentPOSCashRowByFK_POSCash_POSMain As POSCashRow, ByVal parentPOSCashRowByFK_POSCash_POSMain1 As POSCashRow, ByVal parentPOSCashRowByFK_POSCash_POSMain2 As POSCashRow, ByVal PersonName As String, ByVal Selected As Boolean, ByVal UpdaterName As String, ByVal PerUpdateDate As String, ByVal parentAccDocHeaderRowByFK_AccDocHeader_POSMain As AccDocHeaderRow, ByVal parentAccDocItemRowByFK_AccDocItem_POSMain As AccDocItemRow) As POSMainRow
            Return Me.AddRowValues(Nothing, POSNo, Type, Number, _Date, PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2, Description, Discont, CashID, PayPOS, PayCash, UpdateDate, Updater, CashDate, Status, CashName, Me.ParentValue(parentPOSCashRowByFK_POSCash_POSMain, "FK_POSCash_POSMain"), Me.ParentValue(parentPOSCashRowByFK_POSCash_POSMain1, "FK_POSCash_POSMain1"), Me.ParentValue(parentPOSCashRowByFK_POSCash_POSMain2, "FK_POSCash_POSMain2"), PersonName, Selected, UpdaterName, PerUpdateDate, Me.ParentValue(parentAccDocHeaderRowByFK_AccDocHeader_POSMain, "FK_AccDocHeader_POSMain"), Me.ParentValue(parentAccDocItemRowByFK_AccDocItem_POSMain, "FK_AccDocItem_POSMain"))
        End Function

        Public Function FindByID(ByVal ID As Long) As POSMainRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewPOSMainRow() As POSMainRow
            Return CType(Me.NewRow, POSMainRow)
        End Function

        Public Sub RemovePOSMainRow(ByVal row As POSMainRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New POSMainRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of POSMain.
    '''</summary>
    Partial Public Class POSMainRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property POSNo() As Integer
            Get
                Return Me.GetValue(Of Integer)("POSNo")
            End Get
            Set(ByVal value As Integer)
                Me("POSNo") = value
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

        Public Property Number() As Integer
            Get
                Return Me.GetValue(Of Integer)("Number")
            End Get
            Set(ByVal value As Integer)
                Me("Number") = value
            End Set
        End Property

        Public Property _Date() As Date
            Get
                Return Me.GetValue(Of Date)("Date")
            End Get
            Set(ByVal value As Date)
                Me("Date") = value
            End Set
        End Property

        Public Property PersonTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("PersonTotalID")
            End Get
            Set(ByVal value As Long)
                Me("PersonTotalID") = value
            End Set
        End Property

        Public Property PersonControlID() As Long
            Get
                Return Me.GetValue(Of Long)("PersonControlID")
            End Get
            Set(ByVal value As Long)
                Me("PersonControlID") = value
            End Set
        End Property

        Public Property PersonDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("PersonDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("PersonDetailID1") = value
            End Set
        End Property

        Public Property PersonDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("PersonDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("PersonDetailID2") = value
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

        Public Property Discont() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Discont")
            End Get
            Set(ByVal value As Decimal)
                Me("Discont") = value
            End Set
        End Property

        Public Property CashID() As Long
            Get
                Return Me.GetValue(Of Long)("CashID")
            End Get
            Set(ByVal value As Long)
                Me("CashID") = value
            End Set
        End Property

        Public Property PayPOS() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PayPOS")
            End Get
            Set(ByVal value As Decimal)
                Me("PayPOS") = value
            End Set
        End Property

        Public Property PayCash() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PayCash")
            End Get
            Set(ByVal value As Decimal)
                Me("PayCash") = value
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

        Public Property CashDate() As Date
            Get
                Return Me.GetValue(Of Date)("CashDate")
            End Get
            Set(ByVal value As Date)
                Me("CashDate") = value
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

        Public Property CashName() As String
            Get
                Return Me.GetValue(Of String)("CashName")
            End Get
            Set(ByVal value As String)
                Me("CashName") = value
            End Set
        End Property

        Public Property CashIDPay() As Long
            Get
                Return Me.GetValue(Of Long)("CashIDPay")
            End Get
            Set(ByVal value As Long)
                Me("CashIDPay") = value
            End Set
        End Property

        Public Property CashIDPos() As Long
            Get
                Return Me.GetValue(Of Long)("CashIDPos")
            End Get
            Set(ByVal value As Long)
                Me("CashIDPos") = value
            End Set
        End Property

        Public Property CashIDCredit() As Long
            Get
                Return Me.GetValue(Of Long)("CashIDCredit")
            End Get
            Set(ByVal value As Long)
                Me("CashIDCredit") = value
            End Set
        End Property

        Public Property PersonName() As String
            Get
                Return Me.GetValue(Of String)("PersonName")
            End Get
            Set(ByVal value As String)
                Me("PersonName") = value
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

        Public Property UpdaterName() As String
            Get
                Return Me.GetValue(Of String)("UpdaterName")
            End Get
            Set(ByVal value As String)
                Me("UpdaterName") = value
            End Set
        End Property

        Public Property PerUpdateDate() As String
            Get
                Return Me.GetValue(Of String)("PerUpdateDate")
            End Get
            Set(ByVal value As String)
                Me("PerUpdateDate") = value
            End Set
        End Property

        Public Property DocHeaderID() As Long
            Get
                Return Me.GetValue(Of Long)("DocHeaderID")
            End Get
            Set(ByVal value As Long)
                Me("DocHeaderID") = value
            End Set
        End Property

        Public Property DocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("DocItemID")
            End Get
            Set(ByVal value As Long)
                Me("DocItemID") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPOSNoNull() As Boolean
            Return Me.IsNull("POSNo")
        End Function

        Public Sub SetPOSNoNull()
            Me("POSNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_DateNull() As Boolean
            Return Me.IsNull("Date")
        End Function

        Public Sub Set_DateNull()
            Me("Date") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonTotalIDNull() As Boolean
            Return Me.IsNull("PersonTotalID")
        End Function

        Public Sub SetPersonTotalIDNull()
            Me("PersonTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonControlIDNull() As Boolean
            Return Me.IsNull("PersonControlID")
        End Function

        Public Sub SetPersonControlIDNull()
            Me("PersonControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonDetailID1Null() As Boolean
            Return Me.IsNull("PersonDetailID1")
        End Function

        Public Sub SetPersonDetailID1Null()
            Me("PersonDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonDetailID2Null() As Boolean
            Return Me.IsNull("PersonDetailID2")
        End Function

        Public Sub SetPersonDetailID2Null()
            Me("PersonDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscontNull() As Boolean
            Return Me.IsNull("Discont")
        End Function

        Public Sub SetDiscontNull()
            Me("Discont") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashIDNull() As Boolean
            Return Me.IsNull("CashID")
        End Function

        Public Sub SetCashIDNull()
            Me("CashID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPayPOSNull() As Boolean
            Return Me.IsNull("PayPOS")
        End Function

        Public Sub SetPayPOSNull()
            Me("PayPOS") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPayCashNull() As Boolean
            Return Me.IsNull("PayCash")
        End Function

        Public Sub SetPayCashNull()
            Me("PayCash") = Global.System.Convert.DBNull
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

        Public Function IsCashDateNull() As Boolean
            Return Me.IsNull("CashDate")
        End Function

        Public Sub SetCashDateNull()
            Me("CashDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashNameNull() As Boolean
            Return Me.IsNull("CashName")
        End Function

        Public Sub SetCashNameNull()
            Me("CashName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashIDPayNull() As Boolean
            Return Me.IsNull("CashIDPay")
        End Function

        Public Sub SetCashIDPayNull()
            Me("CashIDPay") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashIDPosNull() As Boolean
            Return Me.IsNull("CashIDPos")
        End Function

        Public Sub SetCashIDPosNull()
            Me("CashIDPos") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashIDCreditNull() As Boolean
            Return Me.IsNull("CashIDCredit")
        End Function

        Public Sub SetCashIDCreditNull()
            Me("CashIDCredit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonNameNull() As Boolean
            Return Me.IsNull("PersonName")
        End Function

        Public Sub SetPersonNameNull()
            Me("PersonName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNameNull() As Boolean
            Return Me.IsNull("UpdaterName")
        End Function

        Public Sub SetUpdaterNameNull()
            Me("UpdaterName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPerUpdateDateNull() As Boolean
            Return Me.IsNull("PerUpdateDate")
        End Function

        Public Sub SetPerUpdateDateNull()
            Me("PerUpdateDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocHeaderIDNull() As Boolean
            Return Me.IsNull("DocHeaderID")
        End Function

        Public Sub SetDocHeaderIDNull()
            Me("DocHeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocItemIDNull() As Boolean
            Return Me.IsNull("DocItemID")
        End Function

        Public Sub SetDocItemIDNull()
            Me("DocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function GetPOSDetailRows() As POSDetailRow()
            Return Me.GetChildren(Of POSDetailRow)("FK_POSMain_POSDetail")
        End Function

        Public Function GetViwPOSDetailRows() As ViwPOSDetailRow()
            Return Me.GetChildren(Of ViwPOSDetailRow)("FK_POSMain_ViwPOSDetail")
        End Function

        Public Property POSCashRowByFK_POSCash_POSMain() As POSCashRow
            Get
                Return Me.GetParent(Of POSCashRow)("FK_POSCash_POSMain")
            End Get
            Set(ByVal value As POSCashRow)
                Me.SetParent(value, "FK_POSCash_POSMain")
            End Set
        End Property

        Public Property POSCashRowByFK_POSCash_POSMain1() As POSCashRow
            Get
                Return Me.GetParent(Of POSCashRow)("FK_POSCash_POSMain1")
            End Get
            Set(ByVal value As POSCashRow)
                Me.SetParent(value, "FK_POSCash_POSMain1")
            End Set
        End Property

        Public Property POSCashRowByFK_POSCash_POSMain2() As POSCashRow
            Get
                Return Me.GetParent(Of POSCashRow)("FK_POSCash_POSMain2")
            End Get
            Set(ByVal value As POSCashRow)
                Me.SetParent(value, "FK_POSCash_POSMain2")
            End Set
        End Property

        Public Property AccDocItemRow() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("FK_AccDocItem_POSMain")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "FK_AccDocItem_POSMain")
            End Set
        End Property

        Public Property AccDocHeaderRow() As AccDocHeaderRow
            Get
                Return Me.GetParent(Of AccDocHeaderRow)("FK_AccDocHeader_POSMain")
            End Get
            Set(ByVal value As AccDocHeaderRow)
                Me.SetParent(value, "FK_AccDocHeader_POSMain")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table POSDetail.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class POSDetailDataTable
        Inherits Global.AccWinData.AccDataTable(Of POSDetailRow)

        Public Sub New()
            MyBase.New("POSDetail")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("MainID", GetType(Long))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("NetPrice", GetType(Decimal))
            Me.AddColumn("TotalPrice", GetType(Decimal))
            Me.AddColumn("Status", GetType(Integer))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("Unit", GetType(Integer))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property MainIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MainID")
            End Get
        End Property

        Public ReadOnly Property OrderTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTotalID")
            End Get
        End Property

        Public ReadOnly Property OrderControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderControlID")
            End Get
        End Property

        Public ReadOnly Property OrderDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDetailID1")
            End Get
        End Property

        Public ReadOnly Property OrderDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDetailID2")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property NetPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NetPrice")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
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

        Public ReadOnly Property UnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Unit")
            End Get
        End Property

        Public Overloads Sub AddPOSDetailRow(ByVal row As POSDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddPOSDetailRow(ByVal parentPOSMainRowByFK_POSMain_POSDetail As POSMainRow, ByVal OrderTotalID As Long, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal Request As Decimal, ByVal NetPrice As Decimal, ByVal TotalPrice As Decimal, ByVal Status As Integer, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal Unit As Integer) As POSDetailRow
            Return Me.AddRowValues(Nothing, Me.ParentValue(parentPOSMainRowByFK_POSMain_POSDetail, "FK_POSMain_POSDetail"), OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, Request, NetPrice, TotalPrice, Status, UpdateDate, Updater, Unit)
        End Function

        Public Function FindByID(ByVal ID As Long) As POSDetailRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewPOSDetailRow() As POSDetailRow
            Return CType(Me.NewRow, POSDetailRow)
        End Function

        Public Sub RemovePOSDetailRow(ByVal row As POSDetailRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New POSDetailRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of POSDetail.
    '''</summary>
    Partial Public Class POSDetailRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property MainID() As Long
            Get
                Return Me.GetValue(Of Long)("MainID")
            End Get
            Set(ByVal value As Long)
                Me("MainID") = value
            End Set
        End Property

        Public Property OrderTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderTotalID")
            End Get
            Set(ByVal value As Long)
                Me("OrderTotalID") = value
            End Set
        End Property

        Public Property OrderControlID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderControlID")
            End Get
            Set(ByVal value As Long)
                Me("OrderControlID") = value
            End Set
        End Property

        Public Property OrderDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("OrderDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("OrderDetailID1") = value
            End Set
        End Property

        Public Property OrderDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("OrderDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("OrderDetailID2") = value
            End Set
        End Property

        Public Property Request() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Request")
            End Get
            Set(ByVal value As Decimal)
                Me("Request") = value
            End Set
        End Property

        Public Property NetPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("NetPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("NetPrice") = value
            End Set
        End Property

        Public Property TotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalPrice") = value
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

        Public Property Unit() As Integer
            Get
                Return Me.GetValue(Of Integer)("Unit")
            End Get
            Set(ByVal value As Integer)
                Me("Unit") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainIDNull() As Boolean
            Return Me.IsNull("MainID")
        End Function

        Public Sub SetMainIDNull()
            Me("MainID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderTotalIDNull() As Boolean
            Return Me.IsNull("OrderTotalID")
        End Function

        Public Sub SetOrderTotalIDNull()
            Me("OrderTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderControlIDNull() As Boolean
            Return Me.IsNull("OrderControlID")
        End Function

        Public Sub SetOrderControlIDNull()
            Me("OrderControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDetailID1Null() As Boolean
            Return Me.IsNull("OrderDetailID1")
        End Function

        Public Sub SetOrderDetailID1Null()
            Me("OrderDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDetailID2Null() As Boolean
            Return Me.IsNull("OrderDetailID2")
        End Function

        Public Sub SetOrderDetailID2Null()
            Me("OrderDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNetPriceNull() As Boolean
            Return Me.IsNull("NetPrice")
        End Function

        Public Sub SetNetPriceNull()
            Me("NetPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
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

        Public Function IsUnitNull() As Boolean
            Return Me.IsNull("Unit")
        End Function

        Public Sub SetUnitNull()
            Me("Unit") = Global.System.Convert.DBNull
        End Sub

        Public Property POSMainRow() As POSMainRow
            Get
                Return Me.GetParent(Of POSMainRow)("FK_POSMain_POSDetail")
            End Get
            Set(ByVal value As POSMainRow)
                Me.SetParent(value, "FK_POSMain_POSDetail")
            End Set
        End Property

        Public Function GetViwPOSDetailRows() As ViwPOSDetailRow()
            Return Me.GetChildren(Of ViwPOSDetailRow)("FK_POSDetail_ViwPOSDetail")
        End Function

    End Class

    '''<summary>
    '''The table ViwPOSDetail.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwPOSDetailDataTable
        Inherits Global.AccWinData.AccDataTable(Of ViwPOSDetailRow)

        Public Sub New()
            MyBase.New("ViwPOSDetail")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("MainID", GetType(Long))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("NetPrice", GetType(Decimal))
            Me.AddColumn("TotalPrice", GetType(Decimal))
            Me.AddColumn("OrderTitle", GetType(String))
            Me.AddColumn("OrderTotalID", GetType(Long))
            Me.AddColumn("OrderControlID", GetType(Long))
            Me.AddColumn("OrderDetailID1", GetType(Long))
            Me.AddColumn("OrderDetailID2", GetType(Long))
            Me.AddColumn("Status", GetType(Integer))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("UnitName", GetType(String))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.AddColumn("OrderCode", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property MainIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MainID")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property NetPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NetPrice")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public ReadOnly Property OrderTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTitle")
            End Get
        End Property

        Public ReadOnly Property OrderTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderTotalID")
            End Get
        End Property

        Public ReadOnly Property OrderControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderControlID")
            End Get
        End Property

        Public ReadOnly Property OrderDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDetailID1")
            End Get
        End Property

        Public ReadOnly Property OrderDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDetailID2")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property UnitNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitName")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public ReadOnly Property BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BackColor")
            End Get
        End Property

        Public ReadOnly Property OrderCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderCode")
            End Get
        End Property

        Public Overloads Sub AddViwPOSDetailRow(ByVal row As ViwPOSDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwPOSDetailRow(ByVal parentPOSMainRowByFK_POSMain_ViwPOSDetail As POSMainRow, ByVal Request As Decimal, ByVal NetPrice As Decimal, ByVal TotalPrice As Decimal, ByVal OrderTitle As String, ByVal OrderTotalID As Long, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long, ByVal Status As Integer, ByVal Selected As Boolean, ByVal UnitName As String, ByVal ForeColor As Integer, ByVal BackColor As Integer, ByVal OrderCode As String) As ViwPOSDetailRow
            Return Me.AddRowValues(Nothing, Me.ParentValue(parentPOSMainRowByFK_POSMain_ViwPOSDetail, "FK_POSMain_ViwPOSDetail"), Request, NetPrice, TotalPrice, OrderTitle, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, Status, Selected, UnitName, ForeColor, BackColor, OrderCode)
        End Function

        Public Function FindByID(ByVal ID As Long) As ViwPOSDetailRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewViwPOSDetailRow() As ViwPOSDetailRow
            Return CType(Me.NewRow, ViwPOSDetailRow)
        End Function

        Public Sub RemoveViwPOSDetailRow(ByVal row As ViwPOSDetailRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwPOSDetailRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwPOSDetail.
    '''</summary>
    Partial Public Class ViwPOSDetailRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property MainID() As Long
            Get
                Return Me.GetValue(Of Long)("MainID")
            End Get
            Set(ByVal value As Long)
                Me("MainID") = value
            End Set
        End Property

        Public Property Request() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Request")
            End Get
            Set(ByVal value As Decimal)
                Me("Request") = value
            End Set
        End Property

        Public Property NetPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("NetPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("NetPrice") = value
            End Set
        End Property

        Public Property TotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalPrice") = value
            End Set
        End Property

        Public Property OrderTitle() As String
            Get
                Return Me.GetValue(Of String)("OrderTitle")
            End Get
            Set(ByVal value As String)
                Me("OrderTitle") = value
            End Set
        End Property

        Public Property OrderTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderTotalID")
            End Get
            Set(ByVal value As Long)
                Me("OrderTotalID") = value
            End Set
        End Property

        Public Property OrderControlID() As Long
            Get
                Return Me.GetValue(Of Long)("OrderControlID")
            End Get
            Set(ByVal value As Long)
                Me("OrderControlID") = value
            End Set
        End Property

        Public Property OrderDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("OrderDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("OrderDetailID1") = value
            End Set
        End Property

        Public Property OrderDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("OrderDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("OrderDetailID2") = value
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

        Public Property Selected() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Selected")
            End Get
            Set(ByVal value As Boolean)
                Me("Selected") = value
            End Set
        End Property

        Public Property UnitName() As String
            Get
                Return Me.GetValue(Of String)("UnitName")
            End Get
            Set(ByVal value As String)
                Me("UnitName") = value
            End Set
        End Property

        Public Property ForeColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("ForeColor")
            End Get
            Set(ByVal value As Integer)
                Me("ForeColor") = value
            End Set
        End Property

        Public Property BackColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("BackColor")
            End Get
            Set(ByVal value As Integer)
                Me("BackColor") = value
            End Set
        End Property

        Public Property OrderCode() As String
            Get
                Return Me.GetValue(Of String)("OrderCode")
            End Get
            Set(ByVal value As String)
                Me("OrderCode") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainIDNull() As Boolean
            Return Me.IsNull("MainID")
        End Function

        Public Sub SetMainIDNull()
            Me("MainID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNetPriceNull() As Boolean
            Return Me.IsNull("NetPrice")
        End Function

        Public Sub SetNetPriceNull()
            Me("NetPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderTitleNull() As Boolean
            Return Me.IsNull("OrderTitle")
        End Function

        Public Sub SetOrderTitleNull()
            Me("OrderTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderTotalIDNull() As Boolean
            Return Me.IsNull("OrderTotalID")
        End Function

        Public Sub SetOrderTotalIDNull()
            Me("OrderTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderControlIDNull() As Boolean
            Return Me.IsNull("OrderControlID")
        End Function

        Public Sub SetOrderControlIDNull()
            Me("OrderControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDetailID1Null() As Boolean
            Return Me.IsNull("OrderDetailID1")
        End Function

        Public Sub SetOrderDetailID1Null()
            Me("OrderDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDetailID2Null() As Boolean
            Return Me.IsNull("OrderDetailID2")
        End Function

        Public Sub SetOrderDetailID2Null()
            Me("OrderDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnitNameNull() As Boolean
            Return Me.IsNull("UnitName")
        End Function

        Public Sub SetUnitNameNull()
            Me("UnitName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull("BackColor")
        End Function

        Public Sub SetBackColorNull()
            Me("BackColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderCodeNull() As Boolean
            Return Me.IsNull("OrderCode")
        End Function

        Public Sub SetOrderCodeNull()
            Me("OrderCode") = Global.System.Convert.DBNull
        End Sub

        Public Property POSMainRow() As POSMainRow
            Get
                Return Me.GetParent(Of POSMainRow)("FK_POSMain_ViwPOSDetail")
            End Get
            Set(ByVal value As POSMainRow)
                Me.SetParent(value, "FK_POSMain_ViwPOSDetail")
            End Set
        End Property

        Public Property POSDetailRow() As POSDetailRow
            Get
                Return Me.GetParent(Of POSDetailRow)("FK_POSDetail_ViwPOSDetail")
            End Get
            Set(ByVal value As POSDetailRow)
                Me.SetParent(value, "FK_POSDetail_ViwPOSDetail")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table POSCash.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class POSCashDataTable
        Inherits Global.AccWinData.AccDataTable(Of POSCashRow)

        Public Sub New()
            MyBase.New("POSCash")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("CashDate", GetType(Date))
            Me.AddColumn("Action", GetType(Integer))
            Me.AddColumn("Value", GetType(Decimal))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("Inserter", GetType(Long))
            Me.AddColumn("DocHeaderID", GetType(Long))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("ActionName", GetType(String))
            Me.AddColumn("UpdaterName", GetType(String))
            Me.AddColumn("PerUpdateDate", GetType(String))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.AddColumn("CashName", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property CashDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDate")
            End Get
        End Property

        Public ReadOnly Property ActionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Action")
            End Get
        End Property

        Public ReadOnly Property ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value")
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

        Public ReadOnly Property InserterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inserter")
            End Get
        End Property

        Public ReadOnly Property DocHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocHeaderID")
            End Get
        End Property

        Public ReadOnly Property DocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemID")
            End Get
        End Property

        Public ReadOnly Property ActionNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ActionName")
            End Get
        End Property

        Public ReadOnly Property UpdaterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdaterName")
            End Get
        End Property

        Public ReadOnly Property PerUpdateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PerUpdateDate")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public ReadOnly Property BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BackColor")
            End Get
        End Property

        Public ReadOnly Property CashNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashName")
            End Get
        End Property

        Public Overloads Sub AddPOSCashRow(ByVal row As POSCashRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddPOSCashRow(ByVal CashDate As Date, ByVal Action As Integer, ByVal Value As Decimal, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal Inserter As Long, ByVal parentAccDocHeaderRowByFK_AccDocHeader_POSCash As AccDocHeaderRow, ByVal parentAccDocItemRowByFK_AccDocItem_POSCash As AccDocItemRow, ByVal ActionName As String, ByVal UpdaterName As String, ByVal PerUpdateDate As String, ByVal Selected As Boolean, ByVal ForeColor As Integer, ByVal BackColor As Integer, ByVal CashName As String) As POSCashRow
            Return Me.AddRowValues(Nothing, CashDate, Action, Value, UpdateDate, Updater, Inserter, Me.ParentValue(parentAccDocHeaderRowByFK_AccDocHeader_POSCash, "FK_AccDocHeader_POSCash"), Me.ParentValue(parentAccDocItemRowByFK_AccDocItem_POSCash, "FK_AccDocItem_POSCash"), ActionName, UpdaterName, PerUpdateDate, Selected, ForeColor, BackColor, CashName)
        End Function

        Public Function FindByID(ByVal ID As Long) As POSCashRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewPOSCashRow() As POSCashRow
            Return CType(Me.NewRow, POSCashRow)
        End Function

        Public Sub RemovePOSCashRow(ByVal row As POSCashRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New POSCashRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of POSCash.
    '''</summary>
    Partial Public Class POSCashRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property CashDate() As Date
            Get
                Return Me.GetValue(Of Date)("CashDate")
            End Get
            Set(ByVal value As Date)
                Me("CashDate") = value
            End Set
        End Property

        Public Property Action() As Integer
            Get
                Return Me.GetValue(Of Integer)("Action")
            End Get
            Set(ByVal value As Integer)
                Me("Action") = value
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

        Public Property Inserter() As Long
            Get
                Return Me.GetValue(Of Long)("Inserter")
            End Get
            Set(ByVal value As Long)
                Me("Inserter") = value
            End Set
        End Property

        Public Property DocHeaderID() As Long
            Get
                Return Me.GetValue(Of Long)("DocHeaderID")
            End Get
            Set(ByVal value As Long)
                Me("DocHeaderID") = value
            End Set
        End Property

        Public Property DocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("DocItemID")
            End Get
            Set(ByVal value As Long)
                Me("DocItemID") = value
            End Set
        End Property

        Public Property ActionName() As String
            Get
                Return Me.GetValue(Of String)("ActionName")
            End Get
            Set(ByVal value As String)
                Me("ActionName") = value
            End Set
        End Property

        Public Property UpdaterName() As String
            Get
                Return Me.GetValue(Of String)("UpdaterName")
            End Get
            Set(ByVal value As String)
                Me("UpdaterName") = value
            End Set
        End Property

        Public Property PerUpdateDate() As String
            Get
                Return Me.GetValue(Of String)("PerUpdateDate")
            End Get
            Set(ByVal value As String)
                Me("PerUpdateDate") = value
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

        Public Property ForeColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("ForeColor")
            End Get
            Set(ByVal value As Integer)
                Me("ForeColor") = value
            End Set
        End Property

        Public Property BackColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("BackColor")
            End Get
            Set(ByVal value As Integer)
                Me("BackColor") = value
            End Set
        End Property

        Public Property CashName() As String
            Get
                Return Me.GetValue(Of String)("CashName")
            End Get
            Set(ByVal value As String)
                Me("CashName") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashDateNull() As Boolean
            Return Me.IsNull("CashDate")
        End Function

        Public Sub SetCashDateNull()
            Me("CashDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsActionNull() As Boolean
            Return Me.IsNull("Action")
        End Function

        Public Sub SetActionNull()
            Me("Action") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValueNull() As Boolean
            Return Me.IsNull("Value")
        End Function

        Public Sub SetValueNull()
            Me("Value") = Global.System.Convert.DBNull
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

        Public Function IsInserterNull() As Boolean
            Return Me.IsNull("Inserter")
        End Function

        Public Sub SetInserterNull()
            Me("Inserter") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocHeaderIDNull() As Boolean
            Return Me.IsNull("DocHeaderID")
        End Function

        Public Sub SetDocHeaderIDNull()
            Me("DocHeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocItemIDNull() As Boolean
            Return Me.IsNull("DocItemID")
        End Function

        Public Sub SetDocItemIDNull()
            Me("DocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsActionNameNull() As Boolean
            Return Me.IsNull("ActionName")
        End Function

        Public Sub SetActionNameNull()
            Me("ActionName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNameNull() As Boolean
            Return Me.IsNull("UpdaterName")
        End Function

        Public Sub SetUpdaterNameNull()
            Me("UpdaterName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPerUpdateDateNull() As Boolean
            Return Me.IsNull("PerUpdateDate")
        End Function

        Public Sub SetPerUpdateDateNull()
            Me("PerUpdateDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull("BackColor")
        End Function

        Public Sub SetBackColorNull()
            Me("BackColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashNameNull() As Boolean
            Return Me.IsNull("CashName")
        End Function

        Public Sub SetCashNameNull()
            Me("CashName") = Global.System.Convert.DBNull
        End Sub

        Public Function GetPOSMainRowsByFK_POSCash_POSMain() As POSMainRow()
            Return Me.GetChildren(Of POSMainRow)("FK_POSCash_POSMain")
        End Function

        Public Function GetPOSMainRowsByFK_POSCash_POSMain1() As POSMainRow()
            Return Me.GetChildren(Of POSMainRow)("FK_POSCash_POSMain1")
        End Function

        Public Function GetPOSMainRowsByFK_POSCash_POSMain2() As POSMainRow()
            Return Me.GetChildren(Of POSMainRow)("FK_POSCash_POSMain2")
        End Function

        Public Property AccDocItemRow() As AccDocItemRow
            Get
                Return Me.GetParent(Of AccDocItemRow)("FK_AccDocItem_POSCash")
            End Get
            Set(ByVal value As AccDocItemRow)
                Me.SetParent(value, "FK_AccDocItem_POSCash")
            End Set
        End Property

        Public Property AccDocHeaderRow() As AccDocHeaderRow
            Get
                Return Me.GetParent(Of AccDocHeaderRow)("FK_AccDocHeader_POSCash")
            End Get
            Set(ByVal value As AccDocHeaderRow)
                Me.SetParent(value, "FK_AccDocHeader_POSCash")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table AccDocHeader.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccDocHeaderDataTable
        Inherits Global.AccWinData.AccDataTable(Of AccDocHeaderRow)

        Public Sub New()
            MyBase.New("AccDocHeader")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("UserNumber", GetType(Integer))
            Me.AddColumn("DocDate", GetType(Date))
            Me.AddColumn("DocValue", GetType(Decimal))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("IsPermanent", GetType(Boolean))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("DocDatePer", GetType(String))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property UserNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UserNumber")
            End Get
        End Property

        Public ReadOnly Property DocDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDate")
            End Get
        End Property

        Public ReadOnly Property DocValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocValue")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
            End Get
        End Property

        Public ReadOnly Property IsPermanentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsPermanent")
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

        Public ReadOnly Property DocDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDatePer")
            End Get
        End Property

        Public Overloads Sub AddAccDocHeaderRow(ByVal row As AccDocHeaderRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDocHeaderRow(ByVal Number As Integer, ByVal UserNumber As Integer, ByVal DocDate As Date, ByVal DocValue As Decimal, ByVal Description As String, ByVal Flags As Integer, ByVal IsPermanent As Boolean, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal DocDatePer As String) As AccDocHeaderRow
            Return Me.AddRowValues(Nothing, Number, UserNumber, DocDate, DocValue, Description, Flags, IsPermanent, UpdateDate, Updater, DocDatePer)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccDocHeaderRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccDocHeaderRow() As AccDocHeaderRow
            Return CType(Me.NewRow, AccDocHeaderRow)
        End Function

        Public Sub RemoveAccDocHeaderRow(ByVal row As AccDocHeaderRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccDocHeaderRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccDocHeader.
    '''</summary>
    Partial Public Class AccDocHeaderRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property Number() As Integer
            Get
                Return Me.GetValue(Of Integer)("Number")
            End Get
            Set(ByVal value As Integer)
                Me("Number") = value
            End Set
        End Property

        Public Property UserNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("UserNumber")
            End Get
            Set(ByVal value As Integer)
                Me("UserNumber") = value
            End Set
        End Property

        Public Property DocDate() As Date
            Get
                Return Me.GetValue(Of Date)("DocDate")
            End Get
            Set(ByVal value As Date)
                Me("DocDate") = value
            End Set
        End Property

        Public Property DocValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DocValue")
            End Get
            Set(ByVal value As Decimal)
                Me("DocValue") = value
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

        Public Property Flags() As Integer
            Get
                Return Me.GetValue(Of Integer)("Flags")
            End Get
            Set(ByVal value As Integer)
                Me("Flags") = value
            End Set
        End Property

        Public Property IsPermanent() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsPermanent")
            End Get
            Set(ByVal value As Boolean)
                Me("IsPermanent") = value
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

        Public Property DocDatePer() As String
            Get
                Return Me.GetValue(Of String)("DocDatePer")
            End Get
            Set(ByVal value As String)
                Me("DocDatePer") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNumberNull() As Boolean
            Return Me.IsNull("UserNumber")
        End Function

        Public Sub SetUserNumberNull()
            Me("UserNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDateNull() As Boolean
            Return Me.IsNull("DocDate")
        End Function

        Public Sub SetDocDateNull()
            Me("DocDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocValueNull() As Boolean
            Return Me.IsNull("DocValue")
        End Function

        Public Sub SetDocValueNull()
            Me("DocValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsPermanentNull() As Boolean
            Return Me.IsNull("IsPermanent")
        End Function

        Public Sub SetIsPermanentNull()
            Me("IsPermanent") = Global.System.Convert.DBNull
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

        Public Function IsDocDatePerNull() As Boolean
            Return Me.IsNull("DocDatePer")
        End Function

        Public Sub SetDocDatePerNull()
            Me("DocDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function GetAccDocItemRows() As AccDocItemRow()
            Return Me.GetChildren(Of AccDocItemRow)("FK_AccDocHeader_AccDocItem")
        End Function

        Public Function GetPOSMainRows() As POSMainRow()
            Return Me.GetChildren(Of POSMainRow)("FK_AccDocHeader_POSMain")
        End Function

        Public Function GetPOSCashRows() As POSCashRow()
            Return Me.GetChildren(Of POSCashRow)("FK_AccDocHeader_POSCash")
        End Function

    End Class

    '''<summary>
    '''The table AccDocItem.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccDocItemDataTable
        Inherits Global.AccWinData.AccDataTable(Of AccDocItemRow)

        Public Sub New()
            MyBase.New("AccDocItem")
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
            Me.AddColumn("Confirmed", GetType(Long))
            Me.AddColumn("RelationTable", GetType(Integer))
            Me.AddColumn("RelationTableID", GetType(Long))
            Me.AddColumn("DocItemRelationID", GetType(Integer))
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

        Public ReadOnly Property ConfirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Confirmed")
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

        Public ReadOnly Property DocItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemRelationID")
            End Get
        End Property

        Public Overloads Sub AddAccDocItemRow(ByVal row As AccDocItemRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDocItemRow(ByVal parentAccDocHeaderRowByFK_AccDocHeader_AccDocItem As AccDocHeaderRow, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal Description As String, ByVal ShowOrder As Integer, ByVal RelationID As Integer, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal Confirmed As Long, ByVal RelationTable As Integer, ByVal RelationTableID As Long, ByVal DocItemRelationID As Integer) As AccDocItemRow
            Return Me.AddRowValues(Nothing, Me.ParentValue(parentAccDocHeaderRowByFK_AccDocHeader_AccDocItem, "FK_AccDocHeader_AccDocItem"), TotalID, ControlID, DetailID1, DetailID2, Credit, Debit, Description, ShowOrder, RelationID, UpdateDate, Updater, Confirmed, RelationTable, RelationTableID, DocItemRelationID)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccDocItemRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccDocItemRow() As AccDocItemRow
            Return CType(Me.NewRow, AccDocItemRow)
        End Function

        Public Sub RemoveAccDocItemRow(ByVal row As AccDocItemRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccDocItemRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccDocItem.
    '''</summary>
    Partial Public Class AccDocItemRow
        Inherits Global.AccWinData.AccDataRow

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

        Public Property Confirmed() As Long
            Get
                Return Me.GetValue(Of Long)("Confirmed")
            End Get
            Set(ByVal value As Long)
                Me("Confirmed") = value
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

        Public Property DocItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("DocItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("DocItemRelationID") = value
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

        Public Function IsConfirmedNull() As Boolean
            Return Me.IsNull("Confirmed")
        End Function

        Public Sub SetConfirmedNull()
            Me("Confirmed") = Global.System.Convert.DBNull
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

        Public Function IsDocItemRelationIDNull() As Boolean
            Return Me.IsNull("DocItemRelationID")
        End Function

        Public Sub SetDocItemRelationIDNull()
            Me("DocItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Property AccDocHeaderRow() As AccDocHeaderRow
            Get
                Return Me.GetParent(Of AccDocHeaderRow)("FK_AccDocHeader_AccDocItem")
            End Get
            Set(ByVal value As AccDocHeaderRow)
                Me.SetParent(value, "FK_AccDocHeader_AccDocItem")
            End Set
        End Property

        Public Function GetPOSMainRows() As POSMainRow()
            Return Me.GetChildren(Of POSMainRow)("FK_AccDocItem_POSMain")
        End Function

        Public Function GetPOSCashRows() As POSCashRow()
            Return Me.GetChildren(Of POSCashRow)("FK_AccDocItem_POSCash")
        End Function

    End Class

End Class

Namespace dsPOSTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of POSMain.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class POSMainTableAdapter
        Inherits Global.AccWinData.AccTableAdapter

        Public Sub New()
            MyBase.New("POSMain", "SELECT ID, POSNo, Type, Number, Date, PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2, Description, Discont, CashID, PayPOS, PayCash, UpdateDate, Updater, CashDate, Status, CashName, CashIDPay, CashIDPos, CashIDCredit, PersonName, DocHeaderID, DocItemID FROM POSMain")
        End Sub

        Protected Overrides Sub InitUpdateCommands()
            'The columns that only the DataSet holds are left out of the commands.
            Dim Template As New dsPOS.POSMainDataTable()
            For Each Name As String In New String() {"Selected", "UpdaterName", "PerUpdateDate"}
                Template.Columns.Remove(Name)
            Next
            Me.BuildUpdateCommands("POSMain", Template, "ID")
        End Sub

        Public Overloads Overridable Function Fill(ByVal dataTable As dsPOS.POSMainDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function

        Public Overloads Overridable Function GetData() As dsPOS.POSMainDataTable
            Dim dataTable As New dsPOS.POSMainDataTable()
            Me.FillTable(dataTable)
            Return dataTable
        End Function

        Public Overloads Overridable Function Update(ByVal dataTable As dsPOS.POSMainDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As dsPOS) As Integer
            Return Me.Adapter.Update(dataSet, "POSMain")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

    End Class

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of POSDetail.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class POSDetailTableAdapter
        Inherits Global.AccWinData.AccTableAdapter

        Public Sub New()
            MyBase.New("POSDetail", "SELECT ID, MainID, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, Request, NetPrice, TotalPrice, Status, UpdateDate, Updater, Unit FROM POSDetail")
        End Sub

        Protected Overrides Sub InitUpdateCommands()
            Me.BuildUpdateCommands("POSDetail", New dsPOS.POSDetailDataTable(), "ID")
        End Sub

        Public Overloads Overridable Function Fill(ByVal dataTable As dsPOS.POSDetailDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function

        Public Overloads Overridable Function GetData() As dsPOS.POSDetailDataTable
            Dim dataTable As New dsPOS.POSDetailDataTable()
            Me.FillTable(dataTable)
            Return dataTable
        End Function

        Public Overloads Overridable Function Update(ByVal dataTable As dsPOS.POSDetailDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As dsPOS) As Integer
            Return Me.Adapter.Update(dataSet, "POSDetail")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

    End Class

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of POSCash.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class POSCashTableAdapter
        Inherits Global.AccWinData.AccTableAdapter

        Public Sub New()
            MyBase.New("POSCash", "SELECT ID, CashDate, Action, Value, UpdateDate, Updater, Inserter, DocHeaderID, DocItemID, CashName FROM POSCash")
        End Sub

        Protected Overrides Sub InitUpdateCommands()
            'The columns that only the DataSet holds are left out of the commands.
            Dim Template As New dsPOS.POSCashDataTable()
            For Each Name As String In New String() {"ActionName", "UpdaterName", "PerUpdateDate", "Selected", "ForeColor", "BackColor"}
                Template.Columns.Remove(Name)
            Next
            Me.BuildUpdateCommands("POSCash", Template, "ID")
        End Sub

        Public Overloads Overridable Function Fill(ByVal dataTable As dsPOS.POSCashDataTable) As Integer
            Return Me.FillTable(dataTable)
        End Function

        Public Overloads Overridable Function GetData() As dsPOS.POSCashDataTable
            Dim dataTable As New dsPOS.POSCashDataTable()
            Me.FillTable(dataTable)
            Return dataTable
        End Function

        Public Overloads Overridable Function Update(ByVal dataTable As dsPOS.POSCashDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As dsPOS) As Integer
            Return Me.Adapter.Update(dataSet, "POSCash")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

    End Class

End Namespace
