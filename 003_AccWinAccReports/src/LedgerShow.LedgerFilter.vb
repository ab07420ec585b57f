' Builds two filter condition strings for a ledger report from the options on _LedgerForm. Filter1
' selects postings inside the requested date or document-number range, and Filter selects the same
' postings from before that range. ComputeLedgerFilter first picks the current account into
' UseRow, then appends conditions in order: account level, goods type, flags, and finally the
' range. When a code range of accounts is chosen, static state makes each call take the next
' matching account, so the caller calls it repeatedly, building one account's filters per call.
Imports AccWin.AccTools
Imports AccWinData

Partial Public Class LedgerShow
    Inherits BaseFormRad

    ''' <summary>
    ''' Returns False when no account can be found for the form's selection; in range mode it
    ''' returns whether accounts remain after the one just taken. Filter1 and Filter are always
    ''' overwritten, so values passed in are discarded.
    ''' </summary>
    Public Function ComputeLedgerFilter(ByVal dsoAcc As dsAccounts, ByRef Filter1 As String, ByRef Filter As String) As Boolean
        ' bInProg and iRow are Static, so they keep the position in the filtered account list
        ' between calls while a range is being walked.
        Static bInProg As Boolean = False
        Static iRow As Integer
        ComputeLedgerFilter = True

        ' Both strings start with a base condition so every later part can be appended with a
        ' leading AND.
        Filter1 = " not TotalID is null "
        Filter = " not TotalID is null "
        With _LedgerForm


            ' A new walk starts only when none is in progress. It needs a To account and the
            ' normal type option.
            If bInProg = False Then
                ' Codes compare as text, so with From '1100' and To '1300' a code '12' also falls
                ' inside. Sorting by Code makes iRow follow code order.
                If .acAccountTo.SelectedRow IsNot Nothing AndAlso .rbTypeNormal.Checked Then
                    dsoAcc.AccList.DefaultView.Sort = "Code"
                    dsoAcc.AccList.DefaultView.RowFilter = " Code >= '" & .acAccount.SelectedRow("Code") & "' AND Code <= '" & .acAccountTo.SelectedRow("Code") & "'"
                    ' Keeps only accounts of the report's level: Total has ControlID 0, Control
                    ' has ControlID set but DetailID1 0, and so on down to Detail2.
                    Select Case .Type
                        Case AccTypes.BookType.Total
                            dsoAcc.AccList.DefaultView.RowFilter &= " AND ControlID=0 "
                        Case AccTypes.BookType.Control
                            dsoAcc.AccList.DefaultView.RowFilter &= " AND ControlID>0 AND DetailID1=0"
                        Case AccTypes.BookType.Detail1
                            dsoAcc.AccList.DefaultView.RowFilter &= " AND DetailID1>0 AND DetailID2=0"
                        Case AccTypes.BookType.Detail2
                            dsoAcc.AccList.DefaultView.RowFilter &= " AND DetailID2>0"
                    End Select
                    ' An empty range leaves bInProg False, so the code below falls back to the
                    ' single From account.
                    bInProg = dsoAcc.AccList.DefaultView.Count > 0
                    iRow = 0
                End If
                ComputeLedgerFilter = bInProg
            End If
            ' Takes the next account into UseRow. When iRow passes the last row, the view filter
            ' is cleared and the state reset. That call returns False although it still builds
            ' filters for the last account, and the next call starts a new walk.
            If bInProg Then
                UseRow = dsoAcc.AccList.DefaultView(iRow).Row
                iRow += 1
                If iRow >= dsoAcc.AccList.DefaultView.Count Then
                    dsoAcc.AccList.DefaultView.RowFilter = ""
                    bInProg = False
                End If
                ComputeLedgerFilter = bInProg
            Else
                ' Single-account path: looks the From account up by code and returns False before
                ' building any filter if none matches. The view's RowFilter stays set to this
                ' code.
                dsoAcc.AccList.DefaultView.RowFilter = "Code='" & .acAccount.SelectedRow("Code") & "'"
                If dsoAcc.AccList.DefaultView.Count > 0 Then
                    UseRow = dsoAcc.AccList.DefaultView(0).Row
                    ComputeLedgerFilter = True
                Else
                    Return False
                End If
            End If
            ' With the normal type option an account is matched by its hierarchy columns down to
            ' the report level; otherwise the level's own column is compared with the account's
            ' ID. With more than one picker on AccForm, each AccAccountFull with a selection is
            ' ORed inside '(1=0 ...)', so the group stays valid and matches nothing when none is
            ' selected. For example, TotalIDs 3 and 7 give ' AND (1=0 OR TotalID=3 OR TotalID=7)'.
            Select Case .Type
                Case AccTypes.BookType.Total
                    If .rbTypeNormal.Checked Then
                        If .AccForm.Count > 1 Then
                            Filter1 &= " AND (1=0"
                            For Each ct As Control In .AccForm.Controls
                                If ct.GetType Is GetType(AccAccountFull) Then
                                    If DirectCast(ct, AccAccountFull).SelectedRow IsNot Nothing Then
                                        Filter1 &= " OR TotalID=" & DirectCast(ct, AccAccountFull).SelectedRow("TotalID")
                                    End If
                                End If
                            Next
                            Filter1 &= ")"
                        Else
                            ' With one picker the current account in UseRow is used, so each call
                            ' of a range walk narrows to that account; TotalID 5 gives ' AND
                            ' TotalID=5'.
                            Filter1 &= " AND TotalID=" & UseRow("TotalID")
                        End If
                    Else
                        ' In the other type mode the picked account's ID, not its TotalID, is
                        ' compared with the posting's TotalID.
                        If .AccForm.Count > 1 Then
                            Filter1 &= " AND (1=0"
                            For Each ct As Control In .AccForm.Controls
                                If ct.GetType Is GetType(AccAccountFull) Then
                                    With DirectCast(ct, AccAccountFull)
                                        If .SelectedRow IsNot Nothing Then
                                            Filter1 &= " OR TotalID=" & .SelectedRow("ID")
                                        End If
                                    End With
                                End If
                            Next
                            Filter1 &= ")"
                        Else
                            Filter1 &= " AND TotalID=" & UseRow("ID")
                        End If
                    End If
                ' Same scheme as Total, one level deeper: the normal mode pairs TotalID with
                ' ControlID, the other mode compares ControlID with the account's ID.
                Case AccTypes.BookType.Control
                    If .rbTypeNormal.Checked Then
                        If .AccForm.Count > 1 Then
                            Filter1 &= " AND (1=0"
                            For Each ct As Control In .AccForm.Controls
                                If ct.GetType Is GetType(AccAccountFull) Then
                                    With DirectCast(ct, AccAccountFull)
                                        If .SelectedRow IsNot Nothing Then
                                            Filter1 &= " OR (TotalID=" & .SelectedRow("TotalID") & " AND ControlID=" & .SelectedRow("ControlID") & ")"
                                        End If
                                    End With
                                End If
                            Next
                            Filter1 &= ")"
                        Else
                            Filter1 &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID")
                        End If
                    Else
                        If .AccForm.Count > 1 Then
                            Filter1 &= " AND (1=0"
                            For Each ct As Control In .AccForm.Controls
                                If ct.GetType Is GetType(AccAccountFull) Then
                                    With DirectCast(ct, AccAccountFull)
                                        If .SelectedRow IsNot Nothing Then
                                            Filter1 &= " OR ControlID=" & .SelectedRow("ID")
                                        End If
                                    End With
                                End If
                            Next
                            Filter1 &= ")"
                        Else
                            Filter1 &= " AND ControlID=" & UseRow("ID")
                        End If
                    End If
                ' Same scheme again, adding DetailID1 to the normal-mode match.
                Case AccTypes.BookType.Detail1

                    If .rbTypeNormal.Checked Then
                        If .AccForm.Count > 1 Then
                            Filter1 &= " AND (1=0"
                            For Each ct As Control In .AccForm.Controls
                                If ct.GetType Is GetType(AccAccountFull) Then
                                    With DirectCast(ct, AccAccountFull)
                                        If .SelectedRow IsNot Nothing Then
                                            Filter1 &= " OR (TotalID=" & .SelectedRow("TotalID") & " AND ControlID=" & .SelectedRow("ControlID") & " AND DetailID1=" & .SelectedRow("DetailID1") & ")"
                                        End If
                                    End With
                                End If
                            Next
                            Filter1 &= ")"
                        Else
                            Filter1 &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID") & " AND DetailID1=" & UseRow("DetailID1")
                        End If
                    Else
                        If .AccForm.Count > 1 Then
                            Filter1 &= " AND (1=0"
                            For Each ct As Control In .AccForm.Controls
                                If ct.GetType Is GetType(AccAccountFull) Then
                                    With DirectCast(ct, AccAccountFull)
                                        If .SelectedRow IsNot Nothing Then
                                            Filter1 &= " OR DetailID1=" & .SelectedRow("ID")
                                        End If
                                    End With
                                End If
                            Next
                            Filter1 &= ")"
                        Else
                            Filter1 &= " AND DetailID1=" & UseRow("ID")
                        End If

                    End If
                ' Deepest level: the normal mode matches all four hierarchy columns.
                Case AccTypes.BookType.Detail2
                    If .rbTypeNormal.Checked Then
                        If .AccForm.Count > 1 Then
                            Filter1 &= " AND (1=0"
                            For Each ct As Control In .AccForm.Controls
                                If ct.GetType Is GetType(AccAccountFull) Then
                                    With DirectCast(ct, AccAccountFull)
                                        If .SelectedRow IsNot Nothing Then
                                            Filter1 &= " OR (TotalID=" & .SelectedRow("TotalID") & " AND ControlID=" & .SelectedRow("ControlID") & " AND DetailID1=" & .SelectedRow("DetailID1") & " AND DetailID2=" & .SelectedRow("DetailID2") & ")"
                                        End If
                                    End With
                                End If
                            Next
                            Filter1 &= ")"
                        Else
                            Filter1 &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID") & " AND DetailID1=" & UseRow("DetailID1") & " AND DetailID2=" & UseRow("DetailID2")
                        End If
                    Else
                        If .AccForm.Count > 1 Then
                            Filter1 &= " AND (1=0"
                            For Each ct As Control In .AccForm.Controls
                                If ct.GetType Is GetType(AccAccountFull) Then
                                    With DirectCast(ct, AccAccountFull)
                                        If .SelectedRow IsNot Nothing Then
                                            Filter1 &= " OR DetailID2=" & .SelectedRow("ID")
                                        End If
                                    End With
                                End If
                            Next
                            Filter1 &= ")"
                        Else
                            Filter1 &= " AND DetailID2=" & UseRow("ID")
                        End If
                    End If
                ' Journal books get no account match; ID>0 is the only condition added.
                Case AccTypes.BookType.Journal
                    Filter1 &= " AND ID>0 "
            End Select
            ' Applies only when the goods-type picker is enabled and set. The first subquery
            ' matches AccSelAndBuyForm1 on TotalID plus only those lower levels that are non-zero,
            ' so a Total-level goods account covers all accounts below it.
            If .acGoodsType.Enabled AndAlso .acGoodsType.SelectedRow IsNot Nothing Then
                With DirectCast(.acGoodsType.SelectedRow, dsAccounts.AccListRow)
                    Filter1 &= " AND ( ItemID in (Select DocItemID from AccSelAndBuyForm1 WITH(NOLOCK) where TotalID=" & .TotalID
                    If .ControlID > 0 Then
                        Filter1 &= " AND ControlID=" & .ControlID
                    End If
                    If .DetailID1 > 0 Then
                        Filter1 &= " AND DetailID1=" & .DetailID1
                    End If
                    If .DetailID2 > 0 Then
                        Filter1 &= " AND DetailID2=" & .DetailID2
                    End If
                    Filter1 &= ")"

                    ' The second subquery goes through AccSellFactor and compares all four Order
                    ' levels exactly, zeros included. Its three closing parentheses end the two
                    ' nested subqueries and the '( ItemID in' group opened above.
                    Filter1 &= "       OR ItemID in (Select DocItemID from AccSellFactorTrucks WITH(NOLOCK) where SellFactorID in (Select ID from AccSellFactor WITH(NOLOCK) WHERE OrderTotalID=" & .TotalID & " AND OrderControlID=" & .ControlID & " AND OrderDetailID1=" & .DetailID1 & " AND OrderDetailID2=" & .DetailID2 & " )))"
                End With
            End If
            ' A checked cbPermanent keeps only IsPermanent=0 rows.
            If .cbPermanent.Checked Then
                Filter1 &= " AND IsPermanent=0 "
            End If
            ' Each unchecked box here and below drops documents with that Flags value (0, 2 or 3).
            If .cbNote.Checked = False Then
                Filter1 &= " and Flags <> 0 "
            End If
            If .cbInitial.Checked = False Then
                Filter1 &= " and Flags <> 2 "
            End If
            If .cbTerminator.Checked = False Then
                Filter1 &= " and Flags <> 3 "
            End If
            ' Filter is copied from Filter1 before the range is appended, so it shares every
            ' account, goods and flag condition and differs only in ending before the start of the
            ' range.
            If .rbByDate.Checked Then
                ' The invariant culture keeps the text in yyyy/MM/dd form whatever the current
                ' culture, which is the form Convert style 111 reads.
                Filter = Filter1 & " AND DocDate < Convert(datetime, '" & .txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
                ' The upper bound is the To date at 23:59:59.997, the last time a SQL Server
                ' datetime holds on that day, so the whole day is included.
                Filter1 &= " AND DocDate >= Convert(datetime, '" & .txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate <= Convert(datetime, '" & .txtDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd 23\:59\:59.997", Globalization.CultureInfo.InvariantCulture) & "', 111)"

            ElseIf .rbByDocNo.Checked Then
                ' Filter takes numbers below txtDocFrom and Filter1 the inclusive range; From 10
                ' and To 20 give ' AND Number >= 10 AND Number <=20'.
                Filter = Filter1 & " AND Number < " & .txtDocFrom.Value
                Filter1 &= " AND Number >= " & .txtDocFrom.Value & " AND Number <=" & .txtDocTo.Value
            Else
                ' With neither option set, only Filter gets the before-date bound, and Filter1 has
                ' no date or number limit.
                Filter = Filter1 & " AND DocDate < Convert(datetime, '" & .txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
            End If
        End With
        ' The result is True for a found single account, or the remaining-walk state in range
        ' mode.
        Return ComputeLedgerFilter
    End Function
End Class
