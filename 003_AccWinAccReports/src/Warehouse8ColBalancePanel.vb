' A report form that collects the filter options for an eight-column warehouse turnover and
' balance report, then either opens a separate display form or fills a dataset and prints it. The
' Load handler seeds the warehouse list, the date, number and document ranges and the
' permission-dependent options. PrepareData turns the control states into the parameters of the
' daAccWarehouse8ColBalance adapter, fills the table, then fills in the per-row mean price, the
' remaining-stock value and a display code. Show and print both run ValidateOk first, and the
' ShowDocument event of every display form is passed on through this form's own ShowDocument
' event.
Imports FenletorLib
Imports AccWin.AccTools

Public Class Warehouse8ColBalancePanel

    ''' <summary>
    ''' Holds the display form opened by the latest Show click. Each click creates a new instance,
    ''' so earlier display forms stay open and keep forwarding their events.
    ''' </summary>
    Private frmWarehouse8ColBalanceShow As Warehouse8ColBalanceShow

    ''' <summary>
    ''' Raised again with the same sender and arguments whenever an open display form raises
    ''' ShowDocument, so the owner of this panel only has to subscribe here.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The company calendar and mask are copied only when the designer mask differs. Both date
        ' boxes always get the same settings, so the from and to dates use one format.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask

            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If

    End Sub

    Private Sub Warehouse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The DesignMode guard keeps the designer from reaching SharedData and the database.
        If Not Me.DesignMode Then
            txtWarehouse.Maximum = SharedData.AppConfig.Warehouse.MaxWarehouseCount
            ' Setting SelectedIndex to 0 fires cbWarehouse_SelectedIndexChanged, which syncs
            ' txtWarehouse and checks the user's access to that warehouse.
            Warehouse.FillWarehouseList(cbWarehouse, True, False, "")
            cbWarehouse.SelectedIndex = 0
            btnPrint.Enabled = True
            btnShow.Enabled = True
            miPrint.Enabled = btnPrint.Enabled
            miShow.Enabled = btnShow.Enabled
            ' The document-type group box is shown only to users with warehouse system access, and
            ' the form height is changed so the group box fits or the gap closes.
            If SharedData.HasSystemAccess(SharedData.SystemAccessType.Warehouse) Then
                gbFormType.Visible = True
                Me.Height = 570
            Else
                gbFormType.Visible = False
                Me.Height = 410
            End If
            txtWarehouse.Maximum = SharedData.AppConfig.Warehouse.MaxWarehouseCount
            Dim hasMeanAccess As Boolean
            Using wh As New Warehouse
                Me.Cursor = Cursors.WaitCursor
                ' The default date range runs from the first to the last warehouse date. A Year of
                ' 0 is taken as no date and replaced with a newly constructed PersianDate.
                txtDateTo.DateValue = New PersianDate(wh.GetLastDate(""))
                txtDateFrom.DateValue = New PersianDate(wh.GetFirstDate(""))
                If txtDateFrom.DateValue.Year = 0 Then
                    txtDateFrom.DateValue = New PersianDate
                End If
                If txtDateTo.DateValue.Year = 0 Then
                    txtDateTo.DateValue = New PersianDate
                End If
                ' Both number ranges start at 0 and go up to GetLastNumber. From is set to the
                ' minimum and To to the maximum, so by default the whole range is covered.
                txtNumFrom.Minimum = 0
                txtNumFrom.Maximum = wh.GetLastNumber()
                txtNumTo.Minimum = txtNumFrom.Minimum
                txtNumTo.Maximum = txtNumFrom.Maximum
                txtNumFrom.Value = txtNumFrom.Minimum
                txtNumTo.Value = txtNumFrom.Maximum
                Using wh2 As New Warehouse
                    txtDocFrom.Minimum = 0
                    txtDocFrom.Maximum = wh2.GetLastNumber()
                    txtDocTo.Minimum = txtDocFrom.Minimum
                    txtDocTo.Maximum = txtDocFrom.Maximum
                    txtDocFrom.Value = txtDocFrom.Minimum
                    txtDocTo.Value = txtDocFrom.Maximum
                End Using
                Me.Cursor = Cursors.Default
            End Using
            ' FinancialAccess.Price is 2^32, so this tests bit 32 of the warehouse access value. The mask
            ' only fits in a Long, and an access value that fits in 32 bits always leaves the mean
            ' options hidden.
            hasMeanAccess = (PublicValues.CurUser.Access.Warehouse And FinancialAccess.Price) > 0
            ' Without the access bit, the mean options are hidden and the checkbox is cleared, so
            ' PrepareData takes the branch that zeroes Mean and RialRemRequest.
            cbShowMean.Visible = hasMeanAccess
            pnlMeanType.Visible = hasMeanAccess
            If Not hasMeanAccess Then
                cbShowMean.Checked = False
            End If
            cbWarehouse.Searchable = SharedData.AppConfig.Warehouse.SearchWareNames
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons, so only the panel of the checked mode can be
    ''' edited. PrepareData and the print captions read the same three buttons.
    ''' </summary>
    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByNum.CheckedChanged, rbByDate.CheckedChanged, rbByDoc.CheckedChanged
        pnlByDate.Enabled = rbByDate.Checked
        pnlByNum.Enabled = rbByNum.Checked
        pnlByDoc.Enabled = rbByDoc.Checked
    End Sub

    ''' <summary>
    ''' Returns False and shows a message unless at least one of the fifteen document-type boxes is
    ''' checked. Without this check, the filter that PrepareData builds would have an empty FormType
    ''' list.
    ''' </summary>
    Private Function ValidateOk() As Boolean
        If Not (cbInput.Checked OrElse cbOutput.Checked OrElse cbInitial.Checked OrElse cbInReturn.Checked OrElse cbOutReturn.Checked OrElse _
                cbAmaniOur.Checked OrElse cbAmaniOurReturn.Checked OrElse cbAmaniOther.Checked OrElse cbAmaniOtherReturn.Checked OrElse _
                cbInTolid.Checked OrElse cbInTolidReturn.Checked OrElse cbSellOut.Checked OrElse cbMoveFrom.Checked OrElse _
                cbMoveTo.Checked OrElse cbSellReturn.Checked) Then
            AzMsgBox.Show("حداقل یک نوع سند را انتخاب کنید", "توجه")
            Return False
        End If
        Return True
    End Function

    Private Sub frmWarehouse8ColBalancePanel_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    ''' <summary>
    ''' The handler is attached before Show so that events raised while the form opens are not
    ''' missed. The new form shares this panel's MDI parent.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If ValidateOk() Then
            frmWarehouse8ColBalanceShow = New Warehouse8ColBalanceShow
            AddHandler frmWarehouse8ColBalanceShow.ShowDocument, AddressOf frmWarehouse8ColBalancePanel_ShowDocument
            frmWarehouse8ColBalanceShow.MdiParent = Me.MdiParent
            frmWarehouse8ColBalanceShow.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' Public, so other code can start printing too. AndAlso makes the printer dialog appear only
    ''' after validation passes. A5 is turned off, landscape A4 is preselected, and the print region
    ''' box is locked.
    ''' </summary>
    Public Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim po As New PrinterOptions
        po.SetEnablePaper(PrinterOptions.PaperType.A4Portrait, True)
        po.SetEnablePaper(PrinterOptions.PaperType.A5Portrait, False)
        po.SetEnablePaper(PrinterOptions.PaperType.A4Landscape, True)
        po.rbA4Landscape.IsChecked = True
        po.cbUseAlternate.Enabled = True
        po.cbMultiLine.Enabled = True
        po.gbPrintRegion.Enabled = False
        If ValidateOk() AndAlso po.ShowDialog() = DialogResult.OK Then
            Dim rpt As New Warehouse8ColBalancePrint
            Dim title, fromText, toText, wareName, wareCode As String
            Dim ds As New AccWinData.dsReports2
            ' The dataset is filled from the current control states before the caption texts are
            ' built.
            PrepareData(ds)
            title = "گردش و موجودی انبار 8 ستونی"
            ' The item name and code captions come from the picked item. With no item picked, they
            ' fall back to fixed texts.
            If acAccount.SelectedRow IsNot Nothing Then
                With CType(acAccount.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    wareName = "نـام كـالا:" & .Title
                    wareCode = "كـد كالا:" & .Code
                End With
            Else
                wareName = "نـام كـالا: همه"
                wareCode = "كـد كالا:"
            End If
            ' The captions follow the same three-way choice that PrepareData uses for @ByDate. The
            ' document range is the fallback when neither the date button nor the number button is
            ' checked.
            If rbByDate.Checked Then
                ' The date is formatted with the company calendar and century settings, using "/"
                ' as the separator.
                fromText = "از تاریخ: " & txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                toText = "تا تاریخ: " & txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            ElseIf rbByNum.Checked Then
                fromText = "از شماره:" & CStr(txtNumFrom.Value)
                toText = "تا شماره:" & CStr(txtNumTo.Value)
            Else
                fromText = "از سند:" & CStr(txtDocFrom.Value)
                toText = "تا سند:" & CStr(txtDocTo.Value)
            End If
            Dim rialTitle As String
            If rbRialByOutput.Checked Then
                rialTitle = SharedData.AppConfig.Company.PriceUnit & "ی صادره‌ها"
            ElseIf rbRialByOutputMean.Checked Then
                rialTitle = SharedData.AppConfig.Company.PriceUnit & "ی مانده بر اساس صادره‌ها"
            ElseIf rbRialByWarePrice.Checked Then
                rialTitle = SharedData.AppConfig.Company.PriceUnit & "ی انبار"
            ElseIf rbRialBySellPrice.Checked Then
                rialTitle = SharedData.AppConfig.Company.PriceUnit & "ی فروش"
            Else
                rialTitle = "موجودی " & SharedData.AppConfig.Company.PriceUnit & "ی"
            End If
            ' The rows are sorted by account code before the table goes to the report.
            ds.AccWarehouse8ColBalance.DefaultView.Sort = "AccCode"
            rpt.ShowReport(title, ds.AccWarehouse8ColBalance, fromText, toText, wareName, wareCode, po, Me.MdiParent)
        End If
    End Sub

    ''' <summary>
    ''' Both menu items call the button handlers, so they get the same validation and printing path.
    ''' Their Enabled state is copied from the buttons in Load.
    ''' </summary>
    Private Sub miShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShow.Click
        btnShow_Click(sender, e)
    End Sub

    Private Sub miPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPrint.Click
        btnPrint_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs when the form is activated. It focuses the item title when the item picker is
    ''' enabled, otherwise the start date.
    ''' </summary>
    Private Sub Warehouse_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If acAccount.Enabled Then
            acAccount.txtTitle.Focus()
            Return
        End If
        txtDateFrom.Focus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets up the connection, all filter parameters and the flags, fills AccWarehouse8ColBalance,
    ''' and then post-processes every row. The method does not validate anything itself;
    ''' btnPrint_Click calls ValidateOk first.
    ''' </summary>
    Public Sub PrepareData(ByRef ds As AccWinData.dsReports2)
        daAccWarehouse8ColBalance.SelectCommand.Connection = SharedData.MainConnection
        ' The command timeout reuses the connection timeout value.
        daAccWarehouse8ColBalance.SelectCommand.CommandTimeout = SharedData.MainConnection.ConnectionTimeout

        ' Each checked box appends a comma and its numeric type code, and the leading comma is
        ' removed afterwards. For example, two checked boxes with codes a and b give ",a,b" and
        ' then "a,b". With no box checked, the string stays empty.
        Dim formTypes As String = ""
        If cbInput.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.ResidKala)
        If cbOutput.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.HavaleKala)
        If cbInitial.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.FirstMojodi)
        If cbInReturn.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.BargashtAzKharid)
        If cbOutReturn.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.BargashtAzMasraf)
        If cbAmaniOur.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.AmaniMaNazdDigaran)
        If cbAmaniOurReturn.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran)
        If cbAmaniOther.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.ResidAmaniKala)
        If cbAmaniOtherReturn.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.BargashtAmaniDigaranNazdMa)
        If cbInTolid.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.ResidTolidKala)
        If cbInTolidReturn.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.BargashtBeTolid)
        If cbSellOut.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.ForoshKala)
        If cbMoveFrom.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.EntghalAzAnbar)
        If cbMoveTo.Checked Then formTypes = formTypes & "," & CInt(AccTypes.WarehouseType.EntghalBeAnbar)
        If cbSellReturn.Checked Then formTypes = formTypes & "," & CStr(121)
        If formTypes.Length > 1 Then formTypes = formTypes.Substring(1)

        ' @ByDate is 1 for the date range, 0 for the number range and DBNull for the document
        ' range. The date parameters below are sent in every mode.
        If rbByDate.Checked Then
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@ByDate").Value = 1
        ElseIf rbByNum.Checked Then
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@ByDate").Value = 0
        Else
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@ByDate").Value = DBNull.Value
        End If
        daAccWarehouse8ColBalance.SelectCommand.Parameters("@StartDate").Value = txtDateFrom.DateValue.GeorgianValue
        ' 86399.9 seconds is 23 h 59 min 59.9 s, so the end bound is set just before the end of the
        ' chosen day rather than at its midnight start.
        daAccWarehouse8ColBalance.SelectCommand.Parameters("@EndDate").Value = txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
        ' The number bounds come from the number boxes only in number mode. In the date and
        ' document modes they come from the document boxes.
        If rbByNum.Checked Then
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@StartNum").Value = txtNumFrom.Value
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@EndNum").Value = txtNumTo.Value
        Else
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@StartNum").Value = txtDocFrom.Value
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@EndNum").Value = txtDocTo.Value
        End If

        ' Multilevel mode sends -1 as @TotalID. Otherwise 0 is sent unless an item is picked.
        ' @ControlID, @DetailID and @ParentCode are written only when an item is picked; in any
        ' other case they keep whatever values they already hold.
        If cbMultilevel.Checked Then
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@TotalID").Value = -1
        Else
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@TotalID").Value = 0
            If acAccount.SelectedRow IsNot Nothing Then
                With CType(acAccount.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    daAccWarehouse8ColBalance.SelectCommand.Parameters("@TotalID").Value = .TotalID
                    daAccWarehouse8ColBalance.SelectCommand.Parameters("@ControlID").Value = .ControlID
                    daAccWarehouse8ColBalance.SelectCommand.Parameters("@DetailID").Value = .DetailID1
                    daAccWarehouse8ColBalance.SelectCommand.Parameters("@ParentCode").Value = .Code
                End With
            End If
        End If
        ' txtWarehouse holds the warehouse number chosen in cbWarehouse, kept in sync by
        ' cbWarehouse_SelectedIndexChanged.
        daAccWarehouse8ColBalance.SelectCommand.Parameters("@WarehouseNo").Value = txtWarehouse.Value
        ' The user's allowed-warehouse list is sent with its separator character replaced by
        ' commas.
        daAccWarehouse8ColBalance.SelectCommand.Parameters("@WarehouseNums").Value = PublicValues.CurUser.Access.Warehouses.Replace("و", ",")
        daAccWarehouse8ColBalance.SelectCommand.Parameters("@Filter").Value = " FormType in (" & formTypes & ") "

        ' The two settings combine like bits: the in-row setting gives 1, the out-row setting
        ' gives 2, and both give 3.
        If My.MySettings.Default.WareHamlInSepRow AndAlso My.MySettings.Default.WareHamlOutSepRow Then
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@Flags").Value = "3"
        ElseIf My.MySettings.Default.WareHamlInSepRow Then
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@Flags").Value = "1"
        ElseIf My.MySettings.Default.WareHamlOutSepRow Then
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@Flags").Value = "2"
        Else
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@Flags").Value = "0"
        End If

        ' Each of the three check states maps to one @Flags2 value: unchecked gives -8, checked
        ' gives the Note flag, and indeterminate gives 0. These match the three captions set in
        ' cbShowNote_CheckStateChanged.
        If cbShowNote.CheckState = CheckState.Unchecked Then
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@Flags2").Value = -8L
        ElseIf cbShowNote.CheckState = CheckState.Checked Then
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@Flags2").Value = Warehouse.WareFlag.Note
        Else
            daAccWarehouse8ColBalance.SelectCommand.Parameters("@Flags2").Value = 0
        End If

        ' Constraints are switched off before Fill, so rows that break the dataset's constraints
        ' are loaded instead of raising an exception.
        ds.EnforceConstraints = False
        daAccWarehouse8ColBalance.Fill(ds.AccWarehouse8ColBalance)

        Dim accRow As AccWinData.dsAccounts.AccListRow
        Dim remRial, remRequest, mean As Decimal
        ' With the mean option off, Mean and RialRemRequest are cleared on every row, and the rial
        ' columns are not rounded.
        If Not cbShowMean.Checked Then
            For Each row As AccWinData.dsReports2.AccWarehouse8ColBalanceRow In ds.AccWarehouse8ColBalance
                row.Mean = 0
                row.RialRemRequest = 0
            Next
        Else
            For Each row As AccWinData.dsReports2.AccWarehouse8ColBalanceRow In ds.AccWarehouse8ColBalance
                ' Rows with a null code, or whose account is not found, get zero values, a red
                ' fore color and a row error.
                If row.IsAccCodeNull() Then accRow = Nothing Else accRow = SharedData.FindAccListRow(row.AccCode, True)
                If accRow IsNot Nothing Then
                    ' The two output-based options and the default branch call ComputeNetPrice
                    ' with different mean types, and the default branch uses the company's
                    ' configured type. The ware price and sell price options read a unit price
                    ' instead and force remRequest to 1, so the check below does not zero that
                    ' price.
                    If rbRialByOutput.Checked Then
                        Warehouse.ComputeNetPrice(accRow, txtDateTo.DateValue.GeorgianValue, remRial, remRequest, mean, AccConfigurationValues.WarehouseMeanTypes.ByOutput, 0, CLng(txtWarehouse.Value), Nothing)
                    ElseIf rbRialByOutputMean.Checked Then
                        Warehouse.ComputeNetPrice(accRow, txtDateTo.DateValue.GeorgianValue, remRial, remRequest, mean, AccConfigurationValues.WarehouseMeanTypes.ByOutputMean, 0, CLng(txtWarehouse.Value), Nothing)
                    ElseIf rbRialByWarePrice.Checked Then
                        remRequest = 1
                        mean = Warehouse.GetWareInfoWarePrice(accRow, "", 0, 0, 0, "", 0D)
                    ElseIf rbRialBySellPrice.Checked Then
                        remRequest = 1
                        mean = Warehouse.GetWareInfoSellPrice(accRow, "", 0, 0, 0, "", 0D)
                    Else
                        Warehouse.ComputeNetPrice(accRow, txtDateTo.DateValue.GeorgianValue, remRial, remRequest, mean, SharedData.AppConfig.Warehouse.MeanType, 0, CLng(txtWarehouse.Value), Nothing)
                    End If
                    ' An item with no remaining quantity shows a mean of 0.
                    If remRequest <= 0 Then
                        mean = 0
                    End If
                    ' For the mean, ware price and sell price options, the value is the unit price
                    ' times the remaining quantity; for example, 2500 × 4 = 10000. The two
                    ' output-based options use remRial as returned.
                    If rbRialByMean.Checked OrElse rbRialByWarePrice.Checked OrElse rbRialBySellPrice.Checked Then
                        row.RialRemRequest = mean * row.RequestRem
                    Else
                        row.RialRemRequest = remRial
                    End If
                    ' Mean is rounded to the configured number of warehouse decimals. For example,
                    ' with 2 decimals, 12.3456 becomes 12.35.
                    row.Mean = Decimal.Round(mean, SharedData.AppConfig.Warehouse.Decimals)
                Else
                    row.Mean = 0
                    row.RialRemRequest = 0
                    row.ForeColor = AccToolsSettings.ListSelectionColorRed.ToArgb()
                    row.RowError = "حساب یافت نشد."
                End If
                ' The six rial columns are rounded to the same decimals, but only when the mean
                ' option is on.
                row.RequestFirstRial = Decimal.Round(row.RequestFirstRial, SharedData.AppConfig.Warehouse.Decimals)
                row.RequestFirstRial2 = Decimal.Round(row.RequestFirstRial2, SharedData.AppConfig.Warehouse.Decimals)
                row.RequestOutRial = Decimal.Round(row.RequestOutRial, SharedData.AppConfig.Warehouse.Decimals)
                row.RequestOutRial2 = Decimal.Round(row.RequestOutRial2, SharedData.AppConfig.Warehouse.Decimals)
                row.RequestInRial = Decimal.Round(row.RequestInRial, SharedData.AppConfig.Warehouse.Decimals)
                row.RequestInRial2 = Decimal.Round(row.RequestInRial2, SharedData.AppConfig.Warehouse.Decimals)
            Next
        End If

        ' The configured goods total account supplies a code prefix that is removed from the
        ' display code.
        Dim goodsRow As AccWinData.dsAccounts.AccListRow = Nothing
        With SharedData.AppConfig.Warehouse.TotalAccountGoods
            goodsRow = SharedData.FindAccListRow(.TotalID, .ControlID, .DetailID1, .DetailID2, False, False)
        End With
        If goodsRow IsNot Nothing Then
            For Each row As AccWinData.dsReports2.AccWarehouse8ColBalanceRow In ds.AccWarehouse8ColBalance
                If row.IsAccCodeNull() Then
                    row.ShowCode = "«یافت نشد»"
                ElseIf row.AccCode.Trim() <> goodsRow.Code AndAlso row.AccCode.StartsWith(goodsRow.Code) AndAlso row.AccCode.Length > goodsRow.Code.Length + 3 Then
                    row.ShowCode = row.AccCode.Substring(goodsRow.Code.Length + 3)
                Else
                    row.ShowCode = row.AccCode
                End If
            Next
        Else
            ' Without a goods account, the display code is the full account code, and a null code
            ' gets the fixed placeholder text.
            For Each row As AccWinData.dsReports2.AccWarehouse8ColBalanceRow In ds.AccWarehouse8ColBalance
                If row.IsAccCodeNull() Then
                    row.ShowCode = "«یافت نشد»"
                Else
                    row.ShowCode = row.AccCode
                End If
            Next
        End If
        ds.ViwAccWarehouseSumAccount.DefaultView.Sort = "AccCode"
    End Sub

    ''' <summary>
    ''' Ctrl with any key on one of the fifteen document-type boxes clears all of them and then
    ''' checks the box that raised the event, leaving just that type selected.
    ''' </summary>
    Private Sub cbInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbMoveFrom.KeyDown, cbInitial.KeyDown, cbMoveTo.KeyDown, cbInTolidReturn.KeyDown, cbAmaniOurReturn.KeyDown, cbSellReturn.KeyDown, cbInTolid.KeyDown, cbAmaniOur.KeyDown, cbSellOut.KeyDown, cbAmaniOtherReturn.KeyDown, cbOutReturn.KeyDown, cbOutput.KeyDown, cbAmaniOther.KeyDown, cbInReturn.KeyDown, cbInput.KeyDown
        If e.Control Then
            cbInput.Checked = False
            cbInitial.Checked = False
            cbOutReturn.Checked = False
            cbAmaniOurReturn.Checked = False
            cbAmaniOther.Checked = False
            cbInTolid.Checked = False
            cbSellReturn.Checked = False
            cbMoveFrom.Checked = False
            cbOutput.Checked = False
            cbInReturn.Checked = False
            cbAmaniOur.Checked = False
            cbAmaniOtherReturn.Checked = False
            cbInTolidReturn.Checked = False
            cbSellOut.Checked = False
            cbMoveTo.Checked = False
            CType(sender, CheckBox).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The mean-type options can only be edited while the mean checkbox is checked.
    ''' </summary>
    Private Sub cbCountOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShowMean.CheckedChanged
        pnlMeanType.Enabled = cbShowMean.Checked
    End Sub

    ''' <summary>
    ''' Multilevel mode disables the item picker, because PrepareData then ignores the picked item.
    ''' The ware price and sell price options are available only in this mode. The Activated handler
    ''' then focuses the start date.
    ''' </summary>
    Private Sub cbMultilevel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMultilevel.CheckedChanged
        acAccount.Enabled = Not cbMultilevel.Checked
        rbRialByWarePrice.Enabled = cbMultilevel.Checked
        rbRialBySellPrice.Enabled = cbMultilevel.Checked
    End Sub

    Private Sub Label6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.Click
    End Sub

    ''' <summary>
    ''' The combo index is treated as the warehouse number. If access is refused, the combo goes
    ''' back to txtWarehouse. That change raises this event again, but the equality test stops it
    ''' from repeating.
    ''' </summary>
    Private Sub cbWarehouse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbWarehouse.SelectedIndexChanged
        If txtWarehouse.Value <> cbWarehouse.SelectedIndex Then
            If Not AccWin.AccTools.Common.HasWarehouseAccess(cbWarehouse.SelectedIndex) Then
                AzMsgBox.Show("شما فقط به انبارهای «" & PublicValues.CurUser.Access.Warehouses.Trim() & "» دسترسی دارید", "دسترسی")
                cbWarehouse.SelectedIndex = CInt(txtWarehouse.Value)
                Return
            End If
            txtWarehouse.Value = cbWarehouse.SelectedIndex
        End If
    End Sub

    Private Sub cbShowNote_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShowNote.CheckStateChanged
        If cbShowNote.CheckState = CheckState.Unchecked Then
            cbShowNote.Text = "بدون تیک یاددا&شت"
            Return
        End If
        If cbShowNote.CheckState = CheckState.Checked Then
            cbShowNote.Text = "فقط با تیک یاددا&شت"
            Return
        End If
        cbShowNote.Text = "همه (با/بدون تیک یاددا&شت)"
    End Sub

End Class
