' Applies one new net price or one new request quantity to a batch of warehouse rows. ShowDialog
' fills the two inputs and stores the rows in SelectedRows, which the OK handler needs. After
' confirmation, the OK handler reloads each row's first detail, writes the change and may raise
' ShowDocument. While doing so it also collects the distinct warehouse numbers, the earliest row
' date and any account the rows share. When recalculation is checked, those values are passed to
' RecalculateOutNetPrice before the form closes with OK.
Imports AccWin.AccTools
Imports FenletorLib

Public Class WarehouseGroupChange
    Inherits AccWin.AccTools.BaseFormRad

    ''' <summary>
    ''' Copies the typed rows into an ArrayList so both overloads share the same code.
    ''' </summary>
    Public Overloads Function ShowDialog(Rows() As AccWinData.dsReports2.ViwAccWarehouseRow) As DialogResult
        SelectedRows = New ArrayList
        For Each Row In Rows
            SelectedRows.Add(Row)
        Next
        Return ShowDialog(SelectedRows)
    End Function
    Public Overloads Function ShowDialog(Rows As ArrayList) As DialogResult
        ' The note shows the row count and is shown again in the confirmation box.
        lblNote.Text = "توجه: شما در حال تغییر «" & Rows.Count & "» رسید/حواله هستید. لطفاً دقت کنید تا اشتباهی رخ ندهد"
        If Rows.Count > 0 Then
            Dim Row = CType(Rows(0), AccWinData.dsReports2.ViwAccWarehouseRow)
            Dim NetPrice = Row.NetPrice
            Dim Request = Row.Request
            ' Each input keeps a value only if every row has it. For example, net prices 500, 500
            ' and 700 end at 0, so 0 means the rows differ.
            For Each Row In Rows
                If NetPrice <> Row.NetPrice Then NetPrice = 0
                If Request <> Row.Request Then Request = 0
            Next
            txtNetPrice.Value = NetPrice
            txtRequest.Value = Request
        End If
        ' Kept for btnOk_Click, which loops over these rows.
        SelectedRows = Rows
        Return MyBase.ShowDialog()
    End Function
    Private SelectedRows As ArrayList
    Private DataObj As New Warehouse
    Private dsMain As New AccWinData.dsDoc
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub LockMessage(Number As Integer)
        AzMsgBox.Show("<B>رسید/حواله شماره " & Number & " در حال اصلاح توسط کاربر دیگری است.</B>" & vbNewLine & vbNewLine &
                      "<B><RED>این رسید/حواله اصلاح نشد</RED></B>", "توجه کنید")
    End Sub
    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If AzMsgBox.Show("<B>" & lblNote.Text & vbNewLine & vbNewLine &
                   "<RED>آیا مطمئن هستید؟</RED></B>", "دقت نمایید",
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        Dim Wh As AccWinData.dsReports2.ViwAccWarehouseRow
        Dim DetailRow As AccWinData.dsDoc.AccWarehouseDetailsRow
        ' fromDate starts at the last date. toDate moves back to the earliest row date, so
        ' together they give the range passed to the recalculation.
        Dim fromDate = DataObj.GetLastDate("")
        Dim toDate As Date = fromDate
        Me.Cursor = Cursors.WaitCursor
        Dim WarehouseNos As String = ""
        Dim Aid As New AccConfigurationValues.Account    'Aid = Account Identifire
        For Each Wh In SelectedRows
            If Wh._Date < toDate Then toDate = Wh._Date

            ' Cleared so that index 0 below is this row's detail and not one left from an earlier
            ' row.
            dsMain.Clear()

            DataObj.FillByDetailID(Wh.ID, dsMain, False)
            ' A row with no detail is skipped completely. It adds no warehouse number and has no
            ' effect on the shared account.
            If dsMain.AccWarehouseDetails.Count > 0 Then
                DetailRow = dsMain.AccWarehouseDetails(0)
                'Update DB
                If rbNetPrice.Checked AndAlso DetailRow.NetPrice <> txtNetPrice.Value Then
                    DetailRow.NetPrice = txtNetPrice.Value
                    ' The total is recomputed from the new price. For example, request 3 at price
                    ' 200 gives 600.
                    DetailRow.TotalPrice = DetailRow.Request * DetailRow.NetPrice
                    DataObj.UpdateDetail(dsMain)
                    ' AndAlso binds tighter than OrElse. So cbGenDoc alone raises the event, while
                    ' cbRegenDoc also needs an existing DocItemID greater than 0.
                    If cbGenDoc.Checked OrElse cbRegenDoc.Checked AndAlso Not Wh.IsDocItemIDNull AndAlso Wh.DocItemID > 0 Then
                        RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(Wh.WarehouseID, Document.RelatedObjectType.None, 0, True, True))
                    End If
                End If
                If rbRequest.Checked AndAlso DetailRow.Request <> txtRequest.Value Then
                    DetailRow.Request = txtRequest.Value
                    DetailRow.TotalPrice = DetailRow.Request * DetailRow.NetPrice
                    DataObj.UpdateDetail(dsMain)
                    If cbGenDoc.Checked OrElse cbRegenDoc.Checked AndAlso Not Wh.IsDocItemIDNull AndAlso Wh.DocItemID > 0 Then
                        RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(Wh.WarehouseID, Document.RelatedObjectType.None, 0, True, True))
                    End If
                End If

                ' Numbers are wrapped in commas so that 12 is not found inside 112.
                If Wh.WarehouseNo > 0 AndAlso Not WarehouseNos.Contains("," & Wh.WarehouseNo & ",") Then
                    WarehouseNos = WarehouseNos & "," & Wh.WarehouseNo & ","
                End If
                ' Each account level uses 0 for not yet set, -1 for rows that disagree, and
                ' otherwise the value all rows share. A lower level is checked only while its
                ' parent level is still shared. For example, totals 5 and 5 give 5, but 5 and 6
                ' give -1.
                If Aid.TotalID = 0 Then
                    Aid.TotalID = Wh.OrderTotalID
                ElseIf Aid.TotalID <> Wh.OrderTotalID Then
                    Aid.TotalID = -1
                End If
                If Aid.TotalID > 0 Then
                    If Aid.ControlID = 0 Then
                        Aid.ControlID = Wh.OrderControlID
                    ElseIf Aid.ControlID <> Wh.OrderControlID Then
                        Aid.ControlID = -1
                    End If
                    If Aid.ControlID > 0 Then
                        If Aid.DetailID1 = 0 Then
                            Aid.DetailID1 = Wh.OrderDetailID1
                        ElseIf Aid.DetailID1 <> Wh.OrderDetailID1 Then
                            Aid.DetailID1 = -1
                        End If
                        If Aid.DetailID1 > 0 Then
                            If Aid.DetailID2 = 0 Then
                                Aid.DetailID2 = Wh.OrderDetailID2
                            ElseIf Aid.DetailID2 <> Wh.OrderDetailID2 Then
                                Aid.DetailID2 = -1
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' Turns the wrapped list into a plain one: ",3,,7," becomes ",3,7,", then "3,7," and
        ' finally "3,7".
        If WarehouseNos.Length > 1 Then
            WarehouseNos = WarehouseNos.Replace(",,", ",")
            WarehouseNos = WarehouseNos.Substring(1) 'Remove first ,
            WarehouseNos = WarehouseNos.Substring(0, WarehouseNos.Length - 1) 'Remove Last ,
        End If
        Me.Cursor = Cursors.Default
        If cbRecalculatePrice.Checked Then
            WaitMessage.Show("در حال بازسازی فی حواله‌ها", "")
            Dim Obj As AccWinData.dsAccounts.AccListRow = Nothing
            ' Obj stays Nothing unless the rows share a total account and no lower level
            ' conflicts.
            If Aid.TotalID > 0 AndAlso Aid.ControlID >= 0 AndAlso Aid.DetailID1 >= 0 AndAlso Aid.DetailID2 >= 0 Then _
                Obj = SharedData.FindAccListRow(Aid, False, False)
            Dim Qty As Integer = DataObj.RecalculateOutNetPrice(RadProgressBar1, toDate, fromDate, Obj, WarehouseNos, True, False, False)
            WaitMessage.Hide()
        End If
        ' Reached only after every row has been processed, so the caller gets OK once the batch is
        ' complete.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles rbRequest.CheckedChanged

    End Sub

    Private Sub WarehouseGroupChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
