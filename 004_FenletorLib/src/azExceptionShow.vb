''' <summary>Shows an exception to the user: the caller's message, the error's message and, on request, its details.</summary>
Public NotInheritable Class azExceptionShow

    Private Sub New()
    End Sub

    ''' <summary>
    ''' A Nothing exception shows nothing. The dialog is modal, and Using disposes it once it
    ''' closes.
    ''' </summary>
    Public Shared Sub Show(ByRef ex As Exception, Optional ByVal Title As String = "", Optional ByVal Message As String = "")
        If ex Is Nothing Then Return
        Using f As New ExceptionForm(ex, If(String.IsNullOrEmpty(Title), "خطا", Title), Message)
            f.ShowDialog(AzMsgBox.OwnerForm)
        End Using
    End Sub

    Private Class ExceptionForm
        Inherits Form

        Public Sub New(ByVal ex As Exception, ByVal Title As String, ByVal Message As String)
            Text = Title
            RightToLeft = RightToLeft.Yes
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            Font = New Font("Tahoma", 9.0!)
            ClientSize = New Size(460, 100)
            ' The width 436 is the 460 client width minus a 12-pixel margin on each side. The
            ' caller's message comes first with a blank line after it, then the error message in
            ' red.
            Dim msg As New MarkedText(If(String.IsNullOrEmpty(Message), "", Message & vbCrLf & vbCrLf) & "<RED>" & ex.Message & "</RED>", 436, Font) With {.Location = New Point(12, 12)}
            ' The details are left to right for the stack text and hidden at first. LF becomes
            ' CRLF so the TextBox breaks lines, then the doubled CR is collapsed: "a\r\nb" →
            ' "a\r\r\nb" → "a\r\nb".
            Dim details As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Bottom, .Height = 160,
                .RightToLeft = RightToLeft.No, .Visible = False, .Text = ex.ToString.Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf)}
            Dim bar As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Bottom, .Height = 38, .Padding = New Padding(6), .RightToLeft = RightToLeft.No}
            Dim ok As New Button With {.Text = "تایید", .DialogResult = DialogResult.OK, .Size = New Size(80, 26)}
            Dim more As New Button With {.Text = "جزئیات", .Size = New Size(80, 26)}
            AddHandler more.Click, Sub()
                                       details.Visible = Not details.Visible
                                       ' Showing or hiding the details grows or shrinks the form
                                       ' by their height, so the message area keeps its size.
                                       Height += If(details.Visible, details.Height, -details.Height)
                                   End Sub
            ' The bar flows right to left, so OK sits rightmost and Details sits to its left.
            bar.Controls.Add(ok)
            bar.Controls.Add(more)
            Controls.Add(msg)
            Controls.Add(details)
            Controls.Add(bar)
            ' The height fits the measured message, a gap and the button bar; the hidden details
            ' are not counted.
            ClientSize = New Size(460, msg.Bottom + 12 + bar.Height)
            ' Enter and Esc both close the dialog as OK.
            AcceptButton = ok
            CancelButton = ok
        End Sub
    End Class
End Class
