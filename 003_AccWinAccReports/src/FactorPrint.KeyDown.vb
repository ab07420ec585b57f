' Handles key presses on the invoice print-layout designer. Ctrl plus an arrow key steps the
' selected element forward or backward through the ActiveItems sequence; other keys go to
' MoveLocation, which receives the selected element's position or width stored on ActiveFactor.
' Which elements can be reached depends on the configured selling type and on a tax flag taken
' from the factor's print format, so column lines that this layout cannot use are stepped over.
' Buyer, Seller and Summary each move a whole group of positions together. When the key ends up
' handled, SetLocations is called, and BypassKey always receives the final handled state.
Imports AccWin.AccTools
Imports FenletorTools
Imports Telerik.WinControls.UI

Partial Public Class FactorPrint
    Inherits AccWin.AccTools.BaseFormRad
    ''' <summary>
    ''' Runs only while DefineFactor is True, the form is not in the designer and an item is
    ''' selected. Any of these failing leaves e and BypassKey exactly as they were.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If DefineFactor Then
            Dim NewTax As Boolean
            ' NewTax decides whether the discount, tax and grand-total lines can be selected.
            ' Print format 0 defers to the application setting, formats 1, 2 and 5 never use it,
            ' and every other format always does.
            If ActiveFactor.PrintFormat = 0 Then
                NewTax = AccWin.AccTools.SharedData.AppConfig.Factor.UseNewTax
            ElseIf ActiveFactor.PrintFormat = 1 OrElse ActiveFactor.PrintFormat = 2 OrElse ActiveFactor.PrintFormat = 5 Then
                NewTax = False
            Else
                NewTax = True
            End If
            If Not Me.DesignMode Then
                ' Zero means nothing is selected. The method returns before BypassKey is assigned,
                ' so BypassKey keeps its value from the previous key press.
                If ActiveItem = 0 Then Exit Sub
                ' A key that an earlier handler has already consumed is neither navigated nor
                ' moved, and BypassKey is not updated for it.
                If Not e.Handled Then
                    ' This is an exact comparison, so Ctrl+Shift+arrow does not navigate and falls
                    ' through to the move branch below. Ctrl with any key other than an arrow
                    ' changes nothing and leaves e.Handled untouched.
                    If e.Modifiers = System.Windows.Forms.Keys.Control Then
                        ' Right and Down both step forward. The wrap from SellerSign back to Logo
                        ' is tested before the increment, so the wrapped value is never checked
                        ' against the skip rules below.
                        If e.KeyCode = System.Windows.Forms.Keys.Right OrElse e.KeyCode = System.Windows.Forms.Keys.Down Then
                            If ActiveItem = ActiveItems.SellerSign Then
                                ActiveItem = ActiveItems.Logo
                            Else
                                ActiveItem += 1
                                ' When the selling type is anything other than Unit, the width,
                                ' length and height lines cannot be selected. The jump sizes
                                ' shrink by one per member (3, 2, 1), so landing on any of the
                                ' three moves just past the last, provided they sit next to each
                                ' other in the enum.
                                If SharedData.AppConfig.Factor.SellingType <> AccTools.AccConfigurationValues.SellingTypes.Unit Then
                                    If ActiveItem = ActiveItems.WidthLine Then ActiveItem += 3
                                    If ActiveItem = ActiveItems.LenghtLine Then ActiveItem += 2
                                    If ActiveItem = ActiveItems.HeighLine Then ActiveItem += 1
                                End If
                                ' When the selling type is not Meters, the two Zowj lines are
                                ' stepped over in the same way, with jumps of 2 and 1.
                                If SharedData.AppConfig.Factor.SellingType <> AccTools.AccConfigurationValues.SellingTypes.Meters Then
                                    If ActiveItem = ActiveItems.ZowjKolLine Then ActiveItem += 2
                                    If ActiveItem = ActiveItems.ZowjInUnitLine Then ActiveItem += 1
                                End If
                                ' The Unit check is repeated because the Zowj jump above can land
                                ' the selection on one of the width, length or height lines, which
                                ' must also be stepped over. The checks run in sequence, so each
                                ' one sees the value left by the one before it.
                                If SharedData.AppConfig.Factor.SellingType <> AccTools.AccConfigurationValues.SellingTypes.Unit Then
                                    If ActiveItem = ActiveItems.WidthLine Then ActiveItem += 3
                                    If ActiveItem = ActiveItems.LenghtLine Then ActiveItem += 2
                                    If ActiveItem = ActiveItems.HeighLine Then ActiveItem += 1
                                End If
                                ' Without the new tax layout, the four lines from GrandTotalLine
                                ' to DiscontLine are stepped over. For example, if they were 40 to
                                ' 43, stepping forward onto 40 would give 44, and landing on 42
                                ' would also give 44.
                                If Not NewTax Then
                                    If ActiveItem = ActiveItems.GrandTotalLine Then ActiveItem += 4
                                    If ActiveItem = ActiveItems.MaliatAvarezLine Then ActiveItem += 3
                                    If ActiveItem = ActiveItems.DiscontTotalLine Then ActiveItem += 2
                                    If ActiveItem = ActiveItems.DiscontLine Then ActiveItem += 1
                                End If
                            End If
                            ' Marking the key handled here is what triggers SetLocations and sets
                            ' BypassKey at the end of the method, even though no position has
                            ' changed.
                            e.Handled = True
                        ElseIf e.KeyCode = System.Windows.Forms.Keys.Left OrElse e.KeyCode = System.Windows.Forms.Keys.Up Then
                            If ActiveItem = ActiveItems.Margin Then
                                ActiveItem = ActiveItems.SellerSign
                            Else
                                ActiveItem -= 1
                                ' Backward skips use the mirrored offsets (1, 2, 3 from the first
                                ' member to the last), so landing on any of the three lines moves
                                ' to just before WidthLine.
                                If SharedData.AppConfig.Factor.SellingType <> AccTools.AccConfigurationValues.SellingTypes.Unit Then
                                    If ActiveItem = ActiveItems.WidthLine Then ActiveItem -= 1
                                    If ActiveItem = ActiveItems.LenghtLine Then ActiveItem -= 2
                                    If ActiveItem = ActiveItems.HeighLine Then ActiveItem -= 3
                                End If
                                ' Mirrored Zowj skip: landing on ZowjInUnitLine jumps back 2 and
                                ' landing on ZowjKolLine jumps back 1, so both end just before
                                ' ZowjKolLine.
                                If SharedData.AppConfig.Factor.SellingType <> AccTools.AccConfigurationValues.SellingTypes.Meters Then
                                    If ActiveItem = ActiveItems.ZowjKolLine Then ActiveItem -= 1
                                    If ActiveItem = ActiveItems.ZowjInUnitLine Then ActiveItem -= 2
                                End If
                                ' This is repeated for the same reason as the forward pass: the
                                ' Zowj jump may have landed on a width, length or height line.
                                If SharedData.AppConfig.Factor.SellingType <> AccTools.AccConfigurationValues.SellingTypes.Unit Then
                                    If ActiveItem = ActiveItems.WidthLine Then ActiveItem -= 1
                                    If ActiveItem = ActiveItems.LenghtLine Then ActiveItem -= 2
                                    If ActiveItem = ActiveItems.HeighLine Then ActiveItem -= 3
                                End If
                                ' Backward tax skip: with the same example values 40 to 43,
                                ' stepping back onto 43 gives 39, and stepping back onto 40 also
                                ' gives 39.
                                If Not NewTax Then
                                    If ActiveItem = ActiveItems.GrandTotalLine Then ActiveItem -= 1
                                    If ActiveItem = ActiveItems.MaliatAvarezLine Then ActiveItem -= 2
                                    If ActiveItem = ActiveItems.DiscontTotalLine Then ActiveItem -= 3
                                    If ActiveItem = ActiveItems.DiscontLine Then ActiveItem -= 4
                                End If

                            End If
                            e.Handled = True
                        End If
                    Else
                        ' Without Ctrl, the key event goes to MoveLocation for whatever field the
                        ' selection refers to. The three-argument calls take a stored location,
                        ' and the two-argument calls take a single width or height value. A
                        ' selection with no Case here does nothing and leaves e.Handled as it was.
                        Select Case ActiveItem
                            ' Buyer moves the buyer block and every buyer field and caption with
                            ' it. The flag is True only for the block's own location and False for
                            ' the fields carried along. BuyerSignLoc is not in this group.
                            Case ActiveItems.Buyer
                                MoveLocation(ActiveFactor.BuyerLoc, e, True)
                                MoveLocation(ActiveFactor.BuyerAddressLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerAddressLblLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerEmailLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerEmailLblLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerFaxLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerFaxLblLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerFinancialCodeLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerFinancialCodeLblLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerTelLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerTelLblLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerTitleLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerTitleLblLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerWebLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerWebLblLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerShenasLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerShenasLblLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerPostiLoc, e, False)
                                MoveLocation(ActiveFactor.BuyerPostiLblLoc, e, False)
                            ' Each single buyer field or caption moves on its own, independently
                            ' of the rest of the block.
                            Case ActiveItems.BuyerAddress : MoveLocation(ActiveFactor.BuyerAddressLoc, e, True)
                            Case ActiveItems.BuyerAddressLbl : MoveLocation(ActiveFactor.BuyerAddressLblLoc, e, True)
                            Case ActiveItems.BuyerEmail : MoveLocation(ActiveFactor.BuyerEmailLoc, e, True)
                            Case ActiveItems.BuyerEmailLbl : MoveLocation(ActiveFactor.BuyerEmailLblLoc, e, True)
                            Case ActiveItems.BuyerFax : MoveLocation(ActiveFactor.BuyerFaxLoc, e, True)
                            Case ActiveItems.BuyerFaxLbl : MoveLocation(ActiveFactor.BuyerFaxLblLoc, e, True)
                            Case ActiveItems.BuyerFinancialCode : MoveLocation(ActiveFactor.BuyerFinancialCodeLoc, e, True)
                            Case ActiveItems.BuyerFinancialCodeLbl : MoveLocation(ActiveFactor.BuyerFinancialCodeLblLoc, e, True)
                            Case ActiveItems.BuyerSign : MoveLocation(ActiveFactor.BuyerSignLoc, e, True)
                            Case ActiveItems.BuyerTel : MoveLocation(ActiveFactor.BuyerTelLoc, e, True)
                            Case ActiveItems.BuyerTelLbl : MoveLocation(ActiveFactor.BuyerTelLblLoc, e, True)
                            Case ActiveItems.BuyerTitle : MoveLocation(ActiveFactor.BuyerTitleLoc, e, True)
                            Case ActiveItems.BuyerTitleLbl : MoveLocation(ActiveFactor.BuyerTitleLblLoc, e, True)
                            Case ActiveItems.BuyerWeb : MoveLocation(ActiveFactor.BuyerWebLoc, e, True)
                            Case ActiveItems.BuyerWebLbl : MoveLocation(ActiveFactor.BuyerWebLblLoc, e, True)
                            Case ActiveItems.BuyerShenas : MoveLocation(ActiveFactor.BuyerShenasLoc, e, True)
                            Case ActiveItems.BuyerShenasLbl : MoveLocation(ActiveFactor.BuyerShenasLblLoc, e, True)
                            Case ActiveItems.BuyerPosti : MoveLocation(ActiveFactor.BuyerPostiLoc, e, True)
                            Case ActiveItems.BuyerPostiLbl : MoveLocation(ActiveFactor.BuyerPostiLblLoc, e, True)


                            Case ActiveItems.ValueSum : MoveLocation(ActiveFactor.ValueSumLoc, e, True)
                            Case ActiveItems.SellType : MoveLocation(ActiveFactor.SellTypeLoc, e, True)
                            Case ActiveItems.SellTypeLbl : MoveLocation(ActiveFactor.SellTypeLblLoc, e, True)
                            Case ActiveItems.DateOf : MoveLocation(ActiveFactor.DateLoc, e, True)
                            Case ActiveItems.DateOfLbl : MoveLocation(ActiveFactor.DateLblLoc, e, True)
                            Case ActiveItems.Description : MoveLocation(ActiveFactor.DescriptionLoc, e, True)
                            Case ActiveItems.DescriptionLbl : MoveLocation(ActiveFactor.DescriptionLblLoc, e, True)
                            ' Line items pass a single width or height value rather than a
                            ' location, so the two-argument MoveLocation form is used.
                            Case ActiveItems.DescriptionLine : MoveLocation(ActiveFactor.DescriptionWidth, e)
                            Case ActiveItems.DetailTitleHeight : MoveLocation(ActiveFactor.DetailTitleHeight, e)
                            Case ActiveItems.Avarez : MoveLocation(ActiveFactor.AvarezLoc, e, True)
                            Case ActiveItems.AvarezLbl : MoveLocation(ActiveFactor.AvarezLblLoc, e, True)
                            Case ActiveItems.Haml : MoveLocation(ActiveFactor.HamlLoc, e, True)
                            Case ActiveItems.HamlLbl : MoveLocation(ActiveFactor.HamlLblLoc, e, True)
                            Case ActiveItems.PrePay : MoveLocation(ActiveFactor.PrePayLoc, e, True)
                            Case ActiveItems.PrePayLbl : MoveLocation(ActiveFactor.PrePayLblLoc, e, True)
                            Case ActiveItems.Discont : MoveLocation(ActiveFactor.DiscontLoc, e, True)
                            Case ActiveItems.DiscontLbl : MoveLocation(ActiveFactor.DiscontLblLoc, e, True)
                            Case ActiveItems.DiscontTotal : MoveLocation(ActiveFactor.DiscontTotalLoc, e, True)
                            Case ActiveItems.DiscontTotalLbl : MoveLocation(ActiveFactor.DiscontTotalLblLoc, e, True)
                            ' Item height is forced back to 1 whenever a move leaves it at zero or
                            ' below, so the row height stays positive.
                            Case ActiveItems.ItemHeight : MoveLocation(ActiveFactor.ItemHeight, e) : If ActiveFactor.ItemHeight <= 0 Then ActiveFactor.ItemHeight = 1
                            Case ActiveItems.Logo : MoveLocation(ActiveFactor.LogoLoc, e, True)
                            Case ActiveItems.Margin : MoveLocation(ActiveFactor.Margin, e, True)
                            Case ActiveItems.NetPriceLine : MoveLocation(ActiveFactor.NetPriceWidth, e)
                            Case ActiveItems.ZowjKolLine : MoveLocation(ActiveFactor.ZowjKolWidth, e)
                                ' The floors differ between these two widths: ZowjKolWidth is
                                ' reset to 1 when it goes negative, while ZowjInUnitLineWidth
                                ' below is reset to 0, so a zero width is allowed only for the
                                ' second.
                                If ActiveFactor.ZowjKolWidth < 0 Then ActiveFactor.ZowjKolWidth = 1
                            Case ActiveItems.ZowjInUnitLine : MoveLocation(ActiveFactor.ZowjInUnitLineWidth, e)
                                If ActiveFactor.ZowjInUnitLineWidth < 0 Then ActiveFactor.ZowjInUnitLineWidth = 0
                            Case ActiveItems.WidthLine : MoveLocation(ActiveFactor.WidthWidth, e)
                            Case ActiveItems.LenghtLine : MoveLocation(ActiveFactor.LenghtWidth, e)
                            Case ActiveItems.HeighLine : MoveLocation(ActiveFactor.HeighWidth, e)
                            Case ActiveItems.Number : MoveLocation(ActiveFactor.NumberLoc, e, True)
                            Case ActiveItems.NumberLbl : MoveLocation(ActiveFactor.NumberLblLoc, e, True)
                            Case ActiveItems.TaxStatusLbl : MoveLocation(ActiveFactor.TaxStatusLblLoc, e, True)
                            Case ActiveItems.TaxStatus : MoveLocation(ActiveFactor.TaxStatusLoc, e, True)
                            Case ActiveItems.TaxidLbl : MoveLocation(ActiveFactor.TaxidLblLoc, e, True)
                            Case ActiveItems.Taxid : MoveLocation(ActiveFactor.TaxidLoc, e, True)
                            Case ActiveItems.IrTaxidLbl : MoveLocation(ActiveFactor.IrTaxidLblLoc, e, True)
                            Case ActiveItems.IrTaxid : MoveLocation(ActiveFactor.IrTaxidLoc, e, True)

                            Case ActiveItems.IrTaxNumLbl : MoveLocation(ActiveFactor.IrTaxNumLblLoc, e, True)
                            Case ActiveItems.IrTaxNum : MoveLocation(ActiveFactor.IrTaxNumLoc, e, True)
                            Case ActiveItems.TaxRefLbl : MoveLocation(ActiveFactor.TaxRefLblLoc, e, True)
                            Case ActiveItems.TaxRef : MoveLocation(ActiveFactor.TaxRefLoc, e, True)
                            Case ActiveItems.TaxFormTypeLbl : MoveLocation(ActiveFactor.TaxFormTypeLblLoc, e, True)
                            Case ActiveItems.TaxFormType : MoveLocation(ActiveFactor.TaxFormTypeLoc, e, True)

                            Case ActiveItems.TolidAzLbl : MoveLocation(ActiveFactor.TolidAzLblLoc, e, True)
                            Case ActiveItems.TolidAz : MoveLocation(ActiveFactor.TolidAzLoc, e, True)
                            Case ActiveItems.TolidLbl : MoveLocation(ActiveFactor.TolidLblLoc, e, True)
                            Case ActiveItems.Tolid : MoveLocation(ActiveFactor.TolidLoc, e, True)
                            Case ActiveItems.Payable : MoveLocation(ActiveFactor.PayableLoc, e, True)
                            Case ActiveItems.PayableAlphabet : MoveLocation(ActiveFactor.PayableAlphabetLoc, e, True)
                            Case ActiveItems.PayableLbl : MoveLocation(ActiveFactor.PayableLblLoc, e, True)
                            ' Seller moves the seller block together with all of its fields and
                            ' captions. Unlike the Buyer group, this one also carries the seller
                            ' sign location.
                            Case ActiveItems.Seller
                                MoveLocation(ActiveFactor.SellerLoc, e, True)
                                MoveLocation(ActiveFactor.SellerAddressLoc, e, False)
                                MoveLocation(ActiveFactor.SellerAddressLblLoc, e, False)
                                MoveLocation(ActiveFactor.SellerEmailLoc, e, False)
                                MoveLocation(ActiveFactor.SellerEmailLblLoc, e, False)
                                MoveLocation(ActiveFactor.SellerFaxLoc, e, False)
                                MoveLocation(ActiveFactor.SellerFaxLblLoc, e, False)
                                MoveLocation(ActiveFactor.SellerFinancialCodeLoc, e, False)
                                MoveLocation(ActiveFactor.SellerFinancialCodeLblLoc, e, False)
                                MoveLocation(ActiveFactor.SellerSignLoc, e, False)
                                MoveLocation(ActiveFactor.SellerTelLoc, e, False)
                                MoveLocation(ActiveFactor.SellerTelLblLoc, e, False)
                                MoveLocation(ActiveFactor.SellerTitleLblLoc, e, False)
                                MoveLocation(ActiveFactor.SellerTitleLoc, e, False)
                                MoveLocation(ActiveFactor.SellerWebLoc, e, False)
                                MoveLocation(ActiveFactor.SellerWebLblLoc, e, False)
                                MoveLocation(ActiveFactor.SellerShenasLoc, e, False)
                                MoveLocation(ActiveFactor.SellerShenasLblLoc, e, False)
                                MoveLocation(ActiveFactor.SellerPostiLoc, e, False)
                                MoveLocation(ActiveFactor.SellerPostiLblLoc, e, False)
                            Case ActiveItems.SellerAddress : MoveLocation(ActiveFactor.SellerAddressLoc, e, True)
                            Case ActiveItems.SellerAddressLbl : MoveLocation(ActiveFactor.SellerAddressLblLoc, e, True)
                            Case ActiveItems.SellerEmail : MoveLocation(ActiveFactor.SellerEmailLoc, e, True)
                            Case ActiveItems.SellerEmailLbl : MoveLocation(ActiveFactor.SellerEmailLblLoc, e, True)
                            Case ActiveItems.SellerFax : MoveLocation(ActiveFactor.SellerFaxLoc, e, True)
                            Case ActiveItems.SellerFaxLbl : MoveLocation(ActiveFactor.SellerFaxLblLoc, e, True)
                            Case ActiveItems.SellerFinancialCode : MoveLocation(ActiveFactor.SellerFinancialCodeLoc, e, True)
                            Case ActiveItems.SellerFinancialCodeLbl : MoveLocation(ActiveFactor.SellerFinancialCodeLblLoc, e, True)
                            Case ActiveItems.SellerSign : MoveLocation(ActiveFactor.SellerSignLoc, e, True)
                            Case ActiveItems.SellerTel : MoveLocation(ActiveFactor.SellerTelLoc, e, True)
                            Case ActiveItems.SellerTelLbl : MoveLocation(ActiveFactor.SellerTelLblLoc, e, True)
                            Case ActiveItems.SellerTitlelbl : MoveLocation(ActiveFactor.SellerTitleLblLoc, e, True)
                            Case ActiveItems.SellerTitle : MoveLocation(ActiveFactor.SellerTitleLoc, e, True)
                            Case ActiveItems.SellerWeb : MoveLocation(ActiveFactor.SellerWebLoc, e, True)
                            Case ActiveItems.SellerWebLbl : MoveLocation(ActiveFactor.SellerWebLblLoc, e, True)
                            Case ActiveItems.SellerShenas : MoveLocation(ActiveFactor.SellerShenasLoc, e, True)
                            Case ActiveItems.SellerShenasLbl : MoveLocation(ActiveFactor.SellerShenasLblLoc, e, True)
                            Case ActiveItems.SellerPosti : MoveLocation(ActiveFactor.SellerPostiLoc, e, True)
                            Case ActiveItems.SellerPostiLbl : MoveLocation(ActiveFactor.SellerPostiLblLoc, e, True)
                            Case ActiveItems.Sum : MoveLocation(ActiveFactor.SumLoc, e, True)
                            Case ActiveItems.SumLbl : MoveLocation(ActiveFactor.SumLblLoc, e, True)
                            Case ActiveItems.SumLine : MoveLocation(ActiveFactor.SumWidth, e)
                            ' Summary drags the summary block together with the sum, payable, tax,
                            ' freight, prepayment, discount, value-sum and sell-type positions,
                            ' each with its caption. The individual Case entries above and below
                            ' still move each of these on its own.
                            Case ActiveItems.Summary
                                MoveLocation(ActiveFactor.SummaryLoc, e, True)
                                MoveLocation(ActiveFactor.SumLoc, e, False)
                                MoveLocation(ActiveFactor.SumLblLoc, e, False)
                                MoveLocation(ActiveFactor.PayableLoc, e, False)
                                MoveLocation(ActiveFactor.PayableLblLoc, e, False)
                                MoveLocation(ActiveFactor.AvarezLoc, e, False)
                                MoveLocation(ActiveFactor.AvarezLblLoc, e, False)
                                MoveLocation(ActiveFactor.HamlLoc, e, False)
                                MoveLocation(ActiveFactor.HamlLblLoc, e, False)
                                MoveLocation(ActiveFactor.PrePayLoc, e, False)
                                MoveLocation(ActiveFactor.PrePayLblLoc, e, False)
                                MoveLocation(ActiveFactor.DiscontLoc, e, False)
                                MoveLocation(ActiveFactor.DiscontLblLoc, e, False)
                                MoveLocation(ActiveFactor.ValueSumLoc, e, False)
                                MoveLocation(ActiveFactor.SellTypeLoc, e, False)
                                MoveLocation(ActiveFactor.SellTypeLblLoc, e, False)
                                MoveLocation(ActiveFactor.DiscontTotalLoc, e, False)
                                MoveLocation(ActiveFactor.DiscontTotalLblLoc, e, False)
                            Case ActiveItems.Title : MoveLocation(ActiveFactor.TitleLoc, e, True)
                            ' These column-line widths for the tax and discount lines can only be
                            ' adjusted when NewTax lets the navigation above select them.
                            Case ActiveItems.GrandTotalLine : MoveLocation(ActiveFactor.GrandTotalWidth, e)
                            Case ActiveItems.MaliatAvarezLine : MoveLocation(ActiveFactor.MaliatAvarezWidth, e)
                            Case ActiveItems.DiscontTotalLine : MoveLocation(ActiveFactor.DiscontTotalWidth, e)
                            Case ActiveItems.DiscontLine : MoveLocation(ActiveFactor.DiscontWidth, e)
                            Case ActiveItems.TotalPriceLine : MoveLocation(ActiveFactor.TotalPriceWidth, e)
                            Case ActiveItems.UnitLine : MoveLocation(ActiveFactor.UnitWidth, e)
                            Case ActiveItems.ValueLine : MoveLocation(ActiveFactor.ValueWidth, e)
                        End Select
                    End If
                    ' SetLocations runs only when the key ended up marked handled, either by the
                    ' Ctrl navigation or by whatever the called MoveLocation left in e.
                    If e.Handled Then SetLocations()
                    ' BypassKey is given the final handled state on every path that gets this far,
                    ' so it is False for a key that was neither navigated nor used by a move.
                    BypassKey = e.Handled
                End If
            End If
        End If
    End Sub
End Class
