''' <summary>
''' The bank receipt layout of cheques and transfers (dsReports.AccChequeReport), printed by ChequeReceiptPrint. No layout file
''' stands here: the class names its rptChequeReceipt.rpt resource.
''' </summary>
Public Class rptChequeReceipt
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptChequeReceipt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "AccWin.AccReports.rptChequeReceipt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
