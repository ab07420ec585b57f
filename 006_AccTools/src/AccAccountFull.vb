Imports System.ComponentModel
Imports AccWinData

''' <summary>
''' The account picker: the code and the title of an account of the chart (SharedData.dsoAccounts.AccList).
''' A code typed and confirmed with Enter selects its account; a title typed opens the list of the
''' accounts whose titles hold it, to choose from. The accounts offered are limited by AccType,
''' SelectionLevel, SelectLeaf and the ID lists. AccSelected is raised when an account is chosen.
''' </summary>
<DefaultEvent("AccSelected")>
Public Class AccAccountFull
    Inherits UserControl

    ''' <summary>The account chosen: its AccList row (Nothing when the picker was cleared).</summary>
    Public Class AccSelectedEventClass
        Inherits EventArgs
        ''' <summary>
        ''' The chosen AccList row, or Nothing when the picker was cleared; handlers should test for
        ''' Nothing before reading its columns.
        ''' </summary>
        Public ReadOnly Row As DataRow
        Public Sub New(ByVal Row As DataRow)
            Me.Row = Row
        End Sub
    End Class

    ''' <summary>
    ''' Raised by SetSelected only when the row changes by reference, after both boxes already show
    ''' the new account.
    ''' </summary>
    Public Event AccSelected(ByVal sender As Object, ByVal e As AccSelectedEventClass)

    Friend WithEvents txtCode As New TextBox
    ''' <summary>The title box (callers read and focus it).</summary>
    Public WithEvents txtTitle As New TextBox
    Private WithEvents lblRemainder As New Label
    Private WithEvents lstAccounts As New ListBox
    ''' <summary>
    ''' Built the first time ShowMatches has matches to show, then reused; it is Nothing until then,
    ''' so each use checks it.
    ''' </summary>
    Private Popup As ToolStripDropDown
    Private _SelectedRow As DataRow
    ''' <summary>
    ''' True while SetSelected writes the boxes, so the title's TextChanged does not open the list
    ''' on text the code put there.
    ''' </summary>
    Private Changing As Boolean

    Public Sub New()
        MyBase.New()
        txtCode.Dock = DockStyle.Right
        txtCode.Width = 110
        txtCode.RightToLeft = RightToLeft.No
        txtCode.TextAlign = HorizontalAlignment.Left
        txtTitle.Dock = DockStyle.Fill
        lblRemainder.Dock = DockStyle.Left
        lblRemainder.AutoSize = True
        lblRemainder.TextAlign = ContentAlignment.MiddleLeft
        lblRemainder.Visible = False
        ' txtTitle is added first because docking is laid out from the last control added back to
        ' the first. The code box takes the right edge, the label the left, and the title fills
        ' what is left.
        Controls.Add(txtTitle)
        Controls.Add(txtCode)
        Controls.Add(lblRemainder)
        lstAccounts.IntegralHeight = False
        lstAccounts.Height = 200
        lstAccounts.RightToLeft = RightToLeft.Yes
        ' The list shows each Item's Text property: the code, then the title.
        lstAccounts.DisplayMember = "Text"
        Size = New Size(300, 24)
    End Sub

