Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsReports.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsReports")>  _
Partial Public Class dsReports
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsReports")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New AccBalanceReportDataTable())
        Me.Tables.Add(New AccChequeReportDataTable())
        Me.Tables.Add(New AccChequeWeightedMeanDataTable())
        Me.Tables.Add(New AccDocumentGoodsDataTable())
        Me.Tables.Add(New NumberDateDataTable())
        Me.Tables.Add(New ViwDocumentDataTable())
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccBalanceReport() As AccBalanceReportDataTable
        Get
            Return CType(Me.Tables("AccBalanceReport"), AccBalanceReportDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeReport() As AccChequeReportDataTable
        Get
            Return CType(Me.Tables("AccChequeReport"), AccChequeReportDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccChequeWeightedMean() As AccChequeWeightedMeanDataTable
        Get
            Return CType(Me.Tables("AccChequeWeightedMean"), AccChequeWeightedMeanDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccDocumentGoods() As AccDocumentGoodsDataTable
        Get
            Return CType(Me.Tables("AccDocumentGoods"), AccDocumentGoodsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property NumberDate() As NumberDateDataTable
        Get
            Return CType(Me.Tables("NumberDate"), NumberDateDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViwDocument() As ViwDocumentDataTable
        Get
            Return CType(Me.Tables("ViwDocument"), ViwDocumentDataTable)
        End Get
    End Property

    '''<summary>
    '''The table AccBalanceReport.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccBalanceReportDataTable
        Inherits AccDataTable(Of AccBalanceReportRow)

        Public Sub New()
            MyBase.New("AccBalanceReport")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("RemDebit", GetType(Decimal))
            Me.AddColumn("RemCredit", GetType(Decimal))
            Me.AddColumn("AccID", GetType(Long))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("AccCode", GetType(String))
            Me.AddColumn("ReportCount", GetType(Integer), DefaultValue:=CType(0, Integer))
            Me.AddColumn("Level", GetType(Integer), DefaultValue:=CType(0, Integer))
            Me.AddColumn("FirstDebit", GetType(Decimal), DefaultValue:=CType(0, Decimal))
            Me.AddColumn("FirstCredit", GetType(Decimal), DefaultValue:=CType(0, Decimal))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.AddColumn("ForeColor", GetType(Integer))
        End Sub

        Public ReadOnly Property DebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Debit")
            End Get
        End Property

        Public ReadOnly Property CreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Credit")
            End Get
        End Property

        Public ReadOnly Property RemDebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemDebit")
            End Get
        End Property

        Public ReadOnly Property RemCreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemCredit")
            End Get
        End Property

        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccID")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property AccCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccCode")
            End Get
        End Property

        Public ReadOnly Property ReportCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReportCount")
            End Get
        End Property

        Public ReadOnly Property LevelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Level")
            End Get
        End Property

        Public ReadOnly Property FirstDebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FirstDebit")
            End Get
        End Property

        Public ReadOnly Property FirstCreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FirstCredit")
            End Get
        End Property

        Public ReadOnly Property BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BackColor")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public Overloads Sub AddAccBalanceReportRow(ByVal row As AccBalanceReportRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccBalanceReportRow(ByVal Debit As Decimal, ByVal Credit As Decimal, ByVal RemDebit As Decimal, ByVal RemCredit As Decimal, ByVal AccID As Long, ByVal Title As String, ByVal Selected As Boolean, ByVal AccCode As String, ByVal ReportCount As Integer, ByVal Level As Integer, ByVal FirstDebit As Decimal, ByVal FirstCredit As Decimal, ByVal BackColor As Integer, ByVal ForeColor As Integer) As AccBalanceReportRow
            Return Me.AddRowValues(Debit, Credit, RemDebit, RemCredit, AccID, Title, Selected, AccCode, ReportCount, Level, FirstDebit, FirstCredit, BackColor, ForeColor)
        End Function

        Public Function NewAccBalanceReportRow() As AccBalanceReportRow
            Return CType(Me.NewRow, AccBalanceReportRow)
        End Function

        Public Sub RemoveAccBalanceReportRow(ByVal row As AccBalanceReportRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccBalanceReportRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccBalanceReport.
    '''</summary>
    Partial Public Class AccBalanceReportRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Debit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Debit")
            End Get
            Set(ByVal value As Decimal)
                Me("Debit") = value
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

        Public Property RemDebit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemDebit")
            End Get
            Set(ByVal value As Decimal)
                Me("RemDebit") = value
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

        Public Property AccID() As Long
            Get
                Return Me.GetValue(Of Long)("AccID")
            End Get
            Set(ByVal value As Long)
                Me("AccID") = value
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

        Public Property Selected() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Selected")
            End Get
            Set(ByVal value As Boolean)
                Me("Selected") = value
            End Set
        End Property

        Public Property AccCode() As String
            Get
                Return Me.GetValue(Of String)("AccCode")
            End Get
            Set(ByVal value As String)
                Me("AccCode") = value
            End Set
        End Property

        Public Property ReportCount() As Integer
            Get
                Return Me.GetValue(Of Integer)("ReportCount")
            End Get
            Set(ByVal value As Integer)
                Me("ReportCount") = value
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

        Public Property FirstDebit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("FirstDebit")
            End Get
            Set(ByVal value As Decimal)
                Me("FirstDebit") = value
            End Set
        End Property

        Public Property FirstCredit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("FirstCredit")
            End Get
            Set(ByVal value As Decimal)
                Me("FirstCredit") = value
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

        Public Property ForeColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("ForeColor")
            End Get
            Set(ByVal value As Integer)
                Me("ForeColor") = value
            End Set
        End Property

        Public Function IsDebitNull() As Boolean
            Return Me.IsNull("Debit")
        End Function

        Public Sub SetDebitNull()
            Me("Debit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditNull() As Boolean
            Return Me.IsNull("Credit")
        End Function

        Public Sub SetCreditNull()
            Me("Credit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemDebitNull() As Boolean
            Return Me.IsNull("RemDebit")
        End Function

        Public Sub SetRemDebitNull()
            Me("RemDebit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemCreditNull() As Boolean
            Return Me.IsNull("RemCredit")
        End Function

        Public Sub SetRemCreditNull()
            Me("RemCredit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccIDNull() As Boolean
            Return Me.IsNull("AccID")
        End Function

        Public Sub SetAccIDNull()
            Me("AccID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccCodeNull() As Boolean
            Return Me.IsNull("AccCode")
        End Function

        Public Sub SetAccCodeNull()
            Me("AccCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReportCountNull() As Boolean
            Return Me.IsNull("ReportCount")
        End Function

        Public Sub SetReportCountNull()
            Me("ReportCount") = Global.System.Convert.DBNull
        End Sub

        Public Function IsLevelNull() As Boolean
            Return Me.IsNull("Level")
        End Function

        Public Sub SetLevelNull()
            Me("Level") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFirstDebitNull() As Boolean
            Return Me.IsNull("FirstDebit")
        End Function

        Public Sub SetFirstDebitNull()
            Me("FirstDebit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFirstCreditNull() As Boolean
            Return Me.IsNull("FirstCredit")
        End Function

        Public Sub SetFirstCreditNull()
            Me("FirstCredit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull("BackColor")
        End Function

        Public Sub SetBackColorNull()
            Me("BackColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccChequeReport.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeReportDataTable
        Inherits AccDataTable(Of AccChequeReportRow)

        Public Sub New()
            MyBase.New("AccChequeReport")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("BankBranch", GetType(String))
            Me.AddColumn("BankName", GetType(String))
            Me.AddColumn("CashDate", GetType(Date))
            Me.AddColumn("CashDocHeaderID", GetType(Long))
            Me.AddColumn("CashDocItemID", GetType(Long))
            Me.AddColumn("CashDocNumber", GetType(Integer))
            Me.AddColumn("CashItemDescription", GetType(String))
            Me.AddColumn("CashItemRelationID", GetType(Integer))
            Me.AddColumn("ChequeDate", GetType(Date))
            Me.AddColumn("ChequeDatePer", GetType(String))
            Me.AddColumn("ChequeNo", GetType(Decimal))
            Me.AddColumn("ChequeValue", GetType(Decimal))
            Me.AddColumn("ControlCode", GetType(String))
            Me.AddColumn("ControlTitle", GetType(String))
            Me.AddColumn("CostCenter", GetType(Integer))
            Me.AddColumn("CreditControlID", GetType(Long))
            Me.AddColumn("CreditDetailID1", GetType(Long))
            Me.AddColumn("CreditDetailID2", GetType(Long))
            Me.AddColumn("CreditTotalID", GetType(Long))
            Me.AddColumn("DebitControlID", GetType(Long))
            Me.AddColumn("DebitDetailID1", GetType(Long))
            Me.AddColumn("DebitDetailID2", GetType(Long))
            Me.AddColumn("DebitTotalID", GetType(Long))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Detail1Code", GetType(String))
            Me.AddColumn("Detail1Title", GetType(String))
            Me.AddColumn("Detail2Code", GetType(String))
            Me.AddColumn("Detail2Title", GetType(String))
            Me.AddColumn("DocHeaderID", GetType(Long))
            Me.AddColumn("DocItemID", GetType(Long))
            Me.AddColumn("DocItemRelationID", GetType(Integer))
            Me.AddColumn("DocNumber", GetType(Integer))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("ItemDescription", GetType(String))
            Me.AddColumn("PersonControlID", GetType(Long))
            Me.AddColumn("PersonDetailID1", GetType(Long))
            Me.AddColumn("PersonDetailID2", GetType(Long))
            Me.AddColumn("PersonTotalID", GetType(Long))
            Me.AddColumn("Project", GetType(Integer))
            Me.AddColumn("ReturnDocHeaderID", GetType(Long))
            Me.AddColumn("ReturnDocItemID", GetType(Long))
            Me.AddColumn("ReturnNumber", GetType(Integer))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("Status", GetType(Integer))
            Me.AddColumn("TotalCode", GetType(String))
            Me.AddColumn("TotalTitle", GetType(String))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("UpdateDatePer", GetType(String))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("UpdaterName", GetType(String))
            Me.AddColumn("AccFrom", GetType(String))
            Me.AddColumn("AccTo", GetType(String))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("TotalID", GetType(Long))
        End Sub

        Public ReadOnly Property BankBranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BankBranch")
            End Get
        End Property

        Public ReadOnly Property BankNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BankName")
            End Get
        End Property

        Public ReadOnly Property CashDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDate")
            End Get
        End Property

        Public ReadOnly Property CashDocHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDocHeaderID")
            End Get
        End Property

        Public ReadOnly Property CashDocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDocItemID")
            End Get
        End Property

        Public ReadOnly Property CashDocNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashDocNumber")
            End Get
        End Property

        Public ReadOnly Property CashItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashItemDescription")
            End Get
        End Property

        Public ReadOnly Property CashItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashItemRelationID")
            End Get
        End Property

        Public ReadOnly Property ChequeDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeDate")
            End Get
        End Property

        Public ReadOnly Property ChequeDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeDatePer")
            End Get
        End Property

        Public ReadOnly Property ChequeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeNo")
            End Get
        End Property

        Public ReadOnly Property ChequeValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeValue")
            End Get
        End Property

        Public ReadOnly Property ControlCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlCode")
            End Get
        End Property

        Public ReadOnly Property ControlTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlTitle")
            End Get
        End Property

        Public ReadOnly Property CostCenterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CostCenter")
            End Get
        End Property

        Public ReadOnly Property CreditControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditControlID")
            End Get
        End Property

        Public ReadOnly Property CreditDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditDetailID1")
            End Get
        End Property

        Public ReadOnly Property CreditDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditDetailID2")
            End Get
        End Property

        Public ReadOnly Property CreditTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditTotalID")
            End Get
        End Property

        Public ReadOnly Property DebitControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitControlID")
            End Get
        End Property

        Public ReadOnly Property DebitDetailID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitDetailID1")
            End Get
        End Property

        Public ReadOnly Property DebitDetailID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitDetailID2")
            End Get
        End Property

        Public ReadOnly Property DebitTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitTotalID")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property Detail1CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Detail1Code")
            End Get
        End Property

        Public ReadOnly Property Detail1TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Detail1Title")
            End Get
        End Property

        Public ReadOnly Property Detail2CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Detail2Code")
            End Get
        End Property

        Public ReadOnly Property Detail2TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Detail2Title")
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

        Public ReadOnly Property DocItemRelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocItemRelationID")
            End Get
        End Property

        Public ReadOnly Property DocNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocNumber")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property ItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ItemDescription")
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

        Public ReadOnly Property PersonTotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTotalID")
            End Get
        End Property

        Public ReadOnly Property ProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Project")
            End Get
        End Property

        Public ReadOnly Property ReturnDocHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReturnDocHeaderID")
            End Get
        End Property

        Public ReadOnly Property ReturnDocItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReturnDocItemID")
            End Get
        End Property

        Public ReadOnly Property ReturnNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReturnNumber")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
            End Get
        End Property

        Public ReadOnly Property TotalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalCode")
            End Get
        End Property

        Public ReadOnly Property TotalTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalTitle")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property UpdateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdateDate")
            End Get
        End Property

        Public ReadOnly Property UpdateDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdateDatePer")
            End Get
        End Property

        Public ReadOnly Property UpdaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Updater")
            End Get
        End Property

        Public ReadOnly Property UpdaterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdaterName")
            End Get
        End Property

        Public ReadOnly Property AccFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccFrom")
            End Get
        End Property

        Public ReadOnly Property AccToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccTo")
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

        Public ReadOnly Property TotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalID")
            End Get
        End Property

        Public Overloads Sub AddAccChequeReportRow(ByVal row As AccChequeReportRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeReportRow(ByVal BankBranch As String, ByVal BankName As String, ByVal CashDate As Date, ByVal CashDocHeaderID As Long, ByVal CashDocItemID As Long, ByVal CashDocNumber As Integer, ByVal CashItemDescription As String, ByVal CashItemRelationID As Integer, ByVal ChequeDate As Date, ByVal ChequeDatePer As String, ByVal ChequeNo As Decimal, ByVal ChequeValue As Decimal, ByVal ControlCode As String, ByVal ControlTitle As String, ByVal CostCenter As Integer, ByVal CreditControlID As Long, ByVal CreditDetailID1 As Long, ByVal CreditDetailID2 As Long, ByVal CreditTotalID As Long, ByVal DebitControlID As Long, ByVal DebitDetailID1 As Long, ByVal DebitDetailID2 As Long, ByVal DebitTotalID As Long, ByVal Description As String, ByVal Detail1Code As String, ByVal Detail1Title As String, ByVal Detail2Code As String, ByVal Detail2Title As String, ByVal DocHeaderID As Long, ByVal DocItemID As Long, ByVal DocItemRelationID As Integer, ByVal DocNumber As Integer, ByVal ForeColor As Integer, ByVal ID As Long, ByVal ItemDescription As String, ByVal PersonControlID As Long, ByVal PersonDetailID1 As Long, ByVal PersonDetailID2 As Long, ByVal PersonTotalID As Long, ByVal Project As Integer, ByVal ReturnDocHeaderID As Long, ByVal ReturnDocItemID As Long, ByVal ReturnNumber As Integer, ByVal Selected As Boolean, ByVal Status As Integer, ByVal TotalCode As String, ByVal TotalTitle As String, ByVal Type As Integer, ByVal UpdateDate As Date, ByVal UpdateDatePer As String, ByVal Updater As Long, ByVal UpdaterName As String, ByVal AccFrom As String, ByVal AccTo As String, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal TotalID As Long) As AccChequeReportRow
            Return Me.AddRowValues(BankBranch, BankName, CashDate, CashDocHeaderID, CashDocItemID, CashDocNumber, CashItemDescription, CashItemRelationID, ChequeDate, ChequeDatePer, ChequeNo, ChequeValue, ControlCode, ControlTitle, CostCenter, CreditControlID, CreditDetailID1, CreditDetailID2, CreditTotalID, DebitControlID, DebitDetailID1, DebitDetailID2, DebitTotalID, Description, Detail1Code, Detail1Title, Detail2Code, Detail2Title, DocHeaderID, DocItemID, DocItemRelationID, DocNumber, ForeColor, ID, ItemDescription, PersonControlID, PersonDetailID1, PersonDetailID2, PersonTotalID, Project, ReturnDocHeaderID, ReturnDocItemID, ReturnNumber, Selected, Status, TotalCode, TotalTitle, Type, UpdateDate, UpdateDatePer, Updater, UpdaterName, AccFrom, AccTo, ControlID, DetailID1, DetailID2, TotalID)
        End Function

        Public Function NewAccChequeReportRow() As AccChequeReportRow
            Return CType(Me.NewRow, AccChequeReportRow)
        End Function

        Public Sub RemoveAccChequeReportRow(ByVal row As AccChequeReportRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeReportRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeReport.
    '''</summary>
    Partial Public Class AccChequeReportRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property BankBranch() As String
            Get
                Return Me.GetValue(Of String)("BankBranch")
            End Get
            Set(ByVal value As String)
                Me("BankBranch") = value
            End Set
        End Property

        Public Property BankName() As String
            Get
                Return Me.GetValue(Of String)("BankName")
            End Get
            Set(ByVal value As String)
                Me("BankName") = value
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

        Public Property CashDocHeaderID() As Long
            Get
                Return Me.GetValue(Of Long)("CashDocHeaderID")
            End Get
            Set(ByVal value As Long)
                Me("CashDocHeaderID") = value
            End Set
        End Property

        Public Property CashDocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("CashDocItemID")
            End Get
            Set(ByVal value As Long)
                Me("CashDocItemID") = value
            End Set
        End Property

        Public Property CashDocNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("CashDocNumber")
            End Get
            Set(ByVal value As Integer)
                Me("CashDocNumber") = value
            End Set
        End Property

        Public Property CashItemDescription() As String
            Get
                Return Me.GetValue(Of String)("CashItemDescription")
            End Get
            Set(ByVal value As String)
                Me("CashItemDescription") = value
            End Set
        End Property

        Public Property CashItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("CashItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("CashItemRelationID") = value
            End Set
        End Property

        Public Property ChequeDate() As Date
            Get
                Return Me.GetValue(Of Date)("ChequeDate")
            End Get
            Set(ByVal value As Date)
                Me("ChequeDate") = value
            End Set
        End Property

        Public Property ChequeDatePer() As String
            Get
                Return Me.GetValue(Of String)("ChequeDatePer")
            End Get
            Set(ByVal value As String)
                Me("ChequeDatePer") = value
            End Set
        End Property

        Public Property ChequeNo() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeNo")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeNo") = value
            End Set
        End Property

        Public Property ChequeValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeValue")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeValue") = value
            End Set
        End Property

        Public Property ControlCode() As String
            Get
                Return Me.GetValue(Of String)("ControlCode")
            End Get
            Set(ByVal value As String)
                Me("ControlCode") = value
            End Set
        End Property

        Public Property ControlTitle() As String
            Get
                Return Me.GetValue(Of String)("ControlTitle")
            End Get
            Set(ByVal value As String)
                Me("ControlTitle") = value
            End Set
        End Property

        Public Property CostCenter() As Integer
            Get
                Return Me.GetValue(Of Integer)("CostCenter")
            End Get
            Set(ByVal value As Integer)
                Me("CostCenter") = value
            End Set
        End Property

        Public Property CreditControlID() As Long
            Get
                Return Me.GetValue(Of Long)("CreditControlID")
            End Get
            Set(ByVal value As Long)
                Me("CreditControlID") = value
            End Set
        End Property

        Public Property CreditDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("CreditDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("CreditDetailID1") = value
            End Set
        End Property

        Public Property CreditDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("CreditDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("CreditDetailID2") = value
            End Set
        End Property

        Public Property CreditTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("CreditTotalID")
            End Get
            Set(ByVal value As Long)
                Me("CreditTotalID") = value
            End Set
        End Property

        Public Property DebitControlID() As Long
            Get
                Return Me.GetValue(Of Long)("DebitControlID")
            End Get
            Set(ByVal value As Long)
                Me("DebitControlID") = value
            End Set
        End Property

        Public Property DebitDetailID1() As Long
            Get
                Return Me.GetValue(Of Long)("DebitDetailID1")
            End Get
            Set(ByVal value As Long)
                Me("DebitDetailID1") = value
            End Set
        End Property

        Public Property DebitDetailID2() As Long
            Get
                Return Me.GetValue(Of Long)("DebitDetailID2")
            End Get
            Set(ByVal value As Long)
                Me("DebitDetailID2") = value
            End Set
        End Property

        Public Property DebitTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("DebitTotalID")
            End Get
            Set(ByVal value As Long)
                Me("DebitTotalID") = value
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

        Public Property Detail1Code() As String
            Get
                Return Me.GetValue(Of String)("Detail1Code")
            End Get
            Set(ByVal value As String)
                Me("Detail1Code") = value
            End Set
        End Property

        Public Property Detail1Title() As String
            Get
                Return Me.GetValue(Of String)("Detail1Title")
            End Get
            Set(ByVal value As String)
                Me("Detail1Title") = value
            End Set
        End Property

        Public Property Detail2Code() As String
            Get
                Return Me.GetValue(Of String)("Detail2Code")
            End Get
            Set(ByVal value As String)
                Me("Detail2Code") = value
            End Set
        End Property

        Public Property Detail2Title() As String
            Get
                Return Me.GetValue(Of String)("Detail2Title")
            End Get
            Set(ByVal value As String)
                Me("Detail2Title") = value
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

        Public Property DocItemRelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("DocItemRelationID")
            End Get
            Set(ByVal value As Integer)
                Me("DocItemRelationID") = value
            End Set
        End Property

        Public Property DocNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("DocNumber")
            End Get
            Set(ByVal value As Integer)
                Me("DocNumber") = value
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

        Public Property ID() As Long
            Get
                Return Me.GetValue(Of Long)("ID")
            End Get
            Set(ByVal value As Long)
                Me("ID") = value
            End Set
        End Property

        Public Property ItemDescription() As String
            Get
                Return Me.GetValue(Of String)("ItemDescription")
            End Get
            Set(ByVal value As String)
                Me("ItemDescription") = value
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

        Public Property PersonTotalID() As Long
            Get
                Return Me.GetValue(Of Long)("PersonTotalID")
            End Get
            Set(ByVal value As Long)
                Me("PersonTotalID") = value
            End Set
        End Property

        Public Property Project() As Integer
            Get
                Return Me.GetValue(Of Integer)("Project")
            End Get
            Set(ByVal value As Integer)
                Me("Project") = value
            End Set
        End Property

        Public Property ReturnDocHeaderID() As Long
            Get
                Return Me.GetValue(Of Long)("ReturnDocHeaderID")
            End Get
            Set(ByVal value As Long)
                Me("ReturnDocHeaderID") = value
            End Set
        End Property

        Public Property ReturnDocItemID() As Long
            Get
                Return Me.GetValue(Of Long)("ReturnDocItemID")
            End Get
            Set(ByVal value As Long)
                Me("ReturnDocItemID") = value
            End Set
        End Property

        Public Property ReturnNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("ReturnNumber")
            End Get
            Set(ByVal value As Integer)
                Me("ReturnNumber") = value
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

        Public Property Status() As Integer
            Get
                Return Me.GetValue(Of Integer)("Status")
            End Get
            Set(ByVal value As Integer)
                Me("Status") = value
            End Set
        End Property

        Public Property TotalCode() As String
            Get
                Return Me.GetValue(Of String)("TotalCode")
            End Get
            Set(ByVal value As String)
                Me("TotalCode") = value
            End Set
        End Property

        Public Property TotalTitle() As String
            Get
                Return Me.GetValue(Of String)("TotalTitle")
            End Get
            Set(ByVal value As String)
                Me("TotalTitle") = value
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

        Public Property UpdateDate() As Date
            Get
                Return Me.GetValue(Of Date)("UpdateDate")
            End Get
            Set(ByVal value As Date)
                Me("UpdateDate") = value
            End Set
        End Property

        Public Property UpdateDatePer() As String
            Get
                Return Me.GetValue(Of String)("UpdateDatePer")
            End Get
            Set(ByVal value As String)
                Me("UpdateDatePer") = value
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

        Public Property UpdaterName() As String
            Get
                Return Me.GetValue(Of String)("UpdaterName")
            End Get
            Set(ByVal value As String)
                Me("UpdaterName") = value
            End Set
        End Property

        Public Property AccFrom() As String
            Get
                Return Me.GetValue(Of String)("AccFrom")
            End Get
            Set(ByVal value As String)
                Me("AccFrom") = value
            End Set
        End Property

        Public Property AccTo() As String
            Get
                Return Me.GetValue(Of String)("AccTo")
            End Get
            Set(ByVal value As String)
                Me("AccTo") = value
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

        Public Property TotalID() As Long
            Get
                Return Me.GetValue(Of Long)("TotalID")
            End Get
            Set(ByVal value As Long)
                Me("TotalID") = value
            End Set
        End Property

        Public Function IsBankBranchNull() As Boolean
            Return Me.IsNull("BankBranch")
        End Function

        Public Sub SetBankBranchNull()
            Me("BankBranch") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBankNameNull() As Boolean
            Return Me.IsNull("BankName")
        End Function

        Public Sub SetBankNameNull()
            Me("BankName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashDateNull() As Boolean
            Return Me.IsNull("CashDate")
        End Function

        Public Sub SetCashDateNull()
            Me("CashDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashDocHeaderIDNull() As Boolean
            Return Me.IsNull("CashDocHeaderID")
        End Function

        Public Sub SetCashDocHeaderIDNull()
            Me("CashDocHeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashDocItemIDNull() As Boolean
            Return Me.IsNull("CashDocItemID")
        End Function

        Public Sub SetCashDocItemIDNull()
            Me("CashDocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashDocNumberNull() As Boolean
            Return Me.IsNull("CashDocNumber")
        End Function

        Public Sub SetCashDocNumberNull()
            Me("CashDocNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashItemDescriptionNull() As Boolean
            Return Me.IsNull("CashItemDescription")
        End Function

        Public Sub SetCashItemDescriptionNull()
            Me("CashItemDescription") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashItemRelationIDNull() As Boolean
            Return Me.IsNull("CashItemRelationID")
        End Function

        Public Sub SetCashItemRelationIDNull()
            Me("CashItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeDateNull() As Boolean
            Return Me.IsNull("ChequeDate")
        End Function

        Public Sub SetChequeDateNull()
            Me("ChequeDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeDatePerNull() As Boolean
            Return Me.IsNull("ChequeDatePer")
        End Function

        Public Sub SetChequeDatePerNull()
            Me("ChequeDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeNoNull() As Boolean
            Return Me.IsNull("ChequeNo")
        End Function

        Public Sub SetChequeNoNull()
            Me("ChequeNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeValueNull() As Boolean
            Return Me.IsNull("ChequeValue")
        End Function

        Public Sub SetChequeValueNull()
            Me("ChequeValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlCodeNull() As Boolean
            Return Me.IsNull("ControlCode")
        End Function

        Public Sub SetControlCodeNull()
            Me("ControlCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlTitleNull() As Boolean
            Return Me.IsNull("ControlTitle")
        End Function

        Public Sub SetControlTitleNull()
            Me("ControlTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCostCenterNull() As Boolean
            Return Me.IsNull("CostCenter")
        End Function

        Public Sub SetCostCenterNull()
            Me("CostCenter") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditControlIDNull() As Boolean
            Return Me.IsNull("CreditControlID")
        End Function

        Public Sub SetCreditControlIDNull()
            Me("CreditControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditDetailID1Null() As Boolean
            Return Me.IsNull("CreditDetailID1")
        End Function

        Public Sub SetCreditDetailID1Null()
            Me("CreditDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditDetailID2Null() As Boolean
            Return Me.IsNull("CreditDetailID2")
        End Function

        Public Sub SetCreditDetailID2Null()
            Me("CreditDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditTotalIDNull() As Boolean
            Return Me.IsNull("CreditTotalID")
        End Function

        Public Sub SetCreditTotalIDNull()
            Me("CreditTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitControlIDNull() As Boolean
            Return Me.IsNull("DebitControlID")
        End Function

        Public Sub SetDebitControlIDNull()
            Me("DebitControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitDetailID1Null() As Boolean
            Return Me.IsNull("DebitDetailID1")
        End Function

        Public Sub SetDebitDetailID1Null()
            Me("DebitDetailID1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitDetailID2Null() As Boolean
            Return Me.IsNull("DebitDetailID2")
        End Function

        Public Sub SetDebitDetailID2Null()
            Me("DebitDetailID2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitTotalIDNull() As Boolean
            Return Me.IsNull("DebitTotalID")
        End Function

        Public Sub SetDebitTotalIDNull()
            Me("DebitTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetail1CodeNull() As Boolean
            Return Me.IsNull("Detail1Code")
        End Function

        Public Sub SetDetail1CodeNull()
            Me("Detail1Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetail1TitleNull() As Boolean
            Return Me.IsNull("Detail1Title")
        End Function

        Public Sub SetDetail1TitleNull()
            Me("Detail1Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetail2CodeNull() As Boolean
            Return Me.IsNull("Detail2Code")
        End Function

        Public Sub SetDetail2CodeNull()
            Me("Detail2Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetail2TitleNull() As Boolean
            Return Me.IsNull("Detail2Title")
        End Function

        Public Sub SetDetail2TitleNull()
            Me("Detail2Title") = Global.System.Convert.DBNull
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

        Public Function IsDocItemRelationIDNull() As Boolean
            Return Me.IsNull("DocItemRelationID")
        End Function

        Public Sub SetDocItemRelationIDNull()
            Me("DocItemRelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocNumberNull() As Boolean
            Return Me.IsNull("DocNumber")
        End Function

        Public Sub SetDocNumberNull()
            Me("DocNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsItemDescriptionNull() As Boolean
            Return Me.IsNull("ItemDescription")
        End Function

        Public Sub SetItemDescriptionNull()
            Me("ItemDescription") = Global.System.Convert.DBNull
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

        Public Function IsPersonTotalIDNull() As Boolean
            Return Me.IsNull("PersonTotalID")
        End Function

        Public Sub SetPersonTotalIDNull()
            Me("PersonTotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsProjectNull() As Boolean
            Return Me.IsNull("Project")
        End Function

        Public Sub SetProjectNull()
            Me("Project") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReturnDocHeaderIDNull() As Boolean
            Return Me.IsNull("ReturnDocHeaderID")
        End Function

        Public Sub SetReturnDocHeaderIDNull()
            Me("ReturnDocHeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReturnDocItemIDNull() As Boolean
            Return Me.IsNull("ReturnDocItemID")
        End Function

        Public Sub SetReturnDocItemIDNull()
            Me("ReturnDocItemID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReturnNumberNull() As Boolean
            Return Me.IsNull("ReturnNumber")
        End Function

        Public Sub SetReturnNumberNull()
            Me("ReturnNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalCodeNull() As Boolean
            Return Me.IsNull("TotalCode")
        End Function

        Public Sub SetTotalCodeNull()
            Me("TotalCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalTitleNull() As Boolean
            Return Me.IsNull("TotalTitle")
        End Function

        Public Sub SetTotalTitleNull()
            Me("TotalTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdateDateNull() As Boolean
            Return Me.IsNull("UpdateDate")
        End Function

        Public Sub SetUpdateDateNull()
            Me("UpdateDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdateDatePerNull() As Boolean
            Return Me.IsNull("UpdateDatePer")
        End Function

        Public Sub SetUpdateDatePerNull()
            Me("UpdateDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNull() As Boolean
            Return Me.IsNull("Updater")
        End Function

        Public Sub SetUpdaterNull()
            Me("Updater") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterNameNull() As Boolean
            Return Me.IsNull("UpdaterName")
        End Function

        Public Sub SetUpdaterNameNull()
            Me("UpdaterName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccFromNull() As Boolean
            Return Me.IsNull("AccFrom")
        End Function

        Public Sub SetAccFromNull()
            Me("AccFrom") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccToNull() As Boolean
            Return Me.IsNull("AccTo")
        End Function

        Public Sub SetAccToNull()
            Me("AccTo") = Global.System.Convert.DBNull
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

        Public Function IsTotalIDNull() As Boolean
            Return Me.IsNull("TotalID")
        End Function

        Public Sub SetTotalIDNull()
            Me("TotalID") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccChequeWeightedMean.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccChequeWeightedMeanDataTable
        Inherits AccDataTable(Of AccChequeWeightedMeanRow)

        Public Sub New()
            MyBase.New("AccChequeWeightedMean")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("ChequeNo", GetType(Decimal))
            Me.AddColumn("ChequeDate", GetType(Date))
            Me.AddColumn("ChequeValue", GetType(Decimal))
            Me.AddColumn("ItemDescription", GetType(String))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("ChequeDatePer", GetType(String))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("DayToBase", GetType(Decimal))
            Me.AddColumn("WeightedValue", GetType(Decimal))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property ChequeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeNo")
            End Get
        End Property

        Public ReadOnly Property ChequeDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeDate")
            End Get
        End Property

        Public ReadOnly Property ChequeValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeValue")
            End Get
        End Property

        Public ReadOnly Property ItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ItemDescription")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property ChequeDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeDatePer")
            End Get
        End Property

        Public ReadOnly Property BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BackColor")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public ReadOnly Property DayToBaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DayToBase")
            End Get
        End Property

        Public ReadOnly Property WeightedValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WeightedValue")
            End Get
        End Property

        Public Overloads Sub AddAccChequeWeightedMeanRow(ByVal row As AccChequeWeightedMeanRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccChequeWeightedMeanRow(ByVal ChequeNo As Decimal, ByVal ChequeDate As Date, ByVal ChequeValue As Decimal, ByVal ItemDescription As String, ByVal Selected As Boolean, ByVal ChequeDatePer As String, ByVal BackColor As Integer, ByVal ForeColor As Integer, ByVal DayToBase As Decimal, ByVal WeightedValue As Decimal) As AccChequeWeightedMeanRow
            Return Me.AddRowValues(Nothing, ChequeNo, ChequeDate, ChequeValue, ItemDescription, Selected, ChequeDatePer, BackColor, ForeColor, DayToBase, WeightedValue)
        End Function

        Public Function FindByID(ByVal ID As Long) As AccChequeWeightedMeanRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewAccChequeWeightedMeanRow() As AccChequeWeightedMeanRow
            Return CType(Me.NewRow, AccChequeWeightedMeanRow)
        End Function

        Public Sub RemoveAccChequeWeightedMeanRow(ByVal row As AccChequeWeightedMeanRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccChequeWeightedMeanRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccChequeWeightedMean.
    '''</summary>
    Partial Public Class AccChequeWeightedMeanRow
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

        Public Property ChequeNo() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeNo")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeNo") = value
            End Set
        End Property

        Public Property ChequeDate() As Date
            Get
                Return Me.GetValue(Of Date)("ChequeDate")
            End Get
            Set(ByVal value As Date)
                Me("ChequeDate") = value
            End Set
        End Property

        Public Property ChequeValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeValue")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeValue") = value
            End Set
        End Property

        Public Property ItemDescription() As String
            Get
                Return Me.GetValue(Of String)("ItemDescription")
            End Get
            Set(ByVal value As String)
                Me("ItemDescription") = value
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

        Public Property ChequeDatePer() As String
            Get
                Return Me.GetValue(Of String)("ChequeDatePer")
            End Get
            Set(ByVal value As String)
                Me("ChequeDatePer") = value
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

        Public Property ForeColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("ForeColor")
            End Get
            Set(ByVal value As Integer)
                Me("ForeColor") = value
            End Set
        End Property

        Public Property DayToBase() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DayToBase")
            End Get
            Set(ByVal value As Decimal)
                Me("DayToBase") = value
            End Set
        End Property

        Public Property WeightedValue() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("WeightedValue")
            End Get
            Set(ByVal value As Decimal)
                Me("WeightedValue") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeNoNull() As Boolean
            Return Me.IsNull("ChequeNo")
        End Function

        Public Sub SetChequeNoNull()
            Me("ChequeNo") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeDateNull() As Boolean
            Return Me.IsNull("ChequeDate")
        End Function

        Public Sub SetChequeDateNull()
            Me("ChequeDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeValueNull() As Boolean
            Return Me.IsNull("ChequeValue")
        End Function

        Public Sub SetChequeValueNull()
            Me("ChequeValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsItemDescriptionNull() As Boolean
            Return Me.IsNull("ItemDescription")
        End Function

        Public Sub SetItemDescriptionNull()
            Me("ItemDescription") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeDatePerNull() As Boolean
            Return Me.IsNull("ChequeDatePer")
        End Function

        Public Sub SetChequeDatePerNull()
            Me("ChequeDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull("BackColor")
        End Function

        Public Sub SetBackColorNull()
            Me("BackColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDayToBaseNull() As Boolean
            Return Me.IsNull("DayToBase")
        End Function

        Public Sub SetDayToBaseNull()
            Me("DayToBase") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWeightedValueNull() As Boolean
            Return Me.IsNull("WeightedValue")
        End Function

        Public Sub SetWeightedValueNull()
            Me("WeightedValue") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AccDocumentGoods.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AccDocumentGoodsDataTable
        Inherits AccDataTable(Of AccDocumentGoodsRow)

        Public Sub New()
            MyBase.New("AccDocumentGoods")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("UserNumber", GetType(Integer))
            Me.AddColumn("DocDate", GetType(Date))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("IsPermanent", GetType(Boolean))
            Me.AddColumn("ItemID", GetType(Long))
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("EndDate", GetType(Date))
            Me.AddColumn("EndDatePer", GetType(String))
            Me.AddColumn("DocDatePer", GetType(String))
            Me.AddColumn("TotalCode", GetType(String))
            Me.AddColumn("ControlCode", GetType(String))
            Me.AddColumn("DetailCode1", GetType(String))
            Me.AddColumn("DetailCode2", GetType(String))
            Me.AddColumn("AccTitle", GetType(String))
            Me.AddColumn("BackColor", GetType(Integer))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("RelationID", GetType(Integer))
            Me.AddColumn("ShowOrder", GetType(Integer))
            Me.AddColumn("FactorNum", GetType(Integer))
            Me.AddColumn("Confirmed", GetType(Long))
            Me.AddColumn("IsDebit", GetType(Boolean))
            Me.AddColumn("SysName", GetType(String))
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("CreditPrev", GetType(Decimal), DefaultValue:=CType(0, Decimal))
            Me.AddColumn("DebitPrev", GetType(Decimal), DefaultValue:=CType(0, Decimal))
            Me.AddColumn("CostCenter", GetType(Integer))
            Me.AddColumn("Project", GetType(Integer))
            Me.AddColumn("Detail2Title", GetType(String))
            Me.AddColumn("TempNumber", GetType(Integer))
            Me.AddColumn("TempDate", GetType(Date))
            Me.AddColumn("Detail1Title", GetType(String))
            Me.AddColumn("ControlTitle", GetType(String))
            Me.AddColumn("TotalTitle", GetType(String))
            Me.AddColumn("Remain", GetType(Decimal))
            Me.AddColumn("ItemIDs", GetType(String))
            Me.AddColumn("CreditMil", GetType(Decimal))
            Me.AddColumn("DebitMil", GetType(Decimal))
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

        Public ReadOnly Property ItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ItemID")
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

        Public ReadOnly Property EndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("EndDate")
            End Get
        End Property

        Public ReadOnly Property EndDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("EndDatePer")
            End Get
        End Property

        Public ReadOnly Property DocDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDatePer")
            End Get
        End Property

        Public ReadOnly Property TotalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalCode")
            End Get
        End Property

        Public ReadOnly Property ControlCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlCode")
            End Get
        End Property

        Public ReadOnly Property DetailCode1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DetailCode1")
            End Get
        End Property

        Public ReadOnly Property DetailCode2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DetailCode2")
            End Get
        End Property

        Public ReadOnly Property AccTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccTitle")
            End Get
        End Property

        Public ReadOnly Property BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BackColor")
            End Get
        End Property

        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForeColor")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property RelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RelationID")
            End Get
        End Property

        Public ReadOnly Property ShowOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ShowOrder")
            End Get
        End Property

        Public ReadOnly Property FactorNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorNum")
            End Get
        End Property

        Public ReadOnly Property ConfirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Confirmed")
            End Get
        End Property

        Public ReadOnly Property IsDebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsDebit")
            End Get
        End Property

        Public ReadOnly Property SysNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SysName")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property CreditPrevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditPrev")
            End Get
        End Property

        Public ReadOnly Property DebitPrevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitPrev")
            End Get
        End Property

        Public ReadOnly Property CostCenterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CostCenter")
            End Get
        End Property

        Public ReadOnly Property ProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Project")
            End Get
        End Property

        Public ReadOnly Property Detail2TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Detail2Title")
            End Get
        End Property

        Public ReadOnly Property TempNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TempNumber")
            End Get
        End Property

        Public ReadOnly Property TempDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TempDate")
            End Get
        End Property

        Public ReadOnly Property Detail1TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Detail1Title")
            End Get
        End Property

        Public ReadOnly Property ControlTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlTitle")
            End Get
        End Property

        Public ReadOnly Property TotalTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalTitle")
            End Get
        End Property

        Public ReadOnly Property RemainColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Remain")
            End Get
        End Property

        Public ReadOnly Property ItemIDsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ItemIDs")
            End Get
        End Property

        Public ReadOnly Property CreditMilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreditMil")
            End Get
        End Property

        Public ReadOnly Property DebitMilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitMil")
            End Get
        End Property

        Public Overloads Sub AddAccDocumentGoodsRow(ByVal row As AccDocumentGoodsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAccDocumentGoodsRow(ByVal ID As Long, ByVal Number As Integer, ByVal UserNumber As Integer, ByVal DocDate As Date, ByVal Flags As Integer, ByVal IsPermanent As Boolean, ByVal ItemID As Long, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal Description As String, ByVal EndDate As Date, ByVal EndDatePer As String, ByVal DocDatePer As String, ByVal TotalCode As String, ByVal ControlCode As String, ByVal DetailCode1 As String, ByVal DetailCode2 As String, ByVal AccTitle As String, ByVal BackColor As Integer, ByVal ForeColor As Integer, ByVal Selected As Boolean, ByVal RelationID As Integer, ByVal ShowOrder As Integer, ByVal FactorNum As Integer, ByVal Confirmed As Long, ByVal IsDebit As Boolean, ByVal SysName As String, ByVal Code As String, ByVal CreditPrev As Decimal, ByVal DebitPrev As Decimal, ByVal CostCenter As Integer, ByVal Project As Integer, ByVal Detail2Title As String, ByVal TempNumber As Integer, ByVal TempDate As Date, ByVal Detail1Title As String, ByVal ControlTitle As String, ByVal TotalTitle As String, ByVal Remain As Decimal, ByVal ItemIDs As String, ByVal CreditMil As Decimal, ByVal DebitMil As Decimal) As AccDocumentGoodsRow
            Return Me.AddRowValues(ID, Number, UserNumber, DocDate, Flags, IsPermanent, ItemID, TotalID, ControlID, DetailID1, DetailID2, Credit, Debit, Description, EndDate, EndDatePer, DocDatePer, TotalCode, ControlCode, DetailCode1, DetailCode2, AccTitle, BackColor, ForeColor, Selected, RelationID, ShowOrder, FactorNum, Confirmed, IsDebit, SysName, Code, CreditPrev, DebitPrev, CostCenter, Project, Detail2Title, TempNumber, TempDate, Detail1Title, ControlTitle, TotalTitle, Remain, ItemIDs, CreditMil, DebitMil)
        End Function

        Public Function NewAccDocumentGoodsRow() As AccDocumentGoodsRow
            Return CType(Me.NewRow, AccDocumentGoodsRow)
        End Function

        Public Sub RemoveAccDocumentGoodsRow(ByVal row As AccDocumentGoodsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccDocumentGoodsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AccDocumentGoods.
    '''</summary>
    Partial Public Class AccDocumentGoodsRow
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

        Public Property ItemID() As Long
            Get
                Return Me.GetValue(Of Long)("ItemID")
            End Get
            Set(ByVal value As Long)
                Me("ItemID") = value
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

        Public Property EndDate() As Date
            Get
                Return Me.GetValue(Of Date)("EndDate")
            End Get
            Set(ByVal value As Date)
                Me("EndDate") = value
            End Set
        End Property

        Public Property EndDatePer() As String
            Get
                Return Me.GetValue(Of String)("EndDatePer")
            End Get
            Set(ByVal value As String)
                Me("EndDatePer") = value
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

        Public Property TotalCode() As String
            Get
                Return Me.GetValue(Of String)("TotalCode")
            End Get
            Set(ByVal value As String)
                Me("TotalCode") = value
            End Set
        End Property

        Public Property ControlCode() As String
            Get
                Return Me.GetValue(Of String)("ControlCode")
            End Get
            Set(ByVal value As String)
                Me("ControlCode") = value
            End Set
        End Property

        Public Property DetailCode1() As String
            Get
                Return Me.GetValue(Of String)("DetailCode1")
            End Get
            Set(ByVal value As String)
                Me("DetailCode1") = value
            End Set
        End Property

        Public Property DetailCode2() As String
            Get
                Return Me.GetValue(Of String)("DetailCode2")
            End Get
            Set(ByVal value As String)
                Me("DetailCode2") = value
            End Set
        End Property

        Public Property AccTitle() As String
            Get
                Return Me.GetValue(Of String)("AccTitle")
            End Get
            Set(ByVal value As String)
                Me("AccTitle") = value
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

        Public Property ForeColor() As Integer
            Get
                Return Me.GetValue(Of Integer)("ForeColor")
            End Get
            Set(ByVal value As Integer)
                Me("ForeColor") = value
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

        Public Property RelationID() As Integer
            Get
                Return Me.GetValue(Of Integer)("RelationID")
            End Get
            Set(ByVal value As Integer)
                Me("RelationID") = value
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

        Public Property FactorNum() As Integer
            Get
                Return Me.GetValue(Of Integer)("FactorNum")
            End Get
            Set(ByVal value As Integer)
                Me("FactorNum") = value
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

        Public Property IsDebit() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsDebit")
            End Get
            Set(ByVal value As Boolean)
                Me("IsDebit") = value
            End Set
        End Property

        Public Property SysName() As String
            Get
                Return Me.GetValue(Of String)("SysName")
            End Get
            Set(ByVal value As String)
                Me("SysName") = value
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

        Public Property CreditPrev() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("CreditPrev")
            End Get
            Set(ByVal value As Decimal)
                Me("CreditPrev") = value
            End Set
        End Property

        Public Property DebitPrev() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DebitPrev")
            End Get
            Set(ByVal value As Decimal)
                Me("DebitPrev") = value
            End Set
        End Property

        Public Property CostCenter() As Integer
            Get
                Return Me.GetValue(Of Integer)("CostCenter")
            End Get
            Set(ByVal value As Integer)
                Me("CostCenter") = value
            End Set
        End Property

        Public Property Project() As Integer
            Get
                Return Me.GetValue(Of Integer)("Project")
            End Get
            Set(ByVal value As Integer)
                Me("Project") = value
            End Set
        End Property

        Public Property Detail2Title() As String
            Get
                Return Me.GetValue(Of String)("Detail2Title")
            End Get
            Set(ByVal value As String)
                Me("Detail2Title") = value
            End Set
        End Property

        Public Property TempNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("TempNumber")
            End Get
            Set(ByVal value As Integer)
                Me("TempNumber") = value
            End Set
        End Property

        Public Property TempDate() As Date
            Get
                Return Me.GetValue(Of Date)("TempDate")
            End Get
            Set(ByVal value As Date)
                Me("TempDate") = value
            End Set
        End Property

        Public Property Detail1Title() As String
            Get
                Return Me.GetValue(Of String)("Detail1Title")
            End Get
            Set(ByVal value As String)
                Me("Detail1Title") = value
            End Set
        End Property

        Public Property ControlTitle() As String
            Get
                Return Me.GetValue(Of String)("ControlTitle")
            End Get
            Set(ByVal value As String)
                Me("ControlTitle") = value
            End Set
        End Property

        Public Property TotalTitle() As String
            Get
                Return Me.GetValue(Of String)("TotalTitle")
            End Get
            Set(ByVal value As String)
                Me("TotalTitle") = value
            End Set
        End Property

        Public Property Remain() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Remain")
            End Get
            Set(ByVal value As Decimal)
                Me("Remain") = value
            End Set
        End Property

        Public Property ItemIDs() As String
            Get
                Return Me.GetValue(Of String)("ItemIDs")
            End Get
            Set(ByVal value As String)
                Me("ItemIDs") = value
            End Set
        End Property

        Public Property CreditMil() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("CreditMil")
            End Get
            Set(ByVal value As Decimal)
                Me("CreditMil") = value
            End Set
        End Property

        Public Property DebitMil() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DebitMil")
            End Get
            Set(ByVal value As Decimal)
                Me("DebitMil") = value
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

        Public Function IsItemIDNull() As Boolean
            Return Me.IsNull("ItemID")
        End Function

        Public Sub SetItemIDNull()
            Me("ItemID") = Global.System.Convert.DBNull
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

        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull("EndDate")
        End Function

        Public Sub SetEndDateNull()
            Me("EndDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsEndDatePerNull() As Boolean
            Return Me.IsNull("EndDatePer")
        End Function

        Public Sub SetEndDatePerNull()
            Me("EndDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDatePerNull() As Boolean
            Return Me.IsNull("DocDatePer")
        End Function

        Public Sub SetDocDatePerNull()
            Me("DocDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalCodeNull() As Boolean
            Return Me.IsNull("TotalCode")
        End Function

        Public Sub SetTotalCodeNull()
            Me("TotalCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlCodeNull() As Boolean
            Return Me.IsNull("ControlCode")
        End Function

        Public Sub SetControlCodeNull()
            Me("ControlCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailCode1Null() As Boolean
            Return Me.IsNull("DetailCode1")
        End Function

        Public Sub SetDetailCode1Null()
            Me("DetailCode1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailCode2Null() As Boolean
            Return Me.IsNull("DetailCode2")
        End Function

        Public Sub SetDetailCode2Null()
            Me("DetailCode2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccTitleNull() As Boolean
            Return Me.IsNull("AccTitle")
        End Function

        Public Sub SetAccTitleNull()
            Me("AccTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull("BackColor")
        End Function

        Public Sub SetBackColorNull()
            Me("BackColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull("ForeColor")
        End Function

        Public Sub SetForeColorNull()
            Me("ForeColor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRelationIDNull() As Boolean
            Return Me.IsNull("RelationID")
        End Function

        Public Sub SetRelationIDNull()
            Me("RelationID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsShowOrderNull() As Boolean
            Return Me.IsNull("ShowOrder")
        End Function

        Public Sub SetShowOrderNull()
            Me("ShowOrder") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFactorNumNull() As Boolean
            Return Me.IsNull("FactorNum")
        End Function

        Public Sub SetFactorNumNull()
            Me("FactorNum") = Global.System.Convert.DBNull
        End Sub

        Public Function IsConfirmedNull() As Boolean
            Return Me.IsNull("Confirmed")
        End Function

        Public Sub SetConfirmedNull()
            Me("Confirmed") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsDebitNull() As Boolean
            Return Me.IsNull("IsDebit")
        End Function

        Public Sub SetIsDebitNull()
            Me("IsDebit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSysNameNull() As Boolean
            Return Me.IsNull("SysName")
        End Function

        Public Sub SetSysNameNull()
            Me("SysName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditPrevNull() As Boolean
            Return Me.IsNull("CreditPrev")
        End Function

        Public Sub SetCreditPrevNull()
            Me("CreditPrev") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitPrevNull() As Boolean
            Return Me.IsNull("DebitPrev")
        End Function

        Public Sub SetDebitPrevNull()
            Me("DebitPrev") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCostCenterNull() As Boolean
            Return Me.IsNull("CostCenter")
        End Function

        Public Sub SetCostCenterNull()
            Me("CostCenter") = Global.System.Convert.DBNull
        End Sub

        Public Function IsProjectNull() As Boolean
            Return Me.IsNull("Project")
        End Function

        Public Sub SetProjectNull()
            Me("Project") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetail2TitleNull() As Boolean
            Return Me.IsNull("Detail2Title")
        End Function

        Public Sub SetDetail2TitleNull()
            Me("Detail2Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTempNumberNull() As Boolean
            Return Me.IsNull("TempNumber")
        End Function

        Public Sub SetTempNumberNull()
            Me("TempNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTempDateNull() As Boolean
            Return Me.IsNull("TempDate")
        End Function

        Public Sub SetTempDateNull()
            Me("TempDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetail1TitleNull() As Boolean
            Return Me.IsNull("Detail1Title")
        End Function

        Public Sub SetDetail1TitleNull()
            Me("Detail1Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlTitleNull() As Boolean
            Return Me.IsNull("ControlTitle")
        End Function

        Public Sub SetControlTitleNull()
            Me("ControlTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalTitleNull() As Boolean
            Return Me.IsNull("TotalTitle")
        End Function

        Public Sub SetTotalTitleNull()
            Me("TotalTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemainNull() As Boolean
            Return Me.IsNull("Remain")
        End Function

        Public Sub SetRemainNull()
            Me("Remain") = Global.System.Convert.DBNull
        End Sub

        Public Function IsItemIDsNull() As Boolean
            Return Me.IsNull("ItemIDs")
        End Function

        Public Sub SetItemIDsNull()
            Me("ItemIDs") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditMilNull() As Boolean
            Return Me.IsNull("CreditMil")
        End Function

        Public Sub SetCreditMilNull()
            Me("CreditMil") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitMilNull() As Boolean
            Return Me.IsNull("DebitMil")
        End Function

        Public Sub SetDebitMilNull()
            Me("DebitMil") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table NumberDate.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class NumberDateDataTable
        Inherits AccDataTable(Of NumberDateRow)

        Public Sub New()
            MyBase.New("NumberDate")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
        End Sub

        Public Overloads Sub AddNumberDateRow(ByVal row As NumberDateRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddNumberDateRow() As NumberDateRow
            Return Me.AddRowValues()
        End Function

        Public Function NewNumberDateRow() As NumberDateRow
            Return CType(Me.NewRow, NumberDateRow)
        End Function

        Public Sub RemoveNumberDateRow(ByVal row As NumberDateRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NumberDateRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of NumberDate.
    '''</summary>
    Partial Public Class NumberDateRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

    End Class

    '''<summary>
    '''The table ViwDocument.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ViwDocumentDataTable
        Inherits AccDataTable(Of ViwDocumentRow)

        Public Sub New()
            MyBase.New("ViwDocument")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("UserNumber", GetType(Integer))
            Me.AddColumn("DocDate", GetType(Date))
            Me.AddColumn("DocValue", GetType(Decimal))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("IsPermanent", GetType(Boolean))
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
            Me.AddColumn("DocDatePer", GetType(String))
            Me.AddColumn("Confirmed", GetType(Long))
            Me.AddColumn("AccountCode", GetType(String))
            Me.AddColumn("AccountName", GetType(String))
            Me.AddColumn("DocDescription", GetType(String))
            Me.AddColumn("IsTotal", GetType(Boolean))
            Me.AddColumn("IsDebit", GetType(Boolean))
            Me.AddColumn("UpdaterPerson", GetType(String))
            Me.AddColumn("PrinterPerson", GetType(String))
            Me.AddColumn("IsLast", GetType(Boolean))
            Me.AddColumn("Expr", GetType(String))
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("Selected", GetType(Boolean))
        End Sub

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

        Public ReadOnly Property DocDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDatePer")
            End Get
        End Property

        Public ReadOnly Property ConfirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Confirmed")
            End Get
        End Property

        Public ReadOnly Property AccountCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccountCode")
            End Get
        End Property

        Public ReadOnly Property AccountNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccountName")
            End Get
        End Property

        Public ReadOnly Property DocDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocDescription")
            End Get
        End Property

        Public ReadOnly Property IsTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsTotal")
            End Get
        End Property

        Public ReadOnly Property IsDebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsDebit")
            End Get
        End Property

        Public ReadOnly Property UpdaterPersonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UpdaterPerson")
            End Get
        End Property

        Public ReadOnly Property PrinterPersonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PrinterPerson")
            End Get
        End Property

        Public ReadOnly Property IsLastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IsLast")
            End Get
        End Property

        Public ReadOnly Property ExprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Expr")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public Overloads Sub AddViwDocumentRow(ByVal row As ViwDocumentRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddViwDocumentRow(ByVal Number As Integer, ByVal UserNumber As Integer, ByVal DocDate As Date, ByVal DocValue As Decimal, ByVal Flags As Integer, ByVal IsPermanent As Boolean, ByVal HeaderID As Long, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal Description As String, ByVal ShowOrder As Integer, ByVal RelationID As Integer, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal DocDatePer As String, ByVal Confirmed As Long, ByVal AccountCode As String, ByVal AccountName As String, ByVal DocDescription As String, ByVal IsTotal As Boolean, ByVal IsDebit As Boolean, ByVal UpdaterPerson As String, ByVal PrinterPerson As String, ByVal IsLast As Boolean) As ViwDocumentRow
            Return Me.AddRowValues(Number, UserNumber, DocDate, DocValue, Flags, IsPermanent, HeaderID, TotalID, ControlID, DetailID1, DetailID2, Credit, Debit, Description, ShowOrder, RelationID, UpdateDate, Updater, DocDatePer, Confirmed, AccountCode, AccountName, DocDescription, IsTotal, IsDebit, UpdaterPerson, PrinterPerson, IsLast, Nothing, Nothing, Nothing)
        End Function

        Public Function NewViwDocumentRow() As ViwDocumentRow
            Return CType(Me.NewRow, ViwDocumentRow)
        End Function

        Public Sub RemoveViwDocumentRow(ByVal row As ViwDocumentRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViwDocumentRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ViwDocument.
    '''</summary>
    Partial Public Class ViwDocumentRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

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

        Public Property DocDatePer() As String
            Get
                Return Me.GetValue(Of String)("DocDatePer")
            End Get
            Set(ByVal value As String)
                Me("DocDatePer") = value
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

        Public Property AccountCode() As String
            Get
                Return Me.GetValue(Of String)("AccountCode")
            End Get
            Set(ByVal value As String)
                Me("AccountCode") = value
            End Set
        End Property

        Public Property AccountName() As String
            Get
                Return Me.GetValue(Of String)("AccountName")
            End Get
            Set(ByVal value As String)
                Me("AccountName") = value
            End Set
        End Property

        Public Property DocDescription() As String
            Get
                Return Me.GetValue(Of String)("DocDescription")
            End Get
            Set(ByVal value As String)
                Me("DocDescription") = value
            End Set
        End Property

        Public Property IsTotal() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsTotal")
            End Get
            Set(ByVal value As Boolean)
                Me("IsTotal") = value
            End Set
        End Property

        Public Property IsDebit() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsDebit")
            End Get
            Set(ByVal value As Boolean)
                Me("IsDebit") = value
            End Set
        End Property

        Public Property UpdaterPerson() As String
            Get
                Return Me.GetValue(Of String)("UpdaterPerson")
            End Get
            Set(ByVal value As String)
                Me("UpdaterPerson") = value
            End Set
        End Property

        Public Property PrinterPerson() As String
            Get
                Return Me.GetValue(Of String)("PrinterPerson")
            End Get
            Set(ByVal value As String)
                Me("PrinterPerson") = value
            End Set
        End Property

        Public Property IsLast() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsLast")
            End Get
            Set(ByVal value As Boolean)
                Me("IsLast") = value
            End Set
        End Property

        Public Property Expr() As String
            Get
                Return Me.GetValue(Of String)("Expr")
            End Get
            Set(ByVal value As String)
                Me("Expr") = value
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

        Public Property Selected() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Selected")
            End Get
            Set(ByVal value As Boolean)
                Me("Selected") = value
            End Set
        End Property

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

        Public Function IsDocDatePerNull() As Boolean
            Return Me.IsNull("DocDatePer")
        End Function

        Public Sub SetDocDatePerNull()
            Me("DocDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsConfirmedNull() As Boolean
            Return Me.IsNull("Confirmed")
        End Function

        Public Sub SetConfirmedNull()
            Me("Confirmed") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccountCodeNull() As Boolean
            Return Me.IsNull("AccountCode")
        End Function

        Public Sub SetAccountCodeNull()
            Me("AccountCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccountNameNull() As Boolean
            Return Me.IsNull("AccountName")
        End Function

        Public Sub SetAccountNameNull()
            Me("AccountName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocDescriptionNull() As Boolean
            Return Me.IsNull("DocDescription")
        End Function

        Public Sub SetDocDescriptionNull()
            Me("DocDescription") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsTotalNull() As Boolean
            Return Me.IsNull("IsTotal")
        End Function

        Public Sub SetIsTotalNull()
            Me("IsTotal") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsDebitNull() As Boolean
            Return Me.IsNull("IsDebit")
        End Function

        Public Sub SetIsDebitNull()
            Me("IsDebit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUpdaterPersonNull() As Boolean
            Return Me.IsNull("UpdaterPerson")
        End Function

        Public Sub SetUpdaterPersonNull()
            Me("UpdaterPerson") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrinterPersonNull() As Boolean
            Return Me.IsNull("PrinterPerson")
        End Function

        Public Sub SetPrinterPersonNull()
            Me("PrinterPerson") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIsLastNull() As Boolean
            Return Me.IsNull("IsLast")
        End Function

        Public Sub SetIsLastNull()
            Me("IsLast") = Global.System.Convert.DBNull
        End Sub

        Public Function IsExprNull() As Boolean
            Return Me.IsNull("Expr")
        End Function

        Public Sub SetExprNull()
            Me("Expr") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
