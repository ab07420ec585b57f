Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsTemp.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsTemp")>  _
Partial Public Class dsTemp
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsTemp")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New TitleValueDataTable())
        ' The daily report's second list of titles and values (its creditors), beside TitleValue (its banks).
        Me.Tables.Add(New TitleValueDataTable() With {.TableName = "Creditors"})
        Me.Tables.Add(New DailyInOutDataTable())
        Me.Tables.Add(New DailyReportDataTable())
        Me.Tables.Add(New ForChequeSelectDataTable())
        Me.Tables.Add(New FactorSelectDataTable())
        Me.Tables.Add(New AnbarSelectDataTable())
        Me.Tables.Add(New ChequeInValuesDataTable())
        Me.Tables.Add(New ChequeOutValuesDataTable())
        Me.Tables.Add(New DailyCreditDataTable())
        Me.Tables.Add(New DailyCreditDebitDataTable())
        Me.Tables.Add(New DebitCreditPersonsDataTable())
        Me.Tables.Add(New SellFactorBuyValuesDataTable())
        Me.Tables.Add(New SellFactorSellValuesDataTable())
        Me.Tables.Add(New UsanceDataTable())
        Me.Tables.Add(New WareInValuesDataTable())
        Me.Tables.Add(New WareOutValuesDataTable())
        Me.Tables.Add(New WareTotalBenefitDataTable())
        Me.AddRelation("DailyInOut", "DailyReport", "ID", "DailyInOut", "ReportID")
        Me.AddRelation("TitleValue", "DailyReport", "ID", "TitleValue", "ReportID")
        Me.AddRelation("Creditors", "DailyReport", "ID", "Creditors", "ReportID")
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TitleValue() As TitleValueDataTable
        Get
            Return CType(Me.Tables("TitleValue"), TitleValueDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Creditors() As TitleValueDataTable
        Get
            Return CType(Me.Tables("Creditors"), TitleValueDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DailyInOut() As DailyInOutDataTable
        Get
            Return CType(Me.Tables("DailyInOut"), DailyInOutDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DailyReport() As DailyReportDataTable
        Get
            Return CType(Me.Tables("DailyReport"), DailyReportDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ForChequeSelect() As ForChequeSelectDataTable
        Get
            Return CType(Me.Tables("ForChequeSelect"), ForChequeSelectDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FactorSelect() As FactorSelectDataTable
        Get
            Return CType(Me.Tables("FactorSelect"), FactorSelectDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AnbarSelect() As AnbarSelectDataTable
        Get
            Return CType(Me.Tables("AnbarSelect"), AnbarSelectDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ChequeInValues() As ChequeInValuesDataTable
        Get
            Return CType(Me.Tables("ChequeInValues"), ChequeInValuesDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ChequeOutValues() As ChequeOutValuesDataTable
        Get
            Return CType(Me.Tables("ChequeOutValues"), ChequeOutValuesDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DailyCredit() As DailyCreditDataTable
        Get
            Return CType(Me.Tables("DailyCredit"), DailyCreditDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DailyCreditDebit() As DailyCreditDebitDataTable
        Get
            Return CType(Me.Tables("DailyCreditDebit"), DailyCreditDebitDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DebitCreditPersons() As DebitCreditPersonsDataTable
        Get
            Return CType(Me.Tables("DebitCreditPersons"), DebitCreditPersonsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SellFactorBuyValues() As SellFactorBuyValuesDataTable
        Get
            Return CType(Me.Tables("SellFactorBuyValues"), SellFactorBuyValuesDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SellFactorSellValues() As SellFactorSellValuesDataTable
        Get
            Return CType(Me.Tables("SellFactorSellValues"), SellFactorSellValuesDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Usance() As UsanceDataTable
        Get
            Return CType(Me.Tables("Usance"), UsanceDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WareInValues() As WareInValuesDataTable
        Get
            Return CType(Me.Tables("WareInValues"), WareInValuesDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WareOutValues() As WareOutValuesDataTable
        Get
            Return CType(Me.Tables("WareOutValues"), WareOutValuesDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WareTotalBenefit() As WareTotalBenefitDataTable
        Get
            Return CType(Me.Tables("WareTotalBenefit"), WareTotalBenefitDataTable)
        End Get
    End Property

    '''<summary>
    '''The table TitleValue.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class TitleValueDataTable
        Inherits AccDataTable(Of TitleValueRow)

        Public Sub New()
            MyBase.New("TitleValue")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ReportID", GetType(Long))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("Value", GetType(Decimal))
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("Description", GetType(String))
        End Sub

        Public ReadOnly Property ReportIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReportID")
            End Get
        End Property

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

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public Overloads Sub AddTitleValueRow(ByVal row As TitleValueRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddTitleValueRow(ByVal ReportID As Long, ByVal Title As String, ByVal Value As Decimal, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Description As String) As TitleValueRow
            Return Me.AddRowValues(ReportID, Title, Value, TotalID, ControlID, DetailID1, DetailID2, Description)
        End Function

        Public Function NewTitleValueRow() As TitleValueRow
            Return CType(Me.NewRow, TitleValueRow)
        End Function

        Public Sub RemoveTitleValueRow(ByVal row As TitleValueRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TitleValueRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of TitleValue.
    '''</summary>
    Partial Public Class TitleValueRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ReportID() As Long
            Get
                Return Me.GetValue(Of Long)("ReportID")
            End Get
            Set(ByVal value As Long)
                Me("ReportID") = value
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

        Public Property Value() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Value")
            End Get
            Set(ByVal value As Decimal)
                Me("Value") = value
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

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property

        Public Function IsReportIDNull() As Boolean
            Return Me.IsNull("ReportID")
        End Function

        Public Sub SetReportIDNull()
            Me("ReportID") = Global.System.Convert.DBNull
        End Sub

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

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Property DailyReportRow() As DailyReportRow
            Get
                Return Me.GetParent(Of DailyReportRow)("TitleValue")
            End Get
            Set(ByVal value As DailyReportRow)
                Me.SetParent(value, "TitleValue")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table DailyInOut.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class DailyInOutDataTable
        Inherits AccDataTable(Of DailyInOutRow)

        Public Sub New()
            MyBase.New("DailyInOut")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ReportID", GetType(Long))
            Me.AddColumn("In", GetType(Decimal))
            Me.AddColumn("BankIn", GetType(Decimal))
            Me.AddColumn("From", GetType(String))
            Me.AddColumn("Out", GetType(Decimal))
            Me.AddColumn("BankOut", GetType(Decimal))
            Me.AddColumn("To", GetType(String))
        End Sub

        Public ReadOnly Property ReportIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReportID")
            End Get
        End Property

        Public ReadOnly Property _InColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("In")
            End Get
        End Property

        Public ReadOnly Property BankInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BankIn")
            End Get
        End Property

        Public ReadOnly Property FromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("From")
            End Get
        End Property

        Public ReadOnly Property OutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Out")
            End Get
        End Property

        Public ReadOnly Property BankOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BankOut")
            End Get
        End Property

        Public ReadOnly Property _ToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("To")
            End Get
        End Property

        Public Overloads Sub AddDailyInOutRow(ByVal row As DailyInOutRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddDailyInOutRow(ByVal ReportID As Long, ByVal _In As Decimal, ByVal BankIn As Decimal, ByVal From As String, ByVal Out As Decimal, ByVal BankOut As Decimal, ByVal _To As String) As DailyInOutRow
            Return Me.AddRowValues(ReportID, _In, BankIn, From, Out, BankOut, _To)
        End Function

        Public Function NewDailyInOutRow() As DailyInOutRow
            Return CType(Me.NewRow, DailyInOutRow)
        End Function

        Public Sub RemoveDailyInOutRow(ByVal row As DailyInOutRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DailyInOutRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of DailyInOut.
    '''</summary>
    Partial Public Class DailyInOutRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ReportID() As Long
            Get
                Return Me.GetValue(Of Long)("ReportID")
            End Get
            Set(ByVal value As Long)
                Me("ReportID") = value
            End Set
        End Property

        Public Property _In() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("In")
            End Get
            Set(ByVal value As Decimal)
                Me("In") = value
            End Set
        End Property

        Public Property BankIn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("BankIn")
            End Get
            Set(ByVal value As Decimal)
                Me("BankIn") = value
            End Set
        End Property

        Public Property From() As String
            Get
                Return Me.GetValue(Of String)("From")
            End Get
            Set(ByVal value As String)
                Me("From") = value
            End Set
        End Property

        Public Property Out() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Out")
            End Get
            Set(ByVal value As Decimal)
                Me("Out") = value
            End Set
        End Property

        Public Property BankOut() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("BankOut")
            End Get
            Set(ByVal value As Decimal)
                Me("BankOut") = value
            End Set
        End Property

        Public Property _To() As String
            Get
                Return Me.GetValue(Of String)("To")
            End Get
            Set(ByVal value As String)
                Me("To") = value
            End Set
        End Property

        Public Function IsReportIDNull() As Boolean
            Return Me.IsNull("ReportID")
        End Function

        Public Sub SetReportIDNull()
            Me("ReportID") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_InNull() As Boolean
            Return Me.IsNull("In")
        End Function

        Public Sub Set_InNull()
            Me("In") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBankInNull() As Boolean
            Return Me.IsNull("BankIn")
        End Function

        Public Sub SetBankInNull()
            Me("BankIn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFromNull() As Boolean
            Return Me.IsNull("From")
        End Function

        Public Sub SetFromNull()
            Me("From") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOutNull() As Boolean
            Return Me.IsNull("Out")
        End Function

        Public Sub SetOutNull()
            Me("Out") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBankOutNull() As Boolean
            Return Me.IsNull("BankOut")
        End Function

        Public Sub SetBankOutNull()
            Me("BankOut") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_ToNull() As Boolean
            Return Me.IsNull("To")
        End Function

        Public Sub Set_ToNull()
            Me("To") = Global.System.Convert.DBNull
        End Sub

        Public Property DailyReportRow() As DailyReportRow
            Get
                Return Me.GetParent(Of DailyReportRow)("DailyInOut")
            End Get
            Set(ByVal value As DailyReportRow)
                Me.SetParent(value, "DailyInOut")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table DailyReport.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class DailyReportDataTable
        Inherits AccDataTable(Of DailyReportRow)

        Public Sub New()
            MyBase.New("DailyReport")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long))
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public Overloads Sub AddDailyReportRow(ByVal row As DailyReportRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddDailyReportRow(ByVal ID As Long) As DailyReportRow
            Return Me.AddRowValues(ID)
        End Function

        Public Function NewDailyReportRow() As DailyReportRow
            Return CType(Me.NewRow, DailyReportRow)
        End Function

        Public Sub RemoveDailyReportRow(ByVal row As DailyReportRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DailyReportRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of DailyReport.
    '''</summary>
    Partial Public Class DailyReportRow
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function GetDailyInOutRows() As DailyInOutRow()
            Return Me.GetChildren(Of DailyInOutRow)("DailyInOut")
        End Function

        Public Function GetTitleValueRows() As TitleValueRow()
            Return Me.GetChildren(Of TitleValueRow)("TitleValue")
        End Function

    End Class

    '''<summary>
    '''The table ForChequeSelect.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ForChequeSelectDataTable
        Inherits AccDataTable(Of ForChequeSelectRow)

        Public Sub New()
            MyBase.New("ForChequeSelect")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("FormName", GetType(String))
            Me.AddColumn("WareNum", GetType(Integer))
            Me.AddColumn("PersianDate", GetType(String))
            Me.AddColumn("Warehouse", GetType(Integer))
            Me.AddColumn("TotalPrice", GetType(Decimal))
            Me.AddColumn("CashValue", GetType(String))
            Me.AddColumn("Remainder", GetType(Double))
            Me.AddColumn("TotalID", GetType(String))
            Me.AddColumn("ForType", GetType(Integer))
        End Sub

        Public ReadOnly Property FormNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FormName")
            End Get
        End Property

        Public ReadOnly Property WareNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WareNum")
            End Get
        End Property

        Public ReadOnly Property PersianDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersianDate")
            End Get
        End Property

        Public ReadOnly Property WarehouseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Warehouse")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public ReadOnly Property CashValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CashValue")
            End Get
        End Property

        Public ReadOnly Property RemainderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Remainder")
            End Get
        End Property

        Public ReadOnly Property TotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalID")
            End Get
        End Property

        Public ReadOnly Property ForTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ForType")
            End Get
        End Property

        Public Overloads Sub AddForChequeSelectRow(ByVal row As ForChequeSelectRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddForChequeSelectRow(ByVal FormName As String, ByVal WareNum As Integer, ByVal PersianDate As String, ByVal Warehouse As Integer, ByVal TotalPrice As Decimal, ByVal CashValue As String, ByVal Remainder As Double, ByVal TotalID As String, ByVal ForType As Integer) As ForChequeSelectRow
            Return Me.AddRowValues(FormName, WareNum, PersianDate, Warehouse, TotalPrice, CashValue, Remainder, TotalID, ForType)
        End Function

        Public Function NewForChequeSelectRow() As ForChequeSelectRow
            Return CType(Me.NewRow, ForChequeSelectRow)
        End Function

        Public Sub RemoveForChequeSelectRow(ByVal row As ForChequeSelectRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ForChequeSelectRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ForChequeSelect.
    '''</summary>
    Partial Public Class ForChequeSelectRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FormName() As String
            Get
                Return Me.GetValue(Of String)("FormName")
            End Get
            Set(ByVal value As String)
                Me("FormName") = value
            End Set
        End Property

        Public Property WareNum() As Integer
            Get
                Return Me.GetValue(Of Integer)("WareNum")
            End Get
            Set(ByVal value As Integer)
                Me("WareNum") = value
            End Set
        End Property

        Public Property PersianDate() As String
            Get
                Return Me.GetValue(Of String)("PersianDate")
            End Get
            Set(ByVal value As String)
                Me("PersianDate") = value
            End Set
        End Property

        Public Property Warehouse() As Integer
            Get
                Return Me.GetValue(Of Integer)("Warehouse")
            End Get
            Set(ByVal value As Integer)
                Me("Warehouse") = value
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

        Public Property CashValue() As String
            Get
                Return Me.GetValue(Of String)("CashValue")
            End Get
            Set(ByVal value As String)
                Me("CashValue") = value
            End Set
        End Property

        Public Property Remainder() As Double
            Get
                Return Me.GetValue(Of Double)("Remainder")
            End Get
            Set(ByVal value As Double)
                Me("Remainder") = value
            End Set
        End Property

        Public Property TotalID() As String
            Get
                Return Me.GetValue(Of String)("TotalID")
            End Get
            Set(ByVal value As String)
                Me("TotalID") = value
            End Set
        End Property

        Public Property ForType() As Integer
            Get
                Return Me.GetValue(Of Integer)("ForType")
            End Get
            Set(ByVal value As Integer)
                Me("ForType") = value
            End Set
        End Property

        Public Function IsFormNameNull() As Boolean
            Return Me.IsNull("FormName")
        End Function

        Public Sub SetFormNameNull()
            Me("FormName") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWareNumNull() As Boolean
            Return Me.IsNull("WareNum")
        End Function

        Public Sub SetWareNumNull()
            Me("WareNum") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersianDateNull() As Boolean
            Return Me.IsNull("PersianDate")
        End Function

        Public Sub SetPersianDateNull()
            Me("PersianDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarehouseNull() As Boolean
            Return Me.IsNull("Warehouse")
        End Function

        Public Sub SetWarehouseNull()
            Me("Warehouse") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashValueNull() As Boolean
            Return Me.IsNull("CashValue")
        End Function

        Public Sub SetCashValueNull()
            Me("CashValue") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemainderNull() As Boolean
            Return Me.IsNull("Remainder")
        End Function

        Public Sub SetRemainderNull()
            Me("Remainder") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalIDNull() As Boolean
            Return Me.IsNull("TotalID")
        End Function

        Public Sub SetTotalIDNull()
            Me("TotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsForTypeNull() As Boolean
            Return Me.IsNull("ForType")
        End Function

        Public Sub SetForTypeNull()
            Me("ForType") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table FactorSelect.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class FactorSelectDataTable
        Inherits AccDataTable(Of FactorSelectRow)

        Public Sub New()
            MyBase.New("FactorSelect")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Num", GetType(Short))
            Me.AddColumn("City", GetType(String))
            Me.AddColumn("Destination", GetType(String))
            Me.AddColumn("Address", GetType(String))
            Me.AddColumn("Tel", GetType(String))
            Me.AddColumn("CodeMelli", GetType(String))
            Me.AddColumn("PostalCode", GetType(String))
            Me.AddColumn("FinancialCode", GetType(String))
            Me.AddColumn("DestCode", GetType(String))
        End Sub

        Public ReadOnly Property NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Num")
            End Get
        End Property

        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("City")
            End Get
        End Property

        Public ReadOnly Property DestinationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Destination")
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Address")
            End Get
        End Property

        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tel")
            End Get
        End Property

        Public ReadOnly Property CodeMelliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CodeMelli")
            End Get
        End Property

        Public ReadOnly Property PostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PostalCode")
            End Get
        End Property

        Public ReadOnly Property FinancialCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FinancialCode")
            End Get
        End Property

        Public ReadOnly Property DestCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DestCode")
            End Get
        End Property

        Public Overloads Sub AddFactorSelectRow(ByVal row As FactorSelectRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddFactorSelectRow(ByVal Num As Short, ByVal City As String, ByVal Destination As String, ByVal Address As String, ByVal Tel As String, ByVal CodeMelli As String, ByVal PostalCode As String, ByVal FinancialCode As String, ByVal DestCode As String) As FactorSelectRow
            Return Me.AddRowValues(Num, City, Destination, Address, Tel, CodeMelli, PostalCode, FinancialCode, DestCode)
        End Function

        Public Function NewFactorSelectRow() As FactorSelectRow
            Return CType(Me.NewRow, FactorSelectRow)
        End Function

        Public Sub RemoveFactorSelectRow(ByVal row As FactorSelectRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FactorSelectRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of FactorSelect.
    '''</summary>
    Partial Public Class FactorSelectRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Num() As Short
            Get
                Return Me.GetValue(Of Short)("Num")
            End Get
            Set(ByVal value As Short)
                Me("Num") = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return Me.GetValue(Of String)("City")
            End Get
            Set(ByVal value As String)
                Me("City") = value
            End Set
        End Property

        Public Property Destination() As String
            Get
                Return Me.GetValue(Of String)("Destination")
            End Get
            Set(ByVal value As String)
                Me("Destination") = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return Me.GetValue(Of String)("Address")
            End Get
            Set(ByVal value As String)
                Me("Address") = value
            End Set
        End Property

        Public Property Tel() As String
            Get
                Return Me.GetValue(Of String)("Tel")
            End Get
            Set(ByVal value As String)
                Me("Tel") = value
            End Set
        End Property

        Public Property CodeMelli() As String
            Get
                Return Me.GetValue(Of String)("CodeMelli")
            End Get
            Set(ByVal value As String)
                Me("CodeMelli") = value
            End Set
        End Property

        Public Property PostalCode() As String
            Get
                Return Me.GetValue(Of String)("PostalCode")
            End Get
            Set(ByVal value As String)
                Me("PostalCode") = value
            End Set
        End Property

        Public Property FinancialCode() As String
            Get
                Return Me.GetValue(Of String)("FinancialCode")
            End Get
            Set(ByVal value As String)
                Me("FinancialCode") = value
            End Set
        End Property

        Public Property DestCode() As String
            Get
                Return Me.GetValue(Of String)("DestCode")
            End Get
            Set(ByVal value As String)
                Me("DestCode") = value
            End Set
        End Property

        Public Function IsNumNull() As Boolean
            Return Me.IsNull("Num")
        End Function

        Public Sub SetNumNull()
            Me("Num") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCityNull() As Boolean
            Return Me.IsNull("City")
        End Function

        Public Sub SetCityNull()
            Me("City") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestinationNull() As Boolean
            Return Me.IsNull("Destination")
        End Function

        Public Sub SetDestinationNull()
            Me("Destination") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Sub SetAddressNull()
            Me("Address") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTelNull() As Boolean
            Return Me.IsNull("Tel")
        End Function

        Public Sub SetTelNull()
            Me("Tel") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeMelliNull() As Boolean
            Return Me.IsNull("CodeMelli")
        End Function

        Public Sub SetCodeMelliNull()
            Me("CodeMelli") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPostalCodeNull() As Boolean
            Return Me.IsNull("PostalCode")
        End Function

        Public Sub SetPostalCodeNull()
            Me("PostalCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFinancialCodeNull() As Boolean
            Return Me.IsNull("FinancialCode")
        End Function

        Public Sub SetFinancialCodeNull()
            Me("FinancialCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDestCodeNull() As Boolean
            Return Me.IsNull("DestCode")
        End Function

        Public Sub SetDestCodeNull()
            Me("DestCode") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table AnbarSelect.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class AnbarSelectDataTable
        Inherits AccDataTable(Of AnbarSelectRow)

        Public Sub New()
            MyBase.New("AnbarSelect")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Keshti", GetType(String))
            Me.AddColumn("Mojavez", GetType(String))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("Number2", GetType(Integer))
            Me.AddColumn("MojavezCount", GetType(Decimal))
            Me.AddColumn("RemTonaj", GetType(Decimal))
            Me.AddColumn("Darb", GetType(String))
            Me.AddColumn("Source", GetType(String))
            Me.AddColumn("Tonaj", GetType(Double))
            Me.AddColumn("AnbarStart", GetType(String))
            Me.AddColumn("AnbarEnd1", GetType(String))
            Me.AddColumn("AnbarEnd2", GetType(String))
            Me.AddColumn("Afzayesh1", GetType(Decimal))
            Me.AddColumn("Afzayesh2", GetType(Decimal))
            Me.AddColumn("AfzayeshType", GetType(String))
            Me.AddColumn("Sarak", GetType(Double))
            Me.AddColumn("SelectedID", GetType(String))
            Me.AddColumn("Days", GetType(Integer))
            Me.AddColumn("ResidDesc", GetType(String))
            Me.AddColumn("Name", GetType(String))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("SharayetFarush", GetType(String))
            Me.AddColumn("Expire", GetType(String))
            Me.AddColumn("Pelekani", GetType(Boolean))
            Me.AddColumn("ForeColor", GetType(Integer))
            Me.AddColumn("BackColor", GetType(Integer))
        End Sub

        Public ReadOnly Property KeshtiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Keshti")
            End Get
        End Property

        Public ReadOnly Property MojavezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Mojavez")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property Number2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number2")
            End Get
        End Property

        Public ReadOnly Property MojavezCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("MojavezCount")
            End Get
        End Property

        Public ReadOnly Property RemTonajColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemTonaj")
            End Get
        End Property

        Public ReadOnly Property DarbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Darb")
            End Get
        End Property

        Public ReadOnly Property SourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Source")
            End Get
        End Property

        Public ReadOnly Property TonajColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tonaj")
            End Get
        End Property

        Public ReadOnly Property AnbarStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AnbarStart")
            End Get
        End Property

        Public ReadOnly Property AnbarEnd1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AnbarEnd1")
            End Get
        End Property

        Public ReadOnly Property AnbarEnd2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AnbarEnd2")
            End Get
        End Property

        Public ReadOnly Property Afzayesh1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Afzayesh1")
            End Get
        End Property

        Public ReadOnly Property Afzayesh2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Afzayesh2")
            End Get
        End Property

        Public ReadOnly Property AfzayeshTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AfzayeshType")
            End Get
        End Property

        Public ReadOnly Property SarakColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sarak")
            End Get
        End Property

        Public ReadOnly Property SelectedIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SelectedID")
            End Get
        End Property

        Public ReadOnly Property DaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Days")
            End Get
        End Property

        Public ReadOnly Property ResidDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ResidDesc")
            End Get
        End Property

        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Name")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property SharayetFarushColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SharayetFarush")
            End Get
        End Property

        Public ReadOnly Property ExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Expire")
            End Get
        End Property

        Public ReadOnly Property PelekaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Pelekani")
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

        Public Overloads Sub AddAnbarSelectRow(ByVal row As AnbarSelectRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAnbarSelectRow(ByVal Keshti As String, ByVal Mojavez As String, ByVal Number As Integer, ByVal Number2 As Integer, ByVal MojavezCount As Decimal, ByVal RemTonaj As Decimal, ByVal Darb As String, ByVal Source As String, ByVal Tonaj As Double, ByVal AnbarStart As String, ByVal AnbarEnd1 As String, ByVal AnbarEnd2 As String, ByVal Afzayesh1 As Decimal, ByVal Afzayesh2 As Decimal, ByVal AfzayeshType As String, ByVal Sarak As Double, ByVal SelectedID As String, ByVal Days As Integer, ByVal ResidDesc As String, ByVal Name As String, ByVal Selected As Boolean, ByVal SharayetFarush As String, ByVal Expire As String, ByVal Pelekani As Boolean) As AnbarSelectRow
            Return Me.AddRowValues(Keshti, Mojavez, Number, Number2, MojavezCount, RemTonaj, Darb, Source, Tonaj, AnbarStart, AnbarEnd1, AnbarEnd2, Afzayesh1, Afzayesh2, AfzayeshType, Sarak, SelectedID, Days, ResidDesc, Name, Selected, SharayetFarush, Expire, Pelekani, Nothing, Nothing)
        End Function

        Public Function NewAnbarSelectRow() As AnbarSelectRow
            Return CType(Me.NewRow, AnbarSelectRow)
        End Function

        Public Sub RemoveAnbarSelectRow(ByVal row As AnbarSelectRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AnbarSelectRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of AnbarSelect.
    '''</summary>
    Partial Public Class AnbarSelectRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Keshti() As String
            Get
                Return Me.GetValue(Of String)("Keshti")
            End Get
            Set(ByVal value As String)
                Me("Keshti") = value
            End Set
        End Property

        Public Property Mojavez() As String
            Get
                Return Me.GetValue(Of String)("Mojavez")
            End Get
            Set(ByVal value As String)
                Me("Mojavez") = value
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

        Public Property Number2() As Integer
            Get
                Return Me.GetValue(Of Integer)("Number2")
            End Get
            Set(ByVal value As Integer)
                Me("Number2") = value
            End Set
        End Property

        Public Property MojavezCount() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("MojavezCount")
            End Get
            Set(ByVal value As Decimal)
                Me("MojavezCount") = value
            End Set
        End Property

        Public Property RemTonaj() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemTonaj")
            End Get
            Set(ByVal value As Decimal)
                Me("RemTonaj") = value
            End Set
        End Property

        Public Property Darb() As String
            Get
                Return Me.GetValue(Of String)("Darb")
            End Get
            Set(ByVal value As String)
                Me("Darb") = value
            End Set
        End Property

        Public Property Source() As String
            Get
                Return Me.GetValue(Of String)("Source")
            End Get
            Set(ByVal value As String)
                Me("Source") = value
            End Set
        End Property

        Public Property Tonaj() As Double
            Get
                Return Me.GetValue(Of Double)("Tonaj")
            End Get
            Set(ByVal value As Double)
                Me("Tonaj") = value
            End Set
        End Property

        Public Property AnbarStart() As String
            Get
                Return Me.GetValue(Of String)("AnbarStart")
            End Get
            Set(ByVal value As String)
                Me("AnbarStart") = value
            End Set
        End Property

        Public Property AnbarEnd1() As String
            Get
                Return Me.GetValue(Of String)("AnbarEnd1")
            End Get
            Set(ByVal value As String)
                Me("AnbarEnd1") = value
            End Set
        End Property

        Public Property AnbarEnd2() As String
            Get
                Return Me.GetValue(Of String)("AnbarEnd2")
            End Get
            Set(ByVal value As String)
                Me("AnbarEnd2") = value
            End Set
        End Property

        Public Property Afzayesh1() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Afzayesh1")
            End Get
            Set(ByVal value As Decimal)
                Me("Afzayesh1") = value
            End Set
        End Property

        Public Property Afzayesh2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Afzayesh2")
            End Get
            Set(ByVal value As Decimal)
                Me("Afzayesh2") = value
            End Set
        End Property

        Public Property AfzayeshType() As String
            Get
                Return Me.GetValue(Of String)("AfzayeshType")
            End Get
            Set(ByVal value As String)
                Me("AfzayeshType") = value
            End Set
        End Property

        Public Property Sarak() As Double
            Get
                Return Me.GetValue(Of Double)("Sarak")
            End Get
            Set(ByVal value As Double)
                Me("Sarak") = value
            End Set
        End Property

        Public Property SelectedID() As String
            Get
                Return Me.GetValue(Of String)("SelectedID")
            End Get
            Set(ByVal value As String)
                Me("SelectedID") = value
            End Set
        End Property

        Public Property Days() As Integer
            Get
                Return Me.GetValue(Of Integer)("Days")
            End Get
            Set(ByVal value As Integer)
                Me("Days") = value
            End Set
        End Property

        Public Property ResidDesc() As String
            Get
                Return Me.GetValue(Of String)("ResidDesc")
            End Get
            Set(ByVal value As String)
                Me("ResidDesc") = value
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

        Public Property Selected() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Selected")
            End Get
            Set(ByVal value As Boolean)
                Me("Selected") = value
            End Set
        End Property

        Public Property SharayetFarush() As String
            Get
                Return Me.GetValue(Of String)("SharayetFarush")
            End Get
            Set(ByVal value As String)
                Me("SharayetFarush") = value
            End Set
        End Property

        Public Property Expire() As String
            Get
                Return Me.GetValue(Of String)("Expire")
            End Get
            Set(ByVal value As String)
                Me("Expire") = value
            End Set
        End Property

        Public Property Pelekani() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Pelekani")
            End Get
            Set(ByVal value As Boolean)
                Me("Pelekani") = value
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

        Public Function IsKeshtiNull() As Boolean
            Return Me.IsNull("Keshti")
        End Function

        Public Sub SetKeshtiNull()
            Me("Keshti") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMojavezNull() As Boolean
            Return Me.IsNull("Mojavez")
        End Function

        Public Sub SetMojavezNull()
            Me("Mojavez") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumber2Null() As Boolean
            Return Me.IsNull("Number2")
        End Function

        Public Sub SetNumber2Null()
            Me("Number2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMojavezCountNull() As Boolean
            Return Me.IsNull("MojavezCount")
        End Function

        Public Sub SetMojavezCountNull()
            Me("MojavezCount") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemTonajNull() As Boolean
            Return Me.IsNull("RemTonaj")
        End Function

        Public Sub SetRemTonajNull()
            Me("RemTonaj") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDarbNull() As Boolean
            Return Me.IsNull("Darb")
        End Function

        Public Sub SetDarbNull()
            Me("Darb") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSourceNull() As Boolean
            Return Me.IsNull("Source")
        End Function

        Public Sub SetSourceNull()
            Me("Source") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTonajNull() As Boolean
            Return Me.IsNull("Tonaj")
        End Function

        Public Sub SetTonajNull()
            Me("Tonaj") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAnbarStartNull() As Boolean
            Return Me.IsNull("AnbarStart")
        End Function

        Public Sub SetAnbarStartNull()
            Me("AnbarStart") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAnbarEnd1Null() As Boolean
            Return Me.IsNull("AnbarEnd1")
        End Function

        Public Sub SetAnbarEnd1Null()
            Me("AnbarEnd1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAnbarEnd2Null() As Boolean
            Return Me.IsNull("AnbarEnd2")
        End Function

        Public Sub SetAnbarEnd2Null()
            Me("AnbarEnd2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAfzayesh1Null() As Boolean
            Return Me.IsNull("Afzayesh1")
        End Function

        Public Sub SetAfzayesh1Null()
            Me("Afzayesh1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAfzayesh2Null() As Boolean
            Return Me.IsNull("Afzayesh2")
        End Function

        Public Sub SetAfzayesh2Null()
            Me("Afzayesh2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAfzayeshTypeNull() As Boolean
            Return Me.IsNull("AfzayeshType")
        End Function

        Public Sub SetAfzayeshTypeNull()
            Me("AfzayeshType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSarakNull() As Boolean
            Return Me.IsNull("Sarak")
        End Function

        Public Sub SetSarakNull()
            Me("Sarak") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedIDNull() As Boolean
            Return Me.IsNull("SelectedID")
        End Function

        Public Sub SetSelectedIDNull()
            Me("SelectedID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDaysNull() As Boolean
            Return Me.IsNull("Days")
        End Function

        Public Sub SetDaysNull()
            Me("Days") = Global.System.Convert.DBNull
        End Sub

        Public Function IsResidDescNull() As Boolean
            Return Me.IsNull("ResidDesc")
        End Function

        Public Sub SetResidDescNull()
            Me("ResidDesc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNameNull() As Boolean
            Return Me.IsNull("Name")
        End Function

        Public Sub SetNameNull()
            Me("Name") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSharayetFarushNull() As Boolean
            Return Me.IsNull("SharayetFarush")
        End Function

        Public Sub SetSharayetFarushNull()
            Me("SharayetFarush") = Global.System.Convert.DBNull
        End Sub

        Public Function IsExpireNull() As Boolean
            Return Me.IsNull("Expire")
        End Function

        Public Sub SetExpireNull()
            Me("Expire") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPelekaniNull() As Boolean
            Return Me.IsNull("Pelekani")
        End Function

        Public Sub SetPelekaniNull()
            Me("Pelekani") = Global.System.Convert.DBNull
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

    End Class

    '''<summary>
    '''The table ChequeInValues.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ChequeInValuesDataTable
        Inherits AccDataTable(Of ChequeInValuesRow)

        Public Sub New()
            MyBase.New("ChequeInValues")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Debit", GetType(Decimal))
        End Sub

        Public ReadOnly Property DebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Debit")
            End Get
        End Property

        Public Overloads Sub AddChequeInValuesRow(ByVal row As ChequeInValuesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddChequeInValuesRow(ByVal Debit As Decimal) As ChequeInValuesRow
            Return Me.AddRowValues(Debit)
        End Function

        Public Function NewChequeInValuesRow() As ChequeInValuesRow
            Return CType(Me.NewRow, ChequeInValuesRow)
        End Function

        Public Sub RemoveChequeInValuesRow(ByVal row As ChequeInValuesRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ChequeInValuesRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ChequeInValues.
    '''</summary>
    Partial Public Class ChequeInValuesRow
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

        Public Function IsDebitNull() As Boolean
            Return Me.IsNull("Debit")
        End Function

        Public Sub SetDebitNull()
            Me("Debit") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table ChequeOutValues.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ChequeOutValuesDataTable
        Inherits AccDataTable(Of ChequeOutValuesRow)

        Public Sub New()
            MyBase.New("ChequeOutValues")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Debit", GetType(Decimal))
        End Sub

        Public ReadOnly Property DebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Debit")
            End Get
        End Property

        Public Overloads Sub AddChequeOutValuesRow(ByVal row As ChequeOutValuesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddChequeOutValuesRow(ByVal Debit As Decimal) As ChequeOutValuesRow
            Return Me.AddRowValues(Debit)
        End Function

        Public Function NewChequeOutValuesRow() As ChequeOutValuesRow
            Return CType(Me.NewRow, ChequeOutValuesRow)
        End Function

        Public Sub RemoveChequeOutValuesRow(ByVal row As ChequeOutValuesRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ChequeOutValuesRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of ChequeOutValues.
    '''</summary>
    Partial Public Class ChequeOutValuesRow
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

        Public Function IsDebitNull() As Boolean
            Return Me.IsNull("Debit")
        End Function

        Public Sub SetDebitNull()
            Me("Debit") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table DailyCredit.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class DailyCreditDataTable
        Inherits AccDataTable(Of DailyCreditRow)

        Public Sub New()
            MyBase.New("DailyCredit")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("LatDate", GetType(Date))
            Me.AddColumn("PerDate", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Cash", GetType(Decimal))
            Me.AddColumn("Bank", GetType(Decimal))
            Me.AddColumn("Incoms", GetType(Decimal), Expression:="Cash + Bank + ChequeIn + ChequeCash + Sales + PishDaryaft + OtherIncoms")
            Me.AddColumn("Outcoms", GetType(Decimal), Expression:="ChequeOut + Buys + PishPardakht + OtherOutcoms")
            Me.AddColumn("OtherIncoms", GetType(Decimal))
            Me.AddColumn("OtherOutcoms", GetType(Decimal))
            Me.AddColumn("Sales", GetType(Decimal))
            Me.AddColumn("Buys", GetType(Decimal))
            Me.AddColumn("PishDaryaft", GetType(Decimal))
            Me.AddColumn("PishPardakht", GetType(Decimal))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("ChequeIn", GetType(Decimal))
            Me.AddColumn("ChequeOut", GetType(Decimal))
            Me.AddColumn("ChequeCash", GetType(Decimal))
            Me.AddColumn("Remainder", GetType(Decimal), Expression:="Incoms - Outcoms")
            Me.AddColumn("RemainderSum", GetType(Decimal))
            Me.AddColumn("ChequeInCount", GetType(Integer))
            Me.AddColumn("ChequeOutCount", GetType(Integer))
            Me.AddColumn("ChequeCashCount", GetType(Integer))
        End Sub

        Public ReadOnly Property PerDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PerDate")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property CashColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cash")
            End Get
        End Property

        Public ReadOnly Property BankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bank")
            End Get
        End Property

        Public ReadOnly Property IncomsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Incoms")
            End Get
        End Property

        Public ReadOnly Property OutcomsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Outcoms")
            End Get
        End Property

        Public ReadOnly Property OtherIncomsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OtherIncoms")
            End Get
        End Property

        Public ReadOnly Property OtherOutcomsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OtherOutcoms")
            End Get
        End Property

        Public ReadOnly Property SalesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sales")
            End Get
        End Property

        Public ReadOnly Property BuysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Buys")
            End Get
        End Property

        Public ReadOnly Property PishDaryaftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PishDaryaft")
            End Get
        End Property

        Public ReadOnly Property PishPardakhtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PishPardakht")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property ChequeInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeIn")
            End Get
        End Property

        Public ReadOnly Property ChequeOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeOut")
            End Get
        End Property

        Public ReadOnly Property ChequeCashColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeCash")
            End Get
        End Property

        Public ReadOnly Property RemainderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Remainder")
            End Get
        End Property

        Public ReadOnly Property RemainderSumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("RemainderSum")
            End Get
        End Property

        Public ReadOnly Property ChequeInCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeInCount")
            End Get
        End Property

        Public ReadOnly Property ChequeOutCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeOutCount")
            End Get
        End Property

        Public ReadOnly Property ChequeCashCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeCashCount")
            End Get
        End Property

        Public ReadOnly Property LatDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("LatDate")
            End Get
        End Property

        Public Overloads Sub AddDailyCreditRow(ByVal row As DailyCreditRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddDailyCreditRow(ByVal LatDate As Date, ByVal PerDate As String, ByVal Description As String, ByVal Cash As Decimal, ByVal Bank As Decimal, ByVal OtherIncoms As Decimal, ByVal OtherOutcoms As Decimal, ByVal Sales As Decimal, ByVal Buys As Decimal, ByVal PishDaryaft As Decimal, ByVal PishPardakht As Decimal, ByVal ChequeInCount As Integer, ByVal ChequeOutCount As Integer, ByVal Selected As Boolean, ByVal ChequeIn As Decimal, ByVal ChequeOut As Decimal, ByVal ChequeCash As Decimal, ByVal ChequeCashCount As Integer, ByVal RemainderSum As Decimal) As DailyCreditRow
            Return Me.AddRowValues(LatDate, PerDate, Description, Cash, Bank, Nothing, Nothing, OtherIncoms, OtherOutcoms, Sales, Buys, PishDaryaft, PishPardakht, Selected, ChequeIn, ChequeOut, ChequeCash, Nothing, RemainderSum, ChequeInCount, ChequeOutCount, ChequeCashCount)
        End Function

        Public Function NewDailyCreditRow() As DailyCreditRow
            Return CType(Me.NewRow, DailyCreditRow)
        End Function

        Public Sub RemoveDailyCreditRow(ByVal row As DailyCreditRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DailyCreditRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of DailyCredit.
    '''</summary>
    Partial Public Class DailyCreditRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PerDate() As String
            Get
                Return Me.GetValue(Of String)("PerDate")
            End Get
            Set(ByVal value As String)
                Me("PerDate") = value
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

        Public Property Cash() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Cash")
            End Get
            Set(ByVal value As Decimal)
                Me("Cash") = value
            End Set
        End Property

        Public Property Bank() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Bank")
            End Get
            Set(ByVal value As Decimal)
                Me("Bank") = value
            End Set
        End Property

        Public Property Incoms() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Incoms")
            End Get
            Set(ByVal value As Decimal)
                Me("Incoms") = value
            End Set
        End Property

        Public Property Outcoms() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Outcoms")
            End Get
            Set(ByVal value As Decimal)
                Me("Outcoms") = value
            End Set
        End Property

        Public Property OtherIncoms() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OtherIncoms")
            End Get
            Set(ByVal value As Decimal)
                Me("OtherIncoms") = value
            End Set
        End Property

        Public Property OtherOutcoms() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OtherOutcoms")
            End Get
            Set(ByVal value As Decimal)
                Me("OtherOutcoms") = value
            End Set
        End Property

        Public Property Sales() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Sales")
            End Get
            Set(ByVal value As Decimal)
                Me("Sales") = value
            End Set
        End Property

        Public Property Buys() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Buys")
            End Get
            Set(ByVal value As Decimal)
                Me("Buys") = value
            End Set
        End Property

        Public Property PishDaryaft() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PishDaryaft")
            End Get
            Set(ByVal value As Decimal)
                Me("PishDaryaft") = value
            End Set
        End Property

        Public Property PishPardakht() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("PishPardakht")
            End Get
            Set(ByVal value As Decimal)
                Me("PishPardakht") = value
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

        Public Property ChequeIn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeIn")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeIn") = value
            End Set
        End Property

        Public Property ChequeOut() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeOut")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeOut") = value
            End Set
        End Property

        Public Property ChequeCash() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeCash")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeCash") = value
            End Set
        End Property

        Public Property Remainder() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Remainder")
            End Get
            Set(ByVal value As Decimal)
                Me("Remainder") = value
            End Set
        End Property

        Public Property RemainderSum() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RemainderSum")
            End Get
            Set(ByVal value As Decimal)
                Me("RemainderSum") = value
            End Set
        End Property

        Public Property ChequeInCount() As Integer
            Get
                Return Me.GetValue(Of Integer)("ChequeInCount")
            End Get
            Set(ByVal value As Integer)
                Me("ChequeInCount") = value
            End Set
        End Property

        Public Property ChequeOutCount() As Integer
            Get
                Return Me.GetValue(Of Integer)("ChequeOutCount")
            End Get
            Set(ByVal value As Integer)
                Me("ChequeOutCount") = value
            End Set
        End Property

        Public Property ChequeCashCount() As Integer
            Get
                Return Me.GetValue(Of Integer)("ChequeCashCount")
            End Get
            Set(ByVal value As Integer)
                Me("ChequeCashCount") = value
            End Set
        End Property

        Public Property LatDate() As Date
            Get
                Return Me.GetValue(Of Date)("LatDate")
            End Get
            Set(ByVal value As Date)
                Me("LatDate") = value
            End Set
        End Property

        Public Function IsPerDateNull() As Boolean
            Return Me.IsNull("PerDate")
        End Function

        Public Sub SetPerDateNull()
            Me("PerDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCashNull() As Boolean
            Return Me.IsNull("Cash")
        End Function

        Public Sub SetCashNull()
            Me("Cash") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBankNull() As Boolean
            Return Me.IsNull("Bank")
        End Function

        Public Sub SetBankNull()
            Me("Bank") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIncomsNull() As Boolean
            Return Me.IsNull("Incoms")
        End Function

        Public Sub SetIncomsNull()
            Me("Incoms") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOutcomsNull() As Boolean
            Return Me.IsNull("Outcoms")
        End Function

        Public Sub SetOutcomsNull()
            Me("Outcoms") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOtherIncomsNull() As Boolean
            Return Me.IsNull("OtherIncoms")
        End Function

        Public Sub SetOtherIncomsNull()
            Me("OtherIncoms") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOtherOutcomsNull() As Boolean
            Return Me.IsNull("OtherOutcoms")
        End Function

        Public Sub SetOtherOutcomsNull()
            Me("OtherOutcoms") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalesNull() As Boolean
            Return Me.IsNull("Sales")
        End Function

        Public Sub SetSalesNull()
            Me("Sales") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuysNull() As Boolean
            Return Me.IsNull("Buys")
        End Function

        Public Sub SetBuysNull()
            Me("Buys") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPishDaryaftNull() As Boolean
            Return Me.IsNull("PishDaryaft")
        End Function

        Public Sub SetPishDaryaftNull()
            Me("PishDaryaft") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPishPardakhtNull() As Boolean
            Return Me.IsNull("PishPardakht")
        End Function

        Public Sub SetPishPardakhtNull()
            Me("PishPardakht") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeInNull() As Boolean
            Return Me.IsNull("ChequeIn")
        End Function

        Public Sub SetChequeInNull()
            Me("ChequeIn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeOutNull() As Boolean
            Return Me.IsNull("ChequeOut")
        End Function

        Public Sub SetChequeOutNull()
            Me("ChequeOut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeCashNull() As Boolean
            Return Me.IsNull("ChequeCash")
        End Function

        Public Sub SetChequeCashNull()
            Me("ChequeCash") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemainderNull() As Boolean
            Return Me.IsNull("Remainder")
        End Function

        Public Sub SetRemainderNull()
            Me("Remainder") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRemainderSumNull() As Boolean
            Return Me.IsNull("RemainderSum")
        End Function

        Public Sub SetRemainderSumNull()
            Me("RemainderSum") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeInCountNull() As Boolean
            Return Me.IsNull("ChequeInCount")
        End Function

        Public Sub SetChequeInCountNull()
            Me("ChequeInCount") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeOutCountNull() As Boolean
            Return Me.IsNull("ChequeOutCount")
        End Function

        Public Sub SetChequeOutCountNull()
            Me("ChequeOutCount") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeCashCountNull() As Boolean
            Return Me.IsNull("ChequeCashCount")
        End Function

        Public Sub SetChequeCashCountNull()
            Me("ChequeCashCount") = Global.System.Convert.DBNull
        End Sub

        Public Function IsLatDateNull() As Boolean
            Return Me.IsNull("LatDate")
        End Function

        Public Sub SetLatDateNull()
            Me("LatDate") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table DailyCreditDebit.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class DailyCreditDebitDataTable
        Inherits AccDataTable(Of DailyCreditDebitRow)

        Public Sub New()
            MyBase.New("DailyCreditDebit")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("Num", GetType(Integer))
            Me.AddColumn("Credit", GetType(Decimal))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("Title1", GetType(String))
            Me.AddColumn("Title2", GetType(String))
            Me.AddColumn("Value", GetType(Decimal), Expression:="Credit - Debit")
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

        Public ReadOnly Property NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Num")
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

        Public ReadOnly Property Title1Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title1")
            End Get
        End Property

        Public ReadOnly Property Title2Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title2")
            End Get
        End Property

        Public ReadOnly Property ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value")
            End Get
        End Property

        Public Overloads Sub AddDailyCreditDebitRow(ByVal row As DailyCreditDebitRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddDailyCreditDebitRow(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Num As Integer, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal Title1 As String, ByVal Title2 As String) As DailyCreditDebitRow
            Return Me.AddRowValues(TotalID, ControlID, DetailID1, DetailID2, Num, Credit, Debit, Title1, Title2, Nothing)
        End Function

        Public Function NewDailyCreditDebitRow() As DailyCreditDebitRow
            Return CType(Me.NewRow, DailyCreditDebitRow)
        End Function

        Public Sub RemoveDailyCreditDebitRow(ByVal row As DailyCreditDebitRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DailyCreditDebitRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of DailyCreditDebit.
    '''</summary>
    Partial Public Class DailyCreditDebitRow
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

        Public Property Num() As Integer
            Get
                Return Me.GetValue(Of Integer)("Num")
            End Get
            Set(ByVal value As Integer)
                Me("Num") = value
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

        Public Property Title1() As String
            Get
                Return Me.GetValue(Of String)("Title1")
            End Get
            Set(ByVal value As String)
                Me("Title1") = value
            End Set
        End Property

        Public Property Title2() As String
            Get
                Return Me.GetValue(Of String)("Title2")
            End Get
            Set(ByVal value As String)
                Me("Title2") = value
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

        Public Function IsNumNull() As Boolean
            Return Me.IsNull("Num")
        End Function

        Public Sub SetNumNull()
            Me("Num") = Global.System.Convert.DBNull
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

        Public Function IsTitle1Null() As Boolean
            Return Me.IsNull("Title1")
        End Function

        Public Sub SetTitle1Null()
            Me("Title1") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitle2Null() As Boolean
            Return Me.IsNull("Title2")
        End Function

        Public Sub SetTitle2Null()
            Me("Title2") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValueNull() As Boolean
            Return Me.IsNull("Value")
        End Function

        Public Sub SetValueNull()
            Me("Value") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table DebitCreditPersons.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class DebitCreditPersonsDataTable
        Inherits AccDataTable(Of DebitCreditPersonsRow)

        Public Sub New()
            MyBase.New("DebitCreditPersons")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("TotalSarresid", GetType(Decimal))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("ChequeIn", GetType(Decimal))
            Me.AddColumn("ChequeOut", GetType(Decimal))
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("Debit", GetType(Decimal))
            Me.AddColumn("DebitNow", GetType(Decimal))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("FactorModdat", GetType(Decimal))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("OrderBuyHavaleh", GetType(Decimal))
            Me.AddColumn("OrderBuyMah", GetType(Decimal))
            Me.AddColumn("OrderBuyNaghdi", GetType(Decimal))
            Me.AddColumn("OrderBuyNamoshakhas", GetType(Decimal))
            Me.AddColumn("OrderBuyRouz", GetType(Decimal))
            Me.AddColumn("OrderBuyVarizi", GetType(Decimal))
            Me.AddColumn("OrderBuyVaznPool", GetType(Decimal))
            Me.AddColumn("OrderSellHavaleh", GetType(Decimal))
            Me.AddColumn("OrderSellMah", GetType(Decimal))
            Me.AddColumn("OrderSellNaghdi", GetType(Decimal))
            Me.AddColumn("OrderSellNamoshakhas", GetType(Decimal))
            Me.AddColumn("OrderSellRouz", GetType(Decimal))
            Me.AddColumn("OrderSellVarizi", GetType(Decimal))
            Me.AddColumn("OrderSellVaznPool", GetType(Decimal))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("SumFactor", GetType(Decimal))
            Me.AddColumn("SumPishPardakhtCredit", GetType(Decimal))
            Me.AddColumn("SumPishPardakhtDebit", GetType(Decimal))
            Me.AddColumn("Tel", GetType(String))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("TitleNoSpace", GetType(String))
            Me.AddColumn("TotalID", GetType(Long))
        End Sub

        Public ReadOnly Property TotalSarresidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalSarresid")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property ChequeInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeIn")
            End Get
        End Property

        Public ReadOnly Property ChequeOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ChequeOut")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
            End Get
        End Property

        Public ReadOnly Property ControlIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlID")
            End Get
        End Property

        Public ReadOnly Property DebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Debit")
            End Get
        End Property

        Public ReadOnly Property DebitNowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DebitNow")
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

        Public ReadOnly Property FactorModdatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FactorModdat")
            End Get
        End Property

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
            End Get
        End Property

        Public ReadOnly Property OrderBuyHavalehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderBuyHavaleh")
            End Get
        End Property

        Public ReadOnly Property OrderBuyMahColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderBuyMah")
            End Get
        End Property

        Public ReadOnly Property OrderBuyNaghdiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderBuyNaghdi")
            End Get
        End Property

        Public ReadOnly Property OrderBuyNamoshakhasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderBuyNamoshakhas")
            End Get
        End Property

        Public ReadOnly Property OrderBuyRouzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderBuyRouz")
            End Get
        End Property

        Public ReadOnly Property OrderBuyVariziColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderBuyVarizi")
            End Get
        End Property

        Public ReadOnly Property OrderBuyVaznPoolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderBuyVaznPool")
            End Get
        End Property

        Public ReadOnly Property OrderSellHavalehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderSellHavaleh")
            End Get
        End Property

        Public ReadOnly Property OrderSellMahColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderSellMah")
            End Get
        End Property

        Public ReadOnly Property OrderSellNaghdiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderSellNaghdi")
            End Get
        End Property

        Public ReadOnly Property OrderSellNamoshakhasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderSellNamoshakhas")
            End Get
        End Property

        Public ReadOnly Property OrderSellRouzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderSellRouz")
            End Get
        End Property

        Public ReadOnly Property OrderSellVariziColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderSellVarizi")
            End Get
        End Property

        Public ReadOnly Property OrderSellVaznPoolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderSellVaznPool")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property SumFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SumFactor")
            End Get
        End Property

        Public ReadOnly Property SumPishPardakhtCreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SumPishPardakhtCredit")
            End Get
        End Property

        Public ReadOnly Property SumPishPardakhtDebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SumPishPardakhtDebit")
            End Get
        End Property

        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tel")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property TitleNoSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TitleNoSpace")
            End Get
        End Property

        Public ReadOnly Property TotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalID")
            End Get
        End Property

        Public Overloads Sub AddDebitCreditPersonsRow(ByVal row As DebitCreditPersonsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddDebitCreditPersonsRow(ByVal TotalSarresid As Decimal, ByVal Description As String, ByVal ChequeIn As Decimal, ByVal ChequeOut As Decimal, ByVal Code As String, ByVal ControlID As Long, ByVal Debit As Decimal, ByVal DebitNow As Decimal, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal FactorModdat As Decimal, ByVal Flags As Integer, ByVal OrderBuyHavaleh As Decimal, ByVal OrderBuyMah As Decimal, ByVal OrderBuyNaghdi As Decimal, ByVal OrderBuyNamoshakhas As Decimal, ByVal OrderBuyRouz As Decimal, ByVal OrderBuyVarizi As Decimal, ByVal OrderBuyVaznPool As Decimal, ByVal OrderSellHavaleh As Decimal, ByVal OrderSellMah As Decimal, ByVal OrderSellNaghdi As Decimal, ByVal OrderSellNamoshakhas As Decimal, ByVal OrderSellRouz As Decimal, ByVal OrderSellVarizi As Decimal, ByVal OrderSellVaznPool As Decimal, ByVal Selected As Boolean, ByVal SumFactor As Decimal, ByVal SumPishPardakhtCredit As Decimal, ByVal SumPishPardakhtDebit As Decimal, ByVal Tel As String, ByVal Title As String, ByVal TitleNoSpace As String, ByVal TotalID As Long) As DebitCreditPersonsRow
            Return Me.AddRowValues(TotalSarresid, Description, ChequeIn, ChequeOut, Code, ControlID, Debit, DebitNow, DetailID1, DetailID2, FactorModdat, Flags, OrderBuyHavaleh, OrderBuyMah, OrderBuyNaghdi, OrderBuyNamoshakhas, OrderBuyRouz, OrderBuyVarizi, OrderBuyVaznPool, OrderSellHavaleh, OrderSellMah, OrderSellNaghdi, OrderSellNamoshakhas, OrderSellRouz, OrderSellVarizi, OrderSellVaznPool, Selected, SumFactor, SumPishPardakhtCredit, SumPishPardakhtDebit, Tel, Title, TitleNoSpace, TotalID)
        End Function

        Public Function NewDebitCreditPersonsRow() As DebitCreditPersonsRow
            Return CType(Me.NewRow, DebitCreditPersonsRow)
        End Function

        Public Sub RemoveDebitCreditPersonsRow(ByVal row As DebitCreditPersonsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DebitCreditPersonsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of DebitCreditPersons.
    '''</summary>
    Partial Public Class DebitCreditPersonsRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TotalSarresid() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalSarresid")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalSarresid") = value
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

        Public Property ChequeIn() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeIn")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeIn") = value
            End Set
        End Property

        Public Property ChequeOut() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ChequeOut")
            End Get
            Set(ByVal value As Decimal)
                Me("ChequeOut") = value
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

        Public Property ControlID() As Long
            Get
                Return Me.GetValue(Of Long)("ControlID")
            End Get
            Set(ByVal value As Long)
                Me("ControlID") = value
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

        Public Property DebitNow() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DebitNow")
            End Get
            Set(ByVal value As Decimal)
                Me("DebitNow") = value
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

        Public Property FactorModdat() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("FactorModdat")
            End Get
            Set(ByVal value As Decimal)
                Me("FactorModdat") = value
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

        Public Property OrderBuyHavaleh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderBuyHavaleh")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderBuyHavaleh") = value
            End Set
        End Property

        Public Property OrderBuyMah() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderBuyMah")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderBuyMah") = value
            End Set
        End Property

        Public Property OrderBuyNaghdi() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderBuyNaghdi")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderBuyNaghdi") = value
            End Set
        End Property

        Public Property OrderBuyNamoshakhas() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderBuyNamoshakhas")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderBuyNamoshakhas") = value
            End Set
        End Property

        Public Property OrderBuyRouz() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderBuyRouz")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderBuyRouz") = value
            End Set
        End Property

        Public Property OrderBuyVarizi() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderBuyVarizi")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderBuyVarizi") = value
            End Set
        End Property

        Public Property OrderBuyVaznPool() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderBuyVaznPool")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderBuyVaznPool") = value
            End Set
        End Property

        Public Property OrderSellHavaleh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderSellHavaleh")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderSellHavaleh") = value
            End Set
        End Property

        Public Property OrderSellMah() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderSellMah")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderSellMah") = value
            End Set
        End Property

        Public Property OrderSellNaghdi() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderSellNaghdi")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderSellNaghdi") = value
            End Set
        End Property

        Public Property OrderSellNamoshakhas() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderSellNamoshakhas")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderSellNamoshakhas") = value
            End Set
        End Property

        Public Property OrderSellRouz() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderSellRouz")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderSellRouz") = value
            End Set
        End Property

        Public Property OrderSellVarizi() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderSellVarizi")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderSellVarizi") = value
            End Set
        End Property

        Public Property OrderSellVaznPool() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OrderSellVaznPool")
            End Get
            Set(ByVal value As Decimal)
                Me("OrderSellVaznPool") = value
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

        Public Property SumFactor() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SumFactor")
            End Get
            Set(ByVal value As Decimal)
                Me("SumFactor") = value
            End Set
        End Property

        Public Property SumPishPardakhtCredit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SumPishPardakhtCredit")
            End Get
            Set(ByVal value As Decimal)
                Me("SumPishPardakhtCredit") = value
            End Set
        End Property

        Public Property SumPishPardakhtDebit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SumPishPardakhtDebit")
            End Get
            Set(ByVal value As Decimal)
                Me("SumPishPardakhtDebit") = value
            End Set
        End Property

        Public Property Tel() As String
            Get
                Return Me.GetValue(Of String)("Tel")
            End Get
            Set(ByVal value As String)
                Me("Tel") = value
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

        Public Property TitleNoSpace() As String
            Get
                Return Me.GetValue(Of String)("TitleNoSpace")
            End Get
            Set(ByVal value As String)
                Me("TitleNoSpace") = value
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

        Public Function IsTotalSarresidNull() As Boolean
            Return Me.IsNull("TotalSarresid")
        End Function

        Public Sub SetTotalSarresidNull()
            Me("TotalSarresid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeInNull() As Boolean
            Return Me.IsNull("ChequeIn")
        End Function

        Public Sub SetChequeInNull()
            Me("ChequeIn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsChequeOutNull() As Boolean
            Return Me.IsNull("ChequeOut")
        End Function

        Public Sub SetChequeOutNull()
            Me("ChequeOut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlIDNull() As Boolean
            Return Me.IsNull("ControlID")
        End Function

        Public Sub SetControlIDNull()
            Me("ControlID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitNull() As Boolean
            Return Me.IsNull("Debit")
        End Function

        Public Sub SetDebitNull()
            Me("Debit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDebitNowNull() As Boolean
            Return Me.IsNull("DebitNow")
        End Function

        Public Sub SetDebitNowNull()
            Me("DebitNow") = Global.System.Convert.DBNull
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

        Public Function IsFactorModdatNull() As Boolean
            Return Me.IsNull("FactorModdat")
        End Function

        Public Sub SetFactorModdatNull()
            Me("FactorModdat") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderBuyHavalehNull() As Boolean
            Return Me.IsNull("OrderBuyHavaleh")
        End Function

        Public Sub SetOrderBuyHavalehNull()
            Me("OrderBuyHavaleh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderBuyMahNull() As Boolean
            Return Me.IsNull("OrderBuyMah")
        End Function

        Public Sub SetOrderBuyMahNull()
            Me("OrderBuyMah") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderBuyNaghdiNull() As Boolean
            Return Me.IsNull("OrderBuyNaghdi")
        End Function

        Public Sub SetOrderBuyNaghdiNull()
            Me("OrderBuyNaghdi") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderBuyNamoshakhasNull() As Boolean
            Return Me.IsNull("OrderBuyNamoshakhas")
        End Function

        Public Sub SetOrderBuyNamoshakhasNull()
            Me("OrderBuyNamoshakhas") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderBuyRouzNull() As Boolean
            Return Me.IsNull("OrderBuyRouz")
        End Function

        Public Sub SetOrderBuyRouzNull()
            Me("OrderBuyRouz") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderBuyVariziNull() As Boolean
            Return Me.IsNull("OrderBuyVarizi")
        End Function

        Public Sub SetOrderBuyVariziNull()
            Me("OrderBuyVarizi") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderBuyVaznPoolNull() As Boolean
            Return Me.IsNull("OrderBuyVaznPool")
        End Function

        Public Sub SetOrderBuyVaznPoolNull()
            Me("OrderBuyVaznPool") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderSellHavalehNull() As Boolean
            Return Me.IsNull("OrderSellHavaleh")
        End Function

        Public Sub SetOrderSellHavalehNull()
            Me("OrderSellHavaleh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderSellMahNull() As Boolean
            Return Me.IsNull("OrderSellMah")
        End Function

        Public Sub SetOrderSellMahNull()
            Me("OrderSellMah") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderSellNaghdiNull() As Boolean
            Return Me.IsNull("OrderSellNaghdi")
        End Function

        Public Sub SetOrderSellNaghdiNull()
            Me("OrderSellNaghdi") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderSellNamoshakhasNull() As Boolean
            Return Me.IsNull("OrderSellNamoshakhas")
        End Function

        Public Sub SetOrderSellNamoshakhasNull()
            Me("OrderSellNamoshakhas") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderSellRouzNull() As Boolean
            Return Me.IsNull("OrderSellRouz")
        End Function

        Public Sub SetOrderSellRouzNull()
            Me("OrderSellRouz") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderSellVariziNull() As Boolean
            Return Me.IsNull("OrderSellVarizi")
        End Function

        Public Sub SetOrderSellVariziNull()
            Me("OrderSellVarizi") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderSellVaznPoolNull() As Boolean
            Return Me.IsNull("OrderSellVaznPool")
        End Function

        Public Sub SetOrderSellVaznPoolNull()
            Me("OrderSellVaznPool") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSumFactorNull() As Boolean
            Return Me.IsNull("SumFactor")
        End Function

        Public Sub SetSumFactorNull()
            Me("SumFactor") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSumPishPardakhtCreditNull() As Boolean
            Return Me.IsNull("SumPishPardakhtCredit")
        End Function

        Public Sub SetSumPishPardakhtCreditNull()
            Me("SumPishPardakhtCredit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSumPishPardakhtDebitNull() As Boolean
            Return Me.IsNull("SumPishPardakhtDebit")
        End Function

        Public Sub SetSumPishPardakhtDebitNull()
            Me("SumPishPardakhtDebit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTelNull() As Boolean
            Return Me.IsNull("Tel")
        End Function

        Public Sub SetTelNull()
            Me("Tel") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNoSpaceNull() As Boolean
            Return Me.IsNull("TitleNoSpace")
        End Function

        Public Sub SetTitleNoSpaceNull()
            Me("TitleNoSpace") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalIDNull() As Boolean
            Return Me.IsNull("TotalID")
        End Function

        Public Sub SetTotalIDNull()
            Me("TotalID") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table SellFactorBuyValues.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class SellFactorBuyValuesDataTable
        Inherits AccDataTable(Of SellFactorBuyValuesRow)

        Public Sub New()
            MyBase.New("SellFactorBuyValues")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("BuyPrice", GetType(Decimal))
            Me.AddColumn("BuyType", GetType(Integer))
            Me.AddColumn("ControlA", GetType(Boolean))
            Me.AddColumn("ControlB", GetType(Boolean))
            Me.AddColumn("DocumentedTrucks", GetType(Decimal))
            Me.AddColumn("OrderDate", GetType(Date))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("UnDocumentedTrucks", GetType(Decimal))
            Me.AddColumn("BuyTime", GetType(Integer))
        End Sub

        Public ReadOnly Property BuyPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyPrice")
            End Get
        End Property

        Public ReadOnly Property BuyTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyType")
            End Get
        End Property

        Public ReadOnly Property ControlAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlA")
            End Get
        End Property

        Public ReadOnly Property ControlBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlB")
            End Get
        End Property

        Public ReadOnly Property DocumentedTrucksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocumentedTrucks")
            End Get
        End Property

        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDate")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property UnDocumentedTrucksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnDocumentedTrucks")
            End Get
        End Property

        Public ReadOnly Property BuyTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("BuyTime")
            End Get
        End Property

        Public Overloads Sub AddSellFactorBuyValuesRow(ByVal row As SellFactorBuyValuesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddSellFactorBuyValuesRow(ByVal BuyPrice As Decimal, ByVal BuyType As Integer, ByVal ControlA As Boolean, ByVal ControlB As Boolean, ByVal DocumentedTrucks As Decimal, ByVal OrderDate As Date, ByVal Request As Decimal, ByVal UnDocumentedTrucks As Decimal, ByVal BuyTime As Integer) As SellFactorBuyValuesRow
            Return Me.AddRowValues(BuyPrice, BuyType, ControlA, ControlB, DocumentedTrucks, OrderDate, Request, UnDocumentedTrucks, BuyTime)
        End Function

        Public Function NewSellFactorBuyValuesRow() As SellFactorBuyValuesRow
            Return CType(Me.NewRow, SellFactorBuyValuesRow)
        End Function

        Public Sub RemoveSellFactorBuyValuesRow(ByVal row As SellFactorBuyValuesRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SellFactorBuyValuesRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of SellFactorBuyValues.
    '''</summary>
    Partial Public Class SellFactorBuyValuesRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property BuyPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("BuyPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("BuyPrice") = value
            End Set
        End Property

        Public Property BuyType() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyType")
            End Get
            Set(ByVal value As Integer)
                Me("BuyType") = value
            End Set
        End Property

        Public Property ControlA() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ControlA")
            End Get
            Set(ByVal value As Boolean)
                Me("ControlA") = value
            End Set
        End Property

        Public Property ControlB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ControlB")
            End Get
            Set(ByVal value As Boolean)
                Me("ControlB") = value
            End Set
        End Property

        Public Property DocumentedTrucks() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DocumentedTrucks")
            End Get
            Set(ByVal value As Decimal)
                Me("DocumentedTrucks") = value
            End Set
        End Property

        Public Property OrderDate() As Date
            Get
                Return Me.GetValue(Of Date)("OrderDate")
            End Get
            Set(ByVal value As Date)
                Me("OrderDate") = value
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

        Public Property UnDocumentedTrucks() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("UnDocumentedTrucks")
            End Get
            Set(ByVal value As Decimal)
                Me("UnDocumentedTrucks") = value
            End Set
        End Property

        Public Property BuyTime() As Integer
            Get
                Return Me.GetValue(Of Integer)("BuyTime")
            End Get
            Set(ByVal value As Integer)
                Me("BuyTime") = value
            End Set
        End Property

        Public Function IsBuyPriceNull() As Boolean
            Return Me.IsNull("BuyPrice")
        End Function

        Public Sub SetBuyPriceNull()
            Me("BuyPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTypeNull() As Boolean
            Return Me.IsNull("BuyType")
        End Function

        Public Sub SetBuyTypeNull()
            Me("BuyType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlANull() As Boolean
            Return Me.IsNull("ControlA")
        End Function

        Public Sub SetControlANull()
            Me("ControlA") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlBNull() As Boolean
            Return Me.IsNull("ControlB")
        End Function

        Public Sub SetControlBNull()
            Me("ControlB") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocumentedTrucksNull() As Boolean
            Return Me.IsNull("DocumentedTrucks")
        End Function

        Public Sub SetDocumentedTrucksNull()
            Me("DocumentedTrucks") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull("OrderDate")
        End Function

        Public Sub SetOrderDateNull()
            Me("OrderDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnDocumentedTrucksNull() As Boolean
            Return Me.IsNull("UnDocumentedTrucks")
        End Function

        Public Sub SetUnDocumentedTrucksNull()
            Me("UnDocumentedTrucks") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuyTimeNull() As Boolean
            Return Me.IsNull("BuyTime")
        End Function

        Public Sub SetBuyTimeNull()
            Me("BuyTime") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table SellFactorSellValues.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class SellFactorSellValuesDataTable
        Inherits AccDataTable(Of SellFactorSellValuesRow)

        Public Sub New()
            MyBase.New("SellFactorSellValues")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ControlA", GetType(Boolean))
            Me.AddColumn("ControlB", GetType(Boolean))
            Me.AddColumn("DocumentedTrucks", GetType(Decimal))
            Me.AddColumn("OrderDate", GetType(Date))
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("SellPrice", GetType(Decimal))
            Me.AddColumn("SellType", GetType(Integer))
            Me.AddColumn("UnDocumentedTrucks", GetType(Decimal))
            Me.AddColumn("SellTime", GetType(Integer))
        End Sub

        Public ReadOnly Property ControlAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlA")
            End Get
        End Property

        Public ReadOnly Property ControlBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ControlB")
            End Get
        End Property

        Public ReadOnly Property DocumentedTrucksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DocumentedTrucks")
            End Get
        End Property

        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OrderDate")
            End Get
        End Property

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property SellPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellPrice")
            End Get
        End Property

        Public ReadOnly Property SellTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellType")
            End Get
        End Property

        Public ReadOnly Property UnDocumentedTrucksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnDocumentedTrucks")
            End Get
        End Property

        Public ReadOnly Property SellTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellTime")
            End Get
        End Property

        Public Overloads Sub AddSellFactorSellValuesRow(ByVal row As SellFactorSellValuesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddSellFactorSellValuesRow(ByVal ControlA As Boolean, ByVal ControlB As Boolean, ByVal DocumentedTrucks As Decimal, ByVal OrderDate As Date, ByVal Request As Decimal, ByVal SellPrice As Decimal, ByVal SellType As Integer, ByVal UnDocumentedTrucks As Decimal, ByVal SellTime As Integer) As SellFactorSellValuesRow
            Return Me.AddRowValues(ControlA, ControlB, DocumentedTrucks, OrderDate, Request, SellPrice, SellType, UnDocumentedTrucks, SellTime)
        End Function

        Public Function NewSellFactorSellValuesRow() As SellFactorSellValuesRow
            Return CType(Me.NewRow, SellFactorSellValuesRow)
        End Function

        Public Sub RemoveSellFactorSellValuesRow(ByVal row As SellFactorSellValuesRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SellFactorSellValuesRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of SellFactorSellValues.
    '''</summary>
    Partial Public Class SellFactorSellValuesRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ControlA() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ControlA")
            End Get
            Set(ByVal value As Boolean)
                Me("ControlA") = value
            End Set
        End Property

        Public Property ControlB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ControlB")
            End Get
            Set(ByVal value As Boolean)
                Me("ControlB") = value
            End Set
        End Property

        Public Property DocumentedTrucks() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DocumentedTrucks")
            End Get
            Set(ByVal value As Decimal)
                Me("DocumentedTrucks") = value
            End Set
        End Property

        Public Property OrderDate() As Date
            Get
                Return Me.GetValue(Of Date)("OrderDate")
            End Get
            Set(ByVal value As Date)
                Me("OrderDate") = value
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

        Public Property SellPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SellPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("SellPrice") = value
            End Set
        End Property

        Public Property SellType() As Integer
            Get
                Return Me.GetValue(Of Integer)("SellType")
            End Get
            Set(ByVal value As Integer)
                Me("SellType") = value
            End Set
        End Property

        Public Property UnDocumentedTrucks() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("UnDocumentedTrucks")
            End Get
            Set(ByVal value As Decimal)
                Me("UnDocumentedTrucks") = value
            End Set
        End Property

        Public Property SellTime() As Integer
            Get
                Return Me.GetValue(Of Integer)("SellTime")
            End Get
            Set(ByVal value As Integer)
                Me("SellTime") = value
            End Set
        End Property

        Public Function IsControlANull() As Boolean
            Return Me.IsNull("ControlA")
        End Function

        Public Sub SetControlANull()
            Me("ControlA") = Global.System.Convert.DBNull
        End Sub

        Public Function IsControlBNull() As Boolean
            Return Me.IsNull("ControlB")
        End Function

        Public Sub SetControlBNull()
            Me("ControlB") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocumentedTrucksNull() As Boolean
            Return Me.IsNull("DocumentedTrucks")
        End Function

        Public Sub SetDocumentedTrucksNull()
            Me("DocumentedTrucks") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull("OrderDate")
        End Function

        Public Sub SetOrderDateNull()
            Me("OrderDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellPriceNull() As Boolean
            Return Me.IsNull("SellPrice")
        End Function

        Public Sub SetSellPriceNull()
            Me("SellPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellTypeNull() As Boolean
            Return Me.IsNull("SellType")
        End Function

        Public Sub SetSellTypeNull()
            Me("SellType") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUnDocumentedTrucksNull() As Boolean
            Return Me.IsNull("UnDocumentedTrucks")
        End Function

        Public Sub SetUnDocumentedTrucksNull()
            Me("UnDocumentedTrucks") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellTimeNull() As Boolean
            Return Me.IsNull("SellTime")
        End Function

        Public Sub SetSellTimeNull()
            Me("SellTime") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table Usance.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class UsanceDataTable
        Inherits AccDataTable(Of UsanceRow)

        Public Sub New()
            MyBase.New("Usance")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Num", GetType(Integer))
            Me.AddColumn("Value", GetType(Decimal))
            Me.AddColumn("Usance", GetType(Decimal))
            Me.AddColumn("PerDate", GetType(String))
            Me.AddColumn("Sum", GetType(Decimal), Expression:="Value+Usance")
        End Sub

        Public ReadOnly Property NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Num")
            End Get
        End Property

        Public ReadOnly Property ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Value")
            End Get
        End Property

        Public ReadOnly Property UsanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Usance")
            End Get
        End Property

        Public ReadOnly Property PerDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PerDate")
            End Get
        End Property

        Public ReadOnly Property SumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sum")
            End Get
        End Property

        Public Overloads Sub AddUsanceRow(ByVal row As UsanceRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddUsanceRow(ByVal Num As Integer, ByVal Value As Decimal, ByVal Usance As Decimal, ByVal PerDate As String) As UsanceRow
            Return Me.AddRowValues(Num, Value, Usance, PerDate, Nothing)
        End Function

        Public Function NewUsanceRow() As UsanceRow
            Return CType(Me.NewRow, UsanceRow)
        End Function

        Public Sub RemoveUsanceRow(ByVal row As UsanceRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UsanceRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of Usance.
    '''</summary>
    Partial Public Class UsanceRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Num() As Integer
            Get
                Return Me.GetValue(Of Integer)("Num")
            End Get
            Set(ByVal value As Integer)
                Me("Num") = value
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

        Public Property Usance() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Usance")
            End Get
            Set(ByVal value As Decimal)
                Me("Usance") = value
            End Set
        End Property

        Public Property PerDate() As String
            Get
                Return Me.GetValue(Of String)("PerDate")
            End Get
            Set(ByVal value As String)
                Me("PerDate") = value
            End Set
        End Property

        Public Property Sum() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Sum")
            End Get
            Set(ByVal value As Decimal)
                Me("Sum") = value
            End Set
        End Property

        Public Function IsNumNull() As Boolean
            Return Me.IsNull("Num")
        End Function

        Public Sub SetNumNull()
            Me("Num") = Global.System.Convert.DBNull
        End Sub

        Public Function IsValueNull() As Boolean
            Return Me.IsNull("Value")
        End Function

        Public Sub SetValueNull()
            Me("Value") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUsanceNull() As Boolean
            Return Me.IsNull("Usance")
        End Function

        Public Sub SetUsanceNull()
            Me("Usance") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPerDateNull() As Boolean
            Return Me.IsNull("PerDate")
        End Function

        Public Sub SetPerDateNull()
            Me("PerDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSumNull() As Boolean
            Return Me.IsNull("Sum")
        End Function

        Public Sub SetSumNull()
            Me("Sum") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table WareInValues.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class WareInValuesDataTable
        Inherits AccDataTable(Of WareInValuesRow)

        Public Sub New()
            MyBase.New("WareInValues")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("TotalPrice", GetType(Decimal))
        End Sub

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public Overloads Sub AddWareInValuesRow(ByVal row As WareInValuesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddWareInValuesRow(ByVal Request As Decimal, ByVal TotalPrice As Decimal) As WareInValuesRow
            Return Me.AddRowValues(Request, TotalPrice)
        End Function

        Public Function NewWareInValuesRow() As WareInValuesRow
            Return CType(Me.NewRow, WareInValuesRow)
        End Function

        Public Sub RemoveWareInValuesRow(ByVal row As WareInValuesRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WareInValuesRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of WareInValues.
    '''</summary>
    Partial Public Class WareInValuesRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Request() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Request")
            End Get
            Set(ByVal value As Decimal)
                Me("Request") = value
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

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table WareOutValues.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class WareOutValuesDataTable
        Inherits AccDataTable(Of WareOutValuesRow)

        Public Sub New()
            MyBase.New("WareOutValues")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Request", GetType(Decimal))
            Me.AddColumn("TotalPrice", GetType(Decimal))
        End Sub

        Public ReadOnly Property RequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Request")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public Overloads Sub AddWareOutValuesRow(ByVal row As WareOutValuesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddWareOutValuesRow(ByVal Request As Decimal, ByVal TotalPrice As Decimal) As WareOutValuesRow
            Return Me.AddRowValues(Request, TotalPrice)
        End Function

        Public Function NewWareOutValuesRow() As WareOutValuesRow
            Return CType(Me.NewRow, WareOutValuesRow)
        End Function

        Public Sub RemoveWareOutValuesRow(ByVal row As WareOutValuesRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WareOutValuesRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of WareOutValues.
    '''</summary>
    Partial Public Class WareOutValuesRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Request() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Request")
            End Get
            Set(ByVal value As Decimal)
                Me("Request") = value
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

        Public Function IsRequestNull() As Boolean
            Return Me.IsNull("Request")
        End Function

        Public Sub SetRequestNull()
            Me("Request") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table WareTotalBenefit.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class WareTotalBenefitDataTable
        Inherits AccDataTable(Of WareTotalBenefitRow)

        Public Sub New()
            MyBase.New("WareTotalBenefit")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("UnitBenefit", GetType(Decimal), Expression:="SellNetPrice - NetPrice")
            Me.AddColumn("AccRem", GetType(Decimal))
            Me.AddColumn("Code", GetType(String))
            Me.AddColumn("ControlID", GetType(Long))
            Me.AddColumn("DetailID1", GetType(Long))
            Me.AddColumn("DetailID2", GetType(Long))
            Me.AddColumn("Flags", GetType(Integer))
            Me.AddColumn("InCount", GetType(Decimal))
            Me.AddColumn("NetPrice", GetType(Decimal))
            Me.AddColumn("OutCount", GetType(Decimal))
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("SellNetPrice", GetType(Decimal))
            Me.AddColumn("SellTotalPrice", GetType(Decimal))
            Me.AddColumn("Title", GetType(String))
            Me.AddColumn("TitleNoSpace", GetType(String))
            Me.AddColumn("TotalBenefit", GetType(Decimal), Expression:="SellTotalPrice - TotalPrice")
            Me.AddColumn("TotalID", GetType(Long))
            Me.AddColumn("TotalPrice", GetType(Decimal))
        End Sub

        Public ReadOnly Property UnitBenefitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UnitBenefit")
            End Get
        End Property

        Public ReadOnly Property AccRemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("AccRem")
            End Get
        End Property

        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Code")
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

        Public ReadOnly Property FlagsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Flags")
            End Get
        End Property

        Public ReadOnly Property InCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InCount")
            End Get
        End Property

        Public ReadOnly Property NetPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("NetPrice")
            End Get
        End Property

        Public ReadOnly Property OutCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("OutCount")
            End Get
        End Property

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property SellNetPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellNetPrice")
            End Get
        End Property

        Public ReadOnly Property SellTotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("SellTotalPrice")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property TitleNoSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TitleNoSpace")
            End Get
        End Property

        Public ReadOnly Property TotalBenefitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalBenefit")
            End Get
        End Property

        Public ReadOnly Property TotalIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalID")
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TotalPrice")
            End Get
        End Property

        Public Overloads Sub AddWareTotalBenefitRow(ByVal row As WareTotalBenefitRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddWareTotalBenefitRow(ByVal AccRem As Decimal, ByVal Code As String, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Flags As Integer, ByVal InCount As Decimal, ByVal NetPrice As Decimal, ByVal OutCount As Decimal, ByVal Selected As Boolean, ByVal SellNetPrice As Decimal, ByVal SellTotalPrice As Decimal, ByVal Title As String, ByVal TitleNoSpace As String, ByVal TotalID As Long, ByVal TotalPrice As Decimal) As WareTotalBenefitRow
            Return Me.AddRowValues(Nothing, AccRem, Code, ControlID, DetailID1, DetailID2, Flags, InCount, NetPrice, OutCount, Selected, SellNetPrice, SellTotalPrice, Title, TitleNoSpace, Nothing, TotalID, TotalPrice)
        End Function

        Public Function NewWareTotalBenefitRow() As WareTotalBenefitRow
            Return CType(Me.NewRow, WareTotalBenefitRow)
        End Function

        Public Sub RemoveWareTotalBenefitRow(ByVal row As WareTotalBenefitRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WareTotalBenefitRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of WareTotalBenefit.
    '''</summary>
    Partial Public Class WareTotalBenefitRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property UnitBenefit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("UnitBenefit")
            End Get
            Set(ByVal value As Decimal)
                Me("UnitBenefit") = value
            End Set
        End Property

        Public Property AccRem() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("AccRem")
            End Get
            Set(ByVal value As Decimal)
                Me("AccRem") = value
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

        Public Property Flags() As Integer
            Get
                Return Me.GetValue(Of Integer)("Flags")
            End Get
            Set(ByVal value As Integer)
                Me("Flags") = value
            End Set
        End Property

        Public Property InCount() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("InCount")
            End Get
            Set(ByVal value As Decimal)
                Me("InCount") = value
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

        Public Property OutCount() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("OutCount")
            End Get
            Set(ByVal value As Decimal)
                Me("OutCount") = value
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

        Public Property SellNetPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SellNetPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("SellNetPrice") = value
            End Set
        End Property

        Public Property SellTotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SellTotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("SellTotalPrice") = value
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

        Public Property TitleNoSpace() As String
            Get
                Return Me.GetValue(Of String)("TitleNoSpace")
            End Get
            Set(ByVal value As String)
                Me("TitleNoSpace") = value
            End Set
        End Property

        Public Property TotalBenefit() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalBenefit")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalBenefit") = value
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

        Public Property TotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("TotalPrice") = value
            End Set
        End Property

        Public Function IsUnitBenefitNull() As Boolean
            Return Me.IsNull("UnitBenefit")
        End Function

        Public Sub SetUnitBenefitNull()
            Me("UnitBenefit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAccRemNull() As Boolean
            Return Me.IsNull("AccRem")
        End Function

        Public Sub SetAccRemNull()
            Me("AccRem") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodeNull() As Boolean
            Return Me.IsNull("Code")
        End Function

        Public Sub SetCodeNull()
            Me("Code") = Global.System.Convert.DBNull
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

        Public Function IsFlagsNull() As Boolean
            Return Me.IsNull("Flags")
        End Function

        Public Sub SetFlagsNull()
            Me("Flags") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInCountNull() As Boolean
            Return Me.IsNull("InCount")
        End Function

        Public Sub SetInCountNull()
            Me("InCount") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNetPriceNull() As Boolean
            Return Me.IsNull("NetPrice")
        End Function

        Public Sub SetNetPriceNull()
            Me("NetPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOutCountNull() As Boolean
            Return Me.IsNull("OutCount")
        End Function

        Public Sub SetOutCountNull()
            Me("OutCount") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellNetPriceNull() As Boolean
            Return Me.IsNull("SellNetPrice")
        End Function

        Public Sub SetSellNetPriceNull()
            Me("SellNetPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSellTotalPriceNull() As Boolean
            Return Me.IsNull("SellTotalPrice")
        End Function

        Public Sub SetSellTotalPriceNull()
            Me("SellTotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull("Title")
        End Function

        Public Sub SetTitleNull()
            Me("Title") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNoSpaceNull() As Boolean
            Return Me.IsNull("TitleNoSpace")
        End Function

        Public Sub SetTitleNoSpaceNull()
            Me("TitleNoSpace") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalBenefitNull() As Boolean
            Return Me.IsNull("TotalBenefit")
        End Function

        Public Sub SetTotalBenefitNull()
            Me("TotalBenefit") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalIDNull() As Boolean
            Return Me.IsNull("TotalID")
        End Function

        Public Sub SetTotalIDNull()
            Me("TotalID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPriceNull() As Boolean
            Return Me.IsNull("TotalPrice")
        End Function

        Public Sub SetTotalPriceNull()
            Me("TotalPrice") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
