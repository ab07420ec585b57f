''' <summary>
''' Collects a new password, its repetition and the current password. When the first two match, it
''' normalizes the new and the current text with StandardText, passes each through EncryptPassword
''' with the same HashSalt, and keeps the results for the caller to read after the form closes. The
''' caller sets HashSalt first, then compares OldPassword with its stored value and saves
''' HashedPassword. On a mismatch nothing is stored and the form stays open.
''' </summary>
Public Class SecChangedPass
    Private MyHashedPassword As String
    Private MyHashSalt As String
    Private MyOldPassword As String

    ReadOnly Property OldPassword() As String
        Get
            Return MyOldPassword
        End Get
    End Property
    ReadOnly Property HashedPassword() As String
        Get
            Return MyHashedPassword
        End Get
    End Property
    ''' <summary>The salt of both hashes; set it to the stored password's salt so that OldPassword can be compared with it (empty: a new salt).</summary>
    Property HashSalt() As String
        Get
            Return MyHashSalt
        End Get
        Set(ByVal value As String)
            MyHashSalt = value
        End Set
    End Property

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtPassword.Text = txtRepeat.Text Then
            MyHashedPassword = AccTools.Security.EncryptPassword(FenletorLib.Language.StandardText(txtPassword.Text, False, True), MyHashSalt)
            MyOldPassword = AccTools.Security.EncryptPassword(FenletorLib.Language.StandardText(txtCurPass.Text, False, True), MyHashSalt)
            Close()
        Else
            FenletorLib.AzMsgBox.Show("لازم است «رمز عبور» با «تكرار رمز عبور» عيناً برابر باشد.", "دقت نماييد")
            ' Resetting DialogResult to None keeps a modal dialog from closing on this click, so
            ' the user can correct the entries.
            DialogResult = DialogResult.None
        End If
        txtPassword.Focus()
        txtPassword.SelectAll()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Close()
    End Sub

    Private Sub SecChangedPass_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        txtPassword.Text = ""
        txtRepeat.Text = ""
    End Sub

    Private Sub SecChangedPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' All three boxes are cleared on each load so earlier entries never reappear.
        txtPassword.Text = ""
        txtRepeat.Text = ""
        txtCurPass.Text = ""
        txtPassword.Focus()
    End Sub
End Class
