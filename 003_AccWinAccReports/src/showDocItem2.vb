''' <summary>
''' Modal detail box for one entry: ShowDialog fills four text boxes from its arguments and returns
''' the dialog result, Activated puts focus in txtSystem, and any arrow, page or Escape key pressed
''' in txtSystem or the form closes it, as Button1 does.
''' </summary>
Public Class ShowDocItem2
    Public Overloads Function ShowDialog(
ByVal SysName As String, ByVal AccTitle As String, _
ByVal AccCode As String, ByVal Description As String) As DialogResult

        txtAccTitle.Text = AccTitle
        txtDescription.Text = Description
        txtSystem.Text = SysName
        txtAccCode.Text = AccCode
        ' The text boxes are filled before MyBase.ShowDialog, because that call does not return
        ' until the form closes.
        Return MyBase.ShowDialog()
    End Function

    Private Sub ShowDocItem2_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtSystem.Focus()
    End Sub
    
    ''' <summary>
    ''' Each closing key is marked as consumed, and the early exit skips any key that an earlier
    ''' handler already took.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSystem.KeyDown, Me.KeyDown
        If e.Handled Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                Me.Close()
            Case Keys.Down
                e.Handled = True
                Me.Close()
            Case Keys.PageUp
                e.Handled = True
                Me.Close()
            Case Keys.PageDown
                e.Handled = True
                Me.Close()
            Case Keys.Left
                e.Handled = True
                Me.Close()
            Case Keys.Right
                e.Handled = True
                Me.Close()
            Case Keys.Escape
                e.Handled = True
                Me.Close()
            Case Keys.Home
                ''Do Nothing
            Case Keys.End
                ''Do Nothing
        End Select

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
