' Builds the text of a SQL WHERE-clause for the sell factors shown in the ledger, drawing on the
' linked ledger form's goods-type and account selections and on a bitmask stored in a label's
' text. It starts by excluding rows with a positive TrucksDocItemID. It then narrows by the order
' account levels, the document type codes, the truck link and the buyer or seller account, and it
' ends with the ControlD condition.
Imports AccWin.AccTools.AccTypes

Partial Public Class LedgerShow
    Inherits AccWin.AccTools.BaseFormRad

    ''' <summary>
    ''' Buyer chooses the column family. True uses SellType and the Buyer* account columns, and
    ''' false uses BuyType and the Seller* columns.
    ''' </summary>
    Public Function SellFactorFilter(Buyer As Boolean, Optional DateAsTruckDate As Boolean = False) As String
        Dim res As String
        res = " NOT (TrucksDocItemID>0) "
        If _LedgerForm IsNot Nothing AndAlso _LedgerForm.acGoodsType.SelectedRow IsNot Nothing Then
            ' TotalID is always matched once a goods type is selected. ControlID, DetailID1 and
            ' DetailID2 are added only when positive, so a zero level leaves that level
            ' unrestricted.
            res = res & " AND OrderTotalID=" & CLng(_LedgerForm.acGoodsType.SelectedRow("TotalID"))
            If CLng(_LedgerForm.acGoodsType.SelectedRow("ControlID")) > 0 Then res = res & " AND OrderControlID=" & CLng(_LedgerForm.acGoodsType.SelectedRow("ControlID"))
            If CLng(_LedgerForm.acGoodsType.SelectedRow("DetailID1")) > 0 Then res = res & " AND OrderDetailID1=" & CLng(_LedgerForm.acGoodsType.SelectedRow("DetailID1"))
            If CLng(_LedgerForm.acGoodsType.SelectedRow("DetailID2")) > 0 Then res = res & " AND OrderDetailID2=" & CLng(_LedgerForm.acGoodsType.SelectedRow("DetailID2"))
        End If
        Dim TypeFilter = ""
        ' The label text must convert to an integer, or CInt throws. Bits 1 through 512 each add
        ' type codes, and bits 2 and 4 add two codes each. For example, flag 6 gives ",1,10,2,11",
        ' which becomes "(1,10,2,11)".
        Dim flag = CInt(lblShowSellfactorFlags.Text)
        If (flag And 1) > 0 Then TypeFilter = TypeFilter & ",0"
        If (flag And 2) > 0 Then TypeFilter = TypeFilter & ",1,10"
        If (flag And 4) > 0 Then TypeFilter = TypeFilter & ",2,11"
        If (flag And 8) > 0 Then TypeFilter = TypeFilter & ",3"
        If (flag And 16) > 0 Then TypeFilter = TypeFilter & ",4"
        If (flag And 32) > 0 Then TypeFilter = TypeFilter & ",5"
        If (flag And 64) > 0 Then TypeFilter = TypeFilter & ",6"
        If (flag And 128) > 0 Then TypeFilter = TypeFilter & ",7"
        If (flag And 256) > 0 Then TypeFilter = TypeFilter & ",8"
        If (flag And 512) > 0 Then TypeFilter = TypeFilter & ",9"
        ' With no type bit set, the result is an empty string rather than res, so the order
        ' conditions already built are discarded too.
        If TypeFilter = "" Then Return ""
        ' Substring(1) drops the leading comma that every append above begins with.
        TypeFilter = "(" & TypeFilter.Substring(1) & ")"
        ' When bit 1024 is clear, only factors that have a row in AccSellFactorTrucks are kept.
        ' When it is set, the truck table is not consulted.
        If (flag And 1024) = 0 Then
            res = res & " AND ID in (Select SellFactorID from AccSellFactorTrucks WITH(NOLOCK))"
        End If
        If Buyer Then
            res = res & " AND SellType in " & TypeFilter
            If _LedgerForm IsNot Nothing AndAlso _LedgerForm.acAccount.SelectedRow IsNot Nothing Then
                ' Normal mode copies each hierarchy level from the selected account row.
                ' Otherwise, the row's own ID is matched against the one column that fits the
                ' form's Type, and any other Type adds nothing.
                If _LedgerForm.rbTypeNormal.Checked Then
                    res = res & " AND BuyerTotalID=" & CLng(_LedgerForm.acAccount.SelectedRow("TotalID"))
                    If CLng(_LedgerForm.acAccount.SelectedRow("ControlID")) > 0 Then res = res & " AND BuyerControlID=" & CLng(_LedgerForm.acAccount.SelectedRow("ControlID"))
                    If CLng(_LedgerForm.acAccount.SelectedRow("DetailID1")) > 0 Then res = res & " AND BuyerDetailID1=" & CLng(_LedgerForm.acAccount.SelectedRow("DetailID1"))
                    If CLng(_LedgerForm.acAccount.SelectedRow("DetailID2")) > 0 Then res = res & " AND BuyerDetailID2=" & CLng(_LedgerForm.acAccount.SelectedRow("DetailID2"))
                Else
                    Select Case _LedgerForm.Type
                        Case BookType.Total
                            res = res & " AND BuyerTotalID=" & CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                        Case BookType.Control
                            res = res & " AND BuyerControlID=" & CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                        Case BookType.Detail1
                            res = res & " AND BuyerDetailID1=" & CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                        Case BookType.Detail2
                            res = res & " AND BuyerDetailID2=" & CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                    End Select
                End If
            End If
        Else
            ' This mirrors the buyer branch, using the seller-side columns.
            res = res & " AND BuyType in " & TypeFilter
            If _LedgerForm IsNot Nothing AndAlso _LedgerForm.acAccount.SelectedRow IsNot Nothing Then
                If _LedgerForm.rbTypeNormal.Checked Then
                    res = res & " AND SellerTotalID=" & CLng(_LedgerForm.acAccount.SelectedRow("TotalID"))
                    If CLng(_LedgerForm.acAccount.SelectedRow("ControlID")) > 0 Then res = res & " AND SellerControlID=" & CLng(_LedgerForm.acAccount.SelectedRow("ControlID"))
                    If CLng(_LedgerForm.acAccount.SelectedRow("DetailID1")) > 0 Then res = res & " AND SellerDetailID1=" & CLng(_LedgerForm.acAccount.SelectedRow("DetailID1"))
                    If CLng(_LedgerForm.acAccount.SelectedRow("DetailID2")) > 0 Then res = res & " AND SellerDetailID2=" & CLng(_LedgerForm.acAccount.SelectedRow("DetailID2"))
                Else
                    Select Case _LedgerForm.Type
                        Case BookType.Total
                            res = res & " AND SellerTotalID=" & CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                        Case BookType.Control
                            res = res & " AND SellerControlID=" & CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                        Case BookType.Detail1
                            res = res & " AND SellerDetailID1=" & CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                        Case BookType.Detail2
                            res = res & " AND SellerDetailID2=" & CLng(_LedgerForm.acAccount.SelectedRow("ID"))
                    End Select
                End If

            End If
        End If
        ' This condition ends every non-empty filter this method returns.
        res = res & " AND ControlD<>1 "
        Return res
    End Function
End Class
