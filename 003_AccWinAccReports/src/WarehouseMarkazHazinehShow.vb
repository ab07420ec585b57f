' Shows a warehouse report grid that a parent panel fills, and keeps running totals, selection
' totals and grand totals of in and out quantities and their prices. The caller must open the form
' through the Show or ShowDialog overloads that take the panel. Load reads that panel's filter
' controls and calls its PrepareData to fill dsMain before the grid is bound. After that, grid
' events recompute the totals, while search, show-selected and print all work on the same
' ViwAccWarehouse table and its DefaultView. Documents are never opened here: the form raises
' ShowDocument with a warehouse or ledger id and leaves the opening to its listeners.
Imports AccWinData
Imports AccWinData.dsReports2
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.AccTools.SharedData

Public Class WarehouseMarkazHazinehShow

    ''' <summary>
    ''' Highest 1-based view position the running-total loop has reached. It only grows while the
    ''' current cell moves and is reset by the Sorted handler.
    ''' </summary>
    Private LastNumber As Long = 0
    ''' <summary>
    ''' Assigned only by the Show and ShowDialog overloads below. Load and Print dereference it
    ''' without a check, so opening the form with the inherited parameterless Show leaves it Nothing
    ''' and Load throws.
    ''' </summary>
    Private _WarehouseForm As WarehouseMarkazHazinehPanel

    ''' <summary>
    ''' One search form instance is reused for every search, so its checkboxes and text fields keep
    ''' the previous criteria when the dialog opens again.
    ''' </summary>
    Dim frmSearch As New WarehouseSearch()

    ''' <summary>
    ''' Runs on every repaint, so button states and the current-row index follow view changes such
    ''' as a new RowFilter without a dedicated event.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' If a filter shrinks the view below the current index, the index is clamped to the
            ' last row. For example, a current index of 7 with only 3 visible rows becomes 2.
            If grdMain.CurrentRowIndex >= dsMain.ViwAccWarehouse.DefaultView.Count Then
                grdMain.CurrentRowIndex = dsMain.ViwAccWarehouse.DefaultView.Count - 1
            End If
            ' Activating Buttons
            btnPrint.Enabled = True
            btnSelect.Enabled = True
            btnShowDoc.Enabled = True
        Else
            ' Disabling Buttons
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Recomputes running totals from the first visible row down to the current row, in the view's
    ''' present sort and filter order, and shows the current row's ErrorText when it has one.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim Current As ViwAccWarehouseRow = CType(dsMain.ViwAccWarehouse.DefaultView(grdMain.CurrentRowIndex).Row, ViwAccWarehouseRow)
            If Not Current Is Nothing AndAlso Not Current.IsErrorTextNull Then
                pnlMsg.Visible = True
                lblMsg.Text = Current.ErrorText
            Else
                pnlMsg.Visible = False
            End If

            ' Calculating Sums
            Dim SumReqOut As Decimal = 0
            Dim SumReqIn As Decimal = 0
            Dim CurNumber As Long = 0
            Dim SumIn, SumOut As Decimal
            SumIn = 0 : SumOut = 0
            ' The loop stops right after adding the current row, so the totals include it. A row
            ' with nonzero RequestOut counts its TotalPrice as out; any other row counts it as in.
            ' Example: rows (RequestIn 5, price 100) and (RequestOut 2, price 40) with the second
            ' current give quantity sums 5 and 2, price sums 100 and 40, and remains of 3 and 60
            ' on the in side.
            For Each dvHeader As DataRowView In dsMain.ViwAccWarehouse.DefaultView
                CurNumber += 1
                With CType(dvHeader.Row, ViwAccWarehouseRow)
                    SumReqIn += .RequestIn
                    SumReqOut += .RequestOut
                    If .RequestOut <> 0 Then
                        SumOut += .TotalPrice
                    Else
                        SumIn += .TotalPrice
                    End If
                    If .Equals(Current) Then Exit For
                End With
            Next
            If CurNumber > LastNumber Then LastNumber = CurNumber
            lblRequestInSum.Value = SumReqIn
            lblRequestOutSum.Value = SumReqOut
            lblRialRequestInSum.Value = SumIn
            lblRialRequestOutSum.Value = SumOut
            ' Only one side of the remainder is filled and the other is zeroed, and the price
            ' remainder follows the side chosen by quantity. A tie goes to the out branch, so
            ' equal quantities give 0 quantity remains while the out price remainder is SumOut
            ' minus SumIn, which can be negative.
            If SumReqIn > SumReqOut Then
                lblRequestInRem.Value = SumReqIn - SumReqOut
                lblRequestOutRem.Value = 0
                lblRialRequestInRem.Value = SumIn - SumOut
                lblRialRequestOutRem.Value = 0
            Else
                lblRequestInRem.Value = 0
                lblRequestOutRem.Value = SumReqOut - SumReqIn
                lblRialRequestInRem.Value = 0
                lblRialRequestOutRem.Value = SumOut - SumIn
            End If
        End If
    End Sub

    Private Sub grdMain_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.Sorted
        ' Only rows with a non-null ForeColor are fetched. Each one is reset, so after any sort no
        ' row keeps a ForeColor value.
        For Each dr As ViwAccWarehouseRow In dsMain.ViwAccWarehouse.Select("not ForeColor is null")
            dr.SetForeColorNull()
        Next
        ' With an empty view this gives -1, so the loop below does not run.
        LastNumber = Math.Min(grdMain.DisplayedRowCount(False), dsMain.ViwAccWarehouse.DefaultView.Count - 1)
        Dim SumOut As Long = 0
        Dim SumIn As Long = 0
        For i As Integer = 0 To LastNumber
            With CType(dsMain.ViwAccWarehouse.DefaultView(i).Row, ViwAccWarehouseRow)
                SumIn += .RequestIn
                SumOut += .RequestOut
            End With
        Next
    End Sub

    ''' <summary>
    ''' When e is Nothing, the selection totals are rebuilt from scratch. Otherwise only the changed
    ''' row is applied, subtracted when e.Action is True and added when it is False, so the label
    ''' values must already hold the correct totals before an incremental call.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        If e Is Nothing Then
            lblSelRequestInSum.Value = 0
            lblSelRequestOutSum.Value = 0
            lblSelRialRequestInSum.Value = 0
            lblSelRialRequestOutSum.Value = 0
            ' Reads the Selected column across the whole table, not the filtered view, so hidden
            ' selected rows still count.
            For Each dr As ViwAccWarehouseRow In dsMain.ViwAccWarehouse.Select("Selected")
                Me.lblSelRequestInSum.Value += dr.RequestIn
                Me.lblSelRequestOutSum.Value += dr.RequestOut
                If dr.RequestOut <> 0 Then
                    Me.lblSelRialRequestOutSum.Value += dr.TotalPrice
                Else
                    Me.lblSelRialRequestInSum.Value += dr.TotalPrice
                End If
            Next
        Else
            With CType(e.Row, ViwAccWarehouseRow)
                If e.Action Then
                    Me.lblSelRequestInSum.Value -= .RequestIn
                    Me.lblSelRequestOutSum.Value -= .RequestOut
                    If .RequestOut <> 0 Then
                        Me.lblSelRialRequestOutSum.Value -= .TotalPrice
                    Else
                        Me.lblSelRialRequestInSum.Value -= .TotalPrice
                    End If
                Else
                    Me.lblSelRequestInSum.Value += .RequestIn
                    Me.lblSelRequestOutSum.Value += .RequestOut
                    If .RequestOut <> 0 Then
                        Me.lblSelRialRequestOutSum.Value += .TotalPrice
                    Else
                        Me.lblSelRialRequestInSum.Value += .TotalPrice
                    End If
                End If
            End With
        End If
        ' Uses the same remainder rule as the running totals: a quantity tie falls to the out
        ' side.
        If Me.lblSelRequestInSum.Value > Me.lblSelRequestOutSum.Value Then
            Me.lblSelRequestInRem.Value = Me.lblSelRequestInSum.Value - Me.lblSelRequestOutSum.Value
            Me.lblSelRequestOutRem.Value = 0
            Me.lblSelRialRequestInRem.Value = Me.lblSelRialRequestInSum.Value - Me.lblSelRialRequestOutSum.Value
            Me.lblSelRialRequestOutRem.Value = 0
        Else
            Me.lblSelRequestInRem.Value = 0
            Me.lblSelRequestOutRem.Value = Me.lblSelRequestOutSum.Value - Me.lblSelRequestInSum.Value
            Me.lblSelRialRequestInRem.Value = 0
            Me.lblSelRialRequestOutRem.Value = Me.lblSelRialRequestOutSum.Value - Me.lblSelRialRequestInSum.Value
        End If
        Me.lblSelCount.Value = grdMain.SelectedCount
        ' The panel shows only when the selected quantity sums are nonzero. A selection made up
        ' only of zero-quantity rows therefore hides it, which in turn clears any show-selected
        ' filter through VisibleChanged.
        pnlSelectionSum.Visible = (Me.lblSelRequestInSum.Value + Me.lblSelRequestOutSum.Value) <> 0
    End Sub

    ''' <summary>
    ''' A double click opens the current document, but clicks outside a cell or on the Selected
    ''' column are ignored so that toggling selection does not open anything. Calls from other
    ''' senders skip the hit test.
    ''' </summary>
    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            ' Control.MousePosition is in screen coordinates, so it is converted to grid client
            ' coordinates before HitTest.
            Dim hti As DataGridView.HitTestInfo = grdMain.HitTest( _
            grdMain.PointToClient(Control.MousePosition).X, _
            grdMain.PointToClient(Control.MousePosition).Y)
            If hti.Type <> DataGridViewHitTestType.Cell OrElse _
                    grdMain.Columns(hti.ColumnIndex).DataPropertyName.ToLower = "selected" Then
                Exit Sub
            End If
        End If
        Me.btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Stores the panel before showing, because Load runs during Show and needs it.
    ''' </summary>
    Public Overloads Sub Show(ByVal ParentForm As WarehouseMarkazHazinehPanel)
        _WarehouseForm = ParentForm
        MyBase.Show()
    End Sub

    Public Overloads Function ShowDialog(ByVal ParentForm As WarehouseMarkazHazinehPanel) As DialogResult
        _WarehouseForm = ParentForm
        Return MyBase.ShowDialog()
    End Function

    Private Sub WarehouseMarkazHazinehShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        grdMain.Focus()
    End Sub

    ''' <summary>
    ''' The order of steps matters: formats and colours first, then PrepareData fills dsMain, then
    ''' the header labels and grand totals are built from it, and the grid is bound last. DesignMode
    ''' is skipped because no panel exists in the designer.
    ''' </summary>
    Private Sub Warehouse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Cursor = Cursors.WaitCursor
            ' Price columns use the number format built from the warehouse decimal setting.
            Dim sDecimalFormat As String = Common.NumberFormat(AppConfig.Warehouse.Decimals)
            dgcPrice.DefaultCellStyle.Format = sDecimalFormat
            dgcTotalPrice.DefaultCellStyle.Format = sDecimalFormat

            pnlUp.BackColor = AccToolsSettings.ReportBackColor
            pnlDown.BackColor = AccToolsSettings.ReportBackColor
            Label1.BackColor = AccToolsSettings.ReportBackColor
            Label3.BackColor = AccToolsSettings.ReportBackColor
            Label7.BackColor = AccToolsSettings.ReportBackColor
            Label8.BackColor = AccToolsSettings.ReportBackColor
            Label9.BackColor = AccToolsSettings.ReportBackColor
            Label10.BackColor = AccToolsSettings.ReportBackColor
            Label11.BackColor = AccToolsSettings.ReportBackColor
            Label12.BackColor = AccToolsSettings.ReportBackColor
            Label14.BackColor = AccToolsSettings.ReportBackColor
            Label15.BackColor = AccToolsSettings.ReportBackColor
            Label16.BackColor = AccToolsSettings.ReportBackColor
            lblCoName.BackColor = AccToolsSettings.ReportBackColor
            lblFrom.BackColor = AccToolsSettings.ReportBackColor
            lblFromValue.BackColor = AccToolsSettings.ReportBackColor
            lblTitle.BackColor = AccToolsSettings.ReportBackColor
            lblTo.BackColor = AccToolsSettings.ReportBackColor
            lblToValue.BackColor = AccToolsSettings.ReportBackColor
            lblRequestInItem.BackColor = AccToolsSettings.ReportBackColor
            lblRequestInRem.BackColor = AccToolsSettings.ReportBackColor
            lblRequestInSum.BackColor = AccToolsSettings.ReportBackColor
            lblRequestOutItem.BackColor = AccToolsSettings.ReportBackColor
            lblRequestOutRem.BackColor = AccToolsSettings.ReportBackColor
            lblRequestOutSum.BackColor = AccToolsSettings.ReportBackColor
            lblRialRequestInRem.BackColor = AccToolsSettings.ReportBackColor
            lblRialRequestInSum.BackColor = AccToolsSettings.ReportBackColor
            lblRialRequestOutRem.BackColor = AccToolsSettings.ReportBackColor
            lblRialRequestOutSum.BackColor = AccToolsSettings.ReportBackColor
            lblAccount.BackColor = AccToolsSettings.ReportBackColor
            lblCode.BackColor = AccToolsSettings.ReportBackColor
            lblTotalItem.BackColor = AccToolsSettings.ReportBackColor

            Label1.ForeColor = AccToolsSettings.ReportLabel
            Label3.ForeColor = AccToolsSettings.ReportLabel
            Label7.ForeColor = AccToolsSettings.ReportLabel
            Label8.ForeColor = AccToolsSettings.ReportLabel
            Label9.ForeColor = AccToolsSettings.ReportLabel
            Label10.ForeColor = AccToolsSettings.ReportLabel
            Label11.ForeColor = AccToolsSettings.ReportLabel
            Label12.ForeColor = AccToolsSettings.ReportLabel
            Label14.ForeColor = AccToolsSettings.ReportLabel
            Label15.ForeColor = AccToolsSettings.ReportLabel
            Label16.ForeColor = AccToolsSettings.ReportLabel
            lblCoName.ForeColor = AccToolsSettings.ReportValue
            lblFrom.ForeColor = AccToolsSettings.ReportLabel
            lblFromValue.ForeColor = AccToolsSettings.ReportValue
            lblTitle.ForeColor = AccToolsSettings.ReportValue
            lblTo.ForeColor = AccToolsSettings.ReportLabel
            lblToValue.ForeColor = AccToolsSettings.ReportValue
            lblRequestInItem.ForeColor = AccToolsSettings.ReportValue
            lblRequestInRem.ForeColor = AccToolsSettings.ReportValue
            lblRequestInSum.ForeColor = AccToolsSettings.ReportValue
            lblRequestOutItem.ForeColor = AccToolsSettings.ReportValue
            lblRequestOutRem.ForeColor = AccToolsSettings.ReportValue
            lblRequestOutSum.ForeColor = AccToolsSettings.ReportValue
            lblRialRequestInRem.ForeColor = AccToolsSettings.ReportValue
            lblRialRequestInSum.ForeColor = AccToolsSettings.ReportValue
            lblRialRequestOutRem.ForeColor = AccToolsSettings.ReportValue
            lblRialRequestOutSum.ForeColor = AccToolsSettings.ReportValue
            lblAccount.ForeColor = AccToolsSettings.ReportValue
            lblCode.ForeColor = AccToolsSettings.ReportValue
            lblTotalItem.ForeColor = AccToolsSettings.ReportValue

            ' Must come before any code that reads dsMain.ViwAccWarehouse, since this call is what
            ' fills the table.
            _WarehouseForm.PrepareData(dsMain)
            ' اگر مدير سيستم مالي است يا تنظيمات عمومي اجازه مشاهده مبالغ را داده است
            Dim IsVisiblePricec As Boolean = CBool(PublicValues.CurUser.Access.Warehouse And FinancialAccess.Price)
            dgcPrice.Visible = IsVisiblePricec
            dgcTotalPrice.Visible = IsVisiblePricec
            Me.lblCoName.Text = AppConfig.Company.Title
            With _WarehouseForm
                ' cbUseUnit2 changes only which columns the In and Out grid columns display. The
                ' totals below and elsewhere always sum RequestIn and RequestOut.
                If .cbUseUnit2.Checked Then
                    dgcIn.DataPropertyName = "RequestIn2"
                    dgcOut.DataPropertyName = "RequestOut2"
                Else
                    dgcIn.DataPropertyName = "RequestIn"
                    dgcOut.DataPropertyName = "RequestOut"
                End If
                ' The header shows either the date range or the document-number range, depending
                ' on which mode the panel used.
                If .rbByDate.Checked Then
                    Me.lblFrom.Text = "از تاریخ: "
                    Me.lblTo.Text = "تا تاریخ: "
                    Me.lblFromValue.Text = .txtDateFrom.DateValue.Value(AppConfig.Company.TarikhShamsi, , Not AppConfig.Company.TarikhBaGharn)
                    Me.lblToValue.Text = .txtDateTo.DateValue.Value(AppConfig.Company.TarikhShamsi, , Not AppConfig.Company.TarikhBaGharn)
                Else
                    Me.lblFrom.Text = "از سند:"
                    Me.lblTo.Text = "تا سند:"
                    Me.lblFromValue.Text = .txtDocFrom.Value
                    Me.lblToValue.Text = .txtDocTo.Value
                End If
                ' With no account picked, the header shows the all caption and an empty code.
                If Not .acAccount.SelectedRow Is Nothing Then
                    With CType(.acAccount.SelectedRow, dsAccounts.AccListRow)
                        Me.lblAccount.Text = Language.StandardText(.Title, True, AppConfig.Global.ChangeDigitShapes)
                        Me.lblCode.Text = Language.StandardText(.Code, True, AppConfig.Global.ChangeDigitShapes)
                    End With
                Else
                    Me.lblAccount.Text = "همه"
                    Me.lblCode.Text = ""
                End If
                ' Counts every row in the table, not the filtered view.
                Me.lblTotalItem.Value = dsMain.ViwAccWarehouse.Count

                Me.lblRequestInItem.Value = 0
                Me.lblRequestOutItem.Value = 0
                Me.lblRequestInSum.Value = 0
                Me.lblRequestOutSum.Value = 0
                Me.lblRialRequestOutSum.Value = 0
                Me.lblRialRequestInSum.Value = 0
                Dim RowItem As ViwAccWarehouseRow
                ' Grand totals over the whole table: each row adds to the out item count and out
                ' price sum when RequestOut is nonzero, and to the in counterparts otherwise,
                ' while both quantity sums take every row.
                For Each RowItem In dsMain.ViwAccWarehouse
                    If RowItem.RequestOut <> 0 Then
                        Me.lblRequestOutItem.Value += 1
                        Me.lblRialRequestOutSum.Value += RowItem.TotalPrice
                    Else
                        Me.lblRequestInItem.Value += 1
                        Me.lblRialRequestInSum.Value += RowItem.TotalPrice
                    End If
                    Me.lblRequestInSum.Value += RowItem.RequestIn
                    Me.lblRequestOutSum.Value += RowItem.RequestOut
                Next
                If Me.lblRequestInSum.Value > Me.lblRequestOutSum.Value Then
                    Me.lblRequestInRem.Value = Me.lblRequestInSum.Value - Me.lblRequestOutSum.Value
                    Me.lblRequestOutRem.Value = 0
                    Me.lblRialRequestInRem.Value = Me.lblRialRequestInSum.Value - Me.lblRialRequestOutSum.Value
                    Me.lblRialRequestOutRem.Value = 0
                Else
                    Me.lblRequestInRem.Value = 0
                    Me.lblRequestOutRem.Value = Me.lblRequestOutSum.Value - Me.lblRequestInSum.Value
                    Me.lblRialRequestInRem.Value = 0
                    Me.lblRialRequestOutRem.Value = Me.lblRialRequestOutSum.Value - Me.lblRialRequestInSum.Value
                End If
                ' Binding is the last step, after the labels and grand totals already hold values
                ' for the whole table.
                grdMain.DataSource = dsMain.ViwAccWarehouse.DefaultView
            End With

            grdMain.Focus()
            Cursor = Cursors.Default
            WindowState = FormWindowState.Maximized

        End If
    End Sub

    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Listeners decide how to open the document. The form only reports which kind and which id.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler

    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim crCurrent As ViwAccWarehouseRow = CType(dsMain.ViwAccWarehouse.DefaultView(grdMain.CurrentRowIndex).Row, ViwAccWarehouseRow)
            ' A positive WarehouseID opens a warehouse document. Otherwise the row's DocItemID is
            ' sent as a ledger document, so a row with WarehouseID 0 and DocItemID 57 raises a
            ' Ledger event for 57.
            If crCurrent.WarehouseID > 0 Then
                RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(DocEventType.Warehouse, _
                crCurrent.WarehouseID))
            Else
                RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(DocEventType.Ledger, _
                crCurrent.DocItemID))
            End If
            ' Repaints once the handlers return, which reruns the Paint handler's checks.
            Me.Refresh()
        End If
    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Sends an Insert key to the grid's own key handling, so this button selects exactly as
        ' pressing Insert in the grid does.
        grdMain.ProcessKeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Insert), True)
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Matching rows have Selected set to True. No row is ever deselected here, so each search
        ' adds to the current selection.
        With frmSearch
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            ' Preparing Request
            Dim sRowFilter As String = " 0=0 "
            ' The description is normalised with StandardText and written back into the text box
            ' before matching, so the pattern compares in the same digit and character form.
            .txtDescription.Text = Language.StandardText(.txtDescription.Text.Trim, True, AppConfig.Global.ChangeDigitShapes)
            If .txtDescription.Text.Trim <> "" Then
                If .cbSearchFromStart.Checked Then
                    ' Single quotes are doubled so the search text stays one string literal in the
                    ' filter expression, and like wildcards and brackets are bracketed.
                    sRowFilter &= " AND Description like '" & EscapeLike(.txtDescription.Text) & "%'"
                Else
                    sRowFilter &= " AND Description like '%" & EscapeLike(.txtDescription.Text) & "%'"
                End If
            End If
            ' The number range is inclusive at both ends.
            If .cbByNumber.Checked Then
                sRowFilter &= " AND Number >= " & .txtNumFrom.Value & _
                " AND Number <= " & .txtNumTo.Value
            End If
            ' Dates use invariant MM/dd/yyyy inside # delimiters, as DataTable expressions
            ' require. The end bound adds 23:59:59 so rows from any time on the last day still
            ' match.
            If .cbByDate.Checked Then
                sRowFilter &= " AND Date >=  #" & .txtDateFrom.DateValue.GeorgianValue.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & _
                "# AND Date <=  #" & .txtDateTo.DateValue.GeorgianValue.ToString("MM/dd/yyyy 23:59:59", Globalization.CultureInfo.InvariantCulture) & "#"
            End If
            ' A row matches when either its RequestIn or its RequestOut lies within the inclusive
            ' range.
            If .cbByRequest.Checked Then
                sRowFilter &= " AND ((RequestIn >= " & .txtRequestFrom.Value & _
                " AND RequestIn <= " & .txtRequestTo.Value
                sRowFilter &= ") OR (RequestOut >= " & .txtRequestFrom.Value & _
                " AND RequestOut <= " & .txtRequestTo.Value & "))"
            End If
            ' The seed " 0=0 " is exactly 5 characters, so this holds only when no criterion was
            ' added. An empty filter makes Select return every row, so OK with no criteria selects
            ' the whole table.
            If sRowFilter.Length <= 5 Then sRowFilter = String.Empty
            For Each dr As ViwAccWarehouseRow In dsMain.ViwAccWarehouse.Select(sRowFilter)
                dr.Selected = True
            Next
        End With
    End Sub

    Private Sub btnGoods_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Configures the printer options dialog, prints nothing if it is cancelled, and otherwise
    ''' builds header strings from the panel's filters for WarehousePrint.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim fPrnt As New AccTools.PrinterOptions
        With fPrnt
            .rbA4Portrait.IsChecked = True
            .gbPrintRegion.Enabled = True
            .SetEnablePaper(PrinterOptions.PaperType.A4Portrait, False)
            .SetEnablePaper(PrinterOptions.PaperType.A5Portrait, False)
            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .gbSortOn.Enabled = True
            ' The dialog defaults to printing selected rows whenever the selection-sum panel is
            ' showing.
            If Me.pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        End With

        Dim frmRep As New WarehousePrint
        With _WarehouseForm
            Dim sTitleRep As String = "دفتــر مركز هزینه"
            Dim sName, sCode As String
            If .acAccount.SelectedRow Is Nothing Then
                sName = "نـام: «همه»"
                sCode = "كـد:"
            Else
                sName = "نـام:" & CType(.acAccount.SelectedRow, dsAccounts.AccListRow).Title
                sCode = "كـد:" & CType(.acAccount.SelectedRow, dsAccounts.AccListRow).Code
            End If
            Dim sFrom, sTo As String
            If .rbByDate.Checked Then
                sFrom = "از تاریخ: " & .txtDateFrom.DateValue.Value(AppConfig.Company.TarikhShamsi, , Not AppConfig.Company.TarikhBaGharn)
                sTo = "تا تاریخ: " & .txtDateTo.DateValue.Value(AppConfig.Company.TarikhShamsi, , Not AppConfig.Company.TarikhBaGharn)
            Else
                sFrom = "از سند:" & .txtDocFrom.Value
                sTo = "تا سند:" & .txtDocTo.Value
            End If
            ' The default-sort option sorts the shared DefaultView by WarehouseID then Number. The
            ' grid shows the same view, so it keeps that order after printing.
            If CType(fPrnt.rbSortAsDefault, Telerik.WinControls.UI.RadToggleButton).IsChecked Then
                dsMain.ViwAccWarehouse.DefaultView.Sort = "WarehouseID, Number"
            End If
            ' The whole table is passed, together with the chosen options, and the report is
            ' parented to this form's MDI parent.
            frmRep.ShowReport(sTitleRep, dsMain.ViwAccWarehouse, sFrom, sTo, sName, sCode, fPrnt, Me.MdiParent)
        End With
    End Sub


    Private Sub miShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShowDoc.Click
        Me.btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelect.Click
        Me.btnSelect_Click(sender, e)
    End Sub

    Private Sub miSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSearch.Click
        Me.btnSearch_Click(sender, e)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles the view between selected rows only and all rows, and flips the button caption to
    ''' match.
    ''' </summary>
    Private Sub btnShowSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        ' Only an empty filter counts as unfiltered, so any other filter string is cleared by the
        ' next click.
        If dsMain.ViwAccWarehouse.DefaultView.RowFilter = "" Then
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    Private Sub btnSaveList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        ' Exports the grid's contents under the form's title.
        grdMain.Export(Me.Text, True, True)
    End Sub

    Private Sub btnCloseSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        ' Hiding the panel also triggers VisibleChanged below, which ends any show-selected
        ' filter.
        pnlSelectionSum.Visible = False
    End Sub

    ''' <summary>
    ''' Whenever the selection panel hides, whether closed here or hidden by RowSelected when the
    ''' sums reach zero, the view filter is cleared and the caption reset. This keeps the view from
    ''' staying filtered on a selection that no longer shows totals.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        If pnlSelectionSum.Visible = False AndAlso dsMain.ViwAccWarehouse.DefaultView.RowFilter <> "" Then
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

End Class
