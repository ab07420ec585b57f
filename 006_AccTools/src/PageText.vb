''' <summary>
''' Text on a millimetre page (PageUnit Millimeter), as the invoice (FactorPrint) and the point of
''' sale's receipts and lists draw their layouts.
''' </summary>
Public NotInheritable Class PageText

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Draws Text in Layout (millimetres) on gr. Mono's libgdiplus draws no text on a millimetre page:
    ''' there the text goes onto the printer's page in points, and onto the screen (IsScreen) through a
    ''' world transform in pixels with the font in millimetres (the page's lines are drawn there without
    ''' the page scale, so the text leaves it out as well). Elsewhere it is drawn as it is.
    ''' </summary>
    Public Shared Sub Draw(ByVal gr As Graphics, ByVal IsScreen As Boolean, ByVal Text As String, ByVal ItemFont As Font, ByVal TextBrush As Brush, ByVal Layout As RectangleF, ByVal Format As StringFormat)
        If Type.GetType("Mono.Runtime") Is Nothing OrElse gr.PageUnit <> GraphicsUnit.Millimeter Then
            gr.DrawString(Text, ItemFont, TextBrush, Layout, Format)
            Return
        End If
        Dim State As Drawing2D.GraphicsState = gr.Save()
        Try
            If IsScreen Then
                gr.PageUnit = GraphicsUnit.Pixel
                gr.PageScale = 1
                gr.ScaleTransform(gr.DpiX / 25.4F, gr.DpiY / 25.4F, Drawing2D.MatrixOrder.Append)
                Using MmFont As New Font(ItemFont.FontFamily, ItemFont.SizeInPoints * 25.4F / 72.0F, ItemFont.Style, GraphicsUnit.World, ItemFont.GdiCharSet)
                    gr.DrawString(Text, MmFont, TextBrush, Layout, Format)
                End Using
            Else
                Const PointsPerMm As Single = 72.0F / 25.4F
                gr.PageUnit = GraphicsUnit.Point
                gr.DrawString(Text, ItemFont, TextBrush, New RectangleF(Layout.X * PointsPerMm, Layout.Y * PointsPerMm, Layout.Width * PointsPerMm, Layout.Height * PointsPerMm), Format)
            End If
        Finally
            gr.Restore(State)
        End Try
    End Sub
End Class
