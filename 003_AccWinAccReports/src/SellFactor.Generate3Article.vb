' Turns one sell-factor order row into a new AccDocItemDataTable of accounting document lines.
' Generate3Article first picks a primary price pair and a secondary price pair from the row,
' according to company SellFactor settings. It scales those prices by quantity and rounds them. It
' then writes a buyer debit line and a seller credit line, plus a profit or loss line for any gap
' between them. When either secondary amount is positive, the same pattern is written again for
' the secondary pair. Every row keeps HeaderID and ShowOrder at zero, so the caller must attach
' the rows to a document header.
Imports AccWin.AccTools
Imports AccWinData

Partial Public Class SellFactor
    Implements IDisposable


    ''' <summary>
    ''' Builds a fresh table on each call and only reads OrderRow. Example with PriceSwap off,
    ''' SellPrice 120, BuyPrice 100, Request 5 and UnitMultiply 1: the buyer is debited 600, the
    ''' seller is credited 500 and profit is credited 100, so both sides total 600.
    ''' </summary>
    Public Function Generate3Article(OrderRow As dsDoc.AccSellFactorRow) As dsDoc.AccDocItemDataTable

        Dim detailRow As dsDoc.AccDocItemRow
        ' Buyer2_Debit and Seller2_Credit drive the primary lines. Despite their names,
        ' Buyer2_Credit later becomes the secondary buyer debit and Seller2_Debit the secondary
        ' seller credit.
        Dim Buyer2_Debit As Decimal, Seller2_Credit As Decimal
        Dim Buyer2_Credit As Decimal = 0, Seller2_Debit As Decimal = 0, ProlongedSalesProfit As Decimal = 0

        ' Rows are created from this table and added to it. Nothing here persists them.
        Dim accDocItemDatatable As New dsDoc.AccDocItemDataTable


        With OrderRow
            ' With PriceSwap on, the second prices become the primary pair and the first prices
            ' the secondary pair. A zero second price falls back to the first price, so the
            ' primary lines still carry an amount. Example: SellPrice2 0 and SellPrice 120 give
            ' Buyer2_Debit 120.
            If AppConfig.Company.SellFactor.PriceSwap Then
                Buyer2_Debit = .SellPrice2
                Seller2_Credit = .BuyPrice2
                Buyer2_Credit = .SellPrice
                Seller2_Debit = .BuyPrice
                If Buyer2_Debit = 0 Then
                    Buyer2_Debit = Buyer2_Credit
                End If
                If Seller2_Credit = 0 Then
                    Seller2_Credit = Seller2_Debit
                End If
            Else
                ' Without a swap, the first prices are primary and the second prices secondary,
                ' with no fallback. When both second prices are zero, the secondary block further
                ' down is skipped.
                Buyer2_Debit = .SellPrice
                Seller2_Credit = .BuyPrice
                Buyer2_Credit = .SellPrice2
                Seller2_Debit = .BuyPrice2
            End If

            ' Unit prices become line totals as price × Request × UnitMultiply, for example 120 ×
            ' 5 × 1 = 600. The secondary amounts are scaled the same way below, but only when
            ' their flags allow.
            Buyer2_Debit *= .Request * AppConfig.Company.SellFactor.UnitMultiply
            Seller2_Credit *= .Request * AppConfig.Company.SellFactor.UnitMultiply

            If AppConfig.Company.SellFactor.SeparetProlongedSalesProfit AndAlso (OrderRow.SellType = 1 OrElse OrderRow.SellType = 2) Then ' sepuret supplyment profit with 3 article like compound interes
                ProlongedSalesProfit = Buyer2_Credit * .Request * AppConfig.Company.SellFactor.UnitMultiply
            Else
                ProlongedSalesProfit = 0
            End If
            ' A secondary amount survives only when Price2Doc and its matching Show flag are both
            ' set; otherwise it is zeroed here. If both secondary amounts end up zero, no
            ' secondary lines are written.
            If AppConfig.Company.SellFactor.Price2Doc AndAlso AppConfig.Company.SellFactor.ShowSellPrice2 Then
                Buyer2_Credit *= .Request * AppConfig.Company.SellFactor.UnitMultiply
            Else
                Buyer2_Credit = 0
            End If
            ' Each secondary side is gated on its own flag, so one side can be zero while the
            ' other is not. The secondary block then still writes both lines, one of them with a
            ' zero amount, and a profit or loss line for the whole difference. Example: buyer 600
            ' and seller 0 give a 600 profit credit.
            If AppConfig.Company.SellFactor.Price2Doc AndAlso AppConfig.Company.SellFactor.ShowBuyPrice2 Then
                Seller2_Debit *= .Request * AppConfig.Company.SellFactor.UnitMultiply
            Else
                Seller2_Debit = 0
            End If
            If AppConfig.Company.SellFactor.Price2Doc AndAlso AppConfig.Company.SellFactor.Price2DocBenefitAccAsOrder Then
                If Not AppConfig.Global.ProfitAccount.IsEmpty AndAlso Not AppConfig.Global.LossAccount.IsEmpty Then
                    Dim ProfitAccount = AppConfig.Global.ProfitAccount
                    Dim LossAccount = AppConfig.Global.LossAccount
                End If
            End If
            ' All amounts are rounded before any line is written or compared. That way the profit
            ' or loss line equals the difference of the rounded figures and the lines stay
            ' balanced. The decimal count comes from Common.ActualPrecision, given the amount and
            ' the OrderDecimals setting.
            Buyer2_Debit = Math.Round(Buyer2_Debit, Common.ActualPrecision(Buyer2_Debit, AppConfig.Company.SellFactor.OrderDecimals))
            Seller2_Credit = Math.Round(Seller2_Credit, Common.ActualPrecision(Seller2_Credit, AppConfig.Company.SellFactor.OrderDecimals))
            ProlongedSalesProfit = Math.Round(ProlongedSalesProfit, Common.ActualPrecision(ProlongedSalesProfit, AppConfig.Company.SellFactor.OrderDecimals))
            Buyer2_Credit = Math.Round(Buyer2_Credit, Common.ActualPrecision(Buyer2_Credit, AppConfig.Company.SellFactor.OrderDecimals))
            Seller2_Debit = Math.Round(Seller2_Debit, Common.ActualPrecision(Seller2_Debit, AppConfig.Company.SellFactor.OrderDecimals))

            ' Primary buyer line: the primary sale amount is debited to the buyer account taken
            ' from the order row.
            detailRow = accDocItemDatatable.NewAccDocItemRow
            detailRow.TotalID = .BuyerTotalID
            detailRow.ControlID = .BuyerControlID
            detailRow.DetailID1 = .BuyerDetailID1
            detailRow.DetailID2 = .BuyerDetailID2
            detailRow.Credit = 0
            detailRow.Debit = Buyer2_Debit
            detailRow.Description = GenerateDocDescription(OrderRow, DocDescType.Bharg2)
            detailRow.RelationID = OrderRow.DocItemRelationID
            detailRow.HeaderID = 0
            detailRow.ShowOrder = 0
            detailRow.UpdateDate = Now
            detailRow.Updater = 0
            ' A CCBuyerDoc value of 2 strips the cost center from buyer lines, while the profit or
            ' loss lines use the value 1 for that purpose. When the cost center is kept,
            ' CreateCostCenter decides whether to derive it with FindCostCenter from the sell type
            ' and time or to copy the order's BuyerCostCenter.
            If (AppConfig.Company.SellFactor.CCBuyerDoc <> 2) Then
                If AppConfig.Company.SellFactor.CreateCostCenter Then
                    detailRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                Else
                    detailRow.CostCenter = .BuyerCostCenter
                End If
            Else
                detailRow.CostCenter = 0
            End If
            ' Projects follow the same convention as cost centers: the value 2 clears the project
            ' on buyer lines and the value 1 clears it on profit or loss lines.
            If AppConfig.Company.SellFactor.PrjBuyerDoc <> 2 Then
                detailRow.Project = .BuyerProject
            Else
                detailRow.Project = 0
            End If
            ' Every line built in this method gets RelationTable 1 and the order's
            ' DocItemRelationID, which ties it back to the order.
            detailRow.RelationTable = 1
            accDocItemDatatable.AddAccDocItemRow(detailRow)

            ' Primary seller line: the seller account is credited. The derived cost center uses
            ' BuyType and BuyTime instead of the sell fields.
            detailRow = accDocItemDatatable.NewAccDocItemRow
            detailRow.TotalID = .SellerTotalID
            detailRow.ControlID = .SellerControlID
            detailRow.DetailID1 = .SellerDetailID1
            detailRow.DetailID2 = .SellerDetailID2
            detailRow.Credit = Seller2_Credit
            detailRow.Debit = 0
            detailRow.Description = GenerateDocDescription(OrderRow, DocDescType.Bharg1)
            detailRow.RelationID = OrderRow.DocItemRelationID
            detailRow.HeaderID = 0
            detailRow.ShowOrder = 0
            detailRow.UpdateDate = Now
            detailRow.Updater = 0
            If (AppConfig.Company.SellFactor.CCSellerDoc <> 2) Then
                If AppConfig.Company.SellFactor.CreateCostCenter Then
                    detailRow.CostCenter = FindCostCenter(OrderRow.BuyType, OrderRow.BuyTime)
                Else
                    detailRow.CostCenter = .SellerCostCenter
                End If
            Else
                detailRow.CostCenter = 0
            End If
            If AppConfig.Company.SellFactor.PrjSellerDoc <> 2 Then
                detailRow.Project = .SellerProject
            Else
                detailRow.Project = 0
            End If
            detailRow.RelationTable = 1
            accDocItemDatatable.AddAccDocItemRow(detailRow)

            ' A third primary line is added only when the rounded buyer and seller amounts differ,
            ' so that the document balances.
            If Buyer2_Debit <> Seller2_Credit Then
                detailRow = accDocItemDatatable.NewAccDocItemRow


                detailRow.HeaderID = 0
                detailRow.ShowOrder = 0
                detailRow.UpdateDate = Now
                detailRow.Updater = 0

                detailRow.RelationID = OrderRow.DocItemRelationID
                ' Starts from the first global profit and loss accounts. ProfitType 1 or 2
                ' switches to the second or third pair, and any other value keeps the first pair.
                Dim ProfitAccount As AccConfigurationValues.Account = AppConfig.Global.ProfitAccount
                Dim LossAccount As AccConfigurationValues.Account = AppConfig.Global.LossAccount

                Select Case .ProfitType
                    Case 0
                        ProfitAccount = AppConfig.Global.ProfitAccount
                        LossAccount = AppConfig.Global.LossAccount
                    Case 1
                        ProfitAccount = AppConfig.Global.ProfitAccount2
                        LossAccount = AppConfig.Global.LossAccount2
                    Case 2
                        ProfitAccount = AppConfig.Global.ProfitAccount3
                        LossAccount = AppConfig.Global.LossAccount3
                End Select

                ' This line takes the buyer's cost center and project, but the switch value that
                ' clears them here is 1, not 2.
                If (AppConfig.Company.SellFactor.CCBuyerDoc <> 1) Then
                    If AppConfig.Company.SellFactor.CreateCostCenter Then
                        detailRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                    Else
                        detailRow.CostCenter = .BuyerCostCenter
                    End If
                Else
                    detailRow.CostCenter = 0
                End If
                If AppConfig.Company.SellFactor.PrjBuyerDoc <> 1 Then
                    detailRow.Project = .BuyerProject
                Else
                    detailRow.Project = 0
                End If

                detailRow.RelationID = OrderRow.DocItemRelationID
                detailRow.RelationTable = 1
                ' A buyer amount above the seller amount is profit, credited to the profit
                ' account; the reverse is loss, debited to the loss account. Example: 600 against
                ' 500 credits 100 to profit, while 500 against 600 debits 100 to loss.
                If Buyer2_Debit > Seller2_Credit Then
                    detailRow.TotalID = ProfitAccount.TotalID
                    detailRow.ControlID = ProfitAccount.ControlID
                    detailRow.DetailID1 = ProfitAccount.DetailID1
                    detailRow.DetailID2 = ProfitAccount.DetailID2
                    detailRow.Credit = Buyer2_Debit - Seller2_Credit
                    detailRow.Debit = 0
                    detailRow.Description = GenerateDocDescription(OrderRow, DocDescType.Sood)
                    accDocItemDatatable.AddAccDocItemRow(detailRow)
                ElseIf Buyer2_Debit < Seller2_Credit Then
                    detailRow.TotalID = LossAccount.TotalID
                    detailRow.ControlID = LossAccount.ControlID
                    detailRow.DetailID1 = LossAccount.DetailID1
                    detailRow.DetailID2 = LossAccount.DetailID2
                    detailRow.Credit = 0
                    detailRow.Debit = Seller2_Credit - Buyer2_Debit
                    detailRow.Description = GenerateDocDescription(OrderRow, DocDescType.Zian)
                    accDocItemDatatable.AddAccDocItemRow(detailRow)
                Else
                    detailRow.Delete()
                End If
            End If
            ' Secondary block: it repeats the buyer, seller and profit or loss pattern, using
            ' Buyer2_Credit as the buyer debit and Seller2_Debit as the seller credit. The test
            ' needs a positive amount, so a pair that is zero or negative on both sides writes
            ' nothing.
            If Seller2_Debit > 0 OrElse Buyer2_Credit > 0 Then
                ' Secondary buyer line, with the same account, cost-center and project rules as
                ' the primary buyer line.
                detailRow = accDocItemDatatable.NewAccDocItemRow
                detailRow.TotalID = .BuyerTotalID
                detailRow.ControlID = .BuyerControlID
                detailRow.DetailID1 = .BuyerDetailID1
                detailRow.DetailID2 = .BuyerDetailID2
                detailRow.Credit = 0
                detailRow.Debit = Buyer2_Credit
                detailRow.Description = GenerateDocDescription(OrderRow, DocDescType.Bharg2)
                detailRow.RelationID = OrderRow.DocItemRelationID

                detailRow.HeaderID = 0
                detailRow.ShowOrder = 0
                detailRow.UpdateDate = Now
                detailRow.Updater = 0
                If (AppConfig.Company.SellFactor.CCBuyerDoc <> 2) Then
                    If AppConfig.Company.SellFactor.CreateCostCenter Then
                        detailRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                    Else
                        detailRow.CostCenter = .BuyerCostCenter
                    End If
                Else
                    detailRow.CostCenter = 0
                End If
                If AppConfig.Company.SellFactor.PrjBuyerDoc <> 2 Then
                    detailRow.Project = .BuyerProject
                Else
                    detailRow.Project = 0
                End If

                detailRow.RelationTable = 1
                accDocItemDatatable.AddAccDocItemRow(detailRow)

                ' Secondary seller line, with the cost center derived from BuyType and BuyTime as
                ' on the primary seller line.
                detailRow = accDocItemDatatable.NewAccDocItemRow
                detailRow.TotalID = .SellerTotalID
                detailRow.ControlID = .SellerControlID
                detailRow.DetailID1 = .SellerDetailID1
                detailRow.DetailID2 = .SellerDetailID2
                detailRow.Credit = Seller2_Debit
                detailRow.Debit = 0
                detailRow.Description = GenerateDocDescription(OrderRow, DocDescType.Bharg1)
                detailRow.RelationID = OrderRow.DocItemRelationID

                detailRow.HeaderID = 0
                detailRow.ShowOrder = 0
                detailRow.UpdateDate = Now
                detailRow.Updater = 0
                If (AppConfig.Company.SellFactor.CCSellerDoc <> 2) Then
                    If AppConfig.Company.SellFactor.CreateCostCenter Then
                        detailRow.CostCenter = FindCostCenter(OrderRow.BuyType, OrderRow.BuyTime)
                    Else
                        detailRow.CostCenter = .SellerCostCenter
                    End If
                Else
                    detailRow.CostCenter = 0
                End If
                If AppConfig.Company.SellFactor.PrjSellerDoc <> 2 Then
                    detailRow.Project = .SellerProject
                Else
                    detailRow.Project = 0
                End If

                detailRow.RelationTable = 1
                accDocItemDatatable.AddAccDocItemRow(detailRow)
                ' Balances the secondary pair exactly like the primary one. It selects the account
                ' pair from ProfitType and credits profit or debits loss by the difference.
                If Buyer2_Credit <> Seller2_Debit Then
                    detailRow = accDocItemDatatable.NewAccDocItemRow

                    detailRow.HeaderID = 0
                    detailRow.ShowOrder = 0
                    detailRow.UpdateDate = Now
                    detailRow.Updater = 0

                    detailRow.RelationID = OrderRow.DocItemRelationID
                    Dim ProfitAccount As AccConfigurationValues.Account = AppConfig.Global.ProfitAccount
                    Dim LossAccount As AccConfigurationValues.Account = AppConfig.Global.LossAccount

                    Select Case .ProfitType
                        Case 0
                            ProfitAccount = AppConfig.Global.ProfitAccount
                            LossAccount = AppConfig.Global.LossAccount
                        Case 1
                            ProfitAccount = AppConfig.Global.ProfitAccount2
                            LossAccount = AppConfig.Global.LossAccount2
                        Case 2
                            ProfitAccount = AppConfig.Global.ProfitAccount3
                            LossAccount = AppConfig.Global.LossAccount3
                    End Select

                    ' The cost center and project of this line follow the profit or loss
                    ' convention, where the value 1 clears them.
                    If (AppConfig.Company.SellFactor.CCBuyerDoc <> 1) Then
                        If AppConfig.Company.SellFactor.CreateCostCenter Then
                            detailRow.CostCenter = FindCostCenter(OrderRow.SellType, OrderRow.SellTime)
                        Else
                            detailRow.CostCenter = .BuyerCostCenter
                        End If
                    Else
                        detailRow.CostCenter = 0
                    End If
                    If AppConfig.Company.SellFactor.PrjBuyerDoc <> 1 Then
                        detailRow.Project = .BuyerProject
                    Else
                        detailRow.Project = 0
                    End If

                    detailRow.RelationID = OrderRow.DocItemRelationID
                    detailRow.RelationTable = 1
                    ' Example: a secondary buyer amount of 300 against a seller amount of 250
                    ' credits 50 to the selected profit account.
                    If Buyer2_Credit > Seller2_Debit Then
                        detailRow.TotalID = ProfitAccount.TotalID
                        detailRow.ControlID = ProfitAccount.ControlID
                        detailRow.DetailID1 = ProfitAccount.DetailID1
                        detailRow.DetailID2 = ProfitAccount.DetailID2
                        detailRow.Credit = Buyer2_Credit - Seller2_Debit
                        detailRow.Debit = 0
                        detailRow.Description = GenerateDocDescription(OrderRow, DocDescType.Sood)
                        accDocItemDatatable.AddAccDocItemRow(detailRow)
                    ElseIf (Buyer2_Credit < Seller2_Debit) Then
                        detailRow.TotalID = LossAccount.TotalID
                        detailRow.ControlID = LossAccount.ControlID
                        detailRow.DetailID1 = LossAccount.DetailID1
                        detailRow.DetailID2 = LossAccount.DetailID2
                        detailRow.Credit = 0
                        detailRow.Debit = Seller2_Debit - Buyer2_Credit
                        detailRow.Description = GenerateDocDescription(OrderRow, DocDescType.Zian)
                        accDocItemDatatable.AddAccDocItemRow(detailRow)
                    Else
                        detailRow.Delete()
                    End If
                End If
            End If
        End With
        ' Returns the table through the function name. It holds between two and six rows,
        ' depending on which differences were nonzero and whether the secondary block ran.
        Generate3Article = accDocItemDatatable
    End Function

End Class
