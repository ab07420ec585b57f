Option Strict Off
Option Explicit On

''' <summary>
''' The connection string that the library's TableAdapters open when no connection is given
''' them (My.Settings.AccWinConnectionString). The program's start sets it once it knows the
''' company database.
''' </summary>
Public NotInheritable Class DataSettings

    Private Sub New()
    End Sub

    Public Shared Property ConnectionString() As String
        Get
            Return My.Settings.AccWinConnectionString
        End Get
        Set(ByVal value As String)
            My.Settings("AccWinConnectionString") = value
        End Set
    End Property
End Class
