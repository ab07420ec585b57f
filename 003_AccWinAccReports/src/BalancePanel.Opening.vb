' Sets up the balance-report panel. Show picks the ledger level, enables the print and show
' buttons from the current user's report access bits, and only then opens the form. On load, the
' date and document-number ranges are filled from the stored documents. The show button opens a
' BalanceShow window and passes its ShowDocument events on from this panel. A shared helper turns
' the saved sell-factor settings into a SQL filter on BuyType.
Imports AccWin.AccTools, FenletorLib, FenletorTools, Tools
Imports System.Windows.Forms.Keys
Imports System.Windows.Forms.Control
Imports System.Windows.Forms.Cursors
Imports AccWinData

Partial Public Class BalancePanel
    Inherits BaseFormRad

    ''' <summary>
    ''' Reads and writes the six-column check box directly, so this property holds no state of its
    ''' own; CBool converts any value that is assigned.
    ''' </summary>
    Public Property Is6Col
        Get
            Return cb6Col.Checked
        End Get
        Set(value)
            cb6Col.Checked = CBool(value)
        End Set
    End Property

    Public Property type() As AccTypes.BookType
        Get
            Return _Type
        End Get
        Set(ByVal value As AccTypes.BookType)
            _Type = value
        End Set
    End Property

    Private Sub FillSystemList()
        ' Passes CurYear when the current-year box is checked, otherwise 0; each returned item is
        ' a comma-separated pair that is split below.
        DBList = PublicValues.AccWinDatabSelist(IIf(cbCurYear.Checked, CurYear, 0))

        pnlList.Controls.Clear()
        For i As Integer = 0 To DBList.Count - 1
            Dim chk As New CheckBox
            ' The first part becomes the label and the second is kept in Tag; a box starts checked
            ' only when its Tag equals the main connection's database name.
            chk.Text = DBList.Item(i).ToString.Split(CChar(","))(0)
            chk.Tag = DBList.Item(i).ToString.Split(CChar(","))(1)
            chk.Checked = chk.Tag = SharedData.MainConnection.Database
            chk.Height = 8
            chk.AutoSize = True
            chk.Dock = DockStyle.Top
            pnlList.Controls.Add(chk)
        Next
    End Sub

    Public Shadows Sub Show(ByVal Type As AccTypes.BookType)
        _Type = Type
        acAccount.Enabled = True
        ' Each level reads its own pair of bits from the user's report access mask: the higher bit
        ' enables printing and the lower bit showing. For example, Total needs 524288 to print and
        ' 262144 to show. The level also sets how deep the account picker selects, from 0 for
        ' Total to 3 for Detail2, and Total turns the picker off.
        Select Case _Type
            Case AccTypes.BookType.Total
                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 524288L) > 0
                btnShow.Enabled = (PublicValues.CurUser.Access.Reports And 262144L) > 0
                Text = "تهیه تراز كل"
                acAccount.Enabled = False
                acAccount.SelectionLevel = 0
            Case AccTypes.BookType.Control
                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 2097152L) > 0
                btnShow.Enabled = (PublicValues.CurUser.Access.Reports And 1048576L) > 0
                Text = "تهیه تراز معین"
                acAccount.SelectionLevel = 1
            Case AccTypes.BookType.Detail1
                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 8388608L) > 0
                btnShow.Enabled = (PublicValues.CurUser.Access.Reports And 4194304L) > 0
                Text = "تهیه تراز تفصیلی"
                acAccount.SelectionLevel = 2
            Case AccTypes.BookType.Detail2
                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 33554432L) > 0
                btnShow.Enabled = (PublicValues.CurUser.Access.Reports And 16777216L) > 0
                Text = "تهیه تراز تفصیلی در تفصیلی"
                acAccount.SelectionLevel = 3
        End Select
        ' If neither permission is granted, the form is not shown and the call returns without a
        ' message; the menu items copy the button states so both entry points agree.
        If btnPrint.Enabled OrElse btnShow.Enabled Then
            miPrint.Enabled = btnPrint.Enabled
            miShow.Enabled = btnShow.Enabled
            MyBase.Show()
        End If
    End Sub

    Private Sub BalancePanel_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F7 AndAlso e.Modifiers = Keys.Control Then
            AzMsgBox.Show("F7")
        End If
    End Sub

    Private Sub BalancePanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        Using Doc As New Document
            ' An empty document set only produces a warning; the ranges below are still filled.
            If Doc.GetCount("") <= 0 Then
                AzMsgBox.Show("اطلاعات اسناد وجود ندارد، ابتدا اسناد را وارد نمایید", "توجه")
            End If
            Cursor = WaitCursor
            txtDateFrom.DateValue = New PersianDate(Doc.GetFirstDate())
            ' A year of 0 means no usable date came back, so a default-constructed PersianDate is
            ' used instead; the same check follows for the last date.
            If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
            txtDateTo.DateValue = New PersianDate(Doc.GetLastDate())
            If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
            txtDocFrom.Minimum = 0
            txtDocFrom.Maximum = Doc.GetLastNumber
            txtDocTo.Minimum = txtDocFrom.Minimum
            txtDocTo.Maximum = txtDocFrom.Maximum
            ' Both number boxes share the range from 0 to the last document number, and the
            ' starting values select that whole range.
            txtDocFrom.Value = txtDocFrom.Minimum
            txtDocTo.Value = txtDocFrom.Maximum
            Cursor = [Default]
        End Using
    End Sub

    Private Sub rbByDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByDocNo.CheckStateChanged, rbByDate.CheckStateChanged, rbByAll.CheckStateChanged
        ' Only the panel for the selected mode is enabled, so choosing all disables both.
        pnlByDate.Enabled = rbByDate.IsChecked
        pnlByDocNo.Enabled = rbByDocNo.IsChecked
    End Sub

    Private Function ValidateOk() As Boolean
        Return True
    End Function

    Private Sub frmBalanceShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If Not ValidateOk() Then Exit Sub
        Dim frm As New BalanceShow
        ' Passing the event on lets callers of this panel react when a document is requested from
        ' the opened report.
        AddHandler frm.ShowDocument, AddressOf frmBalanceShow_ShowDocument
        frm.MdiParent = MdiParent
        frm.Show(Me)
    End Sub

    Public Shared Function SellFactorSellBuyType() As String
        ' An empty string means no filter; it is returned when the setting is unchecked or no type
        ' bit is set.
        If My.MySettings.Default.cbLengerShowSellFactor <> CheckState.Checked Then Return ""
        Dim ret, Types As String
        Types = ""
        Dim sFlags = My.MySettings.Default.LengerShowSellFactorFlags
        ' Bits 1 to 512 each add BuyType codes, and bits 2 and 4 add two codes each. With flags 3,
        ' Types becomes ",0,1,10".
        If (sFlags And 1) > 0 Then Types &= ",0"
        If (sFlags And 2) > 0 Then Types &= ",1,10"
        If (sFlags And 4) > 0 Then Types &= ",2,11"
        If (sFlags And 8) > 0 Then Types &= ",3"
        If (sFlags And 16) > 0 Then Types &= ",4"
        If (sFlags And 32) > 0 Then Types &= ",5"
        If (sFlags And 64) > 0 Then Types &= ",6"
        If (sFlags And 128) > 0 Then Types &= ",7"
        If (sFlags And 256) > 0 Then Types &= ",8"
        If (sFlags And 512) > 0 Then Types &= ",9"
        If Types = "" Then
            Return ""
        End If
        ' Substring(1) drops the leading comma. Without bit 1024, the filter also requires the
        ' factor's ID to appear in AccSellFactorTrucks; for example, flags 3 give "BuyType in
        ' (0,1,10) AND O.ID in (...)".
        If (sFlags And 1024) > 0 Then
            ret = "BuyType in (" & Types.Substring(1) & ")"
        Else
            ret = "BuyType in (" & Types.Substring(1) & ") AND O.ID in (Select SellFactorID from AccSellFactorTrucks WITH(NOLOCK))"
        End If
        Return ret
    End Function
End Class
