Imports AccWin.AccTools

''' <summary>
''' The sample company ("AccWin 1405" on the SQL Server stand-in, port ACC_SQL_PORT or 14330),
''' opened as the start opens it: configuration, chart of accounts and the admin user.
''' </summary>
Public Class SampleCompany
    ''' <summary>A folder of this test run's own for the files the tests write (runs side by side don't share them).</summary>
    Private Shared ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, "accwin-tests-" & Guid.NewGuid.ToString("N"))).FullName

    Public Sub New()
        Dim Port As String = If(Environment.GetEnvironmentVariable("ACC_SQL_PORT"), "14330")
        SharedData.Open("Data Source=127.0.0.1," & Port & ";Initial Catalog=AccWin 1405;User ID=sa;Password=AccWin")
        SharedData.LoadConfiguration()
        SharedData.SetCurrentUser("admin")
        SharedData.daSmallLists.Fill(SharedData.dsoApp.SmallLists)
        LoadChart()
    End Sub

    ''' <summary>Reads the chart as the start reads it: with its sums, goods and persons (also to restore it after a job that reloads it otherwise).</summary>
    Public Shared Sub LoadChart()
        AccWin.AccReports.Accounts.LoadAccList(SharedData.dsoAccounts, SharedData.MainConnection, True)
        SharedData.daWarehouseInfo.Fill(SharedData.dsoAccounts.AccWarehouseInfo)
        SharedData.daPersonInfo.Fill(SharedData.dsoAccounts.AccPersonInfo)
    End Sub

    ''' <summary>Runs Job (a print) while the print options dialog it opens is accepted as offered (preview).</summary>
    Public Shared Sub AcceptPrintOptions(ByVal Job As Action)
        Dim Accept As New Timer With {.Interval = 200}
        AddHandler Accept.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                    If f.Modal AndAlso TypeOf f Is PrinterOptions Then CType(f, PrinterOptions).btnOk.PerformClick()
                Next
            End Sub
        Accept.Start()
        Try
            Job()
        Finally
            Accept.Stop()
        End Try
    End Sub

    ''' <summary>The path of a file named Name in this run's own folder.</summary>
    Public Shared Function TempFile(ByVal Name As String) As String
        Return IO.Path.Combine(Folder, Name)
    End Function
End Class
