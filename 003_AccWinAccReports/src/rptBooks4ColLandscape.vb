''' <summary>
''' The ledger book layout on landscape or A3 paper, printed by LedgerPrint with the end date
''' column. No layout file stands here: the class names its rptBooks4ColLandscape.rpt resource.
''' </summary>
Public Class rptBooks4ColLandscape
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Assignments are ignored. The value must equal the embedded file name exactly.
            Return "rptBooks4ColLandscape.rpt"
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
            Return "AccWin.AccReports.rptBooks4ColLandscape.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
