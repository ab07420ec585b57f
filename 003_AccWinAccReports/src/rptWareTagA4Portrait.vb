''' <summary>
''' The stock-take tags (one tag a goods row) on A4 portrait paper, printed by WareTagPrint.
''' No layout file stands here: the class names its rptWareTagA4Portrait.rpt resource.
''' </summary>
Public Class rptWareTagA4Portrait
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Assignments are ignored. The value must equal the embedded file name exactly.
            Return "rptWareTagA4Portrait.rpt"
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
            Return "AccWin.AccReports.rptWareTagA4Portrait.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
