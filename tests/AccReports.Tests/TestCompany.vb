Imports AccWin.AccTools

''' <summary>
''' The sample company ("AccWin 1405" on the SQL Server stand-in, port ACC_SQL_PORT or 14330),
''' opened as the start opens it: configuration, chart of accounts and the admin user.
''' </summary>
Public Class SampleCompany
    Public Sub New()
        Dim Port As String = If(Environment.GetEnvironmentVariable("ACC_SQL_PORT"), "14330")
        SharedData.Open("Data Source=127.0.0.1," & Port & ";Initial Catalog=AccWin 1405;User ID=sa;Password=AccWin")
        SharedData.LoadConfiguration()
        SharedData.SetCurrentUser("admin")
        SharedData.daSmallLists.Fill(SharedData.dsoApp.SmallLists)
        AccWin.AccReports.Accounts.LoadAccList(SharedData.dsoAccounts, SharedData.MainConnection, True)
        SharedData.daWarehouseInfo.Fill(SharedData.dsoAccounts.AccWarehouseInfo)
        SharedData.daPersonInfo.Fill(SharedData.dsoAccounts.AccPersonInfo)
    End Sub
End Class
