Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet dsTax.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsTax")>  _
Partial Public Class dsTax
    Inherits AccDataSet

    Public Sub New()
        MyBase.New("dsTax")
    End Sub

    Protected Overrides Sub InitClass()
        Me.Tables.Add(New TaxFactorBodyDataTable())
        Me.Tables.Add(New TaxFactorHeaderDataTable())
        Me.Tables.Add(New TaxResultsDataTable())
        Me.Tables.Add(New FactorBodyDataTable())
        Me.Tables.Add(New FactorHeaderDataTable())
        Me.Tables.Add(New ResultsDataTable())
        Me.AddRelation("FK_FactorHeader_FactorBody", "FactorHeader", "ID", "FactorBody", "HeaderID")
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaxFactorBody() As TaxFactorBodyDataTable
        Get
            Return CType(Me.Tables("TaxFactorBody"), TaxFactorBodyDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaxFactorHeader() As TaxFactorHeaderDataTable
        Get
            Return CType(Me.Tables("TaxFactorHeader"), TaxFactorHeaderDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaxResults() As TaxResultsDataTable
        Get
            Return CType(Me.Tables("TaxResults"), TaxResultsDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FactorBody() As FactorBodyDataTable
        Get
            Return CType(Me.Tables("FactorBody"), FactorBodyDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FactorHeader() As FactorHeaderDataTable
        Get
            Return CType(Me.Tables("FactorHeader"), FactorHeaderDataTable)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Results() As ResultsDataTable
        Get
            Return CType(Me.Tables("Results"), ResultsDataTable)
        End Get
    End Property

    '''<summary>
    '''The table TaxFactorBody.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class TaxFactorBodyDataTable
        Inherits AccDataTable(Of TaxFactorBodyRow)

        Public Sub New()
            MyBase.New("TaxFactorBody")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("HeaderLogID", GetType(Long))
            Me.AddColumn("HeaderID", GetType(Long))
            Me.AddColumn("Sstid", GetType(String))
            Me.AddColumn("Sstt", GetType(String))
            Me.AddColumn("Mu", GetType(String))
            Me.AddColumn("Am", GetType(Decimal))
            Me.AddColumn("Fee", GetType(Decimal))
            Me.AddColumn("Cfee", GetType(Decimal))
            Me.AddColumn("Cut", GetType(String))
            Me.AddColumn("Exr", GetType(Decimal))
            Me.AddColumn("Prdis", GetType(Decimal))
            Me.AddColumn("Dis", GetType(Decimal))
            Me.AddColumn("Adis", GetType(Decimal))
            Me.AddColumn("Vra", GetType(Decimal))
            Me.AddColumn("Vam", GetType(Decimal))
            Me.AddColumn("Odt", GetType(String))
            Me.AddColumn("Odr", GetType(Decimal))
            Me.AddColumn("Odam", GetType(Decimal))
            Me.AddColumn("Olt", GetType(String))
            Me.AddColumn("Olr", GetType(Decimal))
            Me.AddColumn("Olam", GetType(Decimal))
            Me.AddColumn("Consfee", GetType(Decimal))
            Me.AddColumn("Spro", GetType(Decimal))
            Me.AddColumn("Bros", GetType(Decimal))
            Me.AddColumn("Tcpbs", GetType(Decimal))
            Me.AddColumn("Cop", GetType(Decimal))
            Me.AddColumn("Vop", GetType(Decimal))
            Me.AddColumn("Bsrn", GetType(String))
            Me.AddColumn("Tsstam", GetType(Decimal))
            Me.AddColumn("Nw", GetType(Decimal))
            Me.AddColumn("Ssrv", GetType(Decimal))
            Me.AddColumn("Sscv", GetType(Decimal))
            Me.AddColumn("InsertDate", GetType(Date))
            Me.AddColumn("Inserter", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property HeaderLogIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HeaderLogID")
            End Get
        End Property

        Public ReadOnly Property HeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HeaderID")
            End Get
        End Property

        Public ReadOnly Property SstidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sstid")
            End Get
        End Property

        Public ReadOnly Property SsttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sstt")
            End Get
        End Property

        Public ReadOnly Property MuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Mu")
            End Get
        End Property

        Public ReadOnly Property AmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Am")
            End Get
        End Property

        Public ReadOnly Property FeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Fee")
            End Get
        End Property

        Public ReadOnly Property CfeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cfee")
            End Get
        End Property

        Public ReadOnly Property CutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cut")
            End Get
        End Property

        Public ReadOnly Property ExrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Exr")
            End Get
        End Property

        Public ReadOnly Property PrdisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Prdis")
            End Get
        End Property

        Public ReadOnly Property DisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Dis")
            End Get
        End Property

        Public ReadOnly Property AdisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Adis")
            End Get
        End Property

        Public ReadOnly Property VraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Vra")
            End Get
        End Property

        Public ReadOnly Property VamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Vam")
            End Get
        End Property

        Public ReadOnly Property OdtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Odt")
            End Get
        End Property

        Public ReadOnly Property OdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Odr")
            End Get
        End Property

        Public ReadOnly Property OdamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Odam")
            End Get
        End Property

        Public ReadOnly Property OltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Olt")
            End Get
        End Property

        Public ReadOnly Property OlrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Olr")
            End Get
        End Property

        Public ReadOnly Property OlamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Olam")
            End Get
        End Property

        Public ReadOnly Property ConsfeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Consfee")
            End Get
        End Property

        Public ReadOnly Property SproColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Spro")
            End Get
        End Property

        Public ReadOnly Property BrosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bros")
            End Get
        End Property

        Public ReadOnly Property TcpbsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tcpbs")
            End Get
        End Property

        Public ReadOnly Property CopColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cop")
            End Get
        End Property

        Public ReadOnly Property VopColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Vop")
            End Get
        End Property

        Public ReadOnly Property BsrnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bsrn")
            End Get
        End Property

        Public ReadOnly Property TsstamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tsstam")
            End Get
        End Property

        Public ReadOnly Property NwColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Nw")
            End Get
        End Property

        Public ReadOnly Property SsrvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Ssrv")
            End Get
        End Property

        Public ReadOnly Property SscvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sscv")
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

        Public Overloads Sub AddTaxFactorBodyRow(ByVal row As TaxFactorBodyRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddTaxFactorBodyRow(ByVal HeaderLogID As Long, ByVal HeaderID As Long, ByVal Sstid As String, ByVal Sstt As String, ByVal Mu As String, ByVal Am As Decimal, ByVal Fee As Decimal, ByVal Cfee As Decimal, ByVal Cut As String, ByVal Exr As Decimal, ByVal Prdis As Decimal, ByVal Dis As Decimal, ByVal Adis As Decimal, ByVal Vra As Decimal, ByVal Vam As Decimal, ByVal Odt As String, ByVal Odr As Decimal, ByVal Odam As Decimal, ByVal Olt As String, ByVal Olr As Decimal, ByVal Olam As Decimal, ByVal Consfee As Decimal, ByVal Spro As Decimal, ByVal Bros As Decimal, ByVal Tcpbs As Decimal, ByVal Cop As Decimal, ByVal Vop As Decimal, ByVal Bsrn As String, ByVal Tsstam As Decimal, ByVal Nw As Decimal, ByVal Ssrv As Decimal, ByVal Sscv As Decimal, ByVal InsertDate As Date, ByVal Inserter As Long) As TaxFactorBodyRow
            Return Me.AddRowValues(Nothing, HeaderLogID, HeaderID, Sstid, Sstt, Mu, Am, Fee, Cfee, Cut, Exr, Prdis, Dis, Adis, Vra, Vam, Odt, Odr, Odam, Olt, Olr, Olam, Consfee, Spro, Bros, Tcpbs, Cop, Vop, Bsrn, Tsstam, Nw, Ssrv, Sscv, InsertDate, Inserter)
        End Function

        Public Function FindByID(ByVal ID As Long) As TaxFactorBodyRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewTaxFactorBodyRow() As TaxFactorBodyRow
            Return CType(Me.NewRow, TaxFactorBodyRow)
        End Function

        Public Sub RemoveTaxFactorBodyRow(ByVal row As TaxFactorBodyRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TaxFactorBodyRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of TaxFactorBody.
    '''</summary>
    Partial Public Class TaxFactorBodyRow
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

        Public Property HeaderLogID() As Long
            Get
                Return Me.GetValue(Of Long)("HeaderLogID")
            End Get
            Set(ByVal value As Long)
                Me("HeaderLogID") = value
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

        Public Property Sstid() As String
            Get
                Return Me.GetValue(Of String)("Sstid")
            End Get
            Set(ByVal value As String)
                Me("Sstid") = value
            End Set
        End Property

        Public Property Sstt() As String
            Get
                Return Me.GetValue(Of String)("Sstt")
            End Get
            Set(ByVal value As String)
                Me("Sstt") = value
            End Set
        End Property

        Public Property Mu() As String
            Get
                Return Me.GetValue(Of String)("Mu")
            End Get
            Set(ByVal value As String)
                Me("Mu") = value
            End Set
        End Property

        Public Property Am() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Am")
            End Get
            Set(ByVal value As Decimal)
                Me("Am") = value
            End Set
        End Property

        Public Property Fee() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Fee")
            End Get
            Set(ByVal value As Decimal)
                Me("Fee") = value
            End Set
        End Property

        Public Property Cfee() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Cfee")
            End Get
            Set(ByVal value As Decimal)
                Me("Cfee") = value
            End Set
        End Property

        Public Property Cut() As String
            Get
                Return Me.GetValue(Of String)("Cut")
            End Get
            Set(ByVal value As String)
                Me("Cut") = value
            End Set
        End Property

        Public Property Exr() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Exr")
            End Get
            Set(ByVal value As Decimal)
                Me("Exr") = value
            End Set
        End Property

        Public Property Prdis() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Prdis")
            End Get
            Set(ByVal value As Decimal)
                Me("Prdis") = value
            End Set
        End Property

        Public Property Dis() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Dis")
            End Get
            Set(ByVal value As Decimal)
                Me("Dis") = value
            End Set
        End Property

        Public Property Adis() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Adis")
            End Get
            Set(ByVal value As Decimal)
                Me("Adis") = value
            End Set
        End Property

        Public Property Vra() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Vra")
            End Get
            Set(ByVal value As Decimal)
                Me("Vra") = value
            End Set
        End Property

        Public Property Vam() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Vam")
            End Get
            Set(ByVal value As Decimal)
                Me("Vam") = value
            End Set
        End Property

        Public Property Odt() As String
            Get
                Return Me.GetValue(Of String)("Odt")
            End Get
            Set(ByVal value As String)
                Me("Odt") = value
            End Set
        End Property

        Public Property Odr() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Odr")
            End Get
            Set(ByVal value As Decimal)
                Me("Odr") = value
            End Set
        End Property

        Public Property Odam() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Odam")
            End Get
            Set(ByVal value As Decimal)
                Me("Odam") = value
            End Set
        End Property

        Public Property Olt() As String
            Get
                Return Me.GetValue(Of String)("Olt")
            End Get
            Set(ByVal value As String)
                Me("Olt") = value
            End Set
        End Property

        Public Property Olr() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Olr")
            End Get
            Set(ByVal value As Decimal)
                Me("Olr") = value
            End Set
        End Property

        Public Property Olam() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Olam")
            End Get
            Set(ByVal value As Decimal)
                Me("Olam") = value
            End Set
        End Property

        Public Property Consfee() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Consfee")
            End Get
            Set(ByVal value As Decimal)
                Me("Consfee") = value
            End Set
        End Property

        Public Property Spro() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Spro")
            End Get
            Set(ByVal value As Decimal)
                Me("Spro") = value
            End Set
        End Property

        Public Property Bros() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Bros")
            End Get
            Set(ByVal value As Decimal)
                Me("Bros") = value
            End Set
        End Property

        Public Property Tcpbs() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tcpbs")
            End Get
            Set(ByVal value As Decimal)
                Me("Tcpbs") = value
            End Set
        End Property

        Public Property Cop() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Cop")
            End Get
            Set(ByVal value As Decimal)
                Me("Cop") = value
            End Set
        End Property

        Public Property Vop() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Vop")
            End Get
            Set(ByVal value As Decimal)
                Me("Vop") = value
            End Set
        End Property

        Public Property Bsrn() As String
            Get
                Return Me.GetValue(Of String)("Bsrn")
            End Get
            Set(ByVal value As String)
                Me("Bsrn") = value
            End Set
        End Property

        Public Property Tsstam() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tsstam")
            End Get
            Set(ByVal value As Decimal)
                Me("Tsstam") = value
            End Set
        End Property

        Public Property Nw() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Nw")
            End Get
            Set(ByVal value As Decimal)
                Me("Nw") = value
            End Set
        End Property

        Public Property Ssrv() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Ssrv")
            End Get
            Set(ByVal value As Decimal)
                Me("Ssrv") = value
            End Set
        End Property

        Public Property Sscv() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Sscv")
            End Get
            Set(ByVal value As Decimal)
                Me("Sscv") = value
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

        Public Property Inserter() As Long
            Get
                Return Me.GetValue(Of Long)("Inserter")
            End Get
            Set(ByVal value As Long)
                Me("Inserter") = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHeaderLogIDNull() As Boolean
            Return Me.IsNull("HeaderLogID")
        End Function

        Public Sub SetHeaderLogIDNull()
            Me("HeaderLogID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHeaderIDNull() As Boolean
            Return Me.IsNull("HeaderID")
        End Function

        Public Sub SetHeaderIDNull()
            Me("HeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSstidNull() As Boolean
            Return Me.IsNull("Sstid")
        End Function

        Public Sub SetSstidNull()
            Me("Sstid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSsttNull() As Boolean
            Return Me.IsNull("Sstt")
        End Function

        Public Sub SetSsttNull()
            Me("Sstt") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMuNull() As Boolean
            Return Me.IsNull("Mu")
        End Function

        Public Sub SetMuNull()
            Me("Mu") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAmNull() As Boolean
            Return Me.IsNull("Am")
        End Function

        Public Sub SetAmNull()
            Me("Am") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFeeNull() As Boolean
            Return Me.IsNull("Fee")
        End Function

        Public Sub SetFeeNull()
            Me("Fee") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCfeeNull() As Boolean
            Return Me.IsNull("Cfee")
        End Function

        Public Sub SetCfeeNull()
            Me("Cfee") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCutNull() As Boolean
            Return Me.IsNull("Cut")
        End Function

        Public Sub SetCutNull()
            Me("Cut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsExrNull() As Boolean
            Return Me.IsNull("Exr")
        End Function

        Public Sub SetExrNull()
            Me("Exr") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrdisNull() As Boolean
            Return Me.IsNull("Prdis")
        End Function

        Public Sub SetPrdisNull()
            Me("Prdis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDisNull() As Boolean
            Return Me.IsNull("Dis")
        End Function

        Public Sub SetDisNull()
            Me("Dis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAdisNull() As Boolean
            Return Me.IsNull("Adis")
        End Function

        Public Sub SetAdisNull()
            Me("Adis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVraNull() As Boolean
            Return Me.IsNull("Vra")
        End Function

        Public Sub SetVraNull()
            Me("Vra") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVamNull() As Boolean
            Return Me.IsNull("Vam")
        End Function

        Public Sub SetVamNull()
            Me("Vam") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOdtNull() As Boolean
            Return Me.IsNull("Odt")
        End Function

        Public Sub SetOdtNull()
            Me("Odt") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOdrNull() As Boolean
            Return Me.IsNull("Odr")
        End Function

        Public Sub SetOdrNull()
            Me("Odr") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOdamNull() As Boolean
            Return Me.IsNull("Odam")
        End Function

        Public Sub SetOdamNull()
            Me("Odam") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOltNull() As Boolean
            Return Me.IsNull("Olt")
        End Function

        Public Sub SetOltNull()
            Me("Olt") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOlrNull() As Boolean
            Return Me.IsNull("Olr")
        End Function

        Public Sub SetOlrNull()
            Me("Olr") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOlamNull() As Boolean
            Return Me.IsNull("Olam")
        End Function

        Public Sub SetOlamNull()
            Me("Olam") = Global.System.Convert.DBNull
        End Sub

        Public Function IsConsfeeNull() As Boolean
            Return Me.IsNull("Consfee")
        End Function

        Public Sub SetConsfeeNull()
            Me("Consfee") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSproNull() As Boolean
            Return Me.IsNull("Spro")
        End Function

        Public Sub SetSproNull()
            Me("Spro") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBrosNull() As Boolean
            Return Me.IsNull("Bros")
        End Function

        Public Sub SetBrosNull()
            Me("Bros") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTcpbsNull() As Boolean
            Return Me.IsNull("Tcpbs")
        End Function

        Public Sub SetTcpbsNull()
            Me("Tcpbs") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCopNull() As Boolean
            Return Me.IsNull("Cop")
        End Function

        Public Sub SetCopNull()
            Me("Cop") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVopNull() As Boolean
            Return Me.IsNull("Vop")
        End Function

        Public Sub SetVopNull()
            Me("Vop") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBsrnNull() As Boolean
            Return Me.IsNull("Bsrn")
        End Function

        Public Sub SetBsrnNull()
            Me("Bsrn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTsstamNull() As Boolean
            Return Me.IsNull("Tsstam")
        End Function

        Public Sub SetTsstamNull()
            Me("Tsstam") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNwNull() As Boolean
            Return Me.IsNull("Nw")
        End Function

        Public Sub SetNwNull()
            Me("Nw") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSsrvNull() As Boolean
            Return Me.IsNull("Ssrv")
        End Function

        Public Sub SetSsrvNull()
            Me("Ssrv") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSscvNull() As Boolean
            Return Me.IsNull("Sscv")
        End Function

        Public Sub SetSscvNull()
            Me("Sscv") = Global.System.Convert.DBNull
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
    '''The table TaxFactorHeader.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class TaxFactorHeaderDataTable
        Inherits AccDataTable(Of TaxFactorHeaderRow)

        Public Sub New()
            MyBase.New("TaxFactorHeader")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("LogID", GetType(Long), Identity:=True)
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("UserNumber", GetType(Integer))
            Me.AddColumn("Taxid", GetType(String))
            Me.AddColumn("Date", GetType(Date))
            Me.AddColumn("DatePer", GetType(String))
            Me.AddColumn("Indatim", GetType(Long))
            Me.AddColumn("CreateDate", GetType(Date))
            Me.AddColumn("CreateDatePer", GetType(String))
            Me.AddColumn("Indati2m", GetType(Long))
            Me.AddColumn("Inty", GetType(Integer))
            Me.AddColumn("Inno", GetType(String))
            Me.AddColumn("Irtaxid", GetType(String))
            Me.AddColumn("Inp", GetType(Integer))
            Me.AddColumn("Ins", GetType(Integer))
            Me.AddColumn("Tins", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("Tob", GetType(Integer))
            Me.AddColumn("Bid", GetType(String))
            Me.AddColumn("Tinb", GetType(String))
            Me.AddColumn("Sbc", GetType(String))
            Me.AddColumn("Bpc", GetType(String))
            Me.AddColumn("Bbc", GetType(String))
            Me.AddColumn("Ft", GetType(Integer))
            Me.AddColumn("Bpn", GetType(String))
            Me.AddColumn("Scln", GetType(String))
            Me.AddColumn("Scc", GetType(String))
            Me.AddColumn("Crn", GetType(String))
            Me.AddColumn("Billid", GetType(String))
            Me.AddColumn("PersonTitle", GetType(String))
            Me.AddColumn("TprdisTotalPrice", GetType(Decimal))
            Me.AddColumn("TdisDiscont", GetType(Decimal))
            Me.AddColumn("Tadis", GetType(Decimal))
            Me.AddColumn("TvamMaliatAfzodeh", GetType(Decimal))
            Me.AddColumn("TodamSayerMaliat", GetType(Decimal))
            Me.AddColumn("TbillPaid", GetType(Decimal))
            Me.AddColumn("Setm", GetType(Integer))
            Me.AddColumn("CapNaghdi", GetType(Decimal))
            Me.AddColumn("InspNesieh", GetType(Decimal))
            Me.AddColumn("TvopPaiedTax", GetType(Decimal))
            Me.AddColumn("Tax17", GetType(Decimal))
            Me.AddColumn("Cdcn", GetType(String))
            Me.AddColumn("Cdcd", GetType(Integer))
            Me.AddColumn("Tonw", GetType(Decimal))
            Me.AddColumn("Torv", GetType(Decimal))
            Me.AddColumn("Tocv", GetType(Decimal))
            Me.AddColumn("UID", GetType(Global.System.Guid))
            Me.AddColumn("ReferenceNumber", GetType(Global.System.Guid))
            Me.AddColumn("InsertDate", GetType(Date))
            Me.AddColumn("Inserter", GetType(Long))
            Me.SetKey("LogID")
        End Sub

        Public ReadOnly Property LogIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("LogID")
            End Get
        End Property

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

        Public ReadOnly Property TaxidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Taxid")
            End Get
        End Property

        Public ReadOnly Property _DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Date")
            End Get
        End Property

        Public ReadOnly Property DatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DatePer")
            End Get
        End Property

        Public ReadOnly Property IndatimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Indatim")
            End Get
        End Property

        Public ReadOnly Property CreateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreateDate")
            End Get
        End Property

        Public ReadOnly Property CreateDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreateDatePer")
            End Get
        End Property

        Public ReadOnly Property Indati2mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Indati2m")
            End Get
        End Property

        Public ReadOnly Property IntyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inty")
            End Get
        End Property

        Public ReadOnly Property InnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inno")
            End Get
        End Property

        Public ReadOnly Property IrtaxidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Irtaxid")
            End Get
        End Property

        Public ReadOnly Property InpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inp")
            End Get
        End Property

        Public ReadOnly Property InsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Ins")
            End Get
        End Property

        Public ReadOnly Property TinsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tins")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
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

        Public ReadOnly Property TobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tob")
            End Get
        End Property

        Public ReadOnly Property BidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bid")
            End Get
        End Property

        Public ReadOnly Property TinbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tinb")
            End Get
        End Property

        Public ReadOnly Property SbcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sbc")
            End Get
        End Property

        Public ReadOnly Property BpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bpc")
            End Get
        End Property

        Public ReadOnly Property BbcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bbc")
            End Get
        End Property

        Public ReadOnly Property FtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Ft")
            End Get
        End Property

        Public ReadOnly Property BpnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bpn")
            End Get
        End Property

        Public ReadOnly Property SclnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Scln")
            End Get
        End Property

        Public ReadOnly Property SccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Scc")
            End Get
        End Property

        Public ReadOnly Property CrnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Crn")
            End Get
        End Property

        Public ReadOnly Property BillidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Billid")
            End Get
        End Property

        Public ReadOnly Property PersonTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTitle")
            End Get
        End Property

        Public ReadOnly Property TprdisTotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TprdisTotalPrice")
            End Get
        End Property

        Public ReadOnly Property TdisDiscontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TdisDiscont")
            End Get
        End Property

        Public ReadOnly Property TadisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tadis")
            End Get
        End Property

        Public ReadOnly Property TvamMaliatAfzodehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TvamMaliatAfzodeh")
            End Get
        End Property

        Public ReadOnly Property TodamSayerMaliatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TodamSayerMaliat")
            End Get
        End Property

        Public ReadOnly Property TbillPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TbillPaid")
            End Get
        End Property

        Public ReadOnly Property SetmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Setm")
            End Get
        End Property

        Public ReadOnly Property CapNaghdiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CapNaghdi")
            End Get
        End Property

        Public ReadOnly Property InspNesiehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InspNesieh")
            End Get
        End Property

        Public ReadOnly Property TvopPaiedTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TvopPaiedTax")
            End Get
        End Property

        Public ReadOnly Property Tax17Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tax17")
            End Get
        End Property

        Public ReadOnly Property CdcnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cdcn")
            End Get
        End Property

        Public ReadOnly Property CdcdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cdcd")
            End Get
        End Property

        Public ReadOnly Property TonwColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tonw")
            End Get
        End Property

        Public ReadOnly Property TorvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Torv")
            End Get
        End Property

        Public ReadOnly Property TocvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tocv")
            End Get
        End Property

        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UID")
            End Get
        End Property

        Public ReadOnly Property ReferenceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReferenceNumber")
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

        Public Overloads Sub AddTaxFactorHeaderRow(ByVal row As TaxFactorHeaderRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddTaxFactorHeaderRow(ByVal ID As Long, ByVal Number As Integer, ByVal UserNumber As Integer, ByVal Taxid As String, ByVal _Date As Date, ByVal DatePer As String, ByVal Indatim As Long, ByVal CreateDate As Date, ByVal CreateDatePer As String, ByVal Indati2m As Long, ByVal Inty As Integer, ByVal Inno As String, ByVal Irtaxid As String, ByVal Inp As Integer, ByVal Ins As Integer, ByVal Tins As String, ByVal Description As String, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal Tob As Integer, ByVal Bid As String, ByVal Tinb As String, ByVal Sbc As String, ByVal Bpc As String, ByVal Bbc As String, ByVal Ft As Integer, ByVal Bpn As String, ByVal Scln As String, ByVal Scc As String, ByVal Crn As String, ByVal Billid As String, ByVal PersonTitle As String, ByVal TprdisTotalPrice As Decimal, ByVal TdisDiscont As Decimal, ByVal Tadis As Decimal, ByVal TvamMaliatAfzodeh As Decimal, ByVal TodamSayerMaliat As Decimal, ByVal TbillPaid As Decimal, ByVal Setm As Integer, ByVal CapNaghdi As Decimal, ByVal InspNesieh As Decimal, ByVal TvopPaiedTax As Decimal, ByVal Tax17 As Decimal, ByVal Cdcn As String, ByVal Cdcd As Integer, ByVal Tonw As Decimal, ByVal Torv As Decimal, ByVal Tocv As Decimal, ByVal UID As Global.System.Guid, ByVal ReferenceNumber As Global.System.Guid, ByVal InsertDate As Date, ByVal Inserter As Long) As TaxFactorHeaderRow
            Return Me.AddRowValues(Nothing, ID, Number, UserNumber, Taxid, _Date, DatePer, Indatim, CreateDate, CreateDatePer, Indati2m, Inty, Inno, Irtaxid, Inp, Ins, Tins, Description, UpdateDate, Updater, Tob, Bid, Tinb, Sbc, Bpc, Bbc, Ft, Bpn, Scln, Scc, Crn, Billid, PersonTitle, TprdisTotalPrice, TdisDiscont, Tadis, TvamMaliatAfzodeh, TodamSayerMaliat, TbillPaid, Setm, CapNaghdi, InspNesieh, TvopPaiedTax, Tax17, Cdcn, Cdcd, Tonw, Torv, Tocv, UID, ReferenceNumber, InsertDate, Inserter)
        End Function

        Public Function FindByLogID(ByVal LogID As Long) As TaxFactorHeaderRow
            Return Me.FindRow(LogID)
        End Function

        Public Function NewTaxFactorHeaderRow() As TaxFactorHeaderRow
            Return CType(Me.NewRow, TaxFactorHeaderRow)
        End Function

        Public Sub RemoveTaxFactorHeaderRow(ByVal row As TaxFactorHeaderRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TaxFactorHeaderRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of TaxFactorHeader.
    '''</summary>
    Partial Public Class TaxFactorHeaderRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property LogID() As Long
            Get
                Return Me.GetValue(Of Long)("LogID")
            End Get
            Set(ByVal value As Long)
                Me("LogID") = value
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

        Public Property Taxid() As String
            Get
                Return Me.GetValue(Of String)("Taxid")
            End Get
            Set(ByVal value As String)
                Me("Taxid") = value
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

        Public Property DatePer() As String
            Get
                Return Me.GetValue(Of String)("DatePer")
            End Get
            Set(ByVal value As String)
                Me("DatePer") = value
            End Set
        End Property

        Public Property Indatim() As Long
            Get
                Return Me.GetValue(Of Long)("Indatim")
            End Get
            Set(ByVal value As Long)
                Me("Indatim") = value
            End Set
        End Property

        Public Property CreateDate() As Date
            Get
                Return Me.GetValue(Of Date)("CreateDate")
            End Get
            Set(ByVal value As Date)
                Me("CreateDate") = value
            End Set
        End Property

        Public Property CreateDatePer() As String
            Get
                Return Me.GetValue(Of String)("CreateDatePer")
            End Get
            Set(ByVal value As String)
                Me("CreateDatePer") = value
            End Set
        End Property

        Public Property Indati2m() As Long
            Get
                Return Me.GetValue(Of Long)("Indati2m")
            End Get
            Set(ByVal value As Long)
                Me("Indati2m") = value
            End Set
        End Property

        Public Property Inty() As Integer
            Get
                Return Me.GetValue(Of Integer)("Inty")
            End Get
            Set(ByVal value As Integer)
                Me("Inty") = value
            End Set
        End Property

        Public Property Inno() As String
            Get
                Return Me.GetValue(Of String)("Inno")
            End Get
            Set(ByVal value As String)
                Me("Inno") = value
            End Set
        End Property

        Public Property Irtaxid() As String
            Get
                Return Me.GetValue(Of String)("Irtaxid")
            End Get
            Set(ByVal value As String)
                Me("Irtaxid") = value
            End Set
        End Property

        Public Property Inp() As Integer
            Get
                Return Me.GetValue(Of Integer)("Inp")
            End Get
            Set(ByVal value As Integer)
                Me("Inp") = value
            End Set
        End Property

        Public Property Ins() As Integer
            Get
                Return Me.GetValue(Of Integer)("Ins")
            End Get
            Set(ByVal value As Integer)
                Me("Ins") = value
            End Set
        End Property

        Public Property Tins() As String
            Get
                Return Me.GetValue(Of String)("Tins")
            End Get
            Set(ByVal value As String)
                Me("Tins") = value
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

        Public Property Tob() As Integer
            Get
                Return Me.GetValue(Of Integer)("Tob")
            End Get
            Set(ByVal value As Integer)
                Me("Tob") = value
            End Set
        End Property

        Public Property Bid() As String
            Get
                Return Me.GetValue(Of String)("Bid")
            End Get
            Set(ByVal value As String)
                Me("Bid") = value
            End Set
        End Property

        Public Property Tinb() As String
            Get
                Return Me.GetValue(Of String)("Tinb")
            End Get
            Set(ByVal value As String)
                Me("Tinb") = value
            End Set
        End Property

        Public Property Sbc() As String
            Get
                Return Me.GetValue(Of String)("Sbc")
            End Get
            Set(ByVal value As String)
                Me("Sbc") = value
            End Set
        End Property

        Public Property Bpc() As String
            Get
                Return Me.GetValue(Of String)("Bpc")
            End Get
            Set(ByVal value As String)
                Me("Bpc") = value
            End Set
        End Property

        Public Property Bbc() As String
            Get
                Return Me.GetValue(Of String)("Bbc")
            End Get
            Set(ByVal value As String)
                Me("Bbc") = value
            End Set
        End Property

        Public Property Ft() As Integer
            Get
                Return Me.GetValue(Of Integer)("Ft")
            End Get
            Set(ByVal value As Integer)
                Me("Ft") = value
            End Set
        End Property

        Public Property Bpn() As String
            Get
                Return Me.GetValue(Of String)("Bpn")
            End Get
            Set(ByVal value As String)
                Me("Bpn") = value
            End Set
        End Property

        Public Property Scln() As String
            Get
                Return Me.GetValue(Of String)("Scln")
            End Get
            Set(ByVal value As String)
                Me("Scln") = value
            End Set
        End Property

        Public Property Scc() As String
            Get
                Return Me.GetValue(Of String)("Scc")
            End Get
            Set(ByVal value As String)
                Me("Scc") = value
            End Set
        End Property

        Public Property Crn() As String
            Get
                Return Me.GetValue(Of String)("Crn")
            End Get
            Set(ByVal value As String)
                Me("Crn") = value
            End Set
        End Property

        Public Property Billid() As String
            Get
                Return Me.GetValue(Of String)("Billid")
            End Get
            Set(ByVal value As String)
                Me("Billid") = value
            End Set
        End Property

        Public Property PersonTitle() As String
            Get
                Return Me.GetValue(Of String)("PersonTitle")
            End Get
            Set(ByVal value As String)
                Me("PersonTitle") = value
            End Set
        End Property

        Public Property TprdisTotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TprdisTotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("TprdisTotalPrice") = value
            End Set
        End Property

        Public Property TdisDiscont() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TdisDiscont")
            End Get
            Set(ByVal value As Decimal)
                Me("TdisDiscont") = value
            End Set
        End Property

        Public Property Tadis() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tadis")
            End Get
            Set(ByVal value As Decimal)
                Me("Tadis") = value
            End Set
        End Property

        Public Property TvamMaliatAfzodeh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TvamMaliatAfzodeh")
            End Get
            Set(ByVal value As Decimal)
                Me("TvamMaliatAfzodeh") = value
            End Set
        End Property

        Public Property TodamSayerMaliat() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TodamSayerMaliat")
            End Get
            Set(ByVal value As Decimal)
                Me("TodamSayerMaliat") = value
            End Set
        End Property

        Public Property TbillPaid() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TbillPaid")
            End Get
            Set(ByVal value As Decimal)
                Me("TbillPaid") = value
            End Set
        End Property

        Public Property Setm() As Integer
            Get
                Return Me.GetValue(Of Integer)("Setm")
            End Get
            Set(ByVal value As Integer)
                Me("Setm") = value
            End Set
        End Property

        Public Property CapNaghdi() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("CapNaghdi")
            End Get
            Set(ByVal value As Decimal)
                Me("CapNaghdi") = value
            End Set
        End Property

        Public Property InspNesieh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("InspNesieh")
            End Get
            Set(ByVal value As Decimal)
                Me("InspNesieh") = value
            End Set
        End Property

        Public Property TvopPaiedTax() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TvopPaiedTax")
            End Get
            Set(ByVal value As Decimal)
                Me("TvopPaiedTax") = value
            End Set
        End Property

        Public Property Tax17() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tax17")
            End Get
            Set(ByVal value As Decimal)
                Me("Tax17") = value
            End Set
        End Property

        Public Property Cdcn() As String
            Get
                Return Me.GetValue(Of String)("Cdcn")
            End Get
            Set(ByVal value As String)
                Me("Cdcn") = value
            End Set
        End Property

        Public Property Cdcd() As Integer
            Get
                Return Me.GetValue(Of Integer)("Cdcd")
            End Get
            Set(ByVal value As Integer)
                Me("Cdcd") = value
            End Set
        End Property

        Public Property Tonw() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tonw")
            End Get
            Set(ByVal value As Decimal)
                Me("Tonw") = value
            End Set
        End Property

        Public Property Torv() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Torv")
            End Get
            Set(ByVal value As Decimal)
                Me("Torv") = value
            End Set
        End Property

        Public Property Tocv() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tocv")
            End Get
            Set(ByVal value As Decimal)
                Me("Tocv") = value
            End Set
        End Property

        Public Property UID() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("UID")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("UID") = value
            End Set
        End Property

        Public Property ReferenceNumber() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("ReferenceNumber")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("ReferenceNumber") = value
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

        Public Property Inserter() As Long
            Get
                Return Me.GetValue(Of Long)("Inserter")
            End Get
            Set(ByVal value As Long)
                Me("Inserter") = value
            End Set
        End Property

        Public Function IsLogIDNull() As Boolean
            Return Me.IsNull("LogID")
        End Function

        Public Sub SetLogIDNull()
            Me("LogID") = Global.System.Convert.DBNull
        End Sub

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

        Public Function IsTaxidNull() As Boolean
            Return Me.IsNull("Taxid")
        End Function

        Public Sub SetTaxidNull()
            Me("Taxid") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_DateNull() As Boolean
            Return Me.IsNull("Date")
        End Function

        Public Sub Set_DateNull()
            Me("Date") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDatePerNull() As Boolean
            Return Me.IsNull("DatePer")
        End Function

        Public Sub SetDatePerNull()
            Me("DatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndatimNull() As Boolean
            Return Me.IsNull("Indatim")
        End Function

        Public Sub SetIndatimNull()
            Me("Indatim") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreateDateNull() As Boolean
            Return Me.IsNull("CreateDate")
        End Function

        Public Sub SetCreateDateNull()
            Me("CreateDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreateDatePerNull() As Boolean
            Return Me.IsNull("CreateDatePer")
        End Function

        Public Sub SetCreateDatePerNull()
            Me("CreateDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndati2mNull() As Boolean
            Return Me.IsNull("Indati2m")
        End Function

        Public Sub SetIndati2mNull()
            Me("Indati2m") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIntyNull() As Boolean
            Return Me.IsNull("Inty")
        End Function

        Public Sub SetIntyNull()
            Me("Inty") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInnoNull() As Boolean
            Return Me.IsNull("Inno")
        End Function

        Public Sub SetInnoNull()
            Me("Inno") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIrtaxidNull() As Boolean
            Return Me.IsNull("Irtaxid")
        End Function

        Public Sub SetIrtaxidNull()
            Me("Irtaxid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInpNull() As Boolean
            Return Me.IsNull("Inp")
        End Function

        Public Sub SetInpNull()
            Me("Inp") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInsNull() As Boolean
            Return Me.IsNull("Ins")
        End Function

        Public Sub SetInsNull()
            Me("Ins") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTinsNull() As Boolean
            Return Me.IsNull("Tins")
        End Function

        Public Sub SetTinsNull()
            Me("Tins") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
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

        Public Function IsTobNull() As Boolean
            Return Me.IsNull("Tob")
        End Function

        Public Sub SetTobNull()
            Me("Tob") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBidNull() As Boolean
            Return Me.IsNull("Bid")
        End Function

        Public Sub SetBidNull()
            Me("Bid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTinbNull() As Boolean
            Return Me.IsNull("Tinb")
        End Function

        Public Sub SetTinbNull()
            Me("Tinb") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSbcNull() As Boolean
            Return Me.IsNull("Sbc")
        End Function

        Public Sub SetSbcNull()
            Me("Sbc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBpcNull() As Boolean
            Return Me.IsNull("Bpc")
        End Function

        Public Sub SetBpcNull()
            Me("Bpc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBbcNull() As Boolean
            Return Me.IsNull("Bbc")
        End Function

        Public Sub SetBbcNull()
            Me("Bbc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFtNull() As Boolean
            Return Me.IsNull("Ft")
        End Function

        Public Sub SetFtNull()
            Me("Ft") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBpnNull() As Boolean
            Return Me.IsNull("Bpn")
        End Function

        Public Sub SetBpnNull()
            Me("Bpn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSclnNull() As Boolean
            Return Me.IsNull("Scln")
        End Function

        Public Sub SetSclnNull()
            Me("Scln") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSccNull() As Boolean
            Return Me.IsNull("Scc")
        End Function

        Public Sub SetSccNull()
            Me("Scc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCrnNull() As Boolean
            Return Me.IsNull("Crn")
        End Function

        Public Sub SetCrnNull()
            Me("Crn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillidNull() As Boolean
            Return Me.IsNull("Billid")
        End Function

        Public Sub SetBillidNull()
            Me("Billid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonTitleNull() As Boolean
            Return Me.IsNull("PersonTitle")
        End Function

        Public Sub SetPersonTitleNull()
            Me("PersonTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTprdisTotalPriceNull() As Boolean
            Return Me.IsNull("TprdisTotalPrice")
        End Function

        Public Sub SetTprdisTotalPriceNull()
            Me("TprdisTotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTdisDiscontNull() As Boolean
            Return Me.IsNull("TdisDiscont")
        End Function

        Public Sub SetTdisDiscontNull()
            Me("TdisDiscont") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTadisNull() As Boolean
            Return Me.IsNull("Tadis")
        End Function

        Public Sub SetTadisNull()
            Me("Tadis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTvamMaliatAfzodehNull() As Boolean
            Return Me.IsNull("TvamMaliatAfzodeh")
        End Function

        Public Sub SetTvamMaliatAfzodehNull()
            Me("TvamMaliatAfzodeh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTodamSayerMaliatNull() As Boolean
            Return Me.IsNull("TodamSayerMaliat")
        End Function

        Public Sub SetTodamSayerMaliatNull()
            Me("TodamSayerMaliat") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTbillPaidNull() As Boolean
            Return Me.IsNull("TbillPaid")
        End Function

        Public Sub SetTbillPaidNull()
            Me("TbillPaid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSetmNull() As Boolean
            Return Me.IsNull("Setm")
        End Function

        Public Sub SetSetmNull()
            Me("Setm") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCapNaghdiNull() As Boolean
            Return Me.IsNull("CapNaghdi")
        End Function

        Public Sub SetCapNaghdiNull()
            Me("CapNaghdi") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInspNesiehNull() As Boolean
            Return Me.IsNull("InspNesieh")
        End Function

        Public Sub SetInspNesiehNull()
            Me("InspNesieh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTvopPaiedTaxNull() As Boolean
            Return Me.IsNull("TvopPaiedTax")
        End Function

        Public Sub SetTvopPaiedTaxNull()
            Me("TvopPaiedTax") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTax17Null() As Boolean
            Return Me.IsNull("Tax17")
        End Function

        Public Sub SetTax17Null()
            Me("Tax17") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCdcnNull() As Boolean
            Return Me.IsNull("Cdcn")
        End Function

        Public Sub SetCdcnNull()
            Me("Cdcn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCdcdNull() As Boolean
            Return Me.IsNull("Cdcd")
        End Function

        Public Sub SetCdcdNull()
            Me("Cdcd") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTonwNull() As Boolean
            Return Me.IsNull("Tonw")
        End Function

        Public Sub SetTonwNull()
            Me("Tonw") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTorvNull() As Boolean
            Return Me.IsNull("Torv")
        End Function

        Public Sub SetTorvNull()
            Me("Torv") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTocvNull() As Boolean
            Return Me.IsNull("Tocv")
        End Function

        Public Sub SetTocvNull()
            Me("Tocv") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUIDNull() As Boolean
            Return Me.IsNull("UID")
        End Function

        Public Sub SetUIDNull()
            Me("UID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferenceNumberNull() As Boolean
            Return Me.IsNull("ReferenceNumber")
        End Function

        Public Sub SetReferenceNumberNull()
            Me("ReferenceNumber") = Global.System.Convert.DBNull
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
    '''The table TaxResults.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class TaxResultsDataTable
        Inherits AccDataTable(Of TaxResultsRow)

        Public Sub New()
            MyBase.New("TaxResults")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("ID", GetType(Long), Identity:=True)
            Me.AddColumn("UID", GetType(Global.System.Guid))
            Me.AddColumn("ReferenceNumber", GetType(Global.System.Guid))
            Me.AddColumn("Status", GetType(String))
            Me.AddColumn("FAILED", GetType(Integer))
            Me.AddColumn("ConfirmationReferenceId", GetType(Global.System.Guid))
            Me.AddColumn("Type", GetType(String))
            Me.AddColumn("code", GetType(String))
            Me.AddColumn("msg", GetType(String))
            Me.AddColumn("Detail", GetType(String))
            Me.AddColumn("InsertDate", GetType(Date))
            Me.AddColumn("Inserter", GetType(Long))
            Me.AddColumn("HeaderID", GetType(Long))
            Me.SetKey("ID")
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UID")
            End Get
        End Property

        Public ReadOnly Property ReferenceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReferenceNumber")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
            End Get
        End Property

        Public ReadOnly Property FAILEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FAILED")
            End Get
        End Property

        Public ReadOnly Property ConfirmationReferenceIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ConfirmationReferenceId")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("code")
            End Get
        End Property

        Public ReadOnly Property msgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("msg")
            End Get
        End Property

        Public ReadOnly Property DetailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Detail")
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

        Public ReadOnly Property HeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HeaderID")
            End Get
        End Property

        Public Overloads Sub AddTaxResultsRow(ByVal row As TaxResultsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddTaxResultsRow(ByVal UID As Global.System.Guid, ByVal ReferenceNumber As Global.System.Guid, ByVal Status As String, ByVal FAILED As Integer, ByVal ConfirmationReferenceId As Global.System.Guid, ByVal Type As String, ByVal code As String, ByVal msg As String, ByVal Detail As String, ByVal InsertDate As Date, ByVal Inserter As Long, ByVal HeaderID As Long) As TaxResultsRow
            Return Me.AddRowValues(Nothing, UID, ReferenceNumber, Status, FAILED, ConfirmationReferenceId, Type, code, msg, Detail, InsertDate, Inserter, HeaderID)
        End Function

        Public Function FindByID(ByVal ID As Long) As TaxResultsRow
            Return Me.FindRow(ID)
        End Function

        Public Function NewTaxResultsRow() As TaxResultsRow
            Return CType(Me.NewRow, TaxResultsRow)
        End Function

        Public Sub RemoveTaxResultsRow(ByVal row As TaxResultsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TaxResultsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of TaxResults.
    '''</summary>
    Partial Public Class TaxResultsRow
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

        Public Property UID() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("UID")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("UID") = value
            End Set
        End Property

        Public Property ReferenceNumber() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("ReferenceNumber")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("ReferenceNumber") = value
            End Set
        End Property

        Public Property Status() As String
            Get
                Return Me.GetValue(Of String)("Status")
            End Get
            Set(ByVal value As String)
                Me("Status") = value
            End Set
        End Property

        Public Property FAILED() As Integer
            Get
                Return Me.GetValue(Of Integer)("FAILED")
            End Get
            Set(ByVal value As Integer)
                Me("FAILED") = value
            End Set
        End Property

        Public Property ConfirmationReferenceId() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("ConfirmationReferenceId")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("ConfirmationReferenceId") = value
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

        Public Property code() As String
            Get
                Return Me.GetValue(Of String)("code")
            End Get
            Set(ByVal value As String)
                Me("code") = value
            End Set
        End Property

        Public Property msg() As String
            Get
                Return Me.GetValue(Of String)("msg")
            End Get
            Set(ByVal value As String)
                Me("msg") = value
            End Set
        End Property

        Public Property Detail() As String
            Get
                Return Me.GetValue(Of String)("Detail")
            End Get
            Set(ByVal value As String)
                Me("Detail") = value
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

        Public Property Inserter() As Long
            Get
                Return Me.GetValue(Of Long)("Inserter")
            End Get
            Set(ByVal value As Long)
                Me("Inserter") = value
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

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUIDNull() As Boolean
            Return Me.IsNull("UID")
        End Function

        Public Sub SetUIDNull()
            Me("UID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferenceNumberNull() As Boolean
            Return Me.IsNull("ReferenceNumber")
        End Function

        Public Sub SetReferenceNumberNull()
            Me("ReferenceNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFAILEDNull() As Boolean
            Return Me.IsNull("FAILED")
        End Function

        Public Sub SetFAILEDNull()
            Me("FAILED") = Global.System.Convert.DBNull
        End Sub

        Public Function IsConfirmationReferenceIdNull() As Boolean
            Return Me.IsNull("ConfirmationReferenceId")
        End Function

        Public Sub SetConfirmationReferenceIdNull()
            Me("ConfirmationReferenceId") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IscodeNull() As Boolean
            Return Me.IsNull("code")
        End Function

        Public Sub SetcodeNull()
            Me("code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsmsgNull() As Boolean
            Return Me.IsNull("msg")
        End Function

        Public Sub SetmsgNull()
            Me("msg") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailNull() As Boolean
            Return Me.IsNull("Detail")
        End Function

        Public Sub SetDetailNull()
            Me("Detail") = Global.System.Convert.DBNull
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

        Public Function IsHeaderIDNull() As Boolean
            Return Me.IsNull("HeaderID")
        End Function

        Public Sub SetHeaderIDNull()
            Me("HeaderID") = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''The table FactorBody.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class FactorBodyDataTable
        Inherits AccDataTable(Of FactorBodyRow)

        Public Sub New()
            MyBase.New("FactorBody")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Adis", GetType(Decimal))
            Me.AddColumn("Am", GetType(Decimal))
            Me.AddColumn("Bros", GetType(Decimal))
            Me.AddColumn("Bsrn", GetType(String))
            Me.AddColumn("Cfee", GetType(Decimal))
            Me.AddColumn("Consfee", GetType(Decimal))
            Me.AddColumn("Cop", GetType(Decimal))
            Me.AddColumn("Cut", GetType(String))
            Me.AddColumn("Dis", GetType(Decimal))
            Me.AddColumn("Exr", GetType(Decimal))
            Me.AddColumn("Fee", GetType(Decimal))
            Me.AddColumn("HeaderID", GetType(Long))
            Me.AddColumn("Mu", GetType(String))
            Me.AddColumn("Nw", GetType(Decimal))
            Me.AddColumn("Odam", GetType(Decimal))
            Me.AddColumn("Odr", GetType(Decimal))
            Me.AddColumn("Odt", GetType(String))
            Me.AddColumn("Olam", GetType(Decimal))
            Me.AddColumn("Olr", GetType(Decimal))
            Me.AddColumn("Olt", GetType(String))
            Me.AddColumn("Prdis", GetType(Decimal))
            Me.AddColumn("Spro", GetType(Decimal))
            Me.AddColumn("Sscv", GetType(Decimal))
            Me.AddColumn("Ssrv", GetType(Decimal))
            Me.AddColumn("Sstid", GetType(String))
            Me.AddColumn("Sstt", GetType(String))
            Me.AddColumn("Tcpbs", GetType(Decimal))
            Me.AddColumn("Tsstam", GetType(Decimal))
            Me.AddColumn("Vam", GetType(Decimal))
            Me.AddColumn("Vop", GetType(Decimal))
            Me.AddColumn("Vra", GetType(Decimal))
        End Sub

        Public ReadOnly Property AdisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Adis")
            End Get
        End Property

        Public ReadOnly Property AmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Am")
            End Get
        End Property

        Public ReadOnly Property BrosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bros")
            End Get
        End Property

        Public ReadOnly Property BsrnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bsrn")
            End Get
        End Property

        Public ReadOnly Property CfeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cfee")
            End Get
        End Property

        Public ReadOnly Property ConsfeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Consfee")
            End Get
        End Property

        Public ReadOnly Property CopColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cop")
            End Get
        End Property

        Public ReadOnly Property CutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cut")
            End Get
        End Property

        Public ReadOnly Property DisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Dis")
            End Get
        End Property

        Public ReadOnly Property ExrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Exr")
            End Get
        End Property

        Public ReadOnly Property FeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Fee")
            End Get
        End Property

        Public ReadOnly Property HeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("HeaderID")
            End Get
        End Property

        Public ReadOnly Property MuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Mu")
            End Get
        End Property

        Public ReadOnly Property NwColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Nw")
            End Get
        End Property

        Public ReadOnly Property OdamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Odam")
            End Get
        End Property

        Public ReadOnly Property OdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Odr")
            End Get
        End Property

        Public ReadOnly Property OdtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Odt")
            End Get
        End Property

        Public ReadOnly Property OlamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Olam")
            End Get
        End Property

        Public ReadOnly Property OlrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Olr")
            End Get
        End Property

        Public ReadOnly Property OltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Olt")
            End Get
        End Property

        Public ReadOnly Property PrdisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Prdis")
            End Get
        End Property

        Public ReadOnly Property SproColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Spro")
            End Get
        End Property

        Public ReadOnly Property SscvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sscv")
            End Get
        End Property

        Public ReadOnly Property SsrvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Ssrv")
            End Get
        End Property

        Public ReadOnly Property SstidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sstid")
            End Get
        End Property

        Public ReadOnly Property SsttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sstt")
            End Get
        End Property

        Public ReadOnly Property TcpbsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tcpbs")
            End Get
        End Property

        Public ReadOnly Property TsstamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tsstam")
            End Get
        End Property

        Public ReadOnly Property VamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Vam")
            End Get
        End Property

        Public ReadOnly Property VopColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Vop")
            End Get
        End Property

        Public ReadOnly Property VraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Vra")
            End Get
        End Property

        Public Overloads Sub AddFactorBodyRow(ByVal row As FactorBodyRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddFactorBodyRow(ByVal Adis As Decimal, ByVal Am As Decimal, ByVal Bros As Decimal, ByVal Bsrn As String, ByVal Cfee As Decimal, ByVal Consfee As Decimal, ByVal Cop As Decimal, ByVal Cut As String, ByVal Dis As Decimal, ByVal Exr As Decimal, ByVal Fee As Decimal, ByVal HeaderID As Long, ByVal Mu As String, ByVal Nw As Decimal, ByVal Odam As Decimal, ByVal Odr As Decimal, ByVal Odt As String, ByVal Olam As Decimal, ByVal Olr As Decimal, ByVal Olt As String, ByVal Prdis As Decimal, ByVal Spro As Decimal, ByVal Sscv As Decimal, ByVal Ssrv As Decimal, ByVal Sstid As String, ByVal Sstt As String, ByVal Tcpbs As Decimal, ByVal Tsstam As Decimal, ByVal Vam As Decimal, ByVal Vop As Decimal, ByVal Vra As Decimal) As FactorBodyRow
            Return Me.AddRowValues(Adis, Am, Bros, Bsrn, Cfee, Consfee, Cop, Cut, Dis, Exr, Fee, HeaderID, Mu, Nw, Odam, Odr, Odt, Olam, Olr, Olt, Prdis, Spro, Sscv, Ssrv, Sstid, Sstt, Tcpbs, Tsstam, Vam, Vop, Vra)
        End Function

        Public Function NewFactorBodyRow() As FactorBodyRow
            Return CType(Me.NewRow, FactorBodyRow)
        End Function

        Public Sub RemoveFactorBodyRow(ByVal row As FactorBodyRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FactorBodyRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of FactorBody.
    '''</summary>
    Partial Public Class FactorBodyRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Adis() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Adis")
            End Get
            Set(ByVal value As Decimal)
                Me("Adis") = value
            End Set
        End Property

        Public Property Am() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Am")
            End Get
            Set(ByVal value As Decimal)
                Me("Am") = value
            End Set
        End Property

        Public Property Bros() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Bros")
            End Get
            Set(ByVal value As Decimal)
                Me("Bros") = value
            End Set
        End Property

        Public Property Bsrn() As String
            Get
                Return Me.GetValue(Of String)("Bsrn")
            End Get
            Set(ByVal value As String)
                Me("Bsrn") = value
            End Set
        End Property

        Public Property Cfee() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Cfee")
            End Get
            Set(ByVal value As Decimal)
                Me("Cfee") = value
            End Set
        End Property

        Public Property Consfee() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Consfee")
            End Get
            Set(ByVal value As Decimal)
                Me("Consfee") = value
            End Set
        End Property

        Public Property Cop() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Cop")
            End Get
            Set(ByVal value As Decimal)
                Me("Cop") = value
            End Set
        End Property

        Public Property Cut() As String
            Get
                Return Me.GetValue(Of String)("Cut")
            End Get
            Set(ByVal value As String)
                Me("Cut") = value
            End Set
        End Property

        Public Property Dis() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Dis")
            End Get
            Set(ByVal value As Decimal)
                Me("Dis") = value
            End Set
        End Property

        Public Property Exr() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Exr")
            End Get
            Set(ByVal value As Decimal)
                Me("Exr") = value
            End Set
        End Property

        Public Property Fee() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Fee")
            End Get
            Set(ByVal value As Decimal)
                Me("Fee") = value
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

        Public Property Mu() As String
            Get
                Return Me.GetValue(Of String)("Mu")
            End Get
            Set(ByVal value As String)
                Me("Mu") = value
            End Set
        End Property

        Public Property Nw() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Nw")
            End Get
            Set(ByVal value As Decimal)
                Me("Nw") = value
            End Set
        End Property

        Public Property Odam() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Odam")
            End Get
            Set(ByVal value As Decimal)
                Me("Odam") = value
            End Set
        End Property

        Public Property Odr() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Odr")
            End Get
            Set(ByVal value As Decimal)
                Me("Odr") = value
            End Set
        End Property

        Public Property Odt() As String
            Get
                Return Me.GetValue(Of String)("Odt")
            End Get
            Set(ByVal value As String)
                Me("Odt") = value
            End Set
        End Property

        Public Property Olam() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Olam")
            End Get
            Set(ByVal value As Decimal)
                Me("Olam") = value
            End Set
        End Property

        Public Property Olr() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Olr")
            End Get
            Set(ByVal value As Decimal)
                Me("Olr") = value
            End Set
        End Property

        Public Property Olt() As String
            Get
                Return Me.GetValue(Of String)("Olt")
            End Get
            Set(ByVal value As String)
                Me("Olt") = value
            End Set
        End Property

        Public Property Prdis() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Prdis")
            End Get
            Set(ByVal value As Decimal)
                Me("Prdis") = value
            End Set
        End Property

        Public Property Spro() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Spro")
            End Get
            Set(ByVal value As Decimal)
                Me("Spro") = value
            End Set
        End Property

        Public Property Sscv() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Sscv")
            End Get
            Set(ByVal value As Decimal)
                Me("Sscv") = value
            End Set
        End Property

        Public Property Ssrv() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Ssrv")
            End Get
            Set(ByVal value As Decimal)
                Me("Ssrv") = value
            End Set
        End Property

        Public Property Sstid() As String
            Get
                Return Me.GetValue(Of String)("Sstid")
            End Get
            Set(ByVal value As String)
                Me("Sstid") = value
            End Set
        End Property

        Public Property Sstt() As String
            Get
                Return Me.GetValue(Of String)("Sstt")
            End Get
            Set(ByVal value As String)
                Me("Sstt") = value
            End Set
        End Property

        Public Property Tcpbs() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tcpbs")
            End Get
            Set(ByVal value As Decimal)
                Me("Tcpbs") = value
            End Set
        End Property

        Public Property Tsstam() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tsstam")
            End Get
            Set(ByVal value As Decimal)
                Me("Tsstam") = value
            End Set
        End Property

        Public Property Vam() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Vam")
            End Get
            Set(ByVal value As Decimal)
                Me("Vam") = value
            End Set
        End Property

        Public Property Vop() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Vop")
            End Get
            Set(ByVal value As Decimal)
                Me("Vop") = value
            End Set
        End Property

        Public Property Vra() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Vra")
            End Get
            Set(ByVal value As Decimal)
                Me("Vra") = value
            End Set
        End Property

        Public Function IsAdisNull() As Boolean
            Return Me.IsNull("Adis")
        End Function

        Public Sub SetAdisNull()
            Me("Adis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsAmNull() As Boolean
            Return Me.IsNull("Am")
        End Function

        Public Sub SetAmNull()
            Me("Am") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBrosNull() As Boolean
            Return Me.IsNull("Bros")
        End Function

        Public Sub SetBrosNull()
            Me("Bros") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBsrnNull() As Boolean
            Return Me.IsNull("Bsrn")
        End Function

        Public Sub SetBsrnNull()
            Me("Bsrn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCfeeNull() As Boolean
            Return Me.IsNull("Cfee")
        End Function

        Public Sub SetCfeeNull()
            Me("Cfee") = Global.System.Convert.DBNull
        End Sub

        Public Function IsConsfeeNull() As Boolean
            Return Me.IsNull("Consfee")
        End Function

        Public Sub SetConsfeeNull()
            Me("Consfee") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCopNull() As Boolean
            Return Me.IsNull("Cop")
        End Function

        Public Sub SetCopNull()
            Me("Cop") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCutNull() As Boolean
            Return Me.IsNull("Cut")
        End Function

        Public Sub SetCutNull()
            Me("Cut") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDisNull() As Boolean
            Return Me.IsNull("Dis")
        End Function

        Public Sub SetDisNull()
            Me("Dis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsExrNull() As Boolean
            Return Me.IsNull("Exr")
        End Function

        Public Sub SetExrNull()
            Me("Exr") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFeeNull() As Boolean
            Return Me.IsNull("Fee")
        End Function

        Public Sub SetFeeNull()
            Me("Fee") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHeaderIDNull() As Boolean
            Return Me.IsNull("HeaderID")
        End Function

        Public Sub SetHeaderIDNull()
            Me("HeaderID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMuNull() As Boolean
            Return Me.IsNull("Mu")
        End Function

        Public Sub SetMuNull()
            Me("Mu") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNwNull() As Boolean
            Return Me.IsNull("Nw")
        End Function

        Public Sub SetNwNull()
            Me("Nw") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOdamNull() As Boolean
            Return Me.IsNull("Odam")
        End Function

        Public Sub SetOdamNull()
            Me("Odam") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOdrNull() As Boolean
            Return Me.IsNull("Odr")
        End Function

        Public Sub SetOdrNull()
            Me("Odr") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOdtNull() As Boolean
            Return Me.IsNull("Odt")
        End Function

        Public Sub SetOdtNull()
            Me("Odt") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOlamNull() As Boolean
            Return Me.IsNull("Olam")
        End Function

        Public Sub SetOlamNull()
            Me("Olam") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOlrNull() As Boolean
            Return Me.IsNull("Olr")
        End Function

        Public Sub SetOlrNull()
            Me("Olr") = Global.System.Convert.DBNull
        End Sub

        Public Function IsOltNull() As Boolean
            Return Me.IsNull("Olt")
        End Function

        Public Sub SetOltNull()
            Me("Olt") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrdisNull() As Boolean
            Return Me.IsNull("Prdis")
        End Function

        Public Sub SetPrdisNull()
            Me("Prdis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSproNull() As Boolean
            Return Me.IsNull("Spro")
        End Function

        Public Sub SetSproNull()
            Me("Spro") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSscvNull() As Boolean
            Return Me.IsNull("Sscv")
        End Function

        Public Sub SetSscvNull()
            Me("Sscv") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSsrvNull() As Boolean
            Return Me.IsNull("Ssrv")
        End Function

        Public Sub SetSsrvNull()
            Me("Ssrv") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSstidNull() As Boolean
            Return Me.IsNull("Sstid")
        End Function

        Public Sub SetSstidNull()
            Me("Sstid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSsttNull() As Boolean
            Return Me.IsNull("Sstt")
        End Function

        Public Sub SetSsttNull()
            Me("Sstt") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTcpbsNull() As Boolean
            Return Me.IsNull("Tcpbs")
        End Function

        Public Sub SetTcpbsNull()
            Me("Tcpbs") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTsstamNull() As Boolean
            Return Me.IsNull("Tsstam")
        End Function

        Public Sub SetTsstamNull()
            Me("Tsstam") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVamNull() As Boolean
            Return Me.IsNull("Vam")
        End Function

        Public Sub SetVamNull()
            Me("Vam") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVopNull() As Boolean
            Return Me.IsNull("Vop")
        End Function

        Public Sub SetVopNull()
            Me("Vop") = Global.System.Convert.DBNull
        End Sub

        Public Function IsVraNull() As Boolean
            Return Me.IsNull("Vra")
        End Function

        Public Sub SetVraNull()
            Me("Vra") = Global.System.Convert.DBNull
        End Sub

        Public Property FactorHeaderRow() As FactorHeaderRow
            Get
                Return Me.GetParent(Of FactorHeaderRow)("FK_FactorHeader_FactorBody")
            End Get
            Set(ByVal value As FactorHeaderRow)
                Me.SetParent(value, "FK_FactorHeader_FactorBody")
            End Set
        End Property

    End Class

    '''<summary>
    '''The table FactorHeader.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class FactorHeaderDataTable
        Inherits AccDataTable(Of FactorHeaderRow)

        Public Sub New()
            MyBase.New("FactorHeader")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("Selected", GetType(Boolean))
            Me.AddColumn("TaxStatus", GetType(String))
            Me.AddColumn("Bbc", GetType(String))
            Me.AddColumn("Bid", GetType(String))
            Me.AddColumn("Billid", GetType(String))
            Me.AddColumn("Bpc", GetType(String))
            Me.AddColumn("Bpn", GetType(String))
            Me.AddColumn("CapNaghdi", GetType(Decimal))
            Me.AddColumn("Cdcd", GetType(Integer))
            Me.AddColumn("Cdcn", GetType(String))
            Me.AddColumn("CreateDate", GetType(Date))
            Me.AddColumn("CreateDatePer", GetType(String))
            Me.AddColumn("Crn", GetType(String))
            Me.AddColumn("DatePer", GetType(String))
            Me.AddColumn("Description", GetType(String))
            Me.AddColumn("Ft", GetType(Integer))
            Me.AddColumn("ID", GetType(Long))
            Me.AddColumn("Indati2m", GetType(Long))
            Me.AddColumn("Indatim", GetType(Long))
            Me.AddColumn("Inno", GetType(String))
            Me.AddColumn("Inp", GetType(Integer))
            Me.AddColumn("Ins", GetType(Integer))
            Me.AddColumn("InspNesieh", GetType(Decimal))
            Me.AddColumn("Inty", GetType(Integer))
            Me.AddColumn("Irtaxid", GetType(String))
            Me.AddColumn("Number", GetType(Integer))
            Me.AddColumn("PersonTitle", GetType(String))
            Me.AddColumn("ReferenceNumber", GetType(Global.System.Guid))
            Me.AddColumn("Sbc", GetType(String))
            Me.AddColumn("Scc", GetType(String))
            Me.AddColumn("Scln", GetType(String))
            Me.AddColumn("Setm", GetType(Integer))
            Me.AddColumn("Tadis", GetType(Decimal))
            Me.AddColumn("Tax17", GetType(Decimal))
            Me.AddColumn("Taxid", GetType(String))
            Me.AddColumn("TbillPaid", GetType(Decimal))
            Me.AddColumn("TdisDiscont", GetType(Decimal))
            Me.AddColumn("Tinb", GetType(String))
            Me.AddColumn("Tins", GetType(String))
            Me.AddColumn("Tob", GetType(Integer))
            Me.AddColumn("Tocv", GetType(Decimal))
            Me.AddColumn("TodamSayerMaliat", GetType(Decimal))
            Me.AddColumn("Tonw", GetType(Decimal))
            Me.AddColumn("Torv", GetType(Decimal))
            Me.AddColumn("TprdisTotalPrice", GetType(Decimal))
            Me.AddColumn("TvamMaliatAfzodeh", GetType(Decimal))
            Me.AddColumn("TvopPaiedTax", GetType(Decimal))
            Me.AddColumn("UID", GetType(Global.System.Guid))
            Me.AddColumn("UpdateDate", GetType(Date))
            Me.AddColumn("Updater", GetType(Long))
            Me.AddColumn("UserNumber", GetType(Integer))
            Me.AddColumn("Date", GetType(Date))
        End Sub

        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Selected")
            End Get
        End Property

        Public ReadOnly Property TaxStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TaxStatus")
            End Get
        End Property

        Public ReadOnly Property BbcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bbc")
            End Get
        End Property

        Public ReadOnly Property BidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bid")
            End Get
        End Property

        Public ReadOnly Property BillidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Billid")
            End Get
        End Property

        Public ReadOnly Property BpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bpc")
            End Get
        End Property

        Public ReadOnly Property BpnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Bpn")
            End Get
        End Property

        Public ReadOnly Property CapNaghdiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CapNaghdi")
            End Get
        End Property

        Public ReadOnly Property CdcdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cdcd")
            End Get
        End Property

        Public ReadOnly Property CdcnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Cdcn")
            End Get
        End Property

        Public ReadOnly Property CreateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreateDate")
            End Get
        End Property

        Public ReadOnly Property CreateDatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("CreateDatePer")
            End Get
        End Property

        Public ReadOnly Property CrnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Crn")
            End Get
        End Property

        Public ReadOnly Property DatePerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("DatePer")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public ReadOnly Property FtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Ft")
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property Indati2mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Indati2m")
            End Get
        End Property

        Public ReadOnly Property IndatimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Indatim")
            End Get
        End Property

        Public ReadOnly Property InnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inno")
            End Get
        End Property

        Public ReadOnly Property InpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inp")
            End Get
        End Property

        Public ReadOnly Property InsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Ins")
            End Get
        End Property

        Public ReadOnly Property InspNesiehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("InspNesieh")
            End Get
        End Property

        Public ReadOnly Property IntyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Inty")
            End Get
        End Property

        Public ReadOnly Property IrtaxidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Irtaxid")
            End Get
        End Property

        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Number")
            End Get
        End Property

        Public ReadOnly Property PersonTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PersonTitle")
            End Get
        End Property

        Public ReadOnly Property ReferenceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReferenceNumber")
            End Get
        End Property

        Public ReadOnly Property SbcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Sbc")
            End Get
        End Property

        Public ReadOnly Property SccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Scc")
            End Get
        End Property

        Public ReadOnly Property SclnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Scln")
            End Get
        End Property

        Public ReadOnly Property SetmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Setm")
            End Get
        End Property

        Public ReadOnly Property TadisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tadis")
            End Get
        End Property

        Public ReadOnly Property Tax17Column() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tax17")
            End Get
        End Property

        Public ReadOnly Property TaxidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Taxid")
            End Get
        End Property

        Public ReadOnly Property TbillPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TbillPaid")
            End Get
        End Property

        Public ReadOnly Property TdisDiscontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TdisDiscont")
            End Get
        End Property

        Public ReadOnly Property TinbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tinb")
            End Get
        End Property

        Public ReadOnly Property TinsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tins")
            End Get
        End Property

        Public ReadOnly Property TobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tob")
            End Get
        End Property

        Public ReadOnly Property TocvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tocv")
            End Get
        End Property

        Public ReadOnly Property TodamSayerMaliatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TodamSayerMaliat")
            End Get
        End Property

        Public ReadOnly Property TonwColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Tonw")
            End Get
        End Property

        Public ReadOnly Property TorvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Torv")
            End Get
        End Property

        Public ReadOnly Property TprdisTotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TprdisTotalPrice")
            End Get
        End Property

        Public ReadOnly Property TvamMaliatAfzodehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TvamMaliatAfzodeh")
            End Get
        End Property

        Public ReadOnly Property TvopPaiedTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("TvopPaiedTax")
            End Get
        End Property

        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UID")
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

        Public ReadOnly Property UserNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UserNumber")
            End Get
        End Property

        Public ReadOnly Property _DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Date")
            End Get
        End Property

        Public Overloads Sub AddFactorHeaderRow(ByVal row As FactorHeaderRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddFactorHeaderRow(ByVal Selected As Boolean, ByVal TaxStatus As String, ByVal Bbc As String, ByVal Bid As String, ByVal Billid As String, ByVal Bpc As String, ByVal Bpn As String, ByVal CapNaghdi As Decimal, ByVal Cdcd As Integer, ByVal Cdcn As String, ByVal CreateDate As Date, ByVal CreateDatePer As String, ByVal Crn As String, ByVal DatePer As String, ByVal Description As String, ByVal Ft As Integer, ByVal ID As Long, ByVal Indati2m As Long, ByVal Indatim As Long, ByVal Inno As String, ByVal Inp As Integer, ByVal Ins As Integer, ByVal InspNesieh As Decimal, ByVal Inty As Integer, ByVal Irtaxid As String, ByVal Number As Integer, ByVal PersonTitle As String, ByVal ReferenceNumber As Global.System.Guid, ByVal Sbc As String, ByVal Scc As String, ByVal Scln As String, ByVal Setm As Integer, ByVal Tadis As Decimal, ByVal Tax17 As Decimal, ByVal Taxid As String, ByVal TbillPaid As Decimal, ByVal TdisDiscont As Decimal, ByVal Tinb As String, ByVal Tins As String, ByVal Tob As Integer, ByVal Tocv As Decimal, ByVal TodamSayerMaliat As Decimal, ByVal Tonw As Decimal, ByVal Torv As Decimal, ByVal TprdisTotalPrice As Decimal, ByVal TvamMaliatAfzodeh As Decimal, ByVal TvopPaiedTax As Decimal, ByVal UID As Global.System.Guid, ByVal UpdateDate As Date, ByVal Updater As Long, ByVal UserNumber As Integer, ByVal _Date As Date) As FactorHeaderRow
            Return Me.AddRowValues(Selected, TaxStatus, Bbc, Bid, Billid, Bpc, Bpn, CapNaghdi, Cdcd, Cdcn, CreateDate, CreateDatePer, Crn, DatePer, Description, Ft, ID, Indati2m, Indatim, Inno, Inp, Ins, InspNesieh, Inty, Irtaxid, Number, PersonTitle, ReferenceNumber, Sbc, Scc, Scln, Setm, Tadis, Tax17, Taxid, TbillPaid, TdisDiscont, Tinb, Tins, Tob, Tocv, TodamSayerMaliat, Tonw, Torv, TprdisTotalPrice, TvamMaliatAfzodeh, TvopPaiedTax, UID, UpdateDate, Updater, UserNumber, _Date)
        End Function

        Public Function NewFactorHeaderRow() As FactorHeaderRow
            Return CType(Me.NewRow, FactorHeaderRow)
        End Function

        Public Sub RemoveFactorHeaderRow(ByVal row As FactorHeaderRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FactorHeaderRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of FactorHeader.
    '''</summary>
    Partial Public Class FactorHeaderRow
        Inherits AccDataRow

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

        Public Property TaxStatus() As String
            Get
                Return Me.GetValue(Of String)("TaxStatus")
            End Get
            Set(ByVal value As String)
                Me("TaxStatus") = value
            End Set
        End Property

        Public Property Bbc() As String
            Get
                Return Me.GetValue(Of String)("Bbc")
            End Get
            Set(ByVal value As String)
                Me("Bbc") = value
            End Set
        End Property

        Public Property Bid() As String
            Get
                Return Me.GetValue(Of String)("Bid")
            End Get
            Set(ByVal value As String)
                Me("Bid") = value
            End Set
        End Property

        Public Property Billid() As String
            Get
                Return Me.GetValue(Of String)("Billid")
            End Get
            Set(ByVal value As String)
                Me("Billid") = value
            End Set
        End Property

        Public Property Bpc() As String
            Get
                Return Me.GetValue(Of String)("Bpc")
            End Get
            Set(ByVal value As String)
                Me("Bpc") = value
            End Set
        End Property

        Public Property Bpn() As String
            Get
                Return Me.GetValue(Of String)("Bpn")
            End Get
            Set(ByVal value As String)
                Me("Bpn") = value
            End Set
        End Property

        Public Property CapNaghdi() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("CapNaghdi")
            End Get
            Set(ByVal value As Decimal)
                Me("CapNaghdi") = value
            End Set
        End Property

        Public Property Cdcd() As Integer
            Get
                Return Me.GetValue(Of Integer)("Cdcd")
            End Get
            Set(ByVal value As Integer)
                Me("Cdcd") = value
            End Set
        End Property

        Public Property Cdcn() As String
            Get
                Return Me.GetValue(Of String)("Cdcn")
            End Get
            Set(ByVal value As String)
                Me("Cdcn") = value
            End Set
        End Property

        Public Property CreateDate() As Date
            Get
                Return Me.GetValue(Of Date)("CreateDate")
            End Get
            Set(ByVal value As Date)
                Me("CreateDate") = value
            End Set
        End Property

        Public Property CreateDatePer() As String
            Get
                Return Me.GetValue(Of String)("CreateDatePer")
            End Get
            Set(ByVal value As String)
                Me("CreateDatePer") = value
            End Set
        End Property

        Public Property Crn() As String
            Get
                Return Me.GetValue(Of String)("Crn")
            End Get
            Set(ByVal value As String)
                Me("Crn") = value
            End Set
        End Property

        Public Property DatePer() As String
            Get
                Return Me.GetValue(Of String)("DatePer")
            End Get
            Set(ByVal value As String)
                Me("DatePer") = value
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

        Public Property Ft() As Integer
            Get
                Return Me.GetValue(Of Integer)("Ft")
            End Get
            Set(ByVal value As Integer)
                Me("Ft") = value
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

        Public Property Indati2m() As Long
            Get
                Return Me.GetValue(Of Long)("Indati2m")
            End Get
            Set(ByVal value As Long)
                Me("Indati2m") = value
            End Set
        End Property

        Public Property Indatim() As Long
            Get
                Return Me.GetValue(Of Long)("Indatim")
            End Get
            Set(ByVal value As Long)
                Me("Indatim") = value
            End Set
        End Property

        Public Property Inno() As String
            Get
                Return Me.GetValue(Of String)("Inno")
            End Get
            Set(ByVal value As String)
                Me("Inno") = value
            End Set
        End Property

        Public Property Inp() As Integer
            Get
                Return Me.GetValue(Of Integer)("Inp")
            End Get
            Set(ByVal value As Integer)
                Me("Inp") = value
            End Set
        End Property

        Public Property Ins() As Integer
            Get
                Return Me.GetValue(Of Integer)("Ins")
            End Get
            Set(ByVal value As Integer)
                Me("Ins") = value
            End Set
        End Property

        Public Property InspNesieh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("InspNesieh")
            End Get
            Set(ByVal value As Decimal)
                Me("InspNesieh") = value
            End Set
        End Property

        Public Property Inty() As Integer
            Get
                Return Me.GetValue(Of Integer)("Inty")
            End Get
            Set(ByVal value As Integer)
                Me("Inty") = value
            End Set
        End Property

        Public Property Irtaxid() As String
            Get
                Return Me.GetValue(Of String)("Irtaxid")
            End Get
            Set(ByVal value As String)
                Me("Irtaxid") = value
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

        Public Property PersonTitle() As String
            Get
                Return Me.GetValue(Of String)("PersonTitle")
            End Get
            Set(ByVal value As String)
                Me("PersonTitle") = value
            End Set
        End Property

        Public Property ReferenceNumber() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("ReferenceNumber")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("ReferenceNumber") = value
            End Set
        End Property

        Public Property Sbc() As String
            Get
                Return Me.GetValue(Of String)("Sbc")
            End Get
            Set(ByVal value As String)
                Me("Sbc") = value
            End Set
        End Property

        Public Property Scc() As String
            Get
                Return Me.GetValue(Of String)("Scc")
            End Get
            Set(ByVal value As String)
                Me("Scc") = value
            End Set
        End Property

        Public Property Scln() As String
            Get
                Return Me.GetValue(Of String)("Scln")
            End Get
            Set(ByVal value As String)
                Me("Scln") = value
            End Set
        End Property

        Public Property Setm() As Integer
            Get
                Return Me.GetValue(Of Integer)("Setm")
            End Get
            Set(ByVal value As Integer)
                Me("Setm") = value
            End Set
        End Property

        Public Property Tadis() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tadis")
            End Get
            Set(ByVal value As Decimal)
                Me("Tadis") = value
            End Set
        End Property

        Public Property Tax17() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tax17")
            End Get
            Set(ByVal value As Decimal)
                Me("Tax17") = value
            End Set
        End Property

        Public Property Taxid() As String
            Get
                Return Me.GetValue(Of String)("Taxid")
            End Get
            Set(ByVal value As String)
                Me("Taxid") = value
            End Set
        End Property

        Public Property TbillPaid() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TbillPaid")
            End Get
            Set(ByVal value As Decimal)
                Me("TbillPaid") = value
            End Set
        End Property

        Public Property TdisDiscont() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TdisDiscont")
            End Get
            Set(ByVal value As Decimal)
                Me("TdisDiscont") = value
            End Set
        End Property

        Public Property Tinb() As String
            Get
                Return Me.GetValue(Of String)("Tinb")
            End Get
            Set(ByVal value As String)
                Me("Tinb") = value
            End Set
        End Property

        Public Property Tins() As String
            Get
                Return Me.GetValue(Of String)("Tins")
            End Get
            Set(ByVal value As String)
                Me("Tins") = value
            End Set
        End Property

        Public Property Tob() As Integer
            Get
                Return Me.GetValue(Of Integer)("Tob")
            End Get
            Set(ByVal value As Integer)
                Me("Tob") = value
            End Set
        End Property

        Public Property Tocv() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tocv")
            End Get
            Set(ByVal value As Decimal)
                Me("Tocv") = value
            End Set
        End Property

        Public Property TodamSayerMaliat() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TodamSayerMaliat")
            End Get
            Set(ByVal value As Decimal)
                Me("TodamSayerMaliat") = value
            End Set
        End Property

        Public Property Tonw() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Tonw")
            End Get
            Set(ByVal value As Decimal)
                Me("Tonw") = value
            End Set
        End Property

        Public Property Torv() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Torv")
            End Get
            Set(ByVal value As Decimal)
                Me("Torv") = value
            End Set
        End Property

        Public Property TprdisTotalPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TprdisTotalPrice")
            End Get
            Set(ByVal value As Decimal)
                Me("TprdisTotalPrice") = value
            End Set
        End Property

        Public Property TvamMaliatAfzodeh() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TvamMaliatAfzodeh")
            End Get
            Set(ByVal value As Decimal)
                Me("TvamMaliatAfzodeh") = value
            End Set
        End Property

        Public Property TvopPaiedTax() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TvopPaiedTax")
            End Get
            Set(ByVal value As Decimal)
                Me("TvopPaiedTax") = value
            End Set
        End Property

        Public Property UID() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("UID")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("UID") = value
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

        Public Property UserNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("UserNumber")
            End Get
            Set(ByVal value As Integer)
                Me("UserNumber") = value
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

        Public Function IsSelectedNull() As Boolean
            Return Me.IsNull("Selected")
        End Function

        Public Sub SetSelectedNull()
            Me("Selected") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxStatusNull() As Boolean
            Return Me.IsNull("TaxStatus")
        End Function

        Public Sub SetTaxStatusNull()
            Me("TaxStatus") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBbcNull() As Boolean
            Return Me.IsNull("Bbc")
        End Function

        Public Sub SetBbcNull()
            Me("Bbc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBidNull() As Boolean
            Return Me.IsNull("Bid")
        End Function

        Public Sub SetBidNull()
            Me("Bid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillidNull() As Boolean
            Return Me.IsNull("Billid")
        End Function

        Public Sub SetBillidNull()
            Me("Billid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBpcNull() As Boolean
            Return Me.IsNull("Bpc")
        End Function

        Public Sub SetBpcNull()
            Me("Bpc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsBpnNull() As Boolean
            Return Me.IsNull("Bpn")
        End Function

        Public Sub SetBpnNull()
            Me("Bpn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCapNaghdiNull() As Boolean
            Return Me.IsNull("CapNaghdi")
        End Function

        Public Sub SetCapNaghdiNull()
            Me("CapNaghdi") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCdcdNull() As Boolean
            Return Me.IsNull("Cdcd")
        End Function

        Public Sub SetCdcdNull()
            Me("Cdcd") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCdcnNull() As Boolean
            Return Me.IsNull("Cdcn")
        End Function

        Public Sub SetCdcnNull()
            Me("Cdcn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreateDateNull() As Boolean
            Return Me.IsNull("CreateDate")
        End Function

        Public Sub SetCreateDateNull()
            Me("CreateDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreateDatePerNull() As Boolean
            Return Me.IsNull("CreateDatePer")
        End Function

        Public Sub SetCreateDatePerNull()
            Me("CreateDatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsCrnNull() As Boolean
            Return Me.IsNull("Crn")
        End Function

        Public Sub SetCrnNull()
            Me("Crn") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDatePerNull() As Boolean
            Return Me.IsNull("DatePer")
        End Function

        Public Sub SetDatePerNull()
            Me("DatePer") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFtNull() As Boolean
            Return Me.IsNull("Ft")
        End Function

        Public Sub SetFtNull()
            Me("Ft") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull("ID")
        End Function

        Public Sub SetIDNull()
            Me("ID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndati2mNull() As Boolean
            Return Me.IsNull("Indati2m")
        End Function

        Public Sub SetIndati2mNull()
            Me("Indati2m") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndatimNull() As Boolean
            Return Me.IsNull("Indatim")
        End Function

        Public Sub SetIndatimNull()
            Me("Indatim") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInnoNull() As Boolean
            Return Me.IsNull("Inno")
        End Function

        Public Sub SetInnoNull()
            Me("Inno") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInpNull() As Boolean
            Return Me.IsNull("Inp")
        End Function

        Public Sub SetInpNull()
            Me("Inp") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInsNull() As Boolean
            Return Me.IsNull("Ins")
        End Function

        Public Sub SetInsNull()
            Me("Ins") = Global.System.Convert.DBNull
        End Sub

        Public Function IsInspNesiehNull() As Boolean
            Return Me.IsNull("InspNesieh")
        End Function

        Public Sub SetInspNesiehNull()
            Me("InspNesieh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIntyNull() As Boolean
            Return Me.IsNull("Inty")
        End Function

        Public Sub SetIntyNull()
            Me("Inty") = Global.System.Convert.DBNull
        End Sub

        Public Function IsIrtaxidNull() As Boolean
            Return Me.IsNull("Irtaxid")
        End Function

        Public Sub SetIrtaxidNull()
            Me("Irtaxid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsNumberNull() As Boolean
            Return Me.IsNull("Number")
        End Function

        Public Sub SetNumberNull()
            Me("Number") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPersonTitleNull() As Boolean
            Return Me.IsNull("PersonTitle")
        End Function

        Public Sub SetPersonTitleNull()
            Me("PersonTitle") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferenceNumberNull() As Boolean
            Return Me.IsNull("ReferenceNumber")
        End Function

        Public Sub SetReferenceNumberNull()
            Me("ReferenceNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSbcNull() As Boolean
            Return Me.IsNull("Sbc")
        End Function

        Public Sub SetSbcNull()
            Me("Sbc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSccNull() As Boolean
            Return Me.IsNull("Scc")
        End Function

        Public Sub SetSccNull()
            Me("Scc") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSclnNull() As Boolean
            Return Me.IsNull("Scln")
        End Function

        Public Sub SetSclnNull()
            Me("Scln") = Global.System.Convert.DBNull
        End Sub

        Public Function IsSetmNull() As Boolean
            Return Me.IsNull("Setm")
        End Function

        Public Sub SetSetmNull()
            Me("Setm") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTadisNull() As Boolean
            Return Me.IsNull("Tadis")
        End Function

        Public Sub SetTadisNull()
            Me("Tadis") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTax17Null() As Boolean
            Return Me.IsNull("Tax17")
        End Function

        Public Sub SetTax17Null()
            Me("Tax17") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxidNull() As Boolean
            Return Me.IsNull("Taxid")
        End Function

        Public Sub SetTaxidNull()
            Me("Taxid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTbillPaidNull() As Boolean
            Return Me.IsNull("TbillPaid")
        End Function

        Public Sub SetTbillPaidNull()
            Me("TbillPaid") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTdisDiscontNull() As Boolean
            Return Me.IsNull("TdisDiscont")
        End Function

        Public Sub SetTdisDiscontNull()
            Me("TdisDiscont") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTinbNull() As Boolean
            Return Me.IsNull("Tinb")
        End Function

        Public Sub SetTinbNull()
            Me("Tinb") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTinsNull() As Boolean
            Return Me.IsNull("Tins")
        End Function

        Public Sub SetTinsNull()
            Me("Tins") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTobNull() As Boolean
            Return Me.IsNull("Tob")
        End Function

        Public Sub SetTobNull()
            Me("Tob") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTocvNull() As Boolean
            Return Me.IsNull("Tocv")
        End Function

        Public Sub SetTocvNull()
            Me("Tocv") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTodamSayerMaliatNull() As Boolean
            Return Me.IsNull("TodamSayerMaliat")
        End Function

        Public Sub SetTodamSayerMaliatNull()
            Me("TodamSayerMaliat") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTonwNull() As Boolean
            Return Me.IsNull("Tonw")
        End Function

        Public Sub SetTonwNull()
            Me("Tonw") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTorvNull() As Boolean
            Return Me.IsNull("Torv")
        End Function

        Public Sub SetTorvNull()
            Me("Torv") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTprdisTotalPriceNull() As Boolean
            Return Me.IsNull("TprdisTotalPrice")
        End Function

        Public Sub SetTprdisTotalPriceNull()
            Me("TprdisTotalPrice") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTvamMaliatAfzodehNull() As Boolean
            Return Me.IsNull("TvamMaliatAfzodeh")
        End Function

        Public Sub SetTvamMaliatAfzodehNull()
            Me("TvamMaliatAfzodeh") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTvopPaiedTaxNull() As Boolean
            Return Me.IsNull("TvopPaiedTax")
        End Function

        Public Sub SetTvopPaiedTaxNull()
            Me("TvopPaiedTax") = Global.System.Convert.DBNull
        End Sub

        Public Function IsUIDNull() As Boolean
            Return Me.IsNull("UID")
        End Function

        Public Sub SetUIDNull()
            Me("UID") = Global.System.Convert.DBNull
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

        Public Function IsUserNumberNull() As Boolean
            Return Me.IsNull("UserNumber")
        End Function

        Public Sub SetUserNumberNull()
            Me("UserNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function Is_DateNull() As Boolean
            Return Me.IsNull("Date")
        End Function

        Public Sub Set_DateNull()
            Me("Date") = Global.System.Convert.DBNull
        End Sub

        Public Function GetFactorBodyRows() As FactorBodyRow()
            Return Me.GetChildren(Of FactorBodyRow)("FK_FactorHeader_FactorBody")
        End Function

    End Class

    '''<summary>
    '''The table Results.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ResultsDataTable
        Inherits AccDataTable(Of ResultsRow)

        Public Sub New()
            MyBase.New("Results")
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Overrides Sub InitClass()
            Me.AddColumn("UID", GetType(Global.System.Guid))
            Me.AddColumn("ReferenceNumber", GetType(Global.System.Guid))
            Me.AddColumn("Status", GetType(String))
            Me.AddColumn("ConfirmationReferenceId", GetType(Global.System.Guid))
            Me.AddColumn("Type", GetType(String))
            Me.AddColumn("code", GetType(String))
            Me.AddColumn("msg", GetType(String))
            Me.AddColumn("Detail", GetType(String))
            Me.AddColumn("FAILED", GetType(Integer))
            Me.AddColumn("Description", GetType(String))
        End Sub

        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("UID")
            End Get
        End Property

        Public ReadOnly Property ReferenceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ReferenceNumber")
            End Get
        End Property

        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Status")
            End Get
        End Property

        Public ReadOnly Property ConfirmationReferenceIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("ConfirmationReferenceId")
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Type")
            End Get
        End Property

        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("code")
            End Get
        End Property

        Public ReadOnly Property msgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("msg")
            End Get
        End Property

        Public ReadOnly Property DetailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Detail")
            End Get
        End Property

        Public ReadOnly Property FAILEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("FAILED")
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Description")
            End Get
        End Property

        Public Overloads Sub AddResultsRow(ByVal row As ResultsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddResultsRow(ByVal UID As Global.System.Guid, ByVal ReferenceNumber As Global.System.Guid, ByVal Status As String, ByVal ConfirmationReferenceId As Global.System.Guid, ByVal Type As String, ByVal code As String, ByVal msg As String, ByVal Detail As String, ByVal FAILED As Integer, ByVal Description As String) As ResultsRow
            Return Me.AddRowValues(UID, ReferenceNumber, Status, ConfirmationReferenceId, Type, code, msg, Detail, FAILED, Description)
        End Function

        Public Function NewResultsRow() As ResultsRow
            Return CType(Me.NewRow, ResultsRow)
        End Function

        Public Sub RemoveResultsRow(ByVal row As ResultsRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ResultsRow(builder)
        End Function
    End Class

    '''<summary>
    '''A row of Results.
    '''</summary>
    Partial Public Class ResultsRow
        Inherits AccDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property UID() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("UID")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("UID") = value
            End Set
        End Property

        Public Property ReferenceNumber() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("ReferenceNumber")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("ReferenceNumber") = value
            End Set
        End Property

        Public Property Status() As String
            Get
                Return Me.GetValue(Of String)("Status")
            End Get
            Set(ByVal value As String)
                Me("Status") = value
            End Set
        End Property

        Public Property ConfirmationReferenceId() As Global.System.Guid
            Get
                Return Me.GetValue(Of Global.System.Guid)("ConfirmationReferenceId")
            End Get
            Set(ByVal value As Global.System.Guid)
                Me("ConfirmationReferenceId") = value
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

        Public Property code() As String
            Get
                Return Me.GetValue(Of String)("code")
            End Get
            Set(ByVal value As String)
                Me("code") = value
            End Set
        End Property

        Public Property msg() As String
            Get
                Return Me.GetValue(Of String)("msg")
            End Get
            Set(ByVal value As String)
                Me("msg") = value
            End Set
        End Property

        Public Property Detail() As String
            Get
                Return Me.GetValue(Of String)("Detail")
            End Get
            Set(ByVal value As String)
                Me("Detail") = value
            End Set
        End Property

        Public Property FAILED() As Integer
            Get
                Return Me.GetValue(Of Integer)("FAILED")
            End Get
            Set(ByVal value As Integer)
                Me("FAILED") = value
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

        Public Function IsUIDNull() As Boolean
            Return Me.IsNull("UID")
        End Function

        Public Sub SetUIDNull()
            Me("UID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferenceNumberNull() As Boolean
            Return Me.IsNull("ReferenceNumber")
        End Function

        Public Sub SetReferenceNumberNull()
            Me("ReferenceNumber") = Global.System.Convert.DBNull
        End Sub

        Public Function IsStatusNull() As Boolean
            Return Me.IsNull("Status")
        End Function

        Public Sub SetStatusNull()
            Me("Status") = Global.System.Convert.DBNull
        End Sub

        Public Function IsConfirmationReferenceIdNull() As Boolean
            Return Me.IsNull("ConfirmationReferenceId")
        End Function

        Public Sub SetConfirmationReferenceIdNull()
            Me("ConfirmationReferenceId") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTypeNull() As Boolean
            Return Me.IsNull("Type")
        End Function

        Public Sub SetTypeNull()
            Me("Type") = Global.System.Convert.DBNull
        End Sub

        Public Function IscodeNull() As Boolean
            Return Me.IsNull("code")
        End Function

        Public Sub SetcodeNull()
            Me("code") = Global.System.Convert.DBNull
        End Sub

        Public Function IsmsgNull() As Boolean
            Return Me.IsNull("msg")
        End Function

        Public Sub SetmsgNull()
            Me("msg") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDetailNull() As Boolean
            Return Me.IsNull("Detail")
        End Function

        Public Sub SetDetailNull()
            Me("Detail") = Global.System.Convert.DBNull
        End Sub

        Public Function IsFAILEDNull() As Boolean
            Return Me.IsNull("FAILED")
        End Function

        Public Sub SetFAILEDNull()
            Me("FAILED") = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Sub SetDescriptionNull()
            Me("Description") = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