#Region " Settings "
    ''' <summary>Only accounts of this kind (AccList.Type); -1 (Undefined) for every kind.</summary>
    <DefaultValue(GetType(AccTypes.AccType), "Undefined")>
    Public Property AccType As AccTypes.AccType = AccTypes.AccType.Undefined
    Public Property CodeType As AccTypes.CodeTypes = AccTypes.CodeTypes.AccCode
    Public Property CommType As AccTypes.CommitteeType1 = AccTypes.CommitteeType1.None
    Public Property SellectType As AccTypes.AccSellectType = AccTypes.AccSellectType.None
    <DefaultValue(False)> Public Property ShowSellectType As Boolean
    <DefaultValue(False)> Public Property AutohideButtons As Boolean
    ''' <summary>Only accounts of this level (1 total .. 4 second detail); 0 (or 10 and more) for every level.</summary>
    <DefaultValue(0)> Public Property SelectionLevel As Integer
    ''' <summary>Only accounts with nothing under them.</summary>
    <DefaultValue(False)> Public Property SelectLeaf As Boolean
    ''' <summary>The list opens as a title is typed.</summary>
    <DefaultValue(True)> Public Property ShowList As Boolean = True
    ''' <summary>Only accounts under these IDs (comma separated) of each level; Nothing or "" for all.</summary>
    Public Property TotalIDs As String
    ''' <summary>
    ''' Each list is a comma-separated set of IDs that InList checks against the matching ID column;
    ''' a row must pass all four lists.
    ''' </summary>
    Public Property ControlIDs As String
    Public Property Detail1IDs As String
    Public Property Detail2IDs As String
    ''' <summary>Only accounts under this total account (an AccTotal row or its ID); Nothing for all.</summary>
    <Browsable(False)> Public Property AccTotal As Object

    ''' <summary>The account's remainder is shown beside it.</summary>
    <DefaultValue(False)>
    Public Property ShowRemainder As Boolean
        Get
            ' The label's own visibility holds this setting; ShowRemainderText keeps its text
            ' current whether it is shown or not.
            Return lblRemainder.Visible
        End Get
        Set(ByVal value As Boolean)
            lblRemainder.Visible = value
        End Set
    End Property

    Private _Remaider As Decimal
    Public Property Remaider As Decimal
        Get
            Return _Remaider
        End Get
        Set(ByVal value As Decimal)
            ' Each change rewrites the label at once.
            _Remaider = value
            ShowRemainderText()
        End Set
    End Property

    Private _RemaiderLabel As String = "مانده:"
    Public Property RemaiderLabel As String
        Get
            Return _RemaiderLabel
        End Get
        Set(ByVal value As String)
            _RemaiderLabel = value
            ShowRemainderText()
        End Set
    End Property

    Private Sub ShowRemainderText()
        ' Rounded to whole units with the current culture's group separators: 1234.6 shows as the
        ' label text followed by 1,235.
        lblRemainder.Text = _RemaiderLabel & " " & _Remaider.ToString("N0")
    End Sub

    <DefaultValue(False)>
    Public Property [ReadOnly] As Boolean
        Get
            ' Both boxes are set together, so reading the code box gives the state of both. While
            ' read-only, Enter and leaving the code box choose nothing, and the list does not
            ' open.
            Return txtCode.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            txtCode.ReadOnly = value
            txtTitle.ReadOnly = value
        End Set
    End Property

    ''' <summary>
    ''' Text is the title box's text, not the account's code; setting it does not choose a row by
    ''' itself.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return txtTitle.Text
        End Get
        Set(ByVal value As String)
            txtTitle.Text = value
        End Set
    End Property
#End Region

#Region " Selection "
    ''' <summary>The AccList row chosen; Nothing when none.</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property SelectedRow As DataRow
        Get
            Return _SelectedRow
        End Get
        Set(ByVal value As DataRow)
            ' Goes through SetSelected, so assigning a row refills both boxes and can raise
            ' AccSelected.
            SetSelected(value)
        End Set
    End Property

    ''' <summary>The chosen account's four IDs (all 0 when none).</summary>
    <Browsable(False)>
    Public ReadOnly Property SelectedAcc As AccConfigurationValues.Account
        Get
            If _SelectedRow Is Nothing Then Return New AccConfigurationValues.Account
            Return New AccConfigurationValues.Account(CLng(_SelectedRow("TotalID")), CLng(_SelectedRow("ControlID")), CLng(_SelectedRow("DetailID1")), CLng(_SelectedRow("DetailID2")))
        End Get
    End Property

    ''' <summary>Chooses an AccList row (Nothing clears the picker); AccSelected is raised when the choice changes.</summary>
    Public Sub SetSelected(ByVal Row As DataRow)
        ' Compared by reference: choosing the row already chosen raises no event, but it still
        ' rewrites both boxes, dropping any text typed since.
        Dim Changed As Boolean = Row IsNot _SelectedRow
        _SelectedRow = Row
        Changing = True
        If Row Is Nothing Then
            txtCode.Text = ""
            txtTitle.Text = ""
        Else
            ' Both values are trimmed, so the boxes never show padding the columns may hold.
            txtCode.Text = CStr(Row("Code")).Trim
            txtTitle.Text = CStr(Row("Title")).Trim
        End If
        Changing = False
        ' Raised after Changing is reset, so handlers see the final texts.
        If Changed Then RaiseEvent AccSelected(Me, New AccSelectedEventClass(Row))
    End Sub

    ''' <summary>Chooses the account with these IDs (all 0 clears the picker).</summary>
    Public Sub SetSelected(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long)
        ' All four IDs 0 means no account and clears the picker.
        If TotalID = 0 AndAlso ControlID = 0 AndAlso DetailID1 = 0 AndAlso DetailID2 = 0 Then
            SetSelected(CType(Nothing, DataRow))
        Else
            ' Unlike the code overload, the row found here is not checked by Offered.
            SetSelected(SharedData.FindAccListRow(TotalID, ControlID, DetailID1, DetailID2))
        End If
    End Sub

    Public Sub SetSelected(ByVal Account As AccConfigurationValues.Account)
        SetSelected(Account.TotalID, Account.ControlID, Account.DetailID1, Account.DetailID2)
    End Sub

    ''' <summary>Chooses the account with a code (among the accounts the picker offers).</summary>
    Public Sub SetSelected(ByVal Code As String)
        ' A code that no offered account has gives Nothing, which clears the picker.
        SetSelected(FindByCode(Code))
    End Sub

    Public Sub SelectAll()
        txtTitle.SelectAll()
    End Sub

    ''' <summary>True while the picker has the focus, that is one of its boxes (the panels wait for it before they stop putting the focus here).</summary>
    Public Shadows ReadOnly Property Focused As Boolean
        Get
            ' ContainsFocus is True when the control or either of its boxes has the focus.
            Return ContainsFocus
        End Get
    End Property
