''' <summary>The pictures the program shows (logos, signatures): read from their files.</summary>
Public NotInheritable Class ShowImage

    Private Sub New()
    End Sub

    ''' <summary>The picture of a file, read into memory so that the file stays free; Nothing when the file is missing or no picture.</summary>
    Public Shared Function LoadImage(ByVal FileName As String) As Image
        If String.IsNullOrEmpty(FileName) OrElse Not IO.File.Exists(FileName) Then Return Nothing
        Try
            Using s As New IO.MemoryStream(IO.File.ReadAllBytes(FileName))
                Using img As Image = Image.FromStream(s)
                    Return New Bitmap(img)
                End Using
            End Using
        Catch ex As ArgumentException
            Return Nothing
        End Try
    End Function
End Class
