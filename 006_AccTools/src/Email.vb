Imports System.Net.Mail

''' <summary>Mail from the program, through the SMTP server of the program's settings (system.net/mailSettings of its .config).</summary>
Public NotInheritable Class Email

    Private Sub New()
    End Sub

    ''' <summary>Sends a mail with a file attached (none when AttachFile is empty); with ShowError a failure is shown, otherwise it is thrown.</summary>
    Public Shared Function SendMail(ByVal AttachFile As String, ByVal [To] As String, ByVal Subject As String, ByVal Body As String, ByVal ShowError As Boolean) As Boolean
        Try
            Using Client As New SmtpClient, Message As New MailMessage
                For Each Address As String In [To].Split(New Char() {";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                    Message.To.Add(Address.Trim)
                Next
                Message.Subject = Subject
                Message.Body = Body
                Message.BodyEncoding = System.Text.Encoding.UTF8
                Message.SubjectEncoding = System.Text.Encoding.UTF8
                If Not String.IsNullOrEmpty(AttachFile) AndAlso IO.File.Exists(AttachFile) Then Message.Attachments.Add(New Attachment(AttachFile))
                Client.Send(Message)
            End Using
            Return True
        Catch ex As Exception When ShowError AndAlso (TypeOf ex Is SmtpException OrElse TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is FormatException)
            Common.ReportErrors(ex, "نامه الکترونیکی ارسال نشد.", True)
            Return False
        End Try
    End Function
End Class
