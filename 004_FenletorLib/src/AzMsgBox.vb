''' <summary>
''' Right-to-left message box. The text may mark parts with &lt;B&gt; (bold) and &lt;RED&gt;, &lt;GRN&gt;,
''' &lt;BLU&gt; (colours); the tags are not shown.
''' </summary>
Public NotInheritable Class AzMsgBox

    Private Sub New()
    End Sub

    Public Shared Function Show(ByVal Text As String, Optional ByVal Caption As String = "", Optional ByVal Buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal Icon As MessageBoxIcon = MessageBoxIcon.None, Optional ByVal DefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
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
        If f IsNot Nothing AndAlso f.Visible AndAlso Not f.InvokeRequired Then Return f
        Return Nothing
    End Function

    ''' <summary>Writes marked text into a RichTextBox: &lt;B&gt; bold, &lt;RED&gt; &lt;GRN&gt; &lt;BLU&gt; colours.</summary>
    Friend Shared Sub WriteMarked(ByVal Box As RichTextBox, ByVal Text As String)
        Box.Clear()
        Dim bold As Integer = 0
        Dim colors As New Stack(Of Color)
        Dim baseFont As Font = Box.Font
        Dim parts() As String = System.Text.RegularExpressions.Regex.Split(If(Text, ""), "(</?(?:B|RED|GRN|BLU)>)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        For Each p As String In parts
            Select Case p.ToUpperInvariant
                Case "<B>" : bold += 1
                Case "</B>" : bold = Math.Max(0, bold - 1)
                Case "<RED>" : colors.Push(Color.Red)
                Case "<GRN>" : colors.Push(Color.Green)
                Case "<BLU>" : colors.Push(Color.Blue)
                Case "</RED>", "</GRN>", "</BLU>" : If colors.Count > 0 Then colors.Pop()
                Case Else
                    If p.Length = 0 Then Continue For
                    Box.SelectionStart = Box.TextLength
                    Box.SelectionLength = 0
                    Box.SelectionFont = If(bold > 0, New Font(baseFont, FontStyle.Bold), baseFont)
                    Box.SelectionColor = If(colors.Count > 0, colors.Peek, Box.ForeColor)
                    Box.AppendText(p.Replace(vbCrLf, vbLf))
            End Select
        Next
        Box.SelectionStart = 0
    End Sub

    ''' <summary>Text without its marks.</summary>
    Friend Shared Function PlainText(ByVal Text As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(If(Text, ""), "</?(?:B|RED|GRN|BLU)>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

    Private Class MsgForm
        Inherits Form

        Public Sub New(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon, ByVal DefaultButton As MessageBoxDefaultButton)
            Me.Text = Caption
            RightToLeft = RightToLeft.Yes
            RightToLeftLayout = True
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            Font = New Font("Tahoma", 9.0!)
            Dim plain As String = PlainText(Text)
            Dim sz As Size = TextRenderer.MeasureText(plain, New Font(Font, FontStyle.Bold), New Size(420, 0), TextFormatFlags.WordBreak)
            Dim iconBox As New PictureBox With {.Size = New Size(40, 40), .SizeMode = PictureBoxSizeMode.CenterImage, .Location = New Point(12, 14)}
            Dim ic As Icon = IconOf(Icon)
            If ic IsNot Nothing Then iconBox.Image = ic.ToBitmap
            Dim msg As New RichTextBox With {.ReadOnly = True, .BorderStyle = BorderStyle.None, .BackColor = BackColor, .RightToLeft = RightToLeft.Yes,
                .ScrollBars = RichTextBoxScrollBars.None, .TabStop = False, .Font = Font,
                .Location = New Point(If(ic Is Nothing, 12, 60), 14), .Size = New Size(Math.Max(200, sz.Width + 20), Math.Min(500, sz.Height + 20))}
            WriteMarked(msg, Text)
            Controls.Add(msg)
            If ic IsNot Nothing Then Controls.Add(iconBox)
            Dim results() As DialogResult = ResultsOf(Buttons)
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
            Dim def As Integer = Math.Min(btns.Count - 1, CInt(DefaultButton) \ &H100)
            AcceptButton = btns(def)
            If Array.IndexOf(results, DialogResult.Cancel) >= 0 Then
                CancelButton = btns(Array.IndexOf(results, DialogResult.Cancel))
            ElseIf btns.Count = 1 Then
                CancelButton = btns(0)
            End If
            ActiveControl = btns(def)
            ClientSize = New Size(Math.Max(msg.Right + 12, btns.Count * 86 + 24), Math.Max(msg.Bottom, 54) + 12 + bar.Height)
        End Sub

        Private Shared Function IconOf(ByVal i As MessageBoxIcon) As Icon
            Select Case i
                Case MessageBoxIcon.Error : Return SystemIcons.Error
                Case MessageBoxIcon.Warning : Return SystemIcons.Warning
                Case MessageBoxIcon.Information : Return SystemIcons.Information
                Case MessageBoxIcon.Question : Return SystemIcons.Question
                Case Else : Return Nothing
            End Select
        End Function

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
