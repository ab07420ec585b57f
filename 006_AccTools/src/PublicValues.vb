Imports System.Data.SqlClient

''' <summary>
''' Values that hold for the whole run: the connection settings of the company's database, the
''' signed-in user and the active year.
''' </summary>
Public Module PublicValues

    ''' <summary>
    ''' The connection string of the company's database, set by the start before anything opens a
    ''' connection. Its Initial Catalog names the company (and the year) in use.
    ''' </summary>
    Public Property ConnectionString As String = ""

    ''' <summary>The user signed in; Access holds the user's rights, a bit per permitted action.</summary>
    Public CurUser As New UserInfo

    ''' <summary>The financial year of the database in use (the number that ends its name, e.g. "AccWin 1405").</summary>
    Public ReadOnly Property ActiveYear As Integer
        Get
            Dim Parts() As String = New SqlConnectionStringBuilder(ConnectionString).InitialCatalog.Split(" "c)
            Dim Y As Integer
            If Parts.Length > 1 AndAlso Integer.TryParse(Parts(Parts.Length - 1), Y) Then Return Y
            Return 0
        End Get
    End Property

    ''' <summary>A new, closed connection to the company's database; Timeout is the connect timeout in seconds.</summary>
    Public Function GetConnection(ByVal Timeout As Integer) As SqlConnection
        Dim csb As New SqlConnectionStringBuilder(ConnectionString)
        If Timeout > 0 Then csb.ConnectTimeout = Timeout
        Return New SqlConnection(csb.ConnectionString)
    End Function

    ''' <summary>The background jobs that open a connection of their own.</summary>
    Public Enum BackgroundWorkerCode
        Factor = 1
    End Enum

    ''' <summary>A new, closed connection for a background job.</summary>
    Public Function GetConnection(ByVal Code As BackgroundWorkerCode) As SqlConnection
        Return GetConnection(240)
    End Function

    ''' <summary>The jobs that ask for a connection of their own by name.</summary>
    Public Enum ConnectionLifetime
        GetConnectionLifetime = 0
    End Enum

    Public Enum ScreenIDs
        BuyBill = 1
    End Enum

    Public Function GetConnection(ByVal Lifetime As ConnectionLifetime) As SqlConnection
        Return GetConnection(240)
    End Function

    Public Function GetConnection(ByVal Screen As ScreenIDs) As SqlConnection
        Return GetConnection(240)
    End Function

    ''' <summary>The print bits of CurUser.Access.Reports, one per book level.</summary>
    Public Enum AccessLevelValues As Long
        GeneralReports = 524288
        SubAccountsReports = 2097152
        AccountsReports = 8388608
        AccountsReports2_3 = 33554432
    End Enum

    ''' <summary>Bits of CurUser.Access.Document: showing a voucher.</summary>
    Public Enum AccessLevelDocValues As Long
        DocBasketView = 2
    End Enum

    ''' <summary>Bits of CurUser.Access.Document besides showing (2) and printing (65536) vouchers.</summary>
    Public Enum AccessLevels As Long
        SearchDoc = 4
    End Enum

    ''' <summary>The databases the program works on.</summary>
    Public Enum BaseType
        ''' <summary>The company's database on this computer (the one in use).</summary>
        AccComputerDB = 0
    End Enum

    ''' <summary>A new, closed connection to one of the program's databases.</summary>
    Public Function GetConnection(ByVal Base As BaseType) As SqlConnection
        Return GetConnection(240)
    End Function

    ''' <summary>A new, closed connection to another database of the same server (another year of the company).</summary>
    Public Function GetConnection(ByVal DataBaseName As String, Optional ByVal Timeout As Integer = 240) As SqlConnection
        Dim csb As New SqlConnectionStringBuilder(ConnectionString)
        If DataBaseName IsNot Nothing AndAlso DataBaseName.Trim <> "" Then csb.InitialCatalog = DataBaseName.Trim
        If Timeout > 0 Then csb.ConnectTimeout = Timeout
        Return New SqlConnection(csb.ConnectionString)
    End Function

    ''' <summary>
    ''' The program's databases on the server, each as "caption,database", for the reports that
    ''' combine years. The program's databases end in the year; Year other than 0 keeps that year's only.
    ''' </summary>
    Public Function AccWinDatabSelist(ByVal Year As Integer) As ArrayList
        Dim List As New ArrayList
        Dim Current As String = New SqlConnectionStringBuilder(ConnectionString).InitialCatalog
        Dim Prefix As String = Current
        Dim Parts() As String = Current.Split(" "c)
        If Parts.Length > 1 AndAlso IsNumeric(Parts(Parts.Length - 1)) Then Prefix = Current.Substring(0, Current.Length - Parts(Parts.Length - 1).Length)
        Using cn As SqlConnection = GetConnection(30)
            cn.Open()
            Using com As New SqlCommand("SELECT name FROM sys.databases WHERE name LIKE @Prefix ORDER BY name", cn)
                com.Parameters.AddWithValue("@Prefix", Prefix.Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]") & "%")
                Using rd As SqlDataReader = com.ExecuteReader
                    While rd.Read
                        Dim Name As String = rd.GetString(0)
                        If Year <> 0 AndAlso Not Name.EndsWith(" " & Year) Then Continue While
                        List.Add(Name & "," & Name)
                    End While
                End Using
            End Using
        End Using
        Return List
    End Function

    ''' <summary>
    ''' How many levels of second details stand under a detail (AccDetailDetail of the chart of
    ''' accounts, DetailID1 over DetailID2): 1 for a detail with none. A detail that comes back
    ''' under itself gives 100 or more.
    ''' </summary>
    Public Function FindMaxDetailDepth(ByVal DetailID As Long) As Integer
        Return DetailDepth(DetailID, 1)
    End Function

    Private Function DetailDepth(ByVal DetailID As Long, ByVal Level As Integer) As Integer
        If Level >= 100 Then Return Level
        Dim Deepest As Integer = Level
        For Each r As DataRow In SharedData.dsoAccounts.AccDetailDetail.Rows
            If r.RowState <> DataRowState.Deleted AndAlso CLng(r("DetailID1")) = DetailID Then
                Deepest = Math.Max(Deepest, DetailDepth(CLng(r("DetailID2")), Level + 1))
                If Deepest >= 100 Then Return Deepest
            End If
        Next
        Return Deepest
    End Function

    ''' <summary>The signed-in user.</summary>
    Public Class UserInfo
        Public ID As Integer
        Public UserName As String = ""
        Public Title As String = ""
        Public Access As New UserAccess
    End Class

    ''' <summary>A user's rights: each field is a set of bits, one per permitted action of that part of the program.</summary>
    Public Class UserAccess
        Public Account As Long
        Public Document As Long
        Public Reports As Long
        Public Cheque As Long
        Public Factor As Long
        Public Kharid As Long
        Public Warehouse As Long
        Public POS As Long
        ''' <summary>The warehouses the user may use, their numbers separated by "و" (e.g. "1و3"); empty for all.</summary>
        Public Warehouses As String = ""
        ''' <summary>A row filter of AccList rows the user may not see; empty for none.</summary>
        Public AccountNotViewFilter As String = ""
    End Class
End Module
