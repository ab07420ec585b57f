' Lays out and prints a point-of-sale receipt and lets the user edit its layout on a paper panel.
' The Draw helpers turn layout coordinates into device positions by adding the active layout's
' margin, and when printing they also subtract the calibration offsets. Clicking the panel in
' define mode hit-tests the mouse point against the layout's rectangles and widths and picks one
' active item. The mouse wheel or the arrow keys then change that item through the MoveLocation
' overloads, and SetLocations is called after each change. Painting goes through DrawItems with a
' guard flag so that paint calls cannot nest.
Imports System.Drawing.Printing
Imports System.IO
Imports AccWinData

Partial Public Class POSPrint
    Inherits AccWin.AccTools.BaseForm

    'Print Tool
    '---------------------------------------
#If False Then
    Private Const DPM As Double = 3.7795275590551185
#End If

    Private WithEvents pnlPaper As Panel

    ''' <summary>
    ''' Always returns True. DrawTextCount goes up on every call, including the early returns. On
    ''' paper, fields no taller than 2 are skipped. On screen they are drawn in gray so they can
    ''' still be found and selected.
    ''' </summary>
    Public Function DrawText(gr As Graphics, IsActive As Boolean, ItemFont As Font, Loc As Rectangle, Text As String, Optional Container As Rectangle = Nothing) As Boolean

        DrawTextCount += 1

        If Text Is Nothing Then Return True
        If Loc.Height <= 2 AndAlso Not _IsScreen Then Return True

        Dim ItemBrsh As SolidBrush = Brsh

        ' OrElse binds looser than AndAlso, so this reads as height ≤ 2, or (a container was given
        ' and Loc lies outside it). With the default Container, Width is 0 and the overlap test
        ' never runs.
        If Loc.Height <= 2 OrElse Container.Width <> 0 AndAlso Not Loc.IntersectsWith(Container) Then
            If _IsScreen Then
                ItemBrsh = GrayBrsh
            Else
                Return True
            End If
        End If

        ' On screen, a blank field gets placeholder text so the user can still see and click it;
        ' printed output keeps the blank.
        If Text.Trim.Length <= 0 AndAlso _IsScreen Then Text = "«خالي»"

        Dim ScreenRec As RectangleF

        ' Layout coordinates are relative to the margin box, so the margin's origin is added here.
        ' For example, Loc.X = 20 with Margin.Left = 10 gives 30.
        ScreenRec.X = Loc.X + ActivePOS.Margin.Left
        ScreenRec.Y = Loc.Y + ActivePOS.Margin.Top
        ScreenRec.Width = Loc.Width
        ScreenRec.Height = Loc.Height

        If Not _IsScreen Then
            If ScreenRec.Width <= 2 OrElse ScreenRec.Height <= 2 Then Return True

            ' The calibration shift is applied only to printed output, to line up with the
            ' physical paper; the screen preview is not shifted.
            ScreenRec.X -= CalibrateX
            ScreenRec.Y -= CalibrateY
        End If

        If ScreenRec.Width > 0 Then
            ' A scaled copy of the font is built and disposed on each call, so the caller's
            ' ItemFont is never changed or released here.
            Dim Fnt As New Font(ItemFont.FontFamily, ItemFont.Size * ZoomRatio, ItemFont.Style, ItemFont.Unit, ItemFont.GdiCharSet)
            AccWin.AccTools.PageText.Draw(gr, _IsScreen, Text, Fnt, ItemBrsh, ScreenRec, StrFormat)
            Fnt.Dispose()

            If DefinePOS Then
                If IsActive Then
                    gr.DrawRectangle(ActivePen, ScreenRec.X, ScreenRec.Y, ScreenRec.Width, ScreenRec.Height)
                End If
            End If
        Else
            ' A zero-width field draws no text, so in define mode the active one is shown as a
            ' vertical line at its left edge and stays visible.
            If DefinePOS Then
                If IsActive Then
                    gr.DrawLine(ActivePen, ScreenRec.X, ScreenRec.Y, ScreenRec.X, ScreenRec.Y + ScreenRec.Height)
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Follows the same margin and calibration mapping as DrawText. The image file is reloaded and
    ''' released on every call, and if the file is missing only the image is skipped; the active
    ''' outline is still drawn.
    ''' </summary>
    Public Function DrawImage(gr As Graphics, IsActive As Boolean, Loc As Rectangle, ImageFile As String) As Boolean

        ' Very small image boxes are skipped only outside define mode, so they can still be
        ' selected while editing the layout.
        If Loc.Width <= 2 OrElse Loc.Height <= 2 Then
            If Not DefinePOS Then Return True
        End If

        Dim ScreenRec As RectangleF

        ScreenRec.X = Loc.X + ActivePOS.Margin.Left
        ScreenRec.Y = Loc.Y + ActivePOS.Margin.Top
        ScreenRec.Width = Loc.Width
        ScreenRec.Height = Loc.Height

        If Not _IsScreen Then
            ScreenRec.X -= CalibrateX
            ScreenRec.Y -= CalibrateY
        End If

        If ScreenRec.Width > 0 Then
            If File.Exists(ImageFile) Then
                Using Img As Image = Image.FromFile(ImageFile)
                    gr.DrawImage(Img, ScreenRec.X, ScreenRec.Y, ScreenRec.Width, ScreenRec.Height)
                End Using
            End If

            If DefinePOS Then
                If IsActive Then
                    gr.DrawRectangle(ActivePen, ScreenRec.X, ScreenRec.Y, ScreenRec.Width, ScreenRec.Height)
                End If
            End If
        Else
            If DefinePOS Then
                If IsActive Then
                    gr.DrawLine(ActivePen, ScreenRec.X, ScreenRec.Y, ScreenRec.X, ScreenRec.Y + ScreenRec.Height)
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Loc is passed by value, so the margin and calibration shifts here do not change the caller's
    ''' rectangle. In define mode the active item gets only the active pen. Boxes with a side of 2
    ''' or less are drawn gray, which only happens on screen because on paper they return at the
    ''' first check.
    ''' </summary>
    Private Sub DrawRectangle(gr As Graphics, IsActive As Boolean, Loc As Rectangle)

        If Not (Loc.Width > 2 AndAlso Loc.Height > 2) AndAlso Not _IsScreen Then Return

        Loc.X += ActivePOS.Margin.Left
        Loc.Y += ActivePOS.Margin.Top

        If Not _IsScreen Then
            Loc.X -= CalibrateX
            Loc.Y -= CalibrateY
        End If

        If DefinePOS Then
            If IsActive Then gr.DrawRectangle(ActivePen, Loc) : Return
        End If

        If Loc.Width <= 2 OrElse Loc.Height <= 2 Then
            gr.DrawRectangle(Pens.Gray, Loc) : Return
        End If

        gr.DrawRectangle(MyPen, Loc)
    End Sub

    ''' <summary>
    ''' On paper a line whose horizontal and vertical spans are both under 2 is skipped; on screen
    ''' it is drawn gray instead. The test needs both spans to be small, so an ordinary horizontal
    ''' or vertical line still passes.
    ''' </summary>
    Private Sub DrawLine(gr As Graphics, IsActive As Boolean, Left As Integer, Top As Integer, Right As Integer, Bottom As Integer)

        Left += ActivePOS.Margin.Left
        Top += ActivePOS.Margin.Top
        Right += ActivePOS.Margin.Left
        Bottom += ActivePOS.Margin.Top

        If Not _IsScreen Then
            If Bottom - Top < 2 AndAlso Right - Left < 2 Then Exit Sub

            Left -= CalibrateX
            Top -= CalibrateY
            Right -= CalibrateX
            Bottom -= CalibrateY
        End If

        If DefinePOS Then
            If IsActive Then gr.DrawLine(ActivePen, Left, Top, Right, Bottom) : Return
        End If

        If Bottom - Top < 2 AndAlso Right - Left < 2 Then
            gr.DrawLine(Pens.Gray, Left, Top, Right, Bottom) : Return
        End If

        gr.DrawLine(MyPen, Left, Top, Right, Bottom)

    End Sub

    Private Sub pnlPaper_LostFocus(sender As Object, e As EventArgs) Handles pnlPaper.LostFocus
        ' The selection is cleared only when focus moves to another control inside this form, not
        ' when the whole form loses focus.
        If Not ContainsFocus Then Return

        ActiveItem = ActiveItems.None
        Refresh()
    End Sub

    ''' <summary>
    ''' The point may lie up to 1 unit either side of the line and still count as a hit, because a
    ''' thin line is hard to click exactly.
    ''' </summary>
    Private Function VertLineContains(y1 As Integer, y2 As Integer, x As Integer, P As Point) As Boolean
        Return P.X <= x + 1 AndAlso P.X >= x - 1 AndAlso P.Y >= y1 AndAlso P.Y <= y2

    End Function

    Private Function HorizLineContains(x1 As Integer, x2 As Integer, y As Integer, P As Point) As Boolean
        Return P.X >= x1 AndAlso P.X <= x2 AndAlso P.Y >= y - 1 AndAlso P.Y <= y + 1

    End Function

    Private Sub pnlPaper_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlPaper.MouseDown

        ' Only a single left click in define mode selects an item; double clicks and other buttons
        ' are ignored.
        If Not DefinePOS OrElse e.Button <> MouseButtons.Left OrElse e.Clicks > 1 Then Return

        MouseDownStart = e.Location
        AbortClick = False

        ' Selection runs from MouseDown. If the Click event then fires for the same point, the hit
        ' test finds the same item and returns at the LastActive check without calling
        ' SetLocations again.
        pnlPaper_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Builds the box that holds the number, date, debit and time fields with their labels. It is
    ''' grown by one unit on each side (not below 0 at the left or top) so clicks on its edge also
    ''' count.
    ''' </summary>
    Private Function GetTitleRec() As Rectangle
        Dim r1 As Rectangle = Rectangle.Union(ActivePOS.NumberLblLoc, ActivePOS.NumberLoc)
        Dim r2 As Rectangle = Rectangle.Union(ActivePOS.DateLblLoc, ActivePOS.DateLoc)
        Dim r3 As Rectangle = Rectangle.Union(ActivePOS.DebitLblLoc, ActivePOS.DebitLoc)
        Dim r4 As Rectangle = Rectangle.Union(ActivePOS.TimeLblLoc, ActivePOS.TimeLoc)

        r1 = Rectangle.Union(r1, r2)
        r2 = Rectangle.Union(r3, r4)
        r1 = Rectangle.Union(r1, r2)
        If r1.X > 0 Then r1.X -= 1
        If r1.Y > 0 Then r1.Y -= 1
        r1.Width += 1
        r1.Height += 1

        Return Rectangle.Union(r1, r2)
    End Function

    Private Sub pnlPaper_Click(sender As Object, e As EventArgs) Handles pnlPaper.Click

        If AbortClick Then Return

        ' The auto zoom is recomputed before mapping the point, because the conversion below
        ' depends on ZoomRatio.
        If pnlMain.VerticalScroll.Visible Then SetAutoZoomRatio()

        pnlPaper.Focus()

        Dim P As New Point

        ' Turns panel pixels back into layout units by undoing the scale and then the margin. For
        ' example, if DPM × ZoomRatio were 4, e.X = 400 and Margin.Left = 10, then P.X = 400 / 4 −
        ' 10 = 90.
        P.X = CInt(CType(e, MouseEventArgs).X / DPM / ZoomRatio - ActivePOS.Margin.Left)
        P.Y = CInt(CType(e, MouseEventArgs).Y / DPM / ZoomRatio - ActivePOS.Margin.Top)

        Dim LastActive As ActiveItems = ActiveItem

        ActiveItem = ActiveItems.None

        ' Tests run in order and the first match wins. Single fields come before the title group
        ' and the summary box, so those groups are picked only when the click falls between their
        ' members. Detail row and column lines are found from DetailLoc plus the running sum of
        ' the column widths.
        With ActivePOS
            If .SellerNameLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.SelectName
            ElseIf .LogoLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Logo
            ElseIf .NumberLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.NumberLbl
            ElseIf .NumberLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Number
            ElseIf .DateLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.DateOfLbl
            ElseIf .DateLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.DateOf
            ElseIf .TimeLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.TimeLbl
            ElseIf .TimeLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Time
            ElseIf .DebitLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.DebitLbl
            ElseIf .DebitLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Debit
            ElseIf GetTitleRec.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.TitleItems
            ElseIf .BuyerTitleLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.BuyerTitleLbl
            ElseIf .BuyerTitleLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.BuyerTitle
            ElseIf .BuyerTitleLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.BuyerTitleLbl
            ElseIf HorizLineContains(.DetailLoc.Left, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight, P) Then
                ActiveItem = ActiveItems.DetailTitleHeight
            ElseIf HorizLineContains(.DetailLoc.Left, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight + .ItemHeight, P) Then
                ActiveItem = ActiveItems.ItemHeight
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .TotalPriceWidth, P) Then
                ActiveItem = ActiveItems.TotalPriceLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .TotalPriceWidth + .NetPriceWidth, P) Then
                ActiveItem = ActiveItems.NetPriceLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .TotalPriceWidth + .NetPriceWidth + .UnitWidth, P) Then
                ActiveItem = ActiveItems.UnitLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .TotalPriceWidth + .NetPriceWidth + .UnitWidth + .ValueWidth, P) Then
                ActiveItem = ActiveItems.ValueLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .TotalPriceWidth + .NetPriceWidth + .UnitWidth + .ValueWidth + .TitleWidth, P) Then
                ActiveItem = ActiveItems.TitleLine
            ElseIf VertLineContains(.SummaryLoc.Top, .SummaryLoc.Bottom, .SumWidth, P) Then
                ActiveItem = ActiveItems.SumLine
            ElseIf .SumLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.SumLbl
            ElseIf .SumLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Sum
            ElseIf .DiscontLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.DiscontLbl
            ElseIf .DiscontLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Discont
            ElseIf .PayPosLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.PayPosLbl
            ElseIf .PayPosLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.PayPos
            ElseIf .PayableLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.PayableLbl
            ElseIf .PayableLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Payable
            ElseIf .PayableAlphabetLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.PayableAlphabet
            ElseIf .SummaryLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Summary
            ElseIf .DescriptionLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.DescriptionLbl
            ElseIf .DescriptionLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Description
            ElseIf .Note1Loc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Note1
            ElseIf .Note2Loc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Note2
            ElseIf .Note3Loc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Note3
            ElseIf .NoteEndLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.NoteEnd
            Else
                ActiveItem = ActiveItems.None
            End If
        End With

        ' Clicking the item that is already active changes nothing and does not lay out again.
        If LastActive = ActiveItem Then Return

        tspHelp.Text = "حركت چرخ موس همراه با Ctrl = حركت افقي | حركت چرخ موس همراه با Shift = تغيير اندازه "
        SetLocations()

    End Sub

    ''' <summary>
    ''' One wheel notch reports a Delta of 120 and moves one layout unit. Scrolling up (positive
    ''' Delta) lowers the value. Shift sets the width, Ctrl the X, Alt the height, and no modifier
    ''' the Y. Resize = False keeps the width and height fixed when a rectangle moves along with its
    ''' group.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, e As MouseEventArgs, Optional Resize As Boolean = True)

        If Not DefinePOS Then Return

        If My.Computer.Keyboard.ShiftKeyDown Then 'change width
            If Resize Then

                ' CInt uses banker's rounding. A half notch (Delta = 60) on width 10 gives 9.5,
                ' which rounds to 10, so the width does not change.
                Dim NewWidth As Integer = CInt(Loc.Width - e.Delta / 120I)

                ' The width stays in the range 5 up to (but not including) the margin width; the
                ' margin itself may widen up to the paper's right edge. Any result outside that
                ' range resets it to 5.
                If NewWidth >= 5 AndAlso (NewWidth < ActivePOS.Margin.Width OrElse (Loc = ActivePOS.Margin AndAlso Loc.X + NewWidth <= Paper.Width)) Then
                    Loc.Width = NewWidth
                Else
                    Loc.Width = 5
                End If

            End If
        ElseIf My.Computer.Keyboard.CtrlKeyDown Then 'change X
            ' An X outside 0 up to (not including) the margin width is reset to 0, not clamped to
            ' the nearest end. For example, X = 0 with Delta = 120 gives −1, so X stays at 0.
            Dim NewX As Integer = CInt(Loc.X - e.Delta / 120I)

            If NewX >= 0 AndAlso NewX < ActivePOS.Margin.Width Then
                Loc.X = NewX
            Else
                Loc.X = 0
            End If

        ElseIf My.Computer.Keyboard.AltKeyDown Then 'change Height
            ' The height is clamped: a negative result becomes 0, and a result at or above the
            ' margin height becomes the margin height.
            If Resize Then
                Dim NewHeight As Integer = CInt(Loc.Height - e.Delta / 120I)

                If NewHeight >= 0 AndAlso NewHeight < ActivePOS.Margin.Height Then
                    Loc.Height = NewHeight
                Else
                    Loc.Height = If(NewHeight < 0, 0, ActivePOS.Margin.Height)
                End If
            End If

        Else 'change y
            ' As with X, a Y outside the margin height resets to 0. For example, Y = 5 with Delta
            ' = −240 gives 7.
            Dim NewY As Integer = CInt(Loc.Y - e.Delta / 120I)

            If NewY >= 0 AndAlso NewY < ActivePOS.Margin.Height Then
                Loc.Y = NewY
            Else
                Loc.Y = 0
            End If
        End If

        tspInfo.Text = RectToStr(Loc)

    End Sub

    ''' <summary>
    ''' Used for the column widths and row heights, which are single integers. Shift checks them
    ''' against the margin width, and the other keys against the margin height.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, e As MouseEventArgs)

        If Not DefinePOS Then Return

        Dim v As Integer

        ' A Delta of −120 at Loc = Margin.Width − 1 gives Margin.Width, which is out of range, so
        ' it snaps to the upper end (Margin.Width).
        If My.Computer.Keyboard.ShiftKeyDown Then
            ' Unlike the rectangle overload's position and width, a value out of range snaps to an
            ' end chosen by the sign of Delta instead of going to 0.
            v = CInt(Loc - e.Delta / 120I)

            If v >= 0 AndAlso v < ActivePOS.Margin.Width Then
                Loc = v
            ElseIf e.Delta > 0 Then
                Loc = 0
            Else
                Loc = ActivePOS.Margin.Width
            End If
        Else 'change y
            v = CInt(Loc - e.Delta / 120I)

            If v >= 0 AndAlso v < ActivePOS.Margin.Height Then
                Loc = v
            ElseIf e.Delta > 0 Then
                Loc = 0
            Else
                Loc = ActivePOS.Margin.Height
            End If

        End If

        tspInfo.Text = Loc.ToString

    End Sub

    Private Sub pnlPaper_MouseWheel(sender As Object, e As MouseEventArgs) Handles pnlPaper.MouseWheel

        If Not DefinePOS Then Return

        tspHelp.Text = "حركت چرخ موس = حركت عمودي | حركت چرخ موس همراه با Ctrl = حركت افقي | حركت چرخ موس همراه با Shift = تغيير عرض | حركت چرخ موس همراه با Alt = تغيير ارتفاع "

        ' The help text is shown even when nothing is selected; the move itself needs an active
        ' item and a non-zero Delta.
        If DesignMode OrElse ActiveItem = ActiveItems.None OrElse e.Delta = 0 Then Exit Sub

        Select Case ActiveItem
            Case ActiveItems.DateOf : MoveLocation(ActivePOS.DateLoc, e)
            Case ActiveItems.DateOfLbl : MoveLocation(ActivePOS.DateLblLoc, e)
            Case ActiveItems.Time : MoveLocation(ActivePOS.TimeLoc, e)
            Case ActiveItems.TimeLbl : MoveLocation(ActivePOS.TimeLblLoc, e)
            Case ActiveItems.DebitLbl : MoveLocation(ActivePOS.DebitLblLoc, e)
            Case ActiveItems.Debit : MoveLocation(ActivePOS.DebitLoc, e)
            ' The title group moves as a whole only for plain or Ctrl scrolling. With Shift or Alt
            ' nothing happens, so the fields are never resized together.
            Case ActiveItems.TitleItems
                If Not My.Computer.Keyboard.ShiftKeyDown AndAlso Not My.Computer.Keyboard.AltKeyDown Then
                    MoveLocation(ActivePOS.DateLoc, e)
                    MoveLocation(ActivePOS.DateLblLoc, e)

                    MoveLocation(ActivePOS.TimeLoc, e)
                    MoveLocation(ActivePOS.TimeLblLoc, e)

                    MoveLocation(ActivePOS.DebitLblLoc, e)
                    MoveLocation(ActivePOS.DebitLoc, e)

                    MoveLocation(ActivePOS.NumberLoc, e)
                    MoveLocation(ActivePOS.NumberLblLoc, e)
                End If

            Case ActiveItems.Description : MoveLocation(ActivePOS.DescriptionLoc, e)
            Case ActiveItems.DescriptionLbl : MoveLocation(ActivePOS.DescriptionLblLoc, e)

            Case ActiveItems.TitleLine : MoveLocation(ActivePOS.TitleWidth, e)
            Case ActiveItems.DetailTitleHeight : MoveLocation(ActivePOS.DetailTitleHeight, e)
            Case ActiveItems.PayPos : MoveLocation(ActivePOS.PayPosLoc, e)
            Case ActiveItems.PayPosLbl : MoveLocation(ActivePOS.PayPosLblLoc, e)
            Case ActiveItems.Discont : MoveLocation(ActivePOS.DiscontLoc, e)
            Case ActiveItems.DiscontLbl : MoveLocation(ActivePOS.DiscontLblLoc, e)

            ' ItemHeight is kept at 1 or more after the move, while the integer overload itself
            ' allows 0.
            Case ActiveItems.ItemHeight : MoveLocation(ActivePOS.ItemHeight, e) : If ActivePOS.ItemHeight <= 0 Then ActivePOS.ItemHeight = 1
            Case ActiveItems.Logo : MoveLocation(ActivePOS.LogoLoc, e)
            Case ActiveItems.Margin : MoveLocation(ActivePOS.Margin, e)
            Case ActiveItems.NetPriceLine : MoveLocation(ActivePOS.NetPriceWidth, e)
            Case ActiveItems.Number : MoveLocation(ActivePOS.NumberLoc, e)
            Case ActiveItems.NumberLbl : MoveLocation(ActivePOS.NumberLblLoc, e)
            Case ActiveItems.Payable : MoveLocation(ActivePOS.PayableLoc, e)
            Case ActiveItems.PayableAlphabet : MoveLocation(ActivePOS.PayableAlphabetLoc, e)
            Case ActiveItems.PayableLbl : MoveLocation(ActivePOS.PayableLblLoc, e)
            Case ActiveItems.Sum : MoveLocation(ActivePOS.SumLoc, e)
            Case ActiveItems.SumLbl : MoveLocation(ActivePOS.SumLblLoc, e)
            Case ActiveItems.SumLine : MoveLocation(ActivePOS.SumWidth, e)
            ' The summary box is moved or resized, and its members move by the same amount without
            ' being resized. Each member is clamped on its own, so one near an edge can snap to 0
            ' while the others shift.
            Case ActiveItems.Summary
                MoveLocation(ActivePOS.SummaryLoc, e)
                MoveLocation(ActivePOS.SumLoc, e, False)
                MoveLocation(ActivePOS.SumLblLoc, e, False)
                MoveLocation(ActivePOS.PayableLoc, e, False)
                MoveLocation(ActivePOS.PayableLblLoc, e, False)
                MoveLocation(ActivePOS.PayPosLoc, e, False)
                MoveLocation(ActivePOS.PayPosLblLoc, e, False)
                MoveLocation(ActivePOS.DiscontLoc, e, False)
                MoveLocation(ActivePOS.DiscontLblLoc, e, False)
            Case ActiveItems.SelectName : MoveLocation(ActivePOS.SellerNameLoc, e)
            Case ActiveItems.TotalPriceLine : MoveLocation(ActivePOS.TotalPriceWidth, e)
            Case ActiveItems.UnitLine : MoveLocation(ActivePOS.UnitWidth, e)
            Case ActiveItems.ValueLine : MoveLocation(ActivePOS.ValueWidth, e)
            Case ActiveItems.Note1 : MoveLocation(ActivePOS.Note1Loc, e)
            Case ActiveItems.Note2 : MoveLocation(ActivePOS.Note2Loc, e)
            Case ActiveItems.Note3 : MoveLocation(ActivePOS.Note3Loc, e)
            Case ActiveItems.NoteEnd : MoveLocation(ActivePOS.NoteEndLoc, e)
        End Select

        SetLocations()

    End Sub

    Private Sub pnlPaper_Paint(sender As Object, e As PaintEventArgs) Handles pnlPaper.Paint
        ' Guards against nested paint calls while DrawItems runs; Finally clears the flag even if
        ' drawing throws.
        If Painting Then Return

        ' A zero-area clip needs no drawing.
        If e.ClipRectangle.Width = 0 OrElse e.ClipRectangle.Height = 0 Then Return

        Painting = True

        Try
            tspInfo.Text = e.ClipRectangle.ToString

            DrawItems(e.Graphics, True)
        Finally
            Painting = False
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub me_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows one KeyPress each time BypassKey is set, then clears the flag.
        If DesignMode OrElse Not BypassKey Then Return

        e.Handled = True
        BypassKey = False
    End Sub

    ''' <summary>
    ''' Arrow keys move the box by one unit, and Shift plus an arrow resizes it instead. The height
    ''' never goes below 2 and the width never below 5. X and Y run from 0 up to the margin width
    ''' and height, both ends included. Only an exact Shift modifier resizes, so Ctrl+Shift moves
    ''' the box instead.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, e As KeyEventArgs, Optional Resize As Boolean = True)

        If Not DefinePOS Then Return

        Select Case e.KeyCode
            Case Keys.Up
                If e.Modifiers = Keys.Shift Then
                    If Resize AndAlso Loc.Height > 2 Then Loc.Height -= 1
                ElseIf Loc.Y > 0 Then
                    Loc.Y -= 1
                End If

                ' Marking the arrow keys as handled tells the caller the key was used here; other
                ' keys are left unhandled.
                e.Handled = True

            Case Keys.Down
                If e.Modifiers = Keys.Shift Then
                    If Resize AndAlso Loc.Height < ActivePOS.Margin.Height Then Loc.Height += 1
                ElseIf Loc.Y < ActivePOS.Margin.Height Then
                    Loc.Y += 1
                End If

                e.Handled = True

            Case Keys.Left
                If e.Modifiers = Keys.Shift Then
                    If Resize AndAlso Loc.Width > 5 Then Loc.Width -= 1
                ElseIf Loc.X > 0 Then
                    Loc.X -= 1
                End If

                e.Handled = True

            Case Keys.Right
                If e.Modifiers = Keys.Shift Then
                    If Resize AndAlso Loc.Width < ActivePOS.Margin.Width Then Loc.Width += 1
                ElseIf Loc.X < ActivePOS.Margin.Width Then
                    Loc.X += 1
                End If

                e.Handled = True

        End Select

        If e.Handled = True Then tspHelp.Text = "فلش‌ها = حركت | فلش چپ و راست همراه با Shift = تغيير عرض | فلش بالا و پايين همراه با Shift = تغيير ارتفاع | فلش همراه Ctrl = انتخاب عنوان بعدي/قبلي"
        ' The coordinate readout is refreshed even when the key was not an arrow.
        tspInfo.Text = RectToStr(Loc)

    End Sub

    ''' <summary>
    ''' Left or Up lowers the value and Right or Down raises it. The value stays between 1 and the
    ''' margin width, even for values that are measured vertically.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, e As KeyEventArgs)

        If Not DefinePOS Then Return

        Select Case e.KeyCode
            Case Keys.Left, Keys.Up
                If Loc > 1 Then Loc -= 1
                e.Handled = True
            Case Keys.Right, Keys.Down
                If Loc < ActivePOS.Margin.Width Then Loc += 1
                e.Handled = True
        End Select

        If e.Handled Then tspHelp.Text = "فلش چپ و راست = حركت به چپ و راست"
        tspInfo.Text = Loc.ToString

    End Sub

End Class
