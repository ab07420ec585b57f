''' <summary>
''' The four-column balance layout on landscape paper, printed by BalancePrint when the balance is
''' printed continuously. No layout file stands here: the class names its
''' rptBalance4ColLandscapeContinues.rpt resource.
''' </summary>
Public Class rptBalance4ColLandscapeContinues
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Assignments are ignored. The value must equal the embedded file name exactly.
            Return "rptBalance4ColLandscapeContinues.rpt"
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
            Return "AccWin.AccReports.rptBalance4ColLandscapeContinues.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
