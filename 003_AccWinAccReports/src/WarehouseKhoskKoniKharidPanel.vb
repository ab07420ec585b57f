' Drives a warehouse purchase detail report: on load it fills date and document-number ranges from
' the Warehouse repository and locks the warehouse field when the user's access lists warehouses.
' Showing checks that a goods or person account is picked, or that the user confirms, then opens a
' WarehouseKhoskKoniKharidShow window whose ShowDocument events are passed on through this panel's
' own event. Printing asks for printer options, calls PrepareData to fill a dsReports2 dataset,
' builds header texts and hands everything to WarehouseKhoskKoniKharidPrint. PrepareData turns the
' chosen filters into a SQL WHERE clause, appends it to the adapter's query only for the fill, and
' then fixes up each row's title, total price and code.
Imports AccWin.AccTools
Imports FenletorLib
Imports AccWin.AccReports.LedgerShow

Public Class WarehouseKhoskKoniKharidPanel

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If txtDateTo.Mask <> AppConfig.Company.TarikhMask Then
            ' The calendar flag is set before the mask on each date box, and the 'from' box is
            ' only updated when the 'to' box's mask differs from the company mask.
            txtDateTo.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AppConfig.Company.TarikhMask
        End If

    End Sub

    Private Sub Warehouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load also runs inside the Windows Forms designer, where the repository and the user
        ' settings below cannot be reached.
        If Me.DesignMode Then Return

        Using rep As New Warehouse
            Me.Cursor = Cursors.WaitCursor

            txtDateTo.DateValue = New FenletorLib.PersianDate(rep.GetLastDate(""))
            txtDateFrom.DateValue = New FenletorLib.PersianDate(rep.GetFirstDate(""))
            ' A date whose year comes back as 0 is replaced by a new default PersianDate, so
            ' neither box keeps that zero-year value.
            If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New FenletorLib.PersianDate
            If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New FenletorLib.PersianDate

            txtDocFrom.Minimum = 0
            ' Both number boxes share the range 0 to the last document number, and 'from' starts
            ' at the minimum with 'to' at the maximum, so the first report covers every document.
            txtDocFrom.Maximum = rep.GetLastNumber()

            txtDocTo.Minimum = txtDocFrom.Minimum
            txtDocTo.Maximum = txtDocFrom.Maximum

            txtDocFrom.Value = txtDocFrom.Minimum
            txtDocTo.Value = txtDocFrom.Maximum
            Me.Cursor = Cursors.Default
        End Using

        ' The user's warehouse access text becomes the filter that PrepareData parses; when it is
        ' non-blank the box is disabled so the user cannot widen it.
        txtWarehouse.Text = PublicValues.CurUser.Access.Warehouses
        If txtWarehouse.Text.Trim.Length > 0 Then
            txtWarehouse.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so exactly one of the date and document-number panels
    ''' is enabled; PrepareData and the print header read rbByDate to choose the matching filter.
    ''' </summary>
    Private Sub rbByDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByDocNo.CheckedChanged, rbByDate.CheckedChanged
        pnlByDate.Enabled = rbByDate.Checked
        pnlByDocNo.Enabled = Not pnlByDate.Enabled
    End Sub

    ''' <summary>
    ''' The Yes/No prompt appears only when both pickers are enabled and both are empty, and then
    ''' only Yes returns True; a disabled picker or any selection returns True without asking.
    ''' </summary>
    Private Function ValidateOk() As Boolean
        If acAccount.Enabled AndAlso acAccount.SelectedRow Is Nothing AndAlso _
           acPerson.Enabled AndAlso acPerson.SelectedRow Is Nothing Then
            Return FenletorLib.AzMsgBox.Show("همزمان كالا و شخص مشخص نشده است." & vbCrLf & vbCrLf & _
                        "در شرایط عادی، گزارش مفیدی بدست نخواهد آمد." & vbCrLf & vbCrLf & _
                        "در ضمن ممكن است تهیه گزارش زمانبر باشد." & vbCrLf & vbCrLf & _
                        vbCrLf & "آیا می‌خواهید دفتر همه كالاها یكجا آوره شود؟", "توجه نمایید", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Re-raised from every show window this panel opens, so a listener attached here receives
    ''' document requests from all of them.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler

    Private Sub frmWarehouseKhoskKoniKharidShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Focus goes back to the goods title box before the report opens, with its text selected
        ' for the next search.
        acAccount.txtTitle.Focus()
        acAccount.txtTitle.SelectAll()
        ShowReport()
    End Sub

    Public Sub ShowReport()
        If Me.ValidateOk() Then
            ' Each call opens a new window. Its handler is attached before Show so no event is
            ' missed, and it takes this panel's MDI parent so it opens inside the same container.
            Dim show As New WarehouseKhoskKoniKharidShow
            AddHandler show.ShowDocument, AddressOf frmWarehouseKhoskKoniKharidShow_ShowDocument
            show.MdiParent = Me.MdiParent
            show.Show(Me)
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Both A4 orientations are offered, and the alternate-row and multi-line options are
        ' enabled.
        Dim po As New PrinterOptions
        po.SetEnablePaper(PrinterOptions.PaperType.A4Portrait, True)
        po.SetEnablePaper(PrinterOptions.PaperType.A4Landscape, True)
        po.cbUseAlternate.Enabled = True
        po.cbMultiLine.Enabled = True

        ' Cancelling the dialog returns before any query runs.
        If po.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return

        Dim print As New WarehouseKhoskKoniKharidPrint
            ' 1- create dataset
            Dim ds As New AccWinData.dsReports2
            ' The dataset is filled with the same filters the on-screen report uses.
            PrepareData(ds)

            Dim subject As String, dateFrom As String, _
                dateTo As String, personTitle As String, ordercode As String

            subject = "صورت ریز خرید"

            Dim ac As AccWinData.dsAccounts.AccListRow
            If acAccount.SelectedRow IsNot Nothing Then
                ac = CType(acAccount.SelectedRow, AccWinData.dsAccounts.AccListRow)
                ' personTitle carries the goods name for the header, and the person's title is
                ' appended after it when a person is chosen.
                personTitle = "نـام كـالا:" & ac.Title
                ordercode = "كـد كالا:" & ac.Code
                ac = Nothing
            Else
                personTitle = "نـام كـالا: همه"
                ordercode = "كـد كالا:"
            End If

            If acPerson.SelectedRow IsNot Nothing Then
                personTitle &= " برای " & CType(acPerson.SelectedRow, AccWinData.dsAccounts.AccListRow).Title
            End If

            ' The header's range lines follow whichever filter mode PrepareData used, dates
            ' formatted by the company calendar settings or plain document numbers.
            If rbByDate.Checked Then
                dateFrom = "از تاریخ: " & txtDateFrom.DateValue.Value(AppConfig.Company.TarikhShamsi, False, Not AppConfig.Company.TarikhBaGharn, "/")
                dateTo = "تا تاریخ: " & txtDateTo.DateValue.Value(AppConfig.Company.TarikhShamsi, False, Not AppConfig.Company.TarikhBaGharn, "/")
            Else
                dateFrom = "از سند:" & txtDocFrom.Value
                dateTo = "تا سند:" & txtDocTo.Value
            End If

            ' Only the ViwAccWarehouse table of the filled dataset is passed, together with the
            ' header texts, the chosen options and the MDI parent.
            print.ShowReport(subject, ds.ViwAccWarehouse, dateFrom, dateTo, personTitle, ordercode, po, Me.MdiParent)
    End Sub

    Private Sub miShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShow.Click
        ' The menu item reuses the button handler, so focus handling and validation stay the same.
        btnShow_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs when the form is activated.
    ''' </summary>
    Private Sub Warehouse_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus goes to the goods picker when it can be used, otherwise to the start date.
        If acAccount.Enabled Then
            acAccount.txtTitle.Focus()
        Else
            txtDateFrom.Focus()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Filters are ANDed onto whereStr in a fixed order: range, form types, goods account, person
    ''' account, warehouses. Rows are then post-processed in three passes: title and price, optional
    ''' order title, and code.
    ''' </summary>
    Public Sub PrepareData(ByRef ds As AccWinData.dsReports2)
        Dim whereStr As String = String.Empty
        Dim selectStr As String = String.Empty
        Dim m_SelectCommand As String

        If rbByDate.Checked = True Then
            ' The range is half-open: 'from' is inclusive and 'to' plus one day is exclusive, so
            ' rows at any time on the last day are kept. Invariant culture keeps Latin digits and
            ' '/' separators, which match SQL Server style 111 (yyyy/mm/dd).
            whereStr = " Date >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Date < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
            selectStr = " DocDate >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        Else
            ' The document-number range includes both ends.
            whereStr = " Number >= " & txtDocFrom.Value & " AND Number <=" & txtDocTo.Value
            selectStr = whereStr
        End If
        ' در این طرح فاكتور خرید نیز مد است
        whereStr = whereStr & " AND FormType in (0,2,13,120,4,6,7,9)"

        ' TotalID is always matched, but each deeper level only when it is above 0, so an account
        ' chosen at a higher level also matches all its sub-accounts. For example, ControlID 5
        ' with DetailID1 0 matches any detail under control 5.
        If acAccount.SelectedRow IsNot Nothing Then
            Dim ac As AccWinData.dsAccounts.AccListRow = CType(acAccount.SelectedRow, AccWinData.dsAccounts.AccListRow)
            whereStr &= " AND OrderTotalID=" & ac.TotalID
            If ac.ControlID > 0 Then whereStr &= " AND OrderControlID=" & ac.ControlID
            If ac.DetailID1 > 0 Then whereStr &= " AND OrderDetailID1=" & ac.DetailID1
            If ac.DetailID2 > 0 Then whereStr &= " AND OrderDetailID2=" & ac.DetailID2

            selectStr &= " AND TotalID=" & ac.TotalID
            If ac.ControlID > 0 Then selectStr &= " AND ControlID=" & ac.ControlID
            If ac.DetailID1 > 0 Then selectStr &= " AND DetailID1=" & ac.DetailID1
            If ac.DetailID2 > 0 Then selectStr &= " AND DetailID2=" & ac.DetailID2
            ac = Nothing
        End If

        ' The person account is narrowed with the same level-by-level rule, on the Person columns.
        If acPerson.SelectedRow IsNot Nothing Then
            Dim ap As AccWinData.dsAccounts.AccListRow = CType(acPerson.SelectedRow, AccWinData.dsAccounts.AccListRow)
            whereStr &= " AND PersonTotalID=" & ap.TotalID
            If ap.ControlID > 0 Then whereStr &= " AND PersonControlID=" & ap.ControlID
            If ap.DetailID1 > 0 Then whereStr &= " AND PersonDetailID1=" & ap.DetailID1
            If ap.DetailID2 > 0 Then whereStr &= " AND PersonDetailID2=" & ap.DetailID2
            ap = Nothing
        End If

        ' Blank or "0" means no warehouse filter. Spaces are removed and the letter "و" is treated
        ' as a comma, so "1 و 3,x" splits into 1, 3 and x; only 1 and 3 parse, giving WarehouseNo
        ' in (1,3). If nothing parses, "1=0" returns no rows instead of dropping the filter.
        If txtWarehouse.Text.Trim.Length > 0 AndAlso txtWarehouse.Text.Trim <> "0" Then
            Dim warehouseNos As New List(Of String)
            For Each part As String In txtWarehouse.Text.Replace(" ", "").Replace("و", ",").Split(","c)
                Dim warehouseNo As Long
                If Long.TryParse(part, warehouseNo) Then warehouseNos.Add(warehouseNo.ToString())
            Next
            If warehouseNos.Count > 0 Then
                whereStr &= " AND WarehouseNo in (" & String.Join(",", warehouseNos) & ")"
            Else
                whereStr &= " AND 1=0"
            End If
        End If

        ' The adapter runs on the shared main connection.
        daViwAccWareHouse.SelectCommand.Connection = SharedData.MainConnection
        ' The designer-built query is saved here, appended to for this fill, and restored in
        ' Finally, so repeated calls never stack WHERE clauses even when Fill throws.
        m_SelectCommand = daViwAccWareHouse.SelectCommand.CommandText
        Try
            With daViwAccWareHouse.SelectCommand
                .CommandText &= " Where " & whereStr
                ' With constraints off, rows that break the dataset's typed constraints load
                ' without raising an error.
                ds.EnforceConstraints = False
                daViwAccWareHouse.Fill(ds.ViwAccWarehouse)

                ' Retrieve person name
                For Each s As AccWinData.dsReports2.ViwAccWarehouseRow In ds.ViwAccWarehouse
                    Try
                        ' When the person lookup throws, the catch sets the title, and the price
                        ' adjustment and rounding below are skipped for that row.
                        s.PersonTitle = SharedData.FindAccListRow(s.PersonTotalID, s.PersonControlID, s.PersonDetailID1, s.PersonDetailID2, True, False).Title
                        ' For example, TotalPrice 1000, Takhfif 50, DetailHaml 20 and
                        ' DetailTakhfif 10 give 1000 - (50 - 20 - 10) = 980.
                        s.TotalPrice = s.TotalPrice - (s.Takhfif - s.DetailHaml - s.DetailTakhfif)

                        '  گرد كردن     11.08.2012
                        s.TotalPrice = Math.Round(s.TotalPrice)
                    Catch ex As Exception
                        ' A row without a person account gets a transfer text, with its warehouse
                        ' order set by direction; any other row gets the unknown marker.
                        If s.InOrOut = AccTypes.WarehouseType.EntghalAzAnbar Then
                            s.PersonTitle = "انتقالی از انبار " & s.WarehouseNo & " به انبار " & s.WarehouseIDTo
                        ElseIf s.InOrOut = AccTypes.WarehouseType.EntghalBeAnbar Then
                            s.PersonTitle = "انتقالی از انبار " & s.WarehouseIDTo & " به انبار " & s.WarehouseNo
                        Else
                            s.PersonTitle = "««نامشخص»»"
                        End If
                    End Try

                    ' شرح اول
                    If AppConfig.Warehouse.AddDescription AndAlso _
                       Not s.IsDescriptionNull() AndAlso s.Description.Trim() <> "" Then
                        ' Each description is appended in parentheses only when its configuration
                        ' flag is on and the text is not blank.
                        s.PersonTitle &= "(" & s.Description.Trim() & ")"
                    End If
                    ' شرح دوم
                    If AppConfig.Warehouse.AddDetailDescription AndAlso _
                       Not s.IsDetailDescriptionNull() AndAlso s.DetailDescription.Trim() <> "" Then
                        s.PersonTitle &= "(" & s.DetailDescription.Trim() & ")"
                    End If
                Next
            End With
        Finally
            daViwAccWareHouse.SelectCommand.CommandText = m_SelectCommand
        End Try

        ' The order-title option replaces the titles set above, so the descriptions are appended
        ' again; a row whose OrderTitle is null throws on read and gets the unknown marker.
        If cbShowOrderTitle.Checked Then
            For Each s As AccWinData.dsReports2.ViwAccWarehouseRow In ds.ViwAccWarehouse
                Try
                    s.PersonTitle = s.OrderTitle
                Catch ex As Exception
                    s.PersonTitle = "«نامشخص»"
                End Try

                ' شرح اول
                If AppConfig.Warehouse.AddDescription AndAlso _
                   Not s.IsDescriptionNull() AndAlso s.Description.Trim() <> "" Then
                    s.PersonTitle &= "(" & s.Description.Trim() & ")"
                End If
                ' شرح دوم
                If AppConfig.Warehouse.AddDetailDescription AndAlso _
                   Not s.IsDetailDescriptionNull() AndAlso s.DetailDescription.Trim() <> "" Then
                    s.PersonTitle &= "(" & s.DetailDescription.Trim() & ")"
                End If
            Next
        End If

        ' Retrieve code
        For Each s As AccWinData.dsReports2.ViwAccWarehouseRow In ds.ViwAccWarehouse
            ' The code comes from the same account (order or person) the title uses, so each row's
            ' code and title agree; a failed lookup gives the unknown marker.
            Try
                If cbShowOrderTitle.Checked Then
                    s.Code = SharedData.FindAccListRow(s.OrderTotalID, s.OrderControlID, s.OrderDetailID1, s.OrderDetailID2, True, False).Code
                Else
                    s.Code = SharedData.FindAccListRow(s.PersonTotalID, s.PersonControlID, s.PersonDetailID1, s.PersonDetailID2, True, False).Code
                End If
            Catch ex As Exception
                s.Code = "«نامشخص»"
            End Try
        Next

        ' Sort dataview
        ds.ViwAccWarehouse.DefaultView.Sort = "Date, IsInOrOut, Number, ID"
    End Sub
End Class
