''' <summary>
''' The voucher layout that DocPrint prints when Ctrl is held. No layout file stands here: the class
''' names its rptDocumentAlterio.rpt resource.
''' </summary>
Public Class rptDocumentAlterio
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Assignments are ignored. The value must equal the embedded file name exactly.
            Return "rptDocumentAlterio.rpt"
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
            Return "AccWin.AccReports.rptDocumentAlterio.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
