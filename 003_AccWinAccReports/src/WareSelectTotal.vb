Imports AccWin.AccTools
Public Class WareSelectTotal
    Inherits AccWin.AccTools.BaseForm


    ''' <summary>
    ''' Reads and writes the account picker's selection directly, so the form holds no copy of its
    ''' own.
    ''' </summary>
    Public Property SelectedRow() As DataRow
        Get
            Return acAccount.SelectedRow
        End Get
        Set(ByVal value As DataRow)
            acAccount.SetSelected(value)
        End Set
    End Property

#Region " Saving The Document "

    Private Function ValidateOk() As Boolean
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Runs when the form is activated, moving input to the title box only while the picker is
    ''' enabled.
    ''' </summary>
    Private Sub WareSelectTotal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If acAccount.Enabled Then
            acAccount.txtTitle.Focus()
        End If
    End Sub

End Class
