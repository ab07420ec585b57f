Imports AccWin.AccTools.SharedData
Imports AccWinData
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.FenletorTools.DBFenletorDataSet
Imports AccWin.FenletorTools.DBFenletorTableAdapters
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports ComponentFactory.Krypton.Toolkit
Imports Tools
Imports System.Drawing.Drawing2D

Partial Public Class FactorPrint
    Inherits AccWin.AccTools.BaseFormRad

    ''' <summary>
    ''' Fills ActiveFactor with the default invoice layout for the current tax format, paper and
    ''' selling type. Paper can be overwritten here, and FormDefinition is set only in the new-tax
    ''' type 1 path.
    ''' </summary>
    Private Sub LoadDefalts(ByVal type As Integer)
        'انواع نمایش فاکتور
        '0- استاندارد
        '1- قدیمی ترین قدیمی

        'اندازه های قابل چاپ
        'A3
        'Width	420	mm	16.535433070866	inch	1190	pt
        'Height	297	mm	11.6929133858268	inch	842	pt

        'A4
        'Width	21	cm	297	mm	11.69	inch	842	pt	79
        'Height	29	cm	210	mm	8.27	inch	595	pt	56

        'A5
        'Width	14	cm	2.1	cm	8.27	inch	0.83	inch	420	pt	42	pt
        'Height	21	cm	105	cm	11.69	inch	4.13	inch	595	pt	297	pt


        Dim IsNewTax As Boolean
        ' PrintFormat picks the tax layout. 0 follows the AppConfig UseNewTax switch, 1, 2 and 5
        ' always take the old layout, and every other value takes the new layout, including any
        ' unlisted or negative one.
        If ActiveFactor.PrintFormat = 0 Then
            ' With PrintFormat 0 the choice depends on the shared AppConfig setting rather than on
            ' ActiveFactor, so the same invoice can switch between the new and old layouts when
            ' that setting changes, even though nothing on ActiveFactor has changed.
            IsNewTax = SharedData.AppConfig.Factor.UseNewTax
        ElseIf ActiveFactor.PrintFormat = 1 Or ActiveFactor.PrintFormat = 2 Or ActiveFactor.PrintFormat = 5 Then
            ' Formats 1, 2 and 5 pin the old layout. On that path the type argument is never read,
            ' and only the current Paper size decides between the compact portrait layout and the
            ' A4 portrait layout.
            IsNewTax = False
        Else
            ' Example: PrintFormat 3, 4 or -1 fails both tests above and reaches this line, so it
            ' gets the new layout, the same as PrintFormat 0 with UseNewTax on.
            IsNewTax = True
        End If
        With ActiveFactor
            ' The With block makes .SellerBackground shorthand for ActiveFactor.SellerBackground,
            ' and both spellings below name the same object. Each assignment in this method
            ' overwrites whatever a caller or an earlier call stored in that field. Fields this
            ' method never assigns keep their earlier values.
            If IsNewTax Then


                ' Only type 1 is handled separately; any other value, including 0, builds the full
                ' landscape layout in the else branch. In type 1 no field positions are set here.
                ' The layout comes from DefaultDef, with index 0 when seller and buyer print alone
                ' and 1 otherwise.
                If type = 1 Then
                    ' The test compares exact sizes. Only 210 wide by 148 high, which is landscape
                    ' A5 in millimetres, enters here. A portrait 148 by 210 sheet, or any slightly
                    ' different size, goes to the else branch, where paper and brushes are left
                    ' alone.
                    If Paper.Width = 210 And Paper.Height = 148 Then
                        ' Both paper cases of type 1 make the same DefaultDef choice. Only the
                        ' brush handling that follows sets this branch apart from the else branch.
                        FormDefinition = DefaultDef(0)
                        If SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                            FormDefinition = DefaultDef(0)
                        Else
                            FormDefinition = DefaultDef(1)
                        End If
                        ' In this path an existing brush is left untouched and only a missing one
                        ' is created, so even rows get Lavender only when no brush exists yet. The
                        ' other layouts instead recolour existing brushes and make even rows
                        ' Transparent.
                        If .SellerBackground Is Nothing Then
                            ActiveFactor.SellerBackground = New SolidBrush(Color.AliceBlue)
                        End If

                        ' This test is independent of the seller brush test above. Example: a
                        ' seller brush left white by an earlier call stays white, while a missing
                        ' even-row brush is created as Lavender.
                        If ActiveFactor.EvenBackground Is Nothing Then
                            ActiveFactor.EvenBackground = New SolidBrush(Color.Lavender)
                        End If

                    Else

                        ' For type 1 on any paper other than 210 by 148, the paper size and
                        ' brushes are left as they are; only the DefaultDef choice is made.
                        FormDefinition = DefaultDef(0)
                        ' The setting is read again from AppConfig instead of being stored once,
                        ' so it agrees with the later Space and font decisions only because they
                        ' all read the same shared value.
                        If SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                            FormDefinition = DefaultDef(0)
                        Else
                            FormDefinition = DefaultDef(1)
                            ' Leaving here has the same outcome as the PrintSellerBuyerAlone case,
                            ' which falls through the End If chain to the end of the method. In
                            ' both type 1 outcomes FormDefinition is the only thing this method
                            ' changes.
                            Exit Sub
                        End If

                    End If
                Else
                    ' For new-tax layouts other than type 1, the paper is forced to 297 wide by
                    ' 210 high, landscape, whatever the caller set. Every rectangle in this branch
                    ' assumes that sheet.
                    Paper.Width = 297
                    ' Paper keeps 297 by 210 after the call. If a later call takes the old-tax
                    ' path with this Paper, it goes to the A4 portrait branch, because the size is
                    ' not 148 by 210.
                    Paper.Height = 210


                    ' ShowFlag gets the same value in all three full layouts, so picking a layout
                    ' never changes it. The type 1 path leaves it as it was.
                    ActiveFactor.ShowFlag = &H4FFFFF
                    ' Margin width 271 is also the width of SellerLoc, BuyerLoc, DetailLoc and
                    ' SummaryLoc below, so changing it means changing those rectangles as well.
                    ActiveFactor.Margin = New Rectangle(6, 10, 271, 194)
                    ' The logo box covers x 240 to 260 inside the 271 wide margin, which leaves 11
                    ' units on its right. It is 20 high, so it extends below the title band, which
                    ' is 9 high.
                    ActiveFactor.LogoLoc = New Rectangle(240, 0, 20, 20)
                    ' The title covers x 50 to 220. That is between the number and date block on
                    ' the left, which ends at 60, and the logo on the right, which starts at 240.
                    ActiveFactor.TitleLoc = New Rectangle(50, 0, 170, 9)

                    ' Each label rectangle sits to the right of its value, with the value ending
                    ' where the label starts. Example: NumberLoc covers x 10 to 30 and
                    ' NumberLblLoc begins at 30. Keep that pairing when moving a field.
                    ActiveFactor.NumberLblLoc = New Rectangle(30, 0, 30, 7)
                    ' The number row covers y 0 to 7 and the date row below covers y 6 to 13. The
                    ' two label boxes therefore share one unit of height. Keep this in mind when
                    ' resizing either row.
                    ActiveFactor.NumberLoc = New Rectangle(10, 0, 20, 5)
                    ' The tax block, TaxStatus through Tolid, uses the same coordinates in all
                    ' three layouts. It runs in rows 5 apart from y 0 to 30, each value spanning x
                    ' 100 to 121 and its label 121 to 141. Moving it means editing all three
                    ' blocks.
                    ActiveFactor.TaxStatusLblLoc = New Rectangle(121, 0, 20, 5)
                    ' The first tax rows cover y 0 to 10 at x 100 to 141. This falls inside the
                    ' title's x 50 to 220 span and its y 0 to 9 band, so the title and the tax
                    ' block share that area.
                    ActiveFactor.TaxStatusLoc = New Rectangle(100, 0, 21, 5)
                    ActiveFactor.TaxidLblLoc = New Rectangle(121, 5, 20, 5)
                    ActiveFactor.TaxidLoc = New Rectangle(100, 5, 21, 5)
                    ActiveFactor.IrTaxidLblLoc = New Rectangle(121, 10, 20, 5)
                    ActiveFactor.IrTaxidLoc = New Rectangle(100, 10, 21, 5)

                    ' The last tax row, Tolid at y 30, ends at y 35. SellerLoc starts at y 12, so
                    ' the tax block and the seller box share the band from 12 to 35.
                    ActiveFactor.IrTaxNumLblLoc = New Rectangle(121, 15, 20, 5)
                    ActiveFactor.IrTaxNumLoc = New Rectangle(100, 15, 21, 5)
                    ActiveFactor.TaxRefLblLoc = New Rectangle(121, 20, 20, 5)
                    ActiveFactor.TaxRefLoc = New Rectangle(100, 20, 21, 5)
                    ActiveFactor.TolidAzLblLoc = New Rectangle(121, 25, 20, 5)
                    ActiveFactor.TolidAzLoc = New Rectangle(100, 25, 21, 5)
                    ActiveFactor.TolidLblLoc = New Rectangle(121, 30, 20, 5)
                    ActiveFactor.TolidLoc = New Rectangle(100, 30, 21, 5)

                    ' The date uses the same x columns as the number above: value from 10 to 30
                    ' and label from 30 to 60, one row lower.
                    ActiveFactor.DateLblLoc = New Rectangle(30, 6, 30, 7)
                    ActiveFactor.DateLoc = New Rectangle(10, 6, 20, 5)

                    ' Space is 0 when seller and buyer print alone and 5 otherwise. It shrinks
                    ' both boxes from 27 to 22 high and pulls the buyer box up from 39 to 34. The
                    ' buyer box therefore still starts where the seller box ends: 12 + 22 = 34, or
                    ' 12 + 27 = 39.
                    Dim Space As Integer = 0
                    ' The setting is read once, and Space is reused for every seller and buyer
                    ' rectangle below, so all of those rows shift together when it changes.
                    If Not SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                        ' Example: with Space 5, SellerLoc becomes (0, 12, 271, 22), covering y 12
                        ' to 34 instead of 12 to 39.
                        Space = 5
                    End If
                    ActiveFactor.SellerLoc = New Rectangle(0, 12, 271, 27 - Space)
                    ' The seller title label also loses Space from its X and width. With Space =
                    ' 5, X goes from 235 to 230 and width from 115 to 110.
                    ActiveFactor.SellerTitleLblLoc = New Rectangle(235 - Space, 19 - Space, 115 - Space, 7)
                    ' The title value keeps X at 155 and loses Space only from its width. With
                    ' Space 5 it covers x 155 to 265 instead of 155 to 270.
                    ActiveFactor.SellerTitleLoc = New Rectangle(155, 19 - Space, 115 - Space, 7)

                    ' Seller rows subtract Space once. Example: this row moves from y 20 to 15
                    ' with Space 5, so its gap below the top of SellerLoc shrinks from 8 to 3.
                    ActiveFactor.SellerFinancialCodeLblLoc = New Rectangle(140, 20 - Space, 25, 5)
                    ActiveFactor.SellerFinancialCodeLoc = New Rectangle(110, 20 - Space, 30, 5)
                    ActiveFactor.SellerShenasLblLoc = New Rectangle(60, 20 - Space, 25, 5)
                    ActiveFactor.SellerShenasLoc = New Rectangle(30, 20 - Space, 30, 5)

                    ' The address value is 14 high, two rows of 7. It ends exactly where BuyerLoc
                    ' starts in both cases: 25 + 14 = 39 with Space 0, and 20 + 14 = 34 with Space
                    ' 5.
                    ActiveFactor.SellerAddressLblLoc = New Rectangle(255, 25 - Space, 15, 7)
                    ActiveFactor.SellerAddressLoc = New Rectangle(155, 25 - Space, 100, 14)
                    ' The postal row sits one unit below the telephone row. It reuses the
                    ' financial code columns above: value from 110 to 140 and label from 140 to
                    ' 165.
                    ActiveFactor.SellerPostiLblLoc = New Rectangle(140, 26 - Space, 25, 5)
                    ActiveFactor.SellerPostiLoc = New Rectangle(110, 26 - Space, 30, 5)
                    ' Telephone and fax run leftward from x 85. The telephone label covers 60 to
                    ' 85, the telephone value 30 to 60, the fax label 20 to 30 and the fax value 0
                    ' to 20.
                    ActiveFactor.SellerTelLblLoc = New Rectangle(60, 25 - Space, 25, 7)
                    ActiveFactor.SellerTelLoc = New Rectangle(30, 25 - Space, 30, 7)
                    ActiveFactor.SellerFaxLblLoc = New Rectangle(20, 25 - Space, 10, 7)
                    ActiveFactor.SellerFaxLoc = New Rectangle(0, 25 - Space, 20, 7)
                    ' On this row, the web value covers x 0 to 60, its label 60 to 85, the email
                    ' value 85 to 140 and its label 140 to 165. With Space 0 the row ends at y 39,
                    ' which is the top of BuyerLoc.
                    ActiveFactor.SellerEmailLblLoc = New Rectangle(140, 32 - Space, 25, 7)
                    ActiveFactor.SellerEmailLoc = New Rectangle(85, 32 - Space, 55, 7)
                    ActiveFactor.SellerWebLblLoc = New Rectangle(60, 32 - Space, 25, 7)
                    ActiveFactor.SellerWebLoc = New Rectangle(0, 32 - Space, 60, 7)

                    ' DetailLoc is fixed at y 60 and does not use Space. With Space 0 the buyer
                    ' box covers 39 to 66, overlapping the detail area by 6. With Space 5 it
                    ' covers 34 to 56, leaving a gap of 4 before the detail area.
                    ActiveFactor.BuyerLoc = New Rectangle(0, 39 - Space, 271, 27 - Space)
                    ' Subtracting Space twice moves this buyer row up 10. The buyer box itself
                    ' starts 5 higher, and, as with the seller fields, the gap between the box top
                    ' and the row shrinks from 7 to 2. Example: with Space = 5 this label moves
                    ' from y 46 to 36 while BuyerLoc moves from 39 to 34.
                    ActiveFactor.BuyerTitleLblLoc = New Rectangle(235 - Space, 46 - Space - Space, 35, 7)
                    ' With Space 0 the title value covers x 155 to 235 and its label 235 to 270.
                    ' With Space 5 the value covers 155 to 230 and the label 230 to 265, so the
                    ' value and label still meet exactly.
                    ActiveFactor.BuyerTitleLoc = New Rectangle(155, 46 - Space - Space, 80 - Space, 7)

                    ' The buyer rows reuse the seller x columns. Only y differs: 27 units lower
                    ' with Space 0 (47 against 20) and 22 lower with Space 5 (37 against 15).
                    ActiveFactor.BuyerFinancialCodeLblLoc = New Rectangle(140, 47 - Space - Space, 25, 5)
                    ActiveFactor.BuyerFinancialCodeLoc = New Rectangle(110, 47 - Space - Space, 30, 5)
                    ActiveFactor.BuyerShenasLblLoc = New Rectangle(60, 47 - Space - Space, 25, 5)
                    ActiveFactor.BuyerShenasLoc = New Rectangle(30, 47 - Space - Space, 30, 5)

                    ' The address value is 14 high again. It ends at the bottom of the buyer box
                    ' in both cases: 52 + 14 = 66 = 39 + 27 with Space 0, and 42 + 14 = 56 = 34 +
                    ' 22 with Space 5.
                    ActiveFactor.BuyerAddressLblLoc = New Rectangle(255, 52 - Space - Space, 15, 7)
                    ActiveFactor.BuyerAddressLoc = New Rectangle(155, 52 - Space - Space, 100, 14)
                    ActiveFactor.BuyerPostiLblLoc = New Rectangle(140, 53 - Space - Space, 25, 5)
                    ActiveFactor.BuyerPostiLoc = New Rectangle(110, 53 - Space - Space, 30, 5)

                    ' The telephone and fax boxes use the same x columns as the seller's, 0 to 85,
                    ' on the buyer's second line.
                    ActiveFactor.BuyerTelLblLoc = New Rectangle(60, 52 - Space - Space, 25, 7)
                    ActiveFactor.BuyerTelLoc = New Rectangle(30, 52 - Space - Space, 30, 7)
                    ActiveFactor.BuyerFaxLblLoc = New Rectangle(20, 52 - Space - Space, 10, 7)
                    ActiveFactor.BuyerFaxLoc = New Rectangle(0, 52 - Space - Space, 20, 7)
                    ' With Space 0 the email and web row covers y 59 to 66 and ends level with the
                    ' bottom of the buyer box. With Space 5 it covers 49 to 56.
                    ActiveFactor.BuyerEmailLblLoc = New Rectangle(140, 59 - Space - Space, 25, 7)
                    ActiveFactor.BuyerEmailLoc = New Rectangle(85, 59 - Space - Space, 55, 7)
                    ActiveFactor.BuyerWebLblLoc = New Rectangle(60, 59 - Space - Space, 25, 7)
                    ActiveFactor.BuyerWebLoc = New Rectangle(0, 59 - Space - Space, 60, 7)

                    ' The detail area covers y 60 to 152. SummaryLoc below starts at 146, so the
                    ' two regions share 6 units of height.
                    ActiveFactor.DetailLoc = New Rectangle(0, 60, 271, 92)
                    ActiveFactor.DetailTitleHeight = 13
                    ActiveFactor.ItemHeight = 10
                    ' The fixed-width columns set here add up to 35 + 25 + 30 + 20 + 30 + 15 =
                    ' 155. CodeWidth and SumWidth are set separately below.
                    ActiveFactor.GrandTotalWidth = 35
                    ActiveFactor.MaliatAvarezWidth = 25
                    ActiveFactor.DiscontTotalWidth = 30
                    ActiveFactor.DiscontWidth = 20
                    ActiveFactor.TotalPriceWidth = 30
                    ActiveFactor.NetPriceWidth = 15
                    ' Only the kg selling type sets ZowjInUnitLineWidth and ZowjKolWidth; for WHL
                    ' and the other types they keep whatever value ActiveFactor already holds. kg
                    ' sets the unit width and the three dimension widths to 0.
                    If SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.kg Then
                        ' In this layout the kg set adds up to 6 + 5 + 20 + 76 = 107, counting the
                        ' two Zowj columns, the value column and the description column.
                        ActiveFactor.UnitWidth = 0
                        ActiveFactor.WidthWidth = 0
                        ActiveFactor.LenghtWidth = 0
                        ActiveFactor.HeighWidth = 0
                        ActiveFactor.ZowjInUnitLineWidth = 6
                        ActiveFactor.ZowjKolWidth = 5
                        ActiveFactor.ValueWidth = 20
                        ActiveFactor.DescriptionWidth = 76
                    Else
                        ' WHL gives width, length and height 8 each and narrows Description from
                        ' 76 to 46.
                        If SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol Then
                            ' The Tol set adds up to 8 + 8 + 8 + 15 + 18 + 46 = 103, before any
                            ' Zowj widths that ActiveFactor may still hold from earlier.
                            ActiveFactor.WidthWidth = 8
                            ActiveFactor.LenghtWidth = 8
                            ActiveFactor.HeighWidth = 8
                            ActiveFactor.UnitWidth = 15
                            ActiveFactor.ValueWidth = 18
                            ActiveFactor.DescriptionWidth = 46
                        Else
                            ' The remaining selling types hide the three dimension columns and add
                            ' up to 15 + 18 + 76 = 109. The Zowj widths are left untouched here.
                            ActiveFactor.WidthWidth = 0
                            ActiveFactor.LenghtWidth = 0
                            ActiveFactor.HeighWidth = 0
                            ActiveFactor.UnitWidth = 15
                            ActiveFactor.ValueWidth = 18
                            ActiveFactor.DescriptionWidth = 76
                        End If
                    End If
                    ' CodeWidth 29 and SumWidth 42 are the same for every selling type in this
                    ' layout.
                    ActiveFactor.CodeWidth = 29
                    ActiveFactor.SumWidth = 42
                    ' The summary area covers y 146 to 173. DescriptionLoc, set further down,
                    ' starts one unit lower at 174.
                    ActiveFactor.SummaryLoc = New Rectangle(0, 146, 271, 27)
                    ActiveFactor.DiscontTotalLblLoc = New Rectangle(16, 184, 5, 10)
                    ActiveFactor.DiscontTotalLoc = New Rectangle(7, 184, 5, 10)
                    ' Haml, PrePay, Discont and Payable share columns: value from 1 to 42 (Payable
                    ' from 0) and label from 42 to 92. They sit at y 146, 150, 154 and 163, and
                    ' are 10 high, so the first three overlap their neighbours.
                    ActiveFactor.DiscontLblLoc = New Rectangle(42, 154, 50, 10)
                    ActiveFactor.DiscontLoc = New Rectangle(1, 154, 41, 10)
                    ActiveFactor.AvarezLblLoc = New Rectangle(42, 184, 5, 10)
                    ActiveFactor.AvarezLoc = New Rectangle(1, 184, 5, 10)
                    ActiveFactor.HamlLblLoc = New Rectangle(42, 146, 50, 10)
                    ActiveFactor.HamlLoc = New Rectangle(1, 146, 41, 10)
                    ActiveFactor.PrePayLblLoc = New Rectangle(42, 150, 50, 10)
                    ActiveFactor.PrePayLoc = New Rectangle(1, 150, 41, 10)
                    ActiveFactor.PayableLblLoc = New Rectangle(42, 163, 50, 10)
                    ActiveFactor.PayableLoc = New Rectangle(0, 163, 42, 10)
                    ' The Sum boxes at y 188 fall inside the signature band, which runs from 181
                    ' to 195.
                    ActiveFactor.SumLblLoc = New Rectangle(6, 188, 9, 10)
                    ActiveFactor.SumLoc = New Rectangle(0, 188, 5, 10)

                    ' An existing brush is recoloured in place rather than replaced, so the same
                    ' SolidBrush object stays on ActiveFactor. A new one is made only when none
                    ' exists.
                    If ActiveFactor.SellerBackground Is Nothing Then
                        ActiveFactor.SellerBackground = New SolidBrush(Color.AliceBlue)
                    Else
                        ' Setting Color changes the existing SolidBrush object itself, so any
                        ' other reference to that same brush sees the new colour as well.
                        ActiveFactor.SellerBackground.Color = Color.AliceBlue
                    End If

                    If ActiveFactor.EvenBackground Is Nothing Then
                        ' Transparent has an alpha of 0, so filling with this brush paints nothing
                        ' visible. The type 1 path is different: a new even-row brush there gets
                        ' Lavender.
                        ActiveFactor.EvenBackground = New SolidBrush(Color.Transparent)
                    Else
                        ActiveFactor.EvenBackground.Color = Color.Transparent
                    End If
                    ' The "/" separator and PrintCentury True are assigned identically in all
                    ' three full layouts. The type 1 path leaves both unchanged.
                    ActiveFactor.DateSeparator = "/"
                    ActiveFactor.PrintCentury = True

                    ' ValueSumLoc (x 90 to 140), SellTypeLoc (144 to 244) and its label (245 to
                    ' 269) share row y 148 inside the summary area.
                    ActiveFactor.ValueSumLoc = New Rectangle(90, 148, 50, 10)
                    ActiveFactor.SellTypeLblLoc = New Rectangle(245, 148, 24, 10)
                    ActiveFactor.SellTypeLoc = New Rectangle(144, 148, 100, 10)
                    ' The description label covers x 251 to 271 and its value 0 to 251, which
                    ' together fill the 271 margin width. The value starts one unit lower, at y
                    ' 174.
                    ActiveFactor.DescriptionLblLoc = New Rectangle(251, 173, 20, 8)
                    ActiveFactor.DescriptionLoc = New Rectangle(0, 174, 251, 8)
                    ' The spelled-out amount shares row y 163 with PayableLoc and its label. It
                    ' covers x 76 to 271.
                    ActiveFactor.PayableAlphabetLoc = New Rectangle(76, 163, 195, 10)

                    ' The two signature boxes are 135 wide, from x 0 to 135 and 136 to 271,
                    ' together spanning the 271 margin width.
                    ActiveFactor.SellerSignLoc = New Rectangle(0, 181, 135, 14)
                    ' The one-unit gap between x 135 and 136 separates the seller and buyer
                    ' signature boxes.
                    ActiveFactor.BuyerSignLoc = New Rectangle(136, 181, 135, 14)

                    ' Sizes are given with GraphicsUnit.Point, so they are in points whatever unit
                    ' the rectangles use. Each call creates new Font objects that replace the
                    ' previous ones on ActiveFactor. If a named family is missing, the Font
                    ' constructor substitutes a default family instead of failing.
                    ActiveFactor.TitleFont = New Font("B Titr", 14, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.LableFont = New Font("B Nazanin", 10, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.ValueFont = New Font("B Koodak", 10, FontStyle.Bold, GraphicsUnit.Point)
                    ' The vertical title drops from 12 to 8 point when Space shrinks the seller
                    ' and buyer boxes to 22 high.
                    If SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                        ActiveFactor.VerticalTitleFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    Else
                        ActiveFactor.VerticalTitleFont = New Font("B Koodak", 8, FontStyle.Bold, GraphicsUnit.Point)
                    End If

                    ' The seller and buyer name fonts stay at 12 points whatever Space is. Only
                    ' the vertical title font depends on PrintSellerBuyerAlone.
                    ActiveFactor.SellerNameFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.BuyerNameFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DetailTitleFont = New Font("B Titr", 10, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DetailTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DetailDigitFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.SummaryTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ' The digit fonts for summary and payable are 2 points larger than the
                    ' matching text fonts: 14 against 12.
                    ActiveFactor.SummaryDigitFont = New Font("B Koodak", 14, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.PayableTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.PayableDigitFont = New Font("B Koodak", 14, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.PayableAlphabetFont = New Font("B Koodak", 14, FontStyle.Bold, GraphicsUnit.Point)

                    ' The description label uses the title family at 12 points, while the
                    ' description value uses the value family at the same size.
                    ActiveFactor.DescriptionLblFont = New Font("B Titr", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DescriptionFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

                    ' Images are copied from AppConfig on every call, and FactorImage is cleared
                    ' to an empty string whatever it held before.
                    ActiveFactor.LogoImg = SharedData.AppConfig.Factor.FactorLogoImg
                    ActiveFactor.HeaderImg = SharedData.AppConfig.Factor.HeaderImg
                    ActiveFactor.BuyerSignImg = SharedData.AppConfig.Factor.BuyerSignImg
                    ActiveFactor.SellerSignImg = SharedData.AppConfig.Factor.SellerSignImg
                    ActiveFactor.FactorImage = ""
                    ' These image assignments do not depend on each other, so their order does not
                    ' matter. Each is re-read from AppConfig on every call.
                    ActiveFactor.WatermarkImg = SharedData.AppConfig.Factor.WatermarkImg
                End If

            Else

                ' Without the new tax layout the type argument is not used. Only a portrait 148 by
                ' 210 sheet gets this compact layout; any other size falls to the else branch,
                ' which resizes the paper.
                If Paper.Width = 148 And Paper.Height = 210 Then
                    ' This branch also compares exact sizes. A 210 by 148 landscape sheet in an
                    ' old format does not match, so it goes to the A4 branch and is resized to 210
                    ' by 297.
                    ActiveFactor.ShowFlag = &H4FFFFF
                    ' Margin width 119 is shared by SellerLoc, BuyerLoc, DetailLoc and SummaryLoc
                    ' below, so they must change together.
                    ActiveFactor.Margin = New Rectangle(14, 7, 119, 194)
                    ' The logo covers x 105 to 119 and ends flush with the 119 margin width. The
                    ' title covers 35 to 84, and both are 14 high, ending where SellerLoc starts.
                    ActiveFactor.LogoLoc = New Rectangle(105, 0, 14, 14)
                    ActiveFactor.TitleLoc = New Rectangle(35, 0, 49, 14)
                    ' The number row sits at y 0 and the date row at y 7. Each value covers x 0 to
                    ' 21 with its label to the right, and the date row ends at y 14.
                    ActiveFactor.NumberLblLoc = New Rectangle(21, 0, 15, 7)
                    ActiveFactor.NumberLoc = New Rectangle(0, 0, 21, 7)
                    ActiveFactor.DateLblLoc = New Rectangle(21, 7, 11, 7)
                    ActiveFactor.DateLoc = New Rectangle(0, 7, 21, 7)
                    ActiveFactor.TaxStatusLblLoc = New Rectangle(121, 0, 20, 5)
                    ActiveFactor.TaxStatusLoc = New Rectangle(100, 0, 21, 5)
                    ActiveFactor.TaxidLblLoc = New Rectangle(121, 5, 20, 5)
                    ActiveFactor.TaxidLoc = New Rectangle(100, 5, 21, 5)
                    ActiveFactor.IrTaxidLblLoc = New Rectangle(121, 10, 20, 5)
                    ActiveFactor.IrTaxidLoc = New Rectangle(100, 10, 21, 5)

                    ActiveFactor.IrTaxNumLblLoc = New Rectangle(121, 15, 20, 5)
                    ActiveFactor.IrTaxNumLoc = New Rectangle(100, 15, 21, 5)
                    ActiveFactor.TaxRefLblLoc = New Rectangle(121, 20, 20, 5)
                    ActiveFactor.TaxRefLoc = New Rectangle(100, 20, 21, 5)
                    ActiveFactor.TolidAzLblLoc = New Rectangle(121, 25, 20, 5)
                    ActiveFactor.TolidAzLoc = New Rectangle(100, 25, 21, 5)
                    ActiveFactor.TolidLblLoc = New Rectangle(121, 30, 20, 5)
                    ActiveFactor.TolidLoc = New Rectangle(100, 30, 21, 5)

                    ' The seller box runs from y 14 to 35 and the buyer box from 35 to 56, which
                    ' is where DetailLoc begins: 14 + 21 = 35 and 35 + 21 = 56.
                    ActiveFactor.SellerLoc = New Rectangle(0, 14, 119, 21)
                    ' The seller rows are 5 high at y 15, 20, 25 and 30. The last row ends at 35,
                    ' which is where BuyerLoc starts.
                    ActiveFactor.SellerTitleLblLoc = New Rectangle(94, 15, 17, 5)
                    ActiveFactor.SellerTitleLoc = New Rectangle(80, 15, 32, 5)

                    ' Row y 15 holds Shenas (0 to 20, label 20 to 40) and the financial code (40
                    ' to 60, label 60 to 78), to the left of the title value, which starts at 80.
                    ActiveFactor.SellerFinancialCodeLblLoc = New Rectangle(60, 15, 18, 5)
                    ActiveFactor.SellerFinancialCodeLoc = New Rectangle(40, 15, 20, 5)

                    ' Row y 20 holds fax (0 to 28, label 28 to 35), telephone (31 to 59, label 63
                    ' to 70) and the postal code (73 to 94, label 94 to 114).
                    ActiveFactor.SellerTelLblLoc = New Rectangle(63, 20, 7, 5)
                    ActiveFactor.SellerTelLoc = New Rectangle(31, 20, 28, 5)
                    ActiveFactor.SellerFaxLblLoc = New Rectangle(28, 20, 7, 5)
                    ActiveFactor.SellerFaxLoc = New Rectangle(0, 20, 28, 5)
                    ' Here the address value is a single row, 54 wide and 5 high. The landscape
                    ' layout instead gives it two rows, 14 high.
                    ActiveFactor.SellerAddressLblLoc = New Rectangle(94, 25, 17, 5)
                    ActiveFactor.SellerAddressLoc = New Rectangle(40, 25, 54, 5)
                    ' Row y 30 holds web (0 to 38, label 38 to 56) and email (56 to 94, label 94
                    ' to 113).
                    ActiveFactor.SellerEmailLblLoc = New Rectangle(94, 30, 19, 5)
                    ActiveFactor.SellerEmailLoc = New Rectangle(56, 30, 38, 5)
                    ActiveFactor.SellerWebLblLoc = New Rectangle(38, 30, 18, 5)
                    ActiveFactor.SellerWebLoc = New Rectangle(0, 30, 38, 5)
                    ActiveFactor.SellerPostiLblLoc = New Rectangle(94, 20, 20, 5)
                    ActiveFactor.SellerPostiLoc = New Rectangle(73, 20, 21, 5)

                    ActiveFactor.SellerShenasLblLoc = New Rectangle(20, 15, 20, 5)
                    ActiveFactor.SellerShenasLoc = New Rectangle(0, 15, 20, 5)

                    ' The buyer rows sit at y 35, 41, 46 and 51. The last row ends at 56, which is
                    ' where DetailLoc begins.
                    ActiveFactor.BuyerLoc = New Rectangle(0, 35, 119, 21)
                    ActiveFactor.BuyerTitleLblLoc = New Rectangle(94, 35, 17, 5)
                    ActiveFactor.BuyerTitleLoc = New Rectangle(40, 35, 54, 5)

                    ' In this layout the buyer rows do not mirror the seller rows. Example: the
                    ' buyer financial code sits at y 41, x 70 to 94, while the seller's sits at y
                    ' 15, x 40 to 60.
                    ActiveFactor.BuyerFinancialCodeLblLoc = New Rectangle(94, 41, 17, 5)
                    ActiveFactor.BuyerFinancialCodeLoc = New Rectangle(70, 41, 24, 5)

                    ActiveFactor.BuyerTelLblLoc = New Rectangle(63, 41, 7, 5)
                    ActiveFactor.BuyerTelLoc = New Rectangle(35, 41, 28, 5)
                    ActiveFactor.BuyerFaxLblLoc = New Rectangle(28, 41, 7, 5)
                    ActiveFactor.BuyerFaxLoc = New Rectangle(0, 41, 28, 5)
                    ActiveFactor.BuyerAddressLblLoc = New Rectangle(94, 46, 18, 5)
                    ActiveFactor.BuyerAddressLoc = New Rectangle(40, 46, 54, 5)
                    ActiveFactor.BuyerEmailLblLoc = New Rectangle(94, 51, 20, 5)
                    ActiveFactor.BuyerEmailLoc = New Rectangle(54, 51, 40, 5)
                    ActiveFactor.BuyerWebLblLoc = New Rectangle(38, 51, 17, 5)
                    ActiveFactor.BuyerWebLoc = New Rectangle(0, 51, 38, 5)
                    ' The buyer postal code covers x 0 to 40 on the address row, to the left of
                    ' the address value, which runs from 40 to 94.
                    ActiveFactor.BuyerPostiLblLoc = New Rectangle(20, 46, 20, 5)
                    ActiveFactor.BuyerPostiLoc = New Rectangle(0, 46, 20, 5)

                    ActiveFactor.BuyerShenasLblLoc = New Rectangle(20, 35, 20, 5)
                    ActiveFactor.BuyerShenasLoc = New Rectangle(0, 35, 20, 5)

                    ' The detail area covers y 56 to 139. SummaryLoc, set below, starts at 126, so
                    ' the two share 13 units of height.
                    ActiveFactor.DetailLoc = New Rectangle(0, 56, 119, 83)
                    ActiveFactor.DetailTitleHeight = 10
                    ActiveFactor.ItemHeight = 7
                    ' GrandTotal, MaliatAvarez, DiscontTotal and Discont widths are 0 here and in
                    ' the A4 layout; only the landscape layout gives them width.
                    ActiveFactor.GrandTotalWidth = 0
                    ActiveFactor.MaliatAvarezWidth = 0
                    ActiveFactor.DiscontTotalWidth = 0
                    ActiveFactor.DiscontWidth = 0
                    ' TotalPrice 21 and NetPrice 17 are the only price columns with width here,
                    ' because the four columns above are zeroed.
                    ActiveFactor.TotalPriceWidth = 21
                    ActiveFactor.NetPriceWidth = 17
                    ' In this layout the sets add up to 11 + 10 + 10 + 42 = 73 for kg, 7 + 6 + 7 +
                    ' 10 + 9 + 28 = 67 for Tol and 10 + 10 + 54 = 74 for the other types. As in
                    ' the landscape layout, only kg sets the Zowj widths.
                    If SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.kg Then
                        ActiveFactor.UnitWidth = 0
                        ActiveFactor.WidthWidth = 0
                        ActiveFactor.LenghtWidth = 0
                        ActiveFactor.HeighWidth = 0
                        ActiveFactor.ZowjInUnitLineWidth = 11
                        ActiveFactor.ZowjKolWidth = 10
                        ActiveFactor.ValueWidth = 10
                        ActiveFactor.DescriptionWidth = 42

                    Else
                        If SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol Then
                            ActiveFactor.WidthWidth = 7
                            ActiveFactor.LenghtWidth = 6
                            ActiveFactor.HeighWidth = 7
                            ActiveFactor.UnitWidth = 10
                            ActiveFactor.ValueWidth = 9
                            ActiveFactor.DescriptionWidth = 28
                        Else
                            ActiveFactor.WidthWidth = 0
                            ActiveFactor.LenghtWidth = 0
                            ActiveFactor.HeighWidth = 0
                            ActiveFactor.UnitWidth = 10
                            ActiveFactor.ValueWidth = 10
                            ActiveFactor.DescriptionWidth = 54
                        End If
                    End If
                    ' CodeWidth 10 and SumWidth 28 are the same for every selling type in this
                    ' compact layout.
                    ActiveFactor.CodeWidth = 10
                    ActiveFactor.SumWidth = 28
                    ' The summary area covers y 126 to 161, and PayableAlphabetLoc starts exactly
                    ' at 161.
                    ActiveFactor.SummaryLoc = New Rectangle(0, 126, 119, 35)
                    ' The summary rows are 7 high at y 126 (128 for the value), 133, 140, 147, 150
                    ' and 154. Values sit at x 0 to 28 or 29 and labels at 28 to 63.
                    ActiveFactor.SumLblLoc = New Rectangle(28, 126, 35, 7)
                    ActiveFactor.SumLoc = New Rectangle(0, 128, 29, 7)
                    ActiveFactor.DiscontLblLoc = New Rectangle(28, 133, 35, 7)
                    ActiveFactor.DiscontLoc = New Rectangle(0, 133, 28, 7)
                    ActiveFactor.AvarezLblLoc = New Rectangle(28, 140, 35, 7)
                    ActiveFactor.AvarezLoc = New Rectangle(0, 140, 28, 7)
                    ActiveFactor.HamlLblLoc = New Rectangle(28, 147, 35, 7)
                    ActiveFactor.HamlLoc = New Rectangle(0, 147, 28, 7)
                    ActiveFactor.PrePayLblLoc = New Rectangle(28, 150, 35, 7)
                    ActiveFactor.PrePayLoc = New Rectangle(0, 150, 28, 7)
                    ActiveFactor.PayableLblLoc = New Rectangle(28, 154, 35, 7)
                    ActiveFactor.PayableLoc = New Rectangle(0, 154, 28, 7)

                    ' The brush handling is the same as in the landscape layout: an existing brush
                    ' is recoloured, and a new one is made only when none exists.
                    If ActiveFactor.SellerBackground Is Nothing Then
                        ActiveFactor.SellerBackground = New SolidBrush(Color.AliceBlue)
                    Else
                        ActiveFactor.SellerBackground.Color = Color.AliceBlue
                    End If

                    If ActiveFactor.EvenBackground Is Nothing Then
                        ActiveFactor.EvenBackground = New SolidBrush(Color.Transparent)
                    Else
                        ActiveFactor.EvenBackground.Color = Color.Transparent
                    End If
                    ActiveFactor.DateSeparator = "/"
                    ActiveFactor.PrintCentury = True

                    ' ValueSumLoc (x 56 to 106, y 133) and SellType (56 to 105 with label 105 to
                    ' 119, y 140) sit to the right of the summary values.
                    ActiveFactor.ValueSumLoc = New Rectangle(56, 133, 50, 7)
                    ActiveFactor.SellTypeLblLoc = New Rectangle(105, 140, 14, 7)
                    ActiveFactor.SellTypeLoc = New Rectangle(56, 140, 49, 7)
                    ' The description value is 14 high at y 168, so it ends at 182, which is
                    ' exactly where the signature boxes start.
                    ActiveFactor.DescriptionLblLoc = New Rectangle(105, 168, 14, 7)
                    ActiveFactor.DescriptionLoc = New Rectangle(0, 168, 105, 14)
                    ActiveFactor.PayableAlphabetLoc = New Rectangle(0, 161, 119, 7)

                    ' Each signature box is 60 wide, and the two meet at x 60 with no gap, unlike
                    ' the one-unit gap in the landscape layout.
                    ActiveFactor.SellerSignLoc = New Rectangle(0, 182, 60, 14)
                    ActiveFactor.BuyerSignLoc = New Rectangle(60, 182, 60, 14)

                    ' Fonts here run 3 to 4 points below the A4 layout, for example title 10
                    ' against 14, labels 7 against 10 and seller name 8 against 12.
                    ActiveFactor.TitleFont = New Font("B Titr", 10, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.LableFont = New Font("B Nazanin", 7, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.ValueFont = New Font("B Koodak", 7, FontStyle.Bold, GraphicsUnit.Point)
                    ' The vertical title here uses a different family from the one in the
                    ' landscape layout. It is fixed at 8 points and does not depend on
                    ' PrintSellerBuyerAlone.
                    ActiveFactor.VerticalTitleFont = New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

                    ActiveFactor.SellerNameFont = New Font("B Koodak", 8, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.BuyerNameFont = New Font("B Koodak", 8, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DetailTitleFont = New Font("B Titr", 7, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DetailTextFont = New Font("B Koodak", 8, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DetailDigitFont = New Font("B Koodak", 8, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.SummaryTextFont = New Font("B Koodak", 8, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.SummaryDigitFont = New Font("B Koodak", 10, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.PayableTextFont = New Font("B Koodak", 8, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.PayableDigitFont = New Font("B Koodak", 10, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.PayableAlphabetFont = New Font("B Koodak", 10, FontStyle.Bold, GraphicsUnit.Point)

                    ActiveFactor.DescriptionLblFont = New Font("B Titr", 8, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DescriptionFont = New Font("B Koodak", 8, FontStyle.Bold, GraphicsUnit.Point)

                    ' As in the other layouts, the images are re-read from AppConfig and
                    ' FactorImage is cleared.
                    ActiveFactor.LogoImg = SharedData.AppConfig.Factor.FactorLogoImg
                    ActiveFactor.HeaderImg = SharedData.AppConfig.Factor.HeaderImg
                    ActiveFactor.BuyerSignImg = SharedData.AppConfig.Factor.BuyerSignImg
                    ActiveFactor.SellerSignImg = SharedData.AppConfig.Factor.SellerSignImg
                    ActiveFactor.FactorImage = ""
                    ActiveFactor.WatermarkImg = SharedData.AppConfig.Factor.WatermarkImg
                Else
                    ' Any paper other than portrait 148 by 210 is forced to 210 by 297, the A4
                    ' portrait size in millimetres. All rectangles below assume that sheet.
                    Paper.Width = 210
                    ' Paper keeps 210 by 297 after the call, so a later call in an old format also
                    ' lands in this branch.
                    Paper.Height = 297


                    ' This is the same ShowFlag value as in the other two full layouts.
                    ActiveFactor.ShowFlag = &H4FFFFF
                    ' The margin fills the sheet exactly. Width is 20 + 170 + 20 = 210 and height
                    ' is 10 + 277 + 10 = 297.
                    ActiveFactor.Margin = New Rectangle(20, 10, 170, 277)
                    ' The logo covers x 150 to 170 and ends flush with the 170 margin width. The
                    ' title covers 50 to 120, and both are 20 high.
                    ActiveFactor.LogoLoc = New Rectangle(150, 0, 20, 20)
                    ActiveFactor.TitleLoc = New Rectangle(50, 0, 70, 20)
                    ' The number row sits at y 0 and the date row at y 10. Each value covers x 0
                    ' to 30 and each label 30 to 55.
                    ActiveFactor.NumberLblLoc = New Rectangle(30, 0, 25, 7)
                    ActiveFactor.NumberLoc = New Rectangle(0, 0, 30, 7)
                    ActiveFactor.DateLblLoc = New Rectangle(30, 10, 25, 7)
                    ActiveFactor.DateLoc = New Rectangle(0, 10, 30, 7)
                    ActiveFactor.TaxStatusLblLoc = New Rectangle(121, 0, 20, 5)
                    ActiveFactor.TaxStatusLoc = New Rectangle(100, 0, 21, 5)
                    ActiveFactor.TaxidLblLoc = New Rectangle(121, 5, 20, 5)
                    ActiveFactor.TaxidLoc = New Rectangle(100, 5, 21, 5)
                    ActiveFactor.IrTaxidLblLoc = New Rectangle(121, 10, 20, 5)
                    ActiveFactor.IrTaxidLoc = New Rectangle(100, 10, 21, 5)

                    ActiveFactor.IrTaxNumLblLoc = New Rectangle(121, 15, 20, 5)
                    ActiveFactor.IrTaxNumLoc = New Rectangle(100, 15, 21, 5)
                    ActiveFactor.TaxRefLblLoc = New Rectangle(121, 20, 20, 5)
                    ActiveFactor.TaxRefLoc = New Rectangle(100, 20, 21, 5)
                    ActiveFactor.TolidAzLblLoc = New Rectangle(121, 25, 20, 5)
                    ActiveFactor.TolidAzLoc = New Rectangle(100, 25, 21, 5)
                    ActiveFactor.TolidLblLoc = New Rectangle(121, 30, 20, 5)
                    ActiveFactor.TolidLoc = New Rectangle(100, 30, 21, 5)

                    ' The seller box runs from y 20 to 50 and the buyer box from 50 to 80, and
                    ' DetailLoc starts at 80, so each section begins where the one before it ends.
                    ActiveFactor.SellerLoc = New Rectangle(0, 20, 170, 30)
                    ' The title label starts at y 15, 5 units above the top of SellerLoc at 20,
                    ' while the title value lines up with that top.
                    ActiveFactor.SellerTitleLblLoc = New Rectangle(135, 15, 25, 5)
                    ActiveFactor.SellerTitleLoc = New Rectangle(55, 20, 105, 9)
                    ' The seller rows are 7 high at y 20, 29, 36 and 43. The last row ends at 50,
                    ' which is where BuyerLoc begins.
                    ActiveFactor.SellerFinancialCodeLblLoc = New Rectangle(135, 29, 25, 7)
                    ActiveFactor.SellerFinancialCodeLoc = New Rectangle(105, 29, 30, 7)

                    ' Row y 29 holds fax (0 to 30, label 30 to 40), telephone (50 to 90, label 90
                    ' to 100) and the financial code (105 to 135, label 135 to 160).
                    ActiveFactor.SellerTelLblLoc = New Rectangle(90, 29, 10, 7)
                    ActiveFactor.SellerTelLoc = New Rectangle(50, 29, 40, 7)
                    ActiveFactor.SellerFaxLblLoc = New Rectangle(30, 29, 10, 7)
                    ActiveFactor.SellerFaxLoc = New Rectangle(0, 29, 30, 7)
                    ActiveFactor.SellerAddressLblLoc = New Rectangle(135, 36, 25, 7)
                    ActiveFactor.SellerAddressLoc = New Rectangle(45, 36, 90, 7)
                    ActiveFactor.SellerEmailLblLoc = New Rectangle(135, 43, 25, 7)
                    ActiveFactor.SellerEmailLoc = New Rectangle(80, 43, 55, 7)
                    ActiveFactor.SellerWebLblLoc = New Rectangle(55, 43, 25, 7)
                    ActiveFactor.SellerWebLoc = New Rectangle(0, 43, 55, 7)

                    ' The postal code and Shenas take the left column, x 0 to 30 with labels at
                    ' 30, on the address row and the title row.
                    ActiveFactor.SellerPostiLblLoc = New Rectangle(30, 36, 20, 7)
                    ActiveFactor.SellerPostiLoc = New Rectangle(0, 36, 30, 7)
                    ActiveFactor.SellerShenasLblLoc = New Rectangle(30, 20, 25, 7)
                    ActiveFactor.SellerShenasLoc = New Rectangle(0, 20, 30, 7)

                    ' The buyer rows sit at y 50, 59, 66 and 73, each exactly 30 below the seller
                    ' rows at 20, 29, 36 and 43. The buyer title label lines up with the box top,
                    ' unlike the seller's.
                    ActiveFactor.BuyerLoc = New Rectangle(0, 50, 170, 30)
                    ActiveFactor.BuyerTitleLblLoc = New Rectangle(130, 50, 35, 9)
                    ActiveFactor.BuyerTitleLoc = New Rectangle(55, 50, 75, 9)
                    ' The buyer financial code value covers x 100 to 135, which is 5 units wider
                    ' on the left than the seller's value at 105 to 135.
                    ActiveFactor.BuyerFinancialCodeLblLoc = New Rectangle(135, 59, 25, 7)
                    ActiveFactor.BuyerFinancialCodeLoc = New Rectangle(100, 59, 35, 7)
                    ActiveFactor.BuyerTelLblLoc = New Rectangle(90, 59, 10, 7)
                    ActiveFactor.BuyerTelLoc = New Rectangle(50, 59, 40, 7)
                    ActiveFactor.BuyerFaxLblLoc = New Rectangle(30, 59, 10, 7)
                    ActiveFactor.BuyerFaxLoc = New Rectangle(0, 59, 30, 7)
                    ActiveFactor.BuyerAddressLblLoc = New Rectangle(135, 66, 25, 7)
                    ActiveFactor.BuyerAddressLoc = New Rectangle(45, 66, 90, 7)
                    ActiveFactor.BuyerEmailLblLoc = New Rectangle(135, 73, 25, 7)
                    ActiveFactor.BuyerEmailLoc = New Rectangle(80, 73, 55, 7)
                    ActiveFactor.BuyerWebLblLoc = New Rectangle(55, 73, 25, 7)
                    ActiveFactor.BuyerWebLoc = New Rectangle(0, 73, 55, 7)

                    ActiveFactor.BuyerPostiLblLoc = New Rectangle(30, 66, 20, 7)
                    ActiveFactor.BuyerPostiLoc = New Rectangle(0, 66, 30, 7)
                    ActiveFactor.BuyerShenasLblLoc = New Rectangle(30, 50, 25, 7)
                    ActiveFactor.BuyerShenasLoc = New Rectangle(0, 50, 30, 7)

                    ' The detail area covers y 80 to 199. SummaryLoc, set below, starts at 180, so
                    ' the two share 19 units of height.
                    ActiveFactor.DetailLoc = New Rectangle(0, 80, 170, 119)
                    ActiveFactor.DetailTitleHeight = 15
                    ActiveFactor.ItemHeight = 10
                    ActiveFactor.GrandTotalWidth = 0
                    ActiveFactor.MaliatAvarezWidth = 0
                    ActiveFactor.DiscontTotalWidth = 0
                    ActiveFactor.DiscontWidth = 0
                    ' TotalPrice 30 and NetPrice 25 are the same for every selling type in this
                    ' layout.
                    ActiveFactor.TotalPriceWidth = 30
                    ActiveFactor.NetPriceWidth = 25
                    ' In this layout the kg, WHL and default column sets each total 105, so
                    ' switching selling type leaves the row width unchanged. The totals are kg
                    ' 16+14+15+60, WHL 10+9+11+15+20+40 and default 20+20+65. Keep that total when
                    ' changing any of them.
                    If SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.kg Then
                        ActiveFactor.UnitWidth = 0
                        ActiveFactor.WidthWidth = 0
                        ActiveFactor.LenghtWidth = 0
                        ActiveFactor.HeighWidth = 0
                        ActiveFactor.ZowjInUnitLineWidth = 16
                        ActiveFactor.ZowjKolWidth = 14
                        ActiveFactor.ValueWidth = 15
                        ActiveFactor.DescriptionWidth = 60

                    Else
                        If SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol Then
                            ActiveFactor.WidthWidth = 10
                            ActiveFactor.LenghtWidth = 9
                            ActiveFactor.HeighWidth = 11
                            ActiveFactor.UnitWidth = 15
                            ActiveFactor.ValueWidth = 20
                            ActiveFactor.DescriptionWidth = 40
                        Else
                            ActiveFactor.WidthWidth = 0
                            ActiveFactor.LenghtWidth = 0
                            ActiveFactor.HeighWidth = 0
                            ActiveFactor.UnitWidth = 20
                            ActiveFactor.ValueWidth = 20
                            ActiveFactor.DescriptionWidth = 65
                        End If
                    End If
                    ActiveFactor.CodeWidth = 20
                    ActiveFactor.SumWidth = 40
                    ' The summary area covers y 180 to 230, and PayableAlphabetLoc starts exactly
                    ' at 230.
                    ActiveFactor.SummaryLoc = New Rectangle(0, 180, 170, 50)
                    ' The summary rows sit 10 apart at y 180, 190, 200 and 210, then 5 apart at
                    ' 215 and 220. Each value covers x 0 to 40 and each label 40 to 90.
                    ActiveFactor.SumLblLoc = New Rectangle(40, 180, 50, 10)
                    ActiveFactor.SumLoc = New Rectangle(0, 180, 40, 10)
                    ActiveFactor.DiscontLblLoc = New Rectangle(40, 190, 50, 10)
                    ActiveFactor.DiscontLoc = New Rectangle(0, 190, 40, 10)
                    ActiveFactor.AvarezLblLoc = New Rectangle(40, 200, 50, 10)
                    ActiveFactor.AvarezLoc = New Rectangle(0, 200, 40, 10)
                    ActiveFactor.HamlLblLoc = New Rectangle(40, 210, 50, 10)
                    ActiveFactor.HamlLoc = New Rectangle(0, 210, 40, 10)
                    ActiveFactor.PrePayLblLoc = New Rectangle(40, 215, 50, 10)
                    ActiveFactor.PrePayLoc = New Rectangle(0, 215, 40, 10)
                    ActiveFactor.PayableLblLoc = New Rectangle(40, 220, 50, 10)
                    ActiveFactor.PayableLoc = New Rectangle(0, 220, 40, 10)

                    ' The brush handling matches the other two full layouts: an existing brush is
                    ' recoloured, and a new one is made only when none exists.
                    If ActiveFactor.SellerBackground Is Nothing Then
                        ActiveFactor.SellerBackground = New SolidBrush(Color.AliceBlue)
                    Else
                        ActiveFactor.SellerBackground.Color = Color.AliceBlue
                    End If

                    If ActiveFactor.EvenBackground Is Nothing Then
                        ActiveFactor.EvenBackground = New SolidBrush(Color.Transparent)
                    Else
                        ActiveFactor.EvenBackground.Color = Color.Transparent
                    End If
                    ActiveFactor.DateSeparator = "/"
                    ActiveFactor.PrintCentury = True

                    ' ValueSumLoc covers x 80 to 180 at y 209. SellType, one row higher at 200,
                    ' covers 80 to 150 with its label at 150 to 170.
                    ActiveFactor.ValueSumLoc = New Rectangle(80, 209, 100, 10)
                    ActiveFactor.SellTypeLblLoc = New Rectangle(150, 200, 20, 10)
                    ActiveFactor.SellTypeLoc = New Rectangle(80, 200, 70, 10)
                    ' The description value is 20 high at y 240, so it ends at 260, which is
                    ' exactly where the signature boxes start.
                    ActiveFactor.DescriptionLblLoc = New Rectangle(150, 240, 20, 10)
                    ActiveFactor.DescriptionLoc = New Rectangle(0, 240, 150, 20)
                    ActiveFactor.PayableAlphabetLoc = New Rectangle(0, 230, 170, 10)

                    ' The signature boxes split the 170 margin width into two halves of 85.
                    ActiveFactor.SellerSignLoc = New Rectangle(0, 260, 85, 20)
                    ActiveFactor.BuyerSignLoc = New Rectangle(85, 260, 85, 20)

                    ' The fonts match the landscape layout point for point, except for the
                    ' vertical title.
                    ActiveFactor.TitleFont = New Font("B Titr", 14, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.LableFont = New Font("B Nazanin", 10, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.ValueFont = New Font("B Koodak", 10, FontStyle.Bold, GraphicsUnit.Point)
                    ' The vertical title is fixed at 12 points here. In the landscape layout it is
                    ' 12 or 8 depending on PrintSellerBuyerAlone.
                    ActiveFactor.VerticalTitleFont = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)

                    ActiveFactor.SellerNameFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.BuyerNameFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DetailTitleFont = New Font("B Titr", 10, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DetailTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DetailDigitFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.SummaryTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.SummaryDigitFont = New Font("B Koodak", 14, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.PayableTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.PayableDigitFont = New Font("B Koodak", 14, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.PayableAlphabetFont = New Font("B Koodak", 14, FontStyle.Bold, GraphicsUnit.Point)

                    ActiveFactor.DescriptionLblFont = New Font("B Titr", 12, FontStyle.Bold, GraphicsUnit.Point)
                    ActiveFactor.DescriptionFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

                    ' As in the other layouts, the images are re-read from AppConfig on every
                    ' call, and FactorImage is cleared just below.
                    ActiveFactor.LogoImg = SharedData.AppConfig.Factor.FactorLogoImg
                    ActiveFactor.HeaderImg = SharedData.AppConfig.Factor.HeaderImg
                    ActiveFactor.BuyerSignImg = SharedData.AppConfig.Factor.BuyerSignImg
                    ActiveFactor.SellerSignImg = SharedData.AppConfig.Factor.SellerSignImg
                    ActiveFactor.FactorImage = ""
                    ActiveFactor.WatermarkImg = SharedData.AppConfig.Factor.WatermarkImg
                End If

            End If
        End With
    End Sub

End Class
