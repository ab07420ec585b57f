' Button, menu, search-box and sort handlers for a form that lists warehouse receipt and issue
' rows from dsMain.ViwAccWarehouse in grdMain. Nearly every handler works through the table's
' DefaultView: searching and "show selected" replace its RowFilter, and the sort combo and print
' options replace its Sort. Each new filter overwrites the previous one rather than combining with
' it. Printing, reloading, deleting and group changes read report criteria from _WarehouseForm,
' whose PrepareData refills dsMain on reload. btnReload recomputes per-row running balances in the
' current view order, so the active sort decides those balances.
Imports AccData.Tables
Imports AccWinData
Imports AccWin.AccTools
Imports FenletorLib

Partial Public Class WarehouseShow
    Inherits AccWin.AccTools.BaseForm

    ''' <summary>
    ''' Sends an Insert key press to the grid, so selecting a row behaves exactly as the grid's own
    ''' Insert handling does.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    ''' <summary>
    ''' Builds a DataView filter expression from the search dialog's fields and applies it as the
    ''' view's whole RowFilter, replacing any text-box or selection filter already in place.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With frmSearch
            If .ShowDialog() = DialogResult.OK Then
                ' The always-true seed lets every later clause start with " AND " without tracking
                ' whether it is the first one.
                Dim sSearch As String = " 0=0 "

                ' The description is normalised with Language.StandardText and written back into
                ' the dialog, so reopening the dialog shows the normalised text.
                .txtDescription.Text = Language.StandardText(.txtDescription.Text.Trim, True, SharedData.AppConfig.Global.ChangeDigitShapes)
                If .txtDescription.Text.Trim <> "" Then
                    ' Single quotes are doubled so the text stays inside the quoted literal of the
                    ' filter expression, and like wildcards and brackets are bracketed.
                    Dim sDescription As String = EscapeLike(.txtDescription.Text)

                    ' From-start matching anchors the pattern at the beginning of each of the
                    ' three columns; otherwise the text may appear anywhere in them.
                    If .cbSearchFromStart.Checked Then
                        sSearch &= " AND (Description like '" & sDescription & "%' or PersonTitle like '" & sDescription & "%' or DetailDescription like '" & sDescription & "%')"
                    Else
                        sSearch &= " AND (Description like '%" & sDescription & "%' or PersonTitle like '%" & sDescription & "%' or DetailDescription like '%" & sDescription & "%')"
                    End If
                End If
                If .cbByNumber.Checked Then
                    ' Both bounds are inclusive. The values are appended as they are, so they must
                    ' render as plain numbers for the expression to parse.
                    sSearch &= " AND Number >= " & .txtNumFrom.Value & " AND Number <= " & .txtNumTo.Value
                End If
                If .cbByDate.Checked Then
                    ' DataView date literals inside #...# are read as MM/dd/yyyy, hence the
                    ' invariant culture. The upper bound gets 23:59:59 so the whole last day is
                    ' included; for example, a range ending on 03/15/2024 becomes Date <=
                    ' #03/15/2024 23:59:59#.
                    sSearch &= " AND Date >=  #" & _
                                .txtDateFrom.DateValue.GeorgianValue.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# AND Date <=  #" & _
                                .txtDateTo.DateValue.GeorgianValue.ToString("MM/dd/yyyy 23:59:59", Globalization.CultureInfo.InvariantCulture) & "#"
                End If
                If .cbByRequest.Checked Then
                    ' A row matches when either its incoming or its outgoing quantity falls inside
                    ' the range. The two halves are OR-ed inside one parenthesised clause.
                    sSearch &= " AND ((RequestIn >= " & .txtRequestFrom.Value & " AND RequestIn <= " & .txtRequestTo.Value
                    sSearch &= ") OR (RequestOut >= " & .txtRequestFrom.Value & " AND RequestOut <= " & .txtRequestTo.Value & "))"
                End If
                ' The seed " 0=0 " is exactly 5 characters, so a length of 5 or less means no
                ' criterion was added. The filter is then cleared instead of left as a no-op
                ' expression.
                If sSearch.Length <= 5 Then

                    sSearch = String.Empty
                End If

                dsMain.ViwAccWarehouse.DefaultView.RowFilter = sSearch

            End If
        End With
    End Sub


    Private Sub btnGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Opens the printer options in A4 portrait. "Print selected" is preselected while the
    ''' selection-sum panel is visible, and "print all" otherwise.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim objOptions As New PrinterOptions
        With objOptions
            .rbA4Portrait.IsChecked = True
            .gbPrintRegion.Enabled = True

            .SetEnablePaper(PrinterOptions.PaperType.A4Portrait, True)
            .SetEnablePaper(PrinterOptions.PaperType.A4Landscape, True)

            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .gbSortOn.Enabled = True
            If pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim frm As New WarehousePrint()

                ' The report header text comes from the criteria controls on _WarehouseForm, not
                ' from this form.
                With _WarehouseForm

                    Dim sTitle As String = AccTools.Group.Warehouse.ToString
                    Dim sFromDoc, sToDoc As String
                    Dim sFullName As String
                    Dim sCode As String

                    ' With no goods account chosen, the header names all goods and the code label
                    ' is left without a value.
                    If .acAccount.SelectedRow Is Nothing Then
                        sFullName = "نـام كـالا: «" & AccREsources.AccReportTitles.AllGoods & "»"

                        sCode = "كـد كالا:"

                    Else
                        sFullName = "نـام كـالا:" & .acAccount.SelectedRow("Title")
                        sCode = "كـد كالا:" & .acAccount.SelectedRow("Code")
                    End If
                    ' The range line follows the criteria mode: date, then number, and otherwise
                    ' document range. Dates are formatted per the company's Shamsi and century
                    ' settings with "/" separators.
                    If .rbByDate.Checked Then
                        sFromDoc = "از تاریخ: " & .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, tarikhbagharn:=Not SharedData.AppConfig.Company.TarikhBaGharn, Separator:="/")
                        sToDoc = "تا تاریخ: " & .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, tarikhbagharn:=Not SharedData.AppConfig.Company.TarikhBaGharn, Separator:="/")

                    ElseIf .rbByNum.Checked Then
                        sFromDoc = "از شماره:" & .txtNumFrom.Value
                        sToDoc = "تا شماره:" & .txtNumTo.Value
                    Else
                        sFromDoc = "از سند:" & .txtDocFrom.Value
                        sToDoc = "تا سند:" & .txtDocTo.Value
                    End If
                    ' This sort stays on the view after printing, so the grid keeps the default
                    ' report order.
                    If objOptions.rbSortAsDefault.IsChecked Then
                        dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, IsInOrOut, Number, ID"
                    End If
                    ' The table itself is handed to the report. Any filter or sort on its
                    ' DefaultView is still in effect when the report reads it.
                    frm.ShowReport(sTitle, dsMain.ViwAccWarehouse, sFromDoc, sToDoc, sFullName, sCode, objOptions, Me.MdiParent, _WarehouseForm.cbCountOnly.Checked)

                End With
            End If
        End With

    End Sub

    ''' <summary>
    ''' The menu items reuse the button handlers, so the menu and the toolbar cannot drift apart.
    ''' </summary>
    Private Sub miShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub miSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        ' Close
        Me.Close()
    End Sub


    ''' <summary>
    ''' Toggles between showing only rows whose Selected column is true and showing everything. Any
    ''' non-empty filter, including one from searching, counts as "on", so clicking then clears it.
    ''' </summary>
    Private Sub btnShowSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        If dsMain.ViwAccWarehouse.DefaultView.RowFilter = "" Then
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""

            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid contents, using the form's caption as the name passed to Export.
    ''' </summary>
    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        grdMain.Export(Me.Text, True, True)
    End Sub

    ''' <summary>
    ''' Hiding the panel fires VisibleChanged below, which also drops any active filter.
    ''' </summary>
    Private Sub btnCloseSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

    ''' <summary>
    ''' Only the hiding transition acts. Any filter is removed and the toggle caption is reset, so
    ''' the button and the view stay consistent.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        If pnlSelectionSum.Visible = False Then
            If dsMain.ViwAccWarehouse.DefaultView.RowFilter <> "" Then
                dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
                btnShowSelected.Text = "انتخاب شده‌ها"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Indexes 1 to 5 pick fixed sort orders. Index 0, no selection (-1) or any other value falls
    ''' to the default, which depends on the configured warehouse mean type.
    ''' </summary>
    Private Sub cbSortOn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSortOn.SelectedIndexChanged
        Select Case cbSortOn.SelectedIndex
            Case 1
                dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, Number, ID"
            Case 2
                dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, IsInOrOut, Number, ID"
            Case 3
                dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, ID"
            Case 4
                dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, IsInOrOut, ID"

            Case 5
                dsMain.ViwAccWarehouse.DefaultView.Sort = "ID"
            Case Else

                ' For these two mean types the default ignores IsInOrOut and orders by date and
                ' number only. Every other type groups receipts and issues within each date.
                If SharedData.AppConfig.Warehouse.MeanType = AccConfigurationValues.WarehouseMeanTypes.DargardanHayeEjra OrElse _
                    SharedData.AppConfig.Warehouse.MeanType = AccConfigurationValues.WarehouseMeanTypes.DargardanHayeTulidi Then
                    dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, Number, ID"
                Else
                    dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, IsInOrOut, Number, ID"
                End If


        End Select
        ' The index is stored as text on lblSortOn before the application settings are saved.
        lblSortOn.Text = cbSortOn.SelectedIndex
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Each keystroke rebuilds the filter from scratch. Blank or whitespace-only text clears
    ''' RowFilter entirely, discarding filters set by the search dialog or the selection toggle.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim <> "" Then
            ' Two normalised variants are searched: one from StandardText and one from
            ' StandardTextAndDigit. A row matches when a text column contains either one.
            Dim rowStandardFilter As String = EscapeLike(txtSearch.StandardText)
            Dim rowStandardFilterDigits As String = EscapeLike(txtSearch.StandardTextAndDigit)
            Dim searchText As String = EscapeLike(txtSearch.Text.Trim)

            ' Numeric columns are converted to strings and matched only as prefixes, so typing 12
            ' finds 120 but not 312. DatePer is matched both as typed and after
            ' Common.StrRevBySeparator with "/".
            Dim strFilter As String = "Description like '%" & rowStandardFilterDigits & "%' OR Description like '%" & rowStandardFilter & "%' " & _
                                     "OR PersonTitle like '%" & rowStandardFilterDigits & "%' OR PersonTitle like '%" & rowStandardFilter & "%' " & _
                                     "OR OtherTitle like '%" & rowStandardFilterDigits & "%' OR OtherTitle like '%" & rowStandardFilter & "%' " & _
                                     "OR WarehouseName like '%" & rowStandardFilterDigits & "%' OR WarehouseName like '%" & rowStandardFilter & "%' " & _
                                     "OR WarehouseName like '%" & searchText & "%' " & _
                                     "OR DetailDescription like '%" & rowStandardFilterDigits & "%' OR DetailDescription like '%" & rowStandardFilter & "%'" & _
                                     " OR Convert(RequestIn, 'System.String') like '" & searchText & "%' " & _
                                     " OR Convert(RequestOut, 'System.String') like '" & searchText & "%' " & _
                                     " OR Convert(RequestIn2, 'System.String') like '" & searchText & "%' " & _
                                     " OR Convert(RequestOut2, 'System.String') like '" & searchText & "%' " & _
                                     " OR Convert(RequestRem, 'System.String') like '" & searchText & "%' " & _
                                     " OR Convert(TotalPrice, 'System.String') like '" & searchText & "%' " & _
                                     " OR Convert(NetPrice, 'System.String') like '" & searchText & "%' " & _
                                     " OR Convert(Number, 'System.String') like '" & searchText & "%' " & _
                                     " OR DatePer like '%" & searchText & "%'" & _
                                     " OR DatePer like '%" & Common.StrRevBySeparator(searchText, "/") & "%'"

            dsMain.ViwAccWarehouse.DefaultView.RowFilter = strFilter
        Else
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
        End If
    End Sub


    ''' <summary>
    ''' Same flow as btnPrint_Click, but it opens in A4 landscape. When the warehouse combo has an
    ''' index above zero, the title carries that warehouse's text. The extra argument 2 is passed to
    ''' ShowReport.
    ''' </summary>
    Private Sub btnPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint2.Click
        Dim objOptions As New PrinterOptions
        With objOptions
            .rbA4Landscape.IsChecked = True
            .gbPrintRegion.Enabled = True

            .SetEnablePaper(PrinterOptions.PaperType.A4Landscape, True)
            .SetEnablePaper(PrinterOptions.PaperType.A4Portrait, False)
            .SetEnablePaper(PrinterOptions.PaperType.A4Portrait, True)

            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .gbSortOn.Enabled = True
            If pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim frm As New WarehousePrint()

                With _WarehouseForm

                    Dim sTitle As String = AccTools.Group.Warehouse.ToString
                    If .cbWarehouse.SelectedIndex > 0 Then
                        sTitle = " انبار" & .cbWarehouse.SelectedText
                    End If
                    Dim sFromDoc, sToDoc As String
                    Dim sFullName As String
                    Dim sCode As String

                    If .acAccount.SelectedRow Is Nothing Then
                        sFullName = "نـام كـالا: «" & AccREsources.AccReportTitles.AllGoods & "»"
                        sCode = "كـد كالا:"

                    Else
                        sFullName = "نـام كـالا:" & .acAccount.SelectedRow("Title")
                        sCode = "كـد كالا:" & .acAccount.SelectedRow("Code")
                    End If
                    If .rbByDate.Checked Then
                        sFromDoc = "از تاریخ: " & .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, tarikhbagharn:=Not SharedData.AppConfig.Company.TarikhBaGharn, Separator:="/")
                        sToDoc = "تا تاریخ: " & .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, tarikhbagharn:=Not SharedData.AppConfig.Company.TarikhBaGharn, Separator:="/")
                    ElseIf .rbByNum.Checked Then

                        sFromDoc = "از شماره:" & .txtNumFrom.Value
                        sToDoc = "تا شماره:" & .txtNumTo.Value
                    Else
                        sFromDoc = "از سند:" & .txtDocFrom.Value
                        sToDoc = "تا سند:" & .txtDocTo.Value
                    End If
                    If objOptions.rbSortAsDefault.IsChecked Then
                        dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, IsInOrOut, Number, ID"
                    End If
                    frm.ShowReport(sTitle, dsMain.ViwAccWarehouse, sFromDoc, sToDoc, sFullName, sCode, objOptions, Me.MdiParent, _WarehouseForm.cbCountOnly.Checked, 2)

                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Permanently deletes every row whose Selected column is true, together with its related
    ''' records, after a role check and an explicit Yes.
    ''' </summary>
    Private Sub btnDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The check uses the Windows built-in Administrator role of the current user, not an
        ' application-level permission.
        If Not My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) Then
            AzMsgBox.Show("این امکان فقط برای کاربران با دسترسی «مدیر» است.")
            Exit Sub
        End If

        ' The rows are taken from the table rather than the view, so selected rows hidden by the
        ' current filter are deleted too.
        Dim rows() As DataRow = dsMain.ViwAccWarehouse.Select("Selected")
        If rows.Length > 0 Then
            'Delete
            If AzMsgBox.Show("آیا می‌خواهید تعداد «" & rows.Count.ToString & "» رسید/جواله انتخاب شده " & vbCrLf & vbCrLf & " <RED><B>به صورت کامل و به همراه اسناد و فاکتورهای مربوط (در صورت وجود) حذف شوند؟</B></RED>" & vbCrLf & vbCrLf & _
                            "<RED>در صورت تایید امکان برگرداندن رسید/حواله‌های حرف شده وجود ندارد.</RED>" & vbCrLf & vbCrLf & _
                            "<GRN>توجه: قبل از ادامه، کاربران دیگر از سیستم خارج شوند.</GRN>" & vbCrLf, "دقت نمایید", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' One Warehouse object is reused for every deletion and disposed when the loop
                ' ends.
                Using AccObj As New Warehouse()
                    For Each r As dsReports2.ViwAccWarehouseRow In rows


                        ' Each deletion is logged before it runs, so a log entry exists even for a
                        ' row whose deletion then fails.
                        SecLog.SaveLog("حذف گروهی - رسید/حواله شماره  " & CStr(r.Number), AccTools.SecLog.JournalSectioID.Warehouse, AccTools.SecLog.JournalType.Normal)
                        WaitMessage.Show("در حال حذف سفارش شماره " & CStr(r.Number) & "...", "")

                        AccObj.DeleteFull(r.ID, False)

                    Next

                End Using
                WaitMessage.Hide()

                ' The Retry result tells the caller the data changed. btnShow on _WarehouseForm is
                ' clicked to refresh it before this form closes.
                DialogResult = Windows.Forms.DialogResult.Retry
                _WarehouseForm.btnShow.PerformClick()
                Me.Close()
                Return
            End If
        Else
            AzMsgBox.Show("برای حذف، رسید/حواله‌های مورد نظر را انتخاب کنید.")
        End If


    End Sub

    ''' <summary>
    ''' Forwards the group-change form's ShowDocument event unchanged to this form's own
    ''' subscribers.
    ''' </summary>
    Private Sub WarehouseGroupChange_ShowDocument(sender As Object, e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    Private Sub btnGroupChange_Click(sender As Object, e As EventArgs) Handles btnGroupChange.Click
        ' With nothing selected, every row is selected first, so the group change then applies to
        ' the whole list.
        If grdMain.IsAnySelected = False Then
            grdMain.SelectAll()
        End If
        Dim frm As New WarehouseGroupChange()
        AddHandler frm.ShowDocument, AddressOf WarehouseGroupChange_ShowDocument
        ' The dialog receives the rows whose Selected column is true, taken from the full table
        ' rather than only the visible view.
        frm.ShowDialog(dsMain.ViwAccWarehouse.Select("Selected"))
    End Sub

    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        WaitMessage.Show("در حال بازسازی اطلاعات ...")

        ' The grid is unbound while rows are rewritten in the loop below, so the edits do not
        ' refresh the grid row by row. It is rebound at the end.
        grdMain.DataSource = Nothing
        _WarehouseForm.PrepareData(dsMain)
        With _WarehouseForm

            ' Counts and sums start from zero and are accumulated from the rows visible in the
            ' current view.
            lblTotalItem.Value = dsMain.ViwAccWarehouse.Count()
            lblRequestInItem.Value = 0
            lblRequestOutItem.Value = 0
            lblRequestInSum.Value = 0
            lblRequestOutSum.Value = 0

            'محاسبه رقم حواله‌ها
            lblRialRequestOutSum.Value = 0
            lblRialRequestInSum.Value = 0

            Dim RunningRem As Decimal

            Dim RunningRem2 As Decimal

            Dim minusCount As Integer = 0
            ' The walk follows the view's current sort and filter, so the running balances follow
            ' that order. Rows hidden by a filter do not contribute.
            For Each rowView As DataRowView In dsMain.ViwAccWarehouse.DefaultView
                Dim row As dsReports2.ViwAccWarehouseRow = CType(rowView.Row, dsReports2.ViwAccWarehouseRow)
                ' A nonzero RequestOut makes the row an issue, and its TotalPrice goes to the
                ' outgoing rial sum. All other rows count as receipts.
                If CBool(row.RequestOut) Then
                    lblRequestOutItem.Value += 1
                    lblRialRequestOutSum.Value += row.TotalPrice
                Else
                    lblRequestInItem.Value += 1
                    lblRialRequestInSum.Value += row.TotalPrice
                End If
                lblRequestInSum.Value += row.RequestIn
                lblRequestOutSum.Value += row.RequestOut

                ' Running balances for both quantity pairs. For example, rows with In 10, then Out
                ' 4, then Out 3 get RequestRem values of 10, 6 and 3.
                RunningRem += row.RequestIn - row.RequestOut
                RunningRem2 += row.RequestIn2 - row.RequestOut2

                row.RequestRem = RunningRem
                row.RequestRem2 = RunningRem2
                ' Decrease is taken off this row's shown balance only and is not carried into
                ' RunningRem. With RunningRem 6 and Decrease 1 the row shows 5, but the next row still
                ' starts from 6.
                row.RequestRem -= row.Decrease

                ' Negative balances are coloured and counted only when _AccountIDBalanceShow is
                ' set. With it unset, no row is marked and no warning appears.
                If ._AccountIDBalanceShow IsNot Nothing AndAlso row.RequestRem < 0 Then
                    row.BackColor = AccToolsSettings.ListSelectionColorRed.ToArgb()
                    minusCount += 1
                End If
            Next
            ' Only the net difference is shown, on the larger side. For example, in 30 and out 18
            ' give an incoming remainder of 12 and an outgoing remainder of 0. Equal sums give 0
            ' on both sides.
            If lblRequestInSum.Value > lblRequestOutSum.Value Then
                lblRequestInRem.Value = lblRequestInSum.Value - lblRequestOutSum.Value
                lblRequestOutRem.Value = 0
            Else
                lblRequestInRem.Value = 0
                lblRequestOutRem.Value = lblRequestOutSum.Value - lblRequestInSum.Value
            End If

            If lblRialRequestInSum.Value > lblRialRequestOutSum.Value Then
                lblRialRequestInRem.Value = lblRialRequestInSum.Value - lblRialRequestOutSum.Value
                lblRialRequestOutRem.Value = 0
            Else
                lblRialRequestInRem.Value = 0
                lblRialRequestOutRem.Value = lblRialRequestOutSum.Value - lblRialRequestInSum.Value
            End If

            ' The warning appears if any row went negative, even when the final balance is not
            ' negative.
            If minusCount > 0 Then
                AzMsgBox.Show("<B><RED>با توجه به منفی شدن موجودی این کالا، ممکن است فی محاسبه شده برای حواله‌ها صحبح نباشند.</RED></B>" & vbCrLf & vbCrLf & _
                "تذکر: ممکن است موجودی نهایی منفی نباشد، ولی در مراحلی منفی شده باشد که این موضوع هم منجر به ایجاد مشکل می‌شود.", "توجه")
            End If
        End With

        ' Warehouse names are filled for every row in the table, not just the visible ones, so
        ' filtering on WarehouseName works for all rows later.
        For Each row As dsReports2.ViwAccWarehouseRow In dsMain.ViwAccWarehouse
            row.WarehouseName = Warehouse.WareNames(row.WarehouseNo)
        Next

        grdMain.DataSource = dsMain.ViwAccWarehouse.DefaultView

        WaitMessage.Hide()
    End Sub

    ''' <summary>
    ''' Fills FactorNum on every row of the table through one Factor object, which is disposed
    ''' afterwards.
    ''' </summary>
    Private Sub miShowFactor_Click(sender As Object, e As EventArgs) Handles miShowFactor.Click
        Using f As New Factor
            For Each row As dsReports2.ViwAccWarehouseRow In dsMain.ViwAccWarehouse
                ' A missing or non-positive FactorID means no linked invoice, so the number is set
                ' to 0 without a lookup.
                If row.IsFactorIDNull OrElse row.FactorID <= 0 Then
                    row.FactorNum = 0
                Else
                    row.FactorNum = f.GetNumberByID(row.FactorID)
                End If
            Next
        End Using
    End Sub
End Class