#End Region

#Region " The accounts offered "
    ''' <summary>
    ''' Nothing or "" lets every ID through. Val reads each part as a number, so spaces do not
    ''' matter: with IDs "5, 12" and ID 12, Val(" 12") is 12, giving True. A part with no number
    ''' reads as 0.
    ''' </summary>
    Private Shared Function InList(ByVal IDs As String, ByVal ID As Long) As Boolean
        If String.IsNullOrEmpty(IDs) Then Return True
        For Each s As String In IDs.Split(","c)
            If Val(s) = ID Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The level is the deepest non-zero ID: TotalID 3, ControlID 7, DetailID1 0 and DetailID2 0
    ''' give level 2.
    ''' </summary>
    Private Shared Function LevelOf(ByVal r As DataRow) As Integer
        If CLng(r("DetailID2")) <> 0 Then Return 4
        If CLng(r("DetailID1")) <> 0 Then Return 3
        If CLng(r("ControlID")) <> 0 Then Return 2
        Return 1
    End Function

    ''' <summary>The account kind (AccList.Type) is the one asked: People takes persons (2) and companies (3).</summary>
    Private Function IsOfType(ByVal Type As Integer) As Boolean
        ' People is a group: it matches both persons (2) and companies (3).
        If AccType = AccTypes.AccType.People Then Return Type = 2 OrElse Type = 3
        Return Type = AccType
    End Function

    ''' <summary>The row is one the picker offers.</summary>
    Private Function Offered(ByVal r As DataRow) As Boolean
        ' The tests run from cheapest to costliest; HasChild, which scans the whole table, comes
        ' last.
        If r.RowState = DataRowState.Deleted OrElse r.IsNull("Code") Then Return False
        ' When a kind is asked for, rows with no Type are never offered.
        If AccType <> AccTypes.AccType.Undefined AndAlso (r.IsNull("Type") OrElse Not IsOfType(CInt(r("Type")))) Then Return False
        ' A level outside 1..9 sets no limit. Since LevelOf gives only 1 to 4, a level of 5 to 9
        ' offers nothing.
        If SelectionLevel > 0 AndAlso SelectionLevel < 10 AndAlso LevelOf(r) <> SelectionLevel Then Return False
        If Not InList(TotalIDs, CLng(r("TotalID"))) OrElse Not InList(ControlIDs, CLng(r("ControlID"))) Then Return False
        If Not InList(Detail1IDs, CLng(r("DetailID1"))) OrElse Not InList(Detail2IDs, CLng(r("DetailID2"))) Then Return False
        If AccTotal IsNot Nothing Then
            ' AccTotal may be a row (its ID column is used) or a value that CLng can read as the
            ' total's ID.
            Dim TotalID As Long = If(TypeOf AccTotal Is DataRow, CLng(CType(AccTotal, DataRow)("ID")), CLng(AccTotal))
            If CLng(r("TotalID")) <> TotalID Then Return False
        End If
        If SelectLeaf AndAlso HasChild(r) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' A row has a child when another live row shares its IDs down to its level and has a non-zero
    ''' ID at the next level. Example: r = 3, 7, 0, 0 (level 2) and c = 3, 7, 5, 0 match in the
    ''' first two IDs, and c's DetailID1 is 5, so the result is True. Level 4 rows can have no
    ''' children.
    ''' </summary>
    Private Shared Function HasChild(ByVal r As DataRow) As Boolean
        Dim Level As Integer = LevelOf(r)
        If Level = 4 Then Return False
        Dim Names() As String = {"TotalID", "ControlID", "DetailID1", "DetailID2"}
        For Each c As DataRow In r.Table.Rows
            If c Is r OrElse c.RowState = DataRowState.Deleted Then Continue For
            Dim Same As Boolean = True
            For i As Integer = 0 To Level - 1
                If CLng(c(Names(i))) <> CLng(r(Names(i))) Then Same = False : Exit For
            Next
            If Same AndAlso CLng(c(Names(Level))) <> 0 Then Return True
        Next
        Return False
    End Function

    Private Function FindByCode(ByVal Code As String) As DataRow
        If Code Is Nothing Then Return Nothing
        Code = Code.Trim
        If Code = "" Then Return Nothing
        ' The first offered row in table order whose code matches wins; both sides are compared
        ' without direction marks.
        For Each r As DataRow In SharedData.dsoAccounts.AccList.Rows
            If Offered(r) AndAlso PlainCode(CStr(r("Code"))) = PlainCode(Code) Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>A code without the direction marks of its separators, as it is typed (e.g. "1-03-001").</summary>
    Private Shared Function PlainCode(ByVal Code As String) As String
        ' Removes U+202A, U+202B and U+202C, the Unicode embedding and pop marks, so a stored code
        ' wrapped in them equals the same code typed plainly.
        Return Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Replace(ChrW(&H202C), "").Trim
    End Function

    Private Class Item
        Public Row As DataRow
        Public ReadOnly Property Text As String
            Get
                ' The code, two spaces, then the title: code 101 and title Cash give "101  Cash".
                Return CStr(Row("Code")).Trim & "  " & CStr(Row("Title")).Trim
            End Get
        End Property
    End Class

    Private Sub ShowMatches()
        ' Nothing opens while the list is switched off, while SetSelected is writing the boxes, or
        ' while the title box is read-only.
        If Not ShowList OrElse Changing OrElse txtTitle.ReadOnly Then Return
        ' The typed text and each title pass through the same StandardText call, so they are
        ' compared in the same form, as a substring match.
        Dim Part As String = FenletorLib.Language.StandardText(txtTitle.Text.Trim, True, False)
        lstAccounts.Items.Clear()
        If Part = "" Then
            If Popup IsNot Nothing Then Popup.Close()
            Return
        End If
        For Each r As DataRow In SharedData.dsoAccounts.AccList.Rows
            If Offered(r) AndAlso FenletorLib.Language.StandardText(CStr(r("Title")), True, False).Contains(Part) Then
                lstAccounts.Items.Add(New Item With {.Row = r})
                ' At most 200 matches are listed, in table order; later accounts appear only once
                ' the typed text narrows the list.
                If lstAccounts.Items.Count >= 200 Then Exit For
            End If
        Next
        If lstAccounts.Items.Count = 0 Then
            If Popup IsNot Nothing Then Popup.Close()
            Return
        End If
        ' The first match is preselected so that Enter in the title box chooses it at once.
        lstAccounts.SelectedIndex = 0
        If Popup Is Nothing Then
            Popup = New ToolStripDropDown With {.AutoClose = True, .Padding = Padding.Empty}
            Popup.Items.Add(New ToolStripControlHost(lstAccounts) With {.Padding = Padding.Empty, .AutoSize = False})
        End If
        ' The host and the list are as wide as the picker, but never narrower than 250 pixels.
        Popup.Items(0).Size = New Size(Math.Max(Width, 250), lstAccounts.Height)
        lstAccounts.Width = Math.Max(Width, 250)
        If Not Popup.Visible Then
            ' Opened just below the picker. Focus goes back to the title box so typing continues
            ' there while the list is open.
            Popup.Show(Me, New Point(0, Height))
            txtTitle.Focus()
        End If
    End Sub

    Private Sub ChooseFromList()
        Dim it As Item = TryCast(lstAccounts.SelectedItem, Item)
        ' The list closes first. SetSelected then writes the title with Changing set, so the new
        ' text does not reopen it.
        If Popup IsNot Nothing Then Popup.Close()
        If it IsNot Nothing Then SetSelected(it.Row)
    End Sub
#End Region

#Region " Keys "
    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCode.KeyDown
        ' Enter commits the typed code. A match is chosen and focus moves to the title; an empty
        ' box clears the picker; an unknown code is selected for retyping and the old choice is
        ' kept.
        If e.KeyCode = Keys.Enter AndAlso Not txtCode.ReadOnly Then
            Dim r As DataRow = FindByCode(txtCode.Text)
            If r IsNot Nothing Then
                SetSelected(r)
                txtTitle.Focus()
            ElseIf txtCode.Text.Trim = "" Then
                SetSelected(CType(Nothing, DataRow))
            Else
                txtCode.SelectAll()
            End If
        End If
        ' Every key, Enter included, is passed on as the picker's own KeyDown.
        OnKeyDown(e)
    End Sub

    Private Sub txtCode_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtCode.Validated
        If txtCode.ReadOnly Then Return
        ' Only a code that differs from the chosen row's is looked up, so leaving the box
        ' unchanged raises nothing, and an unknown code clears the picker. With 101 chosen, typing
        ' 102 and tabbing away chooses 102.
        Dim Current As String = If(_SelectedRow Is Nothing, "", CStr(_SelectedRow("Code")).Trim)
        If txtCode.Text.Trim <> Current Then SetSelected(FindByCode(txtCode.Text))
    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTitle.TextChanged
        ' Only typing reaches the list: text set from code while the box lacks focus opens
        ' nothing.
        If txtTitle.Focused Then ShowMatches()
    End Sub

    Private Sub txtTitle_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtTitle.KeyDown
        ' Arrow keys, Enter and Escape act on the list only while it is open; otherwise they
        ' behave as usual.
        Dim Open As Boolean = Popup IsNot Nothing AndAlso Popup.Visible
        Select Case e.KeyCode
            Case Keys.Down
                ' The selection moves in the list while focus stays in the title box, and it stops
                ' at either end.
                If Open AndAlso lstAccounts.SelectedIndex < lstAccounts.Items.Count - 1 Then lstAccounts.SelectedIndex += 1 : e.Handled = True
            Case Keys.Up
                If Open AndAlso lstAccounts.SelectedIndex > 0 Then lstAccounts.SelectedIndex -= 1 : e.Handled = True
            Case Keys.Enter
                ' SuppressKeyPress keeps the Enter from reaching the box as a character.
                If Open Then ChooseFromList() : e.Handled = True : e.SuppressKeyPress = True
            Case Keys.Escape
                If Open Then Popup.Close() : e.Handled = True
        End Select
        ' Keys the list used are not passed on as the picker's KeyDown.
        If Not e.Handled Then OnKeyDown(e)
    End Sub

    Private Sub lstAccounts_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstAccounts.DoubleClick
        ChooseFromList()
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        ' Focus given to the picker itself is passed to the code box.
        txtCode.Focus()
    End Sub

    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        MyBase.OnFontChanged(e)
        ' The boxes and the label follow the picker's font.
        txtCode.Font = Font
        txtTitle.Font = Font
        lblRemainder.Font = Font
    End Sub

    Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
        MyBase.OnBackColorChanged(e)
        ' Colors with any transparency are not passed on, since a TextBox does not accept a
        ' transparent back color.
        If BackColor.A < 255 Then Return
        txtCode.BackColor = BackColor
        txtTitle.BackColor = BackColor
    End Sub
#End Region
End Class
