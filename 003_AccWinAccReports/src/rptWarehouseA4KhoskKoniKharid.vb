''' <summary>
''' The warehouse ledger layout that WarehouseKhoskKoniKharidPrint prints. No layout file stands
''' here: the class names its rptWarehouseA4KhoskKoniKharid.rpt resource.
''' </summary>
Public Class rptWarehouseA4KhoskKoniKharid
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Assignments are ignored. The value must equal the embedded file name exactly.
            Return "rptWarehouseA4KhoskKoniKharid.rpt"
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
            Return "AccWin.AccReports.rptWarehouseA4KhoskKoniKharid.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
