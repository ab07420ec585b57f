Imports AccTools = AccWin.AccTools
Imports AccWinData
Imports AccConsts = AccWin.AccTools.CoreConsts
Imports Telerik.WinControls
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports AccWin.AccTools
Imports AccWin.AccTools.AccConfigurationValues
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit
Imports AccWin.AccTools.SharedData

Partial Public Class SellFactor
    Implements IDisposable

    ''' <summary>
    ''' Builds the voucher rows for one truck line into a new table and returns it. GenBuy adds the
    ''' purchase legs and the seller levy. GenSell adds the sale legs, the separated profit or sale
    ''' discount, and the buyer levy. If both are False, an empty table is returned. Each leg
    ''' appends a debit row and then a credit row for the same amount, so each pair balances by
    ''' itself.
    ''' </summary>
    Public Function Generate4ArticleDetailed(ByVal tr As dsDoc.AccSellFactorTrucksRow, ByVal GenBuy As Boolean, ByVal GenSell As Boolean) As dsDoc.AccDocItemDataTable
        ' One variable is reused for every row. Each leg replaces it with a fresh
        ' NewAccDocItemRow, fills it and adds it to the table before the next NewAccDocItemRow
        ' call, so no two rows share an instance.
        Dim tmpDocItemRow As dsDoc.AccDocItemRow
        Dim SellPrice As Decimal
        Dim BuyPrice As Decimal
        ' SellPrice2 and BuyPrice2 start as per-unit secondary prices. Later they are either
        ' weighted into discount totals or forced to zero, and only a positive final value
        ' produces discount rows.
        Dim SellPrice2 As Decimal = 0
        Dim BuyPrice2 As Decimal = 0
        ' benefitt holds the separated profit for prolonged sales. It stays zero unless
        ' SeparetProlongedSalesProfit is on and the factor's SellType is 1 or 2, and only a
        ' positive value writes the profit pair.
        Dim benefitt As Decimal = 0
        Dim Desc As String
        ' A new table is built on each call, so rows from one truck line never mix with another's.
        ' The caller receives every row created here, in the order they were added.
        Dim DocItem As dsDoc.AccDocItemDataTable = New dsDoc.AccDocItemDataTable
        ' Both holders start out empty. The discount legs read IsEmpty to choose between the
        ' global profit or loss account and the order account, so they must stay empty unless the
        ' global-account block below fills them.
        Dim _Profit_Acc As Account = New Account()
        Dim _Loss_Acc As Account = New Account()
        _Profit_Acc.Empty()
        _Loss_Acc.Empty()
        ' The parent factor row supplies the prices and the order, seller and buyer accounts. The
        ' truck line tr supplies the weight, the freight and loading amounts, and the relation id.
        Dim tmpSellFactor As dsDoc.AccSellFactorRow = tr.AccSellFactorRow
        ' When PriceSwap is on, the secondary prices become the posted prices and the primary
        ' prices become the source for the discount legs. If a secondary price is zero, the
        ' primary price is posted instead.
        If SharedData.AppConfig.Company.SellFactor.PriceSwap Then
            'تغییر فاکتور
            SellPrice = tmpSellFactor.SellPrice2
            ' The secondary prices are read straight from the factor row. With swap on, these
            ' become the amounts posted on the main legs.
            BuyPrice = tmpSellFactor.BuyPrice2
            SellPrice2 = tmpSellFactor.SellPrice
            BuyPrice2 = tmpSellFactor.BuyPrice
            ' For example, if the row holds SellPrice2 = 0 and SellPrice = 1200, SellPrice2
            ' becomes 1200 from the swap. This line then sets SellPrice to 1200 as well, so both
            ' hold 1200 at this point.
            If SellPrice = 0 Then SellPrice = SellPrice2
            If BuyPrice = 0 Then BuyPrice = BuyPrice2
        Else
            ' Without swap, the primary prices drive the main legs and the secondary prices feed
            ' only the discount legs.
            SellPrice = tmpSellFactor.SellPrice
            BuyPrice = tmpSellFactor.BuyPrice
            SellPrice2 = tmpSellFactor.SellPrice2
            BuyPrice2 = tmpSellFactor.BuyPrice2
        End If

        ' The stored prices are per unit of weight. For example, 1200 × 15 = 18000 for the line
        ' total.
        SellPrice = SellPrice * tr.Weigh
        ' A zero weight makes both totals zero. The main buy and sale rows are still written with
        ' zero amounts, because those legs have no greater-than-zero test.
        BuyPrice = BuyPrice * tr.Weigh
        ' The separated profit is taken from SellPrice2 as it stands after the swap step. It
        ' therefore follows the same swap rule as the discount source.
        If SharedData.AppConfig.Company.SellFactor.SeparetProlongedSalesProfit Then
            'inja hesab jodagane girim 
            If tr.AccSellFactorRow.SellType = 1 OrElse tr.AccSellFactorRow.SellType = 2 Then ' is prolonged
                ' This must run before SellPrice2 is scaled or zeroed below. Moved after that
                ' point, it would be either zero or weighted twice. It is the per-unit secondary
                ' sale price times the weight, so whatever SellPrice2 holds after the swap step is
                ' used here.
                benefitt = SellPrice2 * tr.Weigh
            Else
                benefitt = 0
            End If
        Else
            benefitt = 0
        End If

        ' The discount amounts exist only when Price2Doc and the matching Show flag are both on.
        ' Otherwise they are zeroed, which also suppresses the discount legs, since those test for
        ' a value greater than zero.
        If SharedData.AppConfig.Company.SellFactor.Price2Doc AndAlso SharedData.AppConfig.Company.SellFactor.ShowSellPrice2 Then
            ' For example, a secondary unit price of 300 and a weight of 15 give a sale discount
            ' total of 4500.
            SellPrice2 = SellPrice2 * tr.Weigh
        Else
            ' Zeroing here stops the later ElseIf SellPrice2 > 0 branch, so no sale discount rows
            ' are written. It does not affect benefitt, which was already computed.
            SellPrice2 = 0
        End If
        If SharedData.AppConfig.Company.SellFactor.Price2Doc AndAlso SharedData.AppConfig.Company.SellFactor.ShowBuyPrice2 Then
            ' BuyPrice2 is weighted the same way as SellPrice2. For example, 200 × 15 = 3000
            ' becomes the purchase discount amount.
            BuyPrice2 = BuyPrice2 * tr.Weigh
        Else
            ' With BuyPrice2 at zero, the purchase discount block inside GenBuy is skipped
            ' entirely.
            BuyPrice2 = 0
        End If
        ' Both global profit and loss accounts must be set before either is used. Otherwise both
        ' stay empty, and the discount legs post to the order account, or to its corresponding
        ' account, instead.
        If SharedData.AppConfig.Company.SellFactor.Price2Doc AndAlso SharedData.AppConfig.Company.SellFactor.Price2DocBenefitAccAsOrder AndAlso Not SharedData.AppConfig.Global.ProfitAccount.IsEmpty _
            AndAlso Not SharedData.AppConfig.Global.LossAccount.IsEmpty Then
            ' Both holders are assigned in the same block, so they are either both set to the
            ' global accounts or both left empty. The purchase discount debit uses the loss
            ' account, and the sale discount credit uses the profit account.
            _Loss_Acc = SharedData.AppConfig.Global.LossAccount
            _Profit_Acc = SharedData.AppConfig.Global.ProfitAccount
        End If
        ' Rounding is applied to the weighted totals, not to the unit prices, so each posted
        ' amount is rounded exactly once. The precision comes from ActualPrecision using
        ' OrderDecimals.
        SellPrice = Math.Round(SellPrice, Common.ActualPrecision(SellPrice, AppConfig.Company.SellFactor.OrderDecimals))
        BuyPrice = Math.Round(BuyPrice, Common.ActualPrecision(BuyPrice, AppConfig.Company.SellFactor.OrderDecimals))
        ' benefitt and SellPrice2 are rounded separately, even though both come from the same
        ' per-unit secondary price. The profit leg and the discount leg are never both posted.
        benefitt = Math.Round(benefitt, Common.ActualPrecision(benefitt, AppConfig.Company.SellFactor.OrderDecimals))
        SellPrice2 = Math.Round(SellPrice2, Common.ActualPrecision(SellPrice2, AppConfig.Company.SellFactor.OrderDecimals))
        BuyPrice2 = Math.Round(BuyPrice2, Common.ActualPrecision(BuyPrice2, AppConfig.Company.SellFactor.OrderDecimals))
        ' The buy side writes, in order: the purchase leg, the purchase discount leg when
        ' BuyPrice2 is positive, and the seller levy leg when the levy applies. Each leg is a
        ' debit row followed by a credit row.
        If GenBuy Then

            'buy
            Desc = GenerateDocDescription(tr, DocDescType.Bharg1)
            ' The purchase debit starts on the order account. It is moved to a corresponding buy
            ' account only under the DocUseSellAccount condition below.
            tmpDocItemRow = DocItem.NewAccDocItemRow
            tmpDocItemRow.TotalID = tmpSellFactor.OrderTotalID
            tmpDocItemRow.ControlID = tmpSellFactor.OrderControlID
            tmpDocItemRow.DetailID1 = tmpSellFactor.OrderDetailID1
            tmpDocItemRow.DetailID2 = tmpSellFactor.OrderDetailID2

            ' This remapping needs DocUseSellAccount plus both warehouse sell and goods totals
            ' greater than zero. If GetCorespondAcc finds nothing, the order account set above is
            ' kept.
            If SharedData.AppConfig.Company.SellFactor.DocUseSellAccount AndAlso SharedData.AppConfig.Warehouse.TotalAccountSell.TotalID > 0 AndAlso SharedData.AppConfig.Warehouse.TotalAccountGoods.TotalID > 0 Then
                ' GetCorespondAcc is asked for the Buy counterpart of the order account. All four
                ' id fields are copied together, so the row never mixes parts of two accounts.
                Dim tmpAccRow As dsAccounts.AccListRow = Common.GetCorespondAcc(Common.AccountType.Buy, tmpSellFactor.OrderTotalID, tmpSellFactor.OrderControlID, tmpSellFactor.OrderDetailID1, tmpSellFactor.OrderDetailID2)
                If Not tmpAccRow Is Nothing Then
                    tmpDocItemRow.TotalID = tmpAccRow.TotalID
                    tmpDocItemRow.ControlID = tmpAccRow.ControlID
                    tmpDocItemRow.DetailID1 = tmpAccRow.DetailID1
                    tmpDocItemRow.DetailID2 = tmpAccRow.DetailID2
                End If
            End If

            ' Both sides are set explicitly on every row, so each row carries a single non-zero
            ' side.
            tmpDocItemRow.Credit = 0
            ' This debit can be raised further by the freight and loading amounts below. The
            ' matching seller credit keeps the plain BuyPrice.
            tmpDocItemRow.Debit = BuyPrice

            ' CCSellerDoc = 1 clears the cost centre on seller debit rows, and 2 clears it on
            ' seller credit rows. Any other value fills both. PrjSellerDoc follows the same rule
            ' for projects, and CCBuyerDoc and PrjBuyerDoc do the same for buyer rows.
            If SharedData.AppConfig.Company.SellFactor.CCSellerDoc <> 1 Then
                ' With CreateCostCenter on, the cost centre is derived from the factor's buy type
                ' and time. Otherwise the seller cost centre stored on the factor is copied.
                If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                    ' Buy-side rows take their cost centre from BuyType and BuyTime, while
                    ' sell-side rows use SellType and SellTime.
                    tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.BuyType, tr.AccSellFactorRow.BuyTime)
                Else
                    tmpDocItemRow.CostCenter = tmpSellFactor.SellerCostCenter
                End If
            Else
                tmpDocItemRow.CostCenter = 0
            End If

            ' A PrjSellerDoc value of 1 leaves this debit row without a project. Any other value
            ' copies the seller project.
            If SharedData.AppConfig.Company.SellFactor.PrjSellerDoc <> 1 Then
                tmpDocItemRow.Project = tmpSellFactor.SellerProject
            Else
                tmpDocItemRow.Project = 0
            End If

            ' Freight (Haml) and loading (Chaper) are added to the purchase debit only when
            ' UseHamlAndChaper is on. They are tested separately, so either one can apply without
            ' the other.
            If SharedData.AppConfig.Company.SellFactor.UseHamlAndChaper Then
                ' All three checks are needed. A row with a null price, a null account, or a zero
                ' account adds nothing to the debit and gets no credit row.
                If Not tr.IsHamlTotalIDNull AndAlso Not tr.IsHamlPriceNull AndAlso tr.HamlTotalID <> 0 Then
                    If AppConfig.Company.SellFactor.HamlAndChaperIsTotal Then
                        ' The buy debit grows by the freight and loading amounts, but the seller
                        ' credit stays at BuyPrice. The matching credits are the freight and
                        ' loading rows written in the sell section, which appear only when GenBuy
                        ' and GenSell are both set.
                        tmpDocItemRow.Debit += tr.HamlPrice
                    Else
                        ' Here the value is per unit. For example, 50 × 20 = 1000. Unlike the main
                        ' prices, this amount is not rounded.
                        tmpDocItemRow.Debit += (tr.HamlPrice * tr.Weigh)
                    End If
                End If

                ' These are the same three checks as for freight, applied to the loading fields.
                ' The sell-side loading credit repeats them, so a debit addition and its credit
                ' row always appear together or not at all.
                If Not tr.IsChaperTotalIDNull AndAlso Not tr.IsChaperPriceNull AndAlso tr.ChaperTotalID <> 0 Then
                    If AppConfig.Company.SellFactor.HamlAndChaperIsTotal Then
                        tmpDocItemRow.Debit += tr.ChaperPrice
                    Else
                        ' The per-unit loading amount is multiplied by the weight and left
                        ' unrounded, just like the freight.
                        tmpDocItemRow.Debit += (tr.ChaperPrice * tr.Weigh)
                    End If
                End If
            End If

            ' The purchase debit and the seller credit share the Bharg1 description, so the pair
            ' reads as one entry.
            tmpDocItemRow.Description = Desc
            ' Every row carries the truck line's relation id and RelationTable 2, which ties it
            ' back to this truck line.
            tmpDocItemRow.RelationID = tr.DocItemRelationID
            ' HeaderID, ShowOrder and Updater are all set to zero on every row. No document header
            ' link or display order is assigned in this method.
            tmpDocItemRow.HeaderID = 0
            tmpDocItemRow.ShowOrder = 0
            ' Now is read separately for each row, so the rows of one call can carry slightly
            ' different update times.
            tmpDocItemRow.UpdateDate = Now

            tmpDocItemRow.Updater = 0
            tmpDocItemRow.RelationTable = 2

            ' The row joins the table as a new row, and RowState becomes Added. Nothing in this
            ' method accepts or commits the table.
            DocItem.AddAccDocItemRow(tmpDocItemRow)


            ' The seller is credited with BuyPrice only. For example, with BuyPrice 18000 and a
            ' freight total of 1000, the purchase debit is 19000 and this credit is 18000. The
            ' freight credit row in the sell section balances the difference.
            tmpDocItemRow = DocItem.NewAccDocItemRow
            tmpDocItemRow.TotalID = tmpSellFactor.SellerTotalID
            tmpDocItemRow.ControlID = tmpSellFactor.SellerControlID
            tmpDocItemRow.DetailID1 = tmpSellFactor.SellerDetailID1
            tmpDocItemRow.DetailID2 = tmpSellFactor.SellerDetailID2


            tmpDocItemRow.Credit = BuyPrice
            ' A CCSellerDoc value of 2 clears the cost centre on this credit row. A value of 1
            ' cleared it on the debit row above instead.
            If SharedData.AppConfig.Company.SellFactor.CCSellerDoc <> 2 Then
                If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                    tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.BuyType, tr.AccSellFactorRow.BuyTime)
                Else
                    tmpDocItemRow.CostCenter = tmpSellFactor.SellerCostCenter
                End If
            Else
                tmpDocItemRow.CostCenter = 0
            End If

            If SharedData.AppConfig.Company.SellFactor.PrjSellerDoc <> 2 Then
                tmpDocItemRow.Project = tmpSellFactor.SellerProject
            Else
                tmpDocItemRow.Project = 0
            End If
            ' The debit is set after the credit. The order of these assignments does not matter,
            ' since both are plain field writes.
            tmpDocItemRow.Debit = 0

            tmpDocItemRow.Description = Desc
            tmpDocItemRow.RelationID = tr.DocItemRelationID
            tmpDocItemRow.HeaderID = 0
            tmpDocItemRow.ShowOrder = 0
            tmpDocItemRow.UpdateDate = Now


            tmpDocItemRow.Updater = 0
            tmpDocItemRow.RelationTable = 2

            DocItem.AddAccDocItemRow(tmpDocItemRow)

            ' The purchase discount is posted only for a positive amount. A zero or negative
            ' BuyPrice2 writes no rows.
            If BuyPrice2 > 0 Then
                ' The discount pair gets its own Girande2 description. Desc is overwritten here,
                ' so the purchase leg above keeps the text it already copied.
                Desc = GenerateDocDescription(tr, DocDescType.Girande2)
                tmpDocItemRow = DocItem.NewAccDocItemRow
                ' With no global loss account, the discount debit follows the same account choice
                ' as the purchase debit: the order account, remapped through GetCorespondAcc with
                ' AccountType.Buy when the DocUseSellAccount condition holds and a match is found.
                If _Loss_Acc.IsEmpty Then
                    tmpDocItemRow.TotalID = tmpSellFactor.OrderTotalID
                    tmpDocItemRow.ControlID = tmpSellFactor.OrderControlID
                    tmpDocItemRow.DetailID1 = tmpSellFactor.OrderDetailID1
                    tmpDocItemRow.DetailID2 = tmpSellFactor.OrderDetailID2
                    If SharedData.AppConfig.Company.SellFactor.DocUseSellAccount AndAlso SharedData.AppConfig.Warehouse.TotalAccountSell.TotalID > 0 AndAlso SharedData.AppConfig.Warehouse.TotalAccountGoods.TotalID > 0 Then
                        Dim tmpAccRow As dsAccounts.AccListRow = Common.GetCorespondAcc(Common.AccountType.Buy, tmpSellFactor.OrderTotalID, tmpSellFactor.OrderControlID, tmpSellFactor.OrderDetailID1, tmpSellFactor.OrderDetailID2)
                        If Not tmpAccRow Is Nothing Then
                            tmpDocItemRow.TotalID = tmpAccRow.TotalID
                            tmpDocItemRow.ControlID = tmpAccRow.ControlID
                            tmpDocItemRow.DetailID1 = tmpAccRow.DetailID1
                            tmpDocItemRow.DetailID2 = tmpAccRow.DetailID2
                        End If
                    End If
                Else
                    ' The global loss account is used as it stands. It replaces the order account
                    ' entirely, with no corresponding-account lookup.
                    tmpDocItemRow.TotalID = _Loss_Acc.TotalID
                    tmpDocItemRow.ControlID = _Loss_Acc.ControlID
                    tmpDocItemRow.DetailID1 = _Loss_Acc.DetailID1
                    tmpDocItemRow.DetailID2 = _Loss_Acc.DetailID2
                End If

                tmpDocItemRow.Credit = 0
                ' The discount debit equals the discount credit below. For example, a BuyPrice2 of
                ' 3000 writes 3000 on each row.
                tmpDocItemRow.Debit = BuyPrice2

                If SharedData.AppConfig.Company.SellFactor.CCSellerDoc <> 1 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.BuyType, tr.AccSellFactorRow.BuyTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.SellerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If

                If SharedData.AppConfig.Company.SellFactor.PrjSellerDoc <> 1 Then
                    tmpDocItemRow.Project = tmpSellFactor.SellerProject
                Else
                    tmpDocItemRow.Project = 0
                End If

                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now

                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)

                ' The discount credit starts on the seller account and can be redirected by
                ' GetSellBuy2Acc, which is looked up from the seller's four ids.
                tmpDocItemRow = DocItem.NewAccDocItemRow
                tmpDocItemRow.TotalID = tmpSellFactor.SellerTotalID
                tmpDocItemRow.ControlID = tmpSellFactor.SellerControlID
                tmpDocItemRow.DetailID1 = tmpSellFactor.SellerDetailID1
                tmpDocItemRow.DetailID2 = tmpSellFactor.SellerDetailID2
                ' If GetSellBuy2Acc returns Nothing, the discount is credited to the seller
                ' account itself.
                Dim tmpRow As dsAccounts.AccListRow = Common.GetSellBuy2Acc(tmpSellFactor.SellerTotalID, tmpSellFactor.SellerControlID, tmpSellFactor.SellerDetailID1, tmpSellFactor.SellerDetailID2)
                If Not tmpRow Is Nothing Then
                    tmpDocItemRow.TotalID = tmpRow.TotalID
                    tmpDocItemRow.ControlID = tmpRow.ControlID
                    tmpDocItemRow.DetailID1 = tmpRow.DetailID1
                    tmpDocItemRow.DetailID2 = tmpRow.DetailID2
                End If
                tmpDocItemRow.Credit = BuyPrice2
                If SharedData.AppConfig.Company.SellFactor.CCSellerDoc <> 2 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        ' Cost centre and project on the discount credit follow the seller rules
                        ' for credit rows, that is, value 2 clears them, like the seller credit of
                        ' the purchase leg.
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.BuyType, tr.AccSellFactorRow.BuyTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.SellerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If

                If SharedData.AppConfig.Company.SellFactor.PrjSellerDoc <> 2 Then
                    tmpDocItemRow.Project = tmpSellFactor.SellerProject
                Else
                    tmpDocItemRow.Project = 0
                End If
                tmpDocItemRow.Debit = 0

                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now


                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)

            End If

            ' Seller levy: the global seller levy account is debited and the seller is credited.
            ' It is written only when Avarez is on and the levy is non-null and positive.
            If SharedData.AppConfig.Company.SellFactor.Avarez AndAlso Not tr.AccSellFactorRow.IsAvarezSellerNull AndAlso tr.AccSellFactorRow.AvarezSeller > 0 Then

                Desc = GenerateDocDescription(tr, DocDescType.AvarezBuyer)
                tmpDocItemRow = DocItem.NewAccDocItemRow
                ' The levy debit goes to the global seller levy account read from configuration.
                ' No party-specific lookup applies.
                tmpDocItemRow.TotalID = AppConfig.Global.AvarezSellerAccount.TotalID
                tmpDocItemRow.ControlID = AppConfig.Global.AvarezSellerAccount.ControlID
                tmpDocItemRow.DetailID1 = AppConfig.Global.AvarezSellerAccount.DetailID1
                tmpDocItemRow.DetailID2 = AppConfig.Global.AvarezSellerAccount.DetailID2

                ' The swap test reads the raw BuyPrice2 on the factor row, not the local BuyPrice2
                ' variable. The Price2Doc and Show flags that zeroed the local value therefore do
                ' not affect the levy.
                If SharedData.AppConfig.Company.SellFactor.PriceSwap AndAlso tr.AccSellFactorRow.BuyPrice2 > 0 Then
                    ' The rate is a percentage of the raw unit price times the weight. For
                    ' example, 9 × 10 × 1000 / 100 = 900. It uses the unswapped row prices rather
                    ' than the rounded totals, and it is rounded to Company.Decimals rather than
                    ' OrderDecimals.
                    tmpDocItemRow.Debit = Math.Round((tr.AccSellFactorRow.AvarezSeller * tr.Weigh * tr.AccSellFactorRow.BuyPrice2) / 100, SharedData.AppConfig.Company.Decimals)
                Else
                    tmpDocItemRow.Debit = Math.Round((tr.AccSellFactorRow.AvarezSeller * tr.Weigh * tr.AccSellFactorRow.BuyPrice) / 100, SharedData.AppConfig.Company.Decimals)
                End If
                tmpDocItemRow.Credit = 0
                If SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 2 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.BuyType, tr.AccSellFactorRow.BuyTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.BuyerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If

                If SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 2 Then
                    tmpDocItemRow.Project = tmpSellFactor.BuyerProject
                Else
                    tmpDocItemRow.Project = 0
                End If

                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now

                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)

                ' The levy credit starts on the seller account. It can be replaced by the fixed
                ' factor account below.
                tmpDocItemRow = DocItem.NewAccDocItemRow
                tmpDocItemRow.TotalID = tmpSellFactor.SellerTotalID
                tmpDocItemRow.ControlID = tmpSellFactor.SellerControlID
                tmpDocItemRow.DetailID1 = tmpSellFactor.SellerDetailID1
                tmpDocItemRow.DetailID2 = tmpSellFactor.SellerDetailID2

                ' The fixed account replaces the seller account on the levy credit only when
                ' FixedAccForDocs is on and its TotalID is greater than zero.
                If SharedData.AppConfig.Factor.FixedAccForDocs AndAlso AppConfig.Factor.FixedAccount.TotalID > 0 Then
                    With AppConfig.Factor.FixedAccount
                        tmpDocItemRow.TotalID = .TotalID
                        tmpDocItemRow.ControlID = .ControlID
                        tmpDocItemRow.DetailID1 = .DetailID1
                        tmpDocItemRow.DetailID2 = .DetailID2
                    End With
                End If

                ' The debit is cleared before the credit is computed. The levy credit is therefore
                ' the only amount on this row.
                tmpDocItemRow.Debit = 0



                ' This must use the same formula as the debit above so that the two levy rows stay
                ' equal.
                If SharedData.AppConfig.Company.SellFactor.PriceSwap AndAlso tr.AccSellFactorRow.BuyPrice2 > 0 Then
                    tmpDocItemRow.Credit = Math.Round((tr.AccSellFactorRow.AvarezSeller * tr.Weigh * tr.AccSellFactorRow.BuyPrice2) / 100, SharedData.AppConfig.Company.Decimals)
                Else
                    tmpDocItemRow.Credit = Math.Round((tr.AccSellFactorRow.AvarezSeller * tr.Weigh * tr.AccSellFactorRow.BuyPrice) / 100, SharedData.AppConfig.Company.Decimals)
                End If
                ' Cost centre and project on the levy credit follow the seller credit-row rules,
                ' matching the seller credit of the purchase leg.
                If SharedData.AppConfig.Company.SellFactor.CCSellerDoc <> 2 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.BuyType, tr.AccSellFactorRow.BuyTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.SellerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If
                If SharedData.AppConfig.Company.SellFactor.PrjSellerDoc <> 2 Then
                    tmpDocItemRow.Project = tmpSellFactor.SellerProject
                Else
                    tmpDocItemRow.Project = 0
                End If

                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now

                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)

            End If

        End If

        ' The sell side writes, in order: the sale leg, then either the separated profit or the
        ' sale discount, then the freight and loading credits when GenBuy is also set, and finally
        ' the buyer levy when it applies.
        If GenSell Then
            Desc = GenerateDocDescription(tr, DocDescType.Bharg2)
            tmpDocItemRow = DocItem.NewAccDocItemRow
            ' The buyer is debited with the full SellPrice. Any separated profit is posted as an
            ' extra debit, not taken out of this amount.
            tmpDocItemRow.TotalID = tmpSellFactor.BuyerTotalID
            tmpDocItemRow.ControlID = tmpSellFactor.BuyerControlID
            tmpDocItemRow.DetailID1 = tmpSellFactor.BuyerDetailID1
            tmpDocItemRow.DetailID2 = tmpSellFactor.BuyerDetailID2

            tmpDocItemRow.Credit = 0
            tmpDocItemRow.Debit = SellPrice
            ' Sell-side cost centres come from the factor's sell type and time. They are cleared
            ' on buyer debit rows when CCBuyerDoc is 2.
            If SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 2 Then
                If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                    tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                Else
                    tmpDocItemRow.CostCenter = tmpSellFactor.BuyerCostCenter
                End If
            Else
                tmpDocItemRow.CostCenter = 0
            End If
            If SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 2 Then
                tmpDocItemRow.Project = tmpSellFactor.BuyerProject
            Else
                tmpDocItemRow.Project = 0
            End If

            tmpDocItemRow.Description = Desc
            tmpDocItemRow.RelationID = tr.DocItemRelationID
            tmpDocItemRow.HeaderID = 0
            tmpDocItemRow.ShowOrder = 0
            tmpDocItemRow.UpdateDate = Now

            tmpDocItemRow.Updater = 0
            tmpDocItemRow.RelationTable = 2

            DocItem.AddAccDocItemRow(tmpDocItemRow)

            ' The sale credit row always has an account. Unlike the buy leg, which keeps the order
            ' account by pre-filling it, the sale leg assigns the order account explicitly in both
            ' fallback branches.
            tmpDocItemRow = DocItem.NewAccDocItemRow
            ' If no corresponding sell account is found, the sale credit falls back to the order
            ' account.
            If SharedData.AppConfig.Company.SellFactor.DocUseSellAccount AndAlso SharedData.AppConfig.Warehouse.TotalAccountSell.TotalID > 0 AndAlso SharedData.AppConfig.Warehouse.TotalAccountGoods.TotalID > 0 Then
                ' GetCorespondAcc is asked for the Sell counterpart of the same order account that
                ' the buy leg remaps with AccountType.Buy.
                Dim tmpAccRow As dsAccounts.AccListRow = Common.GetCorespondAcc(Common.AccountType.Sell, tmpSellFactor.OrderTotalID, tmpSellFactor.OrderControlID, tmpSellFactor.OrderDetailID1, tmpSellFactor.OrderDetailID2)
                If tmpAccRow Is Nothing Then
                    tmpDocItemRow.TotalID = tmpSellFactor.OrderTotalID
                    tmpDocItemRow.ControlID = tmpSellFactor.OrderControlID
                    tmpDocItemRow.DetailID1 = tmpSellFactor.OrderDetailID1
                    tmpDocItemRow.DetailID2 = tmpSellFactor.OrderDetailID2
                Else
                    tmpDocItemRow.TotalID = tmpAccRow.TotalID
                    tmpDocItemRow.ControlID = tmpAccRow.ControlID
                    tmpDocItemRow.DetailID1 = tmpAccRow.DetailID1
                    tmpDocItemRow.DetailID2 = tmpAccRow.DetailID2
                End If
            Else
                tmpDocItemRow.TotalID = tmpSellFactor.OrderTotalID
                tmpDocItemRow.ControlID = tmpSellFactor.OrderControlID
                tmpDocItemRow.DetailID1 = tmpSellFactor.OrderDetailID1
                tmpDocItemRow.DetailID2 = tmpSellFactor.OrderDetailID2
            End If

            ' The sale credit equals the buyer debit, SellPrice. Freight and loading never touch
            ' the sale leg.
            tmpDocItemRow.Credit = SellPrice
            If SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 1 Then
                If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                    tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                Else
                    tmpDocItemRow.CostCenter = tmpSellFactor.BuyerCostCenter
                End If
            Else
                tmpDocItemRow.CostCenter = 0
            End If
            ' A PrjBuyerDoc value of 1 clears the project on buyer-side credit rows. A value of 2
            ' clears it on debit rows.
            If SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 1 Then
                tmpDocItemRow.Project = tmpSellFactor.BuyerProject
            Else
                tmpDocItemRow.Project = 0
            End If

            tmpDocItemRow.Debit = 0

            tmpDocItemRow.Description = Desc
            tmpDocItemRow.RelationID = tr.DocItemRelationID
            tmpDocItemRow.HeaderID = 0
            tmpDocItemRow.ShowOrder = 0
            tmpDocItemRow.UpdateDate = Now

            tmpDocItemRow.Updater = 0
            tmpDocItemRow.RelationTable = 2

            DocItem.AddAccDocItemRow(tmpDocItemRow)

            ' A separated profit and a sale discount are never posted together. When benefitt is
            ' positive, the SellPrice2 leg is skipped even if SellPrice2 is also positive.
            If benefitt > 0 Then
                ' Girande1 describes the separated-profit pair. This branch is reached only when
                ' benefitt is positive after rounding.
                Desc = GenerateDocDescription(tr, DocDescType.Girande1)
                tmpDocItemRow = DocItem.NewAccDocItemRow
                tmpDocItemRow.TotalID = tmpSellFactor.BuyerTotalID
                tmpDocItemRow.ControlID = tmpSellFactor.BuyerControlID
                tmpDocItemRow.DetailID1 = tmpSellFactor.BuyerDetailID1
                tmpDocItemRow.DetailID2 = tmpSellFactor.BuyerDetailID2

                tmpDocItemRow.Credit = 0
                ' For example, a secondary unit price of 300 on a prolonged sale with weight 15
                ' gives a benefitt of 4500. The buyer is debited 4500 on top of the sale amount.
                tmpDocItemRow.Debit = benefitt
                If SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 2 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.BuyerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If

                If SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 2 Then
                    tmpDocItemRow.Project = tmpSellFactor.BuyerProject
                Else
                    tmpDocItemRow.Project = 0
                End If

                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now


                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)

                tmpDocItemRow = DocItem.NewAccDocItemRow

                ' The separated profit leaves the sale revenue untouched. It is an extra buyer
                ' debit balanced by a credit to the global separated-profit account.
                With AppConfig.Global.SeparetProlongedSalesProfitAccount
                    ' All four ids come from the single global account. No per-buyer or per-order
                    ' lookup is made for the profit credit.
                    tmpDocItemRow.TotalID = .TotalID
                    tmpDocItemRow.ControlID = .ControlID
                    tmpDocItemRow.DetailID1 = .DetailID1
                    tmpDocItemRow.DetailID2 = .DetailID2
                End With

                ' The credit equals benefitt, so the profit pair balances by itself.
                tmpDocItemRow.Credit = benefitt
                If SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 1 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.BuyerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If

                If SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 1 Then
                    tmpDocItemRow.Project = tmpSellFactor.BuyerProject
                Else
                    tmpDocItemRow.Project = 0
                End If
                tmpDocItemRow.Debit = 0

                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now


                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)
            ElseIf SellPrice2 > 0 Then
                ' The sale discount pair is used only when there is no separated profit and
                ' SellPrice2 survived the Price2Doc and ShowSellPrice2 checks as a positive total.
                Desc = GenerateDocDescription(tr, DocDescType.Girande3)
                tmpDocItemRow = DocItem.NewAccDocItemRow
                tmpDocItemRow.TotalID = tmpSellFactor.BuyerTotalID
                tmpDocItemRow.ControlID = tmpSellFactor.BuyerControlID
                tmpDocItemRow.DetailID1 = tmpSellFactor.BuyerDetailID1
                tmpDocItemRow.DetailID2 = tmpSellFactor.BuyerDetailID2
                ' If GetSellBuy2Acc returns Nothing, the discount is debited to the buyer account
                ' itself.
                Dim tmpRow As dsAccounts.AccListRow = Common.GetSellBuy2Acc(tmpSellFactor.BuyerTotalID, tmpSellFactor.BuyerControlID, tmpSellFactor.BuyerDetailID1, tmpSellFactor.BuyerDetailID2)
                If Not tmpRow Is Nothing Then
                    tmpDocItemRow.TotalID = tmpRow.TotalID
                    tmpDocItemRow.ControlID = tmpRow.ControlID
                    tmpDocItemRow.DetailID1 = tmpRow.DetailID1
                    tmpDocItemRow.DetailID2 = tmpRow.DetailID2
                End If

                tmpDocItemRow.Credit = 0
                ' For example, a SellPrice2 of 4500 writes 4500 here and the same amount on the
                ' credit row below.
                tmpDocItemRow.Debit = SellPrice2
                If SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 2 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.BuyerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If
                If SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 2 Then
                    tmpDocItemRow.Project = tmpSellFactor.BuyerProject
                Else
                    tmpDocItemRow.Project = 0
                End If

                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now

                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)

                tmpDocItemRow = DocItem.NewAccDocItemRow
                ' With no global profit account, the discount credit uses the same account choice
                ' as the sale credit: the order account, remapped with AccountType.Sell when the
                ' DocUseSellAccount condition holds and a match is found.
                If _Profit_Acc.IsEmpty Then
                    tmpDocItemRow.TotalID = tmpSellFactor.OrderTotalID
                    tmpDocItemRow.ControlID = tmpSellFactor.OrderControlID
                    tmpDocItemRow.DetailID1 = tmpSellFactor.OrderDetailID1
                    tmpDocItemRow.DetailID2 = tmpSellFactor.OrderDetailID2
                    If SharedData.AppConfig.Company.SellFactor.DocUseSellAccount AndAlso SharedData.AppConfig.Warehouse.TotalAccountSell.TotalID > 0 AndAlso SharedData.AppConfig.Warehouse.TotalAccountGoods.TotalID > 0 Then
                        Dim tmpAccRow As dsAccounts.AccListRow = Common.GetCorespondAcc(Common.AccountType.Sell, tmpSellFactor.OrderTotalID, tmpSellFactor.OrderControlID, tmpSellFactor.OrderDetailID1, tmpSellFactor.OrderDetailID2)
                        If Not tmpAccRow Is Nothing Then
                            tmpDocItemRow.TotalID = tmpAccRow.TotalID
                            tmpDocItemRow.ControlID = tmpAccRow.ControlID
                            tmpDocItemRow.DetailID1 = tmpAccRow.DetailID1
                            tmpDocItemRow.DetailID2 = tmpAccRow.DetailID2
                        End If
                    End If
                Else
                    ' The global profit account is used only when the loss account was also set,
                    ' because both are assigned in one block.
                    tmpDocItemRow.TotalID = _Profit_Acc.TotalID
                    tmpDocItemRow.ControlID = _Profit_Acc.ControlID
                    tmpDocItemRow.DetailID1 = _Profit_Acc.DetailID1
                    tmpDocItemRow.DetailID2 = _Profit_Acc.DetailID2
                End If

                tmpDocItemRow.Credit = SellPrice2
                If SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 1 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.BuyerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If

                If SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 1 Then
                    tmpDocItemRow.Project = tmpSellFactor.BuyerProject
                Else
                    tmpDocItemRow.Project = 0
                End If

                tmpDocItemRow.Debit = 0
                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now

                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)
            End If

            ' ADDING HAML AND CHAPER TO SELL FACTOR
            If GenBuy AndAlso SharedData.AppConfig.Company.SellFactor.UseHamlAndChaper Then
                Desc = GenerateDocDescription(tr, DocDescType.Haml)

                ' These are the same three checks as the buy-side freight addition, so every
                ' freight credit has a matching debit amount.
                If Not tr.IsHamlTotalIDNull AndAlso Not tr.IsHamlPriceNull AndAlso tr.HamlTotalID <> 0 Then
                    tmpDocItemRow = DocItem.NewAccDocItemRow
                    ' The freight credit goes to the account stored on the truck line itself, not
                    ' to the seller or order account.
                    tmpDocItemRow.TotalID = tr.HamlTotalID
                    tmpDocItemRow.ControlID = tr.HamlControlID
                    tmpDocItemRow.DetailID1 = tr.HamlDetailID1
                    tmpDocItemRow.DetailID2 = tr.HamlDetailID2
                    If SharedData.AppConfig.Company.SellFactor.HamlAndChaperIsTotal Then
                        tmpDocItemRow.Credit = tr.HamlPrice
                    Else
                        ' The per-unit product is left unrounded, as on the debit side. The credit
                        ' therefore equals the amount added to the purchase debit exactly.
                        tmpDocItemRow.Credit = tr.HamlPrice * tr.Weigh
                    End If
                    tmpDocItemRow.Debit = 0
                    tmpDocItemRow.Description = Desc
                    tmpDocItemRow.RelationID = tr.DocItemRelationID
                    tmpDocItemRow.HeaderID = 0
                    tmpDocItemRow.ShowOrder = 0
                    tmpDocItemRow.UpdateDate = Now

                    tmpDocItemRow.Updater = 0
                    tmpDocItemRow.RelationTable = 2

                    DocItem.AddAccDocItemRow(tmpDocItemRow)
                End If

                ' Desc is set to the loading description before the null checks. It is overwritten
                ' again before the next row that uses it.
                Desc = GenerateDocDescription(tr, DocDescType.Chapper)

                If Not tr.IsChaperTotalIDNull AndAlso Not tr.IsChaperPriceNull AndAlso tr.ChaperTotalID <> 0 Then
                    tmpDocItemRow = DocItem.NewAccDocItemRow
                    tmpDocItemRow.TotalID = tr.ChaperTotalID
                    tmpDocItemRow.ControlID = tr.ChaperControlID
                    tmpDocItemRow.DetailID1 = tr.ChaperDetailID1
                    tmpDocItemRow.DetailID2 = tr.ChaperDetailID2
                    If SharedData.AppConfig.Company.SellFactor.HamlAndChaperIsTotal Then
                        tmpDocItemRow.Credit = tr.ChaperPrice
                    Else
                        ' The same weight product as the buy-side loading addition is used, so the
                        ' two amounts match.
                        tmpDocItemRow.Credit = tr.ChaperPrice * tr.Weigh
                    End If
                    tmpDocItemRow.Debit = 0

                    tmpDocItemRow.Description = Desc
                    tmpDocItemRow.RelationID = tr.DocItemRelationID
                    tmpDocItemRow.HeaderID = 0
                    tmpDocItemRow.ShowOrder = 0
                    tmpDocItemRow.UpdateDate = Now


                    tmpDocItemRow.Updater = 0
                    tmpDocItemRow.RelationTable = 2

                    DocItem.AddAccDocItemRow(tmpDocItemRow)
                End If
            End If

            ' Buyer levy: the buyer is debited and the global buyer levy account is credited. The
            ' amount follows the same percentage formula as the seller levy, using sell prices.
            If SharedData.AppConfig.Company.SellFactor.Avarez AndAlso Not tr.AccSellFactorRow.IsAvarezBuyerNull AndAlso tr.AccSellFactorRow.AvarezBuyer > 0 Then
                ' The buyer levy pair shares one description. Desc is replaced here, after the
                ' freight and loading rows have already copied theirs.
                Desc = GenerateDocDescription(tr, DocDescType.AvarezSeller)
                tmpDocItemRow = DocItem.NewAccDocItemRow
                tmpDocItemRow.TotalID = tmpSellFactor.BuyerTotalID
                tmpDocItemRow.ControlID = tmpSellFactor.BuyerControlID
                tmpDocItemRow.DetailID1 = tmpSellFactor.BuyerDetailID1
                tmpDocItemRow.DetailID2 = tmpSellFactor.BuyerDetailID2


                ' As on the seller levy, the swap test reads the raw SellPrice2 on the factor row,
                ' not the local discount total.
                If SharedData.AppConfig.Company.SellFactor.PriceSwap AndAlso tr.AccSellFactorRow.SellPrice2 > 0 Then
                    tmpDocItemRow.Debit = Math.Round((tr.AccSellFactorRow.AvarezBuyer * tr.Weigh * tr.AccSellFactorRow.SellPrice2) / 100, SharedData.AppConfig.Company.Decimals)
                Else
                    ' For example, a levy rate of 5, a weight of 20 and a unit price of 1200 give
                    ' 5 × 20 × 1200 / 100 = 1200, rounded to Company.Decimals.
                    tmpDocItemRow.Debit = Math.Round((tr.AccSellFactorRow.AvarezBuyer * tr.Weigh * tr.AccSellFactorRow.SellPrice) / 100, SharedData.AppConfig.Company.Decimals)
                End If
                tmpDocItemRow.Credit = 0
                If SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 2 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.BuyerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If
                If SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 2 Then
                    tmpDocItemRow.Project = tmpSellFactor.BuyerProject
                Else
                    tmpDocItemRow.Project = 0
                End If

                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now

                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)
                ' The levy credit goes to the global buyer levy account from configuration.
                tmpDocItemRow = DocItem.NewAccDocItemRow
                tmpDocItemRow.TotalID = AppConfig.Global.AvarezBuyerAccount.TotalID
                tmpDocItemRow.ControlID = AppConfig.Global.AvarezBuyerAccount.ControlID
                tmpDocItemRow.DetailID1 = AppConfig.Global.AvarezBuyerAccount.DetailID1
                tmpDocItemRow.DetailID2 = AppConfig.Global.AvarezBuyerAccount.DetailID2

                ' This must use the same formula as the buyer debit above so that the two levy
                ' rows stay equal.
                If SharedData.AppConfig.Company.SellFactor.PriceSwap AndAlso tr.AccSellFactorRow.SellPrice2 > 0 Then
                    tmpDocItemRow.Credit = Math.Round((tr.AccSellFactorRow.AvarezBuyer * tr.Weigh * tr.AccSellFactorRow.SellPrice2) / 100, SharedData.AppConfig.Company.Decimals)
                Else
                    tmpDocItemRow.Credit = Math.Round((tr.AccSellFactorRow.AvarezBuyer * tr.Weigh * tr.AccSellFactorRow.SellPrice) / 100, SharedData.AppConfig.Company.Decimals)
                End If
                ' The debit is cleared after the credit is set, so the levy amount sits only on
                ' the credit side of this row.
                tmpDocItemRow.Debit = 0
                If SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 1 Then
                    If SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        tmpDocItemRow.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                    Else
                        tmpDocItemRow.CostCenter = tmpSellFactor.BuyerCostCenter
                    End If
                Else
                    tmpDocItemRow.CostCenter = 0
                End If


                If SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 1 Then
                    tmpDocItemRow.Project = tmpSellFactor.BuyerProject
                Else
                    tmpDocItemRow.Project = 0
                End If

                tmpDocItemRow.Description = Desc
                tmpDocItemRow.RelationID = tr.DocItemRelationID
                tmpDocItemRow.HeaderID = 0
                tmpDocItemRow.ShowOrder = 0
                tmpDocItemRow.UpdateDate = Now


                tmpDocItemRow.Updater = 0
                tmpDocItemRow.RelationTable = 2

                DocItem.AddAccDocItemRow(tmpDocItemRow)
            End If
        End If
        ' This only drops the local reference. The factor row itself and the caller's dataset are
        ' not changed.
        tmpSellFactor = Nothing
        ' The table holds every row added above, all in the Added state, ready for the caller to
        ' place under a document header.
        Return DocItem
    End Function

End Class
