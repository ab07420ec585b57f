' Turns a click on the paper preview into a selection of the layout element under the pointer. The
' handler converts the pointer position from panel pixels into paper units, using the shared DPM
' and ZoomRatio and the active layout's margins. It then tests the layout's rectangles and the
' detail table's border lines in a fixed order, and the first match wins. The chosen element goes
' into the form-wide ActiveItem, and SetLocations runs only when that choice differs from the one
' before the click. Which table column borders can be hit depends on the print format and on the
' configured selling type.
Imports AccWin.AccTools
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports CrystalDecisions.Shared

Partial Public Class FactorPrint
    Inherits AccWin.AccTools.BaseFormRad

#Region "Layout Events (ToolStrip & Panel & Labels ..."

    ''' <summary>
    ''' Hit-tests one click against the active layout and stores the result in ActiveItem. Every
    ''' element is reached through a single If/ElseIf chain, so a point covered by several shapes
    ''' selects whichever is tested first.
    ''' </summary>
    Private Sub pnlPaper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPaper.Click
        ' While AbortClick is set, the click is ignored entirely: focus, zoom and the current
        ' selection stay as they were.
        If AbortClick Then Exit Sub

        ' Controls whether the four extra money columns (grand total, MaliatAvarez, discount
        ' total, discount) are counted in the x positions of the detail table borders below. It is
        ' used nowhere else in this method.
        Dim ShowNewTax As Boolean
        If ActiveFactor.PrintFormat = 0 Then
            ' Format 0 takes the choice from configuration rather than deciding it here.
            ShowNewTax = AppConfig.Factor.UseNewTax
        ElseIf ActiveFactor.PrintFormat = 1 OrElse ActiveFactor.PrintFormat = 2 OrElse ActiveFactor.PrintFormat = 5 Then
            ' Formats 1, 2 and 5 never include the extra columns, whatever the configuration says.
            ShowNewTax = False
        Else
            ' Every other format value, such as 3, 4 or 6, always includes the extra columns.
            ShowNewTax = True
        End If

        ' This runs before the pointer conversion, so the conversion below uses whatever ZoomRatio
        ' SetAutoZoomRatio leaves behind.
        If pnlMain.VerticalScroll.Visible Then SetAutoZoomRatio()

        ' Focusing the panel makes it the control that receives the following keyboard and
        ' mouse-wheel input, which WinForms sends to the focused control.
        pnlPaper.Focus()

        ' Pixels are divided by DPM and by ZoomRatio, and then the margin is subtracted, giving a
        ' point in the same units and origin as the layout rectangles. For example, X = 400, DPM =
        ' 4, ZoomRatio = 0.5 and Margin.Left = 10 gives 400 / 4 / 0.5 - 10 = 190. CInt rounds to
        ' the nearest integer, with halves going to the even value.
        Dim CurrentPrintPoint = New Point(CInt(CType(e, MouseEventArgs).X / DPM / ZoomRatio - ActiveFactor.Margin.Left),
                                      CInt(CType(e, MouseEventArgs).Y / DPM / ZoomRatio - ActiveFactor.Margin.Top))

        ' The previous selection is kept so that the end of the method can tell whether anything
        ' actually changed.
        Dim LastActiveItem As ActiveItems = ActiveItem
        ' The selection is cleared first, so a click that hits nothing leaves ActiveItem as None.
        ActiveItem = ActiveItems.None
        ' Header and party fields are tested first, then the detail table borders, then the
        ' summary fields. Because a test is skipped as soon as an earlier one matches, moving a
        ' branch can change which element wins on overlapping areas.
        With ActiveFactor
            ' The title is tested first, so it takes precedence over any shape it overlaps.
            If .TitleLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Title

            ElseIf .LogoLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Logo

            ElseIf .NumberLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.NumberLbl

            ElseIf .NumberLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Number

            ElseIf .DateLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.DateOfLbl

            ElseIf .DateLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.DateOf

            ElseIf .TaxStatusLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TaxStatusLbl

            ElseIf .TaxStatusLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TaxStatus

            ElseIf .TaxidLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TaxidLbl

            ElseIf .TaxidLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Taxid

            ElseIf .IrTaxidLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.IrTaxidLbl

            ElseIf .IrTaxidLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.IrTaxid

            ElseIf .IrTaxNumLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.IrTaxNumLbl

            ElseIf .IrTaxNumLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.IrTaxNum

            ElseIf .TaxRefLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TaxRefLbl

            ElseIf .TaxRefLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TaxRef

            ElseIf .TaxFormTypeLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TaxFormTypeLbl

            ElseIf .TaxFormTypeLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TaxFormType

            ElseIf .TolidAzLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TolidAzLbl

            ElseIf .TolidAzLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TolidAz

            ElseIf .TolidLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.TolidLbl

            ElseIf .TolidLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Tolid

            ElseIf .BuyerAddressLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerAddressLbl

            ElseIf .BuyerAddressLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerAddress

            ElseIf .BuyerEmailLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerEmailLbl

            ElseIf .BuyerEmailLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerEmail

            ElseIf .BuyerFaxLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerFaxLbl

            ElseIf .BuyerFaxLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerFax

            ElseIf .BuyerFinancialCodeLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerFinancialCodeLbl

            ElseIf .BuyerFinancialCodeLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerFinancialCode

            ElseIf .BuyerSignLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerSign

            ElseIf .BuyerTelLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerTelLbl

            ElseIf .BuyerTelLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerTel

            ElseIf .BuyerTitleLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerTitleLbl

            ElseIf .BuyerTitleLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerTitle

            ElseIf .BuyerWebLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerWebLbl

            ElseIf .BuyerWebLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerWeb

            ElseIf .BuyerShenasLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerShenasLbl

            ElseIf .BuyerShenasLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerShenas

            ElseIf .BuyerPostiLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerPostiLbl

            ElseIf .BuyerPostiLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerPosti

            ' The whole buyer block is tested only after all of its individual fields. If the
            ' block encloses those fields, a click on a field selects the field, and the block
            ' itself is selected only from its uncovered area.
            ElseIf .BuyerLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Buyer

            ElseIf .SellerAddressLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerAddressLbl

            ElseIf .SellerAddressLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerAddress

            ElseIf .SellerEmailLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerEmailLbl

            ElseIf .SellerEmailLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerEmail

            ElseIf .SellerFaxLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerFaxLbl

            ElseIf .SellerFaxLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerFax

            ElseIf .SellerFinancialCodeLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerFinancialCodeLbl

            ElseIf .SellerFinancialCodeLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerFinancialCode

            ElseIf .SellerSignLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerSign

            ElseIf .SellerTelLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerTelLbl

            ElseIf .SellerTelLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerTel

            ElseIf .SellerWebLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerWebLbl

            ElseIf .SellerTitleLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerTitlelbl

            ElseIf .SellerTitleLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerTitle

            ElseIf .SellerWebLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerWeb

            ElseIf .SellerShenasLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerShenasLbl

            ElseIf .SellerShenasLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerShenas

            ElseIf .SellerPostiLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerPostiLbl

            ElseIf .SellerPostiLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellerPosti

            ElseIf .SellTypeLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellTypeLbl

            ' ValueSum is tested between the sell-type label and the sell-type value, so where it
            ' overlaps either of them it wins over SellType but loses to SellTypeLbl.
            ElseIf .ValueSumLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.ValueSum

            ElseIf .SellTypeLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellType

            ' As with the buyer block, the seller block comes after every seller field, so it is
            ' selected only where no field rectangle matched.
            ElseIf .SellerLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Seller

            ElseIf .SellTypeLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SellType

            ElseIf .BuyerLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Buyer

            ElseIf .BuyerTitleLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.BuyerTitleLbl

                '‌'Detail  
            ElseIf HorizLineContains(.DetailLoc.Left, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight, CurrentPrintPoint) Then
                ' This is the horizontal border under the table's title row, at DetailLoc.Top +
                ' DetailTitleHeight across the table's width. For example, Top = 100 and
                ' DetailTitleHeight = 8 put it at y = 108.
                ActiveItem = ActiveItems.DetailTitleHeight

            ElseIf Not AppConfig.Factor.PrintAutoRowHeight AndAlso
                    HorizLineContains(.DetailLoc.Left, .DetailLoc.Right,
                                      .DetailLoc.Top + .DetailTitleHeight + .ItemHeight, CurrentPrintPoint) Then
                ' The first item row's bottom border can be hit only when automatic row height is
                ' off. With automatic heights there is no fixed ItemHeight for the user to drag.
                ActiveItem = ActiveItems.ItemHeight

            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left + IIf(ShowNewTax, .GrandTotalWidth, 0), CurrentPrintPoint) Then
                ' Column borders are measured as running sums of widths from DetailLoc.Left. When
                ' ShowNewTax is False, the offsets for this border and the next three are all 0,
                ' so all four fall on the left edge, and this branch, tested first, takes any
                ' click there.
                ActiveItem = ActiveItems.GrandTotalLine

            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left + IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth, 0), CurrentPrintPoint) Then
                ActiveItem = ActiveItems.MaliatAvarezLine

            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left + IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth, 0), CurrentPrintPoint) Then
                ActiveItem = ActiveItems.DiscontTotalLine

            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0), CurrentPrintPoint) Then
                ' With ShowNewTax True and widths GrandTotal 20, MaliatAvarez 15, DiscontTotal 18
                ' and Discont 12, the four borders lie at Left + 20, 35, 53 and 65.
                ActiveItem = ActiveItems.DiscontLine


            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                    .TotalPriceWidth, CurrentPrintPoint) Then
                ' This is the first border whose position does not depend on ShowNewTax alone.
                ' Continuing the example with TotalPriceWidth 25, it lies at Left + 90 with the
                ' extra columns and at Left + 25 without them.
                ActiveItem = ActiveItems.TotalPriceLine

            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                    .TotalPriceWidth +
                                    .NetPriceWidth, CurrentPrintPoint) Then
                ' This adds NetPriceWidth to the total-price border. With NetPriceWidth 30 it lies
                ' at Left + 120, or Left + 55 when the extra columns are off.
                ActiveItem = ActiveItems.NetPriceLine

            ElseIf Not AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.ZowjKol AndAlso
                    VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                    .TotalPriceWidth +
                                    .NetPriceWidth +
                                    .UnitWidth, CurrentPrintPoint) Then
                ' The unit border is tested only when the selling type is not ZowjKol. In ZowjKol
                ' mode the branches below handle the columns after NetPrice.
                ActiveItem = ActiveItems.UnitLine

            ElseIf AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.ZowjKol AndAlso
                    VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                    .TotalPriceWidth +
                                    .NetPriceWidth +
                                    .UnitWidth +
                                    .ZowjKolWidth, CurrentPrintPoint) Then
                ' With SellingTypes.ZowjKol, the ZowjKol and ZowjInUnit borders follow TotalPrice,
                ' NetPrice and Unit widths in that order.
                ActiveItem = ActiveItems.ZowjKolLine

            ElseIf AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.ZowjKol AndAlso
                    VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                     .TotalPriceWidth +
                                    .NetPriceWidth +
                                     .UnitWidth +
                                    .ZowjKolWidth +
                                    .ZowjInUnitLineWidth, CurrentPrintPoint) Then
                ' This is the second ZowjKol border, ZowjInUnitLineWidth beyond the ZowjKol
                ' border. Neither border can be selected under any other selling type.
                ActiveItem = ActiveItems.ZowjInUnitLine

            ElseIf AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol AndAlso
                    VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                     .TotalPriceWidth +
                                    .NetPriceWidth +
                                     .UnitWidth +
                                    .WidthWidth, CurrentPrintPoint) Then
                ' With SellingTypes.Tol, the Width, Lenght and Heigh borders follow the unit
                ' column in that order.
                ActiveItem = ActiveItems.WidthLine

            ElseIf AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol AndAlso
                    VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                     .TotalPriceWidth +
                                    .NetPriceWidth +
                                     .UnitWidth +
                                    .WidthWidth +
                                    .LenghtWidth, CurrentPrintPoint) Then
                ' With Tol, each dimension border adds its own width to the previous one: Width,
                ' then Lenght, then Heigh.
                ActiveItem = ActiveItems.LenghtLine

            ElseIf AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol AndAlso
                    VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                     .TotalPriceWidth +
                                    .NetPriceWidth +
                                     .UnitWidth +
                                    .WidthWidth +
                                    .LenghtWidth +
                                    .HeighWidth, CurrentPrintPoint) Then
                ' With UnitWidth 10 and Width, Lenght and Heigh widths of 12 each after a
                ' net-price border at Left + 120, the three Tol borders sit at Left + 142, 154 and
                ' 166.
                ActiveItem = ActiveItems.HeighLine

            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                    .TotalPriceWidth +
                                    .NetPriceWidth +
                                    .UnitWidth +
                                    IIf(AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.ZowjKol, .ZowjKolWidth + .ZowjInUnitLineWidth - .UnitWidth, 0) +
                                    IIf(AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol, .WidthWidth + .LenghtWidth + .HeighWidth, 0) +
                                    .ValueWidth,
                                    CurrentPrintPoint) Then
                ' The value border adds at most one selling-type term. Under ZowjKol, the term's
                ' -UnitWidth cancels the UnitWidth added just before it, so the border sits
                ' ZowjKolWidth + ZowjInUnitLineWidth + ValueWidth past the net-price border. For
                ' example, with net price at 120, ZowjKol 14, ZowjInUnit 9 and Value 20, it lies
                ' at Left + 163. Under Tol, the unit width stays and the three dimension widths
                ' are added.
                ActiveItem = ActiveItems.ValueLine

            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom,
                                    .DetailLoc.Left +
                                    IIf(ShowNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0) +
                                      .TotalPriceWidth +
                                    .NetPriceWidth +
                                    .UnitWidth +
                                    IIf(AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.ZowjKol, .ZowjKolWidth + .ZowjInUnitLineWidth - .UnitWidth, 0) +
                                    IIf(AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol, .WidthWidth + .LenghtWidth + .HeighWidth, 0) +
                                     .ValueWidth +
                                    .DescriptionWidth,
                                     CurrentPrintPoint) Then
                ' The description border is the last table border tested. It lies DescriptionWidth
                ' beyond the value border and follows the same selling-type terms.
                ActiveItem = ActiveItems.DescriptionLine

                '‌'Summary  
            ElseIf VertLineContains(.SummaryLoc.Top, .SummaryLoc.Bottom, .SumWidth, CurrentPrintPoint) Then
                ' The summary divider's x is SumWidth itself, with no offset added, so it is
                ' measured from the same margin-adjusted origin as CurrentPrintPoint. It spans the
                ' summary area's height.
                ActiveItem = ActiveItems.SumLine

            ' The summary labels and values are tested only after the divider. A click exactly on
            ' the divider therefore selects the line rather than a field it may touch.
            ElseIf .SumLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.SumLbl

            ElseIf .SumLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Sum


            ElseIf .DiscontLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.DiscontLbl

            ElseIf .DiscontLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Discont

            ElseIf .DiscontTotalLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.DiscontTotalLbl

            ElseIf .DiscontTotalLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.DiscontTotal

            ElseIf .AvarezLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.AvarezLbl

            ElseIf .AvarezLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Avarez


            ElseIf .HamlLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.HamlLbl

            ElseIf .HamlLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Haml

            ElseIf .PrePayLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.PrePayLbl

            ElseIf .PrePayLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.PrePay

            ElseIf .PayableLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.PayableLbl

            ElseIf .PayableLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Payable

            ' The amount in words is checked after the numeric payable fields, so those win
            ' wherever the shapes overlap.
            ElseIf .PayableAlphabetLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.PayableAlphabet

            ' The summary area as a whole is selected only when none of the summary fields or its
            ' divider matched, in the same way as the buyer and seller blocks.
            ElseIf .SummaryLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Summary

            ' The description label and text are tested after the summary, so any area they share
            ' with the summary selects the summary.
            ElseIf .DescriptionLblLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.DescriptionLbl

            ElseIf .DescriptionLoc.Contains(CurrentPrintPoint.X, CurrentPrintPoint.Y) Then
                ActiveItem = ActiveItems.Description

            Else
                ' Reached when no shape or border matched, which leaves the selection empty, just
                ' as the reset before the chain does.
                ActiveItem = ActiveItems.None
            End If
        End With

        ' The comparison keeps a repeated click on the same element, or a second click on empty
        ' paper, from setting the help text again or recomputing the layout.
        If LastActiveItem <> ActiveItem Then
            ' The status strip shows a hint about using the mouse wheel with Ctrl and with Shift,
            ' and it is updated only when the selection has just changed.
            Me.tspHelp.Text = "حركت چرخ موس همراه با Ctrl = حركت افقی | حركت چرخ موس همراه با Shift = تغییر اندازه "
            ' SetLocations runs only after ActiveItem holds its new value, so whatever it derives
            ' from the selection sees the element chosen by this click.
            SetLocations()
        End If
    End Sub


#End Region


End Class
