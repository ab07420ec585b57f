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

    ''' <summary>
    ''' Opens the company's database named by the settings, reads its configuration, the chart of
    ''' accounts and the signed-in user.
    ''' </summary>
    Private Sub OpenCompany()
        Dim csb As New System.Data.SqlClient.SqlConnectionStringBuilder With {.DataSource = My.Settings.DBServer,
            .InitialCatalog = My.Settings.DBName, .UserID = My.Settings.DBUser, .Password = My.Settings.DBPassword}
        Dim Port As String = Environment.GetEnvironmentVariable("ACC_SQL_PORT")
        If Not String.IsNullOrEmpty(Port) Then csb.DataSource = csb.DataSource.Split(","c)(0) & "," & Port
        AccWin.AccTools.SharedData.Open(csb.ConnectionString)
        AccWin.AccTools.SharedData.LoadConfiguration()
        AccWin.AccTools.SharedData.SetCurrentUser(My.Settings.UserName)
        AccWin.AccTools.SharedData.daSmallLists.Fill(AccWin.AccTools.SharedData.dsoApp.SmallLists)
        AccWin.AccReports.Accounts.LoadAccList(AccWin.AccTools.SharedData.dsoAccounts, AccWin.AccTools.SharedData.MainConnection, True)
        AccWin.AccTools.SharedData.daWarehouseInfo.Fill(AccWin.AccTools.SharedData.dsoAccounts.AccWarehouseInfo)
        AccWin.AccTools.SharedData.daPersonInfo.Fill(AccWin.AccTools.SharedData.dsoAccounts.AccPersonInfo)
        lblCompany.Text = AccWin.AccTools.SharedData.AppConfig.Company.Title
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblCompany.Text = My.Settings.DBName
        Try
            OpenCompany()
        Catch ex As Exception
            FenletorLib.azExceptionShow.Show(ex, Text, "اتصال به پایگاه داده ممکن نشد")
        End Try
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
    End Sub
End Class
