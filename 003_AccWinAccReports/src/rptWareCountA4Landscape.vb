''' <summary>
''' The goods count layout on landscape or A3 paper, printed by WareCountPrint and
''' WareCountListPrint. No layout file stands here: the class names its rptWareCountA4Landscape.rpt
''' resource.
''' </summary>
Public Class rptWareCountA4Landscape
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Assignments are ignored. The value must equal the embedded file name exactly.
            Return "rptWareCountA4Landscape.rpt"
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
            Return "AccWin.AccReports.rptWareCountA4Landscape.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
