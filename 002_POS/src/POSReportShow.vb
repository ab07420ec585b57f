' Shows a report of POS records, each with its detail lines, filtered by criteria read from
' PanelForm, or by a fixed default when no panel is set. LoadReport builds two WHERE fragments and
' passes them to POSData.Fill. It then fills in display columns on each main row and binds the
' master and detail grids. Entering a master row narrows the detail view to that row and fills in
' any missing order data. Moving the current cell recomputes three running totals.
Imports AccWin.AccTools

Public Class POSReportShow
    ''' <summary>
    ''' When set, supplies every filter LoadReport uses; when Nothing, the report shows only
    ''' unsettled records for the configured cash name.
    ''' </summary>
    Public Property PanelForm As POSReportPanel

    Private Sub LoadReport()
        Using DataObj As New POSData
            ' Both grids are unbound while dsoPOS is refilled and rebound at the end of this
            ' method.
            grdMain.DataSource = Nothing
            grdMain.DataMember = ""
            grdMainAutoResize.DataSource = Nothing
            grdMainAutoResize.DataMember = ""

            ' The "1=1" seed lets each optional condition be appended with " AND " whichever ones
            ' are chosen.
            Dim SqlWhere As String = "1=1"
            Dim SqlWhere2 As String = ""

            If PanelForm IsNot Nothing Then
                If PanelForm.cbNewOnly.Checked Then
                    ' A record counts as new when all three CashID columns are null, or when all
                    ' three are zero or less.
                    SqlWhere &= " AND ((CashIDPay is null and CashIDPos is null and CashIDCredit is null) or (CashIDPay <= 0 and CashIDPos <= 0 and CashIDCredit <= 0))"
                End If

                If PanelForm.rbByDate.Checked Then
                    ' Dates are formatted with the invariant culture as yyyy/MM/dd to match SQL
                    ' Server style 111, so parsing does not depend on the local culture; both ends
                    ' are inclusive.
                    SqlWhere &= " AND CashDate >=  Convert(datetime,'" & PanelForm.txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)" & _
                        " AND CashDate <= Convert(datetime,'" & PanelForm.txtDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
                End If

                If PanelForm.rbByDocNo.Checked Then
                    SqlWhere &= " AND Number >= " & PanelForm.txtDocFrom.Value & _
                        " AND Number <=" & PanelForm.txtDocTo.Value
                End If

                If PanelForm.cbCashNames.Text.Trim.Length > 0 Then
                    ' Quotes are doubled so a name with an apostrophe stays inside the literal,
                    ' and the N prefix keeps Unicode text.
                    SqlWhere &= " AND CashName = N'" & PanelForm.cbCashNames.Text.Trim.Replace("'", "''") & "'"
                End If

            Else
                ' This replaces the "1=1" seed rather than appending to it, so the default filter
                ' is just new records plus the saved cash name.
                SqlWhere = " ((CashIDPay is null and CashIDPos is null and CashIDCredit is null) or (CashIDPay <= 0 and CashIDPos <= 0 and CashIDCredit <= 0))"
                SqlWhere &= " AND CashName = N'" & My.MySettings.Default.CashName.Replace("'", "''") & "'"
            End If

            If PanelForm IsNot Nothing AndAlso PanelForm.acOrder.SelectedRow IsNot Nothing Then
                With CType(PanelForm.acOrder.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    ' TotalID is always matched, and each deeper level is added only when above
                    ' zero; ControlID 5 with DetailID1 0 gives "OrderTotalID=t AND
                    ' OrderControlID=5".
                    SqlWhere2 = "OrderTotalID=" & .TotalID
                    If .ControlID > 0 Then SqlWhere2 &= " AND OrderControlID=" & .ControlID
                    If .DetailID1 > 0 Then SqlWhere2 &= " AND OrderDetailID1=" & .DetailID1
                    If .DetailID2 > 0 Then SqlWhere2 &= " AND OrderDetailID2=" & .DetailID2
                End With
            End If

            DataObj.Fill(dsoPOS, SqlWhere, SqlWhere2)

            ' One PersianDate instance is reused for every row's conversion.
            Dim PerDate As New FenletorLib.PersianDate
            For Each row As dsPOS.POSMainRow In dsoPOS.POSMain
                PerDate.GeorgianValue = row.UpdateDate
                Dim PerRow = SharedData.FindAccListRow(row.PersonTotalID, row.PersonControlID, row.PersonDetailID1, row.PersonDetailID2, True, False)
                ' When no account matches, PersonName keeps whatever Fill put there.
                If PerRow IsNot Nothing Then
                    row.PersonName = PerRow.Title
                End If
                row.PerUpdateDate = PerDate.GetDateTime(True, False)
                ' Updater 0 means no recorded user, so a fixed placeholder is shown instead of a
                ' lookup.
                If row.Updater = 0 Then
                    row.UpdaterName = "«نامشخص»"
                Else
                    row.UpdaterName = AccWin.AccTools.Security.GetUserName(row.Updater)
                End If
            Next

            ' The detail view starts filtered to MainID 0 until RowEnter sets it to an actual main
            ' row's ID.
            dsoPOS.ViwPOSDetail.DefaultView.RowFilter = "MainID=0"

            grdMain.DataSource = dsoPOS.POSMain.DefaultView
            grdMainAutoResize.DataSource = dsoPOS.ViwPOSDetail.DefaultView
        End Using
    End Sub

    Private Sub POSReportShow_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadReport()

        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub grdMain_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMain.RowEnter
        ' Ignores header events and any row not bound to a DataRowView.
        If e.RowIndex < 0 OrElse Not grdMain.Rows(e.RowIndex).DataBoundItem.GetType.Equals(GetType(DataRowView)) Then Exit Sub
        lblCounter.Text = (e.RowIndex + 1) & " از " & grdMain.Rows.Count

        Dim dsrMain As dsPOS.POSMainRow = CType(CType(grdMain.Rows(e.RowIndex).DataBoundItem, DataRowView).Row, dsPOS.POSMainRow)
        dsoPOS.ViwPOSDetail.DefaultView.RowFilter = "MainID=" & dsrMain.ID

        For Each row As DataRowView In dsoPOS.ViwPOSDetail.DefaultView
            Dim dsrDet As dsPOS.ViwPOSDetailRow = CType(row.Row, dsPOS.ViwPOSDetailRow)
            ' Only detail rows without an order code are enriched, so rows already filled on an
            ' earlier visit are skipped.
            If dsrDet.IsOrderCodeNull OrElse dsrDet.OrderCode.Trim.Length <= 0 Then
                Dim OrderRow As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow( _
                                                                    dsrDet.OrderTotalID, dsrDet.OrderControlID, dsrDet.OrderDetailID1, dsrDet.OrderDetailID2, True, False)
                If OrderRow IsNot Nothing Then
                    dsrDet.OrderTitle = OrderRow.Title
                    ' Strips two invisible Unicode directional formatting characters before the
                    ' length check.
                    dsrDet.OrderCode = OrderRow.Code.Replace(ChrW(&H202A), "")
                    dsrDet.OrderCode = dsrDet.OrderCode.Replace(ChrW(&H202B), "")
                    ' Keeps only the last CodeLen characters; an 8-character code with CodeLen 5
                    ' keeps its final 5.
                    If dsrDet.OrderCode.Length > SharedData.AppConfig.POS.CodeLen Then
                        dsrDet.OrderCode = dsrDet.OrderCode.Substring(dsrDet.OrderCode.Length - SharedData.AppConfig.POS.CodeLen)
                    End If
                End If

                If dsrDet.IsStatusNull Then dsrDet.Status = 0
                If dsrDet.POSDetailRow.IsUnitNull Then dsrDet.POSDetailRow.Unit = 0
                dsrDet.UnitName = "واحد"
                ' Accepting the changes keeps these display-only values from showing as pending
                ' edits.
                dsrDet.AcceptChanges()
            End If
        Next
    End Sub


    Private Sub POSReportShow_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        grdMain.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub

    Private Sub grdMain_EnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        ' Enter on the grid runs the same handler as the Show Document button.
        btnShowDoc_Click(sender, Nothing)
    End Sub

    Private Sub btnShowDoc_Click(sender As Object, e As EventArgs) Handles btnShowDoc.Click
        FenletorLib.AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        grdMain.SelectRow()
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Using FrmPrint As New POSPrintList
            FrmPrint.Owner = Me
            ' Passes the whole POSMain table and whether Shift is held when printing starts.
            FrmPrint.ShowDialog(dsoPOS.POSMain, False, My.Computer.Keyboard.ShiftKeyDown)
            FrmPrint.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The totals run from the first row in view order through the current row, inclusive; if the
    ''' current row is third, rows one to three are summed.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(sender As Object, e As EventArgs) Handles grdMain.CurrentCellChanged
        ' Resetting first leaves all three totals at zero when there is no current row.
        lblCreditSum.Value = 0
        AccRialLabel1.Value = 0
        AccRialLabel2.Value = 0

        If grdMain.CurrentRow Is Nothing Then Exit Sub
        For Each row As DataRowView In dsoPOS.POSMain.DefaultView
            Dim r As dsPOS.POSMainRow = CType(row.Row, dsPOS.POSMainRow)
            lblCreditSum.Value += r.Discont
            AccRialLabel1.Value += r.PayPOS
            AccRialLabel2.Value += r.PayCash
            If grdMain.CurrentRow.DataBoundItem Is row Then Exit For
        Next
    End Sub

    Private Sub btnReturn_Click(sender As Object, e As EventArgs) Handles btnReturn.Click

    End Sub

End Class
