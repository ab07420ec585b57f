' Renders a point-of-sale receipt onto a Graphics surface in millimetre units, either as an
' on-screen preview scaled by ZoomRatio or for printing at ratio 1. The single routine works
' through the layout held in ActivePOS from top to bottom: logo, header fields, the item table,
' summary amounts, the description and the footer notes. Shared state carries through the whole
' pass: the StrFormat alignment is set before each group of draws, and DetailRec is moved column
' by column. Each DrawText or DrawImage result that comes back False stops the drawing, so nothing
' after that element is drawn. On screen, the routine resizes Paper to fit the drawn content and
' then calls itself again.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports AccWin.AccTools
Imports AccWin.AccTools.SharedData
Imports FenletorLib

Partial Public Class POSPrint
    Inherits AccWin.AccTools.BaseForm

#Region "Rect"

    ''' <summary>
    ''' IsScreen selects preview behaviour. On screen, an element is highlighted when it matches
    ''' ActiveItem, and the paper height is fitted to the content at the end. For printing,
    ''' ZoomRatio is forced to 1 and no highlighting or resizing happens.
    ''' </summary>
    Private Sub DrawItems(gr As Graphics, IsScreen As Boolean)
        _IsScreen = IsScreen
        nText += 1

        ' The previous pen is disposed before it is replaced, so repeated redraws do not pile up
        ' pens. The null-conditional call covers the first call, when MyPen is still Nothing. The
        ' width of 0.2 is in page units, which become millimetres below.
        MyPen?.Dispose()
        MyPen = New Pen(Drawing.Color.Black, 0.2F)

        StrFormat.LineAlignment = StringAlignment.Center
        StrFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft

        ' ZoomRatio is settled before CalculateDetailRec and before PageScale is applied, so a
        ' printed receipt always comes out at true size.
        If Not IsScreen Then ZoomRatio = 1
        CalculateDetailRec()
        gr.PageUnit = GraphicsUnit.Millimeter

        StrFormat.Trimming = StringTrimming.Character


        With ActivePOS
            Dim items = MainRow.GetViwPOSDetailRows
            ' The rows are sorted with RowComparer before anything is drawn, so the printed row
            ' numbers and the summed total follow that order.
            Array.Sort(items, New RowComparer)

            ' With PageUnit in millimetres, PageScale = ZoomRatio enlarges every layout coordinate
            ' uniformly. For example, a ratio of 2 draws a 10 mm element as 20 mm on screen.
            gr.PageScale = ZoomRatio

            Dim PageRectangle As RectangleF
            Dim DetailRec As Rectangle, Remain As Integer

            If IsScreen Then
                Try
                    PageRectangle.X = 0
                    PageRectangle.Y = 0
                    PageRectangle.Width = Paper.Width * DPM * ZoomRatio
                    PageRectangle.Height = Paper.Height * DPM * ZoomRatio
                Catch ex As Exception
                End Try
            End If

            ' The placeholder text is written into the row itself, so any later reader of
            ' PersonName sees a value instead of a null.
            If MainRow.IsPersonNameNull Then
                MainRow.PersonName = "«نامشخص»"
            End If

            StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionRightToLeft
            StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft

            ' This first DetailRec, spanning the detail width with one item's height, is used only
            ' as the wrap width when order codes are measured below. It is rebuilt before any
            ' table drawing.
            DetailRec = .DetailLoc
            DetailRec.Y += .DetailTitleHeight
            DetailRec.Height = .ItemHeight
            ' The rest of the receipt is drawn only when the logo is switched off or DrawImage
            ' reports success. A failed logo draw leaves the page with nothing else on it.
            If Not (.ShowFlag And POSPrintFlags.ShowLogo) > 0 OrElse DrawImage(gr, IsScreen AndAlso ActiveItem = ActiveItems.Logo, .LogoLoc, .LogoFile) Then

                If (.ShowFlag And POSPrintFlags.ShowSellerName) > 0 Then
                    StrFormat.Alignment = StringAlignment.Center
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SelectName, .SellerNameFont, .SellerNameLoc, SharedData.AppConfig.POS.SellerName, .Margin) Then Return
                End If
                If (.ShowFlag And POSPrintFlags.ShowFactorNo) > 0 Then
                    StrFormat.Alignment = StringAlignment.Far
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.NumberLbl, .LableFont, .NumberLblLoc, "شماره فاكتور:") Then Return
                    StrFormat.Alignment = StringAlignment.Near
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Number, .ValueFont, .NumberLoc, MainRow.Number) Then Return
                End If

                ' The date text depends on company settings: the first flag chooses the calendar
                ' form and the negated second flag controls the century part.
                Dim PDate As New PersianDate(MainRow._Date)
                If (.ShowFlag And POSPrintFlags.ShowDate) > 0 Then
                    StrFormat.Alignment = StringAlignment.Far
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateOfLbl, .LableFont, .DateLblLoc, "تاريخ:") Then Return
                    StrFormat.Alignment = StringAlignment.Near
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateOf, .ValueFont, .DateLoc, PDate.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)) Then Return
                End If

                If (.ShowFlag And POSPrintFlags.ShowDebitName) > 0 Then
                    StrFormat.Alignment = StringAlignment.Far
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DebitLbl, .LableFont, .DebitLblLoc, "طرف حساب:") Then Return
                    StrFormat.Alignment = StringAlignment.Near
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Debit, .ValueFont, .DebitLoc, "صندوق") Then Return
                End If
                If (.ShowFlag And POSPrintFlags.ShowTime) > 0 Then
                    StrFormat.Alignment = StringAlignment.Far
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TimeLbl, .LableFont, .TimeLblLoc, "ساعت:") Then Return
                    StrFormat.Alignment = StringAlignment.Near
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Time, .ValueFont, .TimeLoc, MainRow._Date.ToShortTimeString()) Then Return
                End If

                ' The outline of the title area comes from GetTitleRec.
                DrawRectangle(gr, ActiveItem = ActiveItems.TitleItems, GetTitleRec)

                ' The table height grows with the item count. For example, a title height of 8, an
                ' item height of 6 and 5 items give 8 + 30 = 38.
                .DetailLoc.Height = .DetailTitleHeight + items.Length * .ItemHeight


                ' The argument is the gap left between the table bottom and the summary top, minus
                ' 1. For example, a summary top of 120 and a table bottom of 100 give 19.
                MoveUpSummary(.SummaryLoc.Top - .DetailLoc.Bottom - 1)

                Dim n As Integer = 1
                Dim codeWidth As Integer = 0
                Dim txtCode As String = ""


                ' The widest order code, measured with a leading space, sets a code strip shared
                ' by every row. The Single measurement is rounded into the Integer codeWidth.
                If AppConfig.POS.PrintCode Then
                    For Each r In items
                        If Not r.IsOrderCodeNull Then
                            txtCode = r.OrderCode


                            codeWidth = Math.Max(codeWidth, gr.MeasureString(" " & txtCode, .DetailDigitFont, DetailRec.Width, StrFormat).Width)
                        End If
                    Next
                End If

                ' The summary total is the sum of TotalPrice over all rows. Discount and payments
                ' are not part of it.
                Dim Sum As Decimal = 0
                For Each r In items
                    Sum += r.TotalPrice
                Next

                StrFormat.Alignment = StringAlignment.Center

                ' The columns are laid left to right from DetailLoc.X in fixed widths. Remain
                ' keeps whatever is left for the row-number column. For example, a width of 80
                ' with columns of 15, 12, 8, 10 and 25 leaves 10.
                Remain = .DetailLoc.Width

                DetailRec = .DetailLoc
                DetailRec.Height = .DetailTitleHeight
                ' Setting Width to 0 and then X = Right keeps X at the left edge. This lets every
                ' column step below use the same two-line pattern.
                DetailRec.Width = 0


                DetailRec.X = DetailRec.Right
                DetailRec.Width = .TotalPriceWidth
                Remain -= .TotalPriceWidth
                If Not DrawText(gr, False, .DetailTitleFont, DetailRec, $"مبلغ كل({SharedData.AppConfig.Company.PriceUnit})") Then Return

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .NetPriceWidth
                Remain -= .NetPriceWidth
                If Not DrawText(gr, False, .DetailTitleFont, DetailRec, $"فـي({SharedData.AppConfig.Company.PriceUnit})") Then Return

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .UnitWidth
                Remain -= .UnitWidth
                If Not DrawText(gr, False, .DetailTitleFont, DetailRec, $"واحد") Then Return

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .ValueWidth
                Remain -= .ValueWidth
                If Not DrawText(gr, False, .DetailTitleFont, DetailRec, $"مقدار") Then Return

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .TitleWidth
                Remain -= .TitleWidth
                If Not DrawText(gr, False, .DetailTitleFont, DetailRec, $"شــــرح") Then Return

                DetailRec.X = DetailRec.Right
                DetailRec.Width = Remain
                If Not DrawText(gr, False, .DetailTitleFont, DetailRec, $"رديف") Then Return

                ' The row cursor starts just under the header band.
                n = 1
                DetailRec.Y = .DetailLoc.Y + .DetailTitleHeight

                ' The table gets its outer box and a line under the header, which is highlighted
                ' when DetailTitleHeight is the active item.
                DrawRectangle(gr, False, .DetailLoc)
                DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.DetailTitleHeight, .DetailLoc.Left, .DetailLoc.Top + .DetailTitleHeight, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight)

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .TotalPriceWidth
                ' A column separator is drawn only when it falls strictly inside the table, so a
                ' zero-width or overflowing column adds no stray line on the border.
                If DetailRec.Right > 0 AndAlso DetailRec.Right < .DetailLoc.Right Then DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.TotalPriceLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .NetPriceWidth
                If DetailRec.Right > 0 AndAlso DetailRec.Right < .DetailLoc.Right Then DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.NetPriceLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .UnitWidth
                If DetailRec.Right > 0 AndAlso DetailRec.Right < .DetailLoc.Right Then DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.UnitLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .ValueWidth
                If DetailRec.Right > 0 AndAlso DetailRec.Right < .DetailLoc.Right Then DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.ValueLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .TitleWidth
                If DetailRec.Right > 0 AndAlso DetailRec.Right < .DetailLoc.Right Then DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.TitleLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)


                ' n is 1-based so it can be printed directly as the row number. items(n - 1)
                ' fetches the matching row.
                For n = 1 To items.Length
                    Dim item = items(n - 1)
                    StrFormat.Alignment = StringAlignment.Near
                    DetailRec.X = .DetailLoc.X
                    DetailRec.Width = 0
                    ' Each row restarts at the left edge with the full width, repeating the
                    ' header's column walk.
                    Remain = .DetailLoc.Width

                    DetailRec.X = DetailRec.Right
                    DetailRec.Width = .TotalPriceWidth
                    Remain -= .TotalPriceWidth
                    ' Amounts show up to two decimals, with negatives in parentheses, and comma
                    ' group separators become "/". For example, 1234567.5 becomes "1/234/567.5"
                    ' and -1500 becomes "(1/500)".
                    If Not DrawText(gr, False, .DetailDigitFont, DetailRec, item.TotalPrice.ToString("#,#0.##;(#,#0.##)").Replace(",", "/")) Then Return

                    DetailRec.X = DetailRec.Right
                    DetailRec.Width = .NetPriceWidth
                    Remain -= .NetPriceWidth
                    If Not DrawText(gr, False, .DetailDigitFont, DetailRec, item.NetPrice.ToString("#,#0.##;(#,#0.##)").Replace(",", "/")) Then Return

                    StrFormat.Alignment = StringAlignment.Center
                    DetailRec.X = DetailRec.Right
                    DetailRec.Width = .UnitWidth
                    Remain -= .UnitWidth
                    ' A null unit name leaves the unit cell blank, but the cursor still advances
                    ' past it.
                    If Not item.IsUnitNameNull Then
                        If Not DrawText(gr, False, .DetailTextFont, DetailRec, item.UnitName) Then Return
                    End If

                    StrFormat.Alignment = StringAlignment.Near
                    DetailRec.X = DetailRec.Right
                    DetailRec.Width = .ValueWidth
                    Remain -= .ValueWidth
                    ' Quantities show up to three decimals, with negatives in parentheses and zero
                    ' as "0". For example, 2.5 becomes "2.5" and -1 becomes "(1)".
                    If Not DrawText(gr, False, .DetailDigitFont, DetailRec, item.Request.ToString("0.###;(0.###);0").Replace(",", "/")) Then Return

                    DetailRec.X = DetailRec.Right
                    DetailRec.Width = .TitleWidth
                    Remain -= .TitleWidth

                    txtCode = ""
                    If AppConfig.POS.PrintCode AndAlso Not item.IsOrderCodeNull Then
                        txtCode = item.OrderCode
                        ' When a code is printed, the title text is narrowed by the code strip
                        ' scaled by ZoomRatio. For example, a TitleWidth of 30, codeWidth of 6 and
                        ' ratio of 1 give 24 for the title.
                        DetailRec.Width -= codeWidth * ZoomRatio
                    End If

                    If Not DrawText(gr, False, .DetailTextFont, DetailRec, item.OrderTitle) Then Return

                    If AppConfig.POS.PrintCode AndAlso Not item.IsOrderCodeNull Then
                        ' The code cell takes the rest of the title column, 30 - 24 = 6 in the
                        ' example, and a divider is drawn at its left edge.
                        DetailRec.X = DetailRec.Right
                        DetailRec.Width = .TitleWidth - DetailRec.Width

                        StrFormat.Alignment = StringAlignment.Far
                        If Not DrawText(gr, False, .DetailTextFont, DetailRec, txtCode) Then Return
                        DrawLine(gr, False, DetailRec.Left, DetailRec.Top, DetailRec.Left, DetailRec.Bottom)
                    End If

                    StrFormat.Alignment = StringAlignment.Center
                    DetailRec.X = DetailRec.Right
                    DetailRec.Width = Remain
                    If Not DrawText(gr, False, .DetailTextFont, DetailRec, n) Then Return

                    DetailRec.X = .DetailLoc.X
                    DetailRec.Y += .ItemHeight

                    ' Separators go only between rows. The last row relies on the table's outer
                    ' box for its bottom edge.
                    If n < items.Length Then
                        DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.ItemHeight, .DetailLoc.Left, DetailRec.Y, .DetailLoc.Right, DetailRec.Y)
                    End If


                Next


                ' The column separators are drawn again after the rows, this time without the
                ' inside-the-table check.
                DetailRec.X = .DetailLoc.X
                DetailRec.Width = 0
                DetailRec.X = DetailRec.Right
                DetailRec.Width = .TotalPriceWidth
                DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.TotalPriceLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)
                DetailRec.X = DetailRec.Right
                DetailRec.Width = .NetPriceWidth
                DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.NetPriceLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .UnitWidth
                DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.UnitLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .ValueWidth
                DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.ValueLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)

                DetailRec.X = DetailRec.Right
                DetailRec.Width = .TitleWidth
                DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.TitleLine, DetailRec.Right, .DetailLoc.Top, DetailRec.Right, .DetailLoc.Bottom)

                StrFormat.Alignment = StringAlignment.Near
                ' Summary values pass SummaryLoc as an extra argument, as every element in the
                ' summary area does.
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Sum, .SummaryDigitFont, .SumLoc, Sum.ToString("#,#0.##;(#,#0.##)").Replace(",", "/"), .SummaryLoc) Then Return
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.PayPos, .SummaryDigitFont, .PayPosLoc, MainRow.PayPOS.ToString("#,#0.##;(#,#0.##)").Replace(",", "/"), .SummaryLoc) Then Return

                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Discont, .SummaryDigitFont, .DiscontLoc, MainRow.Discont.ToString("#,#0.##;(#,#0.##)").Replace(",", "/"), .SummaryLoc) Then Return
                ' The payable figure is cash plus card payment, divided by 10 unless
                ' PrintPayAsRial is set. For example, 50000 + 30000 gives 80000, which shows as
                ' "8/000" after division. PrintPayAsType then appends either PriceUnit or the
                ' fixed word.
                Dim cost As Decimal = MainRow.PayCash + MainRow.PayPOS
                If Not AppConfig.POS.PrintPayAsRial Then cost /= 10
                Dim txtPayCost = cost.ToString("#,#0.##;(#,#0.##)").Replace(",", "/")
                If AppConfig.POS.PrintPayAsType Then
                    If AppConfig.POS.PrintPayAsRial Then
                        txtPayCost &= " " & AppConfig.Company.PriceUnit
                    Else
                        txtPayCost &= " " & "تومان"
                    End If
                End If
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Payable, .PayableDigitFont, .PayableLoc, txtPayCost, .SummaryLoc) Then Return

                StrFormat.LineAlignment = StringAlignment.Center


                StrFormat.Alignment = StringAlignment.Center

                ' The amount is recomputed from the payments because cost may already have been
                ' divided above. The spelled-out line has its own flags, independent of the
                ' numeric ones.
                cost = MainRow.PayCash + MainRow.PayPOS
                If Not AppConfig.POS.PrintPayLetterAsRial Then cost /= 10
                ' The amount text is produced by Tools.Num2Alphabet and then gets the same
                ' optional unit suffix as the numeric figure.
                txtPayCost = Tools.Num2Alphabet(cost)
                If AppConfig.POS.PrintPayLetterAsType Then
                    If AppConfig.POS.PrintPayLetterAsRial Then
                        txtPayCost &= " " & AppConfig.Company.PriceUnit
                    Else
                        txtPayCost &= " " & "تومان"
                    End If
                End If
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.PayableAlphabet, .PayableAlphabetFont, .PayableAlphabetLoc, txtPayCost) Then Return

                ' The description uses top-left-style alignment, so multi-line text starts at the
                ' top of its box.
                StrFormat.LineAlignment = StringAlignment.Near
                StrFormat.Alignment = StringAlignment.Near
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Description, .DescriptionFont, .DescriptionLoc, MainRow.Description) Then Return

                nText -= 1

                ' The summary box and its vertical divider are drawn after the summary values. The
                ' divider's x coordinate comes from SumWidth.
                DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.Summary, .SummaryLoc)
                DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.SumLine, .SumWidth, .SummaryLoc.Top, .SumWidth, .SummaryLoc.Bottom)


                ' The payable box is drawn when it is the active item in preview, or when the
                ' config asks for it and it overlaps the summary area.
                If (IsScreen AndAlso ActiveItem = ActiveItems.Payable) OrElse (AppConfig.POS.PrintPayableInRectangle AndAlso .PayableLoc.IntersectsWith(.SummaryLoc)) Then DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.Payable, .PayableLoc)


                Dim Caption = AppConfig.POS.POSName
                ' The summary labels all use Far alignment under the right-to-left format,
                ' mirroring the Near-aligned values.
                StrFormat.Alignment = StringAlignment.Far
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SumLbl, .SummaryTextFont, .SumLblLoc, "جمـع:", .SummaryLoc) Then Return

                Caption = "پرداخت با كارت:"
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.PayPosLbl, .SummaryTextFont, .PayPosLblLoc, Caption, .SummaryLoc) Then Return

                Caption = "تخفيف :"
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DiscontLbl, .SummaryTextFont, .DiscontLblLoc, Caption, .SummaryLoc) Then Return

                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.PayableLbl, .PayableTextFont, .PayableLblLoc, "قابل پرداخت:", .SummaryLoc) Then Return
                If AppConfig.POS.PrintPayableInAlphabetRectangle Then DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.PayableAlphabet, .PayableAlphabetLoc)


                StrFormat.Alignment = StringAlignment.Far
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DescriptionLbl, .DescriptionLblFont, .DescriptionLblLoc, "توضيحات:") Then Return

                StrFormat.LineAlignment = StringAlignment.Center


                ' The footer notes are centred. Any note failing to draw ends the routine before
                ' the cut line and the height fitting.
                StrFormat.Alignment = StringAlignment.Center
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Note1, .Note1Font, .Note1Loc, AppConfig.POS.Note1) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Note2, .Note2Font, .Note2Loc, AppConfig.POS.Note2) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Note3, .Note3Font, .Note3Loc, AppConfig.POS.Note3) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.NoteEnd, .NoteEndFont, .NoteEndLoc, AppConfig.POS.NoteEnd) Then Exit Sub
                ' The dashed cut line runs across the full paper width, 1 unit below the end note
                ' plus the top margin. For example, a bottom of 200 and a margin of 3 give y =
                ' 204.
                gr.DrawLine(pDash, 0, .NoteEndLoc.Bottom + 1 + .Margin.Top, Paper.Width, .NoteEndLoc.Bottom + 1 + .Margin.Top)
                ' In preview, the paper height is fitted to the end note plus 3 and the top
                ' margin, then the picture is resized and everything is redrawn. The recursive
                ' call finds the height already matching and stops.
                If IsScreen AndAlso Paper.Height <> .NoteEndLoc.Bottom + 3 + .Margin.Top Then
                    Paper.Height = .NoteEndLoc.Bottom + 3 + .Margin.Top
                    SetPictureSize()
                    DrawItems(gr, IsScreen)
                End If
            End If

        End With

    End Sub

#End Region

End Class
