' Lists factors of the form's _Type in a grid, with handlers for picking a date range, searching,
' opening, printing, exporting, deleting and summing the selected rows. Loading and every range
' change go through FillList. Search only sets a RowFilter on the AccFactor DefaultView, while
' printing, deleting and the selection totals read the table's checked rows through
' Select("Selected"). A checked row hidden by the search is therefore still printed, deleted and
' summed. Opening a factor raises ShowForm with a ShowFactorEvent, and other code shows the form.
Imports AccWinData.dsFactor
Imports FenletorLib.PersianDate
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.AccTools.AccTypes
Partial Public Class FactorList
    Inherits BaseFormRad

#Region " Event Handlers - Factor_Load "

    ''' <summary>
    ''' Runs only at run time, so the designer never reads SharedData or the database. The selection
    ''' panel starts hidden and pnlDown shrinks by its height, the same layout grdMain_RowSelected
    ''' restores when nothing is checked. The money columns get a number format built from the
    ''' company's decimal count.
    ''' </summary>
    Private Sub Factor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then

            grdMain.SuspendLayout()
            pnlSelection.Visible = False
            pnlDown.Height = 115 - pnlSelection.Height

            Dim fmtTotal = Common.NumberFormat(SharedData.AppConfig.Company.Decimals)
            dgcTotalPrice.DefaultCellStyle.Format = fmtTotal
            dgcPaiedPrice.DefaultCellStyle.Format = fmtTotal
            dgcAvarez.DefaultCellStyle.Format = fmtTotal
            dgcDiscont.DefaultCellStyle.Format = fmtTotal
            dgcHaml.DefaultCellStyle.Format = fmtTotal

            Dim fmtUnit = Common.NumberFormat(SharedData.AppConfig.Factor.Decimals)

            ' The delete button is enabled only for Windows administrators.
            ' btnDeleteSelected_Click checks the role again, so the rule holds even if the button
            ' is reached another way.
            btnDeleteSelected.Enabled = My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)

            grdMain.ResumeLayout()

            ' The first load goes through btnToday_Click, which sets the default date range and
            ' calls FillList.
            Me.btnToday_Click(sender, e)
            grdMain.Focus()
            Me.Invalidate()

            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

#End Region

