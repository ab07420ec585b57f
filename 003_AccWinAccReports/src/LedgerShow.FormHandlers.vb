' Event handlers for the ledger report form and a nested event-argument class. Most handlers work
' on the rows in dsMain.AccDocumentGoods, the grid grdMainNoAutoSize that shows them, and the
' parent ledger form _LedgerForm, which supplies the selected account and options. Closing the
' form saves column widths to settings. It may also write the description text back to the
' account's person-info record, and then it releases dsMain. The bulk-selection buttons mark rows
' directly in the table while grid events are held off, then call the row-selected handler once to
' refresh the sums. The sell-factor list view's check boxes are folded into an integer bit mask
' shown in a label. ShowDocEvent and ShowDocHandler carry a request to open a document, item or
' related record.
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib
Partial Public Class LedgerShow
    Inherits BaseFormRad

    ''' <summary>
    ''' The row-selected handler is called with Nothing arguments so the selection summary is filled
    ''' in before the user clicks any row.
    ''' </summary>
    Private Sub LedgerShow_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        grdMainNoAutoSize.SetSelectRowsColor()
        grdMainNoAutoSize_RowSelected(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The debit column's width is stored as the shared number-column width, and no separate credit
    ''' width is saved here. Save writes the settings so the next open can restore them.
    ''' </summary>
    Private Sub LedgerShow_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.NumberColumnWidth = dgcDebit.Width
        My.Settings.DateColumnWidth = dgcDate.Width
        My.Settings.DocNoColumnWidth = dgcNumber.Width
        My.Settings.Save()
    End Sub

    Private Sub txtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.TextChanged

    End Sub

    ''' <summary>
    ''' When auto-save is off, the description box is emptied. Otherwise, the text is written back
    ''' only if the ledger form exists, the description-from-person-info option is on and an account
    ''' is selected. After that, the report dataset is released in every case where it still holds
    ''' the goods table.
    ''' </summary>
    Private Sub LedgerShow_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not cbAutoSaveDescription.Checked Then
            txtDescription.Text = ""
        ElseIf (_LedgerForm IsNot Nothing AndAlso cbDescriptionFromPersonInfo.Checked AndAlso _LedgerForm.acAccount.SelectedRow IsNot Nothing) Then
            ' Only account types 2 and 3 get a person-info lookup and write-back. For any other
            ' type, the text is left unsaved.
            If (CType(_LedgerForm.acAccount.SelectedRow, dsAccounts.AccListRow).Type = 2 OrElse CType(_LedgerForm.acAccount.SelectedRow, dsAccounts.AccListRow).Type = 3) Then
                Dim foundRows As dsAccounts.AccPersonInfoRow = Common.FindPersonInfo(CType(_LedgerForm.acAccount.SelectedRow, dsAccounts.AccListRow))
                If foundRows IsNot Nothing Then
                    foundRows.Description = txtDescription.Text
                    ' The update is issued for the whole AccPersonInfo table of the shared
                    ' dataset, after the found row's Description has been changed.
                    SharedData.daPersonInfo.Update(SharedData.dsoAccounts.AccPersonInfo)
                End If
            End If
        End If
        ' After this block dsMain is Nothing, so any handler that reads dsMain.AccDocumentGoods
        ' after the form closes would fail.
        If dsMain IsNot Nothing AndAlso dsMain.AccDocumentGoods IsNot Nothing Then
            dsMain.AccDocumentGoods.Clear()
            dsMain.AccDocumentGoods.Dispose()
            dsMain.Clear()
            dsMain = Nothing
        End If
    End Sub

    Private Sub btnDailyBenefit_Click(sender As Object, e As EventArgs) Handles btnDailyBenefit.Click
        ' The end-date flag is False when there is no ledger form. The dialog is modal, receives
        ' the report rows and the ledger form, and is disposed once it returns.
        Dim BnsFrm As New LedgerUsanceBill(_LedgerForm IsNot Nothing AndAlso _LedgerForm.cbShowEndDate.Checked) With {.Owner = Me}
        BnsFrm.ShowDialog(dsMain.AccDocumentGoods, _LedgerForm)
        BnsFrm.Dispose()
    End Sub

    ''' <summary>
    ''' Both panels are flipped together. The menu caption is then picked from pnlUp's new state, so
    ''' it always offers the opposite of the current layout.
    ''' </summary>
    Private Sub miShowFull_Click(sender As Object, e As EventArgs) Handles miShowFull.Click
        pnlUp.Visible = Not pnlUp.Visible
        pnlDown.Visible = Not pnlDown.Visible
        miShowFull.Text = IIf(pnlUp.Visible, "نمایش تمام صفحه لیست", "نمایش عادی لیست")
    End Sub

    Private Sub miCreateExcel_Click(sender As Object, e As EventArgs) Handles miCreateExcel.Click
        ' Reuses the save-list button handler, passing along this menu item's sender and
        ' arguments.
        btnSaveList_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Hiding the summary panel puts the view's row filter back to _EndDateFilter. The filter is
    ''' assigned only when it differs, which avoids a needless refilter. The bottom panel also
    ''' shrinks back to 156, so showing the panel adds 29 pixels (185 − 156) for the summary row.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(sender As Object, e As EventArgs) Handles pnlSelectionSum.VisibleChanged
        If Not pnlSelectionSum.Visible Then
            If dsMain.AccDocumentGoods.DefaultView.RowFilter <> _EndDateFilter Then
                dsMain.AccDocumentGoods.DefaultView.RowFilter = _EndDateFilter
            End If

            btnShowSelected.Text = "نمایش انتخاب &شده‌ها"
            pnlDown.Height = 156
        Else
            pnlDown.Height = 185
        End If
    End Sub

    Private Sub btnChangeAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeAccount.Click
        ' The warning appears only for a Windows administrator on an MDI child when more than two
        ' MDI children are open. In every other case the click does nothing.
        If My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) AndAlso Me.ParentForm IsNot Nothing AndAlso Me.ParentForm.MdiChildren.Length > 2 Then
            AzMsgBox.Show("برای استفاده از این امکان باید سایر فرم‌ها بسته شده باشند.", "توجه")
        End If
    End Sub

    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        ' Focus goes back to the grid after reloading so keyboard navigation continues there.
        LoadReport()
        grdMainNoAutoSize.Focus()
    End Sub

    Private Sub cbShowSellfactor_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbShowSellfactor.ToggleStateChanged
        ' The report is reloaded only when the ledger form exists and the grid's data source
        ' object's ToString text contains "View". Otherwise the toggle just changes state.
        If _LedgerForm IsNot Nothing AndAlso grdMainNoAutoSize.DataSource.ToString.Contains("View") Then
            LoadReport()
        End If
    End Sub

    Private Sub btnShowSellfactor_Click(sender As Object, e As EventArgs) Handles btnShowSellfactor.Click
        lvShowSellfactor.Visible = Not lvShowSellfactor.Visible
    End Sub
    ''' <summary>
    ''' Item 0 acts as "all", item 11 as "none", items 1 to 10 are single options, and item 12 is an
    ''' extra flag outside that group. Setting Checked on other items raises this handler again for
    ''' them. The outer call computes the mask last, so the label ends up showing the final check
    ''' state.
    ''' </summary>
    Private Sub lvShowSellfactor_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lvShowSellfactor.ItemChecked
        If lvShowSellfactor.Items(11) IsNot Nothing Then
            ' Checking "all" checks items 1 to 10 and clears "none". Checking "none" clears items
            ' 0 to 10. Checking a single option clears "none", and unchecking one clears "all".
            If e.Item.Index = 0 AndAlso e.Item.Checked Then
                lvShowSellfactor.Items(1).Checked = True
                lvShowSellfactor.Items(2).Checked = True
                lvShowSellfactor.Items(3).Checked = True
                lvShowSellfactor.Items(4).Checked = True
                lvShowSellfactor.Items(5).Checked = True
                lvShowSellfactor.Items(6).Checked = True
                lvShowSellfactor.Items(7).Checked = True
                lvShowSellfactor.Items(8).Checked = True
                lvShowSellfactor.Items(9).Checked = True
                lvShowSellfactor.Items(10).Checked = True
                lvShowSellfactor.Items(11).Checked = False
            ElseIf e.Item.Index = 11 AndAlso e.Item.Checked Then
                lvShowSellfactor.Items(0).Checked = False
                lvShowSellfactor.Items(1).Checked = False
                lvShowSellfactor.Items(2).Checked = False
                lvShowSellfactor.Items(3).Checked = False
                lvShowSellfactor.Items(4).Checked = False
                lvShowSellfactor.Items(5).Checked = False
                lvShowSellfactor.Items(6).Checked = False
                lvShowSellfactor.Items(7).Checked = False
                lvShowSellfactor.Items(8).Checked = False
                lvShowSellfactor.Items(9).Checked = False
                lvShowSellfactor.Items(10).Checked = False
            ElseIf e.Item.Checked AndAlso e.Item.Index < 11 Then
                lvShowSellfactor.Items(11).Checked = False
            ElseIf e.Item.Index < 11 Then
                lvShowSellfactor.Items(0).Checked = False
            End If
            ' Items 1 to 10 map to bits 1, 2, 4 … 512. For example, items 1 and 3 checked gives 1
            ' Or 4 = 5.
            Dim f As Integer = 0
            If lvShowSellfactor.Items(1).Checked Then
                f = f Or 1
            End If
            If lvShowSellfactor.Items(2).Checked Then
                f = f Or 2
            End If
            If lvShowSellfactor.Items(3).Checked Then
                f = f Or 4
            End If
            If lvShowSellfactor.Items(4).Checked Then
                f = f Or 8
            End If
            If lvShowSellfactor.Items(5).Checked Then
                f = f Or 16
            End If
            If lvShowSellfactor.Items(6).Checked Then
                f = f Or 32
            End If
            If lvShowSellfactor.Items(7).Checked Then
                f = f Or 64
            End If
            If lvShowSellfactor.Items(8).Checked Then
                f = f Or 128
            End If
            If lvShowSellfactor.Items(9).Checked Then
                f = f Or 256
            End If
            If lvShowSellfactor.Items(10).Checked Then
                f = f Or 512
            End If
            ' The all/none check runs before bit 1024 is added, so item 12 never affects it. A
            ' mask of 0 checks "none", and 1023 (all ten bits) checks "all".
            If f = 0 Then
                lvShowSellfactor.Items(11).Checked = True
            ElseIf f = 1023 Then
                lvShowSellfactor.Items(0).Checked = True
            Else
                lvShowSellfactor.Items(11).Checked = False
                lvShowSellfactor.Items(0).Checked = False
            End If
            ' Item 12 adds 1024 on top. For example, all ten options plus item 12 gives 1023 Or
            ' 1024 = 2047.
            If lvShowSellfactor.Items(12).Checked Then
                f = f Or 1024
            End If
            ' The integer mask is converted to text implicitly when assigned to the label.
            lblShowSellfactorFlags.Text = f
        End If
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        ' The button stays disabled while any dialog opened below is showing, which blocks a
        ' second click until the method returns.
        btnInfo.Enabled = False
        If _LedgerForm IsNot Nothing Then
            With _LedgerForm
                ' Nothing opens when the ledger form's AccForm collection has entries, when no
                ' account is selected, or when the selection level is 10 or more.
                If .AccForm.Count <= 0 AndAlso .acAccount.SelectedRow IsNot Nothing AndAlso .acAccount.SelectionLevel < 10 Then
                    Dim listRow As dsAccounts.AccListRow = CType(.acAccount.SelectedRow, dsAccounts.AccListRow)
                    If listRow.Type = 2 Or listRow.Type = 3 Then
                        Using AccPInfo As New AccPersonInfo
                            ' The level is chosen by which detail IDs are zero. DetailID1 = 0 uses
                            ' ControlID at level 1, DetailID2 = 0 uses DetailID1 at level 2, and a
                            ' positive DetailID2 uses it at level 3. A negative DetailID2 matches
                            ' no branch, so no dialog opens.
                            If listRow.DetailID1 = 0 Then
                                AccPInfo.Show(listRow.ControlID, 1, listRow.Title.Trim, listRow.Code.Trim, False)
                            ElseIf listRow.DetailID2 = 0 Then
                                AccPInfo.Show(listRow.DetailID1, 2, listRow.Title.Trim, listRow.Code.Trim, False)
                            ElseIf listRow.DetailID2 > 0 Then
                                AccPInfo.Show(listRow.DetailID2, 3, listRow.Title.Trim, listRow.Code.Trim, False)
                            End If
                        End Using
                    ElseIf listRow.Type = 4 Then
                        ' With unique warehouse info enabled, the same three-level choice applies.
                        ' Otherwise the whole selected row is passed to the warehouse dialog.
                        If SharedData.AppConfig.Global.UseUniqueWarehouseInfo Then
                            Using AccwInfo As New AccWarehouseInfo
                                If listRow.DetailID1 = 0 Then
                                    AccwInfo.Show(listRow.ControlID, 1, listRow.Title.Trim, listRow.Code.Trim, False)
                                ElseIf listRow.DetailID2 = 0 Then
                                    AccwInfo.Show(listRow.DetailID1, 2, listRow.Title.Trim, listRow.Code.Trim, False)
                                ElseIf listRow.DetailID2 > 0 Then
                                    AccwInfo.Show(listRow.DetailID2, 3, listRow.Title.Trim, listRow.Code.Trim, False)
                                End If
                            End Using
                        Else
                            Dim AccwInfo As New AccWarehouseInfo
                            AccwInfo.Show(CType(_LedgerForm.acAccount.SelectedRow, dsAccounts.AccListRow), False)
                            AccwInfo.Dispose()
                        End If

                    Else
                        ' For other account types, the deepest level that is set decides the
                        ' table. ControlID = 0 looks in the total table, DetailID1 = 0 in the
                        ' control table, and otherwise in the detail table by DetailID1 or
                        ' DetailID2.
                        Dim tr As DataRow = Nothing

                        If listRow.ControlID = 0 Then
                            tr = SharedData.dsoAccounts.AccTotal.FindByID(listRow.TotalID)
                        ElseIf listRow.DetailID1 = 0 Then
                            tr = SharedData.dsoAccounts.AccControl.FindByID(listRow.ControlID)
                        ElseIf listRow.DetailID2 = 0 Then
                            tr = SharedData.dsoAccounts.AccDetail.FindByID(listRow.DetailID1)
                        Else
                            tr = SharedData.dsoAccounts.AccDetail.FindByID(listRow.DetailID2)
                        End If
                        If tr IsNot Nothing Then
                            ' The image viewer opens only when the found row has a non-null,
                            ' non-blank AttachPath. It opens at that path and is owned by the
                            ' containing form.
                            If Not tr.IsNull("AttachPath") AndAlso CStr(tr("AttachPath")).Trim <> "" Then
                                Dim frm As New ShowDirectoryImage With {.Owner = Me.FindForm, .InitialPath = CStr(tr("AttachPath"))}
                                frm.ShowDialog()
                                frm.Dispose()
                            End If
                        End If
                    End If
                End If
            End With
        End If
        btnInfo.Enabled = True
    End Sub

    Private Sub miShowOtherArticle_Click(sender As Object, e As EventArgs) Handles miShowOtherArticle.Click
        ' Reuses the button handler so the menu item and the button behave the same.
        btnShowOtherArticle_Click(sender, e)
    End Sub

    Private Sub btnShowOtherArticle_Click(sender As Object, e As EventArgs) Handles btnShowOtherArticle.Click
        ' The Document form is created only to call FillOtherArticle with the report rows, and it
        ' is disposed when the Using block ends.
        Using Frm As New Document
            Frm.FillOtherArticle(dsMain.AccDocumentGoods)
        End Using
    End Sub

    Private Sub miTaxExcelExport_Click(sender As Object, e As EventArgs) Handles miTaxExcelExport.Click

    End Sub

    ''' <summary>
    ''' Hides the columns that are not part of the tax layout, then sets display positions 1 to 9
    ''' and headers for the columns that remain. Nothing here restores the previous layout, so the
    ''' grid keeps this order afterwards.
    ''' </summary>
    Private Sub miTaxOrder_Click(sender As Object, e As EventArgs) Handles miTaxOrder.Click
        dgcSelected.Visible = False
        dgcFactor.Visible = False
        dgcEndDate.Visible = False
        dgcDebitPrev.Visible = False
        dgcCreditPrev.Visible = False
        dgcRemain.Visible = False
        dgcCode.Visible = False
        dgcAccTitle.Visible = False
        dgcDetailCode1.Visible = False
        dgcDetail1Title.Visible = False
        dgcDetailCode2.Visible = False
        dgcDetail2Title.Visible = False
        dgcNumber.DisplayIndex = 1
        dgcNumber.HeaderText = "شماره سند"
        dgcTotalCode.DisplayIndex = 2
        dgcTotalCode.HeaderText = "کد حساب کل"
        dgcTotalTitle.DisplayIndex = 3
        dgcTotalTitle.HeaderText = "عنوان حساب کل"
        dgcControlCode.DisplayIndex = 4
        dgcControlCode.HeaderText = "کد حساب معین"
        dgcControlTitle.DisplayIndex = 5
        dgcControlTitle.HeaderText = "عنوان حساب معین"
        dgcDebit.DisplayIndex = 6
        dgcDebit.HeaderText = "مبلغ بدهکار (ریال)"
        dgcCredit.DisplayIndex = 7
        dgcCredit.HeaderText = "مبلغ بستانکار (ریال)"
        dgcDate.DisplayIndex = 8
        dgcDate.HeaderText = "تاریخ سند"
        dgcDescription.DisplayIndex = 9
        dgcDescription.HeaderText = "شرح سند"
    End Sub

    Private Sub btnTaxExportExcel_Click(sender As Object, e As EventArgs) Handles btnTaxExportExcel.Click
        ' The tax layout is applied first, so the CSV export runs on the hidden and reordered
        ' columns. The export uses the name "ElectronicBooks".
        miTaxOrder_Click(Nothing, Nothing)
        grdMainNoAutoSize.ExportCSV("ElectronicBooks", True, True)
    End Sub

    Private Sub btnSelectionColor_Click(sender As Object, e As EventArgs) Handles btnSelectionColor.Click
        ' The sender is assumed to be a RadButton, and its current back colour seeds the colour
        ' dialog.
        Dim btn As Telerik.WinControls.UI.RadButton = sender
        ColorSelect.SelectedColor = btn.BackColor
        ' The keyboard layout is switched to Farsi only while the colour dialog is open, then set
        ' back to English.
        Language.Keyboard = Language.Keyboards.FarsiKB
        ColorSelect.ShowDialog(Me)
        Language.Keyboard = Language.Keyboards.EnglishKB
        ' The chosen colour is copied to the summary panel, every summary label, the button and
        ' the grid's selection colour, so they all stay in step.
        btn.BackColor = ColorSelect.SelectedColor
        Me.pnlSelectionSum.BackColor = ColorSelect.SelectedColor
        Me.lblSelCreditItem.BackColor = ColorSelect.SelectedColor
        Me.lblSelCreditRem.BackColor = ColorSelect.SelectedColor
        Me.lblSelCreditSum.BackColor = ColorSelect.SelectedColor
        Me.lblSelDebitItem.BackColor = ColorSelect.SelectedColor
        Me.lblSelDebitRem.BackColor = ColorSelect.SelectedColor
        Me.lblSelDebitSum.BackColor = ColorSelect.SelectedColor
        Me.lblSelTotalItem.BackColor = ColorSelect.SelectedColor
        Me.btnSelectionColor.BackColor = ColorSelect.SelectedColor
        grdMainNoAutoSize.SelectionColor = ColorSelect.SelectedColor
    End Sub

    Private Sub lblShowSellfactorFlags_DoubleClick(sender As Object, e As EventArgs) Handles lblShowSellfactorFlags.DoubleClick
        ' Double-clicking hides or shows the flags text by setting the foreground to the
        ' background colour or to gold.
        If lblShowSellfactorFlags.ForeColor = lblShowSellfactorFlags.BackColor Then
            lblShowSellfactorFlags.ForeColor = Color.Gold

        Else
            lblShowSellfactorFlags.ForeColor = lblShowSellfactorFlags.BackColor
        End If
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        grdMainNoAutoSize.SelectAll()
    End Sub

    Private Sub btnUnSelectAll2_Click(sender As Object, e As EventArgs) Handles btnUnselectAll2.Click
        grdMainNoAutoSize.UnSelectAll()
    End Sub

    Private Sub btnSelectRev_Click(sender As Object, e As EventArgs) Handles btnSelectRev.Click
        grdMainNoAutoSize.ReverseSelected()
    End Sub

    Private Sub btnSaveSelect_Click(sender As Object, e As EventArgs) Handles btnSaveSelect.Click
        ' The key is the database name followed by the current user's ID, so saved selections are
        ' kept separately for each database and user. The load and clear handlers use the same
        ' key.
        grdMainNoAutoSize.SaveSelected(SharedData.MainConnection.Database & PublicValues.CurUser.ID)
    End Sub

    Private Sub btnLoadSelect_Click(sender As Object, e As EventArgs) Handles btnLoadSelect.Click
        grdMainNoAutoSize.LoadSelected(SharedData.MainConnection.Database & PublicValues.CurUser.ID)
    End Sub

    Private Sub btnClearSelect_Click(sender As Object, e As EventArgs) Handles btnClearSelect.Click
        ' The stored selections are cleared only when the user answers Yes.
        If AzMsgBox.Show("با این عمل، وضعیت انتخاب‌های این لیست <B><BLU>برای کلیه وضعیت‌های گزارش‌گیری</BLU></B> در این سیستم حذف می‌شوند." & vbCrLf & vbCrLf & "<B><RED>آیا می‌خواهید ادامه دهید؟</RED></B>", "دقت نمایید", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            grdMainNoAutoSize.ClearSelected(SharedData.MainConnection.Database & PublicValues.CurUser.ID)
        End If
    End Sub

    ''' <summary>
    ''' Marks every row with a non-zero debit as selected. The row-selected event is switched off
    ''' during the loop, and the previous data source is kept. Both are restored on success and in
    ''' the Catch block, and the wait cursor is cleared in Finally. The summary handler then runs
    ''' once instead of once per row.
    ''' </summary>
    Private Sub btnSelectDebit_Click(sender As Object, e As EventArgs) Handles btnSelectDebit.Click
        If Not Me.DesignMode Then
            Dim ra As Boolean = grdMainNoAutoSize.GenRowSelectedEvent
            Dim oldDS As Object = grdMainNoAutoSize.DataSource
            Try
                Me.UseWaitCursor = True
                Me.SuspendLayout()
                grdMainNoAutoSize.SuspendLayout()
                grdMainNoAutoSize.GenRowSelectedEvent = False
                ' When the table has more rows than ListItemsDataSource, the grid is detached from
                ' its data so each row change does not update the grid. It is reattached after the
                ' loop.
                If dsMain.AccDocumentGoods.Rows.Count > grdMainNoAutoSize.ListItemsDataSource Then
                    grdMainNoAutoSize.DataSource = Nothing
                End If
                For Each gr As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                    ' Rows with zero debit, or rows already selected, are left untouched, so they
                    ' keep their current colour. Negative debits count as non-zero.
                    If gr.Debit <> 0 AndAlso Not gr.Selected Then
                        gr.Selected = True
                        ' The selection colour is stored on the row as an ARGB integer, matching
                        ' how the row's BackColor field holds colours.
                        gr.BackColor = AccToolsSettings.ListSelectionBackColor.ToArgb
                    End If
                Next
                If grdMainNoAutoSize.DataSource Is Nothing Then
                    grdMainNoAutoSize.DataSource = oldDS
                End If

                Me.ResumeLayout()
                grdMainNoAutoSize.ResumeLayout()
                grdMainNoAutoSize.GenRowSelectedEvent = ra
            Catch ex As Exception
                If grdMainNoAutoSize.DataSource Is Nothing Then
                    grdMainNoAutoSize.DataSource = oldDS
                End If
                Me.ResumeLayout()
                grdMainNoAutoSize.ResumeLayout()
                grdMainNoAutoSize.GenRowSelectedEvent = ra
                AzMsgBox.Show(ex.Message, "خطا")
            Finally
                Me.UseWaitCursor = False
            End Try

            grdMainNoAutoSize.DrawHeaderIcon(Nothing, False)
            grdMainNoAutoSize_RowSelected(grdMainNoAutoSize, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the debit selection, but a row qualifies when its Credit is non-zero.
    ''' </summary>
    Private Sub btnSelectCredit_Click(sender As Object, e As EventArgs) Handles btnSelectCredit.Click
        If Not Me.DesignMode Then
            Dim ra As Boolean = grdMainNoAutoSize.GenRowSelectedEvent
            Dim oldDS As Object = grdMainNoAutoSize.DataSource
            Try
                Me.UseWaitCursor = True
                Me.SuspendLayout()
                grdMainNoAutoSize.SuspendLayout()
                grdMainNoAutoSize.GenRowSelectedEvent = False
                If dsMain.AccDocumentGoods.Rows.Count > grdMainNoAutoSize.ListItemsDataSource Then
                    grdMainNoAutoSize.DataSource = Nothing
                End If
                For Each gr As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                    If gr.Credit <> 0 AndAlso Not gr.Selected Then
                        gr.Selected = True
                        gr.BackColor = AccToolsSettings.ListSelectionBackColor.ToArgb
                    End If
                Next
                If grdMainNoAutoSize.DataSource Is Nothing Then
                    grdMainNoAutoSize.DataSource = oldDS
                End If
                Me.ResumeLayout()
                grdMainNoAutoSize.ResumeLayout()
                grdMainNoAutoSize.GenRowSelectedEvent = ra
            Catch ex As Exception
                If grdMainNoAutoSize.DataSource Is Nothing Then
                    grdMainNoAutoSize.DataSource = oldDS
                End If
                Me.ResumeLayout()
                grdMainNoAutoSize.ResumeLayout()
                grdMainNoAutoSize.GenRowSelectedEvent = ra
                AzMsgBox.Show(ex.Message, "خطا")
            Finally
                Me.UseWaitCursor = False
            End Try

            grdMainNoAutoSize.DrawHeaderIcon(Nothing, False)
            grdMainNoAutoSize_RowSelected(grdMainNoAutoSize, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Event arguments that describe what to open. Type 0 means a header and item with a form type.
    ''' Type 1 means an item tied to a related object's ID, with HeaderID 0, form type Documnet, and
    ''' the Silent and AutoGenDoc flags. DebuggerStepThrough makes the debugger step over its
    ''' members.
    ''' </summary>
    <DebuggerStepThrough>
    Public Class ShowDocEvent
        Inherits EventArgs

        Private _Type As Integer
        Private _HeaderID As Int64
        Private _ItemID As Int64
        Private _RelationTable As Document.RelatedObjectType
        Private _RelationTableID As Int64
        Private _FormType As FormType
        Private _AutoGenDoc As Boolean = False
        Private _Silent As Boolean = False
        Public ReadOnly Property TypeOfForm As FormType
            Get
                Return _FormType
            End Get
        End Property
        Public ReadOnly Property HeaderID As Int64
            Get
                Return _HeaderID
            End Get
        End Property
        Public ReadOnly Property ItemID As Int64
            Get
                Return _ItemID
            End Get
        End Property

        Public ReadOnly Property Type As Integer
            Get
                Return _Type
            End Get
        End Property
        Public ReadOnly Property RelationTable As Document.RelatedObjectType
            Get
                Return _RelationTable
            End Get
        End Property

        Public ReadOnly Property RelationTableID As Int64
            Get
                Return _RelationTableID
            End Get
        End Property
        Public ReadOnly Property AutoGenDoc As Boolean
            Get
                Return _AutoGenDoc
            End Get
        End Property
        Public ReadOnly Property Silent As Boolean
            Get
                Return _Silent
            End Get
        End Property
        ''' <summary>
        ''' A Type 0 request that defaults the form type to Documnet.
        ''' </summary>
        Public Sub New(ByVal HeaderID As Int64, ByVal ItemID As Int64)
            _Type = 0
            _HeaderID = HeaderID
            _ItemID = ItemID
            _FormType = FormType.Documnet
        End Sub
        ''' <summary>
        ''' A Type 0 request whose form type is given by the caller.
        ''' </summary>
        Public Sub New(ByVal HeaderID As Int64, ByVal ItemID As Int64, ByVal FormType As FormType)
            _Type = 0
            _HeaderID = HeaderID
            _ItemID = ItemID
            _FormType = FormType

        End Sub
        ''' <summary>
        ''' The only constructor that sets Type to 1, RelationTable, RelationTableID, Silent and
        ''' AutoGenDoc. The other constructors leave Silent and AutoGenDoc False.
        ''' </summary>
        Public Sub New(ByVal ItemID As Int64, ByVal RelationTable As Document.RelatedObjectType, ByVal RelationTableID As Int64, ByVal Silent As Boolean, ByVal AutoGenDoc As Boolean)
            _Type = 1
            _HeaderID = 0
            _ItemID = ItemID
            _RelationTable = RelationTable
            _RelationTableID = RelationTableID
            _FormType = FormType.Documnet
            _Silent = Silent
            _AutoGenDoc = AutoGenDoc
        End Sub

        ''' <summary>
        ''' The kinds of form a ShowDocEvent can ask for. Documnet is the spelling used throughout
        ''' and is the default.
        ''' </summary>
        Public Enum FormType
            Documnet = 0
            SellFactor = 1
            Warehouse = 2
        End Enum
    End Class
    ''' <summary>
    ''' The handler signature for events that pass a ShowDocEvent.
    ''' </summary>
    Public Delegate Sub ShowDocHandler(ByVal sender As Object, ByVal e As ShowDocEvent)

End Class
