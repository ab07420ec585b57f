' Sets up a report on cheque, cash and Paya documents. The caller passes the six in/out categories
' through the Show overload, which also lays out the cost-center and project filters from company
' settings and then reveals the form. On load, the date boxes are filled with the combined span of
' the chosen categories when initialization was requested. Toggling any category box works out
' which actions the user's access bits allow and rebuilds the caption. Show and Print both
' validate the selected accounts first; Show opens a separate viewer whose ShowDocument event is
' passed on, while Print fills a report dataset and prints it.
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools.PublicValues
Imports Telerik.WinControls.UI
Imports AccWinData

Public Class ChequePanel
    Inherits AccTools.BaseFormRad
    ''' <summary>
    ''' Set only by the Show overload and read by SetDateRange, which fills the date boxes only when
    ''' it is True. Until the overload runs it stays False, so the dates are left untouched.
    ''' </summary>
    Private _Initilize As Boolean
    ''' <summary>
    ''' The six read-only flags below mirror their check boxes live, so the enable rules, the
    ''' caption and the date-range logic always see the current selection.
    ''' </summary>
    Public ReadOnly Property ChequeIn() As Boolean
        Get
            Return cbChequeIn.Checked
        End Get
    End Property
    Public ReadOnly Property ChequeOut() As Boolean
        Get
            Return cbChequeOut.Checked
        End Get
    End Property
    Public ReadOnly Property CashIn() As Boolean
        Get
            Return cbCashIn.Checked
        End Get
    End Property
    Public ReadOnly Property CashOut() As Boolean
        Get
            Return cbCashOut.Checked
        End Get
    End Property
    Public ReadOnly Property PayaIn() As Boolean
        Get
            Return cbPayaIn.Checked
        End Get
    End Property
    Public ReadOnly Property PayaOut() As Boolean
        Get
            Return cbPayaOut.Checked
        End Get
    End Property

    Public Overloads Sub Show(ByVal ChequeIn As Boolean, ByVal ChequeOut As Boolean, ByVal CashIn As Boolean, ByVal CashOut As Boolean, ByVal PayaIn As Boolean, ByVal PayaOut As Boolean, Optional ByVal Initilize As Boolean = True)
        ' Each assignment that changes a box's state raises the shared ToggleStateChanged handler,
        ' which sets btnPrint/btnShow; the test at the end relies on that having happened.
        cbChequeIn.Checked = ChequeIn
        cbChequeOut.Checked = ChequeOut
        cbCashIn.Checked = CashIn
        cbCashOut.Checked = CashOut
        cbPayaIn.Checked = PayaIn
        cbPayaOut.Checked = PayaOut

        _Initilize = Initilize

        ' Layout depends on which dimensions are on. With neither, the whole filter panel is
        ' removed and the form shrinks to 370; with both it grows to 650; with one it is 590.
        If Not AppConfig.DefDocument.ShowCostCenter AndAlso Not AppConfig.DefDocument.ShowProject Then
            Controls.Remove(ccPanel)
            Height = 370
        ElseIf AppConfig.DefDocument.ShowCostCenter AndAlso AppConfig.DefDocument.ShowProject Then
            ccPanel.HeaderText = AppConfig.DefDocument.CostCenter.Replace(":", "") & " / " & AppConfig.DefDocument.Project
            Height = 600 + 50
        ElseIf AppConfig.DefDocument.ShowCostCenter Then
            ccPanel.Text = AppConfig.DefDocument.CostCenter
            Height = 540 + 50
        ElseIf AppConfig.DefDocument.ShowProject Then
            ccPanel.Text = AppConfig.DefDocument.Project
            Height = 540 + 50
        End If

        pnlCostCenterFrom.Visible = AppConfig.DefDocument.ShowCostCenter
        pnlCostCenterTo.Visible = AppConfig.DefDocument.ShowCostCenter
        pnlCostCenterOption.Visible = AppConfig.DefDocument.ShowCostCenter
        pnlProjectFrom.Visible = AppConfig.DefDocument.ShowProject
        pnlProjectTo.Visible = AppConfig.DefDocument.ShowProject
        pnlProjectOption.Visible = AppConfig.DefDocument.ShowProject

        ' The colon is stripped so the label text can also be used inside the radio-button
        ' captions, then " from:" / " to:" suffixes are added afterwards.
        lblCostCenterFrom.Text = AppConfig.DefDocument.CostCenter.Replace(":", "")
        lblCostCenterTo.Text = lblCostCenterFrom.Text.Replace(":", "")

        rbCostCenterRange.Text = "محدوده " & lblCostCenterFrom.Text & " مشخص شده"
        rbCostCenterDar.Text = "دارای " & lblCostCenterFrom.Text
        rbCostCenterNaDar.Text = "بدون " & lblCostCenterFrom.Text

        lblCostCenterFrom.Text &= " از:"
        lblCostCenterTo.Text &= " تا:"

        lblProjectFrom.Text = AppConfig.DefDocument.Project.Replace(":", "")
        lblProjectTo.Text = lblProjectFrom.Text

        rbProjectRange.Text = "محدوده " & lblProjectFrom.Text & " مشخص شده"
        rbProjectDar.Text = "دارای " & lblProjectFrom.Text
        rbProjectNaDar.Text = "بدون " & lblProjectFrom.Text

        lblProjectFrom.Text &= " از:"
        lblProjectTo.Text &= " تا:"

        ' The form is revealed only if the user may print or show for the selected categories;
        ' otherwise the call returns without displaying anything.
        If btnPrint.Enabled OrElse btnShow.Enabled Then
            Show()
        End If
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If txtDateTo.Mask <> AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AppConfig.Company.TarikhMask

            txtDateFrom.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AppConfig.Company.TarikhMask

        End If

    End Sub

    ''' <summary>
    ''' Builds the union of the date spans of the selected sources. The first source sets the range,
    ''' and each later one only widens it. For example, if cheque-out spans days 10–50 and cash
    ''' spans 5–40, the result is 5 to 50. After each source, a year of 0 resets that box to a
    ''' default PersianDate.
    ''' </summary>
    Private Sub SetDateRange()
        Dim HasRange As Boolean
        HasRange = False
        ' Cheque-out is checked first and never compares, because it is always the first source
        ' that can set the range.
        If ChequeOut Then
            Using chq As New ChequeOut
                ' Without initialization the data object is still created but the boxes keep their
                ' current values.
                If _Initilize Then
                    txtDateFrom.DateValue = New PersianDate(chq.GetFirstDate)
                    txtDateTo.DateValue = New PersianDate(chq.GetLastDate)
                    If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
                    If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
                    HasRange = True
                End If
            End Using
        End If
        If ChequeIn Then
            Using chq As New ChequeIn()
                If _Initilize Then
                    If HasRange Then
                        ' Widening only: the start moves earlier and the end moves later, never
                        ' inward.
                        If txtDateFrom.DateValue.GeorgianValue > chq.GetFirstDate Then
                            txtDateFrom.DateValue = New PersianDate(chq.GetFirstDate)
                        End If
                        If txtDateTo.DateValue.GeorgianValue < chq.GetLastDate Then
                            txtDateTo.DateValue = New PersianDate(chq.GetLastDate)
                        End If
                    Else
                        txtDateFrom.DateValue = New PersianDate(chq.GetFirstDate)
                        txtDateTo.DateValue = New PersianDate(chq.GetLastDate)
                        HasRange = True

                    End If
                    If txtDateFrom.DateValue.Year = 0 Then
                        txtDateFrom.DateValue = New PersianDate
                    End If
                    If txtDateTo.DateValue.Year = 0 Then
                        txtDateTo.DateValue = New PersianDate
                    End If
                End If
            End Using
        End If
        ' Cash and Paya each share one data class for both directions, so either box pulls in the
        ' full span of that class.
        If CashIn Or CashOut Then
            Using chq As New CashInOut
                If _Initilize Then
                    If HasRange Then
                        If txtDateFrom.DateValue.GeorgianValue > chq.GetFirstDate Then
                            txtDateFrom.DateValue = New PersianDate(chq.GetFirstDate)
                        End If
                        If txtDateTo.DateValue.GeorgianValue < chq.GetLastDate Then
                            txtDateTo.DateValue = New PersianDate(chq.GetLastDate)
                        End If
                    Else
                        txtDateFrom.DateValue = New PersianDate(chq.GetFirstDate)
                        txtDateTo.DateValue = New PersianDate(chq.GetLastDate)
                        HasRange = True

                    End If
                    If txtDateFrom.DateValue.Year = 0 Then
                        txtDateFrom.DateValue = New PersianDate
                    End If
                    If txtDateTo.DateValue.Year = 0 Then
                        txtDateTo.DateValue = New PersianDate
                    End If
                End If
            End Using
        End If
        If PayaIn Or PayaOut Then
            Using chq As New PayaInOut
                If _Initilize Then
                    If HasRange Then
                        If txtDateFrom.DateValue.GeorgianValue > chq.GetFirstDate Then
                            txtDateFrom.DateValue = New PersianDate(chq.GetFirstDate)
                        End If
                        If txtDateTo.DateValue.GeorgianValue < chq.GetLastDate Then
                            txtDateTo.DateValue = New PersianDate(chq.GetLastDate)
                        End If
                    Else
                        txtDateFrom.DateValue = New PersianDate(chq.GetFirstDate)
                        txtDateTo.DateValue = New PersianDate(chq.GetLastDate)
                        HasRange = True
                    End If
                    If txtDateFrom.DateValue.Year = 0 Then
                        txtDateFrom.DateValue = New PersianDate
                    End If
                    If txtDateTo.DateValue.Year = 0 Then
                        txtDateTo.DateValue = New PersianDate
                    End If
                End If
            End Using

        End If

    End Sub

    Private Sub Cheque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            ' The wait cursor covers the range lookups across the selected sources.
            Cursor = Cursors.WaitCursor
            SetDateRange()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Returns False on the first selector, account before receiver, that holds an account row
    ''' whose RemSumCredit is null. The message shown says the user has no permission to view that
    ''' account. Selectors with no row, or set to another select type, pass.
    ''' </summary>
    Private Function ValidateOk() As Boolean
        If acAccount.SelectedRow IsNot Nothing Then
            If acAccount.SellectType = AccTypes.AccSellectType.Account Then
                If CType(acAccount.SelectedRow, dsAccounts.AccListRow).IsRemSumCreditNull Then
                    FenletorLib.AzMsgBox.Show("شما مجوز مشاهده اطلاعات این حساب را ندارید." & vbCrLf & "لطفاً حساب دیگری انتخاب كنید.", "توجه نمایید")
                    Return False
                End If
            End If
        End If
        If acReciver.SelectedRow IsNot Nothing Then
            If acReciver.SellectType = AccTypes.AccSellectType.Account Then
                If CType(acReciver.SelectedRow, dsAccounts.AccListRow).IsRemSumCreditNull Then
                    FenletorLib.AzMsgBox.Show("شما مجوز مشاهده اطلاعات این حساب را ندارید." & vbCrLf & "لطفاً حساب دیگری انتخاب كنید.", "توجه نمایید")
                    Return False
                End If
            End If
        End If
        Return True

    End Function
    Public Event ShowDocument As ChequeShow.ShowDocHandler

    ''' <summary>
    ''' Passes the viewer's ShowDocument on under this panel's own event, so the panel's subscribers
    ''' receive documents opened from any viewer it spawned.
    ''' </summary>
    Private Sub frmChequeShow_ShowDocument(ByVal sender As Object, ByVal e As ChequeShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If Not ValidateOk() Then
            Exit Sub
        End If
        ' A new viewer is created on every click, hooked to the relay, placed in the same MDI
        ' parent and owned by this panel.
        Dim frmChequeShow As New ChequeShow
        AddHandler frmChequeShow.ShowDocument, AddressOf frmChequeShow_ShowDocument
        frmChequeShow.MdiParent = MdiParent
        frmChequeShow.Show(Me)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Not ValidateOk() Then
            Exit Sub
        End If
        Dim ds As New dsReports
        ' The panel itself is passed so the report can read the current selections; the print
        ' title depends only on the cheque-out box.
        ChequeReport.FillData(ds, Me)
        ChequeReport.DoPrint(ds, False, Me, IIf(ChequeOut, "اسناد پرداختنی", "اسناد دریافتنی"))
    End Sub
    Private Sub miShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShow.Click
        ' Menu items go through the button handlers so they get the same validation.
        btnShow_Click(sender, e)
    End Sub
    Private Sub miPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPrint.Click
        btnPrint_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Runs when the form is activated. Focus goes to the account title box unless that selector
    ''' is disabled.
    ''' </summary>
    Private Sub Cheque_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If acAccount.Enabled Then
            acAccount.txtTitle.Focus()
        Else
            txtDateFrom.Focus()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub cbChequeIn_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbPayaOut.ToggleStateChanged, cbPayaIn.ToggleStateChanged, cbChequeOut.ToggleStateChanged, cbChequeIn.ToggleStateChanged, cbCashOut.ToggleStateChanged, cbCashIn.ToggleStateChanged
        ' Each action needs the access bit of every direction in use. When in and out categories
        ' are both checked, each button needs both of its bits. Example: a Cheque value with
        ' 1048576 set but not 16777216 enables Show for out-only selections and disables it once
        ' any in box is also checked. With nothing checked, both buttons are off.
        If (ChequeOut OrElse CashOut OrElse PayaOut) AndAlso (ChequeIn OrElse CashIn OrElse PayaIn) Then
            btnPrint.Enabled = (CurUser.Access.Cheque And 2097152L) > 0 AndAlso
                (CurUser.Access.Cheque And 33554432L) > 0
            btnShow.Enabled = (CurUser.Access.Cheque And 1048576L) > 0 AndAlso
                (CurUser.Access.Cheque And 16777216L) > 0
        ElseIf ChequeIn OrElse CashIn OrElse PayaIn Then
            btnPrint.Enabled = (CurUser.Access.Cheque And 33554432L) > 0
            btnShow.Enabled = (CurUser.Access.Cheque And 16777216L) > 0
        ElseIf ChequeOut OrElse CashOut OrElse PayaOut Then
            btnPrint.Enabled = (CurUser.Access.Cheque And 2097152L) > 0
            btnShow.Enabled = (CurUser.Access.Cheque And 1048576L) > 0
        Else
            btnPrint.Enabled = False
            btnShow.Enabled = False
        End If
        ' The caption is rebuilt from scratch, and each chosen group appends a segment ending in "
        ' و".
        Text = "تهیه گزارش اسناد "
        ' AccType is set group by group, so the last matching group wins. Any cash or Paya
        ' selection leaves it Undefined, even after a single cheque direction set 0 or 1.
        If ChequeOut AndAlso ChequeIn Then
            acAccount.AccType = AccTypes.AccType.Undefined
            Text &= " اسناد دریافتنی/پرداختنی و"
        ElseIf ChequeOut Then
            acAccount.AccType = 0
            Text &= " اسناد پرداختنی و"
        ElseIf ChequeIn Then
            acAccount.AccType = 1
            Text &= " اسناد دریافتنی و"
        End If

        If CashOut AndAlso CashIn Then
            acAccount.AccType = AccTypes.AccType.Undefined
            Text &= " دریافت/پرداخت نقدی و"
        ElseIf CashOut Then
            acAccount.AccType = AccTypes.AccType.Undefined
            Text &= " پرداخت نقدی و"
        ElseIf CashIn Then
            acAccount.AccType = AccTypes.AccType.Undefined
            Text &= " دریافت نقدی و"
        End If

        If PayaOut AndAlso PayaIn Then
            acAccount.AccType = AccTypes.AccType.Undefined
            Text &= " دریافت/پرداخت اینترنتی و"
        ElseIf PayaOut Then
            acAccount.AccType = AccTypes.AccType.Undefined
            Text &= " پرداخت اینترنتی و"
        ElseIf PayaIn Then
            acAccount.AccType = AccTypes.AccType.Undefined
            Text &= " دریافت اینترنتی و"
        End If

        ' Drops the trailing space and "و" left by the last segment. With no boxes checked the
        ' caption ends in a space, so it is left unchanged.
        If Text.EndsWith("و") Then Text = Text.Substring(0, Text.Length - 2)

        ' Menu items follow the buttons so the access rules apply to both entry points.
        miPrint.Enabled = btnPrint.Enabled
        miShow.Enabled = btnShow.Enabled
    End Sub

    Private Sub rbDateAll_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rbDateAll.ToggleStateChanged
        ' Only checking "all dates" recomputes the range; unchecking it leaves the boxes as they
        ' are.
        If rbDateAll.IsChecked Then
            SetDateRange()
        End If
    End Sub

    Private Sub rbCosCenter_CheckedChanged(sender As Object, e As EventArgs) Handles rbCostCenterNaDar.CheckedChanged, rbCostCenterDar.CheckedChanged, rbCostCenterRange.CheckedChanged
        ' The from/to pickers can be used only when the explicit range option is selected; "has"
        ' and "without" need no bounds.
        pnlCostCenterFrom.Enabled = rbCostCenterRange.Checked
        pnlCostCenterTo.Enabled = rbCostCenterRange.Checked
    End Sub

    Private Sub rbProject_CheckedChanged(sender As Object, e As EventArgs) Handles rbProjectNaDar.CheckedChanged, rbProjectDar.CheckedChanged, rbProjectRange.CheckedChanged
        pnlProjectFrom.Enabled = rbProjectRange.Checked
        pnlProjectTo.Enabled = rbProjectRange.Checked
    End Sub
End Class
