' Builds the text filters for a ledger report, sets up the date and document-number ranges when
' the panel loads, keeps the four range radio buttons exclusive, and opens the LedgerShow window.
' ComputeLedgerFilter fills two ByRef strings. Filter1 holds rows inside the chosen range and
' Filter holds rows before its start. When an account range is chosen, the function walks the
' filtered AccList view one account per call, using the shared NextRow and DoNext state.
' ShowReport first checks the selection with ValidateOk and then hands the preselected items to a
' new report window.
Option Strict Off
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorTools
Imports FenletorLib
Partial Public Class LedgerPanel
    Inherits AccTools.BaseForm
    ''' <summary>
    ''' Index of the next account to take from the filtered AccList default view during a range
    ''' walk. It is reset to 0 each time a new range filter is applied.
    ''' </summary>
    Private NextRow As Integer
    ''' <summary>
    ''' Each call builds filters for one account. The result is True while more accounts of a range
    ''' remain. The last account of a range returns False with its filters fully built. A single
    ''' account that is not found also returns False, but with only the base filters built.
    ''' </summary>
    Public Function ComputeLedgerFilter(ByVal dsoAcc As dsAccounts, ByRef Filter1 As String, ByRef Filter As String) As Boolean
        ' Both strings start with a condition that is always present, so every later condition can
        ' simply be appended with a leading AND.
        ComputeLedgerFilter = True
        Filter1 = " not TotalID is null "
        Filter = " not TotalID is null "
        ' DoNext already True means a walk started by an earlier call is still running, so the
        ' view's sort and filter are kept and only the next row is taken.
        If Not DoNext Then
            If acAccountTo.SelectedRow IsNot Nothing AndAlso rbTypeNormal.Checked Then
                dsoAcc.AccList.DefaultView.Sort = "Code"
                ' Code is compared as text, so the range is ordered by characters, not by number.
                ' For example, '10' to '20' also includes '105'. Sorting by Code makes the walk
                ' follow that order.
                dsoAcc.AccList.DefaultView.RowFilter = " Code >= '" & acAccount.SelectedRow("Code") & "' AND Code <= '" & acAccountTo.SelectedRow("Code") & "'"
                ' Keeps only accounts at the report's level: a level's own ID is nonzero and the
                ' ID one level below is zero. For example, Control means ControlID>0 and
                ' DetailID1=0.
                Select Case Type
                    Case AccTypes.BookType.Total : dsoAcc.AccList.DefaultView.RowFilter &= " AND ControlID=0 "
                    Case AccTypes.BookType.Control : dsoAcc.AccList.DefaultView.RowFilter &= " AND ControlID>0 AND DetailID1=0"
                    Case AccTypes.BookType.Detail1 : dsoAcc.AccList.DefaultView.RowFilter &= " AND DetailID1>0 AND DetailID2=0"
                    Case AccTypes.BookType.Detail2 : dsoAcc.AccList.DefaultView.RowFilter &= " AND DetailID2>0"
                End Select
                DoNext = dsoAcc.AccList.DefaultView.Count > 0
                NextRow = 0
            End If
            ComputeLedgerFilter = DoNext
        End If
        If DoNext Then
            UseRow = dsoAcc.AccList.DefaultView.Item(NextRow).Row
            NextRow += 1
            ' On the last row the view filter is cleared and DoNext drops to False, so the next
            ' call starts again from the selection. With 3 accounts the calls return True, True,
            ' False.
            If NextRow >= dsoAcc.AccList.DefaultView.Count Then dsoAcc.AccList.DefaultView.RowFilter = "" : DoNext = False
            ComputeLedgerFilter = DoNext
        Else
            ' Single-account path, also reached when a range matched nothing. If the code is not
            ' found, the function returns before any level, goods, flag or range conditions are
            ' added.
            dsoAcc.AccList.DefaultView.RowFilter = "Code='" & acAccount.SelectedRow("Code") & "'"
            If dsoAcc.AccList.DefaultView.Count > 0 Then
                UseRow = dsoAcc.AccList.DefaultView.Item(0).Row
                ComputeLedgerFilter = True
            Else
                Return False
            End If
        End If
        ' With rbTypeNormal, rows are matched on the account's own hierarchy keys, one more key
        ' for each deeper level. Otherwise the level's column is compared with the account's ID.
        Select Case Type
            Case AccTypes.BookType.Total
                If rbTypeNormal.Checked Then
                    ' With more than one control in AccForm, each AccAccountFull that has a
                    ' selection adds an OR term. The "(1=0" seed makes the group false when
                    ' nothing is selected, and it lets every term start with OR. For example,
                    ' TotalIDs 4 and 7 give " AND (1=0 OR TotalID=4 OR TotalID=7)". This path
                    ' reads the controls, not UseRow.
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each frm As Control In AccForm.Controls
                            If frm.GetType Is GetType(AccAccountFull) Then
                                With CType(frm, AccAccountFull)
                                    If .SelectedRow IsNot Nothing Then Filter1 &= " OR TotalID=" & .SelectedRow("TotalID")
                                End With
                            End If
                        Next
                        Filter1 &= ")"
                    Else
                        If UseRow IsNot Nothing Then Filter1 &= " AND TotalID=" & UseRow("TotalID")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each frm As Control In AccForm.Controls
                            If frm.GetType Is GetType(AccAccountFull) Then
                                With CType(frm, AccAccountFull)
                                    If .SelectedRow IsNot Nothing Then Filter1 &= " OR TotalID=" & .SelectedRow("ID")
                                End With
                            End If
                        Next
                        Filter1 &= ")"
                    Else
                        If UseRow IsNot Nothing Then Filter1 &= " AND TotalID=" & UseRow("ID")
                    End If
                End If
            ' Control level needs the TotalID and ControlID pair to match together, so the same
            ' ControlID under a different total is excluded.
            Case AccTypes.BookType.Control
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each frm As Control In AccForm.Controls
                            If frm.GetType Is GetType(AccAccountFull) Then
                                With CType(frm, AccAccountFull)
                                    If .SelectedRow IsNot Nothing Then Filter1 &= " OR (TotalID=" & .SelectedRow("TotalID") & " AND ControlID=" & .SelectedRow("ControlID") & ")"
                                End With
                            End If
                        Next
                        Filter1 &= ")"
                    Else
                        If UseRow IsNot Nothing Then Filter1 &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each frm As Control In AccForm.Controls
                            If frm.GetType Is GetType(AccAccountFull) Then
                                With CType(frm, AccAccountFull)
                                    If .SelectedRow IsNot Nothing Then Filter1 &= " OR ControlID=" & .SelectedRow("ID")
                                End With
                            End If
                        Next
                        Filter1 &= ")"
                    Else
                        If UseRow IsNot Nothing Then Filter1 &= " AND ControlID=" & UseRow("ID")
                    End If
                End If
            ' Detail1 adds DetailID1 to the pair. In the other mode, DetailID1 alone is compared
            ' with the account's ID.
            Case AccTypes.BookType.Detail1
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each frm As Control In AccForm.Controls
                            If frm.GetType Is GetType(AccAccountFull) Then
                                With CType(frm, AccAccountFull)
                                    If .SelectedRow IsNot Nothing Then Filter1 &= " OR (TotalID=" & .SelectedRow("TotalID") & " AND ControlID=" & .SelectedRow("ControlID") & " AND DetailID1=" & .SelectedRow("DetailID1") & ")"
                                End With
                            End If
                        Next
                        Filter1 &= ")"
                    Else
                        If UseRow IsNot Nothing Then Filter1 &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID") & " AND DetailID1=" & UseRow("DetailID1")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each frm As Control In AccForm.Controls
                            If frm.GetType Is GetType(AccAccountFull) Then
                                With CType(frm, AccAccountFull)
                                    If .SelectedRow IsNot Nothing Then Filter1 &= " OR DetailID1=" & .SelectedRow("ID")
                                End With
                            End If
                        Next
                        Filter1 &= ")"
                    Else
                        If UseRow IsNot Nothing Then Filter1 &= " AND DetailID1=" & UseRow("ID")
                    End If
                End If
            ' Detail2 matches the full four-key path of the account, or DetailID2 against its ID.
            Case AccTypes.BookType.Detail2
                If rbTypeNormal.Checked Then
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each frm As Control In AccForm.Controls
                            If frm.GetType Is GetType(AccAccountFull) Then
                                With CType(frm, AccAccountFull)
                                    If .SelectedRow IsNot Nothing Then Filter1 &= " OR (TotalID=" & .SelectedRow("TotalID") & " AND ControlID=" & .SelectedRow("ControlID") & " AND DetailID1=" & .SelectedRow("DetailID1") & " AND DetailID2=" & .SelectedRow("DetailID2") & ")"
                                End With
                            End If
                        Next
                        Filter1 &= ")"
                    Else
                        If UseRow IsNot Nothing Then Filter1 &= " AND TotalID=" & UseRow("TotalID") & " AND ControlID=" & UseRow("ControlID") & " AND DetailID1=" & UseRow("DetailID1") & " AND DetailID2=" & UseRow("DetailID2")
                    End If
                Else
                    If AccForm.Count > 1 Then
                        Filter1 &= " AND (1=0"
                        For Each frm As Control In AccForm.Controls
                            If frm.GetType Is GetType(AccAccountFull) Then
                                With CType(frm, AccAccountFull)
                                    If .SelectedRow IsNot Nothing Then Filter1 &= " OR DetailID2=" & .SelectedRow("ID")
                                End With
                            End If
                        Next
                        Filter1 &= ")"
                    Else
                        If UseRow IsNot Nothing Then Filter1 &= " AND DetailID2=" & UseRow("ID")
                    End If
                End If
            ' Journal adds no account condition and keeps only rows with a positive ID.
            Case AccTypes.BookType.Journal
                Filter1 &= " AND ID>0 "
        End Select
        ' Limits rows to items linked to the selected goods type, through either of two
        ' subqueries. The first subquery adds the lower keys only when they are above zero, so a
        ' higher-level goods type also matches the items beneath it. The second subquery compares
        ' all four order keys, zeros included. WITH(NOLOCK) is the SQL Server table hint for
        ' reading without shared locks.
        If acGoodsType.Enabled AndAlso acGoodsType.SelectedRow IsNot Nothing Then
            Dim LC = CType(acGoodsType.SelectedRow, dsAccounts.AccListRow)
            Filter1 &= " AND ( ItemID in (Select DocItemID from AccSelAndBuyForm1 WITH(NOLOCK) where TotalID=" & LC.TotalID
            If LC.ControlID > 0 Then Filter1 &= " AND ControlID=" & LC.ControlID
            If LC.DetailID1 > 0 Then Filter1 &= " AND DetailID1=" & LC.DetailID1
            If LC.DetailID2 > 0 Then Filter1 &= " AND DetailID2=" & LC.DetailID2
            Filter1 &= ")"
            Filter1 &= "       OR ItemID in (Select DocItemID from AccSellFactorTrucks WITH(NOLOCK) where SellFactorID in (Select ID from AccSellFactor WITH(NOLOCK)" &
                " WHERE OrderTotalID=" & LC.TotalID &
                " AND OrderControlID=" & LC.ControlID &
                " AND OrderDetailID1=" & LC.DetailID1 &
                " AND OrderDetailID2=" & LC.DetailID2 & " )))"
            LC = Nothing
        End If
        ' When the box is checked, rows with a nonzero IsPermanent are excluded.
        If cbPermanent.Checked Then Filter1 &= " AND IsPermanent=0 "
        ' Each unchecked box removes one Flags value, so with all three unchecked, rows with Flags
        ' 0, 2 and 3 are all dropped.
        If Not cbNote.Checked Then Filter1 &= " and Flags <> 0 "
        If Not cbInitial.Checked Then Filter1 &= " and Flags <> 2 "
        If Not cbTerminator.Checked Then Filter1 &= " and Flags <> 3 "
        ' Filter is copied from Filter1 before any range is appended. Both therefore share the
        ' account, goods and flag conditions, and differ only in the range part.
        If rbByDate.Checked Then
            ' Dates are formatted with the invariant culture as yyyy/MM/dd, which matches Convert
            ' style 111. The GeorgianValue of each picked date is used.
            Filter = Filter1 & " AND DocDate <  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
            ' The upper bound is the day after To, with a strict less-than, so rows later in the
            ' To day that carry a time part are still included.
            Filter1 &= " AND DocDate >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        ElseIf rbByDocNo.Checked Then
            ' The number range is inclusive. For example, From 5 and To 9 give Filter Number<5 and
            ' Filter1 Number>=5 AND Number<=9.
            Filter = Filter1 & " AND Number < " & txtDocFrom.Value
            Filter1 &= " AND Number >= " & txtDocFrom.Value & " AND Number <=" & txtDocTo.Value
        Else
            ' For rbByAll and rbByEndDate, Filter1 gets no range condition here, but Filter still
            ' takes the rows dated before txtDateFrom.
            Filter = Filter1 & " AND DocDate <  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        End If
    End Function

    ''' <summary>
    ''' Outside the designer, this seeds the range controls from the Document data.
    ''' </summary>
    Private Sub Ledger_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            acAccount.Focus()
            Using acDoc As New Document
                ' Runs before the date checks below, so those checks see whatever dates this
                ' handler sets.
                cbCurYear_CheckedChanged(Nothing, e)
                ' When GetCount reports no documents, a notice is shown and loading still
                ' continues.
                If acDoc.GetCount("") <= 0 Then
                    AzMsgBox.Show("اطلاعات اسناد وجود ندارد، ابتدا اسناد را وارد نمایید", "توجه")
                End If
                Me.Cursor = Cursors.WaitCursor
                cbStandardBooks.Checked = AccToolsSettings.StandardBooks
                ' A picker at year 1385 or earlier takes the first document date. A year of 0
                ' after that falls back to a new default PersianDate.
                If txtDateFrom.DateValue.Year <= 1385 Then txtDateFrom.DateValue = New PersianDate(acDoc.GetFirstDate)
                If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
                ' LastDocDate keeps the last document date as read here.
                LastDocDate = acDoc.GetLastDate
                If txtDateTo.DateValue.Year <= 1385 Then txtDateTo.DateValue = New PersianDate(LastDocDate)
                If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
                ' Document numbers run from 1 to the last number. From and To are set to the two
                ' ends, so the whole span is selected by default.
                txtDocFrom.Minimum = 1
                txtDocFrom.Maximum = acDoc.GetLastNumber
                txtDocTo.Minimum = txtDocFrom.Minimum
                txtDocTo.Maximum = txtDocFrom.Maximum
                txtDocFrom.Value = txtDocFrom.Minimum
                txtDocTo.Value = txtDocFrom.Maximum

                ' The end-date pickers start as copies of the main date range.
                txtEndDateFrom.DateValue = txtDateFrom.DateValue
                txtEndDateTo.DateValue = txtDateTo.DateValue
                Me.Cursor = Cursors.Default
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Shared by the four range buttons. The Created guard skips events raised while the form is
    ''' still being built.
    ''' </summary>
    Private Sub rbByDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByEndDate.CheckedChanged, rbByDocNo.CheckedChanged, rbByDate.CheckedChanged, rbByAll.CheckedChanged
        If Created Then
            SuspendLayout()
            ' The reset runs whenever rbByAll changes, on being unchecked as well as checked. It
            ' sets the dates and document numbers back to the full span of the documents.
            If sender Is rbByAll Then
                Using acDoc As New Document
                    txtDateFrom.DateValue = New PersianDate(acDoc.GetFirstDate)
                    If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
                    txtDateTo.DateValue = New PersianDate(acDoc.GetLastDate)
                    If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
                    txtDocFrom.Maximum = acDoc.GetLastNumber
                    txtDocTo.Minimum = txtDocFrom.Minimum
                    txtDocTo.Maximum = txtDocFrom.Maximum
                    txtDocFrom.Value = txtDocFrom.Minimum
                    txtDocTo.Value = txtDocFrom.Maximum

                    txtEndDateFrom.DateValue = txtDateFrom.DateValue
                    txtEndDateTo.DateValue = txtDateTo.DateValue
                End Using
            End If
            ' In end-date mode the end-date display is forced on and cannot be turned off.
            cbShowEndDate.Enabled = Not rbByEndDate.Checked
            If rbByEndDate.Checked Then cbShowEndDate.Checked = True
            ' The button that became checked unchecks the other three by hand. Each uncheck raises
            ' this handler again, but with an unchecked sender, so none of these blocks repeats.
            If sender Is rbByAll AndAlso rbByAll.Checked Then
                If rbByDate.Checked Then rbByDate.Checked = False
                If rbByDocNo.Checked Then rbByDocNo.Checked = False
                If rbByEndDate.Checked Then rbByEndDate.Checked = False
            End If
            If sender Is rbByDate AndAlso rbByDate.Checked Then
                If rbByAll.Checked Then rbByAll.Checked = False
                If rbByDocNo.Checked Then rbByDocNo.Checked = False
                If rbByEndDate.Checked Then rbByEndDate.Checked = False
            End If
            If sender Is rbByDocNo AndAlso rbByDocNo.Checked Then
                If rbByDate.Checked Then rbByDate.Checked = False
                If rbByAll.Checked Then rbByAll.Checked = False
                If rbByEndDate.Checked Then rbByEndDate.Checked = False
            End If
            If sender Is rbByEndDate AndAlso rbByEndDate.Checked Then
                If rbByDate.Checked Then rbByDate.Checked = False
                If rbByDocNo.Checked Then rbByDocNo.Checked = False
                If rbByAll.Checked Then rbByAll.Checked = False
            End If
            ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' When acAccount is enabled, an account, cost center or project must be chosen. In normal
    ''' mode, an account row whose RemSumCredit is null is refused with a permission message.
    ''' </summary>
    Private Function ValidateOk() As Boolean
        If acAccount.Enabled AndAlso acAccount.SelectedRow Is Nothing AndAlso acCostCenterFrom.SelectedRow Is Nothing AndAlso acProjectFrom.SelectedRow Is Nothing Then
            AzMsgBox.Show("لازم است حساب را مشخص نمایید.", "توجه نمایید")
            Return False
        ElseIf acAccount.SelectedRow IsNot Nothing AndAlso rbTypeNormal.Checked AndAlso CType(acAccount.SelectedRow, dsAccounts.AccListRow).IsRemSumCreditNull Then
            AzMsgBox.Show("شما مجوز مشاهده اطلاعات این حساب را ندارید." & vbNewLine & "لطفاً حساب دیگری انتخاب كنید.", "توجه نمایید")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Forwards ShowDocument events from the report window to this panel's own subscribers.
    ''' </summary>
    Private Sub frmLedgerShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub


    ''' <summary>
    ''' Every call opens a new LedgerShow window under the same MDI parent.
    ''' </summary>
    Public Sub ShowReport()
        If ValidateOk() Then
            With New LedgerShow
                AddHandler .ShowDocument, AddressOf frmLedgerShow_ShowDocument
                .MdiParent = Me.MdiParent
                Dim ShowFactorNum As Boolean = False
                ' Factor numbers matter only for Journal when combined reports are off.
                ' JournalFactorNumShow 1 keeps them hidden, 2 shows them, and 3 asks through a
                ' dialog in which Yes shows them. Any other value leaves them hidden.
                If Me.Type = AccTypes.BookType.Journal AndAlso AccToolsSettings.UseCombinedReports = False Then
                    Select Case SharedData.AppConfig.Global.JournalFactorNumShow
                        Case 1
                            ShowFactorNum = False
                        Case 2
                            ShowFactorNum = True
                        Case 3
                            With New LedgerSelectFactorType
                                If .ShowDialog = Windows.Forms.DialogResult.Yes Then ShowFactorNum = True
                            End With
                    End Select
                End If
                ' ShowFactorNum and the preselected items are passed to the new report window.
                .Show(Me, ShowFactorNum, _PreSelectItems)
            End With
        End If
    End Sub
End Class
