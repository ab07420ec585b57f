Imports System.IO

''' <summary>
''' The files kept for an account (its AttachPath folder): the list of the folder's files, with a
''' picture shown for an image; a file opens with its program on a double click.
''' </summary>
Public Class ShowDirectoryImage
    Inherits BaseForm

    Private WithEvents lstFiles As New ListBox
    Private ReadOnly picImage As New PictureBox
    Private ReadOnly Images() As String = {".jpg", ".jpeg", ".png", ".bmp", ".gif", ".tif", ".tiff"}

    ''' <summary>The folder shown.</summary>
    Public Property InitialPath As String = ""

    Public Sub New()
        MyBase.New()
        ' The list is added after the picture, so docking places it at the right first and the
        ' picture fills the space that remains.
        lstFiles.Dock = DockStyle.Right
        lstFiles.Width = 220
        picImage.Dock = DockStyle.Fill
        picImage.SizeMode = PictureBoxSizeMode.Zoom
        Controls.Add(picImage)
        Controls.Add(lstFiles)
        ClientSize = New Size(720, 480)
        StartPosition = FormStartPosition.CenterParent
        Text = "فایل‌های مرتبط"
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' Backslashes become the platform's separator, so a stored Windows-style path also
        ' resolves elsewhere. A Nothing path becomes "", which Directory.Exists rejects.
        Dim Folder As String = If(InitialPath, "").Trim.Replace("\"c, Path.DirectorySeparatorChar)
        Text = "فایل‌های مرتبط: " & InitialPath
        lstFiles.Items.Clear()
        ' For a missing folder, the message is shown and the list stays empty.
        If Not Directory.Exists(Folder) Then
            FenletorLib.AzMsgBox.Show("پوشه «" & InitialPath & "» پیدا نشد.", "توجه")
            Return
        End If
        For Each f As String In Directory.GetFiles(Folder)
            lstFiles.Items.Add(Path.GetFileName(f))
        Next
        ' Selecting the first file raises SelectedIndexChanged, which shows its picture at once.
        If lstFiles.Items.Count > 0 Then lstFiles.SelectedIndex = 0
    End Sub

    Private ReadOnly Property SelectedFile As String
        Get
            If lstFiles.SelectedItem Is Nothing Then Return Nothing
            Return Path.Combine(InitialPath.Trim.Replace("\"c, Path.DirectorySeparatorChar), CStr(lstFiles.SelectedItem))
        End Get
    End Property

    Private Sub lstFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstFiles.SelectedIndexChanged
        ' The old picture is taken off the box before it is disposed, so the box never paints a
        ' disposed image.
        Dim Old As Image = picImage.Image
        picImage.Image = Nothing
        If Old IsNot Nothing Then Old.Dispose()
        Dim f As String = SelectedFile
        ' Only the extensions in Images are compared, in lower case, so "A.JPG" matches. Other
        ' files stay listed with an empty box.
        If f Is Nothing OrElse Array.IndexOf(Images, Path.GetExtension(f).ToLowerInvariant) < 0 Then Return
        Try
            Using s As New FileStream(f, FileMode.Open, FileAccess.Read)
                ' The image read from the stream is copied into a new Bitmap, so the stream and
                ' the file can close.
                picImage.Image = New Bitmap(Image.FromStream(s))
            End Using
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ArgumentException
        End Try
    End Sub

    Private Sub lstFiles_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstFiles.DoubleClick
        Dim f As String = SelectedFile
        If f Is Nothing Then Return
        Try
            ' UseShellExecute makes the system open the file with the program tied to its type.
            Process.Start(New ProcessStartInfo(f) With {.UseShellExecute = True})
        Catch ex As Exception
            FenletorLib.AzMsgBox.Show("فایل باز نشد: " & ex.Message, "توجه")
        End Try
    End Sub
End Class
