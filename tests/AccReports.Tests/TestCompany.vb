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

    ''' <summary>Runs Job with voucher Number of DocDate added (its lines: TotalID, ControlID, DetailID1, Debit, Credit), given its ID; takes the voucher away after.</summary>
    Public Shared Sub WithVoucher(ByVal Number As Integer, ByVal DocDate As Date, ByVal Lines(,) As Long, ByVal Job As Action(Of Long))
        Using cn As New SqlClient.SqlConnection(SharedData.MainConnection.ConnectionString)
            cn.Open()
            Dim Header As Long
            Using cmd As New SqlClient.SqlCommand("INSERT INTO AccDocHeader (Number, UserNumber, DocDate, DocValue, Description, Flags, IsPermanent, UpdateDate, Updater, DocDatePer) " &
                                                  "VALUES (@Number, @Number, @Date, 0, N'آزمون', 1, 1, @Date, 1, @DatePer); SELECT CAST(SCOPE_IDENTITY() AS bigint)", cn)
                cmd.Parameters.AddWithValue("@Number", Number)
                cmd.Parameters.AddWithValue("@Date", DocDate)
                cmd.Parameters.AddWithValue("@DatePer", New FenletorLib.PersianDate(DocDate).Value(True, False, False, "/"))
                Header = CLng(cmd.ExecuteScalar())
            End Using
            Try
                For i As Integer = 0 To Lines.GetLength(0) - 1
                    Using cmd As New SqlClient.SqlCommand("INSERT INTO AccDocItem (HeaderID, TotalID, ControlID, DetailID1, DetailID2, Debit, Credit, Description, ShowOrder, RelationID, UpdateDate, Updater) VALUES " &
                                                          "(@H, @T, @C, @D, 0, @Debit, @Credit, N'آزمون', @Order, 1, GETDATE(), 1)", cn)
                        cmd.Parameters.AddWithValue("@H", Header)
                        cmd.Parameters.AddWithValue("@T", Lines(i, 0))
                        cmd.Parameters.AddWithValue("@C", Lines(i, 1))
                        cmd.Parameters.AddWithValue("@D", Lines(i, 2))
                        cmd.Parameters.AddWithValue("@Debit", Lines(i, 3))
                        cmd.Parameters.AddWithValue("@Credit", Lines(i, 4))
                        cmd.Parameters.AddWithValue("@Order", i + 1)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                Job(Header)
            Finally
                Using cmd As New SqlClient.SqlCommand("DELETE FROM AccDocItem WHERE HeaderID=@H; DELETE FROM AccDocHeader WHERE ID=@H", cn)
                    cmd.Parameters.AddWithValue("@H", Header)
                    cmd.ExecuteNonQuery()
                End Using
            End Try
        End Using
    End Sub

    ''' <summary>The path of a file named Name in this run's own folder.</summary>
    Public Shared Function TempFile(ByVal Name As String) As String
        Return IO.Path.Combine(Folder, Name)
    End Function
End Class
