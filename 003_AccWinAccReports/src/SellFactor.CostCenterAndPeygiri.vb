' Maps sell-factor cost centers between a (Type, Time) pair and a cost-center code, encodes and
' decodes order IDs as tracking strings with a check digit, and prepares unprinted sell-factor
' rows for sending by email. The email path is a batch loop. FillDataTableForAddressEmailFirst
' loads every pending row once into dtEmailAddressTempTable. Each FillDataTableForAddressEmailNext
' call takes the first pending row's order and seller accounts, reloads that group through
' MakeFilter, removes it from the pending table and enriches it with
' ProcessDataTableForAddressEmail. Both fill methods temporarily replace the command text of the
' shared SharedData.daSellFactor adapter and restore it in a Finally block.
Imports System.Data.SqlClient
Imports Telerik.WinControls
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorTools
Imports FenletorLib

Partial Public Class SellFactor
    Implements IDisposable

#Region " Declarations "
#If False Then ' StartupPath is declared in SellFactor.vb
    Private StartupPath As String
#End If
#End Region

    ''' <summary>
    ''' Builds the code as a two-character prefix plus three characters. Types 1, 2, 10 and 11 put
    ''' Time after the prefix, zero-padded to three digits, so Type 1 with Time 7 gives "32007" and
    ''' with Time 45 gives "32045". The other listed types use fixed codes. Any unlisted Type,
    ''' including -1, leaves CCCode empty, and that is what goes to SharedData.FindCostCenter.
    ''' </summary>
    Public Function FindCostCenter(ByVal Type As Integer, ByVal Time As Integer) As Long
        Dim CCCode As String = String.Empty
        Select Case Type
            Case 0
                CCCode = "31000"
            Case 1
                If Time < 10 Then
                    CCCode = "3200" & Time.ToString("N0")
                ElseIf Time < 100 Then
                    CCCode = "320" & Time.ToString("N0")
                Else
                    CCCode = "32" & Time.ToString("N0")
                End If
            Case 2
                If Time < 10 Then
                    CCCode = "3300" & Time.ToString("N0")
                ElseIf Time < 100 Then
                    CCCode = "330" & Time.ToString("N0")
                Else
                    CCCode = "33" & Time.ToString("N0")
                End If
            Case 3
                CCCode = "34000"
            Case 4
                CCCode = "35000"
            Case 5
                CCCode = "36000"
            Case 6
                CCCode = "37000"
            Case 7
                CCCode = "38000"
            Case 8
                CCCode = "39000"
            Case 9
                CCCode = "39100"

            Case 10
                If Time < 10 Then
                    CCCode = "3A00" & Time.ToString("N0")
                ElseIf Time < 100 Then
                    CCCode = "3A0" & Time.ToString("N0")
                Else
                    CCCode = "3A" & Time.ToString("N0")
                End If
            Case 11
                If Time < 10 Then
                    CCCode = "3B00" & Time.ToString("N0")
                ElseIf Time < 100 Then
                    CCCode = "3B0" & Time.ToString("N0")
                Else
                    CCCode = "3B" & Time.ToString("N0")
                End If
            Case -1
        End Select
        Return SharedData.FindCostCenter(CCCode)
    End Function

    ''' <summary>
    ''' Reverses FindCostCenter for a warehouse detail row. It reads the warehouse ID, then that
    ''' warehouse's cost-center ID, then the cost-center code, and splits the code back into Type
    ''' and Time. Returns False when either lookup gives Nothing or anything throws, and by then
    ''' Type and Time may already have been changed.
    ''' </summary>
    Public Function FindCostCenterByID(ByVal WareID As Long, ByRef Type As Integer, ByRef Time As Integer) As Boolean
        Try
            Dim strValue As String = FindValueByID(WareID, "AccWarehouseDetails", "WarehouseID")
            If strValue Is Nothing Then Return False
            Dim lngValue As Long = 0
            ' A value that does not parse leaves lngValue at 0, and the next lookup goes ahead
            ' with 0.
            Long.TryParse(strValue, lngValue)

            strValue = FindValueByID(lngValue, "AccWarehouse", "CostCenter")
            If strValue Is Nothing Then Return False
            lngValue = 0
            Long.TryParse(strValue, lngValue)

            Dim strCostCenter As String = SharedData.FindCostCenter(lngValue)
            ' The second character is the type digit offset by one: "32045" gives 2, so Type 1,
            ' and "31000" gives 1, so Type 0. A letter fails to parse and sets Type to 0, which
            ' the 3A/3B branch below overrides. A code shorter than two characters throws and ends
            ' in False.
            Dim strValue2 As String = strCostCenter.Substring(1, 1)
            Integer.TryParse(strValue2, Type)
            If Type > 0 Then Type -= 1

            ' For the variable-time prefixes everything after the first two characters is Time, so
            ' "32045" yields 45 and "3A012" yields Type 10, Time 12.
            If strCostCenter.StartsWith("32") OrElse strCostCenter.StartsWith("33") Then
                Integer.TryParse(strCostCenter.Substring(2), Time)
            ElseIf strCostCenter.StartsWith("3A") OrElse strCostCenter.StartsWith("3B") Then
                Type = If(strCostCenter.StartsWith("3A"), 10, 11)
                Integer.TryParse(strCostCenter.Substring(2), Time)
            Else
                Time = 0
                ' Both "39000" and "39100" give Type 8 from the digit, and only the exact "39100"
                ' code becomes Type 9, matching FindCostCenter.
                If Type = 8 AndAlso strCostCenter = "39100" Then Type = 9
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Left-pads the ID to at least six digits, swaps each digit through a fixed substitution, and
    ''' prefixes a check digit equal to the sum of the substituted digits mod 10. For 42, "000042"
    ''' becomes "777721" with sum 31 and check 1, so the result is a letter, then "1", then
    ''' "777721". IDs longer than six digits keep all their digits.
    ''' </summary>
    Public Shared Function CreatePeygiri(ByVal [OrderID] As Long) As String
        Dim Main As String = [OrderID].ToString
        While Main.Length < 6
            Main = "0" & Main
        End While
        Dim Res As String = String.Empty
        Dim Chc As Integer = 0
        For In1 As Integer = 0 To Main.Length - 1
            Select Case Main.Substring(In1, 1)
                Case "0"
                    Res &= "7"
                    Chc += 7
                Case "1"
                    Res &= "4"
                    Chc += 4
                Case "2"
                    Res &= "1"
                    Chc += 1
                Case "3"
                    Res &= "0"
                    Chc += 0
                Case "4"
                    Res &= "2"
                    Chc += 2
                Case "5"
                    Res &= "5"
                    Chc += 5
                Case "6"
                    Res &= "8"
                    Chc += 8
                Case "7"
                    Res &= "9"
                    Chc += 9
                Case "8"
                    Res &= "6"
                    Chc += 6
                Case "9"
                    Res &= "3"
                    Chc += 3
            End Select
        Next
        If Chc >= 10 Then
            Chc = Chc Mod 10
        End If
        ' The leading character comes from Rnd, so repeated calls for the same ID can differ in
        ' it. IDFromPeygiri never reads it.
        Res = Chr(CInt(65 + Rnd(26))) & Chc.ToString & Res
        Return Res
    End Function

    ''' <summary>
    ''' Skips the leading letter and the check digit, maps each remaining digit back and rebuilds
    ''' the number left to right, so "777721" gives 42 again with the padding zeros dropped. The
    ''' check digit is recomputed from the encoded digits themselves, which gives the same sum
    ''' CreatePeygiri used. Characters other than 0-9 are skipped without affecting either value. A
    ''' mismatch returns 0, and a string shorter than two characters throws.
    ''' </summary>
    Public Shared Function IDFromPeygiri(ByVal Pey As String) As Long
        Dim Res As Long = 0
        Dim Chc As Integer = 0
        For In1 As Integer = 2 To Pey.Length - 1
            Select Case Pey.Substring(In1, 1)
                Case "0"
                    Res = Res * 10 + 3
                    Chc += 0
                Case "1"
                    Res = Res * 10 + 2
                    Chc += 1
                Case "2"
                    Res = Res * 10 + 4
                    Chc += 2
                Case "3"
                    Res = Res * 10 + 9
                    Chc += 3
                Case "4"
                    Res = Res * 10 + 1
                    Chc += 4
                Case "5"
                    Res = Res * 10 + 5
                    Chc += 5
                Case "6"
                    Res = Res * 10 + 8
                    Chc += 6
                Case "7"
                    Res = Res * 10 + 0
                    Chc += 7
                Case "8"
                    Res = Res * 10 + 6
                    Chc += 8
                Case "9"
                    Res = Res * 10 + 7
                    Chc += 9
            End Select
        Next
        If Chc >= 10 Then
            Chc = Chc Mod 10
        End If
        If Chc.ToString <> Pey.Substring(1, 1) Then Return 0
        Return Res
    End Function

    ''' <summary>
    ''' Builds the WHERE clause for ViwAccSellFactor: rows not yet printed and with ControlA=1,
    ''' narrowed to one order account and one seller account when each is given. It also requires
    ''' whichever signature dates the company configuration asks for. Passing Nothing for both, as
    ''' the first fill does, selects every pending row. Each piece starts with a space so the result
    ''' can follow "Where" directly.
    ''' </summary>
    Private Function MakeFilter(ByVal AccOrder As dsAccounts.AccListRow, ByVal AccSeller As dsAccounts.AccListRow) As String
        Dim Res As String = String.Empty
        Res &= " PrintCount <= 0"
        If (AccOrder IsNot Nothing) Then
            Res &= " AND OrderTotalID=" & AccOrder.TotalID
            Res &= " AND OrderControlID=" & AccOrder.ControlID
            Res &= " AND OrderDetailID1=" & AccOrder.DetailID1
            Res &= " AND OrderDetailID2=" & AccOrder.DetailID2
        End If
        If (AccSeller IsNot Nothing) Then
            Res &= " AND SellerTotalID=" & AccSeller.TotalID
            Res &= " AND SellerControlID=" & AccSeller.ControlID
            Res &= " AND SellerDetailID1=" & AccSeller.DetailID1
            Res &= " AND SellerDetailID2=" & AccSeller.DetailID2
        End If
        Res &= " AND  ControlA=1 "

        If (AccWin.AccTools.SharedData.AppConfig.Company.SellFactor.UseSign1) Then
            Res &= " AND not Sign1Date is null"
        End If
        If (AccWin.AccTools.SharedData.AppConfig.Company.SellFactor.UseSign2) Then
            Res &= " AND not Sign2Date is null"
        End If
        Return Res
    End Function

    ''' <summary>
    ''' Enriches loaded rows in place. It resolves display names and codes for the seller, buyer and
    ''' order accounts and the request unit, and falls back to a fixed placeholder text when a
    ''' lookup gives Nothing.
    ''' </summary>
    Private Sub ProcessDataTableForAddressEmail(ByRef dtTable As dsReports2.ViwAccSellFactorDataTable)
        Dim Rw As dsReports2.ViwAccSellFactorRow
        Dim ASeller As dsAccounts.AccListRow
        Dim AUnit As dsApplication.SmallListsRow
        Dim Unit As Integer = 0
        Dim dtNow As Date = Date.Now
        For Each Rw In dtTable
            ' Comma-separated truck numbers are put one per line.
            If Not Rw.IsTruckNoNull Then Rw.TruckNo = Rw.TruckNo.Replace(",", vbCr)
            ' Whatever their prior value, DocNumber ends as 0 and ShomHavaleh, CodeShar and
            ' CodeOstan end empty. PostalCode is blanked only when null.
            If Rw.IsDocNumberNull OrElse Rw.DocNumber <> 0 Then Rw.DocNumber = 0
            If Rw.IsShomHavalehNull OrElse Rw.ShomHavaleh <> String.Empty Then Rw.ShomHavaleh = String.Empty
            If Rw.IsPostalCodeNull Then Rw.PostalCode = String.Empty
            If Rw.IsCodeSharNull OrElse Rw.CodeShar <> String.Empty Then Rw.CodeShar = String.Empty
            If Rw.IsCodeOstanNull OrElse Rw.CodeOstan <> String.Empty Then Rw.CodeOstan = String.Empty


            ASeller = SharedData.FindAccListRow(Rw.SellerTotalID, Rw.SellerControlID, Rw.SellerDetailID1, Rw.SellerDetailID2, True, False)

            If ASeller Is Nothing Then
                Rw.SellerName = "نامشخص"
            Else
                Rw.SellerName = ASeller.Title
                Rw.SellerCode = ASeller.Code
            End If
            ASeller = SharedData.FindAccListRow(Rw.BuyerTotalID, Rw.BuyerControlID, Rw.BuyerDetailID1, Rw.BuyerDetailID2, True, False)
            If ASeller Is Nothing Then
                Rw.BuyerName = "نامشخص"
            Else
                Rw.BuyerName = ASeller.Title
                Rw.BuyerCode = ASeller.Code
            End If
            ASeller = SharedData.FindAccListRow(Rw.OrderTotalID, Rw.OrderControlID, Rw.OrderDetailID1, Rw.OrderDetailID2, True, False)
            If ASeller Is Nothing Then
                Rw.OrderName = "نامشخص"
            Else
                Rw.OrderName = ASeller.Title
                Rw.OrderCode = ASeller.Code
            End If
            AUnit = SharedData.dsoApp.SmallLists.FindByID(Rw.RequestUnit)
            If AUnit Is Nothing Then
                Rw.UnitName = "نامشخص"
            Else
                Rw.UnitName = AUnit.Title
            End If
            ' Null weights and truck units become 0, so reading these typed columns afterwards
            ' does not throw on DBNull.
            If Rw.IsTrucksWeightNull Then Rw.TrucksWeight = 0
            If Rw.IsRequestTrucksUnitNull Then Rw.RequestTrucksUnit = 0

            If Unit = 0 Then
                Unit = CInt(Rw.RequestUnit)
            ElseIf Unit <> Rw.RequestUnit Then
                Unit = -1
            End If

        Next
    End Sub

    ''' <summary>
    ''' Exposes the StartupPath field so callers can set the application folder on this instance.
    ''' </summary>
    Public Property ApplicationStartupPath As String
        Get
            Return StartupPath
        End Get
        Set(value As String)
            StartupPath = value
        End Set
    End Property

    ''' <summary>
    ''' Starts an email batch run by loading every pending row into dtEmailAddressTempTable, then
    ''' hands over to FillDataTableForAddressEmailNext for the first group. Call it once, then call
    ''' the next-fill method until it returns False.
    ''' </summary>
    Private Function FillDataTableForAddressEmailFirst(ByRef dtTable As dsReports2.ViwAccSellFactorDataTable) As Boolean
        If dtEmailAddressTempTable Is Nothing Then
            dtEmailAddressTempTable = New dsReports2.ViwAccSellFactorDataTable
        End If

        ' Only this method binds the shared adapter to the main connection, so the next-fill
        ' method relies on this one having run first.
        SharedData.daSellFactor.SelectCommand.Connection = SharedData.MainConnection

        ' The adapter's normal query is saved here and restored in Finally, so other users of
        ' daSellFactor keep their query even if the fill throws.
        Dim sSelectCommand As String = SharedData.daSellFactor.SelectCommand.CommandText
        Try
            dtEmailAddressTempTable.Clear()
            ' The view's BuyerRef is returned as MainBuyerRef and the row ID as BuyerRef, ahead of
            ' all view columns.
            SharedData.daSellFactor.SelectCommand.CommandText = "SELECT BuyerRef as MainBuyerRef, ID as BuyerRef, * FROM ViwAccSellFactor WITH(NOLOCK) Where " & MakeFilter(Nothing, Nothing)
            SharedData.daSellFactor.Fill(dtEmailAddressTempTable)
        Finally
            SharedData.daSellFactor.SelectCommand.CommandText = sSelectCommand
        End Try
        Return FillDataTableForAddressEmailNext(dtTable)
    End Function
    ''' <summary>
    ''' Produces the next group: all rows for one order-and-seller pair, taken from the first
    ''' pending row. Returns False only when nothing is pending, with dtTable left empty. True with
    ''' an empty dtTable means the group was skipped because no recipient email was set.
    ''' </summary>
    Private Function FillDataTableForAddressEmailNext(ByRef dtTable As dsReports2.ViwAccSellFactorDataTable) As Boolean
        If dtEmailAddressTempTable Is Nothing Then Return False
        dtTable.Clear()
        If dtEmailAddressTempTable.Count <= 0 Then Return False

        Dim TempRow As dsReports2.ViwAccSellFactorRow = dtEmailAddressTempTable(0)

        Dim sSelectCommand As String = SharedData.daSellFactor.SelectCommand.CommandText
        Dim AOrder As dsAccounts.AccListRow
        Dim ASeller As dsAccounts.AccListRow
        Try
            AOrder = SharedData.FindAccListRow(TempRow.OrderTotalID, TempRow.OrderControlID, TempRow.OrderDetailID1, TempRow.OrderDetailID2, True, False)
            ' The order account's warehouse info is stored in the InfoRow field. Its WareAddress
            ' must be at least five characters after trimming and contain both "@" and ",", so a
            ' single address without a comma is rejected.
            InfoRow = Common.GetWarehouseInfo(AOrder)
            If InfoRow Is Nothing OrElse InfoRow.WareAddress.Trim.Length < 5 OrElse Not InfoRow.WareAddress.Contains("@") OrElse Not InfoRow.WareAddress.Contains(",") Then
                AzMsgBox.Show("در مشخصات تکمیلی کالای «" & If(AOrder Is Nothing, String.Empty, AOrder.Title) & "» ایمیل گیرنده ثبت نشده است.", "توجه")
                ' The whole pair is dropped from the pending table, so the next call moves on
                ' instead of hitting the same row again.
                dtEmailAddressTempTable.DefaultView.RowFilter = "OrderTotalID=" & TempRow.OrderTotalID & " AND OrderControlID=" & TempRow.OrderControlID & " AND OrderDetailID1=" & TempRow.OrderDetailID1 & " AND OrderDetailID2=" & TempRow.OrderDetailID2 & " AND SellerTotalID=" & TempRow.SellerTotalID & " AND SellerControlID=" & TempRow.SellerControlID & " AND SellerDetailID1=" & TempRow.SellerDetailID1 & " AND SellerDetailID2=" & TempRow.SellerDetailID2
                While dtEmailAddressTempTable.DefaultView.Count > 0
                    ' Removing a row takes it out of the filtered view, so index 0 is always the
                    ' next matching row until the view is empty.
                    dtEmailAddressTempTable.Rows.Remove(dtEmailAddressTempTable.DefaultView(0).Row)
                End While
                Return True
            End If
            ASeller = SharedData.FindAccListRow(TempRow.SellerTotalID, TempRow.SellerControlID, TempRow.SellerDetailID1, TempRow.SellerDetailID2, True, False)

            ' The group is reloaded from the database rather than copied from the pending table,
            ' so dtTable reflects the view as it is now.
            SharedData.daSellFactor.SelectCommand.CommandText = "SELECT BuyerRef as MainBuyerRef, ID as BuyerRef, * FROM ViwAccSellFactor WITH(NOLOCK) Where " & MakeFilter(AOrder, ASeller)
            SharedData.daSellFactor.Fill(dtTable)
        Finally
            SharedData.daSellFactor.SelectCommand.CommandText = sSelectCommand
        End Try
        ' The group leaves the pending table only after a successful fill. If the fill throws, its
        ' rows stay pending.
        dtEmailAddressTempTable.DefaultView.RowFilter = "OrderTotalID=" & TempRow.OrderTotalID & " AND OrderControlID=" & TempRow.OrderControlID & " AND OrderDetailID1=" & TempRow.OrderDetailID1 & " AND OrderDetailID2=" & TempRow.OrderDetailID2 & " AND SellerTotalID=" & TempRow.SellerTotalID & " AND SellerControlID=" & TempRow.SellerControlID & " AND SellerDetailID1=" & TempRow.SellerDetailID1 & " AND SellerDetailID2=" & TempRow.SellerDetailID2
        While dtEmailAddressTempTable.DefaultView.Count > 0
            dtEmailAddressTempTable.Rows.Remove(dtEmailAddressTempTable.DefaultView(0).Row)
        End While
        ' Enrichment runs last, on the freshly loaded rows.
        ProcessDataTableForAddressEmail(dtTable)

        Return True

    End Function
End Class
