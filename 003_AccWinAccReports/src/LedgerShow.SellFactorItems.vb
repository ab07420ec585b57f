' Adds sell-factor (order) entries to the ledger view's in-memory AccDocumentGoods table and
' handles one form key event. CreateSellfactorItems runs four grouped queries against
' ViwAccSellFactorTrucks through the shared SharedData.daSellFactor adapter, borrowing its
' CommandText and restoring it after each fill. The four passes cover two SellFactorFilter
' variants crossed with the ControlA and ControlB flags. Each returned group becomes one goods row
' carrying a generated description, the amount still owed on the quantity not yet carried by
' trucks, and a background colour chosen from the sell or buy type. The key handler swallows a
' single key press whenever BypassKey is set.
Imports Telerik.WinControls.UI
Imports AccWin.AccTools
Imports AccWin.AccData
Imports Microsoft.VisualBasic.CompilerServices
Imports AccWinData
Imports FenletorTools
Imports FenletorLib
Imports System.Data.SqlClient
Imports AccWinData.dsActions
Imports AccWin.AccReports.AccReport

Partial Public Class LedgerShow
    Inherits BaseFormRad
#Region " CreateSellfactorItems "
    ''' <summary>
    ''' Fills dsMain.AccDocumentGoods with one row per grouped sell-factor order. It reuses one
    ''' DataTable across four passes and clears it between them. Rows are only appended to dsMain;
    ''' nothing already in AccDocumentGoods is removed here.
    ''' </summary>
    Private Sub CreateSellfactorItems()
        ' The routine does nothing unless a ledger form is attached, the show-sell-factor box is
        ' ticked, the user has sell-factor access and SellFactorFilter(True, False) yields a
        ' condition. Only the True variant is tested here, even though later passes also use
        ' SellFactorFilter(False, False).
        If _LedgerForm Is Nothing OrElse Not cbShowSellfactor.Checked OrElse Not SharedData.HasSystemAccess(SharedData.SystemAccessType.SellFactor) _
       OrElse SellFactorFilter(True, False) = "" Then Exit Sub
        ' Holds the grouped rows of the current pass. It is cleared after each pass and disposed
        ' at the end.
        Dim dtSfInfo As New dsReports2.ViwAccSellFactorDataTable
        Dim Con As SqlConnection
        ' The adapter is shared through SharedData, so it is pointed at this routine's own
        ' connection with no transaction before any Fill runs.
        Con = GetConnection(120)
        SharedData.daSellFactor.SelectCommand.Transaction = Nothing
        SharedData.daSellFactor.SelectCommand.Connection = Con
        ' The adapter's normal query is saved so each Finally block can put it back. Other code
        ' using SharedData.daSellFactor then still sees its own SELECT, even if a Fill throws.
        Dim TCommand As String = SharedData.daSellFactor.SelectCommand.CommandText
        Try
            ' Groups truck rows per order ID and its ControlA-D, Trailer, Selected and BuyerRef
            ' values. Min picks one value for the per-order columns, and Sum(TrucksWeight) totals
            ' the weight already carried. FirstTruckDatePer and LastTruckDatePer come from
            ' dbo.FARSI_DATE2 over Min(MinDate) and Max(MaxDate). WITH(NOLOCK) reads without
            ' taking shared locks, so rows from uncommitted transactions may be included.
            SharedData.daSellFactor.SelectCommand.CommandText = "" & _
"SELECT BuyerRef as MainBuyerRef, ID as BuyerRef, (ID) as ID, Min(Number) as Number, Min(OrderDate) as OrderDate, Min(OrderTotalID) as OrderTotalID, Min(OrderControlID) as OrderControlID," & _
"Min(OrderDetailID1) as OrderDetailID1, Min(OrderDetailID2) as OrderDetailID2, Min(Type) as Type, Min(Source) as Source, Min(BuyerTotalID) as BuyerTotalID, Min(BuyerControlID) as BuyerControlID, Min(BuyerDetailID1) as BuyerDetailID1, " & _
"Min(BuyerDetailID2) as BuyerDetailID2, Min(SellerTotalID) as SellerTotalID, Min(SellerControlID) as SellerControlID, Min(SellerDetailID1) as SellerDetailID1, Min(SellerDetailID2) as SellerDetailID2, Min(Request) as Request, Min(RequestUnit) as RequestUnit, " & _
"Min(RequestText) as RequestText, Min(SendDate) as SendDate, ControlA, ControlB, ControlC, ControlD," & _
"Min(SellType) as SellType, Min(SellTime) as SellTime, Min(SellPrice) as SellPrice, Min(BuyType) as BuyType, Min(BuyTime) as BuyTime, Min(BuyPrice) as BuyPrice, Min(City) as City, Min(Destination) as Destination, Min(Address) as Address," & _
"Min(DocItemID) as DocItemID, Min(DocItemRelationID) as DocItemRelationID, Min(DocItemType) as DocItemType, Min(Description) as Description, Min(UpdateDate) as UpdateDate, Min(Updater) as Updater, Trailer, Sum(TrucksWeight) as TrucksWeight, " & _
"Min(OrderDatePer) as OrderDatePer,Selected, Min(TrucksDocItemID) as TrucksDocItemID, Min(PrintCount) as PrintCount, Min(BuyerRef) as BuyerRef, Min(MelliCode) as MelliCode, Min(Tel) as Tel, dbo.FARSI_DATE2(Min(MinDate)) as FirstTruckDatePer, dbo.FARSI_DATE2(Max(MaxDate)) as LastTruckDatePer " & _
"FROM ViwAccSellFactorTrucks WITH(NOLOCK) " & _
"Where " & SellFactorFilter(True, False) & " AND ControlA=1 " & _
"Group by ID, ControlA, ControlB, ControlC, ControlD, Trailer, Selected, BuyerRef"
            ' First pass: SellFactorFilter(True, False) with ControlA=1.
            SharedData.daSellFactor.Fill(dtSfInfo)
        Finally
            ' Runs whether Fill succeeds or throws, so the shared adapter never keeps this grouped
            ' query.
            SharedData.daSellFactor.SelectCommand.CommandText = TCommand
        End Try
        Dim FName As String
        ' Turns each grouped order from the first pass into a goods row.
        For Each SInfo As dsReports2.ViwAccSellFactorRow In dtSfInfo
            ' Looks up the order's account by its four-part ID. When an account is found, its
            ' Title becomes OrderName for the description; otherwise OrderName stays as filled.
            Dim OrderAccRow As dsAccounts.AccListRow = SharedData.FindAccListRow(SInfo.OrderTotalID, SInfo.OrderControlID, SInfo.OrderDetailID1, SInfo.OrderDetailID2, True, False)
            If OrderAccRow IsNot Nothing Then SInfo.OrderName = OrderAccRow.Title
            ' The description is a fixed Persian prefix plus GenerateDocDescription's text. The
            ' remaining quantity is Request times UnitMultiply minus the summed truck weight. For
            ' example, Request 10, UnitMultiply 1000 and TrucksWeight 4000 give 6000. This first
            ' pass passes RequestTrucksUnit where the other three passes pass 0.
            FName = "بار نرفته - " &
            SellFactor.GenerateDocDescription(
                2, SInfo.Number, SInfo.OrderName, (SInfo.Request * SharedData.AppConfig.Company.SellFactor.UnitMultiply - SInfo.TrucksWeight),
                SInfo.SellPrice, SInfo.BuyPrice, SInfo.SellType, SInfo.SellTime, SInfo.BuyType, SInfo.BuyTime, SInfo.Destination,
                SInfo.City, SInfo.Address, SInfo.MelliCode, SInfo.RequestTrucksUnit, SInfo.Type, SInfo.BPeygiri, CDbl(SInfo.Request), "", "", SInfo.RequestUnit,
                SInfo.OrderDate, SInfo.RequestTrucksUnit, "", Now.Date, "", SInfo.Source)

            ' The amount is SellPrice times the remaining quantity: with the 6000 above and
            ' SellPrice 5 it is 30000. It goes in the 13th argument, the same slot the other
            ' ControlB sell pass uses. This pass differs from all later ones by passing 0 as the
            ' third argument and 9990 as the fifth, where the others pass SInfo.Number and 0.
            Dim NewRow As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.AddAccDocumentGoodsRow(SInfo.ID, SInfo.Number _
                                                                                            , 0, SInfo.OrderDate, 9990, False, 0, 0, 0, 0, 0, 0, SInfo.SellPrice * (SInfo.Request * SharedData.AppConfig.Company.SellFactor.UnitMultiply - SInfo.TrucksWeight), FName _
                                                                                            , SInfo.OrderDate, SInfo.OrderDatePer, SInfo.OrderDatePer _
                                                                                            , "", "", "", "", "", 0, 0, False, 0, 0, 0, 0, "", 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")
            ' A SellType of 3 gets the light blue RGB(166, 215, 233) background; any other value
            ' gets BurlyWood. The colour is stored as its ARGB integer.
            If SInfo.SellType = 3 Then
                NewRow.BackColor = Color.FromArgb(166, 215, 233).ToArgb
            Else
                NewRow.BackColor = Color.BurlyWood.ToArgb
            End If
            ' Clears the fore colour so the grid's default text colour is used for these rows.
            NewRow.SetForeColorNull()
        Next
        ' DataAdapter.Fill appends to a table that already has rows. Without this Clear, the first
        ' pass's orders would be turned into goods rows again in the next loop.
        dtSfInfo.Clear()

        ' Second pass: same filter variant, with ControlB=1 instead of ControlA=1.
        Try
            SharedData.daSellFactor.SelectCommand.CommandText = "" & _
"SELECT BuyerRef as MainBuyerRef, ID as BuyerRef, (ID) as ID, Min(Number) as Number, Min(OrderDate) as OrderDate, Min(OrderTotalID) as OrderTotalID, Min(OrderControlID) as OrderControlID," & _
"Min(OrderDetailID1) as OrderDetailID1, Min(OrderDetailID2) as OrderDetailID2, Min(Type) as Type, Min(Source) as Source, Min(BuyerTotalID) as BuyerTotalID, Min(BuyerControlID) as BuyerControlID, Min(BuyerDetailID1) as BuyerDetailID1, " & _
"Min(BuyerDetailID2) as BuyerDetailID2, Min(SellerTotalID) as SellerTotalID, Min(SellerControlID) as SellerControlID, Min(SellerDetailID1) as SellerDetailID1, Min(SellerDetailID2) as SellerDetailID2, Min(Request) as Request, Min(RequestUnit) as RequestUnit, " & _
"Min(RequestText) as RequestText, Min(SendDate) as SendDate, ControlA, ControlB, ControlC, ControlD," & _
"Min(SellType) as SellType, Min(SellTime) as SellTime, Min(SellPrice) as SellPrice, Min(BuyType) as BuyType, Min(BuyTime) as BuyTime, Min(BuyPrice) as BuyPrice, Min(City) as City, Min(Destination) as Destination, Min(Address) as Address," & _
"Min(DocItemID) as DocItemID, Min(DocItemRelationID) as DocItemRelationID, Min(DocItemType) as DocItemType, Min(Description) as Description, Min(UpdateDate) as UpdateDate, Min(Updater) as Updater, Trailer, Sum(TrucksWeight) as TrucksWeight, " & _
"Min(OrderDatePer) as OrderDatePer,Selected, Min(TrucksDocItemID) as TrucksDocItemID, Min(PrintCount) as PrintCount, Min(BuyerRef) as BuyerRef, Min(MelliCode) as MelliCode, Min(Tel) as Tel, dbo.FARSI_DATE2(Min(MinDate)) as FirstTruckDatePer, dbo.FARSI_DATE2(Max(MaxDate)) as LastTruckDatePer " & _
"FROM ViwAccSellFactorTrucks WITH(NOLOCK) " & _
"Where " & SellFactorFilter(True, False) & " AND ControlB=1 " & _
"Group by ID, ControlA, ControlB, ControlC, ControlD, Trailer, Selected, BuyerRef"
            SharedData.daSellFactor.Fill(dtSfInfo)
        Finally
            SharedData.daSellFactor.SelectCommand.CommandText = TCommand
        End Try
        ' Same conversion as the first pass, but with the ControlB rows.
        For Each SInfo As dsReports2.ViwAccSellFactorRow In dtSfInfo
            Dim OrderAccRow As dsAccounts.AccListRow = SharedData.FindAccListRow(SInfo.OrderTotalID, SInfo.OrderControlID, SInfo.OrderDetailID1, SInfo.OrderDetailID2, True, False)
            If OrderAccRow IsNot Nothing Then SInfo.OrderName = OrderAccRow.Title
            FName = "بار نرفته - " &
              SellFactor.GenerateDocDescription(
                2, SInfo.Number, SInfo.OrderName, (SInfo.Request * SharedData.AppConfig.Company.SellFactor.UnitMultiply - SInfo.TrucksWeight),
                SInfo.SellPrice, SInfo.BuyPrice, SInfo.SellType, SInfo.SellTime, SInfo.BuyType, SInfo.BuyTime, SInfo.Destination,
                SInfo.City, SInfo.Address, SInfo.MelliCode, SInfo.RequestTrucksUnit, SInfo.Type, SInfo.BPeygiri, CDbl(SInfo.Request), "", "", SInfo.RequestUnit,
                SInfo.OrderDate, 0, "", Now.Date, "", SInfo.Source)

            ' As in the first pass, the sell amount goes in the 13th argument. Here the third
            ' argument is SInfo.Number and the fifth is 0.
            Dim NewRow As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.AddAccDocumentGoodsRow(SInfo.ID, SInfo.Number _
                                                                                            , SInfo.Number, SInfo.OrderDate, 0, False, 0, 0, 0, 0, 0, 0, SInfo.SellPrice * (SInfo.Request * SharedData.AppConfig.Company.SellFactor.UnitMultiply - SInfo.TrucksWeight), FName _
                                                                                            , SInfo.OrderDate, SInfo.OrderDatePer, SInfo.OrderDatePer _
                                                                                            , "", "", "", "", "", 0, 0, False, 0, 0, 0, 0, "", 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")
            If SInfo.SellType = 3 Then
                NewRow.BackColor = Color.FromArgb(166, 215, 233).ToArgb
            Else
                NewRow.BackColor = Color.BurlyWood.ToArgb
            End If
            NewRow.SetForeColorNull()
        Next
        dtSfInfo.Clear()
        ' Third pass: SellFactorFilter(False, False) with ControlA=1. Its rows are turned into
        ' goods rows with the buy price instead of the sell price.
        Try
            ' Same grouped SELECT as the first two passes; only the filter variant and the control
            ' flag change.
            SharedData.daSellFactor.SelectCommand.CommandText = "" & _
"SELECT BuyerRef as MainBuyerRef, ID as BuyerRef, (ID) as ID, Min(Number) as Number, Min(OrderDate) as OrderDate, Min(OrderTotalID) as OrderTotalID, Min(OrderControlID) as OrderControlID," & _
"Min(OrderDetailID1) as OrderDetailID1, Min(OrderDetailID2) as OrderDetailID2, Min(Type) as Type, Min(Source) as Source, Min(BuyerTotalID) as BuyerTotalID, Min(BuyerControlID) as BuyerControlID, Min(BuyerDetailID1) as BuyerDetailID1, " & _
"Min(BuyerDetailID2) as BuyerDetailID2, Min(SellerTotalID) as SellerTotalID, Min(SellerControlID) as SellerControlID, Min(SellerDetailID1) as SellerDetailID1, Min(SellerDetailID2) as SellerDetailID2, Min(Request) as Request, Min(RequestUnit) as RequestUnit, " & _
"Min(RequestText) as RequestText, Min(SendDate) as SendDate, ControlA, ControlB, ControlC, ControlD," & _
"Min(SellType) as SellType, Min(SellTime) as SellTime, Min(SellPrice) as SellPrice, Min(BuyType) as BuyType, Min(BuyTime) as BuyTime, Min(BuyPrice) as BuyPrice, Min(City) as City, Min(Destination) as Destination, Min(Address) as Address," & _
"Min(DocItemID) as DocItemID, Min(DocItemRelationID) as DocItemRelationID, Min(DocItemType) as DocItemType, Min(Description) as Description, Min(UpdateDate) as UpdateDate, Min(Updater) as Updater, Trailer, Sum(TrucksWeight) as TrucksWeight, " & _
"Min(OrderDatePer) as OrderDatePer,Selected, Min(TrucksDocItemID) as TrucksDocItemID, Min(PrintCount) as PrintCount, Min(BuyerRef) as BuyerRef, Min(MelliCode) as MelliCode, Min(Tel) as Tel, dbo.FARSI_DATE2(Min(MinDate)) as FirstTruckDatePer, dbo.FARSI_DATE2(Max(MaxDate)) as LastTruckDatePer " & _
"FROM ViwAccSellFactorTrucks WITH(NOLOCK) " & _
"Where " & SellFactorFilter(False, False) & " AND ControlA=1 " & _
"Group by ID, ControlA, ControlB, ControlC, ControlD, Trailer, Selected, BuyerRef"
            SharedData.daSellFactor.Fill(dtSfInfo)
        Finally
            SharedData.daSellFactor.SelectCommand.CommandText = TCommand
        End Try
        ' Buy-side conversion: the description is generated with 1 as its first argument instead
        ' of 2.
        For Each SInfo As dsReports2.ViwAccSellFactorRow In dtSfInfo
            Dim OrderAccRow As dsAccounts.AccListRow = SharedData.FindAccListRow(SInfo.OrderTotalID, SInfo.OrderControlID, SInfo.OrderDetailID1, SInfo.OrderDetailID2, True, False)
            If OrderAccRow IsNot Nothing Then SInfo.OrderName = OrderAccRow.Title
            ' The remaining quantity is computed exactly as in the sell passes. Only the leading
            ' argument and the trucks-unit slot (0) differ from the first pass.
            FName = "بار نرفته - " &
                 SellFactor.GenerateDocDescription(
                 1, SInfo.Number, SInfo.OrderName, (SInfo.Request * SharedData.AppConfig.Company.SellFactor.UnitMultiply - SInfo.TrucksWeight),
                 SInfo.SellPrice, SInfo.BuyPrice, SInfo.SellType, SInfo.SellTime, SInfo.BuyType, SInfo.BuyTime, SInfo.Destination,
                 SInfo.City, SInfo.Address, SInfo.MelliCode, SInfo.RequestTrucksUnit, SInfo.Type, SInfo.BPeygiri, CDbl(SInfo.Request), "", "", SInfo.RequestUnit,
                 SInfo.OrderDate, 0, "", Now.Date, "", SInfo.Source)

            ' The amount is BuyPrice times the remaining quantity and goes in the 12th argument,
            ' with 0 in the 13th. Buy passes therefore fill a different amount column from the
            ' sell passes. For example, BuyPrice 4 and a remaining 6000 put 24000 in the 12th
            ' argument.
            Dim NewRow As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.AddAccDocumentGoodsRow(SInfo.ID, SInfo.Number _
                                                                                            , SInfo.Number, SInfo.OrderDate, 0, False, 0, 0, 0, 0, 0, SInfo.BuyPrice * (SInfo.Request * SharedData.AppConfig.Company.SellFactor.UnitMultiply - SInfo.TrucksWeight), 0, FName _
                                                                                            , SInfo.OrderDate, SInfo.OrderDatePer, SInfo.OrderDatePer _
                                                                                            , "", "", "", "", "", 0, 0, False, 0, 0, 0, 0, "", 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")
            ' The colour here follows BuyType rather than SellType, using the same two colours as
            ' the sell passes.
            If SInfo.BuyType = 3 Then
                NewRow.BackColor = Color.FromArgb(166, 215, 233).ToArgb
            Else
                NewRow.BackColor = Color.BurlyWood.ToArgb
            End If
            NewRow.SetForeColorNull()
        Next
        dtSfInfo.Clear()
        ' Fourth pass: SellFactorFilter(False, False) with ControlB=1, converted the same way as
        ' the third pass.
        Try
            SharedData.daSellFactor.SelectCommand.CommandText = "" & _
"SELECT BuyerRef as MainBuyerRef, ID as BuyerRef, (ID) as ID, Min(Number) as Number, Min(OrderDate) as OrderDate, Min(OrderTotalID) as OrderTotalID, Min(OrderControlID) as OrderControlID," & _
"Min(OrderDetailID1) as OrderDetailID1, Min(OrderDetailID2) as OrderDetailID2, Min(Type) as Type, Min(Source) as Source, Min(BuyerTotalID) as BuyerTotalID, Min(BuyerControlID) as BuyerControlID, Min(BuyerDetailID1) as BuyerDetailID1, " & _
"Min(BuyerDetailID2) as BuyerDetailID2, Min(SellerTotalID) as SellerTotalID, Min(SellerControlID) as SellerControlID, Min(SellerDetailID1) as SellerDetailID1, Min(SellerDetailID2) as SellerDetailID2, Min(Request) as Request, Min(RequestUnit) as RequestUnit, " & _
"Min(RequestText) as RequestText, Min(SendDate) as SendDate, ControlA, ControlB, ControlC, ControlD," & _
"Min(SellType) as SellType, Min(SellTime) as SellTime, Min(SellPrice) as SellPrice, Min(BuyType) as BuyType, Min(BuyTime) as BuyTime, Min(BuyPrice) as BuyPrice, Min(City) as City, Min(Destination) as Destination, Min(Address) as Address," & _
"Min(DocItemID) as DocItemID, Min(DocItemRelationID) as DocItemRelationID, Min(DocItemType) as DocItemType, Min(Description) as Description, Min(UpdateDate) as UpdateDate, Min(Updater) as Updater, Trailer, Sum(TrucksWeight) as TrucksWeight, " & _
"Min(OrderDatePer) as OrderDatePer,Selected, Min(TrucksDocItemID) as TrucksDocItemID, Min(PrintCount) as PrintCount, Min(BuyerRef) as BuyerRef, Min(MelliCode) as MelliCode, Min(Tel) as Tel, dbo.FARSI_DATE2(Min(MinDate)) as FirstTruckDatePer, dbo.FARSI_DATE2(Max(MaxDate)) as LastTruckDatePer " & _
"FROM ViwAccSellFactorTrucks WITH(NOLOCK) " & _
"Where " & SellFactorFilter(False, False) & " AND ControlB=1 " & _
"Group by ID, ControlA, ControlB, ControlC, ControlD, Trailer, Selected, BuyerRef"
            SharedData.daSellFactor.Fill(dtSfInfo)
        Finally
            SharedData.daSellFactor.SelectCommand.CommandText = TCommand
        End Try
        ' Same buy-side conversion as the third pass, applied to the ControlB rows.
        For Each SInfo As dsReports2.ViwAccSellFactorRow In dtSfInfo
            Dim OrderAccRow As dsAccounts.AccListRow = SharedData.FindAccListRow(SInfo.OrderTotalID, SInfo.OrderControlID, SInfo.OrderDetailID1, SInfo.OrderDetailID2, True, False)
            If OrderAccRow IsNot Nothing Then SInfo.OrderName = OrderAccRow.Title
            FName = "بار نرفته - " &
               SellFactor.GenerateDocDescription(
               1, SInfo.Number, SInfo.OrderName, (SInfo.Request * SharedData.AppConfig.Company.SellFactor.UnitMultiply - SInfo.TrucksWeight),
               SInfo.SellPrice, SInfo.BuyPrice, SInfo.SellType, SInfo.SellTime, SInfo.BuyType, SInfo.BuyTime, SInfo.Destination,
               SInfo.City, SInfo.Address, SInfo.MelliCode, SInfo.RequestTrucksUnit, SInfo.Type, SInfo.BPeygiri,
               CDbl(SInfo.Request), "", "", SInfo.RequestUnit, SInfo.OrderDate, 0, "", Now.Date, "", SInfo.Source)

            ' Buy amount in the 12th argument and 0 in the 13th, matching the third pass.
            Dim NewRow As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.AddAccDocumentGoodsRow(SInfo.ID, SInfo.Number _
                                                                                            , SInfo.Number, SInfo.OrderDate, 0, False, 0, 0, 0, 0, 0, SInfo.BuyPrice * (SInfo.Request * SharedData.AppConfig.Company.SellFactor.UnitMultiply - SInfo.TrucksWeight), 0, FName _
                                                                                            , SInfo.OrderDate, SInfo.OrderDatePer, SInfo.OrderDatePer _
                                                                                            , "", "", "", "", "", 0, 0, False, 0, 0, 0, 0, "", 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")
            If SInfo.BuyType = 3 Then
                NewRow.BackColor = Color.FromArgb(166, 215, 233).ToArgb
            Else
                NewRow.BackColor = Color.BurlyWood.ToArgb
            End If
            NewRow.SetForeColorNull()
        Next
        ' The temporary table is emptied and disposed only after the last pass. The goods rows
        ' already copied into dsMain are unaffected.
        dtSfInfo.Clear()
        dtSfInfo.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' Runs for each key press on the form, including while the form's own KeyPress handling is
    ''' active.
    ''' </summary>
    Private Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' BypassKey suppresses exactly one key press. The flag is cleared as soon as it is used,
        ' so the next key passes through unless something sets the flag again.
        If BypassKey Then
            e.Handled = True
            BypassKey = False
        End If
    End Sub

End Class
