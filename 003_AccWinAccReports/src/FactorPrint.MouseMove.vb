' Lets the user drag invoice print layout elements across the paper preview panel. The mouse-move
' handler turns the pixel distance from MouseDownStart into layout units using DPM and ZoomRatio.
' It then passes the ActiveItem's stored rectangle, or a computed column or row boundary, to
' DrawLocation. The MoveLocation overloads apply such a delta to a rectangle or a single
' coordinate, clamped to ActiveFactor.Margin, and echo the result in tspInfo. The handler depends
' on shared form state (MouseDownStart, PreviuseMouseLoc, AbortClick, ActiveItem, ActiveFactor)
' and does nothing until MouseDownStart.X is non-zero.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports AccWinData
Imports AccWin.AccData.AccDB
Imports AccWin.AccData.ReportDefinition
Imports AccWin.AccTools.AccReports
Imports AccWin.AccTools
Imports FenletorLib.PersianDate

Partial Public Class FactorPrint
    Inherits AccTools.BaseFormRad
    Private Sub pnlPaper_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlPaper.MouseMove
        ' Decides whether the four tax-related detail columns (grand total, tax plus levy, total
        ' discount, discount) count toward the x positions of the later column lines.
        Dim UseNewTax As Boolean
        ' PrintFormat 0 follows the application-wide setting, formats 1, 2 and 5 never use the tax
        ' columns, and every other format always does.
        If CType(ActiveFactor, FactorDefinitionType).PrintFormat = 0 Then

            UseNewTax = SharedData.AppConfig.Factor.UseNewTax

        ElseIf CType(ActiveFactor, FactorDefinitionType).PrintFormat = 1 OrElse CType(ActiveFactor, FactorDefinitionType).PrintFormat = 2 OrElse CType(ActiveFactor, FactorDefinitionType).PrintFormat = 5 Then

            UseNewTax = False

        Else

            UseNewTax = True

        End If

        ' A zero X in MouseDownStart means no drag is in progress, so hovering alone never moves
        ' anything.
        If MouseDownStart.X = 0 Then Exit Sub
        ' Windows can raise MouseMove without the pointer moving; repeated positions are dropped
        ' so the same delta is not processed twice.
        If e.Location = PreviuseMouseLoc Then Exit Sub
        PreviuseMouseLoc = e.Location
        ' Only a single-click left-button drag is handled; double-clicks and other buttons still
        ' update PreviuseMouseLoc above but change nothing else.
        If (e.Button <> MouseButtons.Left OrElse e.Clicks > 1) Then Exit Sub
        ' Shows the raw pixel offset as current minus start, before any zoom or DPM scaling.
        tspInfo.Text = "X:" & (e.Location.X - MouseDownStart.X &
                        "   Y:" & e.Location.Y - MouseDownStart.Y)
        ' The delta is start minus current, so dragging right or down gives negative values.
        ' Example: start (200,100), current (180,110), DPM 4, ZoomRatio 1 gives (5, -2.5), which
        ' the Integer conversion rounds to (5, -2) using banker's rounding.
        Dim Loc As New Point(((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio),
                             ((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio))

        ' Drags of less than about half a unit on both axes round to (0,0) and are ignored, so
        ' tiny jitter does not mark the gesture as a drag.
        If Loc.X = 0 AndAlso Loc.Y = 0 Then Exit Sub
        ' AbortClick is set once the movement amounts to at least one unit, even when the next
        ' line then exits because nothing is selected.
        AbortClick = True
        If DesignMode OrElse ActiveItem = ActiveItems.None Then Exit Sub
        ' Most cases pass the element's own rectangle with the whole delta. Column and row lines
        ' instead pass a single computed coordinate, the matching delta axis, a True/False flag
        ' and the detail or summary area's extent on the other axis.
        With CType(ActiveFactor, FactorDefinitionType)
            Select Case ActiveItem
                Case ActiveItems.SellerName
                Case ActiveItems.BuyerName
                Case ActiveItems.ZowjKolLine
                Case ActiveItems.ZowjInUnitLine
                Case ActiveItems.WidthLine
                Case ActiveItems.LenghtLine
                Case ActiveItems.HeighLine
                Case ActiveItems.Buyer
                    DrawLocation(.BuyerLoc, Loc)
                Case ActiveItems.BuyerAddress
                    DrawLocation(.BuyerAddressLoc, Loc)
                Case ActiveItems.BuyerAddressLbl
                    DrawLocation(.BuyerAddressLblLoc, Loc)
                Case ActiveItems.BuyerEmail
                    DrawLocation(.BuyerEmailLoc, Loc)
                Case ActiveItems.BuyerEmailLbl
                    DrawLocation(.BuyerEmailLblLoc, Loc)
                Case ActiveItems.BuyerFax
                    DrawLocation(.BuyerFaxLoc, Loc)
                Case ActiveItems.BuyerFaxLbl
                    DrawLocation(.BuyerFaxLblLoc, Loc)
                Case ActiveItems.BuyerFinancialCode
                    DrawLocation(.BuyerFinancialCodeLoc, Loc)
                Case ActiveItems.BuyerFinancialCodeLbl
                    DrawLocation(.BuyerFinancialCodeLblLoc, Loc)
                Case ActiveItems.BuyerSign
                    DrawLocation(.BuyerSignLoc, Loc)

                Case ActiveItems.BuyerTel
                    DrawLocation(.BuyerTelLoc, Loc)
                Case ActiveItems.BuyerTelLbl
                    DrawLocation(.BuyerTelLblLoc, Loc)
                Case ActiveItems.BuyerTitle
                    DrawLocation(.BuyerTitleLoc, Loc)
                Case ActiveItems.BuyerTitleLbl
                    DrawLocation(.BuyerTitleLblLoc, Loc)
                Case ActiveItems.BuyerWeb
                    DrawLocation(.BuyerWebLoc, Loc)
                Case ActiveItems.BuyerWebLbl
                    DrawLocation(.BuyerWebLblLoc, Loc)
                Case ActiveItems.BuyerShenas
                    DrawLocation(.BuyerShenasLoc, Loc)
                Case ActiveItems.BuyerShenasLbl
                    DrawLocation(.BuyerShenasLblLoc, Loc)
                Case ActiveItems.BuyerPosti
                    DrawLocation(.BuyerPostiLoc, Loc)
                Case ActiveItems.BuyerPostiLbl
                    DrawLocation(.BuyerPostiLblLoc, Loc)
                Case ActiveItems.DateOf
                    DrawLocation(.DateLoc, Loc)
                Case ActiveItems.DateOfLbl
                    DrawLocation(.DateLblLoc, Loc)
                Case ActiveItems.Description
                    DrawLocation(.DescriptionLoc, Loc)
                Case ActiveItems.DescriptionLbl
                    DrawLocation(.DescriptionLblLoc, Loc)
                Case ActiveItems.DescriptionLine
                    ' A column line's x is DetailLoc.Left plus the widths of every column before
                    ' it, in order: optional tax columns, total price, net price, unit, value,
                    ' then description. Example: Left 10, tax columns 60, TotalPrice 25, NetPrice
                    ' 20, Unit 15, Value 15, Description 40 gives 185 with UseNewTax, or 125
                    ' without. IIf evaluates both of its branches before choosing one.
                    DrawLocation(.DetailLoc.Left + IIf(UseNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth + .NetPriceWidth + .UnitWidth + .ValueWidth + .DescriptionWidth +
                                 IIf(SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.ZowjKol, .ZowjKolWidth + .ZowjInUnitLineWidth - .UnitWidth, 0) +
                                 IIf(SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol, .WidthWidth + .LenghtWidth + .HeighWidth, 0), Loc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.DetailTitleHeight
                    ' The title-row boundary is measured down from the detail area's top, and the
                    ' line spans the area's full width.
                    DrawLocation(.DetailTitleHeight + .DetailLoc.Top, Loc.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                Case ActiveItems.Avarez
                    DrawLocation(.AvarezLoc, Loc)
                Case ActiveItems.AvarezLbl
                    DrawLocation(.AvarezLblLoc, Loc)
                Case ActiveItems.Haml
                    DrawLocation(.HamlLoc, Loc)
                Case ActiveItems.HamlLbl
                    DrawLocation(.HamlLblLoc, Loc)
                Case ActiveItems.PrePay
                    DrawLocation(.PrePayLoc, Loc)
                Case ActiveItems.PrePayLbl
                    DrawLocation(.PrePayLblLoc, Loc)
                Case ActiveItems.Discont
                    DrawLocation(.DiscontLoc, Loc)
                Case ActiveItems.DiscontLbl
                    DrawLocation(.DiscontLblLoc, Loc)
                Case ActiveItems.DiscontTotal
                    DrawLocation(.DiscontTotalLoc, Loc)
                Case ActiveItems.DiscontTotalLbl
                    DrawLocation(.DiscontTotalLblLoc, Loc)
                Case ActiveItems.ItemHeight
                    ' The item-row boundary sits below the title row, so its y adds
                    ' DetailTitleHeight to DetailLoc.Top.
                    DrawLocation(.ItemHeight + .DetailLoc.Top + .DetailTitleHeight, Loc.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                Case ActiveItems.Logo
                    DrawLocation(.LogoLoc, Loc)
                Case ActiveItems.Margin
                    DrawLocation(.Margin, Loc)
                Case ActiveItems.NetPriceLine
                    DrawLocation(.DetailLoc.Left + IIf(UseNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth + .NetPriceWidth, Loc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.Number
                    DrawLocation(.NumberLoc, Loc)
                Case ActiveItems.NumberLbl
                    DrawLocation(.NumberLblLoc, Loc)
                Case ActiveItems.TaxStatusLbl
                    DrawLocation(.TaxStatusLblLoc, Loc)
                Case ActiveItems.TaxStatus
                    DrawLocation(.TaxStatusLoc, Loc)
                Case ActiveItems.TaxidLbl
                    DrawLocation(.TaxidLblLoc, Loc)
                Case ActiveItems.Taxid
                    DrawLocation(.TaxidLoc, Loc)
                Case ActiveItems.IrTaxidLbl
                    DrawLocation(.IrTaxidLblLoc, Loc)
                Case ActiveItems.IrTaxid
                    DrawLocation(.IrTaxidLoc, Loc)
                Case ActiveItems.IrTaxNumLbl
                    DrawLocation(.IrTaxNumLblLoc, Loc)
                Case ActiveItems.IrTaxNum
                    DrawLocation(.IrTaxNumLoc, Loc)
                Case ActiveItems.TaxRefLbl
                    DrawLocation(.TaxRefLblLoc, Loc)
                Case ActiveItems.TaxRef
                    DrawLocation(.TaxRefLoc, Loc)
                Case ActiveItems.TaxFormTypeLbl
                    DrawLocation(.TaxFormTypeLblLoc, Loc)
                Case ActiveItems.TaxFormType
                    DrawLocation(.TaxFormTypeLoc, Loc)
                Case ActiveItems.TolidAzLbl
                    DrawLocation(.TolidAzLblLoc, Loc)
                Case ActiveItems.TolidAz
                    DrawLocation(.TolidAzLoc, Loc)

                Case ActiveItems.TolidLbl
                    DrawLocation(.TolidLblLoc, Loc)
                Case ActiveItems.Tolid
                    DrawLocation(.TolidLoc, Loc)
                Case ActiveItems.Payable
                    DrawLocation(.PayableLoc, Loc)
                Case ActiveItems.PayableAlphabet
                    DrawLocation(.PayableAlphabetLoc, Loc)
                Case ActiveItems.PayableLbl
                    DrawLocation(.PayableLblLoc, Loc)
                Case ActiveItems.Seller
                    DrawLocation(.SellerLoc, Loc)
                Case ActiveItems.SellerAddress
                    DrawLocation(.SellerAddressLoc, Loc)
                Case ActiveItems.SellerAddressLbl
                    DrawLocation(.SellerAddressLblLoc, Loc)
                Case ActiveItems.SellerEmail
                    DrawLocation(.SellerEmailLoc, Loc)
                Case ActiveItems.SellerEmailLbl
                    DrawLocation(.SellerEmailLblLoc, Loc)
                Case ActiveItems.SellerFax
                    DrawLocation(.SellerFaxLoc, Loc)
                Case ActiveItems.SellerFaxLbl
                    DrawLocation(.SellerFaxLblLoc, Loc)
                Case ActiveItems.SellerFinancialCode
                    DrawLocation(.SellerFinancialCodeLoc, Loc)
                Case ActiveItems.SellerFinancialCodeLbl
                    DrawLocation(.SellerFinancialCodeLblLoc, Loc)
                Case ActiveItems.SellerSign
                    DrawLocation(.SellerSignLoc, Loc)
                Case ActiveItems.SellerTel
                    DrawLocation(.SellerTelLoc, Loc)
                Case ActiveItems.SellerTelLbl
                    DrawLocation(.SellerTelLblLoc, Loc)
                Case ActiveItems.SellerTitlelbl
                    DrawLocation(.SellerTitleLblLoc, Loc)
                Case ActiveItems.SellerTitle
                    DrawLocation(.SellerTitleLoc, Loc)

                Case ActiveItems.SellerWeb
                    DrawLocation(.SellerWebLoc, Loc)
                Case ActiveItems.SellerWebLbl
                    DrawLocation(.SellerWebLblLoc, Loc)
                Case ActiveItems.SellerShenas
                    DrawLocation(.SellerShenasLoc, Loc)
                Case ActiveItems.SellerShenasLbl
                    DrawLocation(.SellerShenasLblLoc, Loc)
                Case ActiveItems.SellerPosti
                    DrawLocation(.SellerPostiLoc, Loc)
                Case ActiveItems.SellerPostiLbl
                    DrawLocation(.SellerPostiLblLoc, Loc)
                Case ActiveItems.ValueSum
                    DrawLocation(.ValueSumLoc, Loc)
                Case ActiveItems.SellType
                    DrawLocation(.SellTypeLoc, Loc)
                Case ActiveItems.SellTypeLbl
                    DrawLocation(.SellTypeLblLoc, Loc)
                Case ActiveItems.Sum
                    DrawLocation(.SumLoc, Loc)
                Case ActiveItems.SumLbl
                    DrawLocation(.SumLblLoc, Loc)
                Case ActiveItems.SumLine
                    ' The summary's sum column line is positioned relative to SummaryLoc rather
                    ' than the detail area.
                    DrawLocation(.SumWidth + .SummaryLoc.Left, Loc.X, True, .SummaryLoc.Top, .SummaryLoc.Bottom)
                Case ActiveItems.Summary
                    DrawLocation(.SummaryLoc, Loc)
                Case ActiveItems.Title
                    DrawLocation(.TitleLoc, Loc)
                Case ActiveItems.GrandTotalLine
                    ' The grand total, tax plus levy, total discount and discount line positions
                    ' always include the preceding tax columns, whatever UseNewTax is.
                    DrawLocation(.DetailLoc.Left + .GrandTotalWidth, Loc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.MaliatAvarezLine
                    DrawLocation(.DetailLoc.Left + .GrandTotalWidth + .MaliatAvarezWidth, Loc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.DiscontTotalLine
                    DrawLocation(.DetailLoc.Left + .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth, Loc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.DiscontLine
                    DrawLocation(.DetailLoc.Left + .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, Loc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.TotalPriceLine
                    DrawLocation(.DetailLoc.Left + IIf(UseNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth, Loc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.UnitLine
                    ' In the ZowjKol selling type, UnitWidth is subtracted again, so the two
                    ' ZowjKol columns take the unit column's place. Example: Unit 15, ZowjKol 12,
                    ' ZowjInUnitLine 10 adds 15 + 12 + 10 - 15 = 22. The Tol type instead adds the
                    ' width, length and height columns.
                    DrawLocation(.DetailLoc.Left + IIf(UseNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth + .NetPriceWidth + .UnitWidth +
                              IIf(SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.ZowjKol, .ZowjKolWidth + .ZowjInUnitLineWidth - .UnitWidth, 0) +
                                 IIf(SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol, .WidthWidth + .LenghtWidth + .HeighWidth, 0), Loc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)

                Case ActiveItems.ValueLine
                    ' Same prefix as UnitLine plus ValueWidth, so the value line sits one column
                    ' further along; DescriptionLine adds DescriptionWidth on top of this.
                    DrawLocation(.DetailLoc.Left + IIf(UseNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) + .TotalPriceWidth + .NetPriceWidth + .UnitWidth +
                              IIf(SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.ZowjKol, .ZowjKolWidth + .ZowjInUnitLineWidth - .UnitWidth, 0) +
                                 IIf(SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol, .WidthWidth + .LenghtWidth + .HeighWidth, 0) + .ValueWidth, Loc.X, True, .DetailLoc.Top, .DetailLoc.Bottom)

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Rectangle is a structure, so ByRef is what lets the shifted X and Y reach the caller's
    ''' stored location.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, Move As Point)
        ' Outside factor-definition mode the location is left untouched and tspInfo is not
        ' updated.
        If Not DefineFactor Then Exit Sub
        ' Subtracting a start-minus-current delta, as built in pnlPaper_MouseMove, moves the
        ' position in the same direction as the cursor.
        Dim x As Integer = Loc.X - Move.X
        ' Keeps X within 0 to Margin.Width inclusive. Example: X 100 with Move.X -5 gives 105, and
        ' with Margin.Width 100 this is clamped to 100. A result below zero becomes 0. Only the
        ' position is clamped, never the size.
        If x >= 0 AndAlso x < ActiveFactor.Margin.Width Then
            Loc.X = x
        ElseIf x > 0 Then
            Loc.X = ActiveFactor.Margin.Width
        Else
            Loc.X = 0
        End If
        ' Y follows the same rule, clamped to between 0 and Margin.Height.
        Dim y As Integer = Loc.Y - Move.Y
        If y >= 0 AndAlso y < ActiveFactor.Margin.Height Then
            Loc.Y = y
        ElseIf y > 0 Then
            Loc.Y = ActiveFactor.Margin.Height
        Else
            Loc.Y = 0
        End If
        ' Shows the new rectangle in the status strip, formatted by RectToStr.
        tspInfo.Text = RectToStr(Loc)
    End Sub
    ''' <summary>
    ''' Single-coordinate version for line positions. Its upper bound is always Margin.Height,
    ''' whichever axis the coordinate belongs to.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, Move As Integer)
        If Not DefineFactor Then Exit Sub
        ' Example: Loc 50 with Move 60 gives -10, which is clamped to 0. Loc 50 with Move -20
        ' gives 70, which stays as long as Margin.Height is above 70.
        Dim x As Integer = Loc - Move
        If x >= 0 AndAlso x < ActiveFactor.Margin.Height Then
            Loc = x
        ElseIf x > 0 Then
            Loc = ActiveFactor.Margin.Height
        Else
            Loc = 0
        End If
        ' Shows the clamped coordinate in the status strip.
        tspInfo.Text = Loc.ToString
    End Sub
End Class
