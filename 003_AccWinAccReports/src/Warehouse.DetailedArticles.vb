' Turns warehouse documents into accounting journal rows: one detail line's goods value, a
' document's discount, and a document's freight and other costs. Each method fills a new
' AccDocItemDataTable and returns it. Each pair has a debit and a credit row of equal amount,
' except GenerateHamlArticle2, which writes one debit per qualifying detail line against a single
' credit. Each row's four account IDs come from the warehouse type, the AppConfig.Warehouse
' settings, the warehouse's fixed-in account, and the person or order IDs on the rows. The methods
' keep no state of their own and do not call one another. They always write HeaderID and
' RelationID as 0 and take ShowOrder from the caller.
Option Strict Off
Option Explicit On

Imports AccWinData.dsDoc
Imports CrystalDecisions.CrystalReports.Engine
Imports AccWin.AccTools
Imports AccWin.AccTools.SharedData

Partial Public Class Warehouse
    Implements IDisposable

    ''' <summary>
    ''' Builds the two rows for one detail line, both worth tr.TotalPrice: a debit row first, then a
    ''' credit row. Incoming types debit the order account, or its Buy-corresponding account. They
    ''' credit the person, or the warehouse's fixed-in account for ResidKala. HavaleKala and
    ''' ForoshKala debit a Sell-corresponding, fixed out or person account. AmaniMaNazdDigaran
    ''' debits its order account, and the remaining types debit the person. Every non-incoming type
    ''' except AmaniMaNazdDigaran credits the order account. tr must have a parent warehouse row,
    ''' because person IDs, cost center and project are read from tr.AccWarehouseRow.
    ''' </summary>
    Public Function GenerateDetailedArticle(ByVal tr As AccWinData.dsDoc.AccWarehouseDetailsRow, ByVal Type As AccWin.AccTools.AccTypes.WarehouseType, ByVal ShowOrder As Integer) As AccWinData.dsDoc.AccDocItemDataTable
        Dim tblDocs As New AccWinData.dsDoc.AccDocItemDataTable
        ' The description is built once and written to both rows, so the pair carries the same
        ' text.
        Dim DetailDesc As String = GenerateDocDescription(tr, Type)
        Dim DocItemRow As AccWinData.dsDoc.AccDocItemRow = tblDocs.NewAccDocItemRow
        ' Chooses the debit account. The incoming list here is the same as the one in the credit
        ' Select below, so a type falls into the same family for both rows.
        Select Case Type
            ' AmaniMaNazdDigaran is not in this list, unlike in the discount and freight
            ' methods. Its goods lines therefore take the Case Else path and are debited from
            ' the order account.
            Case AccWin.AccTools.AccTypes.WarehouseType.ResidKala, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzForoshKala, AccWin.AccTools.AccTypes.WarehouseType.ResidTolidKala, AccWin.AccTools.AccTypes.WarehouseType.EntghalBeAnbar, AccWin.AccTools.AccTypes.WarehouseType.ResidAmaniKala, AccWin.AccTools.AccTypes.WarehouseType.FirstMojodi, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzMasraf, AccWin.AccTools.AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran 'Order In
                ' Looks up the account row for the detail's four order IDs; the result can be
                ' Nothing, which is handled below.
                Dim OrderAccount As AccWinData.dsAccounts.AccListRow = AccWin.AccTools.SharedData.FindAccListRow(tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2, True, False)
                ' With UseTotalBuyForDoc on, the lookup above is replaced outright by the
                ' Buy-corresponding account of the same order IDs.
                If AccWin.AccTools.SharedData.AppConfig.Warehouse.UseTotalBuyForDoc = True Then
                    OrderAccount = AccTools.Common.GetCorespondAcc(Common.AccountType.Buy, tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2)
                End If
                ' When no account row is found, the raw order IDs are written as they are.
                ' Otherwise the IDs come from the found row, which can differ from the inputs when
                ' the Buy-corresponding account was used.
                If OrderAccount Is Nothing Then
                    DocItemRow.TotalID = tr.OrderTotalID
                    DocItemRow.ControlID = tr.OrderControlID
                    DocItemRow.DetailID1 = tr.OrderDetailID1
                    DocItemRow.DetailID2 = tr.OrderDetailID2
                Else
                    DocItemRow.TotalID = OrderAccount.TotalID
                    DocItemRow.ControlID = OrderAccount.ControlID
                    DocItemRow.DetailID1 = OrderAccount.DetailID1
                    DocItemRow.DetailID2 = OrderAccount.DetailID2
                End If
            Case Else
                ' HavaleKala and ForoshKala take a three-step choice; every other non-incoming
                ' type drops to the lookup branch further down.
                If Type = AccWin.AccTools.AccTypes.WarehouseType.HavaleKala OrElse Type = AccWin.AccTools.AccTypes.WarehouseType.ForoshKala Then
                    ' The Sell-corresponding account is used only when UseTotalFinalForDoc is on
                    ' and TotalAccountFinal has a positive TotalID. If either test fails, the
                    ' fixed out account or the person is used instead.
                    If AppConfig.Warehouse.UseTotalFinalForDoc = True AndAlso AppConfig.Warehouse.TotalAccountFinal.TotalID > 0 Then
                        Dim SellAccount As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2, True, False)
                        ' The Sell-corresponding account of the order IDs decides the debit; a
                        ' Nothing result writes the raw order IDs instead.
                        SellAccount = Common.GetCorespondAcc(Common.AccountType.Sell, tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2)
                        If SellAccount Is Nothing Then
                            DocItemRow.TotalID = tr.OrderTotalID
                            DocItemRow.ControlID = tr.OrderControlID
                            DocItemRow.DetailID1 = tr.OrderDetailID1
                            DocItemRow.DetailID2 = tr.OrderDetailID2
                        Else
                            DocItemRow.TotalID = SellAccount.TotalID
                            DocItemRow.ControlID = SellAccount.ControlID
                            DocItemRow.DetailID1 = SellAccount.DetailID1
                            DocItemRow.DetailID2 = SellAccount.DetailID2
                        End If
                    Else
                        ' A nonzero FixedOutAccount.TotalID counts as a configured fixed out
                        ' account, and all four of its IDs are copied together.
                        If AppConfig.Warehouse.FixedOutAccount.TotalID <> 0 Then
                            DocItemRow.TotalID = AppConfig.Warehouse.FixedOutAccount.TotalID
                            DocItemRow.ControlID = AppConfig.Warehouse.FixedOutAccount.ControlID
                            DocItemRow.DetailID1 = AppConfig.Warehouse.FixedOutAccount.DetailID1
                            DocItemRow.DetailID2 = AppConfig.Warehouse.FixedOutAccount.DetailID2
                        Else
                            ' With no fixed out account configured, the debit goes to the
                            ' warehouse header's person.
                            DocItemRow.TotalID = tr.AccWarehouseRow.PersonTotalID
                            DocItemRow.ControlID = tr.AccWarehouseRow.PersonControlID
                            DocItemRow.DetailID1 = tr.AccWarehouseRow.PersonDetailID1
                            DocItemRow.DetailID2 = tr.AccWarehouseRow.PersonDetailID2
                        End If
                    End If
                Else
                    Dim DebitAccount As AccWinData.dsAccounts.AccListRow
                    ' For AmaniMaNazdDigaran the debit comes from the item's order
                    ' account; every other remaining type uses the person account. Either way,
                    ' a failed lookup falls back to the person IDs.
                    If Type = AccWin.AccTools.AccTypes.WarehouseType.AmaniMaNazdDigaran Then
                        DebitAccount = SharedData.FindAccListRow(tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2, True, False)
                    Else
                        DebitAccount = SharedData.FindAccListRow(tr.AccWarehouseRow.PersonTotalID, tr.AccWarehouseRow.PersonControlID, tr.AccWarehouseRow.PersonDetailID1, tr.AccWarehouseRow.PersonDetailID2, True, False)
                    End If
                    ' Parsed as (DebitAccount Is Nothing) = False, so this branch runs when the
                    ' lookup found a row.
                    If DebitAccount Is Nothing = False Then
                        DocItemRow.TotalID = DebitAccount.TotalID
                        DocItemRow.ControlID = DebitAccount.ControlID
                        DocItemRow.DetailID1 = DebitAccount.DetailID1
                        DocItemRow.DetailID2 = DebitAccount.DetailID2
                    Else
                        DocItemRow.TotalID = tr.AccWarehouseRow.PersonTotalID
                        DocItemRow.ControlID = tr.AccWarehouseRow.PersonControlID
                        DocItemRow.DetailID1 = tr.AccWarehouseRow.PersonDetailID1
                        DocItemRow.DetailID2 = tr.AccWarehouseRow.PersonDetailID2
                    End If
                End If
        End Select

        DocItemRow.Credit = 0
        DocItemRow.Debit = tr.TotalPrice
        DocItemRow.Description = DetailDesc
        DocItemRow.RelationID = 0
        DocItemRow.HeaderID = 0
        ' The debit row takes ShowOrder as passed. ShowOrder is then raised by 1 and the credit
        ' row adds 1 more, so with ShowOrder 5 the rows get 5 and 7. ShowOrder is ByVal, so the
        ' caller's variable keeps its value.
        DocItemRow.ShowOrder = ShowOrder
        ShowOrder += 1
        DocItemRow.UpdateDate = Now
        DocItemRow.Updater = 0
        ' Cost center and project come from the parent warehouse row, not from the detail.
        DocItemRow.CostCenter = tr.AccWarehouseRow.CostCenter
        DocItemRow.Project = tr.AccWarehouseRow.Project

        ' NewAccDocItemRow only creates a detached row; adding it here places it in the returned
        ' table.
        tblDocs.AddAccDocItemRow(DocItemRow)


        DocItemRow = tblDocs.NewAccDocItemRow
        Select Case Type
            Case AccWin.AccTools.AccTypes.WarehouseType.ResidKala, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzForoshKala, AccWin.AccTools.AccTypes.WarehouseType.ResidTolidKala, AccWin.AccTools.AccTypes.WarehouseType.EntghalBeAnbar, AccWin.AccTools.AccTypes.WarehouseType.ResidAmaniKala, AccWin.AccTools.AccTypes.WarehouseType.FirstMojodi, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzMasraf, AccWin.AccTools.AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran 'Order In
                ' The warehouse's fixed-in account is fetched for every incoming type but used
                ' only for ResidKala.
                Dim FixedAccount As AccTools.AccConfigurationValues.Account = AccWin.AccTools.AccConfigurationValues.GetFixedInAccount(CInt(tr.AccWarehouseRow.WarehouseID))
                ' Not applies to the whole comparison, so the test reads as TotalID <> 0 and the
                ' type being ResidKala. For example, a ResidKala line in a warehouse whose
                ' fixed-in TotalID is 0 credits the person.
                If Not FixedAccount.TotalID = 0 AndAlso Type = AccWin.AccTools.AccTypes.WarehouseType.ResidKala Then
                    DocItemRow.TotalID = FixedAccount.TotalID
                    DocItemRow.ControlID = FixedAccount.ControlID
                    DocItemRow.DetailID1 = FixedAccount.DetailID1
                    DocItemRow.DetailID2 = FixedAccount.DetailID2
                Else
                    DocItemRow.TotalID = tr.AccWarehouseRow.PersonTotalID
                    DocItemRow.ControlID = tr.AccWarehouseRow.PersonControlID
                    DocItemRow.DetailID1 = tr.AccWarehouseRow.PersonDetailID1
                    DocItemRow.DetailID2 = tr.AccWarehouseRow.PersonDetailID2
                End If
            Case Else
                ' Looked up for every remaining type. It is used as found only by types other than
                ' AmaniMaNazdDigaran; that type replaces it in the branch below.
                Dim OrderAccount As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2, True, False)
                ' For AmaniMaNazdDigaran the credit follows the same order as the
                ' HavaleKala and ForoshKala debit: Sale-corresponding account, else
                ' FixedOutAccount, else person.
                If Type = AccWin.AccTools.AccTypes.WarehouseType.AmaniMaNazdDigaran Then
                    If AppConfig.Warehouse.UseTotalFinalForDoc = True AndAlso AppConfig.Warehouse.TotalAccountFinal.TotalID > 0 Then
                        OrderAccount = SharedData.FindAccListRow(tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2, True, False)
                        OrderAccount = Common.GetCorespondAcc(Common.AccountType.Sell, tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2)
                        If OrderAccount Is Nothing Then
                            DocItemRow.TotalID = tr.OrderTotalID
                            DocItemRow.ControlID = tr.OrderControlID
                            DocItemRow.DetailID1 = tr.OrderDetailID1
                            DocItemRow.DetailID2 = tr.OrderDetailID2
                        Else
                            DocItemRow.TotalID = OrderAccount.TotalID
                            DocItemRow.ControlID = OrderAccount.ControlID
                            DocItemRow.DetailID1 = OrderAccount.DetailID1
                            DocItemRow.DetailID2 = OrderAccount.DetailID2
                        End If
                    Else
                        If AppConfig.Warehouse.FixedOutAccount.TotalID <> 0 Then
                            DocItemRow.TotalID = AppConfig.Warehouse.FixedOutAccount.TotalID
                            DocItemRow.ControlID = AppConfig.Warehouse.FixedOutAccount.ControlID
                            DocItemRow.DetailID1 = AppConfig.Warehouse.FixedOutAccount.DetailID1
                            DocItemRow.DetailID2 = AppConfig.Warehouse.FixedOutAccount.DetailID2
                        Else
                            DocItemRow.TotalID = tr.AccWarehouseRow.PersonTotalID
                            DocItemRow.ControlID = tr.AccWarehouseRow.PersonControlID
                            DocItemRow.DetailID1 = tr.AccWarehouseRow.PersonDetailID1
                            DocItemRow.DetailID2 = tr.AccWarehouseRow.PersonDetailID2
                        End If
                    End If
                Else
                    ' As on the debit side, a failed lookup writes the raw order IDs.
                    If OrderAccount Is Nothing Then
                        DocItemRow.TotalID = tr.OrderTotalID
                        DocItemRow.ControlID = tr.OrderControlID
                        DocItemRow.DetailID1 = tr.OrderDetailID1
                        DocItemRow.DetailID2 = tr.OrderDetailID2
                    Else
                        DocItemRow.TotalID = OrderAccount.TotalID
                        DocItemRow.ControlID = OrderAccount.ControlID
                        DocItemRow.DetailID1 = OrderAccount.DetailID1
                        DocItemRow.DetailID2 = OrderAccount.DetailID2
                    End If
                End If
        End Select
        ' The credit equals the debit above, so the pair balances.
        DocItemRow.Credit = tr.TotalPrice
        DocItemRow.Debit = 0
        DocItemRow.Description = DetailDesc
        DocItemRow.RelationID = 0
        DocItemRow.HeaderID = 0
        ' ShowOrder was already raised by 1 after the debit row, so this row gets the passed value
        ' plus 2.
        DocItemRow.ShowOrder = ShowOrder + 1
        DocItemRow.UpdateDate = Now
        DocItemRow.Updater = 0
        DocItemRow.CostCenter = tr.AccWarehouseRow.CostCenter
        DocItemRow.Project = tr.AccWarehouseRow.Project

        tblDocs.AddAccDocItemRow(DocItemRow)

        ' The returned table holds exactly two rows, debit first.
        Return tblDocs
    End Function
    ''' <summary>
    ''' Builds the discount pair for Row.Takhfif. Incoming types, here including
    ''' AmaniMaNazdDigaran, debit the fixed-in or person account and credit
    ''' TakhfifAccount. Outgoing types debit TakhfifAccount and credit the fixed out or person
    ''' account.
    ''' </summary>
    Public Function GenerateTakhfifArticle(ByVal Row As AccWinData.dsDoc.AccWarehouseRow, ByVal Type As AccWin.AccTools.AccTypes.WarehouseType, ByVal ShowOrder As Integer) As AccWinData.dsDoc.AccDocItemDataTable
        ' Each call returns a new table holding a debit row and then a credit row, both worth
        ' Row.Takhfif.
        Dim tblDocs As New AccWinData.dsDoc.AccDocItemDataTable
        ' A fixed Persian phrase is passed as the third argument, and the resulting description is
        ' written to both rows.
        Dim WareDesc As String = GenerateDocDescription(Row, Type, "بابت تخفیف ")

        Dim DocItemRow As AccWinData.dsDoc.AccDocItemRow = tblDocs.NewAccDocItemRow
        Select Case Type
            Case AccWin.AccTools.AccTypes.WarehouseType.ResidKala, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzForoshKala, AccWin.AccTools.AccTypes.WarehouseType.ResidTolidKala, AccWin.AccTools.AccTypes.WarehouseType.EntghalBeAnbar, AccWin.AccTools.AccTypes.WarehouseType.ResidAmaniKala, AccWin.AccTools.AccTypes.WarehouseType.AmaniMaNazdDigaran, AccWin.AccTools.AccTypes.WarehouseType.FirstMojodi, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzMasraf, AccWin.AccTools.AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran 'Order In
                ' A ResidKala with a nonzero fixed-in TotalID debits that account. Other incoming
                ' types, and ResidKala without a fixed-in account, debit the person.
                Dim FixedAccount As AccTools.AccConfigurationValues.Account = AccTools.AccConfigurationValues.GetFixedInAccount(CInt(Row.WarehouseID))
                If Not FixedAccount.TotalID = 0 AndAlso Type = AccWin.AccTools.AccTypes.WarehouseType.ResidKala Then
                    DocItemRow.TotalID = FixedAccount.TotalID
                    DocItemRow.ControlID = FixedAccount.ControlID
                    DocItemRow.DetailID1 = FixedAccount.DetailID1
                    DocItemRow.DetailID2 = FixedAccount.DetailID2
                Else
                    DocItemRow.TotalID = Row.PersonTotalID
                    DocItemRow.ControlID = Row.PersonControlID
                    DocItemRow.DetailID1 = Row.PersonDetailID1
                    DocItemRow.DetailID2 = Row.PersonDetailID2
                End If
            Case Else
                ' The four TakhfifAccount IDs are copied from configuration as stored.
                DocItemRow.TotalID = AppConfig.Warehouse.TakhfifAccount.TotalID
                DocItemRow.ControlID = AppConfig.Warehouse.TakhfifAccount.ControlID
                DocItemRow.DetailID1 = AppConfig.Warehouse.TakhfifAccount.DetailID1
                DocItemRow.DetailID2 = AppConfig.Warehouse.TakhfifAccount.DetailID2

        End Select
        DocItemRow.Credit = 0
        ' Takhfif is the amount on both rows with no test on its size, so a value of 0 still
        ' produces a zero-amount pair.
        DocItemRow.Debit = Row.Takhfif
        DocItemRow.Description = WareDesc
        DocItemRow.RelationID = 0
        DocItemRow.HeaderID = 0
        ' Numbered the same way as the goods rows: with ShowOrder 3 the debit gets 3 and the
        ' credit gets 5.
        DocItemRow.ShowOrder = ShowOrder
        ShowOrder += 1
        DocItemRow.UpdateDate = Now
        DocItemRow.Updater = 0
        DocItemRow.CostCenter = Row.CostCenter
        DocItemRow.Project = Row.Project

        tblDocs.AddAccDocItemRow(DocItemRow)


        DocItemRow = tblDocs.NewAccDocItemRow
        Select Case Type
            Case AccWin.AccTools.AccTypes.WarehouseType.ResidKala, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzForoshKala, AccWin.AccTools.AccTypes.WarehouseType.ResidTolidKala, AccWin.AccTools.AccTypes.WarehouseType.EntghalBeAnbar, AccWin.AccTools.AccTypes.WarehouseType.ResidAmaniKala, AccWin.AccTools.AccTypes.WarehouseType.AmaniMaNazdDigaran, AccWin.AccTools.AccTypes.WarehouseType.FirstMojodi, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzMasraf, AccWin.AccTools.AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran 'Order In
                DocItemRow.TotalID = AppConfig.Warehouse.TakhfifAccount.TotalID
                DocItemRow.ControlID = AppConfig.Warehouse.TakhfifAccount.ControlID
                DocItemRow.DetailID1 = AppConfig.Warehouse.TakhfifAccount.DetailID1
                DocItemRow.DetailID2 = AppConfig.Warehouse.TakhfifAccount.DetailID2

            Case Else
                ' Only HavaleKala uses FixedOutAccount here; ForoshKala and other outgoing
                ' types credit the person.
                If Type = AccWin.AccTools.AccTypes.WarehouseType.HavaleKala AndAlso
                        AppConfig.Warehouse.FixedOutAccount.TotalID <> 0 Then
                    DocItemRow.TotalID = AppConfig.Warehouse.FixedOutAccount.TotalID
                    DocItemRow.ControlID = AppConfig.Warehouse.FixedOutAccount.ControlID
                    DocItemRow.DetailID1 = AppConfig.Warehouse.FixedOutAccount.DetailID1
                    DocItemRow.DetailID2 = AppConfig.Warehouse.FixedOutAccount.DetailID2
                Else
                    DocItemRow.TotalID = Row.PersonTotalID
                    DocItemRow.ControlID = Row.PersonControlID
                    DocItemRow.DetailID1 = Row.PersonDetailID1
                    DocItemRow.DetailID2 = Row.PersonDetailID2
                End If
        End Select
        DocItemRow.Credit = Row.Takhfif
        DocItemRow.Debit = 0
        DocItemRow.Description = WareDesc
        DocItemRow.RelationID = 0
        DocItemRow.HeaderID = 0
        ' ShowOrder was raised after the debit row, so this row gets the passed value plus 2.
        DocItemRow.ShowOrder = ShowOrder + 1
        DocItemRow.UpdateDate = Now
        DocItemRow.Updater = 0
        DocItemRow.CostCenter = Row.CostCenter
        DocItemRow.Project = Row.Project

        tblDocs.AddAccDocItemRow(DocItemRow)

        Return tblDocs
    End Function
    ''' <summary>
    ''' Builds the freight and other-costs pair for a whole warehouse document, both rows worth
    ''' Row.HamlAndOther. The credit row comes first and the debit row second. The low three bits of
    ''' Row.Flags steer the choice of account: 4 forces the credit to the person, and 2 forces the
    ''' debit to the person. HamlDocCredit and HamlDocDebit IDs stored on the row override the
    ''' computed account of their side when their TotalID is set and positive.
    ''' </summary>
    Public Function GenerateHamlArticle(ByVal Row As AccWinData.dsDoc.AccWarehouseRow, ByVal Type As AccWin.AccTools.AccTypes.WarehouseType, ByVal ShowOrder As Integer) As AccWinData.dsDoc.AccDocItemDataTable
        Dim tblDocs As New AccWinData.dsDoc.AccDocItemDataTable
        ' Same description text is used for both rows.
        Dim WareDesc As String = GenerateDocDescription(Row, Type, "بابت حمل و سایر هزینه‌ها ")

        Dim DocItemRow As AccWinData.dsDoc.AccDocItemRow = tblDocs.NewAccDocItemRow
        ' And 7 keeps the low three bits. Flags 12 gives 4 and sends the credit to the person for
        ' any type, while Flags 13 gives 5 and falls into the type-based choice.
        If (Row.Flags And 7) = 4 Then
            DocItemRow.TotalID = Row.PersonTotalID
            DocItemRow.ControlID = Row.PersonControlID
            DocItemRow.DetailID1 = Row.PersonDetailID1
            DocItemRow.DetailID2 = Row.PersonDetailID2
        Else
            Select Case Type
                ' For incoming types the credit side carries the variable account and the debit
                ' side gets HamlAccount; outgoing types reverse this.
                Case AccWin.AccTools.AccTypes.WarehouseType.ResidKala, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzForoshKala, AccWin.AccTools.AccTypes.WarehouseType.ResidTolidKala, AccWin.AccTools.AccTypes.WarehouseType.EntghalBeAnbar, AccWin.AccTools.AccTypes.WarehouseType.ResidAmaniKala, AccWin.AccTools.AccTypes.WarehouseType.AmaniMaNazdDigaran, AccWin.AccTools.AccTypes.WarehouseType.FirstMojodi, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzMasraf, AccWin.AccTools.AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran 'Order In
                    Dim FixedAccount As AccTools.AccConfigurationValues.Account = AccTools.AccConfigurationValues.GetFixedInAccount(CInt(Row.WarehouseID))
                    ' ResidKala with a configured fixed-in account takes it whatever the low bits
                    ' are, since the value 4 was already handled above.
                    If Not FixedAccount.TotalID = 0 AndAlso Type = AccWin.AccTools.AccTypes.WarehouseType.ResidKala Then
                        DocItemRow.TotalID = FixedAccount.TotalID
                        DocItemRow.ControlID = FixedAccount.ControlID
                        DocItemRow.DetailID1 = FixedAccount.DetailID1
                        DocItemRow.DetailID2 = FixedAccount.DetailID2
                    Else
                        ' Reached when the type is not ResidKala or the warehouse has no
                        ' fixed-in account. A low-bits value of 0, or no fixed-in account, uses
                        ' the person; any other value except 4 uses FixedAccount for this warehouse.
                        If (Row.Flags And 7) = 0 OrElse FixedAccount.TotalID = 0 Then
                            DocItemRow.TotalID = Row.PersonTotalID
                            DocItemRow.ControlID = Row.PersonControlID
                            DocItemRow.DetailID1 = Row.PersonDetailID1
                            DocItemRow.DetailID2 = Row.PersonDetailID2
                        Else
                            ' Reached only when the low bits are neither 0 nor 4 and the fixed-in
                            ' TotalID is nonzero, for example a non-ResidKala incoming type with
                            ' bits 2.
                            DocItemRow.TotalID = FixedAccount.TotalID
                            DocItemRow.ControlID = FixedAccount.ControlID
                            DocItemRow.DetailID1 = FixedAccount.DetailID1
                            DocItemRow.DetailID2 = FixedAccount.DetailID2

                        End If
                    End If
                Case Else
                    ' Outgoing types credit the configured HamlAccount.
                    DocItemRow.TotalID = AppConfig.Warehouse.HamlAccount.TotalID
                    DocItemRow.ControlID = AppConfig.Warehouse.HamlAccount.ControlID
                    DocItemRow.DetailID1 = AppConfig.Warehouse.HamlAccount.DetailID1
                    DocItemRow.DetailID2 = AppConfig.Warehouse.HamlAccount.DetailID2
            End Select
        End If
        ' An explicit credit account stored on the warehouse row wins over every choice above, but
        ' only when its TotalID is non-null and positive; all four HamlDocCredit IDs are then
        ' copied.
        If Not Row.IsHamlDocCreditTotalIDNull AndAlso Row.HamlDocCreditTotalID > 0 Then
            DocItemRow.TotalID = Row.HamlDocCreditTotalID
            DocItemRow.ControlID = Row.HamlDocCreditControlID
            DocItemRow.DetailID1 = Row.HamlDocCreditDetailID1
            DocItemRow.DetailID2 = Row.HamlDocCreditDetailID2
        End If
        ' The credit row carries HamlAndOther and is numbered with ShowOrder as passed.
        DocItemRow.Credit = Row.HamlAndOther
        DocItemRow.Debit = 0
        DocItemRow.Description = WareDesc
        DocItemRow.RelationID = 0
        DocItemRow.HeaderID = 0
        DocItemRow.ShowOrder = ShowOrder
        ShowOrder += 1
        DocItemRow.UpdateDate = Now
        DocItemRow.Updater = 0
        DocItemRow.CostCenter = Row.CostCenter
        DocItemRow.Project = Row.Project

        tblDocs.AddAccDocItemRow(DocItemRow)


        DocItemRow = tblDocs.NewAccDocItemRow
        ' Mirrors the credit side: bits equal to 2 send the debit to the person for any type, for
        ' example Flags 10.
        If (Row.Flags And 7) = 2 Then
            DocItemRow.TotalID = Row.PersonTotalID
            DocItemRow.ControlID = Row.PersonControlID
            DocItemRow.DetailID1 = Row.PersonDetailID1
            DocItemRow.DetailID2 = Row.PersonDetailID2
        Else
            Select Case Type
                Case AccWin.AccTools.AccTypes.WarehouseType.ResidKala, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzForoshKala, AccWin.AccTools.AccTypes.WarehouseType.ResidTolidKala, AccWin.AccTools.AccTypes.WarehouseType.EntghalBeAnbar, AccWin.AccTools.AccTypes.WarehouseType.ResidAmaniKala, AccWin.AccTools.AccTypes.WarehouseType.AmaniMaNazdDigaran, AccWin.AccTools.AccTypes.WarehouseType.FirstMojodi, AccWin.AccTools.AccTypes.WarehouseType.BargashtAzMasraf, AccWin.AccTools.AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran 'Order In
                    ' Incoming types debit HamlAccount.
                    DocItemRow.TotalID = AppConfig.Warehouse.HamlAccount.TotalID
                    DocItemRow.ControlID = AppConfig.Warehouse.HamlAccount.ControlID
                    DocItemRow.DetailID1 = AppConfig.Warehouse.HamlAccount.DetailID1
                    DocItemRow.DetailID2 = AppConfig.Warehouse.HamlAccount.DetailID2

                Case Else
                    ' HavaleKala with a configured fixed out account debits it whatever the low
                    ' bits are, since the value 2 was already handled above.
                    If Type = AccWin.AccTools.AccTypes.WarehouseType.HavaleKala AndAlso
                            AppConfig.Warehouse.FixedOutAccount.TotalID <> 0 Then
                        DocItemRow.TotalID = AppConfig.Warehouse.FixedOutAccount.TotalID
                        DocItemRow.ControlID = AppConfig.Warehouse.FixedOutAccount.ControlID
                        DocItemRow.DetailID1 = AppConfig.Warehouse.FixedOutAccount.DetailID1
                        DocItemRow.DetailID2 = AppConfig.Warehouse.FixedOutAccount.DetailID2
                    Else
                        ' A low-bits value of 0, or no configured FixedOutAccount, uses the
                        ' person; any other value except 2 uses FixedOutAccount as configured.
                        If (Row.Flags And 7) = 0 OrElse AppConfig.Warehouse.FixedOutAccount.TotalID = 0 Then
                            ' Low bits of 0, or no fixed out account, debit the person. A
                            ' HavaleKala that reaches this point always has
                            ' FixedOutAccount.TotalID 0, so it lands here too.
                            DocItemRow.TotalID = Row.PersonTotalID
                            DocItemRow.ControlID = Row.PersonControlID
                            DocItemRow.DetailID1 = Row.PersonDetailID1
                            DocItemRow.DetailID2 = Row.PersonDetailID2
                        Else
                            ' Outgoing types with bits 1, 3, 4, 5, 6 or 7 and a configured fixed
                            ' out account debit it.
                            DocItemRow.TotalID = AppConfig.Warehouse.FixedOutAccount.TotalID
                            DocItemRow.ControlID = AppConfig.Warehouse.FixedOutAccount.ControlID
                            DocItemRow.DetailID1 = AppConfig.Warehouse.FixedOutAccount.DetailID1
                            DocItemRow.DetailID2 = AppConfig.Warehouse.FixedOutAccount.DetailID2
                        End If
                    End If
            End Select
        End If
        ' A stored HamlDocDebit account overrides the debit choice in the same way as the credit
        ' override above.
        If Not Row.IsHamlDocDebitTotalIDNull AndAlso Row.HamlDocDebitTotalID > 0 Then
            DocItemRow.TotalID = Row.HamlDocDebitTotalID
            DocItemRow.ControlID = Row.HamlDocDebitControlID
            DocItemRow.DetailID1 = Row.HamlDocDebitDetailID1
            DocItemRow.DetailID2 = Row.HamlDocDebitDetailID2
        End If
        DocItemRow.Credit = 0
        ' The debit equals the credit row's amount, so the pair balances.
        DocItemRow.Debit = Row.HamlAndOther
        DocItemRow.Description = WareDesc
        DocItemRow.RelationID = 0
        DocItemRow.HeaderID = 0
        ' The credit row took ShowOrder and ShowOrder was then raised, so the debit gets the
        ' passed value plus 2; for example 8 and 10.
        DocItemRow.ShowOrder = ShowOrder + 1
        DocItemRow.UpdateDate = Now
        DocItemRow.Updater = 0
        DocItemRow.CostCenter = Row.CostCenter
        DocItemRow.Project = Row.Project

        tblDocs.AddAccDocItemRow(DocItemRow)

        Return tblDocs
    End Function
    ''' <summary>
    ''' Splits the freight debit across detail lines. It writes one debit row for each detail whose
    ''' Haml is positive, then a single credit row of Row.HamlAndOther to HamlAccount. Row.Flags is
    ''' not consulted. The rows balance only when HamlAndOther equals the sum of the positive detail
    ''' Haml values.
    ''' </summary>
    Public Function GenerateHamlArticle2(ByVal Row As AccWinData.dsDoc.AccWarehouseRow, ByVal Type As AccWin.AccTools.AccTypes.WarehouseType, ByVal ShowOrder As Integer) As AccWinData.dsDoc.AccDocItemDataTable
        Dim tblDocs As New AccWinData.dsDoc.AccDocItemDataTable
        Dim WareDesc As String = GenerateDocDescription(Row, Type, "بابت حمل و سایر هزینه‌ها ")

        Dim warehouseDetails() As AccWinData.dsDoc.AccWarehouseDetailsRow
        ' Gets the child detail rows of the warehouse row through the typed relation. An empty
        ' array yields a table holding only the credit row.
        warehouseDetails = Row.GetAccWarehouseDetailsRows()
        Dim DocItemRow As AccWinData.dsDoc.AccDocItemRow
        For Each warehouseDetail As AccWinData.dsDoc.AccWarehouseDetailsRow In warehouseDetails
            ' IsHamlNull is checked first because reading a null typed column raises an exception.
            ' Zero and negative Haml values add no row.
            If Not warehouseDetail.IsHamlNull AndAlso warehouseDetail.Haml > 0 Then
                DocItemRow = tblDocs.NewAccDocItemRow
                ' By default each debit goes to the detail's order account. HavaleKala uses
                ' the configured fixed out account instead when its TotalID is nonzero.
                If Type = AccWin.AccTools.AccTypes.WarehouseType.HavaleKala AndAlso
                    AppConfig.Warehouse.FixedOutAccount.TotalID <> 0 Then
                    DocItemRow.TotalID = AppConfig.Warehouse.FixedOutAccount.TotalID
                    DocItemRow.ControlID = AppConfig.Warehouse.FixedOutAccount.ControlID
                    DocItemRow.DetailID1 = AppConfig.Warehouse.FixedOutAccount.DetailID1
                    DocItemRow.DetailID2 = AppConfig.Warehouse.FixedOutAccount.DetailID2
                Else
                    ' The detail's order IDs are copied directly, with no account lookup.
                    DocItemRow.TotalID = warehouseDetail.OrderTotalID
                    DocItemRow.ControlID = warehouseDetail.OrderControlID
                    DocItemRow.DetailID1 = warehouseDetail.OrderDetailID1
                    DocItemRow.DetailID2 = warehouseDetail.OrderDetailID2
                End If

                ' A stored HamlDocDebit account on the header overrides every detail's debit. All
                ' debits then go to one account but stay as separate rows.
                If Not Row.IsHamlDocDebitTotalIDNull AndAlso Row.HamlDocDebitTotalID > 0 Then
                    DocItemRow.TotalID = Row.HamlDocDebitTotalID
                    DocItemRow.ControlID = Row.HamlDocDebitControlID
                    DocItemRow.DetailID1 = Row.HamlDocDebitDetailID1
                    DocItemRow.DetailID2 = Row.HamlDocDebitDetailID2
                End If

                DocItemRow.Credit = 0
                ' For example, details with Haml 30, null, 0 and 70 produce two debit rows of 30
                ' and 70.
                DocItemRow.Debit = warehouseDetail.Haml
                DocItemRow.Description = WareDesc
                DocItemRow.RelationID = 0
                DocItemRow.HeaderID = 0
                ' ShowOrder does not change inside the loop, so every debit row gets ShowOrder
                ' plus 1. With ShowOrder 4, each debit is numbered 5 and the credit below is 4.
                DocItemRow.ShowOrder = ShowOrder + 1
                DocItemRow.UpdateDate = Now
                DocItemRow.Updater = 0
                DocItemRow.CostCenter = Row.CostCenter
                DocItemRow.Project = Row.Project

                tblDocs.AddAccDocItemRow(DocItemRow)
            End If
        Next
        ' The single credit row is added after the loop, so it is the last row in the table even
        ' though its ShowOrder is the lowest.
        DocItemRow = tblDocs.NewAccDocItemRow
        DocItemRow.TotalID = AppConfig.Warehouse.HamlAccount.TotalID
        DocItemRow.ControlID = AppConfig.Warehouse.HamlAccount.ControlID
        DocItemRow.DetailID1 = AppConfig.Warehouse.HamlAccount.DetailID1
        DocItemRow.DetailID2 = AppConfig.Warehouse.HamlAccount.DetailID2


        ' A stored HamlDocCredit account replaces HamlAccount when its TotalID is non-null and
        ' positive.
        If Not Row.IsHamlDocCreditTotalIDNull AndAlso Row.HamlDocCreditTotalID > 0 Then
            DocItemRow.TotalID = Row.HamlDocCreditTotalID
            DocItemRow.ControlID = Row.HamlDocCreditControlID
            DocItemRow.DetailID1 = Row.HamlDocCreditDetailID1
            DocItemRow.DetailID2 = Row.HamlDocCreditDetailID2
        End If
        ' The credit uses the header total HamlAndOther, not the sum of the debits written above.
        ' With the example debits of 30 and 70, the rows balance only if HamlAndOther is 100.
        DocItemRow.Credit = Row.HamlAndOther
        DocItemRow.Debit = 0
        DocItemRow.Description = WareDesc
        DocItemRow.RelationID = 0
        DocItemRow.HeaderID = 0
        DocItemRow.ShowOrder = ShowOrder
        ShowOrder += 1
        DocItemRow.UpdateDate = Now
        DocItemRow.Updater = 0
        DocItemRow.CostCenter = Row.CostCenter
        DocItemRow.Project = Row.Project

        tblDocs.AddAccDocItemRow(DocItemRow)

        Return tblDocs
    End Function

End Class
