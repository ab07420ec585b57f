''' <summary>
''' The program's main window: one menu item per job, grouped by area.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' Adds an item to a menu group that opens a job.
    ''' </summary>
    Private Sub AddJob(ByVal Group As ToolStripMenuItem, ByVal Text As String, ByVal Job As Action)
        Dim Item As New ToolStripMenuItem(Text)
        AddHandler Item.Click, Sub() Job()
        Group.DropDownItems.Add(Item)
    End Sub

    ''' <summary>
    ''' Shows a form as a child of the main window.
    ''' </summary>
    Private Sub ShowChild(ByVal Child As Form)
        Child.MdiParent = Me
        Child.Show()
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblCompany.Text = My.Settings.DBName
#If ACCPENDING Then
        AddJobsBalance()
        AddJobsLedger()
        AddJobsDocuments()
        AddJobsCheques()
        AddJobsFactors()
        AddJobsSellFactor()
        AddJobsWarehouse()
        AddJobsWarehouseReports()
        AddJobsPOS()
        AddJobsTools()
#End If
    End Sub
End Class
