''' <summary>
''' Right-to-left message box with the buttons asked for. The text may mark parts with &lt;B&gt; (bold)
''' and &lt;RED&gt;, &lt;GRN&gt;, &lt;BLU&gt; (colours); the marks are not shown.
''' </summary>
Public NotInheritable Class AzMsgBox

    ''' <summary>
    ''' No instances: the box is used only through its shared members.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Function Show(ByVal Text As String, Optional ByVal Caption As String = "", Optional ByVal Buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal Icon As MessageBoxIcon = MessageBoxIcon.None, Optional ByVal DefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        ' The form is disposed once ShowDialog returns; the result is the DialogResult of the
        ' button pressed, and closing the form gives Cancel.
        Using f As New MsgForm(Text, Caption, Buttons, Icon, DefaultButton)
            Return f.ShowDialog(OwnerForm)
        End Using
    End Function

    ''' <summary>Tells that the part asked for is not ready yet.</summary>
    Public Shared Sub ShowUnderConstruction()
        Show("این بخش در دست ساخت است و هنوز آماده نیست.", "در دست ساخت", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>The active form of the program, when there is one, so the box shows over it.</summary>
    Friend Shared Function OwnerForm() As IWin32Window
        Dim f As Form = Form.ActiveForm
        ' A hidden form, or one whose handle belongs to another thread, is not used as owner;
        ' Nothing is returned then, and also when the program has no active form.
        If f IsNot Nothing AndAlso f.Visible AndAlso Not f.InvokeRequired Then Return f
        Return Nothing
    End Function

    Private Class MsgForm
        Inherits Form

        Public Sub New(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon, ByVal DefaultButton As MessageBoxDefaultButton)
            Me.Text = Caption
            RightToLeft = RightToLeft.Yes
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            Font = New Font("Tahoma", 9.0!)
            Dim ic As Icon = IconOf(Icon)
            ' The width fits the unmarked text measured in bold, plus 30, held between 220 and
            ' 460: 100 px of text gives 220, 600 px gives 460.
            Dim width As Integer = Math.Max(220, Math.Min(460, TextRenderer.MeasureText(MarkedText.PlainText(Text), New Font(Font, FontStyle.Bold)).Width + 30))
            Dim msg As New MarkedText(Text, width, Font) With {.Location = New Point(12, 14)}
            ' The icon stands on the right of the text, as a right-to-left reader expects.
            Dim iconBox As New PictureBox With {.Size = New Size(40, 40), .SizeMode = PictureBoxSizeMode.CenterImage, .Location = New Point(msg.Right + 8, 14)}
            If ic IsNot Nothing Then iconBox.Image = ic.ToBitmap
            Controls.Add(msg)
            If ic IsNot Nothing Then Controls.Add(iconBox)
            Dim results() As DialogResult = ResultsOf(Buttons)
            ' The bar's own RightToLeft is off so that the form's right-to-left setting, which it
            ' would inherit, does not reverse the flow again.
            Dim bar As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Bottom, .Height = 40, .Padding = New Padding(6), .RightToLeft = RightToLeft.No}
            Dim btns As New List(Of Button)
            For Each r As DialogResult In results
                Dim b As New Button With {.Text = CaptionOf(r), .DialogResult = r, .Size = New Size(80, 26)}
                btns.Add(b)
            Next
            ' The buttons read from the right: the first one asked for stands rightmost.
            For Each b As Button In btns
                bar.Controls.Add(b)
            Next
            Controls.Add(bar)
            ' MessageBoxDefaultButton values are 0, &H100 and &H200, so the division gives button
            ' index 0, 1 or 2; Min keeps it in range, as Button3 with YesNo gives index 1.
            Dim def As Integer = Math.Min(btns.Count - 1, CInt(DefaultButton) \ &H100)
            AcceptButton = btns(def)
            ' Escape presses Cancel when there is one, or the only button of an OK box; YesNo and
            ' AbortRetryIgnore get no Escape button.
            If Array.IndexOf(results, DialogResult.Cancel) >= 0 Then
                CancelButton = btns(Array.IndexOf(results, DialogResult.Cancel))
            ElseIf btns.Count = 1 Then
                CancelButton = btns(0)
            End If
            ActiveControl = btns(def)
            ' Width takes the larger of text plus icon with a 12 margin and the buttons at 86 each
            ' plus 24 (three buttons need 282); height keeps at least 54, the icon's bottom (14 +
            ' 40), above the bar.
            ClientSize = New Size(Math.Max(If(ic Is Nothing, msg.Right, iconBox.Right) + 12, btns.Count * 86 + 24), Math.Max(msg.Bottom, 54) + 12 + bar.Height)
        End Sub

        ''' <summary>
        ''' Hand, Stop, Exclamation and Asterisk share values with Error, Warning and Information,
        ''' so they match here; None gives Nothing and no icon box is added.
        ''' </summary>
        Private Shared Function IconOf(ByVal i As MessageBoxIcon) As Icon
            Select Case i
                Case MessageBoxIcon.Error : Return SystemIcons.Error
                Case MessageBoxIcon.Warning : Return SystemIcons.Warning
                Case MessageBoxIcon.Information : Return SystemIcons.Information
                Case MessageBoxIcon.Question : Return SystemIcons.Question
                Case Else : Return Nothing
            End Select
        End Function

        ''' <summary>
        ''' OK and any value not listed give a single OK button; the array order is the order the
        ''' buttons stand from the right.
        ''' </summary>
        Private Shared Function ResultsOf(ByVal b As MessageBoxButtons) As DialogResult()
            Select Case b
                Case MessageBoxButtons.OKCancel : Return {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : Return {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.YesNoCancel : Return {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.RetryCancel : Return {DialogResult.Retry, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : Return {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case Else : Return {DialogResult.OK}
            End Select
        End Function

        ''' <summary>
        ''' A result without a caption here shows its enum name.
        ''' </summary>
        Private Shared Function CaptionOf(ByVal r As DialogResult) As String
            Select Case r
                Case DialogResult.OK : Return "تایید"
                Case DialogResult.Cancel : Return "انصراف"
                Case DialogResult.Yes : Return "بله"
                Case DialogResult.No : Return "خیر"
                Case DialogResult.Retry : Return "تکرار"
                Case DialogResult.Abort : Return "لغو"
                Case DialogResult.Ignore : Return "نادیده"
                Case Else : Return r.ToString
            End Select
        End Function
    End Class
End Class
