' Turns the filter chosen on this panel into a report table of warehouse rows, and either opens a
' viewer form or prints it. The filter can be a date range or a document-number range, plus an
' optional item, an optional person and a list of warehouse numbers. PrepareData builds the filter
' as a WHERE clause, appends it to the data adapter's select command and fills the table. It then
' fills in each row's display title and code. The Show path hands work to a separate viewer form
' and passes its ShowDocument event on to this panel's own event. The Print path asks for printer
' options first and then calls PrepareData itself.
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools.PublicValues

Public Class WarehouseKhoskKoniPanel

#Region "Initailization"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If txtDateTo.Mask <> AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AppConfig.Company.TarikhMask
        End If
    End Sub

    Private Sub Warehouse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load reads from the database, so it is skipped when the form is opened in the designer.
        If Me.DesignMode Then Exit Sub
        Using wh As New Warehouse()

            Cursor = Cursors.WaitCursor
            txtDateTo.DateValue = New FenletorLib.PersianDate(wh.GetLastDate(""))
            txtDateFrom.DateValue = New FenletorLib.PersianDate(wh.GetFirstDate(""))
            ' A year of 0 means no stored date came back, so the box falls back to a
            ' default-constructed date.
            If txtDateFrom.DateValue.Year = 0 Then
                txtDateFrom.DateValue = New FenletorLib.PersianDate
            End If
            If txtDateTo.DateValue.Year = 0 Then
                txtDateTo.DateValue = New FenletorLib.PersianDate
            End If
            ' The document range runs from 0 to the last number in use, and both ends start fully
            ' open so every document is included.
            txtDocFrom.Minimum = 0
            txtDocFrom.Maximum = wh.GetLastNumber
            txtDocTo.Minimum = txtDocFrom.Minimum
            txtDocTo.Maximum = txtDocFrom.Maximum
            txtDocFrom.Value = txtDocFrom.Minimum
            txtDocTo.Value = txtDocFrom.Maximum
            Cursor = Cursors.Default

        End Using
        ' A non-empty warehouse list from the user's access rights is locked, so the user cannot
        ' widen the filter past what they may see.
        txtWarehouse.Text = CurUser.Access.Warehouses
        If txtWarehouse.Text.Trim().Length > 0 Then
            txtWarehouse.Enabled = False
        End If
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Both radio buttons share this handler, so exactly one of the two filter panels is enabled at
    ''' any time.
    ''' </summary>
    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByDocNo.CheckedChanged, rbByDate.CheckedChanged
        pnlByDate.Enabled = rbByDate.Checked
        pnlByDocNo.Enabled = Not pnlByDate.Enabled


    End Sub

    Private Function ValidateOK() As Boolean
        ' The prompt appears only when both pickers are enabled and both are empty. Answering No
        ' cancels the report; in every other case the report goes ahead.
        If acAccount.Enabled AndAlso acAccount.SelectedRow Is Nothing AndAlso acPerson.Enabled AndAlso acPerson.SelectedRow Is Nothing Then
            Return FenletorLib.AzMsgBox.Show("همزمان كالا و شخص مشخص نشده است." & vbCrLf & vbCrLf & "در شرایط عادی، گزارش مفیدی بدست نخواهد آمد." & vbCrLf & vbCrLf & "در ضمن ممكن است تهیه گزارش زمانبر باشد." & vbCrLf & vbCrLf & vbCrLf & "آیا می‌خواهید دفتر همه كالاها یكجا آوره شود؟", "توجه نمایید", MessageBoxButtons.YesNo) = DialogResult.Yes
        End If
        Return True
    End Function

    ''' <summary>
    ''' The event is raised again with the viewer's own arguments, so the host can react to
    ''' documents picked inside any viewer opened from this panel.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private Sub frmWarehouseKhoskKoniShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        acAccount.txtTitle.Focus()
        acAccount.txtTitle.SelectAll()
        ShowReport()
    End Sub
    ''' <summary>
    ''' A new viewer is made on each call and owned by this panel under the same MDI parent. Its
    ''' handler is attached before it is shown, so no event is missed.
    ''' </summary>
    Public Sub ShowReport()
        If Not ValidateOK() Then Exit Sub
        Dim frm As New WarehouseKhoskKoniShow
        AddHandler frm.ShowDocument, AddressOf frmWarehouseKhoskKoniShow_ShowDocument
        frm.MdiParent = MdiParent
        frm.Show(Me)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim frm As New AccWin.AccTools.PrinterOptions
        frm.SetEnablePaper(AccTools.PrinterOptions.PaperType.A4Portrait, True)
        frm.SetEnablePaper(AccTools.PrinterOptions.PaperType.A5Portrait, True)
        frm.cbUseAlternate.Enabled = True
        frm.cbMultiLine.Enabled = True


        ' Cancelling the printer dialog stops before any query runs.
        If frm.ShowDialog <> DialogResult.OK Then
            Exit Sub
        End If

        Dim fr As New WarehouseKhoskKoniPrint
        Dim ds As New AccWinData.dsReports2
        Dim Title, Period1, Period2, Account, Code As String

        PrepareData(ds)
        Title = "صورت ریز فروش"


        ' The item header says "all" when no item is picked. A picked person's title is then added
        ' after the item name.
        If Not acAccount.SelectedRow Is Nothing Then
            With CType(acAccount.SelectedRow, AccWinData.dsAccounts.AccListRow)
                Account = "نـام كـالا:" & .Title
                Code = "كـد كالا:" & .Code
            End With
        Else
            Account = "نـام كـالا: همه"
            Code = "كـد كالا:"
        End If
        If Not acPerson.SelectedRow Is Nothing Then
            Account &= " برای " & CType(acPerson.SelectedRow, AccWinData.dsAccounts.AccListRow).Title
        End If

        ' The period header follows the same radio choice that PrepareData uses for its filter, so
        ' the printed range matches the queried rows.
        If rbByDate.Checked Then
            Period1 = "از تاریخ: " & txtDateFrom.DateValue.Value(AppConfig.Company.TarikhShamsi, False, Not AppConfig.Company.TarikhBaGharn, "/")
            Period2 = "تا تاریخ: " & txtDateTo.DateValue.Value(AppConfig.Company.TarikhShamsi, False, Not AppConfig.Company.TarikhBaGharn, "/")
        Else
            Period1 = "از سند:" & txtDocFrom.Value
            Period2 = "تا سند:" & txtDocTo.Value
        End If

        fr.ShowReport(Title, ds.ViwAccWarehouse, Period1, Period2, Account, Code, frm, MdiParent)
    End Sub

    Private Sub miShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShow.Click
        btnShow_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs when the form is activated and puts the cursor on the item title when it is enabled.
    ''' </summary>
    Private Sub Warehouse_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus falls back to the From date when the item picker is disabled.
        If acAccount.Enabled Then
            acAccount.txtTitle.Focus()
        Else
            txtDateFrom.Focus()
        End If
    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Public Sub PrepareData(ByRef ds As AccWinData.dsReports2)
        Dim strDate, strDocRange As String
        If rbByDate.Checked Then
            ' The date filter is half-open: From is inclusive and the day after To is exclusive,
            ' so rows at any time on the To day are included. Invariant culture keeps Gregorian
            ' digits and slashes, which match Convert style 111.
            strDate = " Date >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Date < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
            strDocRange = " DocDate >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        Else
            ' In document-number mode both ends of the range are inclusive.
            strDate = " Number >= " & txtDocFrom.Value & " AND Number <=" & txtDocTo.Value
            strDocRange = strDate
        End If
        ' The form-type restriction is always appended, whichever range mode is used.
        strDate &= " AND FormType in (0,2,13,120,4,6,7,9)"

        Dim orderRow As AccWinData.dsAccounts.AccListRow
        ' TotalID is always matched, but each deeper level is matched only when it is above 0.
        ' Picking TotalID 5 and ControlID 3 with DetailID1 0 gives OrderTotalID=5 AND
        ' OrderControlID=3, which matches every detail under it.
        If Not acAccount.SelectedRow Is Nothing Then
            orderRow = CType(acAccount.SelectedRow, AccWinData.dsAccounts.AccListRow)
            strDate &= " AND OrderTotalID=" & orderRow.TotalID
            If orderRow.ControlID > 0 Then
                strDate &= " AND OrderControlID=" & orderRow.ControlID
            End If
            If orderRow.DetailID1 > 0 Then
                strDate &= " AND OrderDetailID1=" & orderRow.DetailID1
            End If
            If orderRow.DetailID2 > 0 Then
                strDate &= " AND OrderDetailID2=" & orderRow.DetailID2
            End If

            strDocRange &= " AND TotalID=" & orderRow.TotalID
            If orderRow.ControlID > 0 Then
                strDocRange &= " AND ControlID=" & orderRow.ControlID
            End If
            If orderRow.DetailID1 > 0 Then
                strDocRange &= " AND DetailID1=" & orderRow.DetailID1
            End If
            If orderRow.DetailID2 > 0 Then
                strDocRange &= " AND DetailID2=" & orderRow.DetailID2
            End If

            orderRow = Nothing
        End If
        Dim personRow As AccWinData.dsAccounts.AccListRow
        ' The person filter uses the same rule: each level is added only when it is above 0.
        If Not acPerson.SelectedRow Is Nothing Then
            personRow = CType(acPerson.SelectedRow, AccWinData.dsAccounts.AccListRow)
            strDate &= " AND PersonTotalID=" & personRow.TotalID
            If personRow.ControlID > 0 Then
                strDate &= " AND PersonControlID=" & personRow.ControlID
            End If
            If personRow.DetailID1 > 0 Then
                strDate &= " AND PersonDetailID1=" & personRow.DetailID1
            End If
            If personRow.DetailID2 > 0 Then
                strDate &= " AND PersonDetailID2=" & personRow.DetailID2
            End If
            personRow = Nothing
        End If
        ' An empty box or "0" means no warehouse filter. Spaces are removed, the Persian "و"
        ' counts as a comma, and non-numeric tokens are dropped. For example, "1 و 3,x" becomes
        ' WarehouseNo in (1,3). If no token is valid, 1=0 is added so the report comes back empty
        ' rather than unfiltered.
        If txtWarehouse.Text.Trim.Length > 0 AndAlso txtWarehouse.Text.Trim <> "0" Then

            Dim warehouseNos As New List(Of String)
            For Each warehouseNo As String In txtWarehouse.Text.Replace(" ", "").Replace("و", ",").Split(","c)
                Dim warehouseValue As Long
                If Long.TryParse(warehouseNo, warehouseValue) Then
                    warehouseNos.Add(warehouseValue.ToString())
                End If
            Next
            If warehouseNos.Count > 0 Then
                strDate &= " AND WarehouseNo in (" & String.Join(",", warehouseNos) & ")"
            Else
                strDate &= " AND 1=0"
            End If
        End If


        daViwAccWareHouse.SelectCommand.Connection = MainConnection

        Dim StoredCommand As String
        ' The original command text is restored in Finally, so the appended WHERE clause does not
        ' pile up across calls, even when Fill throws.
        StoredCommand = daViwAccWareHouse.SelectCommand.CommandText
        Try
            With daViwAccWareHouse.SelectCommand
                .CommandText &= " Where " & strDate

                ' Constraint checking is turned off so rows from the view load without dataset
                ' constraint checks.
                ds.EnforceConstraints = False
                daViwAccWareHouse.Fill(ds.ViwAccWarehouse)
                For Each rw As AccWinData.dsReports2.ViwAccWarehouseRow In ds.ViwAccWarehouse
                    Try
                        ' If the person lookup throws, the price adjustment below is skipped for
                        ' that row and the title comes from the Catch block.
                        rw.PersonTitle = FindAccListRow(rw.PersonTotalID, rw.PersonControlID, rw.PersonDetailID1, rw.PersonDetailID2, True, False).Title
                        ' With TotalPrice 1000, Takhfif 100, DetailHaml 20 and DetailTakhfif 10,
                        ' the result is 1000-(100-20-10) = 930. Math.Round then rounds halves to
                        ' even.
                        rw.TotalPrice -= rw.Takhfif - rw.DetailHaml - rw.DetailTakhfif
                        rw.TotalPrice = Math.Round(rw.TotalPrice)
                    Catch ex As Exception
                        ' For EntghalAzAnbar the row's own warehouse is the source; for
                        ' EntghalBeAnbar it is the destination.
                        If rw.InOrOut = AccTypes.WarehouseType.EntghalAzAnbar Then
                            rw.PersonTitle = "انتقالی از انبار " & rw.WarehouseNo & " به انبار " & rw.WarehouseIDTo
                        ElseIf rw.InOrOut = AccTypes.WarehouseType.EntghalBeAnbar Then
                            rw.PersonTitle = "انتقالی از انبار " & rw.WarehouseIDTo & " به انبار " & rw.WarehouseNo
                        Else
                            rw.PersonTitle = "««نامشخص»»"
                        End If
                    End Try
                    ' The header description and then the detail description are each added in
                    ' parentheses when the config allows it and the text is not blank.
                    If AppConfig.Warehouse.AddDescription AndAlso Not rw.IsDescriptionNull AndAlso rw.Description.Trim <> "" Then
                        rw.PersonTitle &= "(" & rw.Description.Trim & ")"
                    End If
                    If AppConfig.Warehouse.AddDetailDescription AndAlso Not rw.IsDetailDescriptionNull AndAlso rw.DetailDescription.Trim <> "" Then
                        rw.PersonTitle &= "(" & rw.DetailDescription.Trim & ")"
                    End If
                Next
            End With
        Finally
            daViwAccWareHouse.SelectCommand.CommandText = StoredCommand
        End Try

        ' The order title replaces the person or transfer title set above, so the descriptions
        ' have to be added again.
        If cbShowOrderTitle.Checked Then
            For Each rw As AccWinData.dsReports2.ViwAccWarehouseRow In ds.ViwAccWarehouse
                Try
                    rw.PersonTitle = rw.OrderTitle
                Catch ex As Exception
                    rw.PersonTitle = "«نامشخص»"
                End Try
                If AppConfig.Warehouse.AddDescription AndAlso Not rw.IsDescriptionNull AndAlso rw.Description.Trim <> "" Then
                    rw.PersonTitle &= "(" & rw.Description.Trim & ")"
                End If
                If AppConfig.Warehouse.AddDetailDescription AndAlso Not rw.IsDetailDescriptionNull AndAlso rw.DetailDescription.Trim <> "" Then
                    rw.PersonTitle &= "(" & rw.DetailDescription.Trim & ")"
                End If
            Next
        End If

        ' The code column follows the same choice as the title: the item code when order titles
        ' are shown, the person code otherwise. A failed lookup marks the code as unknown.
        For Each rw As AccWinData.dsReports2.ViwAccWarehouseRow In ds.ViwAccWarehouse
            Try
                If cbShowOrderTitle.Checked Then
                    rw.Code = FindAccListRow(rw.OrderTotalID, rw.OrderControlID, rw.OrderDetailID1, rw.OrderDetailID2, True, False).Code
                Else
                    rw.Code = FindAccListRow(rw.PersonTotalID, rw.PersonControlID, rw.PersonDetailID1, rw.PersonDetailID2, True, False).Code
                End If
            Catch ex As Exception
                rw.Code = "«نامشخص»"
            End Try
        Next

        ' Only DefaultView is sorted, by date, then ID, then RequestIn descending; the table's own
        ' row order stays as loaded.
        ds.ViwAccWarehouse.DefaultView.Sort = "Date, ID, RequestIn Desc"
    End Sub
End Class
