' Draws the parts of the form's print layout onto a Graphics surface: trimmed text, text split
' into one boxed character per cell, images from bytes or bitmaps, a rotated watermark text, an
' alpha-faded watermark image, rounded outlines, fills and lines. Most helpers shift the item by
' ActiveFactor.Margin and scale fonts by ZoomRatio. They share the form's brushes, pens and the
' StrFormat object. Items 2 px tall or less are skipped unless DefineFactor is set, and in that
' mode the active item also gets an ActivePen outline. The mouse and focus handlers at the end
' select or clear the active item on pnlPaper.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Security.Cryptography
Imports FenletorLib
Imports AccWinData
Imports AccWin.AccTools
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Imports AccWin.AccTools.SharedData.SharedData1
Partial Public Class FactorPrint
  Inherits AccWin.AccTools.BaseFormRad

  '' For Mouse Change Size

  Public Function DrawText45(ByVal gr As System.Drawing.Graphics, ByVal IsActive As Boolean, ByVal ItemFont As Drawing.Font, ByVal Loc As Rectangle, ByVal Text As String) As Boolean
    If Text IsNot Nothing Then Text = Text.Trim
    If Text Is Nothing Then Return (True)
    If Loc.Height <= 2 AndAlso Not DefineFactor Then Return True
    ' The watermark's alpha comes from WatermarkTransparency, so 0 draws nothing and 255 draws it
    ' opaque.
    Dim myBrush As New SolidBrush(Color.FromArgb(SharedData.AppConfig.Factor.WatermarkTransparency, Color.DarkGoldenrod))
    Dim r As RectangleF
    ' X is negated and Y is kept, and no margin offset is added. The paper-specific translation
    ' below then places the text.
    r.X = 0 - Loc.X
    r.Y = Loc.Y
    r.Width = Loc.Width
    r.Height = Loc.Height
    If r.Width <= 0 Then
      myBrush.Dispose()
      Return True
    End If
    ' Example: Width 200, X -20, Height 100, Y 40 gives the point (90, 70). The halves are Doubles
    ' converted to Integer by the Point constructor.
    Dim rorigin = New Point((r.Width + r.X) / 2, (r.Height + r.Y) / 2)  '''  middle of rectangle

    gr.RenderingOrigin = rorigin

    ' The font is enlarged twice. Example: size 10, ZoomRatio 1.5 and WatermarkSize 3 give 45.
    Dim fnt As Font = New Drawing.Font(ItemFont.FontFamily, ItemFont.Size * ZoomRatio * SharedData.AppConfig.Factor.WatermarkSize, ItemFont.Style, ItemFont.Unit, ItemFont.GdiCharSet)

    ' Saving the state lets Restore undo the translate and rotate, so later drawing on gr is not
    ' tilted.
    Dim grState As GraphicsState = gr.Save()
    ' Each paper size listed gets its own fixed offset. Any other size falls back to the same
    ' offset as 297 by 210.
    If Paper.Width = 148 AndAlso Paper.Height = 210 Then
      gr.TranslateTransform(-70, r.Height / 2 - 10)

    ElseIf Paper.Width = 210 AndAlso Paper.Height = 148 Then
      gr.TranslateTransform(-40, r.Height / 2 + 30)

    ElseIf Paper.Width = 210 AndAlso Paper.Height = 297 Then
      gr.TranslateTransform(-90, r.Height / 2 - 20)

    ElseIf Paper.Width = 297 AndAlso Paper.Height = 210 Then
      gr.TranslateTransform(-40, r.Height / 2 + 20)

    ElseIf Paper.Width = 297 AndAlso Paper.Height = 420 Then
      gr.TranslateTransform(-120, r.Height / 2 - 40)

    Else
      gr.TranslateTransform(-40, r.Height / 2 + 20)
    End If

    ' The angle is negated, so a positive WatermarkDegre turns the text counterclockwise on the
    ' y-down surface.
    gr.RotateTransform(0 - SharedData.AppConfig.Factor.WatermarkDegre)
    gr.SmoothingMode = SmoothingMode.HighQuality
    ' These alignments are set on the shared StrFormat and are not restored afterwards, so later
    ' DrawPageString calls see centered text.
    StrFormat.Alignment = StringAlignment.Center
    StrFormat.LineAlignment = StringAlignment.Center
    gr.DrawString(Text, fnt, myBrush, r, StrFormat)
    fnt.Dispose()
    myBrush.Dispose()
    gr.Restore(grState)
    Return True
  End Function

  Public Function DrawText(ByVal gr As System.Drawing.Graphics, ByVal IsActive As Boolean, ByVal ItemFont As Drawing.Font, ByVal Loc As Rectangle, ByVal Text As String, Optional Container As Rectangle = Nothing) As Boolean
    If Text IsNot Nothing Then Text = Text.Trim
    DrawTextCount = DrawTextCount + 1
    ' A zero or negative size becomes 5 by 3 before the height check. For example, a 0-high item
    ' becomes 3 high and is still drawn.
    If Loc.Width <= 0 Then Loc.Width = 5
    If Loc.Height <= 0 Then Loc.Height = 3
    If Text Is Nothing Then Return (True)
    If Loc.Height <= 2 AndAlso Not DefineFactor Then Return True
    Dim MyBrush As SolidBrush = Brsh
    ' An empty Container (Width 0, the default) skips this test. An item outside the container is
    ' drawn gray on screen and dropped when printing.
    If Container.Width <> 0 Then
      If Not Loc.IntersectsWith(Container) Then
        If _IsScreen Then
          MyBrush = GrayBrsh
        Else
          Return True
        End If
      End If
    End If

    ' Items 1 or 2 px tall only reach this line in design mode, and they are grayed there.
    If Loc.Height <= 2 Then
      MyBrush = GrayBrsh
    End If

    ' On screen, blank text is replaced by a placeholder word so the item stays visible in the
    ' layout.
    If Text.Trim.Length <= 0 AndAlso _IsScreen Then
      Text = "«خالی»"
    End If

    Dim r As RectangleF
    ' Loc is relative to the page's printable area, so the margins turn it into surface
    ' coordinates.
    r.X = Loc.X + ActiveFactor.Margin.Left
    r.Y = Loc.Y + ActiveFactor.Margin.Top
    r.Width = Loc.Width
    r.Height = Loc.Height

    If r.Width <= 0 Then
      If DefineFactor Then
        If IsActive Then gr.DrawLine(ActivePen, r.X, r.Y, r.X, r.Y + r.Height)
      End If
      Return True
    End If

    ' The zoomed font is created per call and disposed right after drawing.
    Dim fnt As Font = New Drawing.Font(ItemFont.FontFamily, ItemFont.Size * ZoomRatio, ItemFont.Style, ItemFont.Unit, ItemFont.GdiCharSet)
    DrawPageString(gr, Text, fnt, MyBrush, r, StrFormat)
    fnt.Dispose()

    If DefineFactor Then
      ' Only the active item in design mode gets the outline, using the configured corner
      ' diameter.
      If IsActive Then DrawRoundedRectangle(gr, ActivePen, r, SharedData.AppConfig.Factor.PrintRecCorners)
    End If

    Return True
  End Function

  Public Function DrawTextWithRec(ByVal gr As System.Drawing.Graphics, ByVal IsActive As Boolean, ByVal ItemFont As Drawing.Font, ByVal Loc As Rectangle, ByVal Text As String, Container As Rectangle, ByVal MaxDigit As Integer) As Boolean
    If Text IsNot Nothing Then Text = Text.Trim
    DrawTextCount = DrawTextCount + 1
    If Text Is Nothing Then Return (True)
    ' The width is rounded to a multiple of MaxDigit so every cell has an equal whole width.
    ' Example: width 100 and MaxDigit 6 give CInt(16.67) = 17, so the width becomes 102. MaxDigit
    ' must be positive.
    Loc.Width = MaxDigit * CInt(Loc.Width / MaxDigit)
    If Loc.Height <= 2 AndAlso Not DefineFactor Then Return True
    Dim MyBrush As SolidBrush = Brsh
    If Container.Width <> 0 Then
      If Not Loc.IntersectsWith(Container) Then
        If _IsScreen Then
          MyBrush = GrayBrsh
        Else
          Return True
        End If
      End If
    End If

    If Text.Trim.Length <= 0 AndAlso _IsScreen Then
      Text = "«خالی»"
    End If

    Dim r As RectangleF
    r.X = Loc.X + ActiveFactor.Margin.Left
    r.Y = Loc.Y + ActiveFactor.Margin.Top
    r.Width = Loc.Width
    r.Height = Loc.Height

    If r.Width <= 0 Then
      If DefineFactor Then
        If IsActive Then gr.DrawLine(ActivePen, r.X, r.Y, r.X, r.Y + r.Height)
      End If
      Return True
    End If

    Dim fnt As Font = New Drawing.Font(ItemFont.FontFamily, ItemFont.Size * ZoomRatio, ItemFont.Style, ItemFont.Unit, ItemFont.GdiCharSet)

    ' r now holds one cell. The loop walks it left to right, boxing each cell with MyPen.
    r.Width = r.Width / MaxDigit
    For i = 1 To MaxDigit
      Dim rs As New Rectangle(r.X, r.Y, r.Width, r.Height)

      gr.DrawRectangle(MyPen, rs)
      ' The text is right-aligned in the cells. With MaxDigit 5 and "123", cells 1 and 2 stay
      ' empty and cells 3 to 5 get '1', '2' and '3'. Text longer than MaxDigit keeps only its last
      ' MaxDigit characters.
      If MaxDigit - i + 1 <= Text.Length Then

        DrawPageString(gr, Text.Substring(Text.Length - MaxDigit + i - 1, 1), fnt, MyBrush, r, StrFormat)
      End If
      r.X = r.X + r.Width
    Next
    fnt.Dispose()


    If DefineFactor Then
      If IsActive Then
        ' The loop moved r.X and narrowed r, so the full box is rebuilt for the outline.
        r.X = Loc.X + ActiveFactor.Margin.Left
        r.Y = Loc.Y + ActiveFactor.Margin.Top
        r.Width = Loc.Width
        r.Height = Loc.Height
        DrawRoundedRectangle(gr, ActivePen, r, SharedData.AppConfig.Factor.PrintRecCorners)
      End If
    End If
    Return True
  End Function

  Public Function DrawImage(ByVal gr As System.Drawing.Graphics, ByVal IsActive As Boolean, ByVal Loc As Rectangle, ByVal ImageFile As Byte()) As Boolean
    If ImageFile Is Nothing Then Return (True)
    If Loc.Height <= 2 AndAlso Not DefineFactor Then Return True

    Dim r As RectangleF
    r.X = Loc.X + ActiveFactor.Margin.Left
    r.Y = Loc.Y + ActiveFactor.Margin.Top
    r.Width = Loc.Width
    r.Height = Loc.Height

    If r.Width <= 0 Then
      If DefineFactor Then
        If IsActive Then gr.DrawLine(ActivePen, r.X, r.Y, r.X, r.Y + r.Height)
      End If
      Return True
    End If
    If (ImageFile IsNot Nothing) Then
      ' The bytes are decoded on every call. A failure is reported and shown in a dialog, and the
      ' method still returns True.
      Using ms = New MemoryStream(ImageFile)
        Try
          Using img = Image.FromStream(ms)
            gr.DrawImage(img, r.X, r.Y, r.Width, r.Height)
          End Using
        Catch ex As Exception
          Common.ReportErrors(ex, "", True)
          azExceptionShow.Show(ex, "خطا", "وضعیت پیش بینی نشده احتمالا فایل داده شده تصویر نیست.")
        End Try
      End Using
    End If


    If DefineFactor Then
      ' This outline uses square corners, unlike the rounded outline drawn for text.
      If IsActive Then gr.DrawRectangle(ActivePen, r.X, r.Y, r.Width, r.Height)
    End If
    Return True
  End Function

  ''' <summary>
  ''' No margin offset and no design outline are applied here. The image is drawn at Loc exactly.
  ''' </summary>
  Public Function DrawWaretmarkImage(ByVal gr As System.Drawing.Graphics, ByVal Loc As Rectangle, ByVal ImageFile As Byte()) As Boolean
    If ImageFile Is Nothing Then Return (True)
    If Loc.Height <= 2 AndAlso Not DefineFactor Then Return True

    Dim r As RectangleF
    r.X = Loc.X
    r.Y = Loc.Y
    r.Width = Loc.Width
    r.Height = Loc.Height

    If r.Width > 0 AndAlso ImageFile IsNot Nothing Then
      Using ms = New MemoryStream(ImageFile)
        Try
          ' Image.FromStream must yield a Bitmap. A cast failure lands in the same catch as
          ' undecodable bytes.
          Using bm = CType(Image.FromStream(ms), Bitmap)
          Using bm2 = New Bitmap(bm.Width, bm.Height)

          For i = 0 To bm2.Height - 1
            For j = 0 To bm2.Width - 1
              Dim nc As Color = bm.GetPixel(j, i)
              ' Every pixel keeps its RGB, but its alpha is replaced. With transparency 40, fully
              ' transparent pixels also become alpha 40. The per-pixel loop costs time in
              ' proportion to image area.
              nc = Color.FromArgb(SharedData.AppConfig.Factor.WatermarkTransparency, nc.R, nc.G, nc.B)
              bm2.SetPixel(j, i, nc)
            Next
          Next
          gr.DrawImage(bm2, r.X, r.Y, r.Width, r.Height)
          End Using
          End Using

        Catch ex As Exception
          Common.ReportErrors(ex, "", True)
          azExceptionShow.Show(ex, "خطا", "وضعیت پیش بینی نشده احتمالا فایل داده شده تصویر نیست.")
        End Try
      End Using
    End If
    Return True
  End Function

  ''' <summary>
  ''' The caller keeps ownership of Image, and this method does not dispose it.
  ''' </summary>
  Public Function DrawImage(ByVal gr As System.Drawing.Graphics, ByVal IsActive As Boolean, ByVal Loc As Rectangle, ByVal Image As Bitmap) As Boolean
    If Loc.Height <= 2 AndAlso Not DefineFactor Then Return True
    Dim r As RectangleF
    r.X = Loc.X + ActiveFactor.Margin.Left
    r.Y = Loc.Y + ActiveFactor.Margin.Top
    r.Width = Loc.Width
    r.Height = Loc.Height

    If r.Width <= 0 Then
      If DefineFactor Then
        If IsActive Then gr.DrawLine(ActivePen, r.X, r.Y, r.X, r.Y + r.Height)
      End If
      Return True
    End If
    gr.DrawImage(Image, r.X, r.Y, r.Width, r.Height)

    If DefineFactor Then
      If IsActive Then gr.DrawRectangle(ActivePen, r.X, r.Y, r.Width, r.Height)
    End If
    Return True
  End Function

  Public Sub FillSellBuyRectangle(ByVal objGraphics As Graphics, ByVal Loc As RectangleF)
    objGraphics.FillRectangle(ActiveFactor.SellerBackground, Loc)
  End Sub

  Public Sub FillEvenRectangle(ByVal objGraphics As Graphics, ByVal Loc As RectangleF)
    objGraphics.FillRectangle(ActiveFactor.EvenBackground, Loc)
  End Sub

  ''' <summary>
  ''' Draws a rounded-corner rectangle in the specified graphics sur-face using the specified diameter for the rounded corners.
  ''' </summary>
  ''' <param name="objGraphics">Grahpics from the paint handler</param>
  ''' <param name="Loc">The inner sizing of the rectangle</param>
  ''' <param name="m_diameter">The diameter of the rounded corner</param>
  Public Sub DrawRoundedRectangle(ByVal objGraphics As Graphics, ByVal UsePen As Pen, ByVal Loc As RectangleF, ByVal m_diameter As Integer)
    Dim rectOrg As RectangleF = Loc
    ' The diameter is clamped to the smaller side. Example: 100 by 40 with diameter 60 gives 40,
    ' so the top edge runs from X+20 to X+80.
    If m_diameter > Loc.Width Then m_diameter = Loc.Width
    If m_diameter > Loc.Height Then m_diameter = Loc.Height
    Dim arcRectangle As New RectangleF(Loc.Location, New Size(m_diameter, m_diameter))
    ' The corners go clockwise from top-left, covering 180 to 270, 270 to 360, 0 to 90 and 90 to
    ' 180 degrees. Each straight edge is shortened by half the diameter at both ends. A diameter
    ' of 0 draws only four full lines.
    If m_diameter > 0 Then
      objGraphics.DrawArc(UsePen, arcRectangle, 180, 90)
    End If
    objGraphics.DrawLine(UsePen, Loc.X + CInt(m_diameter / 2), Loc.Y, Loc.X + Loc.Width - CInt(m_diameter / 2), Loc.Y)
    ' arcRectangle is moved corner by corner: right, then down, then back left.
    arcRectangle.X = rectOrg.Right - m_diameter
    If m_diameter > 0 Then
      objGraphics.DrawArc(UsePen, arcRectangle, 270, 90)
    End If
    objGraphics.DrawLine(UsePen, Loc.X + Loc.Width, Loc.Y + CInt(m_diameter / 2), Loc.X + Loc.Width, Loc.Y + Loc.Height - CInt(m_diameter / 2))
    arcRectangle.Y = rectOrg.Bottom - m_diameter
    If m_diameter > 0 Then
      objGraphics.DrawArc(UsePen, arcRectangle, 0, 90)
    End If
    objGraphics.DrawLine(UsePen, Loc.X + CInt(m_diameter / 2), Loc.Y + Loc.Height, Loc.X + Loc.Width - CInt(m_diameter / 2), Loc.Y + Loc.Height)
    arcRectangle.X = rectOrg.Left
    If m_diameter > 0 Then
      objGraphics.DrawArc(UsePen, arcRectangle, 90, 90)
    End If
    objGraphics.DrawLine(UsePen, Loc.X, Loc.Y + CInt(m_diameter / 2), Loc.X, Loc.Y + Loc.Height - CInt(m_diameter / 2))

  End Sub

  ''' <summary>
  ''' Draws a rounded-corner rectangle in the specified graphics sur-face using the specified diameter for the rounded corners.
  ''' </summary>
  ''' <param name="gr">Grahpics from the paint handler</param>
  ''' <param name="Loc">The inner sizing of the rectangle</param>
  Private Sub DrawRectangle(ByVal gr As System.Drawing.Graphics, ByVal IsActive As Boolean, ByVal Loc As Rectangle)
    ' Loc is a copy, so the margin shift does not affect the caller. In design mode the active
    ' item is drawn with ActivePen only. Otherwise MyPen is used.
    If Loc.Height <= 2 AndAlso Not DefineFactor Then Exit Sub
    Loc.X = Loc.X + ActiveFactor.Margin.Left
    Loc.Y = Loc.Y + ActiveFactor.Margin.Top
    If DefineFactor Then
      If IsActive Then
        DrawRoundedRectangle(gr, ActivePen, Loc, SharedData.AppConfig.Factor.PrintRecCorners)
        Exit Sub

      End If
    End If
    DrawRoundedRectangle(gr, MyPen, Loc, SharedData.AppConfig.Factor.PrintRecCorners)
  End Sub

  Private Sub DrawRectangleFill(ByVal gr As System.Drawing.Graphics, ByVal Loc As Rectangle)
    If Loc.Height <= 2 AndAlso Not DefineFactor Then Exit Sub
    Loc.X = Loc.X + ActiveFactor.Margin.Left
    Loc.Y = Loc.Y + ActiveFactor.Margin.Top
    FillSellBuyRectangle(gr, Loc)
  End Sub

  Private Sub DrawRectangleFillEven(ByVal gr As System.Drawing.Graphics, ByVal Loc As Rectangle)
    If Loc.Height <= 2 AndAlso Not DefineFactor Then Exit Sub
    Loc.X = Loc.X + ActiveFactor.Margin.Left
    Loc.Y = Loc.Y + ActiveFactor.Margin.Top
    FillEvenRectangle(gr, Loc)
  End Sub

  Private Sub DrawLine(ByVal gr As System.Drawing.Graphics, ByVal IsActive As Boolean, ByVal Left As Integer, ByVal Top As Integer, ByVal Right As Integer, ByVal Bottom As Integer)
    ' Both endpoints are shifted by the same margins, so the line keeps its length and direction.
    Left = Left + ActiveFactor.Margin.Left
    Top = Top + ActiveFactor.Margin.Top
    Right = Right + ActiveFactor.Margin.Left
    Bottom = Bottom + ActiveFactor.Margin.Top
    If DefineFactor Then
      If IsActive Then
        gr.DrawLine(ActivePen, Left, Top, Right, Bottom)
        Exit Sub
      End If
    End If
    gr.DrawLine(MyPen, Left, Top, Right, Bottom)
  End Sub

  Private Sub pnlPaper_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPaper.LostFocus
    ' The selection is cleared only while focus is still inside this form. The item is deselected
    ' and the paper is repainted.
    If Not ContainsFocus Then Exit Sub
    ActiveItem = ActiveItems.None
    Refresh()
  End Sub

  Private Function VertLineContains(ByVal y1 As Integer, ByVal y2 As Integer, ByVal x As Integer, ByVal P As Point) As Boolean
    ' This is a hit test with a 1 px tolerance on each side of x and an inclusive y1 to y2 range.
    ' Exit Function returns False. With x = 50, points with X from 49 to 51 hit. It needs y1 <=
    ' y2.
    If P.X > x + 1 OrElse P.X < x - 1 Then Exit Function
    If P.Y < y1 OrElse P.Y > y2 Then Exit Function
    Return True
  End Function

  Private Function HorizLineContains(ByVal x1 As Integer, ByVal x2 As Integer, ByVal y As Integer, ByVal P As Point) As Boolean

    ' This mirrors VertLineContains with the axes swapped. It needs x1 <= x2, and P.Y may be y-1
    ' to y+1.
    If P.X < x1 OrElse P.X > x2 Then Exit Function
    If P.Y < y - 1 OrElse P.Y > y + 1 Then Exit Function
    Return True
  End Function
  Private Sub pnlPaper_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseDown
    ' This works only in design mode. Double clicks and non-left buttons are ignored, so one press
    ' selects once.
    If Not DefineFactor Then Exit Sub

    If e.Button <> MouseButtons.Left OrElse e.Clicks > 1 Then Exit Sub
    ' The press point is recorded before the click handler runs, so the handler and later mouse
    ' moves can measure from it.
    MouseDownStart = e.Location
    AbortClick = Nothing

    pnlPaper_Click(sender, e)

  End Sub
End Class
