' Computes where the detail table of ActiveFactor goes, how tall it is and how wide each column
' is, and writes the results back into ActiveFactor's rectangles and width fields.
' CalculateDetailRec places the table under the buyer area and gives it the height left over by
' the summary, payable text, description and seller sign areas. It shrinks those areas when the
' table cannot hold a title plus one row. It then narrows columns one after another until they
' fit. BuyerLoc and the lower area heights must be set before it runs.
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools

Partial Public Class FactorPrint
    Inherits AccWin.AccTools.BaseFormRad

#Region "محاسبه اطلاعات رکوردها"
    ''' <summary>
    ''' The detail height and column widths are derived from layout values already stored on
    ''' ActiveFactor, so calling it again re-fits against whatever those values hold at that time.
    ''' </summary>
    Private Sub CalculateDetailRec()
        Dim IsNewTax As Boolean
        ' Formats 1, 2 and 5 never show the tax columns, and format 0 follows the configuration.
        ' Every other format always shows them. IsNewTax adds four columns to the width checks and
        ' one extra row to the height cap.
        If ActiveFactor.PrintFormat = 0 Then
            IsNewTax = AppConfig.Factor.UseNewTax
        ElseIf ActiveFactor.PrintFormat = 1 OrElse ActiveFactor.PrintFormat = 2 OrElse ActiveFactor.PrintFormat = 5 Then
            IsNewTax = False
        Else
            IsNewTax = True
        End If
        With ActiveFactor
            ' Copying Margin gives the table the full margin width. Only X, Y and Height are
            ' overridden below.
            .DetailLoc = .Margin
            .DetailLoc.Y = .BuyerLoc.Bottom
            .DetailLoc.X = 0

            ' The table gets whatever vertical space remains between the buyer area and the four
            ' stacked areas at the bottom of the page.
            .DetailLoc.Height = .Margin.Height - .DetailLoc.Top - .SummaryLoc.Height - .PayableAlphabetLoc.Height - .DescriptionLoc.Height - .SellerSignLoc.Height
            If .DetailLoc.Height < .DetailTitleHeight + .ItemHeight Then
                Dim Remain As Integer = (.DetailLoc.Height - .DetailTitleHeight - .ItemHeight)
                Dim Decre As Double = Int(Remain / 4)
                ' Remain is negative here, so Decre is negative, and Remain only grows more
                ' negative. Once this test passes, every nested step runs. For example, Remain =
                ' -12 gives Decre = Int(-3) = -3. The four lower areas each lose 3, and the
                ' recompute below gives the table 12 more.
                If Remain < 1 Then
                    ' This height change is thrown away by the recompute after the block. Only the
                    ' four area heights carry forward.
                    .DetailLoc.Height -= Decre
                    Remain += Decre
                    If Remain < 1 Then
                        .SummaryLoc.Height += Decre
                        Remain += Decre
                        If Remain < 1 Then
                            .PayableAlphabetLoc.Height += Decre
                            Remain += Decre
                            If Remain < 1 Then
                                .DescriptionLoc.Height += Decre
                                Remain += Decre
                                If Remain < 1 Then
                                    .SellerSignLoc.Height += Decre
                                    Remain += Decre
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            .DetailLoc.Height = .Margin.Height - .DetailLoc.Top - .SummaryLoc.Height - .PayableAlphabetLoc.Height - .DescriptionLoc.Height - .SellerSignLoc.Height
            ' When the payable text overlaps the summary, the two share space, so its height was
            ' subtracted once too often and is given back.
            If .PayableAlphabetLoc.IntersectsWith(.SummaryLoc) Then
                .DetailLoc.Height += .PayableAlphabetLoc.Height
            End If
            ' Outside full-page printing and factor definition, the table is only as tall as its
            ' rows need. For example, title 30, item height 20, 4 rows and new tax give
            ' Min(height, 30 + 5 * 20 = 130).
            If AppConfig.Factor.PrintFullPage = False AndAlso DefineFactor = False Then
                .DetailLoc.Height = Math.Min(.DetailLoc.Height, .DetailTitleHeight + (MainRow.GetViwAccFactorDetailRows.Length + IIf(IsNewTax, 1, 0)) * .ItemHeight)
            End If

            ' Columns are narrowed in order: description, value, unit, net price, total price,
            ' then the four tax columns. A column is touched only after the previous one has been
            ' clamped to 5. For example, width 150 with total price 60, net price 50, unit 30,
            ' value 40 and description 80 gives description -35, clamped to 5. Value becomes 150 -
            ' 140 - 10 = 0, clamped to 5. Unit becomes 150 - 110 - 15 = 25, and the narrowing
            ' stops there.
            If ((IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth + .NetPriceWidth + .UnitWidth + .ValueWidth + .DescriptionWidth) + 5) > .DetailLoc.Width Then
                .DescriptionWidth = .DetailLoc.Width - .TotalPriceWidth - .NetPriceWidth - .UnitWidth - .ValueWidth - IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) - 5
            End If
            If .DescriptionWidth < 5 Then
                .DescriptionWidth = 5
                ' The reserve grows by 5 per column already pinned at 5: 10 here, up to 45 for
                ' grand total.
                If ((IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth + .NetPriceWidth + .UnitWidth + .ValueWidth) + 10) > .DetailLoc.Width Then
                    .ValueWidth = .DetailLoc.Width - .TotalPriceWidth - .NetPriceWidth - .UnitWidth - IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) - 10
                End If
                If .ValueWidth < 5 Then
                    .ValueWidth = 5
                    If ((IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth + .NetPriceWidth + .UnitWidth) + 15) > .DetailLoc.Width Then
                        .UnitWidth = .DetailLoc.Width - .TotalPriceWidth - .NetPriceWidth - IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) - 15
                    End If
                    If .UnitWidth < 5 Then
                        .UnitWidth = 5
                        If ((IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth + .NetPriceWidth) + 20) > .DetailLoc.Width Then
                            .NetPriceWidth = .DetailLoc.Width - .TotalPriceWidth - IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) - 20
                        End If
                        If .NetPriceWidth < 5 Then
                            .NetPriceWidth = 5
                            If (IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth + 25) > .DetailLoc.Width Then
                                .TotalPriceWidth = .DetailLoc.Width - IIf(IsNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) - 25
                            End If
                            If .TotalPriceWidth < 5 Then
                                ' Without tax columns, nothing is left to shrink, so total price
                                ' simply stays at 5.
                                If IsNewTax Then
                                    .TotalPriceWidth = 5
                                    If (.GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth + 30) > .DetailLoc.Width Then
                                        .DiscontWidth = .DetailLoc.Width - .GrandTotalWidth - .MaliatAvarezWidth - .DiscontTotalWidth - 30
                                    End If

                                    If .DiscontWidth < 5 Then
                                        .DiscontWidth = 5
                                        If (.GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + 35) > .DetailLoc.Width Then
                                            .DiscontTotalWidth = .DetailLoc.Width - .GrandTotalWidth - .MaliatAvarezWidth - 35
                                        End If
                                        If .DiscontTotalWidth < 5 Then
                                            .DiscontTotalWidth = 5
                                            If (.GrandTotalWidth + .MaliatAvarezWidth + 40) > .DetailLoc.Width Then
                                                .MaliatAvarezWidth = .DetailLoc.Width - .GrandTotalWidth - 40
                                            End If
                                            If .MaliatAvarezWidth < 5 Then
                                                .MaliatAvarezWidth = 5
                                                If (.GrandTotalWidth + 45) > .DetailLoc.Width Then
                                                    ' Grand total is the last column, and no minimum of
                                                    ' 5 is applied after it.
                                                    .GrandTotalWidth = .DetailLoc.Width - 45
                                                End If
                                            End If
                                        End If
                                    End If
                                Else
                                    .TotalPriceWidth = 5
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Pads the decimal text of Number with leading zeros up to len characters. For example, 7 with
    ''' len 3 gives "007". Text already len or longer comes back unchanged.
    ''' </summary>
    Private Function AddZero(Number As Integer, len As Integer) As String
        Dim Output As String = Number.ToString
        While Output.Length < len
            Output = "0" & Output
        End While
        Return Output
    End Function
#End Region

End Class
