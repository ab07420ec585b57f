''' <summary>
''' The sales invoices by truck layout that SellFactorPrint prints when Ctrl and Shift are held. No
''' layout file stands here: the class names its rptSellFactorTrucks2New3Ixdania.rpt resource.
''' </summary>
Public Class rptSellFactorTrucks2New3Ixdania
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Assignments are ignored. The value must equal the embedded file name exactly.
            Return "rptSellFactorTrucks2New3Ixdania.rpt"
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
            Return "AccWin.AccReports.rptSellFactorTrucks2New3Ixdania.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
