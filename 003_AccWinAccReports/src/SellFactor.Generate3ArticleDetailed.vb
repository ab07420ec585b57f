' Builds the accounting entry lines for one truck row of a sell factor: a buyer debit at the sale
' amount, a seller credit at the purchase amount, and a profit or loss line for any difference
' between them. When secondary prices are enabled, a second set of the same three lines is added
' using those prices. Unit prices come from the parent factor row and may be swapped by company
' configuration. They are multiplied by the truck weight and rounded before any line is built.
' Company and global configuration flags decide the cost center, the project and the profit or
' loss account on each line. The rows are returned in a new table in the order in which they were
' added.
Imports AccWin.AccTools
Imports AccWinData.dsDoc

Partial Public Class SellFactor
    Implements IDisposable

    ''' <summary>
    ''' Generate doc for Art sf (part 3)
    ''' </summary>
    Public Function Generate3ArticleDetailed(tr As AccSellFactorTrucksRow) As AccDocItemDataTable
        Dim dr As AccDocItemRow
        Dim sellPrice As Decimal
        Dim buyPrice As Decimal
        Dim sellPrice2 As Decimal
        Dim buyPrice2 As Decimal
        ' Starts at zero, so it stays zero unless the prolonged-profit setting is on and the sell
        ' type is 1 or 2.
        Dim profitPrice As Decimal = Decimal.Zero

        Dim accDoc As New AccDocItemDataTable
        Dim accsellFactor As AccSellFactorRow = tr.AccSellFactorRow

        ' With PriceSwap on, the secondary prices act as the primary ones. A zero secondary price
        ' falls back to the primary price. For example, SellPrice 100 and SellPrice2 0 give
        ' sellPrice 100 and sellPrice2 100, so the secondary value is not zero here.
        If (AccTools.SharedData.AppConfig.Company.SellFactor.PriceSwap) Then
            sellPrice = accsellFactor.SellPrice2
            buyPrice = accsellFactor.BuyPrice2
            sellPrice2 = accsellFactor.SellPrice
            buyPrice2 = accsellFactor.BuyPrice
            If sellPrice = 0 Then
                sellPrice = sellPrice2
            End If
            If buyPrice = 0 Then
                buyPrice = buyPrice2
            End If
        Else
            sellPrice = accsellFactor.SellPrice
            buyPrice = accsellFactor.BuyPrice
            sellPrice2 = accsellFactor.SellPrice2
            buyPrice2 = accsellFactor.BuyPrice2
        End If
        ' Only the primary prices are scaled at this point. For example, a unit price of 12.5 and
        ' a Weigh of 8 give 100. The secondary prices are scaled further down, and only when they
        ' are to be shown.
        sellPrice *= tr.Weigh
        buyPrice *= tr.Weigh

        'Add Prolonged Sales Profit
        If AccTools.SharedData.AppConfig.Company.SellFactor.SeparetProlongedSalesProfit Then
            ' Sell types 1 and 2 take the secondary sell price times the weight. Any other sell
            ' type leaves the zero set at declaration.
            If tr.AccSellFactorRow.SellType = 1 OrElse tr.AccSellFactorRow.SellType = 2 Then
                profitPrice = sellPrice2 * tr.Weigh
            End If
        Else
            profitPrice = Decimal.Zero 'p:1000901
        End If

        ' A secondary amount survives only when Price2Doc and its own Show flag are both on.
        ' Otherwise it becomes zero, which keeps that side out of the special-price block test
        ' further down.
        If AccTools.SharedData.AppConfig.Company.SellFactor.Price2Doc AndAlso AccTools.SharedData.AppConfig.Company.SellFactor.ShowSellPrice2 Then
            sellPrice2 *= tr.Weigh
        Else
            sellPrice2 = Decimal.Zero
        End If
        If AccTools.SharedData.AppConfig.Company.SellFactor.Price2Doc AndAlso AccTools.SharedData.AppConfig.Company.SellFactor.ShowBuyPrice2 Then
            buyPrice2 *= tr.Weigh
        Else
            buyPrice2 = Decimal.Zero
        End If

        ' Every amount is rounded before any comparison or subtraction, so the profit or loss line
        ' is worked out from the same figures the debit and credit lines carry. The number of
        ' digits comes from Common.ActualPrecision, given the value and OrderDecimals.
        sellPrice = Math.Round(sellPrice, Common.ActualPrecision(sellPrice, AccTools.SharedData.AppConfig.Company.SellFactor.OrderDecimals))
        buyPrice = Math.Round(buyPrice, Common.ActualPrecision(buyPrice, AccTools.SharedData.AppConfig.Company.SellFactor.OrderDecimals))
        profitPrice = Math.Round(profitPrice, Common.ActualPrecision(profitPrice, AccTools.SharedData.AppConfig.Company.SellFactor.OrderDecimals))

        sellPrice2 = Math.Round(sellPrice2, Common.ActualPrecision(sellPrice2, AccTools.SharedData.AppConfig.Company.SellFactor.OrderDecimals))
        buyPrice2 = Math.Round(buyPrice2, Common.ActualPrecision(buyPrice2, AccTools.SharedData.AppConfig.Company.SellFactor.OrderDecimals))

        ' First line: the buyer account is debited the full rounded sale amount, and the account
        ' levels are copied from the factor row.
        dr = accDoc.NewAccDocItemRow
        'Debit :BuyerAccount
        dr.TotalID = accsellFactor.BuyerTotalID
        dr.ControlID = accsellFactor.BuyerControlID
        dr.DetailID1 = accsellFactor.BuyerDetailID1
        dr.DetailID2 = accsellFactor.BuyerDetailID2
        dr.Credit = Decimal.Zero
        dr.Debit = sellPrice
        dr.Description = GenerateDocDescription(tr, DocDescType.Bharg2)
        dr.RelationID = tr.DocItemRelationID
        ' HeaderID, ShowOrder and Updater are set to zero here; this method assigns no header to
        ' the lines.
        dr.HeaderID = 0
        dr.ShowOrder = 0
        dr.UpdateDate = Now
        dr.Updater = 0
        ' A CCBuyerDoc value of 2 leaves the buyer debit line without a cost center. The
        ' profit/loss line tests for 1 instead. Otherwise, CreateCostCenter chooses between
        ' FindCostCenter on the sell type and time and the cost center stored on the factor.
        If AccTools.SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 2 Then
            If AccTools.SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                dr.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
            Else
                dr.CostCenter = accsellFactor.BuyerCostCenter
            End If
        Else
            dr.CostCenter = 0
        End If
        ' A PrjBuyerDoc value of 2 blanks the project on buyer lines, in the same way as the cost
        ' center rule.
        If AccTools.SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 2 Then
            dr.Project = accsellFactor.BuyerProject
        Else
            dr.Project = 0
        End If
        ' Every line gets RelationTable 1 and the truck row's DocItemRelationID, which ties all
        ' lines back to this truck row.
        dr.RelationTable = 1
        accDoc.AddAccDocItemRow(dr)

        'Credit : SellerAccount
        dr = accDoc.NewAccDocItemRow
        dr.TotalID = accsellFactor.SellerTotalID
        dr.ControlID = accsellFactor.SellerControlID
        dr.DetailID1 = accsellFactor.SellerDetailID1
        dr.DetailID2 = accsellFactor.SellerDetailID2
        ' The seller account is credited the rounded purchase amount. With the optional profit or
        ' loss line, the debits and credits balance.
        dr.Credit = buyPrice
        dr.Debit = Decimal.Zero
        dr.Description = GenerateDocDescription(tr, DocDescType.Bharg1)
        dr.RelationID = tr.DocItemRelationID
        dr.HeaderID = 0
        dr.ShowOrder = 0
        dr.UpdateDate = Now
        dr.Updater = 0
        ' Seller lines work out their cost center from the buy type and buy time rather than the
        ' sell side. CCSellerDoc value 2 leaves it empty.
        If AccTools.SharedData.AppConfig.Company.SellFactor.CCSellerDoc <> 2 Then
            If AccTools.SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                dr.CostCenter = FindCostCenter(tr.AccSellFactorRow.BuyType, tr.AccSellFactorRow.BuyTime)
            Else
                dr.CostCenter = accsellFactor.SellerCostCenter
            End If
        Else
            dr.CostCenter = 0
        End If
        If AccTools.SharedData.AppConfig.Company.SellFactor.PrjSellerDoc <> 2 Then
            dr.Project = accsellFactor.SellerProject
        Else
            dr.Project = 0
        End If
        dr.RelationTable = 1
        accDoc.AddAccDocItemRow(dr)

        'Profit / Loss
        If sellPrice <> buyPrice Then
            ' A profit or loss line is added only when the rounded sale and purchase amounts
            ' differ. Equal amounts already balance with two lines.
            dr = accDoc.NewAccDocItemRow

            dr.HeaderID = 0
            dr.ShowOrder = 0
            dr.UpdateDate = Now
            dr.Updater = 0

            dr.RelationID = tr.DocItemRelationID

            ' ProfitType 1 and 2 pick the second and third profit/loss account pairs. Type 0 and
            ' any other value keep the first pair.
            Dim profitAccount As AccConfigurationValues.Account = AccTools.SharedData.AppConfig.Global.ProfitAccount
            Dim lossAccount As AccConfigurationValues.Account = AccTools.SharedData.AppConfig.Global.LossAccount
            Select Case accsellFactor.ProfitType
                Case 0
                    profitAccount = AccTools.SharedData.AppConfig.Global.ProfitAccount
                    lossAccount = AccTools.SharedData.AppConfig.Global.LossAccount
                Case 1
                    profitAccount = AccTools.SharedData.AppConfig.Global.ProfitAccount2
                    lossAccount = AccTools.SharedData.AppConfig.Global.LossAccount2
                Case 2
                    profitAccount = AccTools.SharedData.AppConfig.Global.ProfitAccount3
                    lossAccount = AccTools.SharedData.AppConfig.Global.LossAccount3
            End Select

            ' The profit or loss line takes its cost center and project from the buyer-side
            ' settings, but it is blanked when the flag equals 1 rather than 2.
            If AccTools.SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 1 Then
                If AccTools.SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                    dr.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                Else
                    dr.CostCenter = accsellFactor.BuyerCostCenter
                End If
            Else
                dr.CostCenter = 0
            End If
            If AccTools.SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 1 Then
                dr.Project = accsellFactor.BuyerProject
            Else
                dr.Project = 0
            End If
            dr.RelationID = tr.DocItemRelationID
            dr.RelationTable = 1

            ' For example, a sale of 100 and a purchase of 80 credit 20 to the profit account, so
            ' the debit of 100 equals the credits of 80 and 20. A sale of 80 and a purchase of 100
            ' debit 20 to the loss account, so the debits of 80 and 20 equal the credit of 100.
            If sellPrice > buyPrice Then
                dr.TotalID = profitAccount.TotalID
                dr.ControlID = profitAccount.ControlID
                dr.DetailID1 = profitAccount.DetailID1
                dr.DetailID2 = profitAccount.DetailID2
                dr.Credit = sellPrice - buyPrice
                dr.Debit = Decimal.Zero
                dr.Description = GenerateDocDescription(tr, DocDescType.Sood)
                accDoc.AddAccDocItemRow(dr)
            ElseIf sellPrice < buyPrice Then
                dr.TotalID = lossAccount.TotalID
                dr.ControlID = lossAccount.ControlID
                dr.DetailID1 = lossAccount.DetailID1
                dr.DetailID2 = lossAccount.DetailID2
                dr.Credit = Decimal.Zero
                dr.Debit = buyPrice - sellPrice
                dr.Description = GenerateDocDescription(tr, DocDescType.Zian)
                accDoc.AddAccDocItemRow(dr)
            Else
                dr.Delete()
            End If
        End If

        'Special Price
        If buyPrice2 > Decimal.Zero OrElse sellPrice2 > Decimal.Zero Then
            'Debit :BuyerAccount
            dr = accDoc.NewAccDocItemRow
            ' The special-price set repeats the buyer, seller and profit/loss pattern with the
            ' secondary amounts. It runs when either amount is positive, so one side may be a zero
            ' line. For example, sellPrice2 30 and buyPrice2 0 give a debit of 30, a credit of 0
            ' and a profit of 30.
            dr.TotalID = accsellFactor.BuyerTotalID
            dr.ControlID = accsellFactor.BuyerControlID
            dr.DetailID1 = accsellFactor.BuyerDetailID1
            dr.DetailID2 = accsellFactor.BuyerDetailID2
            dr.Credit = Decimal.Zero
            dr.Debit = sellPrice2
            dr.Description = GenerateDocDescription(tr, DocDescType.Bharg2)
            dr.RelationID = tr.DocItemRelationID
            dr.HeaderID = 0
            dr.ShowOrder = 0
            dr.UpdateDate = Now
            dr.Updater = 0
            If AccTools.SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 2 Then
                If AccTools.SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                    dr.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                Else
                    dr.CostCenter = accsellFactor.BuyerCostCenter
                End If
            Else
                dr.CostCenter = 0
            End If
            If AccTools.SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 2 Then
                dr.Project = accsellFactor.BuyerProject
            Else
                dr.Project = 0
            End If
            dr.RelationTable = 1
            accDoc.AddAccDocItemRow(dr)

            'Credit : SellerAccount
            dr = accDoc.NewAccDocItemRow
            dr.TotalID = accsellFactor.SellerTotalID
            dr.ControlID = accsellFactor.SellerControlID
            dr.DetailID1 = accsellFactor.SellerDetailID1
            dr.DetailID2 = accsellFactor.SellerDetailID2
            ' The seller credit uses buyPrice2. That value is zero unless Price2Doc and
            ' ShowBuyPrice2 are both on.
            dr.Credit = buyPrice2
            dr.Debit = Decimal.Zero
            dr.Description = GenerateDocDescription(tr, DocDescType.Bharg1)
            dr.RelationID = tr.DocItemRelationID
            dr.HeaderID = 0
            dr.ShowOrder = 0
            dr.UpdateDate = Now
            dr.Updater = 0
            If AccTools.SharedData.AppConfig.Company.SellFactor.CCSellerDoc <> 2 Then
                If AccTools.SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                    dr.CostCenter = FindCostCenter(tr.AccSellFactorRow.BuyType, tr.AccSellFactorRow.BuyTime)
                Else
                    dr.CostCenter = accsellFactor.SellerCostCenter
                End If
            Else
                dr.CostCenter = 0
            End If
            If AccTools.SharedData.AppConfig.Company.SellFactor.PrjSellerDoc <> 2 Then
                dr.Project = accsellFactor.SellerProject
            Else
                dr.Project = 0
            End If
            dr.RelationTable = 1
            accDoc.AddAccDocItemRow(dr)

            'Profit / Loss
            If sellPrice2 <> buyPrice2 Then
                ' The secondary profit or loss line follows the same rules as the primary one. It
                ' is added only when the two secondary amounts differ after rounding.
                dr = accDoc.NewAccDocItemRow

                dr.HeaderID = 0
                dr.ShowOrder = 0
                dr.UpdateDate = Now
                dr.Updater = 0

                dr.RelationID = tr.DocItemRelationID

                Dim profitAccount As AccConfigurationValues.Account = AccTools.SharedData.AppConfig.Global.ProfitAccount
                Dim lossAccount As AccConfigurationValues.Account = AccTools.SharedData.AppConfig.Global.LossAccount
                ' The account pair is chosen again by ProfitType, in the same way as for the
                ' primary line.
                Select Case accsellFactor.ProfitType
                    Case 0
                        profitAccount = AccTools.SharedData.AppConfig.Global.ProfitAccount
                        lossAccount = AccTools.SharedData.AppConfig.Global.LossAccount
                    Case 1
                        profitAccount = AccTools.SharedData.AppConfig.Global.ProfitAccount2
                        lossAccount = AccTools.SharedData.AppConfig.Global.LossAccount2
                    Case 2
                        profitAccount = AccTools.SharedData.AppConfig.Global.ProfitAccount3
                        lossAccount = AccTools.SharedData.AppConfig.Global.LossAccount3
                End Select

                If AccTools.SharedData.AppConfig.Company.SellFactor.CCBuyerDoc <> 1 Then
                    If AccTools.SharedData.AppConfig.Company.SellFactor.CreateCostCenter Then
                        dr.CostCenter = FindCostCenter(tr.AccSellFactorRow.SellType, tr.AccSellFactorRow.SellTime)
                    Else
                        dr.CostCenter = accsellFactor.BuyerCostCenter
                    End If
                Else
                    dr.CostCenter = 0
                End If
                If AccTools.SharedData.AppConfig.Company.SellFactor.PrjBuyerDoc <> 1 Then
                    dr.Project = accsellFactor.BuyerProject
                Else
                    dr.Project = 0
                End If
                dr.RelationID = tr.DocItemRelationID
                dr.RelationTable = 1

                ' For example, sellPrice2 50 and buyPrice2 35 credit 15 to the chosen profit
                ' account. The reverse, 35 and 50, debits 15 to the loss account.
                If sellPrice2 > buyPrice2 Then
                    dr.TotalID = profitAccount.TotalID
                    dr.ControlID = profitAccount.ControlID
                    dr.DetailID1 = profitAccount.DetailID1
                    dr.DetailID2 = profitAccount.DetailID2
                    dr.Credit = sellPrice2 - buyPrice2
                    dr.Debit = Decimal.Zero
                    dr.Description = GenerateDocDescription(tr, DocDescType.Sood)
                    accDoc.AddAccDocItemRow(dr)
                ElseIf sellPrice2 < buyPrice2 Then
                    dr.TotalID = lossAccount.TotalID
                    dr.ControlID = lossAccount.ControlID
                    dr.DetailID1 = lossAccount.DetailID1
                    dr.DetailID2 = lossAccount.DetailID2
                    dr.Credit = Decimal.Zero
                    dr.Debit = buyPrice2 - sellPrice2
                    dr.Description = GenerateDocDescription(tr, DocDescType.Zian)
                    accDoc.AddAccDocItemRow(dr)
                Else
                    dr.Delete()
                End If
            End If
        End If

        ' Only the local reference is cleared. The factor row itself is left as it was.
        accsellFactor = Nothing

        ' The table holds the buyer line, the seller line and any profit or loss line, then the
        ' same lines again for the special price when that set applies.
        Return accDoc
    End Function

End Class
