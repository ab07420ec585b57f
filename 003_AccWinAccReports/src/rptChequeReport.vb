''' <summary>
''' The cheque list layout (dsReports.AccChequeReport), printed by ChequePrint. No layout file
''' stands here: the class names its rptChequeReport.rpt resource.
''' </summary>
Public Class rptChequeReport
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptChequeReport.rpt"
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
            Return "AccWin.AccReports.rptChequeReport.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
