Imports CrystalDecisions.Windows.Forms

''' <summary>How the program's report viewers are set up: the title of the preview and the viewer's tools.</summary>
Public NotInheritable Class CrystalReport

    Private Sub New()
    End Sub

    ''' <summary>Names the preview after the report (the viewer's form caption) and sets the viewer's tools.</summary>
    Public Shared Sub SetReport(ByVal Viewer As CrystalReportViewer, ByVal Title As String)
        Dim f As Form = Viewer.FindForm
        If f IsNot Nothing Then f.Text = "پیش نمایش " & Title
        Viewer.Tag = Title
        SetToolbar(Viewer)
    End Sub

    ''' <summary>The viewer's tools: no logo, group tree or parameter panel; the report only.</summary>
    Public Shared Sub SetToolbar(ByVal Viewer As CrystalReportViewer)
        Viewer.ShowLogo = False
        Viewer.ShowGroupTreeButton = False
        Viewer.ShowParameterPanelButton = False
        Viewer.EnableDrillDown = False
        Viewer.ToolPanelView = ToolPanelViewType.None
        Viewer.RightToLeft = RightToLeft.Yes
    End Sub
End Class