#Region " Event Handlers - grdMain_EnterPressed "

    ''' <summary>
    ''' This handler takes no action, so pressing Enter on the grid opens nothing here.
    ''' </summary>
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdMain.EnterPressed
        Exit Sub
    End Sub

#End Region

#Region " Event Handlers - Open Factor "

#Region " Event - ShowForm "

#End Region

    ''' <summary>
    ''' CurrentRowIndex is a position in the DefaultView, so it follows the search filter and sort,
    ''' not the table order. The guard skips an empty view or a grid with no current row.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If dsoMain.AccFactor.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim drSelected = CType(dsoMain.AccFactor.DefaultView(grdMain.CurrentRowIndex).Row, AccFactorRow)
            ' Only a positive ID opens a factor, which keeps this apart from btnNew_Click's ID of
            ' 0.
            If drSelected.ID > 0 Then
                RaiseEvent ShowForm(Me, New ShowFactorEvent(drSelected.ID, _Type))
            End If
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' ID 0 in ShowFactorEvent asks for a new factor of the same _Type.
        RaiseEvent ShowForm(Me, New ShowFactorEvent(0, _Type))
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both ends move by EditByListDays, so the width of the range is kept. With 7 days, a range of
    ''' the 1st to the 8th becomes the 8th to the 15th, and FillList reloads it.
    ''' </summary>
    Private Sub btnNextDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextDay.Click
        txtDateFrom.AddDay(SharedData.AppConfig.Factor.EditByListDays)
        txtDateTo.AddDay(SharedData.AppConfig.Factor.EditByListDays)
        Me.FillList()
    End Sub

    ''' <summary>
    ''' Mirrors btnNextDay_Click, moving both dates back by EditByListDays and reloading.
    ''' </summary>
    Private Sub btnPrevDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevDay.Click
        txtDateFrom.AddDay(-SharedData.AppConfig.Factor.EditByListDays)
        txtDateTo.AddDay(-SharedData.AppConfig.Factor.EditByListDays)
        Me.FillList()
    End Sub

    ''' <summary>
    ''' The caption shows the configured day count.
    ''' </summary>
    Private Sub btnToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToday.Click
        btnToday.Text = "آخرین " & SharedData.AppConfig.Factor.EditByListDays & " روز"

        ' Both ends are based on the last factor date for _Type from DataObj.GetLastDate. The
        ' start date is then moved back EditByListDays days, so the range ends on that last date.
        txtDateFrom.DateValue = New PersianDate(DataObj.GetLastDate(_Type))
        txtDateFrom.DateValue.Add("D", -SharedData.AppConfig.Factor.EditByListDays)
        txtDateFrom.DateValue = txtDateFrom.DateValue
        txtDateTo.DateValue = New PersianDate(DataObj.GetLastDate(_Type))
        ' A year of 0 means no usable last date was found. That end is replaced with a new
        ' PersianDate so the range still holds a real date.
        If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate

        If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate

        Me.FillList()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.FillList()
    End Sub

    Private Sub miModify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miModify.Click
        btnModify_Click(sender, e)
    End Sub

    Private Sub miNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miNew.Click
        btnNew_Click(sender, e)
    End Sub

    Private Sub miEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miEnd.Click
        btnEnd_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Keys seen at form level are sent to the grid's own key handler, so grid shortcuts work while
    ''' focus is on another control. The grid's PreviewKeyDown below does nothing, which keeps this
    ''' the only path for those keys.
    ''' </summary>
    Private Sub FactorList_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        Me.grdMain.azDataGridViw_KeyDown(sender, New KeyEventArgs(e.KeyData))
    End Sub

    Private Sub grdMain_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles grdMain.PreviewKeyDown
        Exit Sub
    End Sub

#End Region

#Region " Event Handlers - btnPrint "

    ''' <summary>
    ''' The print and preview buttons share this handler. The sender decides which one runs, so the
    ''' menu item passes btnPrintFactors to print directly.
    ''' </summary>
    Private Sub btnPrintFactor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintFactors.Click, btnPrintFactorsPreview.Click
        ' Checked rows are taken from the table in ascending Number order, whatever the grid
        ' filter or sort is. With none checked, the loop does nothing.
        Dim drSelected = dsoMain.AccFactor.Select("Selected", "Number")
        For i = 0 To drSelected.Length - 1
            Dim rwSelected = CType(drSelected(i), AccFactorRow)
            Dim dsPrintFactor = New AccWinData.dsFactor
            ' Each factor loads into its own fresh dsFactor, so one print never sees the rows of
            ' another.
            DataObj.FillByID(rwSelected.ID, dsPrintFactor, False, False)

            ' Limits the detail view to this factor's lines.
            dsPrintFactor.ViwAccFactorDetail.DefaultView.RowFilter = "FactorID=" & rwSelected.ID
            Dim rwFactor = dsPrintFactor.AccFactor.FindByID(rwSelected.ID)
            ' The person fields from the list row replace those on the loaded row, so the printout
            ' shows what the list shows.
            rwFactor.PersonName = rwSelected.PersonName
            rwFactor.PersonAddress = rwSelected.PersonAddress
            rwFactor.PersonCodePosti = rwSelected.PersonCodePosti
            rwFactor.PersonEmail = rwSelected.PersonEmail
            rwFactor.PersonFax = rwSelected.PersonFax
            rwFactor.PersonSabt = rwSelected.PersonSabt
            rwFactor.PersonShenase = rwSelected.PersonShenase
            rwFactor.PersonTel = rwSelected.PersonTel
            rwFactor.PersonWeb = rwSelected.PersonWeb

            Dim frmPrintFactor As New FactorPrint
            ' ShowDialog is modal, so factors come up one after another and the next one waits
            ' until the dialog closes. The fourth argument is True for print and False for
            ' preview.
            frmPrintFactor.ShowDialog(dsPrintFactor.AccFactor.FindByID(rwSelected.ID), False, FactorType.Sell, sender Is btnPrintFactors, 1)
        Next
    End Sub

    Private Sub btnPrintList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintList.Click
        AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub miPrintFactor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrintFactor.Click
        btnPrintFactor_Click(btnPrintFactors, e)
    End Sub

    Private Sub miPrintList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrintList.Click
        btnPrintList_Click(sender, e)
    End Sub

#End Region

#Region " Event Handlers - cbShowAll "

    ''' <summary>
    ''' Showing all disables every date control, so the range can't be changed while it is ignored.
    ''' The list then reloads either way.
    ''' </summary>
    Private Sub cbShowAll_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowAll.CheckStateChanged
        txtDateFrom.Enabled = Not cbShowAll.Checked
        txtDateTo.Enabled = Not cbShowAll.Checked
        lblFrom.Enabled = Not cbShowAll.Checked
        lblTo.Enabled = Not cbShowAll.Checked
        btnNextDay.Enabled = Not cbShowAll.Checked
        btnPrevDay.Enabled = Not cbShowAll.Checked
        btnToday.Enabled = Not cbShowAll.Checked
        FillList()
    End Sub

    ''' <summary>
    ''' Sends the grid to Excel, using the form title as the caption.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        grdMain.ExportExcel(lblTitle.Text, True, True)
    End Sub

#End Region

#Region " Event Handlers - Display Status "

    ''' <summary>
    ''' When e is Nothing, the five labels are reset and rebuilt from every checked row. Otherwise
    ''' only e.Row is applied to the running totals, so those totals must already match the earlier
    ''' selection under the same cbSumAll setting. If cbSumAll is checked, every row counts at its
    ''' own amounts with no TaxIns rules.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As System.Object, ByVal e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected

        If e Is Nothing Then
            lblSelPaied.Value = 0
            lblSelTotal.Value = 0
            lblSelAvarez.Value = 0
            lblSelHaml.Value = 0
            lblSelTakhfif.Value = 0

            For Each drBrowse As AccFactorRow In dsoMain.AccFactor.Select("Selected")
                If cbSumAll.Checked Then
                    lblSelPaied.Value += drBrowse.PaiedPrice
                    lblSelTotal.Value += drBrowse.TotalPrice
                    lblSelAvarez.Value += drBrowse.Avarez
                    lblSelHaml.Value += drBrowse.Haml
                    lblSelTakhfif.Value += drBrowse.Discont
                Else
                    ' With cbSumAll unchecked, rows count by TaxIns. InsModify counts its own
                    ' amounts minus the row it points to through IrID. InsCancel counts only
                    ' minus that row. InsReturn counts minus its own amounts. Any other status
                    ' counts plus. For example, an InsModify of 120 against a row of 100 adds a
                    ' net 20.
                    Select Case drBrowse.TaxIns
                        Case Tools.Tax.InsStatus.InsModify
                            lblSelPaied.Value += drBrowse.PaiedPrice
                            lblSelTotal.Value += drBrowse.TotalPrice
                            lblSelAvarez.Value += drBrowse.Avarez
                            lblSelHaml.Value += drBrowse.Haml
                            lblSelTakhfif.Value += drBrowse.Discont
                            ' The row referenced by IrID is looked up only among the loaded rows.
                            ' If it is outside the current date range, the InsModify row counts at
                            ' its full amount.
                            Dim drCF = dsoMain.AccFactor.FindByID(drBrowse.IrID)
                            If Not drCF Is Nothing Then
                                lblSelPaied.Value -= drCF.PaiedPrice
                                lblSelTotal.Value -= drCF.TotalPrice
                                lblSelAvarez.Value -= drCF.Avarez
                                lblSelHaml.Value -= drCF.Haml
                                lblSelTakhfif.Value -= drCF.Discont
                            End If
                        Case Tools.Tax.InsStatus.InsCancel
                            Dim drCOF = dsoMain.AccFactor.FindByID(drBrowse.IrID)
                            If Not drCOF Is Nothing Then
                                lblSelPaied.Value -= drCOF.PaiedPrice
                                lblSelTotal.Value -= drCOF.TotalPrice
                                lblSelAvarez.Value -= drCOF.Avarez
                                lblSelHaml.Value -= drCOF.Haml
                                lblSelTakhfif.Value -= drCOF.Discont
                            End If
                        Case Tools.Tax.InsStatus.InsReturn
                            lblSelPaied.Value -= drBrowse.PaiedPrice
                            lblSelTotal.Value -= drBrowse.TotalPrice
                            lblSelAvarez.Value -= drBrowse.Avarez
                            lblSelHaml.Value -= drBrowse.Haml
                            lblSelTakhfif.Value -= drBrowse.Discont
                        Case Else
                            lblSelPaied.Value += drBrowse.PaiedPrice
                            lblSelTotal.Value += drBrowse.TotalPrice
                            lblSelAvarez.Value += drBrowse.Avarez
                            lblSelHaml.Value += drBrowse.Haml
                            lblSelTakhfif.Value += drBrowse.Discont
                    End Select
                End If
            Next
        Else
            ' For a single row, e.Action True takes that row's share back out and False adds it.
            ' Each branch is the exact inverse of the other. For example, unchecking an InsReturn
            ' row of 50 adds 50 back, and checking it again takes the 50 off.
            Dim drBrowse = CType(e.Row, AccFactorRow)
            If e.Action Then
                If cbSumAll.Checked Then
                    lblSelPaied.Value -= drBrowse.PaiedPrice
                    lblSelTotal.Value -= drBrowse.TotalPrice
                    lblSelAvarez.Value -= drBrowse.Avarez
                    lblSelHaml.Value -= drBrowse.Haml
                    lblSelTakhfif.Value -= drBrowse.Discont
                Else
                    ' This is the reverse of the TaxIns rules in the full pass. An InsModify row
                    ' takes its own amounts off and adds back the IrID row if that row is loaded.
                    Select Case drBrowse.TaxIns
                        Case Tools.Tax.InsStatus.InsModify

                            lblSelPaied.Value -= drBrowse.PaiedPrice
                            lblSelTotal.Value -= drBrowse.TotalPrice
                            lblSelAvarez.Value -= drBrowse.Avarez
                            lblSelHaml.Value -= drBrowse.Haml
                            lblSelTakhfif.Value -= drBrowse.Discont
                            Dim drCF = dsoMain.AccFactor.FindByID(drBrowse.IrID)
                            If Not drCF Is Nothing Then
                                lblSelPaied.Value += drCF.PaiedPrice
                                lblSelTotal.Value += drCF.TotalPrice
                                lblSelAvarez.Value += drCF.Avarez
                                lblSelHaml.Value += drCF.Haml
                                lblSelTakhfif.Value += drCF.Discont
                            End If
                        ' Unchecking an InsCancel row only adds back the row it points to. Its own
                        ' amounts never count.
                        Case Tools.Tax.InsStatus.InsCancel
                            Dim drCOF = dsoMain.AccFactor.FindByID(drBrowse.IrID)
                            If Not drCOF Is Nothing Then
                                lblSelPaied.Value += drCOF.PaiedPrice
                                lblSelTotal.Value += drCOF.TotalPrice
                                lblSelAvarez.Value += drCOF.Avarez
                                lblSelHaml.Value += drCOF.Haml
                                lblSelTakhfif.Value += drCOF.Discont
                            End If
                        Case Tools.Tax.InsStatus.InsReturn
                            lblSelPaied.Value += drBrowse.PaiedPrice
                            lblSelTotal.Value += drBrowse.TotalPrice
                            lblSelAvarez.Value += drBrowse.Avarez
                            lblSelHaml.Value += drBrowse.Haml
                            lblSelTakhfif.Value += drBrowse.Discont
                        Case Else
                            lblSelPaied.Value -= drBrowse.PaiedPrice
                            lblSelTotal.Value -= drBrowse.TotalPrice
                            lblSelAvarez.Value -= drBrowse.Avarez
                            lblSelHaml.Value -= drBrowse.Haml
                            lblSelTakhfif.Value -= drBrowse.Discont
                    End Select
                End If
            Else
                If cbSumAll.Checked Then
                    lblSelPaied.Value += drBrowse.PaiedPrice
                    lblSelTotal.Value += drBrowse.TotalPrice
                    lblSelAvarez.Value += drBrowse.Avarez
                    lblSelHaml.Value += drBrowse.Haml
                    lblSelTakhfif.Value += drBrowse.Discont
                Else
                    ' These are the same TaxIns rules as the full pass, applied to one newly
                    ' checked row.
                    Select Case drBrowse.TaxIns
                        Case Tools.Tax.InsStatus.InsModify
                            lblSelPaied.Value += drBrowse.PaiedPrice
                            lblSelTotal.Value += drBrowse.TotalPrice
                            lblSelAvarez.Value += drBrowse.Avarez
                            lblSelHaml.Value += drBrowse.Haml
                            lblSelTakhfif.Value += drBrowse.Discont
                            Dim drCF = dsoMain.AccFactor.FindByID(drBrowse.IrID)
                            If Not drCF Is Nothing Then
                                lblSelPaied.Value -= drCF.PaiedPrice
                                lblSelTotal.Value -= drCF.TotalPrice
                                lblSelAvarez.Value -= drCF.Avarez
                                lblSelHaml.Value -= drCF.Haml
                                lblSelTakhfif.Value -= drCF.Discont
                            End If
                        Case Tools.Tax.InsStatus.InsCancel
                            Dim drCOF = dsoMain.AccFactor.FindByID(drBrowse.IrID)
                            If Not drCOF Is Nothing Then
                                lblSelPaied.Value -= drCOF.PaiedPrice
                                lblSelTotal.Value -= drCOF.TotalPrice
                                lblSelAvarez.Value -= drCOF.Avarez
                                lblSelHaml.Value -= drCOF.Haml
                                lblSelTakhfif.Value -= drCOF.Discont
                            End If
                        Case Tools.Tax.InsStatus.InsReturn
                            lblSelPaied.Value -= drBrowse.PaiedPrice
                            lblSelTotal.Value -= drBrowse.TotalPrice
                            lblSelAvarez.Value -= drBrowse.Avarez
                            lblSelHaml.Value -= drBrowse.Haml
                            lblSelTakhfif.Value -= drBrowse.Discont
                        Case Else
                            lblSelPaied.Value += drBrowse.PaiedPrice
                            lblSelTotal.Value += drBrowse.TotalPrice
                            lblSelAvarez.Value += drBrowse.Avarez
                            lblSelHaml.Value += drBrowse.Haml
                            lblSelTakhfif.Value += drBrowse.Discont
                    End Select
                End If
            End If
        End If

        ' The panel and the taller pnlDown are shown only while the grid reports a checked row.
        ' pnlDown shrinks by the panel's height when the panel is hidden, matching Factor_Load.
        If grdMain.IsAnySelected Then
            pnlSelection.Visible = True
            pnlDown.Height = 115
        Else
            pnlSelection.Visible = False
            pnlDown.Height = 115 - pnlSelection.Height
        End If
    End Sub

    ''' <summary>
    ''' The name-like columns are compared with the two Language.StandardText forms of the text.
    ''' Numeric columns are turned into strings and compared with the raw text. Number and
    ''' UserNumber must match exactly, and the other columns only need to contain the text.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim <> "" Then
            ' Single quotes are doubled so the text stays inside the RowFilter string literals.
            ' Like wildcards and brackets are wrapped in brackets so they match literally.
            Dim strText As String = EscapeLike(txtSearch.Text.Trim)
            Dim strAz As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, False))
            Dim strKa As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, True))
            ' Only the DefaultView is filtered. The grid and btnModify_Click use it, but
            ' Select("Selected") on the table still sees rows that are hidden.
            dsoMain.AccFactor.DefaultView.RowFilter = "PersonName like '%" & strAz & "%' OR PersonName like '%" & strKa & "%' " & _
                " OR Convert(TotalPrice, 'System.String') like '%" & strText & "%' " & _
                " OR Convert(PaiedPrice, 'System.String') like '%" & strText & "%' " & _
                " OR Convert(Number, 'System.String') = '" & strText & "' " & _
                " OR Convert(HamlRial, 'System.String') like '%" & strText & "%' " & _
                " OR Convert(AvarezRial, 'System.String') like '%" & strText & "%' " & _
                " OR Convert(DiscontRial, 'System.String') like '%" & strText & "%' " & _
                " OR TaxID like '%" & strText & "%' " & _
                " OR DatePer like '%" & strText & "%' " & _
                " OR VizitorName like '%" & strAz & "%' OR VizitorName like '%" & strKa & "%' " & _
                " OR Description like '%" & strAz & "%' OR Description like '%" & strKa & "%' " & _
                " OR SellTypeName like '%" & strAz & "%' OR SellTypeName like '%" & strKa & "%' " & _
                " OR Convert(UserNumber, 'System.String') = '" & strText & "' "
        Else
            ' Empty or whitespace-only text clears the filter, so all loaded rows show again.
            dsoMain.AccFactor.DefaultView.RowFilter = ""
        End If
    End Sub

    ''' <summary>
    ''' The role check stops non-administrators with a message before anything else runs. With
    ''' nothing checked, a message asks the user to select rows.
    ''' </summary>
    Private Sub btnDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSelected.Click
        If Not My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) Then
            AzMsgBox.Show("این امکان فقط برای کاربران با دسترسی «مدیر» است.")
            Exit Sub
        End If
        If grdMain.IsAnySelected Then
            Dim str = "آیا می‌خواهید تعداد «" & grdMain.SelectedCount.ToString & "» " & Common.FactorFormName(_Type, 1) & " انتخاب شده " & vbCrLf & _
                " <RED><B>به صورت کامل و به همراه اسناد و حواله‌های مربوط (در صورت وجود) حذف شوند؟</B></RED>" & vbCrLf _
                & vbCrLf & "<RED>در صورت تایید امکان برگرداندن فاکتورها وجود ندارد.</RED>" & vbCrLf & vbCrLf & "<GRN>توجه: قبل از ادامه، کاربران دیگر از سیستم خارج شوند.</GRN>" & vbCrLf
            ' Nothing is deleted unless the user answers Yes to the confirmation, which shows the
            ' count and the factor type name.
            If AzMsgBox.Show(str, "دقت نمایید", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' One AccReports.Factor instance deletes every checked row through DeleteFull, and
                ' the Using block disposes of it afterwards. The wait message is updated with each
                ' row's number before that row is deleted.
                Using frmFac As New AccReports.Factor
                    Dim drSelected = dsoMain.AccFactor.Select("Selected")
                    For i = 0 To drSelected.Length - 1
                        Dim rwSelected = CType(drSelected(i), AccFactorRow)
                        WaitMessage.Show("در حال حذف " & Common.FactorFormName(_Type, 1) & " شماره " & rwSelected.Number & "...", "")
                        frmFac.DeleteFull(rwSelected.ID, False, True, True)
                    Next
                End Using
                WaitMessage.Hide()
                ' Reloading the list drops the deleted rows from the grid and the table.
                FillList()
            End If
        Else
            AzMsgBox.Show("برای حذف، موارد مورد نظر را انتخاب کنید.")
        End If
    End Sub

    Private Sub lblTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.Click

    End Sub

#End Region

    ''' <summary>
    ''' The menu item uses the same path as the refresh button, which calls FillList.
    ''' </summary>
    Private Sub miRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRefresh.Click
        btnRefresh_Click(sender, e)
    End Sub

End Class
