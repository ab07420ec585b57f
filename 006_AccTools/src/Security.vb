Imports System.Data.SqlClient

''' <summary>The users of the program: their names and their passwords' hashes.</summary>
Public Class Security

    Private Shared ReadOnly UserNames As New Dictionary(Of Long, String)

    ''' <summary>The title of a user (SecUser) by ID; "" for an unknown user. Titles are read once.</summary>
    Public Shared Function GetUserName(ByVal UserID As Long) As String
        SyncLock UserNames
            Dim Name As String = Nothing
            If UserNames.TryGetValue(UserID, Name) Then Return Name
            Try
                Using cn As SqlConnection = PublicValues.GetConnection(30)
                    cn.Open()
                    Using com As New SqlCommand("SELECT Title FROM SecUser WHERE ID=@ID", cn)
                        com.Parameters.AddWithValue("@ID", UserID)
                        Dim o As Object = com.ExecuteScalar
                        Name = If(o Is Nothing OrElse IsDBNull(o), "", CStr(o).Trim)
                    End Using
                End Using
            Catch ex As SqlException
                Return ""
            End Try
            UserNames(UserID) = Name
            Return Name
        End SyncLock
    End Function

    ''' <summary>
    ''' The hash of a password with a salt (SHA-256 of salt and password, in base 64). An empty
    ''' salt is first given a new random value, so that the next call can use the same one.
    ''' </summary>
    Public Shared Function EncryptPassword(ByVal Password As String, ByRef HashSalt As String) As String
        If String.IsNullOrEmpty(HashSalt) Then
            Dim SaltBytes(15) As Byte
            Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider
                rng.GetBytes(SaltBytes)
            End Using
            HashSalt = Convert.ToBase64String(SaltBytes)
        End If
        Using sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create
            Return Convert.ToBase64String(sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(HashSalt & If(Password, ""))))
        End Using
    End Function
End Class
