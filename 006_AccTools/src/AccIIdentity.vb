Imports System.Security.Principal

''' <summary>The signed-in user as the program's principal (My.User.CurrentPrincipal.Identity): user name and display name.</summary>
Public Class AccIIdentity
    Implements IIdentity

    Private ReadOnly _Name As String
    ''' <summary>The user's title, as printed on the forms.</summary>
    Public ReadOnly Property DisplayName As String
    Public ReadOnly Property UserID As Integer

    Public Sub New(ByVal User As PublicValues.UserInfo)
        _Name = User.UserName
        DisplayName = User.Title
        UserID = User.ID
    End Sub

    Public ReadOnly Property Name As String Implements IIdentity.Name
        Get
            Return _Name
        End Get
    End Property

    Public ReadOnly Property AuthenticationType As String Implements IIdentity.AuthenticationType
        Get
            Return "AccWin"
        End Get
    End Property

    Public ReadOnly Property IsAuthenticated As Boolean Implements IIdentity.IsAuthenticated
        Get
            Return UserID > 0
        End Get
    End Property
End Class
