Imports QRCoder

Namespace Global.Tools

    ''' <summary>
    ''' Helpers the prints share: the QR code an invoice prints (drawn by the QRCoder package).
    ''' </summary>
    Public NotInheritable Class [Shared]

        Private Sub New()
        End Sub

        ''' <summary>The QR code of Text as a bitmap, its modules in Fore on Back.</summary>
        Public Shared Function GenerateQRCode(ByVal Text As String, ByVal Fore As Color, ByVal Back As Color) As Bitmap
            Using Generator As New QRCodeGenerator()
                Using Data As QRCodeData = Generator.CreateQrCode(If(Text, ""), QRCodeGenerator.ECCLevel.Q)
                    Using Code As New QRCode(Data)
                        Return Code.GetGraphic(10, Fore, Back, True)
                    End Using
                End Using
            End Using
        End Function
    End Class
End Namespace
