' Sets up the form for ledger reports at five book levels (Total, Control, Detail1, Detail2,
' Journal) and turns the user's choices into SQL WHERE fragments. Show stores the book type and
' sizes the window. It also enables the show and print actions from the user's report permission
' bits, and opens the form only if at least one of them is allowed. ComputeLedgerFilter reads the
' book type, account pickers, goods type, flag checkboxes and range options. It returns one filter
' for the chosen range and one for rows before that range. When a From/To account range is used,
' its static state steps through the matching accounts one call at a time, so the caller must
' repeat the call while it returns True. FillSystemList shows the available databases as
' checkboxes.
Partial Public Class LedgerPanel
    Inherits AccWin.AccTools.BaseForm

    ''' <summary>
    ''' Backed by _Type, which Show also assigns directly; ComputeLedgerFilter reads this property
    ''' to pick the account level and the key columns to filter on.
    ''' </summary>
    Public Property Type() As AccTools.AccTypes.BookType
        Get
            Return _Type
        End Get
        Set(ByVal value As AccTools.AccTypes.BookType)
            _Type = value
        End Set
    End Property
    ''' <summary>
    ''' Each DBList entry must be a comma-separated pair: the part before the first comma becomes
    ''' the checkbox caption and the part after it becomes the Tag. An entry with no comma makes
    ''' Split(...)(1) throw.
    ''' </summary>
    Private Sub FillSystemList()
        Me.Cursor = Cursors.WaitCursor

        ' Passes CurYear when cbCurYear is checked, otherwise 0; IIf returns Object, so the
        ' argument is late-bound.
        DBList = AccTools.PublicValues.AccWinDatabSelist(IIf(cbCurYear.Checked, CurYear, 0))
        ' Removes the previous checkboxes so a repeated call rebuilds the list instead of
        ' appending duplicates.
        pnlList.Controls.Clear()
        For i = 0 To DBList.Count - 1
            Dim n As New CheckBox
            n.Text = CStr(DBList(i)).Split(","c)(0)
            n.Tag = CStr(DBList(i)).Split(","c)(1)
            ' Pre-checks only the entry whose Tag equals the database of the main connection; the
            ' comparison is late-bound because Tag is Object.
            n.Checked = n.Tag = AccTools.SharedData.MainConnection.Database
            n.Height = 8
            n.AutoSize = True
            n.Dock = DockStyle.Top
            pnlList.Controls.Add(n)
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' PreSelectItems is only stored here, for later use. _Type is set before anything else because
    ''' the permission and layout choices below depend on it.
    ''' </summary>
    Public Overloads Sub Show(ByVal Type As AccTools.AccTypes.BookType, Optional ByVal PreSelectItems() As Long = Nothing)
        _PreSelectItems = PreSelectItems
        _Type = Type

        Me.MaximumSize = Size.Empty
        Me.Height = 585
        ' In combined-report mode the To account picker and both cheque options are hidden, and
        ' the form becomes wider and shorter (800 x 520 instead of 700 x 585).
        If AccTools.AccToolsSettings.UseCombinedReports Then
            Me.Width = 800
            cbNotSumUnreciveableCheque.Visible = False
            cbSumNonCashed.Visible = False
            acAccountTo.Visible = False

            Me.Height = 520
        Else
            Me.Width = 700
        End If

        ' Resets every control to enabled and visible first, because the Journal case disables and
        ' hides several of them, and a reused form would otherwise keep that state.
        Me.acAccount.Enabled = True
        Me.acAccountTo.Enabled = True
        Me.acGoodsType.Enabled = True
        Me.acAccount.Visible = True
        Me.acAccountTo.Visible = Not AccTools.AccToolsSettings.UseCombinedReports
        Me.acGoodsType.Visible = True
        Me.Panel6.Visible = True
        Me.Panel7.Visible = True
        Me.Panel8.Visible = True
        Me.gbType.Visible = True
        ' Each book type owns two bits of Reports: the lower bit allows Show and the next one
        ' allows Print. For example, Control uses 4 and 8, and Journal uses 256 and 512.
        ' SelectionLevel (1 to 4) limits both pickers to accounts of the matching level.
        Select Case _Type
            Case AccTools.AccTypes.BookType.Total
                btnPrint.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 2L) > 0
                btnShow.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 1L) > 0
                Me.Text = "  تهیه دفتر كل"
                acAccount.SelectionLevel = 1
                acAccountTo.SelectionLevel = 1
            Case AccTools.AccTypes.BookType.Control
                btnPrint.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 8L) > 0
                btnShow.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 4L) > 0
                Me.Text = "  تهیه دفتر معین"
                acAccount.SelectionLevel = 2
                acAccountTo.SelectionLevel = 2
            Case AccTools.AccTypes.BookType.Detail1
                btnPrint.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 32L) > 0
                btnShow.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 16L) > 0
                Me.Text = "  تهیه دفتر تفصیلی"
                acAccount.SelectionLevel = 3
                acAccountTo.SelectionLevel = 3

            Case AccTools.AccTypes.BookType.Detail2
                btnPrint.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 128L) > 0
                btnShow.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 64L) > 0
                Me.Text = "  تهیه دفتر تفصیلی در تفصیلی"
                acAccount.SelectionLevel = 4
                acAccountTo.SelectionLevel = 4
            Case AccTools.AccTypes.BookType.Journal
                btnPrint.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 512L) > 0
                btnShow.Enabled = (AccTools.PublicValues.CurUser.Access.Reports And 256L) > 0
                Me.Text = "  تهیه دفتر روزنامه"

                ' The Journal has no account, goods or type selection, so those inputs and panels
                ' are turned off and the form shrinks to 457, even in combined-report mode.
                Me.acAccount.Enabled = False
                Me.acGoodsType.Enabled = False
                Me.acAccountTo.Enabled = False
                Me.Panel6.Visible = False
                Me.Panel7.Visible = False
                Me.Panel8.Visible = False
                Me.gbType.Visible = False
                Me.Height = 457
        End Select
        Me.MaximumSize = New Size(Me.Width, Me.Height)

        ' With neither permission bit set the form is never shown; the menu items mirror the two
        ' buttons.
        If btnPrint.Enabled OrElse btnShow.Enabled Then
            miPrint.Enabled = btnPrint.Enabled
            miShow.Enabled = btnShow.Enabled
            MyBase.Show()
        End If
    End Sub

    ''' <summary>
    ''' Enter and GotFocus both route to Ledger_Activated, so either event refreshes the form the
    ''' same way.
    ''' </summary>
    Private Sub LedgerPanel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        Ledger_Activated(sender, e)
    End Sub

    Private Sub LedgerPanel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Ledger_Activated(sender, e)
    End Sub

#Region "فیلتر چند انتخابی"

#End Region

    ''' <summary>
    ''' Filter1 receives the condition for the reporting range and Filter the same conditions
    ''' bounded before the range start. The return value is True while more accounts of a From/To
    ''' run remain.
    ''' </summary>
    Public Function ComputeLedgerFilter(ByRef Filter1 As String,
                                        ByRef Filter As String,
                                        ByVal AccountTo As AccTools.AccConfigurationValues.Account,
                                        ByVal Account As AccTools.AccConfigurationValues.Account) As Boolean
        ' Static locals keep their values between calls on this form, which lets repeated calls
        ' walk the account list.
        Static MultiAccount As Boolean = False
        Static index As Integer
        Filter1 = " not TotalID is null "
        Filter = " not TotalID is null "
        ' A new run starts only when none is in progress, both From and To accounts are selected
        ' and the normal type is chosen. The shared account view is sorted by Code, limited to
        ' that code range, then narrowed to the current level by zero/non-zero ID columns; for
        ' example, a Control run keeps rows with ControlID>0 and DetailID1=0.
        If MultiAccount = False AndAlso acAccount.SelectedRow IsNot Nothing AndAlso acAccountTo.SelectedRow IsNot Nothing AndAlso rbTypeNormal.Checked Then
            AccTools.SharedData.dsoAccounts.AccList.DefaultView.Sort = "Code"
            AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter = " Code >= '" & acAccount.SelectedRow("Code") & "' AND Code <= '" & acAccountTo.SelectedRow("Code") & "'"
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
            ' single-account branch using the From account.
            MultiAccount = AccTools.SharedData.dsoAccounts.AccList.DefaultView.Count > 0
            index = 0
        End If
        If MultiAccount Then
            ' Each call takes the next account into UseRow. After the last one the view filter is
            ' cleared and False is returned: with three matching accounts the calls return True,
            ' True, False, and each still produces a filter.
            UseRow = AccTools.SharedData.dsoAccounts.AccList.DefaultView(index).Row
            index += 1
            If index >= AccTools.SharedData.dsoAccounts.AccList.DefaultView.Count Then
                AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter = ""
                MultiAccount = False
            End If
        Else
            ' Clears any leftover view filter on the shared list so other users of the account
            ' view see every row.
            AccTools.SharedData.dsoAccounts.AccList.DefaultView.RowFilter = ""
            UseRow = acAccount.SelectedRow
        End If

        ' In normal mode the selected row's own TotalID, ControlID and other keys are matched, one
        ' more key per deeper level. In the other mode the row's ID is matched against the level's
        ' own key column. When AccForm holds more than one entry, the AccAccountFull controls in
        ' it are ORed together and UseRow is ignored.
        Select Case Type
            Case AccTools.AccTypes.BookType.Total
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        ' Seeding the group with 1=0 lets every account append " OR ..."
                        ' uniformly. If no control has a selection, the group matches nothing.
                        Filter1 &= " AND (1=0"
                        For Each n As Control In AccForm.Controls
                            If n.GetType Is GetType(AccTools.AccAccountFull) Then
                                Dim acc = DirectCast(n, AccTools.AccAccountFull)
                                If acc.SelectedRow IsNot Nothing Then Filter1 &= " OR TotalID=" & acc.SelectedRow("TotalID")
                            End If
                        Next
                        Filter1 &= ")"
                    ElseIf UseRow IsNot Nothing Then
                        Filter1 &= " AND TotalID=" & UseRow("TotalID")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each n As Control In AccForm.Controls
                            If n.GetType Is GetType(AccTools.AccAccountFull) Then
                                Dim acc = DirectCast(n, AccTools.AccAccountFull)
                                If acc.SelectedRow IsNot Nothing Then Filter1 &= " OR TotalID=" & acc.SelectedRow("ID")
                            End If
                        Next
                        Filter1 &= ")"
                    ElseIf UseRow IsNot Nothing Then
                        Filter1 &= " AND TotalID=" & UseRow("ID")
                    End If
                End If

            ' Control level: normal mode needs both TotalID and ControlID, since a ControlID alone
            ' can repeat under different totals.
            Case AccTools.AccTypes.BookType.Control
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each n As Control In AccForm.Controls
                            If n.GetType Is GetType(AccTools.AccAccountFull) Then
                                Dim acc = DirectCast(n, AccTools.AccAccountFull)
                                If acc.SelectedRow IsNot Nothing Then Filter1 &= " OR (TotalID=" & acc.SelectedRow("TotalID") & " AND ControlID=" & acc.SelectedRow("ControlID") & ")"
                            End If
                        Next
                        Filter1 &= ")"
                    ElseIf UseRow IsNot Nothing Then
                        Filter1 &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each n As Control In AccForm.Controls
                            If n.GetType Is GetType(AccTools.AccAccountFull) Then
                                Dim acc = DirectCast(n, AccTools.AccAccountFull)
                                If acc.SelectedRow IsNot Nothing Then Filter1 &= " OR ControlID=" & acc.SelectedRow("ID")
                            End If
                        Next
                        Filter1 &= ")"
                    ElseIf UseRow IsNot Nothing Then
                        Filter1 &= " AND ControlID=" & UseRow("ID")
                    End If
                End If

            ' Detail1 level adds DetailID1 to the key chain in normal mode; the other mode matches
            ' DetailID1 against the row's ID.
            Case AccTools.AccTypes.BookType.Detail1
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each n As Control In AccForm.Controls
                            If n.GetType Is GetType(AccTools.AccAccountFull) Then
                                Dim acc = DirectCast(n, AccTools.AccAccountFull)
                                If acc.SelectedRow IsNot Nothing Then Filter1 &= " OR (TotalID=" & acc.SelectedRow("TotalID") & " AND ControlID=" & acc.SelectedRow("ControlID") & " AND DetailID1=" & acc.SelectedRow("DetailID1") & ")"
                            End If
                        Next
                        Filter1 &= ")"
                    ElseIf UseRow IsNot Nothing Then
                        Filter1 &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID") & " AND DetailID1=" & UseRow("DetailID1")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each n As Control In AccForm.Controls
                            If n.GetType Is GetType(AccTools.AccAccountFull) Then
                                Dim acc = DirectCast(n, AccTools.AccAccountFull)
                                If acc.SelectedRow IsNot Nothing Then Filter1 &= " OR DetailID1=" & acc.SelectedRow("ID")
                            End If
                        Next
                        Filter1 &= ")"
                    ElseIf UseRow IsNot Nothing Then
                        Filter1 &= " AND DetailID1=" & UseRow("ID")

                    End If
                End If

            ' Detail2 level uses all four key columns in normal mode; the other mode matches
            ' DetailID2 against the row's ID.
            Case AccTools.AccTypes.BookType.Detail2
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each n As Control In AccForm.Controls
                            If n.GetType Is GetType(AccTools.AccAccountFull) Then
                                Dim acc = DirectCast(n, AccTools.AccAccountFull)
                                If acc.SelectedRow IsNot Nothing Then Filter1 &= " OR (TotalID=" & acc.SelectedRow("TotalID") & " AND ControlID=" & acc.SelectedRow("ControlID") & " AND DetailID1=" & acc.SelectedRow("DetailID1") & " AND DetailID2=" & acc.SelectedRow("DetailID2") & ")"
                            End If
                        Next
                        Filter1 &= ")"
                    ElseIf UseRow IsNot Nothing Then
                        Filter1 &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID") & " AND DetailID1=" & UseRow("DetailID1") & " AND DetailID2=" & UseRow("DetailID2")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each n As Control In AccForm.Controls
                            If n.GetType Is GetType(AccTools.AccAccountFull) Then
                                Dim acc = DirectCast(n, AccTools.AccAccountFull)
                                If acc.SelectedRow IsNot Nothing Then Filter1 &= " OR DetailID2=" & acc.SelectedRow("ID")
                            End If
                        Next
                        Filter1 &= ")"
                    ElseIf UseRow IsNot Nothing Then
                        Filter1 &= " AND DetailID2=" & UseRow("ID")

                    End If
                End If

            ' The Journal has no account constraint; only rows with a positive ID are kept.
            Case AccTools.AccTypes.BookType.Journal
                Filter1 &= " AND ID>0 "
        End Select
        ' Keeps items that appear in AccSelAndBuyForm1 under the goods account, matching only its
        ' non-zero key parts. It also keeps items on sell-factor trucks whose order keys equal all
        ' four parts exactly. The trailing parentheses close the nested subqueries and the outer
        ' group.
        If acGoodsType.Enabled AndAlso acGoodsType.SelectedRow IsNot Nothing Then
            Dim Row = DirectCast(acGoodsType.SelectedRow, AccWinData.dsAccounts.AccListRow)

            Filter1 &= " AND ( ItemID in (Select DocItemID from AccSelAndBuyForm1 WITH(NOLOCK) where TotalID=" & Row.TotalID
            If Row.ControlID > 0 Then Filter1 &= " AND ControlID=" & Row.ControlID
            If Row.DetailID1 > 0 Then Filter1 &= " AND DetailID1=" & Row.DetailID1
            If Row.DetailID2 > 0 Then Filter1 &= " AND DetailID2=" & Row.DetailID2
            Filter1 &= ")"

            Filter1 &= "       OR ItemID in (Select DocItemID from AccSellFactorTrucks WITH(NOLOCK) where SellFactorID in (Select ID from AccSellFactor WITH(NOLOCK) WHERE OrderTotalID=" & Row.TotalID & " AND OrderControlID=" & Row.ControlID & " AND OrderDetailID1=" & Row.DetailID1 & " AND OrderDetailID2=" & Row.DetailID2 & " )))"
        End If


        ' A checked cbPermanent keeps only rows with IsPermanent=0.
        If cbPermanent.Checked Then
            Filter1 &= " AND IsPermanent=0 "
        End If
        ' Flags values 0, 2 and 3 are each dropped unless their checkbox is ticked.
        If Not cbNote.Checked Then
            Filter1 &= " and Flags <> 0 "
        End If
        If Not cbInitial.Checked Then
            Filter1 &= " and Flags <> 2 "
        End If
        If Not cbTerminator.Checked Then
            Filter1 &= " and Flags <> 3 "
        End If

        ' Filter covers everything before the start date. Filter1 runs from the start date to the
        ' end of the end date, because .997 is the last millisecond value that SQL Server datetime
        ' can store. Invariant culture with style 111 keeps the yyyy/MM/dd text in Gregorian form
        ' with Latin digits.
        If rbByDate.Checked Then
            Filter = Filter1 & " AND DocDate <  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
            Filter1 &= " AND DocDate >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate <= Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd 23\:59\:59.997", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        ElseIf rbByDocNo.Checked Then
            ' By document number, Filter takes numbers below txtDocFrom and Filter1 takes
            ' txtDocFrom through txtDocTo inclusive.
            Filter = Filter1 & " AND Number < " & txtDocFrom.Value
            Filter1 &= " AND Number >= " & txtDocFrom.Value & " AND Number <=" & txtDocTo.Value
        Else
            ' With neither range option chosen, Filter1 has no range bound, while Filter is still
            ' cut at the start date.
            Filter = Filter1 & " AND DocDate <  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        End If


        ' True tells the caller to call again for the next account in the From/To run.
        Return MultiAccount
    End Function

End Class
