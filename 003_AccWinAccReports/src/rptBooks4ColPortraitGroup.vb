''' <summary>
''' The ledger book layout on A4 portrait paper grouped by code, printed by LedgerPrint with the end
''' date column. No layout file stands here: the class names its rptBooks4ColPortraitGroup.rpt
''' resource.
''' </summary>
Public Class rptBooks4ColPortraitGroup
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Assignments are ignored. The value must equal the embedded file name exactly.
            Return "rptBooks4ColPortraitGroup.rpt"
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
            Return "AccWin.AccReports.rptBooks4ColPortraitGroup.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
