''' <summary>A modeless "please wait" message that stays on top until Hide is called.</summary>
Public NotInheritable Class WaitMessage

    ''' <summary>
    ''' One form is shared by the whole program: Show reuses it and Hide disposes it.
    ''' </summary>
    Private Shared _Form As WaitForm

    Private Sub New()
    End Sub

    ''' <summary>Shows (or updates) the wait message.</summary>
    Public Shared Sub Show(ByVal Message As String, Optional ByVal Title As String = "")
        ' A form that has been closed and disposed is replaced by a new one.
        If _Form Is Nothing OrElse _Form.IsDisposed Then _Form = New WaitForm
        _Form.SetText(Message, Title)
        ' The form is shown with an owner only when it is not already visible; repeated Show calls
        ' just change the text.
        If Not _Form.Visible Then _Form.Show(AzMsgBox.OwnerForm)
        _Form.Refresh()
        ' Refresh and DoEvents make the new text paint before the caller goes back to blocking
        ' work on the UI thread.
        Application.DoEvents()
    End Sub

    ''' <summary>Hides the wait message if it is shown.</summary>
    Public Shared Sub Hide()
        If _Form Is Nothing OrElse _Form.IsDisposed Then Return
        ' The form is closed, disposed and cleared, so the next Show builds a fresh one.
        _Form.Close()
        _Form.Dispose()
        _Form = Nothing
    End Sub

    Private Class WaitForm
        Inherits Form

        Private ReadOnly lblTitle As New Label With {.Dock = DockStyle.Top, .Height = 26, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Tahoma", 9.0!, FontStyle.Bold)}
        Private ReadOnly lblMessage As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedSingle
            ControlBox = False
            ShowInTaskbar = False
            TopMost = True
            StartPosition = FormStartPosition.CenterScreen
            RightToLeft = RightToLeft.Yes
            Font = New Font("Tahoma", 9.0!)
            ClientSize = New Size(340, 90)
            BackColor = Color.LightYellow
            ' The message is added before the title, so the title takes the top strip first and
            ' the message fills what is left.
            Controls.Add(lblMessage)
            Controls.Add(lblTitle)
        End Sub

        Public Sub SetText(ByVal Message As String, ByVal Title As String)
            ' An empty title falls back to a standard "please wait" line.
            lblTitle.Text = If(String.IsNullOrEmpty(Title), "لطفاً صبر کنید...", Title)
            lblMessage.Text = Message
        End Sub
    End Class
End Class
