' Edits the print layout held in ActiveFactor: paper and margin settings through a PaperMargins
' dialog, stepping through pages, resetting to defaults, and live drag previews on pnlPaper.
' miMargins_Click turns the margin rectangle into dialog padding and back. On OK it resizes or
' moves the layout boxes by how much the printable area changed. The page buttons only change
' cbPageNumber's selection, and its change handler enables the buttons and repaints. Both
' DrawLocation overloads first repaint the area of the previous preview and then draw the new one
' straight onto the panel.
Imports FenletorLib

Partial Public Class FactorPrint
    Inherits AccWin.AccTools.BaseFormRad

    Private Sub miMargins_Click(sender As Object, e As EventArgs) Handles miMargins.Click
        Using Page As New PaperMargins
            Page.pnlPaper.Size = New Size(Paper.Width, Paper.Height)
            Page.txtWidth.Value = Paper.Width
            Page.txtHeight.Value = Paper.Height

            Try
                ' Margin is a rectangle, but the dialog works in padding, so right and bottom
                ' padding are measured back from the paper edge. Example: paper width 210 with
                ' Margin.X 10 and Width 190 gives Right 200, so right padding is 10.
                Page.pnlPaper.Padding = New Padding(ActiveFactor.Margin.X, ActiveFactor.Margin.Y, Paper.Width - ActiveFactor.Margin.Right, Paper.Height - ActiveFactor.Margin.Bottom)
                Page.txtUp.Value = Page.pnlPaper.Padding.Top
                Page.txtLeft.Value = Page.pnlPaper.Padding.Left

                Page.txtRight.Value = Page.pnlPaper.Padding.Right
                Page.txtDown.Value = Page.pnlPaper.Padding.Bottom
                Page.cbPrintBackColor.Checked = ActiveFactor.SellerBackground.Color <> Color.Transparent
                Page.btnBackgroundColor.BackColor = ActiveFactor.SellerBackground.Color
                Page.txtDateSeparator.Text = ActiveFactor.DateSeparator
                Page.cbPrintCentury.Checked = ActiveFactor.PrintCentury

                Page.cbEvenColor.Checked = ActiveFactor.EvenBackground.Color <> Color.Transparent
                Page.btnEvenColor.BackColor = ActiveFactor.EvenBackground.Color
                Page.cbPrintFormat.SelectedIndex = ActiveFactor.PrintFormat

            Catch ex As Exception
                azExceptionShow.Show(ex, "", "")
                Return
            End Try
            ' Nothing in ActiveFactor changes unless the dialog returns OK.
            If Page.ShowDialog = DialogResult.OK Then
                Paper.Width = Page.pnlPaper.Width
                Paper.Height = Page.pnlPaper.Height
                SetPictureSize()
                ' An unchecked box is stored as Color.Transparent, the same value the dialog later
                ' reads as unchecked.
                If Page.cbPrintBackColor.Checked Then
                    ActiveFactor.SellerBackground.Color = Page.btnBackgroundColor.BackColor
                Else
                    ActiveFactor.SellerBackground.Color = Color.Transparent
                End If
                If Page.cbEvenColor.Checked Then
                    ActiveFactor.EvenBackground.Color = Page.btnEvenColor.BackColor
                Else
                    ActiveFactor.EvenBackground.Color = Color.Transparent
                End If

                ActiveFactor.PrintFormat = Page.cbPrintFormat.SelectedIndex
                ActiveFactor.DateSeparator = Page.txtDateSeparator.Text
                ActiveFactor.PrintCentury = Page.cbPrintCentury.Checked

                ActiveFactor.Margin.X = Page.pnlPaper.Padding.Left
                ActiveFactor.Margin.Y = Page.pnlPaper.Padding.Top
                ' The old size must be captured before Margin changes, because every adjustment
                ' below uses the width and height deltas.
                Dim OldWidth As Integer = ActiveFactor.Margin.Width
                Dim OldHeight As Integer = ActiveFactor.Margin.Height
                ' This reverses the padding conversion. With paper 210 and left and right padding
                ' 10 each, the width is 210 − 20 = 190.
                ActiveFactor.Margin.Width = Page.pnlPaper.Width - (Page.pnlPaper.Padding.Right + Page.pnlPaper.Padding.Left)
                ActiveFactor.Margin.Height = Page.pnlPaper.Height - (Page.pnlPaper.Padding.Bottom + Page.pnlPaper.Padding.Top)

                ' Boxes that span the printable width grow or shrink by the full width delta.
                ActiveFactor.TitleLoc.Width += (ActiveFactor.Margin.Width - OldWidth)
                ActiveFactor.BuyerLoc.Width += (ActiveFactor.Margin.Width - OldWidth)
                ActiveFactor.SellerLoc.Width += (ActiveFactor.Margin.Width - OldWidth)
                ActiveFactor.DescriptionLoc.Width += (ActiveFactor.Margin.Width - OldWidth)
                ActiveFactor.SummaryLoc.Width += (ActiveFactor.Margin.Width - OldWidth)
                ' The two sign boxes each take half of the width delta. `/` yields a Double that
                ' is rounded back to Integer, so a delta of 10 adds 5 to each.
                ActiveFactor.SellerSignLoc.Width += (ActiveFactor.Margin.Width - OldWidth) / 2
                ActiveFactor.BuyerSignLoc.Width += (ActiveFactor.Margin.Width - OldWidth) / 2

                ActiveFactor.PayableAlphabetLoc.Width += (ActiveFactor.Margin.Width - OldWidth)

                ' These items are moved down or up by the height delta, so their distance from the
                ' bottom margin stays the same.
                ActiveFactor.DescriptionLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.DescriptionLblLoc.Offset(ActiveFactor.Margin.Width - OldWidth, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.SummaryLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.SellerSignLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ' The buyer sign box also moves right by half the width delta, so it stays beside
                ' the widened seller sign box.
                ActiveFactor.BuyerSignLoc.Offset((ActiveFactor.Margin.Width - OldWidth) / 2, ActiveFactor.Margin.Height - OldHeight)

                ActiveFactor.PayableAlphabetLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)

                ActiveFactor.AvarezLblLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.AvarezLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.DiscontLblLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.DiscontLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.HamlLblLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.HamlLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.PrePayLblLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.PrePayLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.PayableLblLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.PayableLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.SumLblLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.SumLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)

                ActiveFactor.SellTypeLblLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.SellTypeLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                ActiveFactor.ValueSumLoc.Offset(0, ActiveFactor.Margin.Height - OldHeight)
                Me.Refresh()
            End If
        End Using
    End Sub


    ''' <summary>
    ''' This only changes the selection. The SelectedIndexChanged handler then updates the buttons
    ''' and repaints.
    ''' </summary>
    Private Sub btnPagePrev_Click(sender As Object, e As EventArgs) Handles btnPagePrev.Click
        If cbPageNumber.SelectedIndex > 0 Then cbPageNumber.SelectedIndex -= 1
    End Sub

    Private Sub btnPageNext_Click(sender As Object, e As EventArgs) Handles btnPageNext.Click
        ' If the list is empty, Count − 1 is −1 and the index cannot increase.
        If cbPageNumber.SelectedIndex < cbPageNumber.Items.Count - 1 Then cbPageNumber.SelectedIndex += 1
    End Sub

    Private Sub cbPageNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPageNumber.SelectedIndexChanged
        ' Both buttons are enabled here on every selection change, so the click handlers never
        ' have to.
        btnPagePrev.Enabled = cbPageNumber.SelectedIndex > 0
        btnPageNext.Enabled = cbPageNumber.SelectedIndex < cbPageNumber.Items.Count - 1
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' After a Yes/No confirmation, the layout is replaced with variant 1 of LoadDefalts and the
    ''' picture is resized.
    ''' </summary>
    Private Sub miInitialState_Click(sender As Object, e As EventArgs) Handles miInitialState.Click
        If AzMsgBox.Show("آیا می‌خواهید همه تغییرات شما در این فرم از بین بروند؟" + vbCrLf + vbCrLf +
                  "<BLU>در صورت تایید نمای ظاهری فاكتور به صورت اولیه درمی‌آید.</BLU>" + vbCrLf, "دقت نمایید", MessageBoxButtons.YesNo) =
                  DialogResult.Yes Then
            LoadDefalts(1)
            SetPictureSize()
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same confirmation as above, but it loads variant 2 of LoadDefalts.
    ''' </summary>
    Private Sub miInitialState2_Click(sender As Object, e As EventArgs) Handles miInitialState2.Click

        If AzMsgBox.Show("آیا می‌خواهید همه تغییرات شما در این فرم از بین بروند؟" + vbCrLf + vbCrLf +
                "در صورت تایید نمای ظاهری فاكتور به صورت اولیه درمی‌آید" + vbCrLf, "دقت نمایید", MessageBoxButtons.YesNo) =
                DialogResult.Yes Then
            LoadDefalts(2)
            SetPictureSize()
            Me.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Draws a rubber-band rectangle showing where Loc would land after moving by Move. Nothing is
    ''' drawn when layout definition is off or the move is zero.
    ''' </summary>
    Private Sub DrawLocation(Loc As Rectangle, Move As Point)
        If Not DefineFactor Then Return
        If Move.X = 0 AndAlso Move.Y = 0 Then Return
        Dim TempRec As Rectangle = Loc
        ' The new position is Loc minus Move, clamped to the range 0 to Margin.Width. Example: X
        ' 50, Move.X −200 and width 190 give 250, so 190 is used.
        Dim X As Integer = Loc.X - Move.X
        If X >= 0 AndAlso X < ActiveFactor.Margin.Width Then
            TempRec.X = X
        ElseIf X > 0 Then
            TempRec.X = ActiveFactor.Margin.Width
        Else
            TempRec.X = 0
        End If

        Dim Y As Integer = Loc.Y - Move.Y
        If Y >= 0 AndAlso Y < ActiveFactor.Margin.Height Then
            TempRec.Y = Y
        ElseIf Y > 0 Then
            TempRec.Y = ActiveFactor.Margin.Height
        Else
            TempRec.Y = 0
        End If
        ' The status text shows the original rectangle, not the clamped preview.
        tspInfo.Text = RectToStr(Loc)
        Using G As Graphics = pnlPaper.CreateGraphics
            ' The old and new rectangles are combined so that one invalidate removes the previous
            ' preview. Doubling the scaled width and height leaves extra room.
            Loc = Rectangle.Union(Loc, TempRec)
            Loc.X = Loc.X * (DPM * ZoomRatio)
            Loc.Y = Loc.Y * (DPM * ZoomRatio)
            Loc.Width = Loc.Width * (DPM * ZoomRatio * 2)
            Loc.Height = Loc.Height * (DPM * ZoomRatio * 2)
            pnlPaper.Invalidate(Loc)
            ' Update forces the repaint to finish now, so the preview drawn next is not painted
            ' over.
            pnlPaper.Update()

            ' The preview is drawn in millimetres scaled by ZoomRatio. It goes straight onto the
            ' panel and is not saved, so the next Paint erases it.
            G.PageUnit = GraphicsUnit.Millimeter
            G.PageScale = ZoomRatio
            DrawRectangle(G, False, TempRec)
        End Using
    End Sub


    ''' <summary>
    ''' Line version of the preview. Vertical means the line's X position moves and is clamped to
    ''' Margin.Width; otherwise its Y position moves and is clamped to Margin.Height. StartPoint and
    ''' EndPoint give the line's extent.
    ''' </summary>
    Private Sub DrawLocation(Loc As Integer, Move As Integer, Vertical As Boolean, StartPoint As Integer, EndPoint As Integer)
        If Not DefineFactor Then Return
        If Move = 0 Then Return
        Dim TempLoc As Integer = Loc - Move
        If Vertical Then
            If TempLoc < 0 OrElse TempLoc >= ActiveFactor.Margin.Width Then
                If TempLoc > 0 Then
                    TempLoc = ActiveFactor.Margin.Width
                Else
                    TempLoc = 0
                End If
            End If
        Else
            If TempLoc < 0 OrElse TempLoc >= ActiveFactor.Margin.Height Then
                If TempLoc > 0 Then
                    TempLoc = ActiveFactor.Margin.Height
                Else
                    TempLoc = 0
                End If
            End If
        End If
        tspInfo.Text = Loc.ToString
        Using G As Graphics = pnlPaper.CreateGraphics
            Dim Rec As Rectangle
            If Vertical Then
                ' OldY holds the last drawn line position. A 5-unit strip around it is cleared
                ' before the new line is drawn.
                Rec.X = OldY - 2
                Rec.Width = 5
                Rec.Y = StartPoint - 1
                Rec.Height = EndPoint - StartPoint + 2
            Else
                Rec.Y = OldY - 2
                Rec.Height = 5
                Rec.X = StartPoint
                Rec.Width = EndPoint - StartPoint
            End If
            Rec.X = Rec.X * (DPM * ZoomRatio)
            Rec.Y = Rec.Y * (DPM * ZoomRatio)
            Rec.Width = Rec.Width * (DPM * ZoomRatio * 2)
            Rec.Height = Rec.Height * (DPM * ZoomRatio * 2)
            pnlPaper.Invalidate(Rec)
            pnlPaper.Update()

            G.PageUnit = GraphicsUnit.Millimeter
            G.PageScale = ZoomRatio

            If Vertical Then
                DrawLine(G, False, TempLoc, StartPoint, TempLoc, EndPoint)
            Else
                DrawLine(G, False, StartPoint, TempLoc, EndPoint, TempLoc)
            End If
            ' OldY is saved after drawing so the next call clears this line. Without it, old
            ' preview lines would stay on screen.
            OldY = TempLoc
        End Using
    End Sub


End Class
