' Lets the user lay out a printed point-of-sale receipt by moving the selected element
' (ActiveItem) of ActivePOS, zooming the paper preview and picking fonts, then saves the result as
' a definition row. Ctrl+arrow keys change the selection and plain arrow keys shift it at once. A
' mouse drag works in two phases: MouseMove only draws a preview on pnlPaper through the
' DrawLocation overloads, and MouseUp changes ActivePOS through the MoveLocation overloads and
' then calls SetLocations. The handlers share MouseDownStart (X = 0 means no drag),
' PreviuseMouseLoc, OldY (the last drawn guide line), DPM and ZoomRatio, which convert between
' panel pixels and layout units. Every zoom change goes through the text of txtZoom.
Partial Public Class POSPrint
    Inherits AccWin.AccTools.BaseForm

#Region " Define POSPrint form "
    ' ID = 50
    ' Description = FormDefinition
    ' Form = POSPrint
#End Region

    ''' <summary>
    ''' Runs only while the layout editor is active (DefinePOS), outside the designer, with an item
    ''' selected, and only for a key that no earlier handler has already consumed.
    ''' </summary>
    Private Sub me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If DefinePOS AndAlso Not Me.DesignMode AndAlso ActiveItem <> 0 AndAlso Not e.Handled Then

            ' Ctrl+Down or Ctrl+Right selects the next item in the ActiveItems order, and Ctrl+Up
            ' or Ctrl+Left the previous one. The list wraps at Margin and NoteEnd, so Ctrl+Right
            ' on NoteEnd lands on Margin.
            If e.Modifiers = Keys.Control Then
                If e.KeyCode = Keys.Down OrElse
                   e.KeyCode = Keys.Right Then
                    If ActiveItem = ActiveItems.NoteEnd Then
                        ActiveItem = ActiveItems.Margin
                    Else
                        ActiveItem += 1
                    End If
                    e.Handled = True
                ElseIf e.KeyCode = Keys.Up OrElse
                               e.KeyCode = Keys.Left Then
                    If ActiveItem = ActiveItems.Margin Then
                        ActiveItem = ActiveItems.NoteEnd
                    Else
                        ActiveItem -= 1
                    End If
                    e.Handled = True
                End If
            Else
                ' Without Ctrl, the key event goes to the MoveLocation overload for the selected
                ' item, which moves its stored position or size directly. Each rectangle is passed
                ' True as the third argument. Column widths and heights use the two-argument form.
                Select Case ActiveItem
                    Case ActiveItems.DateOf
                        MoveLocation(ActivePOS.DateLoc, e, True)
                    Case ActiveItems.DateOfLbl
                        MoveLocation(ActivePOS.DateLblLoc, e, True)
                    Case ActiveItems.Time
                        MoveLocation(ActivePOS.TimeLoc, e, True)
                    Case ActiveItems.TimeLbl
                        MoveLocation(ActivePOS.TimeLblLoc, e, True)
                    Case ActiveItems.DebitLbl
                        MoveLocation(ActivePOS.DebitLblLoc, e, True)
                    Case ActiveItems.Debit
                        MoveLocation(ActivePOS.DebitLoc, e, True)
                    Case ActiveItems.TitleItems
                        ' TitleItems moves all eight header rectangles (date, time, debit and
                        ' number, each with its label) together. Shift+arrow is ignored here.
                        If e.Modifiers <> Keys.Shift Then
                            MoveLocation(ActivePOS.DateLoc, e, True)
                            MoveLocation(ActivePOS.DateLblLoc, e, True)
                            MoveLocation(ActivePOS.TimeLoc, e, True)
                            MoveLocation(ActivePOS.TimeLblLoc, e, True)
                            MoveLocation(ActivePOS.DebitLblLoc, e, True)
                            MoveLocation(ActivePOS.DebitLoc, e, True)
                            MoveLocation(ActivePOS.NumberLoc, e, True)
                            MoveLocation(ActivePOS.NumberLblLoc, e, True)
                        End If
                    Case ActiveItems.Description
                        MoveLocation(ActivePOS.DescriptionLoc, e, True)
                    Case ActiveItems.DescriptionLbl
                        MoveLocation(ActivePOS.DescriptionLblLoc, e, True)
                    Case ActiveItems.TitleLine
                        MoveLocation(ActivePOS.TitleWidth, e)
                    Case ActiveItems.DetailTitleHeight
                        MoveLocation(ActivePOS.DetailTitleHeight, e)
                    Case ActiveItems.PayPos
                        MoveLocation(ActivePOS.PayPosLoc, e, True)
                    Case ActiveItems.PayPosLbl
                        MoveLocation(ActivePOS.PayPosLblLoc, e, True)
                    Case ActiveItems.Discont
                        MoveLocation(ActivePOS.DiscontLoc, e, True)
                    Case ActiveItems.DiscontLbl
                        MoveLocation(ActivePOS.DiscontLblLoc, e, True)
                    Case ActiveItems.ItemHeight
                        MoveLocation(ActivePOS.ItemHeight, e)
                        ' A row height of zero or less is raised back to 1, so the detail rows
                        ' always keep some height.
                        If ActivePOS.ItemHeight <= 0 Then
                            ActivePOS.ItemHeight = 1
                        End If
                    Case ActiveItems.Logo
                        MoveLocation(ActivePOS.LogoLoc, e, True)
                    Case ActiveItems.Margin
                        MoveLocation(ActivePOS.Margin, e, True)
                    Case ActiveItems.NetPriceLine
                        MoveLocation(ActivePOS.NetPriceWidth, e)
                    Case ActiveItems.Number
                        MoveLocation(ActivePOS.NumberLoc, e, True)
                    Case ActiveItems.NumberLbl
                        MoveLocation(ActivePOS.NumberLblLoc, e, True)
                    Case ActiveItems.Payable
                        MoveLocation(ActivePOS.PayableLoc, e, True)
                    Case ActiveItems.PayableAlphabet
                        MoveLocation(ActivePOS.PayableAlphabetLoc, e, True)
                    Case ActiveItems.PayableLbl
                        MoveLocation(ActivePOS.PayableLblLoc, e, True)
                    Case ActiveItems.Sum
                        MoveLocation(ActivePOS.SumLoc, e, True)
                    Case ActiveItems.SumLbl
                        MoveLocation(ActivePOS.SumLblLoc, e, True)
                    Case ActiveItems.SumLine
                        MoveLocation(ActivePOS.SumWidth, e)
                    ' The summary box is passed True and the eight fields laid out in it are
                    ' passed False, so the whole summary block moves as a unit.
                    Case ActiveItems.Summary
                        MoveLocation(ActivePOS.SummaryLoc, e, True)
                        MoveLocation(ActivePOS.SumLoc, e, False)
                        MoveLocation(ActivePOS.SumLblLoc, e, False)
                        MoveLocation(ActivePOS.PayableLoc, e, False)
                        MoveLocation(ActivePOS.PayableLblLoc, e, False)
                        MoveLocation(ActivePOS.PayPosLoc, e, False)
                        MoveLocation(ActivePOS.PayPosLblLoc, e, False)
                        MoveLocation(ActivePOS.DiscontLoc, e, False)
                        MoveLocation(ActivePOS.DiscontLblLoc, e, False)
                    Case ActiveItems.SelectName
                        MoveLocation(ActivePOS.SellerNameLoc, e, True)
                    Case ActiveItems.TotalPriceLine
                        MoveLocation(ActivePOS.TotalPriceWidth, e)
                    Case ActiveItems.UnitLine
                        MoveLocation(ActivePOS.UnitWidth, e)
                    Case ActiveItems.ValueLine
                        MoveLocation(ActivePOS.ValueWidth, e)
                    Case ActiveItems.Note1
                        MoveLocation(ActivePOS.Note1Loc, e, True)
                    Case ActiveItems.Note2
                        MoveLocation(ActivePOS.Note2Loc, e, True)
                    Case ActiveItems.Note3
                        MoveLocation(ActivePOS.Note3Loc, e, True)
                    Case ActiveItems.NoteEnd
                        MoveLocation(ActivePOS.NoteEndLoc, e, True)
                End Select
            End If

            ' Positions are recalculated only when something marked the key as handled. An
            ' unhandled key leaves the layout as it was.
            If e.Handled Then
                SetLocations()
            End If
            ' Records whether this key was consumed in BypassKey, which the form can read later.
            BypassKey = e.Handled
        End If
    End Sub
    ''' <summary>
    ''' Draws a drag preview of a rectangle without changing it. Move is in layout units, measured
    ''' as start minus current, so subtracting it moves the rectangle toward the pointer.
    ''' </summary>
    Private Sub DrawLocation(ByVal Loc As Rectangle, ByVal Move As Point)
        If DefinePOS AndAlso (Move.X <> 0 OrElse Move.Y <> 0) Then
            Dim NewLoc As Rectangle
            Dim TmpLoc As Integer

            NewLoc = Loc
            ' Each axis is clamped on its own to 0..Margin.Width or 0..Margin.Height. For example,
            ' with Margin.Width 70, Loc.X 65 and Move.X -10, TmpLoc is 75, so X becomes 70. A
            ' TmpLoc of -3 becomes 0.
            TmpLoc = Loc.X - Move.X
            If TmpLoc >= 0 AndAlso TmpLoc < ActivePOS.Margin.Width Then
                NewLoc.X = TmpLoc
            ElseIf TmpLoc > 0 Then
                NewLoc.X = ActivePOS.Margin.Width
            Else
                NewLoc.X = 0
            End If
            TmpLoc = Loc.Y - Move.Y
            If TmpLoc >= 0 AndAlso TmpLoc < ActivePOS.Margin.Height Then
                NewLoc.Y = TmpLoc
            ElseIf TmpLoc > 0 Then
                NewLoc.Y = ActivePOS.Margin.Height
            Else
                NewLoc.Y = 0
            End If
            ' The status bar shows the rectangle's position before this drag, not the preview
            ' position.
            tspInfo.Text = RectToStr(Loc)
            Using Gr As Graphics = pnlPaper.CreateGraphics
                ' The area to repaint covers both the old and the new outline, so the outline left
                ' from the last preview is erased.
                Loc = Rectangle.Union(Loc, NewLoc)
                ' Layout units are converted to panel pixels by DPM × ZoomRatio. Width and height
                ' are scaled by twice that, so the repainted area is larger than the union. For
                ' example, a union of (10,20,35,5) with DPM 4 and zoom 1 becomes (40,80,280,40).
                Loc.X = CInt(Loc.X * (DPM * ZoomRatio))
                Loc.Y = CInt(Loc.Y * (DPM * ZoomRatio))
                Loc.Width = CInt(Loc.Width * (DPM * ZoomRatio * 2))
                Loc.Height = CInt(Loc.Height * (DPM * ZoomRatio * 2))
                pnlPaper.Invalidate(Loc)
                ' Update repaints the invalidated area at once, before the new outline is drawn.
                ' Otherwise a later paint would wipe out the preview.
                pnlPaper.Update()
                ' With millimetre page units scaled by ZoomRatio, DrawRectangle can take NewLoc in
                ' layout units with no pixel conversion.
                Gr.PageUnit = GraphicsUnit.Millimeter
                Gr.PageScale = ZoomRatio
                DrawRectangle(Gr, False, NewLoc)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Draws a drag preview of a single guide line: a column divider when Vertical is True, or a
    ''' row boundary when it is False. Loc is the line's absolute position, and StartPoint and
    ''' EndPoint are how far it spans on the other axis.
    ''' </summary>
    Private Sub DrawLocation(ByVal Loc As Integer, ByVal Move As Integer, ByVal Vertical As Boolean, ByVal StartPoint As Integer, ByVal EndPoint As Integer)
        If DefinePOS AndAlso Move <> 0 Then
            Dim NewPos As Integer
            Dim InvalidRect As Rectangle

            NewPos = Loc - Move
            ' A vertical line moves along X, so it is clamped to 0..Margin.Width. A horizontal
            ' line is clamped to 0..Margin.Height. Positions past the end stick to the edge.
            If Vertical Then
                If NewPos < 0 OrElse NewPos >= ActivePOS.Margin.Width Then
                    If NewPos > 0 Then
                        NewPos = ActivePOS.Margin.Width
                    Else
                        NewPos = 0
                    End If
                End If
            Else
                If NewPos < 0 OrElse NewPos >= ActivePOS.Margin.Height Then
                    If NewPos > 0 Then
                        NewPos = ActivePOS.Margin.Height
                    Else
                        NewPos = 0
                    End If
                End If
            End If
            tspInfo.Text = Loc.ToString
            Using Gr As Graphics = pnlPaper.CreateGraphics
                ' The repaint strip is 5 units wide and centred on OldY, the line drawn by the
                ' previous call, so only that old line is erased. The vertical strip also extends
                ' one unit past each end.
                If Vertical Then
                    InvalidRect.X = OldY - 2
                    InvalidRect.Width = 5
                    InvalidRect.Y = StartPoint - 1
                    InvalidRect.Height = EndPoint - StartPoint + 2
                Else
                    InvalidRect.Y = OldY - 2
                    InvalidRect.Height = 5
                    InvalidRect.X = StartPoint
                    InvalidRect.Width = EndPoint - StartPoint
                End If
                ' The same pixel conversion as the rectangle overload, with the strip's extent
                ' doubled.
                InvalidRect.X = CInt(InvalidRect.X * (DPM * ZoomRatio))
                InvalidRect.Y = CInt(InvalidRect.Y * (DPM * ZoomRatio))
                InvalidRect.Width = CInt(InvalidRect.Width * (DPM * ZoomRatio * 2))
                InvalidRect.Height = CInt(InvalidRect.Height * (DPM * ZoomRatio * 2))
                pnlPaper.Invalidate(InvalidRect)
                pnlPaper.Update()
                Gr.PageUnit = GraphicsUnit.Millimeter
                Gr.PageScale = ZoomRatio
                If Vertical Then
                    DrawLine(Gr, False, NewPos, StartPoint, NewPos, EndPoint)
                Else
                    DrawLine(Gr, False, StartPoint, NewPos, EndPoint, NewPos)
                End If
                ' Remembers where this line was drawn, so the next move can erase it. MouseMove
                ' resets it to -1 whenever no drag is under way.
                OldY = NewPos
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Previews the drag of the selected item while the left button is held. Nothing in ActivePOS
    ''' changes here.
    ''' </summary>
    Private Sub pnlPaper_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseMove
        ' MouseDownStart.X = 0 is the marker for no drag in progress. In that case the guide-line
        ' memory is cleared so a new drag does not erase a stale strip.
        If MouseDownStart.X = 0 Then
            OldY = -1
        ElseIf e.Location <> PreviuseMouseLoc Then
            PreviuseMouseLoc = e.Location
            If e.Button = Windows.Forms.MouseButtons.Left AndAlso e.Clicks <= 1 Then
                Dim MoveLoc As Point

                ' The status bar shows the raw pixel offset from where the drag began.
                tspInfo.Text = "X:" & CStr(e.Location.X - MouseDownStart.X) & "   Y:" & CStr(e.Location.Y - MouseDownStart.Y)
                ' Converts the pixel offset into layout units, rounded by CInt. For example, a
                ' start X of 100, a current X of 130, DPM 4 and zoom 1.5 give -30/4/1.5 = -5, so
                ' the item previews 5 units to the right.
                MoveLoc = New Point(CInt((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio), CInt((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio))
                If MoveLoc.X <> 0 OrElse MoveLoc.Y <> 0 Then
                    ' Once the drag amounts to at least one unit, AbortClick is set, marking this
                    ' press as a drag rather than a click.
                    AbortClick = True
                    If Not Me.DesignMode AndAlso ActiveItem <> 0 Then
                        With ActivePOS
                            Select Case ActiveItem
                                Case ActiveItems.BuyerTitle
                                    DrawLocation(.BuyerTitleLoc, MoveLoc)
                                Case ActiveItems.BuyerTitleLbl
                                    DrawLocation(.BuyerTitleLblLoc, MoveLoc)
                                Case ActiveItems.DateOf
                                    DrawLocation(.DateLoc, MoveLoc)
                                Case ActiveItems.DateOfLbl
                                    DrawLocation(.DateLblLoc, MoveLoc)
                                Case ActiveItems.Description
                                    DrawLocation(.DescriptionLoc, MoveLoc)
                                Case ActiveItems.DescriptionLbl
                                    DrawLocation(.DescriptionLblLoc, MoveLoc)
                                Case ActiveItems.TitleLine
                                    ' Column dividers are placed at DetailLoc.Left plus the
                                    ' running sum of column widths, and they span the detail area
                                    ' from top to bottom. Only the X part of the drag moves them.
                                    DrawLocation(.DetailLoc.Left + .TotalPriceWidth + .NetPriceWidth + .UnitWidth + .ValueWidth + .TitleWidth, MoveLoc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                                Case ActiveItems.DetailTitleHeight
                                    ' The header boundary sits DetailTitleHeight below the top of
                                    ' the detail area. Only the Y part of the drag moves it.
                                    DrawLocation(.DetailTitleHeight + .DetailLoc.Top, MoveLoc.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                                Case ActiveItems.PayPos
                                    DrawLocation(.PayPosLoc, MoveLoc)
                                Case ActiveItems.PayPosLbl
                                    DrawLocation(.PayPosLblLoc, MoveLoc)
                                Case ActiveItems.Discont
                                    DrawLocation(.DiscontLoc, MoveLoc)
                                Case ActiveItems.DiscontLbl
                                    DrawLocation(.DiscontLblLoc, MoveLoc)
                                Case ActiveItems.ItemHeight
                                    ' The first row boundary sits below the header by one
                                    ' ItemHeight.
                                    DrawLocation(.ItemHeight + .DetailLoc.Top + .DetailTitleHeight, MoveLoc.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                                Case ActiveItems.Logo
                                    DrawLocation(.LogoLoc, MoveLoc)
                                Case ActiveItems.Margin
                                    DrawLocation(.Margin, MoveLoc)
                                Case ActiveItems.NetPriceLine
                                    DrawLocation(.DetailLoc.Left + .TotalPriceWidth + .NetPriceWidth, MoveLoc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                                Case ActiveItems.Number
                                    DrawLocation(.NumberLoc, MoveLoc)
                                Case ActiveItems.NumberLbl
                                    DrawLocation(.NumberLblLoc, MoveLoc)
                                Case ActiveItems.Payable
                                    DrawLocation(.PayableLoc, MoveLoc)
                                Case ActiveItems.PayableAlphabet
                                    DrawLocation(.PayableAlphabetLoc, MoveLoc)
                                Case ActiveItems.PayableLbl
                                    DrawLocation(.PayableLblLoc, MoveLoc)
                                Case ActiveItems.Sum
                                    DrawLocation(.SumLoc, MoveLoc)
                                Case ActiveItems.SumLbl
                                    DrawLocation(.SumLblLoc, MoveLoc)
                                Case ActiveItems.SumLine
                                    ' The summary divider sits SumWidth from the summary box's
                                    ' left edge and spans the box's height.
                                    DrawLocation(.SumWidth + .SummaryLoc.Left, MoveLoc.X, True, .SummaryLoc.Top, .SummaryLoc.Bottom)
                                Case ActiveItems.Summary
                                    ' Only the summary box outline is previewed. MouseUp moves its
                                    ' eight inner fields as well.
                                    DrawLocation(.SummaryLoc, MoveLoc)
                                Case ActiveItems.SelectName
                                    DrawLocation(.SellerNameLoc, MoveLoc)
                                Case ActiveItems.TotalPriceLine
                                    DrawLocation(.DetailLoc.Left, MoveLoc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                                Case ActiveItems.UnitLine
                                    DrawLocation(.DetailLoc.Left + .TotalPriceWidth + .NetPriceWidth + .UnitWidth, MoveLoc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                                Case ActiveItems.ValueLine
                                    DrawLocation(.DetailLoc.Left + .TotalPriceWidth + .NetPriceWidth + .UnitWidth + .ValueWidth, MoveLoc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                                Case ActiveItems.Note1
                                    DrawLocation(ActivePOS.Note1Loc, MoveLoc)
                                Case ActiveItems.Note2
                                    DrawLocation(ActivePOS.Note2Loc, MoveLoc)
                                Case ActiveItems.Note3
                                    DrawLocation(ActivePOS.Note3Loc, MoveLoc)
                                Case ActiveItems.NoteEnd
                                    DrawLocation(ActivePOS.NoteEndLoc, MoveLoc)
                            End Select
                        End With
                    End If
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Commits a rectangle move, using the same per-axis clamp as the preview. The caller's field
    ''' is changed in place through ByRef, so ActivePOS itself is updated.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal Move As Point)
        Dim TmpLoc As Integer

        If DefinePOS Then
            TmpLoc = Loc.X - Move.X
            If TmpLoc >= 0 AndAlso TmpLoc < ActivePOS.Margin.Width Then
                Loc.X = TmpLoc
            ElseIf TmpLoc > 0 Then
                Loc.X = ActivePOS.Margin.Width
            Else
                Loc.X = 0
            End If
            TmpLoc = Loc.Y - Move.Y
            If TmpLoc >= 0 AndAlso TmpLoc < ActivePOS.Margin.Height Then
                Loc.Y = TmpLoc
            ElseIf TmpLoc > 0 Then
                Loc.Y = ActivePOS.Margin.Height
            Else
                Loc.Y = 0
            End If
            ' Shows the committed rectangle in the status bar.
            tspInfo.Text = RectToStr(Loc)
        End If
    End Sub
    ''' <summary>
    ''' Commits a change to a single width or height. Move is subtracted from the stored size, not
    ''' from an absolute line position, so a divider dragged 3 units right changes a width of 20 to
    ''' 23.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal Move As Integer)
        Dim TmpLoc As Integer

        If DefinePOS Then
            TmpLoc = Loc - Move
            ' Every value is clamped to 0..Margin.Height, including the column widths that are
            ' moved by X.
            If TmpLoc >= 0 AndAlso TmpLoc < ActivePOS.Margin.Height Then
                Loc = TmpLoc
            ElseIf TmpLoc > 0 Then
                Loc = ActivePOS.Margin.Height
            Else
                Loc = 0
            End If
            tspInfo.Text = Loc.ToString
        End If
    End Sub
    ''' <summary>
    ''' Ends a drag by committing the move of the selected item.
    ''' </summary>
    Private Sub pnlPaper_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseUp
        ' Does nothing unless a drag is in progress.
        If MouseDownStart.X <> 0 Then
            If e.Button <> Windows.Forms.MouseButtons.Left Then 'Middel or right button pressed => revert
                MouseDownStart.X = 0
                SetLocations()
            ElseIf e.Clicks <= 1 Then

                Dim MoveLoc As Point

                tspInfo.Text = "X:" & CStr(e.Location.X - MouseDownStart.X) & "   Y:" & CStr(e.Location.Y - MouseDownStart.Y)
                MoveLoc = New Point(CInt((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio), CInt((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio))
                ' A release that moves less than one unit commits nothing.
                If MoveLoc.X <> 0 OrElse MoveLoc.Y <> 0 Then
                    ' Clears the drag marker before committing, so MouseMove stops drawing
                    ' previews.
                    MouseDownStart.X = 0
                    MouseDownStart.Y = 0
                    If Not Me.DesignMode AndAlso ActiveItem <> 0 Then
                        Select Case ActiveItem
                            Case ActiveItems.BuyerTitle
                                MoveLocation(ActivePOS.BuyerTitleLoc, MoveLoc)
                            Case ActiveItems.BuyerTitleLbl
                                MoveLocation(ActivePOS.BuyerTitleLblLoc, MoveLoc)
                            Case ActiveItems.DateOf
                                MoveLocation(ActivePOS.DateLoc, MoveLoc)
                            Case ActiveItems.DateOfLbl
                                MoveLocation(ActivePOS.DateLblLoc, MoveLoc)
                            Case ActiveItems.Description
                                MoveLocation(ActivePOS.DescriptionLoc, MoveLoc)
                            Case ActiveItems.DescriptionLbl
                                MoveLocation(ActivePOS.DescriptionLblLoc, MoveLoc)
                            ' Line items store widths and heights, so the drag changes the stored
                            ' size. Vertical dividers take the X part and row boundaries the Y
                            ' part.
                            Case ActiveItems.TitleLine
                                MoveLocation(ActivePOS.TitleWidth, MoveLoc.X)
                            Case ActiveItems.DetailTitleHeight
                                MoveLocation(ActivePOS.DetailTitleHeight, MoveLoc.Y)
                            Case ActiveItems.PayPos
                                MoveLocation(ActivePOS.PayPosLoc, MoveLoc)
                            Case ActiveItems.PayPosLbl
                                MoveLocation(ActivePOS.PayPosLblLoc, MoveLoc)
                            Case ActiveItems.Discont
                                MoveLocation(ActivePOS.DiscontLoc, MoveLoc)
                            Case ActiveItems.DiscontLbl
                                MoveLocation(ActivePOS.DiscontLblLoc, MoveLoc)
                            Case ActiveItems.ItemHeight
                                MoveLocation(ActivePOS.ItemHeight, MoveLoc.Y)
                            Case ActiveItems.Logo
                                MoveLocation(ActivePOS.LogoLoc, MoveLoc)
                            Case ActiveItems.Margin
                                MoveLocation(ActivePOS.Margin, MoveLoc)
                            Case ActiveItems.NetPriceLine
                                MoveLocation(ActivePOS.NetPriceWidth, MoveLoc.X)
                            Case ActiveItems.Number
                                MoveLocation(ActivePOS.NumberLoc, MoveLoc)
                            Case ActiveItems.NumberLbl
                                MoveLocation(ActivePOS.NumberLblLoc, MoveLoc)
                            Case ActiveItems.Payable
                                MoveLocation(ActivePOS.PayableLoc, MoveLoc)
                            Case ActiveItems.PayableAlphabet
                                MoveLocation(ActivePOS.PayableAlphabetLoc, MoveLoc)
                            Case ActiveItems.PayableLbl
                                MoveLocation(ActivePOS.PayableLblLoc, MoveLoc)
                            Case ActiveItems.Sum
                                MoveLocation(ActivePOS.SumLoc, MoveLoc)
                            Case ActiveItems.SumLbl
                                MoveLocation(ActivePOS.SumLblLoc, MoveLoc)
                            Case ActiveItems.SumLine
                                MoveLocation(ActivePOS.SumWidth, MoveLoc.X)
                            ' The summary box and its eight fields move by the same amount. Each
                            ' is clamped on its own, so a field near an edge can stop while the
                            ' others keep moving.
                            Case ActiveItems.Summary
                                MoveLocation(ActivePOS.SummaryLoc, MoveLoc)
                                MoveLocation(ActivePOS.SumLoc, MoveLoc)
                                MoveLocation(ActivePOS.SumLblLoc, MoveLoc)
                                MoveLocation(ActivePOS.PayableLoc, MoveLoc)
                                MoveLocation(ActivePOS.PayableLblLoc, MoveLoc)
                                MoveLocation(ActivePOS.PayPosLoc, MoveLoc)
                                MoveLocation(ActivePOS.PayPosLblLoc, MoveLoc)
                                MoveLocation(ActivePOS.DiscontLoc, MoveLoc)
                                MoveLocation(ActivePOS.DiscontLblLoc, MoveLoc)
                            Case ActiveItems.SelectName
                                MoveLocation(ActivePOS.SellerNameLoc, MoveLoc)
                            Case ActiveItems.TotalPriceLine
                                MoveLocation(ActivePOS.TotalPriceWidth, MoveLoc.X)
                            Case ActiveItems.UnitLine
                                MoveLocation(ActivePOS.UnitWidth, MoveLoc.X)
                            Case ActiveItems.ValueLine
                                MoveLocation(ActivePOS.ValueWidth, MoveLoc.X)
                            Case ActiveItems.Note1
                                MoveLocation(ActivePOS.Note1Loc, MoveLoc)
                            Case ActiveItems.Note2
                                MoveLocation(ActivePOS.Note2Loc, MoveLoc)
                            Case ActiveItems.Note3
                                MoveLocation(ActivePOS.Note3Loc, MoveLoc)
                            Case ActiveItems.NoteEnd
                                MoveLocation(ActivePOS.NoteEndLoc, MoveLoc)
                        End Select
                        ' Rebuilds the on-screen layout from the updated ActivePOS and replaces
                        ' the preview drawing.
                        SetLocations()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub POSPrint_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The main panel fills the client area below the tool strip, and then the paper is resized
        ' to fit.
        pnlMain.Size = New Size(Me.ClientSize.Width, Me.ClientSize.Height - ToolStrip1.Height)
        SetPictureSize()
    End Sub
    ''' <summary>
    ''' Resets the zoom to 100% through the text box, which lets the TextChanged handler apply it.
    ''' </summary>
    Private Sub SetAutoZoomRatio()
        If txtZoom.Text <> "100%" Then
            txtZoom.Text = "100%"
        End If
    End Sub
    ''' <summary>
    ''' Clears every zoom preset tick, so at most one is set afterwards.
    ''' </summary>
    Private Sub RemoveZoomCheck()
        miZoom100.Checked = False
        miZoom150.Checked = False
        miZoom200.Checked = False
        miZoom50.Checked = False
        miZoom75.Checked = False
        miZoom30.Checked = False
    End Sub
    ''' <summary>
    ''' Ticks the menu preset that exactly matches ZoomRatio and tints the box AliceBlue. A custom
    ''' zoom such as 120% ticks nothing and uses the normal window colour.
    ''' </summary>
    Private Sub SetZoomCheck()
        Dim Tmp As Single

        RemoveZoomCheck()
        txtZoom.BackColor = Color.AliceBlue
        Tmp = ZoomRatio
        If Tmp = 1 Then
            miZoom100.Checked = True
        ElseIf Tmp = 1.5 Then
            miZoom150.Checked = True
        ElseIf Tmp = 2 Then
            miZoom200.Checked = True
        ElseIf Tmp = 0.5 Then
            miZoom50.Checked = True
        ElseIf Tmp = 0.75 Then
            miZoom75.Checked = True
        ElseIf Tmp = 0.3F Then
            miZoom30.Checked = True
        Else
            txtZoom.BackColor = Color.FromName("Window")
        End If
    End Sub
    ''' <summary>
    ''' Each preset only sets the text. The TextChanged handler does the actual zooming.
    ''' </summary>
    Private Sub miZoom30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom30.Click
        txtZoom.Text = "30%"
    End Sub
    Private Sub miZoom50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom50.Click
        txtZoom.Text = "50%"
    End Sub
    Private Sub miZoom75_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom75.Click
        txtZoom.Text = "75%"
    End Sub
    Private Sub miZoom100_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom100.Click
        txtZoom.Text = "100%"
    End Sub
    Private Sub miZoom150_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom150.Click
        txtZoom.Text = "150%"
    End Sub
    Private Sub miZoom200_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom200.Click
        txtZoom.Text = "200%"
    End Sub
    Private Sub txtZoom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZoom.TextChanged
        Dim ZoomText As String
        Dim ZoomValue As Double

        ' An empty box means 100% and a trailing % is optional. Text that does not parse
        ' (culture-dependent for decimals), or a zoom of zero or less, leaves the current zoom
        ' as it is.
        ZoomText = txtZoom.Text.Trim
        If ZoomText.Length = 0 Then ZoomText = "100"
        If ZoomText.EndsWith("%") Then ZoomText = ZoomText.Substring(0, ZoomText.Length - 1)
        If Not Double.TryParse(ZoomText, ZoomValue) OrElse ZoomValue <= 0 Then Exit Sub
        ' The percentage becomes a ratio, so "150%" gives 1.5. The menu ticks, the paper size and
        ' the repaint then follow the new value.
        ZoomRatio = ZoomValue / 100
        SetZoomCheck()
        SetPictureSize()
        pnlPaper.Refresh()
    End Sub
    ''' <summary>
    ''' Stores the current layout, serialised as FormDefinition, in the definition table and writes
    ''' it to the database through the shared adapter.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' When the definition row already exists, only its text is replaced. When there is none, a
        ' row with ID 50 and a fixed title is added.
        If dsDefinition.Count > 0 Then
            dsDefinition(0).Description = FormDefinition
        Else
            dsDefinition.AddSmallListsRow(50, "چارچوب رسيد فروش", 0, FormDefinition)
        End If
        AccWin.AccTools.SharedData.daSmallLists.Update(dsDefinition)
    End Sub

    ''' <summary>
    ''' Opens the font dialog with the current font preselected. Sizes run from 4 to 400 and
    ''' vertical fonts are allowed.
    ''' </summary>
    Private Sub SelectFont(ByRef fnt As Font)
        FontSelect.AllowVerticalFonts = True
        FontSelect.FontMustExist = True
        FontSelect.MaxSize = 400
        FontSelect.MinSize = 4
        FontSelect.ScriptsOnly = False
        FontSelect.ShowColor = False
        FontSelect.Font = fnt
        ' Only OK replaces the caller's font through ByRef. Cancel leaves it as it was. The whole
        ' form is then repainted so the preview shows the new font.
        If FontSelect.ShowDialog(Me) = DialogResult.OK Then
            fnt = FontSelect.Font
            Me.Refresh()
        End If
    End Sub
    Private Sub miFontTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectFont(ActivePOS.TitleFont)
    End Sub
    Private Sub miFontLable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontLable.Click
        SelectFont(ActivePOS.LableFont)
    End Sub
    Private Sub miFontValue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontValue.Click
        SelectFont(ActivePOS.ValueFont)
    End Sub
    Private Sub miFontSellerName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontSellerName.Click
        SelectFont(ActivePOS.SellerNameFont)
    End Sub
    Private Sub miFontBuyerName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontBuyerName.Click
        SelectFont(ActivePOS.BuyerNameFont)
    End Sub
    Private Sub miFontDetailTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontDetailTitle.Click
        SelectFont(ActivePOS.DetailTitleFont)
    End Sub
    Private Sub miFontDetailText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontDetailText.Click
        SelectFont(ActivePOS.DetailTextFont)
    End Sub
    Private Sub miFontDetailDigit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontDetailDigit.Click
        SelectFont(ActivePOS.DetailDigitFont)
    End Sub
    Private Sub miFontSummaryText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontSummaryText.Click
        SelectFont(ActivePOS.SummaryTextFont)
    End Sub
    Private Sub miFontSummaryDigit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontSummaryDigit.Click
        SelectFont(ActivePOS.SummaryDigitFont)
    End Sub
    Private Sub miFontPayableText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontPayableText.Click
        SelectFont(ActivePOS.PayableTextFont)
    End Sub
    Private Sub miFontPayableDigit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontPayableDigit.Click
        SelectFont(ActivePOS.PayableDigitFont)
    End Sub
    Private Sub miFontPayableAlphabet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontPayableAlphabet.Click
        SelectFont(ActivePOS.PayableAlphabetFont)
    End Sub
    Private Sub miFontDescriptionlbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontDescriptionlbl.Click
        SelectFont(ActivePOS.DescriptionLblFont)
    End Sub

End Class
