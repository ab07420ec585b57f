' Builds the debit and credit lines of an accounting document for one sell-factor order row. It
' returns them in a new AccDocItemDataTable and does not save them. The method first works out
' five amounts from the row's primary and second prices, the requested quantity and the company
' UnitMultiply setting, and rounds each one. It then adds lines in pairs, where the debit line and
' the credit line of a pair carry the same amount, so every block it emits balances. GenBuy adds
' the seller-side pairs and GenSell adds the buyer-side pairs. Accounts, cost centres and projects
' come from the shared AppConfig settings, the Common account lookups and FindCostCenter.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports SysIOP = System.IO.Path
Imports Tools

Imports System.Convert
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports AccWin.AccTools.AccConfigurationValues
Imports AccWin.AccTools
Imports AccWinData
Imports AccWinData.dsDoc
Imports AccWinData.dsAccounts
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class SellFactor
    Implements IDisposable

    ''' <summary>
    ''' Returns a table of unsaved rows for OrderRow. GenBuy adds the seller-side pairs: the main
    ''' pair, an optional second-price pair and an optional Avarez seller pair. GenSell adds the
    ''' buyer-side pairs: the main pair, then either a profit pair or a second-price pair, then an
    ''' optional Avarez buyer pair. The two flags are independent, so either side can be produced
    ''' alone, and if both are False the returned table is empty.
    ''' </summary>
    Public Function Generate4Article(OrderRow As AccSellFactorRow,
                                    GenBuy As Boolean, GenSell As Boolean) As dsDoc.AccDocItemDataTable
        ' One row variable is reused for every line. Each new row must be fully filled before
        ' AddAccDocItemRow, because the next NewAccDocItemRow call replaces the reference.
        Dim BuyerRow As AccDocItemRow
        ' Despite the names, BuyPrice is filled from a sell price of the row and SellPrice from a
        ' buy price, depending on PriceSwap. After scaling they drive the buyer-side and
        ' seller-side second-price pairs respectively.
        Dim BuyPrice As Decimal = 0
        Dim BuyerPrice As Decimal
        Dim SellPrice As Decimal = 0
        Dim SellerPrice As Decimal
        Dim ProfitPrice As Decimal = 0
        Dim Description As String
        ' The configuration is read once into ActiveSettings, so every branch below sees the same
        ' settings for the whole call.
        Dim tblDocItem = New AccDocItemDataTable, ActiveSettings = AccWin.AccTools.SharedData.AppConfig
        Dim LossAcc As New Account, ProfitAcc As New Account

        ' Both accounts start empty. They are filled only when the condition at 63 holds, and the
        ' IsEmpty tests further down use the order account as the default whenever they stay
        ' empty.
        LossAcc.Empty()
        ProfitAcc.Empty()
        With OrderRow
            ' With PriceSwap on, the second prices become the main amounts and the primary prices
            ' become the second-price amounts. Example: SellPrice=120, SellPrice2=130,
            ' BuyPrice=100, BuyPrice2=105 gives BuyerPrice=130, SellerPrice=105, BuyPrice=120,
            ' SellPrice=100. With it off, the same row gives BuyerPrice=120, SellerPrice=100,
            ' BuyPrice=130, SellPrice=105.
            If ActiveSettings.Company.SellFactor.PriceSwap Then
                BuyerPrice = .SellPrice2
                SellerPrice = .BuyPrice2

                BuyPrice = .SellPrice
                SellPrice = .BuyPrice

                ' An unset second price falls back to the primary one. Example: with swap on and
                ' SellPrice2=0, BuyerPrice becomes .SellPrice, the same value BuyPrice holds.
                ' These fallbacks exist only in the swap branch.
                If BuyerPrice = 0 Then BuyerPrice = BuyPrice
                If SellerPrice = 0 Then SellerPrice = SellPrice
            Else
                BuyerPrice = .SellPrice
                SellerPrice = .BuyPrice

                BuyPrice = .SellPrice2
                SellPrice = .BuyPrice2
            End If
            ' Per-unit prices become line totals. Example: BuyerPrice=120, Request=10,
            ' UnitMultiply=1 gives 1200. The main pairs always use these totals, even when they
            ' come out as 0.
            BuyerPrice = BuyerPrice * .Request * ActiveSettings.Company.SellFactor.UnitMultiply

            SellerPrice = SellerPrice * .Request * ActiveSettings.Company.SellFactor.UnitMultiply
            ' ProfitPrice is set only when SeparetProlongedSalesProfit is on and SellType is 1 or
            ' 2; otherwise it is 0. It multiplies the per-unit BuyPrice, so it must run before 61
            ' turns BuyPrice into a total or zeroes it. It therefore does not depend on the
            ' Price2Doc or ShowSellPrice2 flags.
            If ActiveSettings.Company.SellFactor.SeparetProlongedSalesProfit Then
                If OrderRow.SellType = 1 OrElse OrderRow.SellType = 2 Then ProfitPrice = BuyPrice * .Request * ActiveSettings.Company.SellFactor.UnitMultiply Else ProfitPrice = 0
            Else : ProfitPrice = 0
            End If
            ' The second-price totals survive only when Price2Doc is on together with the matching
            ' Show flag; otherwise they are forced to 0. A zero suppresses the second-price pairs
            ' at 148 and after 462. Example: BuyPrice=130, Request=10, UnitMultiply=1 with both
            ' flags on gives 1300.
            If ActiveSettings.Company.SellFactor.Price2Doc AndAlso ActiveSettings.Company.SellFactor.ShowSellPrice2 Then BuyPrice = BuyPrice * .Request * ActiveSettings.Company.SellFactor.UnitMultiply Else BuyPrice = 0
            If ActiveSettings.Company.SellFactor.Price2Doc AndAlso ActiveSettings.Company.SellFactor.ShowBuyPrice2 Then SellPrice = SellPrice * .Request * ActiveSettings.Company.SellFactor.UnitMultiply Else SellPrice = 0
            ' The global loss and profit accounts replace the order account in the second-price
            ' pairs only when Price2Doc and Price2DocBenefitAccAsOrder are on and both global
            ' accounts are set. If either account is empty, neither one is used.
            If ActiveSettings.Company.SellFactor.Price2Doc AndAlso ActiveSettings.Company.SellFactor.Price2DocBenefitAccAsOrder AndAlso Not ActiveSettings.Global.ProfitAccount.IsEmpty AndAlso Not ActiveSettings.Global.LossAccount.IsEmpty Then
                LossAcc = ActiveSettings.Global.LossAccount
                ProfitAcc = ActiveSettings.Global.ProfitAccount
            End If

            ' Each amount is rounded to a precision returned by Common.ActualPrecision for that
            ' value and OrderDecimals. This happens after all multiplications, so the rounding
            ' applies to totals, not to per-unit prices. The Avarez amounts below round to
            ' Company.Decimals instead.
            BuyerPrice = Math.Round(BuyerPrice, Common.ActualPrecision(BuyerPrice, ActiveSettings.Company.SellFactor.OrderDecimals))
            SellerPrice = Math.Round(SellerPrice, Common.ActualPrecision(SellerPrice, ActiveSettings.Company.SellFactor.OrderDecimals))
            ProfitPrice = Math.Round(ProfitPrice, Common.ActualPrecision(ProfitPrice, ActiveSettings.Company.SellFactor.OrderDecimals))
            BuyPrice = Math.Round(BuyPrice, Common.ActualPrecision(BuyPrice, ActiveSettings.Company.SellFactor.OrderDecimals))
            SellPrice = Math.Round(SellPrice, Common.ActualPrecision(SellPrice, ActiveSettings.Company.SellFactor.OrderDecimals))

            ' Seller side. The main pair debits the order account (or its goods counterpart) and
            ' credits the seller account with SellerPrice.
            If GenBuy Then

                Description = GenerateDocDescription(OrderRow, DocDescType.Bharg1)
                BuyerRow = tblDocItem.NewAccDocItemRow
                BuyerRow.TotalID = .OrderTotalID
                BuyerRow.ControlID = .OrderControlID
                BuyerRow.DetailID1 = .OrderDetailID1
                BuyerRow.DetailID2 = .OrderDetailID2
                ' The goods account that corresponds to the order account is used only when
                ' DocUseSellAccount is on and both warehouse total accounts are configured. If the
                ' lookup returns Nothing, the order account set just above stays.
                If ActiveSettings.Company.SellFactor.DocUseSellAccount AndAlso ActiveSettings.Warehouse.TotalAccountSell.TotalID > 0 AndAlso ActiveSettings.Warehouse.TotalAccountGoods.TotalID > 0 Then
                    Dim Row = Common.GetCorespondAcc(Common.AccountType.Goods, .OrderTotalID, .OrderControlID, .OrderDetailID1, .OrderDetailID2)
                    If Row IsNot Nothing Then
                        BuyerRow.TotalID = Row.TotalID
                        BuyerRow.ControlID = Row.ControlID
                        BuyerRow.DetailID1 = Row.DetailID1
                        BuyerRow.DetailID2 = Row.DetailID2
                    End If
                End If

                BuyerRow.Credit = 0
                ' Each row sets exactly one of Debit or Credit to a non-zero amount, and its
                ' partner row carries the same amount on the other side.
                BuyerRow.Debit = SellerPrice

                ' A CCSellerDoc value of 1 clears the cost centre on this counter row, and 2
                ' clears it on the seller-account row at 124; any other value keeps it on both.
                ' The kept value comes from FindCostCenter(BuyType, BuyTime) when CreateCostCenter
                ' is on, otherwise from SellerCostCenter.
                If ActiveSettings.Company.SellFactor.CCSellerDoc <> 1 Then
                    If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                        BuyerRow.CostCenter = FindCostCenter(OrderRow.BuyType, OrderRow.BuyTime)
                    Else
                        BuyerRow.CostCenter = .SellerCostCenter
                    End If
                Else
                    BuyerRow.CostCenter = 0
                End If
                ' PrjSellerDoc works the same way for the project: 1 zeroes it here, 2 zeroes it
                ' on the seller-account row.
                If ActiveSettings.Company.SellFactor.PrjSellerDoc <> 1 Then
                    BuyerRow.Project = .SellerProject
                Else
                    BuyerRow.Project = 0
                End If
                BuyerRow.Description = Description
                ' Every row gets the order row's DocItemRelationID, and RelationTable is 2 on all
                ' of them. HeaderID and ShowOrder stay 0 and Updater is 0 in this method.
                BuyerRow.RelationID = OrderRow.DocItemRelationID
                BuyerRow.HeaderID = 0
                BuyerRow.ShowOrder = 0
                BuyerRow.UpdateDate = Now
                BuyerRow.Updater = 0
                BuyerRow.RelationTable = 2
                tblDocItem.AddAccDocItemRow(BuyerRow)

                ' The credit partner of the main seller pair goes to the seller's own account and
                ' is the same SellerPrice.
                BuyerRow = tblDocItem.NewAccDocItemRow
                BuyerRow.TotalID = .SellerTotalID
                BuyerRow.ControlID = .SellerControlID
                BuyerRow.DetailID1 = .SellerDetailID1
                BuyerRow.DetailID2 = .SellerDetailID2
                BuyerRow.Credit = SellerPrice
                If ActiveSettings.Company.SellFactor.CCSellerDoc <> 2 Then
                    If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                        BuyerRow.CostCenter = FindCostCenter(OrderRow.BuyType, OrderRow.BuyTime)
                    Else
                        BuyerRow.CostCenter = .SellerCostCenter
                    End If
                Else
                    BuyerRow.CostCenter = 0
                End If
                If ActiveSettings.Company.SellFactor.PrjSellerDoc <> 2 Then
                    BuyerRow.Project = .SellerProject
                Else
                    BuyerRow.Project = 0
                End If
                BuyerRow.Debit = 0
                BuyerRow.Description = Description
                BuyerRow.RelationID = OrderRow.DocItemRelationID
                BuyerRow.HeaderID = 0
                BuyerRow.ShowOrder = 0
                BuyerRow.UpdateDate = Now
                BuyerRow.Updater = 0
                BuyerRow.RelationTable = 2
                tblDocItem.AddAccDocItemRow(BuyerRow)

                ' The seller second-price pair is added only when SellPrice ended up positive,
                ' which after 62 requires Price2Doc and ShowBuyPrice2. It uses its own description
                ' type.
                If SellPrice > 0 Then
                    Description = GenerateDocDescription(OrderRow, DocDescType.Girande2)
                    BuyerRow = tblDocItem.NewAccDocItemRow
                    ' When the global loss account is not active, the debit goes to the order
                    ' account, or its goods counterpart under the same conditions as at 82.
                    If LossAcc.IsEmpty Then
                        BuyerRow.TotalID = .OrderTotalID
                        BuyerRow.ControlID = .OrderControlID
                        BuyerRow.DetailID1 = .OrderDetailID1
                        BuyerRow.DetailID2 = .OrderDetailID2
                        If ActiveSettings.Company.SellFactor.DocUseSellAccount AndAlso ActiveSettings.Warehouse.TotalAccountSell.TotalID > 0 AndAlso ActiveSettings.Warehouse.TotalAccountGoods.TotalID > 0 Then
                            Dim Row = Common.GetCorespondAcc(Common.AccountType.Goods, .OrderTotalID, .OrderControlID, .OrderDetailID1, .OrderDetailID2)
                            If Row IsNot Nothing Then
                                BuyerRow.TotalID = Row.TotalID
                                BuyerRow.ControlID = Row.ControlID
                                BuyerRow.DetailID1 = Row.DetailID1
                                BuyerRow.DetailID2 = Row.DetailID2
                            End If
                        End If
                    Else
                        BuyerRow.TotalID = LossAcc.TotalID
                        BuyerRow.ControlID = LossAcc.ControlID
                        BuyerRow.DetailID1 = LossAcc.DetailID1
                        BuyerRow.DetailID2 = LossAcc.DetailID2
                    End If

                    BuyerRow.Credit = 0
                    BuyerRow.Debit = SellPrice

                    If ActiveSettings.Company.SellFactor.CCSellerDoc <> 1 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(OrderRow.BuyType, OrderRow.BuyTime)
                        Else
                            BuyerRow.CostCenter = .SellerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjSellerDoc <> 1 Then
                        BuyerRow.Project = .SellerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = OrderRow.DocItemRelationID
                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)

                    BuyerRow = tblDocItem.NewAccDocItemRow
                    BuyerRow.TotalID = .SellerTotalID
                    BuyerRow.ControlID = .SellerControlID
                    BuyerRow.DetailID1 = .SellerDetailID1
                    BuyerRow.DetailID2 = .SellerDetailID2
                    ' The credit goes to the seller's second account if Common.GetSellBuy2Acc
                    ' finds one. If it returns Nothing, the seller's own account set just above is
                    ' kept.
                    Dim BuyRow = Common.GetSellBuy2Acc(.SellerTotalID, .SellerControlID, .SellerDetailID1, .SellerDetailID2)
                    If BuyRow IsNot Nothing Then
                        BuyerRow.TotalID = BuyRow.TotalID
                        BuyerRow.ControlID = BuyRow.ControlID
                        BuyerRow.DetailID1 = BuyRow.DetailID1
                        BuyerRow.DetailID2 = BuyRow.DetailID2
                    End If
                    BuyerRow.Credit = SellPrice

                    If ActiveSettings.Company.SellFactor.CCSellerDoc <> 2 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(OrderRow.BuyType, OrderRow.BuyTime)
                        Else
                            BuyerRow.CostCenter = .SellerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjSellerDoc <> 2 Then
                        BuyerRow.Project = .SellerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Debit = 0
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = OrderRow.DocItemRelationID

                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)
                End If
                ' The Avarez seller pair needs the Avarez setting on and a non-null, positive
                ' AvarezSeller on the row. It does not depend on SellPrice, so it can appear
                ' without the second-price pair.
                If ActiveSettings.Company.SellFactor.Avarez AndAlso Not .IsAvarezSellerNull AndAlso .AvarezSeller > 0 Then
                    Description = GenerateDocDescription(OrderRow, DocDescType.AvarezSeller)
                    BuyerRow = tblDocItem.NewAccDocItemRow
                    BuyerRow.TotalID = ActiveSettings.Global.AvarezSellerAccount.TotalID
                    BuyerRow.ControlID = ActiveSettings.Global.AvarezSellerAccount.ControlID
                    BuyerRow.DetailID1 = ActiveSettings.Global.AvarezSellerAccount.DetailID1
                    BuyerRow.DetailID2 = ActiveSettings.Global.AvarezSellerAccount.DetailID2
                    ' AvarezSeller is applied as a percentage of the quantity total. Example:
                    ' AvarezSeller=9, BuyPrice=100, Request=10, UnitMultiply=1 gives 9*100*10/100
                    ' = 90. BuyPrice2 is used instead only when PriceSwap is on and it is
                    ' positive. The same expression is repeated at 288 so both rows carry the same
                    ' rounded amount.
                    If ActiveSettings.Company.SellFactor.PriceSwap AndAlso .BuyPrice2 > 0 Then
                        BuyerRow.Debit = Math.Round(.AvarezSeller * .BuyPrice2 * .Request * ActiveSettings.Company.SellFactor.UnitMultiply / 100, ActiveSettings.Company.Decimals)
                    Else
                        BuyerRow.Debit = Math.Round(.AvarezSeller * .BuyPrice * .Request * ActiveSettings.Company.SellFactor.UnitMultiply / 100, ActiveSettings.Company.Decimals)
                    End If

                    BuyerRow.Credit = 0
                    ' This debit row uses the buyer cost-centre and project settings (CCBuyerDoc,
                    ' BuyerCostCenter, BuyerProject), while FindCostCenter is still called with
                    ' BuyType and BuyTime. Its credit partner at 295 uses the seller settings.
                    If ActiveSettings.Company.SellFactor.CCBuyerDoc <> 1 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(.BuyType, .BuyTime)
                        Else
                            BuyerRow.CostCenter = .BuyerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjBuyerDoc <> 1 Then
                        BuyerRow.Project = .BuyerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = .DocItemRelationID
                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)

                    BuyerRow = tblDocItem.NewAccDocItemRow
                    BuyerRow.TotalID = .SellerTotalID
                    BuyerRow.ControlID = .SellerControlID
                    BuyerRow.DetailID1 = .SellerDetailID1
                    BuyerRow.DetailID2 = .SellerDetailID2
                    ' When FixedAccForDocs is on and a fixed account is configured, the credit
                    ' goes there instead of the seller account.
                    If ActiveSettings.Factor.FixedAccForDocs AndAlso ActiveSettings.Factor.FixedAccount.TotalID > 0 Then
                        With ActiveSettings.Factor.FixedAccount
                            BuyerRow.TotalID = .TotalID
                            BuyerRow.ControlID = .ControlID
                            BuyerRow.DetailID1 = .DetailID1
                            BuyerRow.DetailID2 = .DetailID2
                        End With
                    End If
                    BuyerRow.Debit = 0
                    If ActiveSettings.Company.SellFactor.PriceSwap AndAlso .BuyPrice2 > 0 Then
                        BuyerRow.Credit = Math.Round(.AvarezSeller * .BuyPrice2 * .Request * ActiveSettings.Company.SellFactor.UnitMultiply / 100, ActiveSettings.Company.Decimals)
                    Else
                        BuyerRow.Credit = Math.Round(.AvarezSeller * .BuyPrice * .Request * ActiveSettings.Company.SellFactor.UnitMultiply / 100, ActiveSettings.Company.Decimals)
                    End If


                    If ActiveSettings.Company.SellFactor.CCSellerDoc <> 2 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(.BuyType, .BuyTime)
                        Else
                            BuyerRow.CostCenter = .SellerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjSellerDoc <> 2 Then
                        BuyerRow.Project = .SellerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = .DocItemRelationID
                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)
                End If
            End If


            ' Buyer side. The main pair debits the buyer account and credits the order account (or
            ' its sell counterpart) with BuyerPrice.
            If GenSell Then
                Description = GenerateDocDescription(OrderRow, DocDescType.Bharg2)
                BuyerRow = tblDocItem.NewAccDocItemRow
                BuyerRow.TotalID = .BuyerTotalID
                BuyerRow.ControlID = .BuyerControlID
                BuyerRow.DetailID1 = .BuyerDetailID1
                BuyerRow.DetailID2 = .BuyerDetailID2
                BuyerRow.Credit = 0
                BuyerRow.Debit = BuyerPrice
                ' On the buyer side, a CCBuyerDoc value of 2 clears the cost centre on the
                ' buyer-account row and 1 clears it on the counter row. This mirrors the seller
                ' rule at 95. Cost centres here come from FindCostCenter(SellType, SellTime) or
                ' BuyerCostCenter.
                If ActiveSettings.Company.SellFactor.CCBuyerDoc <> 2 Then
                    If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                        BuyerRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                    Else
                        BuyerRow.CostCenter = .BuyerCostCenter
                    End If
                Else
                    BuyerRow.CostCenter = 0
                End If
                If ActiveSettings.Company.SellFactor.PrjBuyerDoc <> 2 Then
                    BuyerRow.Project = .BuyerProject
                Else
                    BuyerRow.Project = 0
                End If
                BuyerRow.Description = Description
                BuyerRow.RelationID = OrderRow.DocItemRelationID
                BuyerRow.HeaderID = 0
                BuyerRow.ShowOrder = 0
                BuyerRow.UpdateDate = Now
                BuyerRow.Updater = 0
                BuyerRow.RelationTable = 2
                tblDocItem.AddAccDocItemRow(BuyerRow)

                BuyerRow = tblDocItem.NewAccDocItemRow
                ' Uses the Sell counterpart of the order account under the same configuration test
                ' as at 82. If the lookup returns Nothing, the order account is used.
                If ActiveSettings.Company.SellFactor.DocUseSellAccount AndAlso ActiveSettings.Warehouse.TotalAccountSell.TotalID > 0 AndAlso ActiveSettings.Warehouse.TotalAccountGoods.TotalID > 0 Then
                    Dim Row = Common.GetCorespondAcc(Common.AccountType.Sell, .OrderTotalID, .OrderControlID, .OrderDetailID1, .OrderDetailID2)
                    If Row Is Nothing Then
                        BuyerRow.TotalID = .OrderTotalID
                        BuyerRow.ControlID = .OrderControlID
                        BuyerRow.DetailID1 = .OrderDetailID1
                        BuyerRow.DetailID2 = .OrderDetailID2
                    Else
                        BuyerRow.TotalID = Row.TotalID
                        BuyerRow.ControlID = Row.ControlID
                        BuyerRow.DetailID1 = Row.DetailID1
                        BuyerRow.DetailID2 = Row.DetailID2
                    End If
                Else
                    BuyerRow.TotalID = .OrderTotalID
                    BuyerRow.ControlID = .OrderControlID
                    BuyerRow.DetailID1 = .OrderDetailID1
                    BuyerRow.DetailID2 = .OrderDetailID2
                End If
                BuyerRow.Credit = BuyerPrice
                If ActiveSettings.Company.SellFactor.CCBuyerDoc <> 1 Then
                    If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                        BuyerRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                    Else
                        BuyerRow.CostCenter = .BuyerCostCenter
                    End If
                Else
                    BuyerRow.CostCenter = 0
                End If
                If ActiveSettings.Company.SellFactor.PrjBuyerDoc <> 1 Then
                    BuyerRow.Project = .BuyerProject
                Else
                    BuyerRow.Project = 0
                End If
                BuyerRow.Debit = 0
                BuyerRow.Description = Description

                BuyerRow.RelationID = OrderRow.DocItemRelationID
                BuyerRow.HeaderID = 0
                BuyerRow.ShowOrder = 0
                BuyerRow.UpdateDate = Now
                BuyerRow.Updater = 0
                BuyerRow.RelationTable = 2
                tblDocItem.AddAccDocItemRow(BuyerRow)

                ' ProfitPrice takes precedence. When it is positive, the buyer second-price pair
                ' after 462 is skipped even if BuyPrice is also positive. When profit is 0, that
                ' pair can still be added.
                If ProfitPrice > 0 Then
                    Description = GenerateDocDescription(OrderRow, DocDescType.Girande1)
                    BuyerRow = tblDocItem.NewAccDocItemRow
                    BuyerRow.TotalID = .BuyerTotalID
                    BuyerRow.ControlID = .BuyerControlID
                    BuyerRow.DetailID1 = .BuyerDetailID1
                    BuyerRow.DetailID2 = .BuyerDetailID2
                    BuyerRow.Credit = 0
                    BuyerRow.Debit = ProfitPrice
                    If ActiveSettings.Company.SellFactor.CCBuyerDoc <> 2 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                        Else
                            BuyerRow.CostCenter = .BuyerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjBuyerDoc <> 2 Then
                        BuyerRow.Project = .BuyerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = OrderRow.DocItemRelationID
                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)

                    BuyerRow = tblDocItem.NewAccDocItemRow
                    ' The profit credit always goes to the global
                    ' SeparetProlongedSalesProfitAccount, whatever the order or buyer accounts
                    ' are.
                    With ActiveSettings.Global.SeparetProlongedSalesProfitAccount
                        BuyerRow.TotalID = .TotalID
                        BuyerRow.ControlID = .ControlID
                        BuyerRow.DetailID1 = .DetailID1
                        BuyerRow.DetailID2 = .DetailID2
                    End With
                    BuyerRow.Credit = ProfitPrice

                    If ActiveSettings.Company.SellFactor.CCBuyerDoc <> 1 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                        Else
                            BuyerRow.CostCenter = .BuyerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjBuyerDoc <> 1 Then
                        BuyerRow.Project = .BuyerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Debit = 0
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = OrderRow.DocItemRelationID
                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)

                ElseIf BuyPrice > 0 Then
                    ' Reached only when ProfitPrice is 0 and BuyPrice is positive. After 61 the
                    ' latter requires Price2Doc and ShowSellPrice2.
                    Description = GenerateDocDescription(OrderRow, DocDescType.Girande3)
                    BuyerRow = tblDocItem.NewAccDocItemRow
                    BuyerRow.TotalID = .BuyerTotalID
                    BuyerRow.ControlID = .BuyerControlID
                    BuyerRow.DetailID1 = .BuyerDetailID1
                    BuyerRow.DetailID2 = .BuyerDetailID2

                    ' The debit moves to the buyer's second account when Common.GetSellBuy2Acc
                    ' finds one, otherwise it stays on the buyer account. This mirrors the seller
                    ' lookup at 203.
                    Dim buyrow1 = Common.GetSellBuy2Acc(.BuyerTotalID, .BuyerControlID, .BuyerDetailID1, .BuyerDetailID2)
                    If buyrow1 IsNot Nothing Then
                        BuyerRow.TotalID = buyrow1.TotalID
                        BuyerRow.ControlID = buyrow1.ControlID
                        BuyerRow.DetailID1 = buyrow1.DetailID1
                        BuyerRow.DetailID2 = buyrow1.DetailID2
                    End If
                    BuyerRow.Credit = 0
                    BuyerRow.Debit = BuyPrice
                    If ActiveSettings.Company.SellFactor.CCBuyerDoc <> 2 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                        Else
                            BuyerRow.CostCenter = .BuyerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjBuyerDoc <> 2 Then
                        BuyerRow.Project = .BuyerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = OrderRow.DocItemRelationID
                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)

                    BuyerRow = tblDocItem.NewAccDocItemRow
                    ' The global profit account, when active (see 63), takes the credit. Otherwise
                    ' it goes to the order account or its Sell counterpart.
                    If ProfitAcc.IsEmpty Then
                        BuyerRow.TotalID = .OrderTotalID
                        BuyerRow.ControlID = .OrderControlID
                        BuyerRow.DetailID1 = .OrderDetailID1
                        BuyerRow.DetailID2 = .OrderDetailID2
                        If ActiveSettings.Company.SellFactor.DocUseSellAccount AndAlso ActiveSettings.Warehouse.TotalAccountSell.TotalID > 0 AndAlso ActiveSettings.Warehouse.TotalAccountGoods.TotalID > 0 Then
                            Dim Row = Common.GetCorespondAcc(Common.AccountType.Sell, .OrderTotalID, .OrderControlID, .OrderDetailID1, .OrderDetailID2)
                            If Row IsNot Nothing Then
                                BuyerRow.TotalID = Row.TotalID
                                BuyerRow.ControlID = Row.ControlID
                                BuyerRow.DetailID1 = Row.DetailID1
                                BuyerRow.DetailID2 = Row.DetailID2
                            End If
                        End If
                    Else
                        BuyerRow.TotalID = ProfitAcc.TotalID
                        BuyerRow.ControlID = ProfitAcc.ControlID
                        BuyerRow.DetailID1 = ProfitAcc.DetailID1
                        BuyerRow.DetailID2 = ProfitAcc.DetailID2
                    End If


                    BuyerRow.Credit = BuyPrice
                    If ActiveSettings.Company.SellFactor.CCBuyerDoc <> 1 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                        Else
                            BuyerRow.CostCenter = .BuyerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjBuyerDoc <> 1 Then
                        BuyerRow.Project = .BuyerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Debit = 0
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = OrderRow.DocItemRelationID
                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)
                End If
                ' The Avarez buyer pair needs the Avarez setting on and a non-null, positive
                ' AvarezBuyer. It is added regardless of which profit or second-price branch ran.
                If ActiveSettings.Company.SellFactor.Avarez AndAlso Not .IsAvarezBuyerNull AndAlso .AvarezBuyer > 0 Then
                    Description = GenerateDocDescription(OrderRow, DocDescType.AvarezBuyer)
                    BuyerRow = tblDocItem.NewAccDocItemRow
                    BuyerRow.TotalID = .BuyerTotalID
                    BuyerRow.ControlID = .BuyerControlID
                    BuyerRow.DetailID1 = .BuyerDetailID1
                    BuyerRow.DetailID2 = .BuyerDetailID2
                    ' SellPrice2 is used only when PriceSwap is on and it is positive; otherwise
                    ' SellPrice is used. Example: AvarezBuyer=9, SellPrice=120, Request=10,
                    ' UnitMultiply=1 gives 9*120*10/100 = 108, rounded to Company.Decimals.
                    If ActiveSettings.Company.SellFactor.PriceSwap AndAlso .SellPrice2 > 0 Then
                        BuyerRow.Debit = Math.Round(.AvarezBuyer * .SellPrice2 * .Request * ActiveSettings.Company.SellFactor.UnitMultiply / 100, ActiveSettings.Company.Decimals)
                    Else
                        BuyerRow.Debit = Math.Round(.AvarezBuyer * .SellPrice * .Request * ActiveSettings.Company.SellFactor.UnitMultiply / 100, ActiveSettings.Company.Decimals)
                    End If

                    BuyerRow.Credit = 0
                    If ActiveSettings.Company.SellFactor.CCBuyerDoc <> 2 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(.SellType, .SellTime)
                        Else
                            BuyerRow.CostCenter = .BuyerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjBuyerDoc <> 2 Then
                        BuyerRow.Project = .BuyerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = .DocItemRelationID
                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)

                    ' The credit partner goes to the global AvarezBuyerAccount with the same
                    ' amount, computed by the same expression as at 559.
                    BuyerRow = tblDocItem.NewAccDocItemRow
                    BuyerRow.TotalID = ActiveSettings.Global.AvarezBuyerAccount.TotalID
                    BuyerRow.ControlID = ActiveSettings.Global.AvarezBuyerAccount.ControlID
                    BuyerRow.DetailID1 = ActiveSettings.Global.AvarezBuyerAccount.DetailID1
                    BuyerRow.DetailID2 = ActiveSettings.Global.AvarezBuyerAccount.DetailID2
                    If ActiveSettings.Company.SellFactor.PriceSwap AndAlso .SellPrice2 > 0 Then
                        BuyerRow.Credit = Math.Round(.AvarezBuyer * .SellPrice2 * .Request * ActiveSettings.Company.SellFactor.UnitMultiply / 100, ActiveSettings.Company.Decimals)
                    Else
                        BuyerRow.Credit = Math.Round(.AvarezBuyer * .SellPrice * .Request * ActiveSettings.Company.SellFactor.UnitMultiply / 100, ActiveSettings.Company.Decimals)
                    End If

                    BuyerRow.Debit = 0
                    If ActiveSettings.Company.SellFactor.CCBuyerDoc <> 1 Then
                        If ActiveSettings.Company.SellFactor.CreateCostCenter Then
                            BuyerRow.CostCenter = FindCostCenter(.SellType, .SellTime)
                        Else
                            BuyerRow.CostCenter = .BuyerCostCenter
                        End If
                    Else
                        BuyerRow.CostCenter = 0
                    End If
                    If ActiveSettings.Company.SellFactor.PrjBuyerDoc <> 1 Then
                        BuyerRow.Project = .BuyerProject
                    Else
                        BuyerRow.Project = 0
                    End If
                    BuyerRow.Description = Description
                    BuyerRow.RelationID = .DocItemRelationID
                    BuyerRow.HeaderID = 0
                    BuyerRow.ShowOrder = 0
                    BuyerRow.UpdateDate = Now
                    BuyerRow.Updater = 0
                    BuyerRow.RelationTable = 2
                    tblDocItem.AddAccDocItemRow(BuyerRow)
                End If
            End If
        End With

        ' The rows are only added to the new table. No database call is made here and nothing is
        ' written back to OrderRow.
        Return tblDocItem

    End Function
End Class
