Partial Public Class FactorPrint

    ''' <summary>
    ''' Draws Text in Layout on the invoice's millimetre page (PageUnit Millimeter), where Mono's
    ''' libgdiplus draws text of such a page (PageText.Draw).
    ''' </summary>
    Private Sub DrawPageString(ByVal gr As Graphics, ByVal Text As String, ByVal ItemFont As Font, ByVal TextBrush As Brush, ByVal Layout As RectangleF, ByVal Format As StringFormat)
        PageText.Draw(gr, _IsScreen, Text, ItemFont, TextBrush, Layout, Format)
    End Sub
End Class
