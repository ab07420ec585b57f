Imports System.Reflection
Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools

''' <summary>
''' Dialogs whose OK button carries DialogResult OK and whose Click handler refuses the input,
''' shown modally and clicked as a user would; the start's password change.
''' </summary>
Public Class DialogsTests
    Implements IClassFixture(Of SampleCompany)

    ''' <summary>
    ''' Runs Show, which shows a dialog T modally; once it is up, Fill fills it and its OK button is clicked from
    ''' the dialog's message loop, then the dialog is closed if it is still open. True when the dialog was still
    ''' open after the click.
    ''' </summary>
    Private Shared Function ClickOk(Of T As Form)(ByVal Show As Action, ByVal Fill As Action(Of T)) As Boolean
        Dim Clicked, StillOpen As Boolean, Dialog As T = Nothing
        Dim Ticker As New Timer With {.Interval = 100}
        AddHandler Ticker.Tick,
            Sub()
                If Dialog Is Nothing Then
                    Dialog = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                    If Dialog Is Nothing Then Return
                    Fill(Dialog)
                    Dialog.BeginInvoke(Sub()
                                           DocumentsCompany.Member(Of Button)(Dialog, "btnOk").PerformClick()
                                           Clicked = True
                                       End Sub)
                ElseIf Clicked AndAlso Not Application.OpenForms.OfType(Of Form).Any(Function(f) f.Modal AndAlso f IsNot Dialog AndAlso f.Visible) Then
                    Ticker.Stop()
                    StillOpen = Dialog.Visible
                    Dialog.Close()
                End If
            End Sub
        Ticker.Start()
        Try
            Show()
        Finally
            Ticker.Stop()
            Ticker.Dispose()
        End Try
        Return StillOpen
    End Function

    ''' <summary>Puts back the sample's password (kept as it is, without a salt).</summary>
    Private Shared Sub RestorePassword()
        FactorsTests.Scalar("UPDATE SecUser SET Password=N'admin', HashSalt=NULL WHERE ID=1")
    End Sub

    ''' <summary>The start's job ابزار/تغییر رمز عبور with the old password, the new one and its repeat; gives the messages it shows.</summary>
    Private Shared Function ChangePassword(ByVal OldPassword As String, ByVal NewPassword As String) As List(Of String)
        Using Main As New AccWin.MainForm
            Dim Job = GetType(AccWin.MainForm).GetMethod("ChangePassword", BindingFlags.Instance Or BindingFlags.NonPublic)
            Return DocumentsCompany.CloseMessages(
                Sub() ClickOk(Of SecChangedPass)(Sub() Job.Invoke(Main, Nothing),
                    Sub(Form)
                        DocumentsCompany.Member(Of TextBox)(Form, "txtCurPass").Text = OldPassword
                        DocumentsCompany.Member(Of TextBox)(Form, "txtPassword").Text = NewPassword
                        DocumentsCompany.Member(Of TextBox)(Form, "txtRepeat").Text = NewPassword
                    End Sub))
        End Using
    End Function

    <Fact>
    Public Sub EmptyTitleKeepsTheComputedAccountDialogOpen()
        Using Form As New DefineComputedAccount
            Dim StillOpen As Boolean
            Dim Messages = DocumentsCompany.CloseMessages(Sub() StillOpen = ClickOk(Of DefineComputedAccount)(Sub() Form.ShowDialog(), Sub(f) DocumentsCompany.Member(Of TextBox)(f, "txtTitle").Text = " "))
            Assert.True(StillOpen)
            Assert.Contains("عنوان", Assert.Single(Messages))
        End Using
    End Sub

    <Fact>
    Public Sub DifferentRepeatKeepsThePasswordDialogOpen()
        Using Form As New SecChangedPass
            Dim StillOpen As Boolean
            Dim Messages = DocumentsCompany.CloseMessages(
                Sub() StillOpen = ClickOk(Of SecChangedPass)(Sub() Form.ShowDialog(),
                    Sub(f)
                        DocumentsCompany.Member(Of TextBox)(f, "txtPassword").Text = "one"
                        DocumentsCompany.Member(Of TextBox)(f, "txtRepeat").Text = "two"
                    End Sub))
            Assert.True(StillOpen)
            Assert.Contains("تكرار رمز عبور", Assert.Single(Messages))
            Assert.Null(Form.HashedPassword)
        End Using
    End Sub

    <Fact>
    Public Sub WrongOldPasswordChangesNothing()
        Try
            Assert.Contains("درست نیست", Assert.Single(ChangePassword("wrong", "new-pass")))
            Assert.Equal("admin", FactorsTests.Scalar("SELECT Password FROM SecUser WHERE ID=1"))
            Assert.Equal(DBNull.Value, FactorsTests.Scalar("SELECT HashSalt FROM SecUser WHERE ID=1"))
        Finally
            RestorePassword()
        End Try
    End Sub

    <Fact>
    Public Sub RightOldPasswordChangesThePassword()
        Try
            ' From the sample's password, kept as it is, then from the hash that change stored.
            Assert.Contains("تغییر کرد", Assert.Single(ChangePassword("admin", "new-pass")))
            Dim Salt As String = CStr(FactorsTests.Scalar("SELECT HashSalt FROM SecUser WHERE ID=1"))
            Assert.Equal(Security.EncryptPassword("new-pass", Salt), FactorsTests.Scalar("SELECT Password FROM SecUser WHERE ID=1"))
            Assert.Contains("تغییر کرد", Assert.Single(ChangePassword("new-pass", "next-pass")))
            Assert.Equal(Security.EncryptPassword("next-pass", Salt), FactorsTests.Scalar("SELECT Password FROM SecUser WHERE ID=1"))
        Finally
            RestorePassword()
        End Try
    End Sub
End Class
