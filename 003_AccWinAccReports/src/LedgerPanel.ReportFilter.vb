' Builds the text filter clauses for a ledger report from the panel's controls. ShowReport runs
' when the Show button is clicked. ComputeLedgerFilter returns three filters through its ByRef
' arguments: one for the period, one for rows before the period, and one with no period limit. Its
' Boolean result is True while accounts remain in a selected code range, so a caller repeats the
' call to get one filter per account. Between calls it keeps its position in Static locals, and it
' sets and clears Sort and RowFilter on the shared AccList DefaultView.
Partial Public Class LedgerPanel
    Inherits AccWin.AccTools.BaseForm

    ''' <summary>
    ''' The button only hands off to ShowReport.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ShowReport()
    End Sub

    ''' <summary>
    ''' Clauses are appended in a fixed order: the base condition, then account, goods type,
    ''' permanent, flags, cost center and project. FilterNoDate is captured next. Only after that
    ''' are the period clauses added to FilterFull and FilterBefore, so all three share the same
    ''' non-period conditions. UseRow holds the account used for this call.
    ''' </summary>
    Public Function ComputeLedgerFilter(ByRef FilterFull As String, ByRef FilterBefore As String, ByRef FilterNoDate As String) As Boolean
        ' Both Statics keep their values between calls, so this method walks an account range one
        ' account per call. MultiAccount is true while accounts remain, and NextIndex is the index of the
        ' next account in the shared view.
        Static MultiAccount As Boolean = False
        Static NextIndex As Integer

        ' Every later fragment starts with AND or OR, so this base condition must come first to
        ' give them a left-hand side.
        FilterFull = " not TotalID is null "

        ' A new range walk starts only when none is in progress, both account pickers have a row
        ' and rbTypeNormal is checked. While a walk is running, this block is skipped so the view
        ' and NextIndex are kept.
        If Not MultiAccount AndAlso Me.acAccount.SelectedRow IsNot Nothing AndAlso acAccountTo.SelectedRow IsNot Nothing AndAlso rbTypeNormal.Checked Then
            ' Sorting by Code makes NextIndex step through the range in code order.
            AccTools.SharedData.dsoAccounts.AccList.DefaultView.Sort = "Code"
            AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter = " Code >= '" & Me.acAccount.SelectedRow.Item("Code") & "' AND Code <= '" & Me.acAccountTo.SelectedRow.Item("Code") & "'"
            ' The extra clause keeps only accounts of the book level being shown. For example,
            ' Control keeps rows with ControlID>0 and DetailID1=0. Journal and other levels add
            ' nothing.
            Select Case Type
                Case AccTools.AccTypes.BookType.Total
                    AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter &= " AND ControlID=0 "
                Case AccTools.AccTypes.BookType.Control
                    AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter &= " AND ControlID>0 AND DetailID1=0"
                Case AccTools.AccTypes.BookType.Detail1
                    AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter &= " AND DetailID1>0 AND DetailID2=0"
                Case AccTools.AccTypes.BookType.Detail2
                    AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter &= " AND DetailID2>0"
            End Select
            ' An empty range leaves MultiAccount False, so the call falls through to the
            ' single-account branch.
            MultiAccount = AccTools.SharedData.dsoAccounts.AccList.DefaultView.Count > 0
            NextIndex = 0
        End If

        If MultiAccount Then
            ' With three matching accounts, successive calls use indexes 0, 1 and 2. The third
            ' call clears the filter and returns False, so the following call starts a new walk.
            UseRow = AccTools.SharedData.dsoAccounts.AccList.DefaultView(NextIndex).Row
            NextIndex += 1
            If NextIndex >= AccTools.SharedData.dsoAccounts.AccList.DefaultView.Count Then
                AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter = ""
                MultiAccount = False
            End If
        Else
            ' Clearing the shared view's filter here means a single-account call never leaves it
            ' narrowed for other users of AccList.
            AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter = ""
            UseRow = Me.acAccount.SelectedRow
        End If
        ' For each level, the account clause comes either from UseRow or, when AccForm.Count is
        ' above 1, from every AccAccountFull control in AccForm.Controls joined with OR. In normal
        ' mode a row is matched by its chain of level IDs. Otherwise the level's own column is
        ' compared with the row's ID.
        Select Case Type
            Case AccTools.AccTypes.BookType.Total
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        ' The "(1=0" seed lets every entry begin with OR. If no control has a row,
                        ' the group stays "(1=0)" and matches nothing.
                        FilterFull &= " AND (1=0"
                        For Each eControl As Control In AccForm.Controls
                            If eControl.GetType Is GetType(AccTools.AccAccountFull) Then
                                With CType(eControl, AccTools.AccAccountFull)
                                    If Not .SelectedRow Is Nothing Then
                                        FilterFull &= " OR TotalID=" & .SelectedRow("TotalID")
                                    End If
                                End With
                            End If
                        Next
                        FilterFull &= ")"
                    Else
                        ' With no UseRow, no account clause is added and the filter is not
                        ' narrowed by account.
                        If UseRow IsNot Nothing Then FilterFull &= " AND TotalID=" & UseRow("TotalID")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        FilterFull &= " AND (1=0"
                        For Each eControl As Control In AccForm.Controls
                            If eControl.GetType Is GetType(AccTools.AccAccountFull) Then
                                With CType(eControl, AccTools.AccAccountFull)
                                    If Not .SelectedRow Is Nothing Then
                                        FilterFull &= " OR TotalID=" & .SelectedRow("ID")
                                    End If
                                End With
                            End If
                        Next
                        FilterFull &= ")"
                    Else
                        If UseRow IsNot Nothing Then FilterFull &= " AND TotalID=" & UseRow("ID")
                    End If
                End If
            ' For a row with TotalID 3 and ControlID 7, normal mode adds " AND TotalID=3 AND
            ' ControlID=7". The other mode compares ControlID with that row's ID.
            Case AccTools.AccTypes.BookType.Control
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        FilterFull &= " AND (1=0"
                        For Each eControl As Control In AccForm.Controls
                            If eControl.GetType Is GetType(AccTools.AccAccountFull) Then
                                With CType(eControl, AccTools.AccAccountFull)
                                    If Not .SelectedRow Is Nothing Then
                                        FilterFull &= " OR (TotalID=" & .SelectedRow("TotalID") & " AND ControlID=" & .SelectedRow("ControlID") & ")"
                                    End If
                                End With
                            End If
                        Next
                        FilterFull &= ")"
                    Else
                        If UseRow IsNot Nothing Then FilterFull &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        FilterFull &= " AND (1=0"
                        For Each eControl As Control In AccForm.Controls
                            If eControl.GetType Is GetType(AccTools.AccAccountFull) Then
                                With CType(eControl, AccTools.AccAccountFull)
                                    If Not .SelectedRow Is Nothing Then
                                        FilterFull &= " OR ControlID=" & .SelectedRow("ID")
                                    End If
                                End With
                            End If
                        Next
                        FilterFull &= ")"
                    Else
                        If UseRow IsNot Nothing Then FilterFull &= " AND ControlID=" & UseRow("ID")
                    End If
                End If
            ' Detail1 repeats the pattern with three IDs in normal mode, or DetailID1 against the
            ' row's ID.
            Case AccTools.AccTypes.BookType.Detail1
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        FilterFull &= " AND (1=0"
                        For Each eControl As Control In AccForm.Controls
                            If eControl.GetType Is GetType(AccTools.AccAccountFull) Then
                                With CType(eControl, AccTools.AccAccountFull)
                                    If Not .SelectedRow Is Nothing Then
                                        FilterFull &= " OR (TotalID=" & .SelectedRow("TotalID") & " AND ControlID=" & .SelectedRow("ControlID") & " AND DetailID1=" & .SelectedRow("DetailID1") & ")"
                                    End If
                                End With
                            End If
                        Next
                        FilterFull &= ")"
                    Else
                        If UseRow IsNot Nothing Then FilterFull &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID") & " AND DetailID1=" & UseRow("DetailID1")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        FilterFull &= " AND (1=0"
                        For Each eControl As Control In AccForm.Controls
                            If eControl.GetType Is GetType(AccTools.AccAccountFull) Then
                                With CType(eControl, AccTools.AccAccountFull)
                                    If Not .SelectedRow Is Nothing Then
                                        FilterFull &= " OR DetailID1=" & .SelectedRow("ID")
                                    End If
                                End With
                            End If
                        Next
                        FilterFull &= ")"
                    Else
                        If UseRow IsNot Nothing Then FilterFull &= " AND DetailID1=" & UseRow("ID")
                    End If
                End If
            ' Detail2 uses all four IDs in normal mode, or DetailID2 against the row's ID.
            Case AccTools.AccTypes.BookType.Detail2
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        FilterFull &= " AND (1=0"
                        For Each eControl As Control In AccForm.Controls
                            If eControl.GetType Is GetType(AccTools.AccAccountFull) Then
                                With CType(eControl, AccTools.AccAccountFull)
                                    If Not .SelectedRow Is Nothing Then
                                        FilterFull &= " OR (TotalID=" & .SelectedRow("TotalID") & " AND ControlID=" & .SelectedRow("ControlID") & " AND DetailID1=" & .SelectedRow("DetailID1") & " AND DetailID2=" & .SelectedRow("DetailID2") & ")"
                                    End If
                                End With
                            End If
                        Next
                        FilterFull &= ")"
                    Else
                        If UseRow IsNot Nothing Then FilterFull &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID") & " AND DetailID1=" & UseRow("DetailID1") & " AND DetailID2=" & UseRow("DetailID2")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        FilterFull &= " AND (1=0"
                        For Each eControl As Control In AccForm.Controls
                            If eControl.GetType Is GetType(AccTools.AccAccountFull) Then
                                With CType(eControl, AccTools.AccAccountFull)
                                    If Not .SelectedRow Is Nothing Then
                                        FilterFull &= " OR DetailID2=" & .SelectedRow("ID")
                                    End If
                                End With
                            End If
                        Next
                        FilterFull &= ")"
                    Else
                        If UseRow IsNot Nothing Then FilterFull &= " AND DetailID2=" & UseRow("ID")
                    End If
                End If
            ' Journal adds no account condition, only ID>0.
            Case AccTools.AccTypes.BookType.Journal
                FilterFull &= " AND ID>0 "
        End Select

        ' Items match through either of two subqueries. The first matches AccSelAndBuyForm1 on
        ' TotalID, plus each lower ID only when it is above zero. The second matches
        ' AccSellFactorTrucks through AccSellFactor, comparing all four Order IDs exactly, zeros
        ' included.
        If acGoodsType.Enabled AndAlso acGoodsType.SelectedRow IsNot Nothing Then
            With CType(acGoodsType.SelectedRow, AccWinData.dsAccounts.AccListRow)
                FilterFull &= " AND ( ItemID in (Select DocItemID from AccSelAndBuyForm1 WITH(NOLOCK) where TotalID=" & .TotalID
                If .ControlID > 0 Then FilterFull &= " AND ControlID=" & .ControlID
                If .DetailID1 > 0 Then FilterFull &= " AND DetailID1=" & .DetailID1
                If .DetailID2 > 0 Then FilterFull &= " AND DetailID2=" & .DetailID2
                FilterFull &= ")"

                ' The closing ")))" ends the inner Select ID subquery, the Select DocItemID
                ' subquery and the group opened by "( ItemID" in that order.
                FilterFull &= "       OR ItemID in (Select DocItemID from AccSellFactorTrucks WITH(NOLOCK) where SellFactorID in (Select ID from AccSellFactor WITH(NOLOCK) WHERE OrderTotalID=" & .TotalID & " AND OrderControlID=" & .ControlID & " AND OrderDetailID1=" & .DetailID1 & " AND OrderDetailID2=" & .DetailID2 & " )))"

            End With
        End If

        ' Checking the box keeps only rows whose IsPermanent is 0.
        If cbPermanent.Checked Then
            FilterFull &= " AND IsPermanent=0 "
        End If

        ' Each unchecked box removes rows with that Flags value (0, 2 or 3). A checked box leaves
        ' them in.
        If Not cbNote.Checked Then FilterFull &= " and Flags <> 0 "
        If Not cbInitial.Checked Then FilterFull &= " and Flags <> 2 "
        If Not cbTerminator.Checked Then FilterFull &= " and Flags <> 3 "

        ' These defaults accept null or any value above -1. They reach the filter only when the
        ' matching Show setting is on.
        Dim costCenterFilter As String = "CostCenter is null OR  CostCenter > -1"
        Dim projectFilter As String = "Project is null OR Project > -1"
        If AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter Then
            ' rbCostCenterDar is tested first, then rbCostCenterNaDar. After those comes the
            ' From/To range: no From row keeps the default, From alone gives an equality test, and
            ' both give an IN list that FindCostCenterIDs builds from the two codes.
            If rbCostCenterDar.Checked Then
                costCenterFilter = "CostCenter > 0"
            ElseIf rbCostCenterNaDar.Checked Then
                costCenterFilter = "CostCenter is NULL OR CostCenter = 0"
            Else
                If acCostCenterFrom.SelectedRow IsNot Nothing Then
                    If acCostCenterTo.SelectedRow Is Nothing Then
                        costCenterFilter = "CostCenter = " & acCostCenterFrom.SelectedRow("ID")
                    Else
                        costCenterFilter = "CostCenter in (" & AccTools.SharedData.FindCostCenterIDs(CStr(acCostCenterFrom.SelectedRow("Code")), CStr(acCostCenterTo.SelectedRow("Code"))) + ")"
                    End If
                End If
            End If
        End If

        ' Project selection follows the same order and rules as cost center, with FindProjectIDs
        ' building the IN list.
        If AccTools.SharedData.AppConfig.DefDocument.ShowProject Then
            If rbProjectDar.Checked Then
                projectFilter = "Project > 0"
            ElseIf rbProjectNaDar.Checked Then
                projectFilter = "Project is null OR Project = 0"
            Else
                If acProjectFrom.SelectedRow IsNot Nothing Then
                    If acProjectTo.SelectedRow Is Nothing Then
                        projectFilter = "Project = " & acProjectFrom.SelectedRow("ID")
                    Else
                        projectFilter = "Project in (" & AccTools.SharedData.FindProjectIDs(CStr(acProjectFrom.SelectedRow("Code")), CStr(acProjectTo.SelectedRow("Code"))) + ")"
                    End If
                End If
            End If
        End If

        ' Wrapping each choice in parentheses keeps its inner OR from widening the whole AND
        ' chain.
        If AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter Then FilterFull &= "AND (" & costCenterFilter & ")"
        If AccTools.SharedData.AppConfig.DefDocument.ShowProject Then FilterFull &= "AND (" & projectFilter & ")"

        ' Taken here, the copy has every condition except the period range.
        FilterNoDate = FilterFull

        ' FilterBefore takes rows strictly before the From date. FilterFull runs from the From
        ' date inclusive up to the day after To, exclusive, so rows at any time on the To day are
        ' included. The yyyy/MM/dd text matches SQL style 111, and the invariant culture keeps
        ' that format independent of current culture settings.
        If rbByDate.Checked Then
            FilterBefore = FilterFull & " AND DocDate <  Convert(datetime,'" + txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) + "', 111)"
            FilterFull &= " AND DocDate >=  Convert(datetime,'" + txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) + "', 111) AND DocDate < Convert(datetime,'" + txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) + "', 111)"
        ElseIf rbByDocNo.Checked Then
            ' By number, From 10 and To 20 give Number 10 to 20 inclusive in FilterFull and Number
            ' < 10 in FilterBefore.
            FilterBefore = FilterFull & " AND Number < " & txtDocFrom.Value
            FilterFull &= " AND Number >= " & txtDocFrom.Value & " AND Number <=" & txtDocTo.Value
        Else
            ' With neither option checked, FilterFull has no period limit, but FilterBefore still
            ' cuts at the From date.
            FilterBefore = FilterFull & " AND DocDate <  Convert(datetime,'" + txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) + "', 111)"
        End If

        ' True means more accounts remain in the range walk. False means this was the last account
        ' in the range or a single-account call.
        Return MultiAccount
    End Function

#If False Then
    Public Property Type As AccTools.AccTypes.BookType
#End If
End Class
