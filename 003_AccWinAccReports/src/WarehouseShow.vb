' Shows the warehouse report rows from the ViwAccWarehouse view in a grid, along with header
' captions, in/out totals and remainders in quantity and price, and a warning when the running
' stock goes negative. A caller opens the form through the Show or ShowDialog overload that takes
' the parent WarehousePanel, because Load fills dsMain through that parent's PrepareData and reads
' its filter controls. Load unbinds the grid, computes per-row running remainders and overall
' totals, then binds the grid to the table's DefaultView. After that, grid events keep things
' current: cumulative sums up to the current row, sums over the ticked rows, and button states.
' Opening a document is done by raising ShowDocument for the current row.
Imports AccWinData
Imports AccWin.AccTools
Imports AccWin.AccTools.AccConfigurationValues
Imports AccWin.AccTools.PublicValues
Imports AccWin.AccTools.Common
Imports AccWin.AccTools.SharedData
Imports FenletorLib

Partial Public Class WarehouseShow
    Inherits BaseForm

    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) _
        Handles grdMain.Paint
        ' The print, select and show-document buttons stay enabled only while the view has rows
        ' and the grid has a current row.
        If Me.dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso Me.grdMain.CurrentRowIndex >= 0 Then
            ' If the view has shrunk, for example after filtering, the current row index is
            ' clamped to the last row so later code that indexes DefaultView by CurrentRowIndex
            ' stays in range.
            If Me.grdMain.CurrentRowIndex >= Me.dsMain.ViwAccWarehouse.DefaultView.Count Then Me.grdMain.CurrentRowIndex = Me.dsMain.ViwAccWarehouse.DefaultView.Count - 1

            btnPrint.Enabled = True
            btnSelect.Enabled = True
            btnShowDoc.Enabled = True
        Else
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False
        End If
    End Sub

    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles grdMain.CurrentCellChanged
        If Me.dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso Me.grdMain.CurrentRowIndex >= 0 Then
            ' The grid index is mapped through DefaultView, so the row is the one shown at that
            ' position in the current sort order, not the table row at that index.
            Dim CurRow As dsReports2.ViwAccWarehouseRow = CType(Me.dsMain.ViwAccWarehouse.DefaultView.Item(Me.grdMain.CurrentRowIndex).Row, dsReports2.ViwAccWarehouseRow)
            With CurRow
                ' A row carrying error text shows that text in the message panel, and the panel is
                ' hidden otherwise.
                If CurRow IsNot Nothing AndAlso Not .IsErrorTextNull Then
                    pnlMsg.Visible = True
                    lblMsg.Text = .ErrorText
                Else
                    pnlMsg.Visible = False
                End If

                ' These sums are cumulative, from the top of the view down to and including the
                ' current row.
                Dim OutSum As Decimal = 0, _
                    InSum As Decimal = 0
                Dim Number As Long = 0
                Dim TotalOutSum As Decimal = 0, _
                    TotalInSum As Decimal = 0

                ' The loop runs in view order and stops at the current row, so Number ends as the
                ' 1-based position of the current row.
                For Each row As DataRowView In Me.dsMain.ViwAccWarehouse.DefaultView
                    Number += 1
                    Dim myRow As dsReports2.ViwAccWarehouseRow = row.Row
                    ' A row adds its price to the in side when RequestIn is nonzero and to the out
                    ' side when RequestOut is nonzero, so a row with both adds its price to both.
                    ' Example: rows (in 10, price 100) and (out 4, price 40), with the second row
                    ' current, give InSum 10, OutSum 4, TotalInSum 100 and TotalOutSum 40.
                    If myRow.RequestIn <> 0 Then
                        InSum += myRow.RequestIn
                        TotalInSum += myRow.TotalPrice
                    End If
                    If myRow.RequestOut <> 0 Then
                        OutSum += myRow.RequestOut
                        TotalOutSum += myRow.TotalPrice
                    End If
                    If myRow Is CurRow Then Exit For
                Next

                ' LastNumber keeps the deepest position reached so far. It is reset by the Sorted
                ' handler.
                If Number > Me.LastNumber Then Me.LastNumber = Number

                lblRequestInSum.Value = InSum
                lblRequestOutSum.Value = OutSum

                lblRialRequestInSum.Value = TotalInSum
                lblRialRequestOutSum.Value = TotalOutSum

                ' Only the larger side shows a remainder. With the example above, the in remainder
                ' is 6 and the out remainder 0. Equal sums fall to the else branch and both show
                ' 0.
                If InSum > OutSum Then
                    lblRequestInRem.Value = InSum - OutSum
                    lblRequestOutRem.Value = 0
                Else
                    lblRequestInRem.Value = 0
                    lblRequestOutRem.Value = OutSum - InSum
                End If

                ' The price remainder is picked the same way, so the example shows an in remainder
                ' of 60.
                If TotalInSum > TotalOutSum Then
                    lblRialRequestInRem.Value = TotalInSum - TotalOutSum
                    lblRialRequestOutRem.Value = 0
                Else
                    lblRialRequestInRem.Value = 0
                    lblRialRequestOutRem.Value = TotalOutSum - TotalInSum
                End If
            End With
        End If
    End Sub

    Private Sub grdMain_Sorted(ByVal sender As Object, ByVal e As EventArgs) _
        Handles grdMain.Sorted
        ' After a sort, any ForeColor set on rows is cleared through a DataTable.Select filter on
        ' the non-null column.
        For Each row As dsReports2.ViwAccWarehouseRow In Me.dsMain.ViwAccWarehouse.Select("not ForeColor is null")
            row.SetForeColorNull()
        Next

        ' The loop below is inclusive, so capping at Count - 1 keeps the index inside the
        ' view. With an empty view the bound is -1 and the loop does not run.
        LastNumber = Math.Min(Me.grdMain.DisplayedRowCount(False), Me.dsMain.ViwAccWarehouse.DefaultView.Count - 1)

        Dim OutSum As Long = 0, _
            InSum As Long = 0

        For i As Integer = 0 To LastNumber
            With CType(Me.dsMain.ViwAccWarehouse.DefaultView.Item(i).Row, dsReports2.ViwAccWarehouseRow)
                InSum += .RequestIn
                OutSum += .RequestOut
            End With
        Next
    End Sub


    ''' <summary>
    ''' Maintains the sums shown for the rows ticked in the Selected column. With no event data it
    ''' recomputes from scratch; with event data it adjusts the totals by the one row that changed.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As Object, _
                                    ByVal e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        ' A Nothing argument means a full recount: all four sums are zeroed and rebuilt from every
        ' table row whose Selected column is true.
        If e Is Nothing Then
            lblSelRequestInSum.Value = 0
            lblSelRequestOutSum.Value = 0
            lblSelRialRequestInSum.Value = 0
            lblSelRialRequestOutSum.Value = 0
            For Each row As dsReports2.ViwAccWarehouseRow In Me.dsMain.ViwAccWarehouse.Select("Selected")
                lblSelRequestInSum.Value += row.RequestIn
                lblSelRequestOutSum.Value += row.RequestOut

                ' A row's price goes to the out side only when RequestOut is positive. Any other
                ' row, including a zero-quantity row, counts on the in side.
                If row.RequestOut > 0 Then
                    lblSelRialRequestOutSum.Value += row.TotalPrice
                Else
                    lblSelRialRequestInSum.Value += row.TotalPrice
                End If
            Next
        Else
            With CType(e.Row, dsReports2.ViwAccWarehouseRow)
                ' When Action is true the row's values are subtracted from the running selection
                ' sums, otherwise they are added. Both branches use the same in/out price rule as
                ' the full recount.
                If e.Action Then
                    lblSelRequestInSum.Value -= .RequestIn
                    lblSelRequestOutSum.Value -= .RequestOut

                    If .RequestOut > 0 Then
                        lblSelRialRequestOutSum.Value -= .TotalPrice
                    Else
                        lblSelRialRequestInSum.Value -= .TotalPrice
                    End If
                Else
                    lblSelRequestInSum.Value += .RequestIn
                    lblSelRequestOutSum.Value += .RequestOut

                    If .RequestOut > 0 Then
                        lblSelRialRequestOutSum.Value += .TotalPrice
                    Else
                        lblSelRialRequestInSum.Value += .TotalPrice
                    End If
                End If
            End With
        End If

        ' The quantity comparison chooses the branch for both the quantity and the price
        ' remainders. The price remainder is a plain difference of the price sums under that
        ' choice and can come out negative.
        If lblSelRequestInSum.Value > lblSelRequestOutSum.Value Then
            lblSelRequestInRem.Value = lblSelRequestInSum.Value - lblSelRequestOutSum.Value
            lblSelRequestOutRem.Value = 0

            lblSelRialRequestInRem.Value = lblSelRialRequestInSum.Value - lblSelRialRequestOutSum.Value
            lblSelRialRequestOutRem.Value = 0
        Else
            lblSelRequestInRem.Value = 0
            lblSelRequestOutRem.Value = lblSelRequestOutSum.Value - lblSelRequestInSum.Value

            lblSelRialRequestInRem.Value = 0
            lblSelRialRequestOutRem.Value = lblSelRialRequestOutSum.Value - lblSelRialRequestInSum.Value
        End If

        lblSelCount.Value = grdMain.SelectedCount
        ' The selection panel is shown only while the selected in and out quantities add up to
        ' something nonzero.
        pnlSelectionSum.Visible = lblSelRequestInSum.Value + lblSelRequestOutSum.Value <> 0
    End Sub

    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdMain.DoubleClick
        ' A double-click coming from the grid itself is hit-tested at the mouse position. Clicks
        ' outside a cell, or on the column bound to "selected" (compared in lower case), are
        ' ignored so that ticking a row does not open its document.
        If sender Is Me.grdMain Then
            Dim hitArea As DataGridView.HitTestInfo = Me.grdMain.HitTest(Me.grdMain.PointToClient(MousePosition).X, Me.grdMain.PointToClient(MousePosition).Y)

            If hitArea.Type <> DataGridViewHitTestType.Cell OrElse Me.grdMain.Columns(hitArea.ColumnIndex).DataPropertyName.ToLower = "selected" Then
                Exit Sub
            End If
        End If

        Me.btnShowDoc_Click(sender, e)
    End Sub


    ''' <param name="ParentForm">پارامتر اضافی برای افزودن' بابت فورم والد
    ''' می باشد</param>
    Public Overloads Sub Show(ByVal ParentForm As WarehousePanel)
        ' The parent must be stored before the base Show, because the Load handler reads it.
        Me._WarehouseForm = ParentForm

        MyBase.Show()
    End Sub

    Public Overloads Function ShowDialog(ByVal ParentForm As WarehousePanel) As DialogResult
        ' Stored first for the same reason as in Show, since Load runs while ShowDialog is opening
        ' the form.
        Me._WarehouseForm = ParentForm
        Return MyBase.ShowDialog
    End Function

    Private Sub WarehouseShow_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        grdMain.Focus()
    End Sub

    Private Sub Warehouse_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' The edit right is tested as a bit mask against the user's warehouse access. The
            ' group change button is hidden, not just disabled, without it.
            Me.Cursor = Cursors.WaitCursor
            ' FinancialAccess.Price is a Long, so the And test is done in 64 bits. A nonzero result
            ' shows the group change button.
            Dim UserHasEditRight As Boolean = (CurUser.Access.Warehouse And FinancialAccess.Price) > 0

            btnGroupChange.Visibility = IIf(UserHasEditRight, Telerik.WinControls.ElementVisibility.Visible, Telerik.WinControls.ElementVisibility.Hidden)

            ' A single number format built from the configured warehouse decimals is applied to
            ' all the price and quantity columns below.
            Dim Format As String = NumberFormat(AppConfig.Warehouse.Decimals)

            dgcPrice.DefaultCellStyle.Format = Format
            dgcTotalPrice.DefaultCellStyle.Format = Format
            dgcIn.DefaultCellStyle.Format = Format
            dgcOut.DefaultCellStyle.Format = Format
            dgcRem.DefaultCellStyle.Format = Format
            dgcFactorFee.DefaultCellStyle.Format = Format
            dgcFactorProfit.DefaultCellStyle.Format = Format

            pnlUp.BackColor = AccToolsSettings.ReportBackColor
            pnlDown.BackColor = AccToolsSettings.ReportBackColor

            lblSortOn.ForeColor = AccToolsSettings.ReportBackColor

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

            ' The grid is unbound while the data is filled and the running remainders are written
            ' into the rows. It is bound again further down, once every value is in place.
            Me.grdMain.DataSource = Nothing

            Me._WarehouseForm.PrepareData(Me.dsMain)

            lblCoName.Text = AppConfig.Company.Title

            ' CInt throws if the label text is not numeric, and an index outside the combo's items
            ' is rejected by the control.
            cbSortOn.SelectedIndex = CInt(lblSortOn.Text)

            With Me._WarehouseForm
                ' With the second unit chosen, the in, out and remainder columns bind to the
                ' fields ending in 2. The totals computed below still add up the first-unit
                ' RequestIn and RequestOut.
                If .cbUseUnit2.Checked Then
                    Me.dgcIn.DataPropertyName = "RequestIn2"
                    Me.dgcOut.DataPropertyName = "RequestOut2"
                    Me.dgcRem.DataPropertyName = "RequestRem2"
                Else
                    Me.dgcIn.DataPropertyName = "RequestIn"
                    Me.dgcOut.DataPropertyName = "RequestOut"
                    Me.dgcRem.DataPropertyName = "RequestRem"
                End If

                ' The other title column is given width only under this document generation
                ' setting; otherwise it is narrowed to its minimum.
                If AppConfig.Warehouse.DocGeneration = WarehouseDocGenerationTypes.Detailed Then
                    dgcOtherTitle.Width = 110
                Else
                    dgcOtherTitle.Width = dgcOtherTitle.MinimumWidth
                End If

                ' In count-only mode the price columns are hidden and narrowed to their minimum width.
                If .cbCountOnly.Checked Then
                    dgcTotalPrice.Width = dgcTotalPrice.MinimumWidth
                    dgcPrice.Width = dgcPrice.MinimumWidth
                    dgcTotalPrice.Visible = False
                    dgcPrice.Visible = False
                Else
                    dgcTotalPrice.Width = 135
                    dgcPrice.Width = 101
                    dgcTotalPrice.Visible = True
                    dgcPrice.Visible = True
                End If

                ' The from/to captions and their values come from whichever range option is
                ' checked on the parent: the date range (formatted by the company's date
                ' settings), the number range, or otherwise the document range.
                If .rbByDate.Checked Then
                    lblFrom.Text = "از تاریخ: "
                    lblTo.Text = "تا تاریخ: "
                    lblFromValue.Text = .txtDateFrom.DateValue.Value(AppConfig.Company.TarikhShamsi, , Not AppConfig.Company.TarikhBaGharn)
                    lblToValue.Text = .txtDateTo.DateValue.Value(AppConfig.Company.TarikhShamsi, , Not AppConfig.Company.TarikhBaGharn)
                ElseIf .rbByNum.Checked Then
                    lblFrom.Text = "از شماره:"
                    lblTo.Text = "تا شماره:"
                    lblFromValue.Text = .txtNumFrom.Value
                    lblToValue.Text = .txtNumTo.Value
                Else
                    lblFrom.Text = "از سند:"
                    lblTo.Text = "تا سند:"
                    lblFromValue.Text = .txtDocFrom.Value
                    lblToValue.Text = .txtDocTo.Value
                End If

                ' With no account selected, the account caption shows a fixed "all" text and the
                ' code is left empty. A selected person adds its title to the account caption.
                If .acAccount.SelectedRow IsNot Nothing Then
                    With CType(.acAccount.SelectedRow, dsAccounts.AccListRow)
                        lblAccount.Text = .Title
                        lblCode.Text = .Code
                    End With
                Else
                    lblAccount.Text = "همه"
                    lblCode.Text = ""
                End If

                If .acPerson.SelectedRow IsNot Nothing Then
                    lblAccount.Text += " برای " & CType(.acPerson.SelectedRow, dsAccounts.AccListRow).Title
                End If

                ' The total item count is the table's row count, while the loop below walks the
                ' DefaultView.
                lblTotalItem.Value = Me.dsMain.ViwAccWarehouse.Count
                lblRequestInItem.Value = 0
                lblRequestOutItem.Value = 0
                lblRequestInSum.Value = 0
                lblRequestOutSum.Value = 0
                lblRialRequestOutSum.Value = 0
                lblRialRequestInSum.Value = 0

                Dim NegativeValueCount As Integer = 0
                Dim RequestRem As Decimal = 0
                Dim RequestRem2 As Decimal = 0

                ' The loop runs in view order. Each row is counted as an out item when RequestOut
                ' is nonzero and as an in item otherwise, and its price is added to that same
                ' side.
                For Each row As DataRowView In Me.dsMain.ViwAccWarehouse.DefaultView
                    Dim myRow As dsReports2.ViwAccWarehouseRow = row.Row

                    If myRow.RequestOut <> 0 Then
                        lblRequestOutItem.Value += 1
                        lblRialRequestOutSum.Value += myRow.TotalPrice
                    Else
                        lblRequestInItem.Value += 1
                        lblRialRequestInSum.Value += myRow.TotalPrice
                    End If

                    lblRequestInSum.Value += myRow.RequestIn
                    lblRequestOutSum.Value += myRow.RequestOut

                    ' The running remainder is written into each row in view order, so it depends
                    ' on the sort at load time. Example: in 5, out 3, out 4 gives remainders 5, 2
                    ' and -2.
                    RequestRem += myRow.RequestIn - myRow.RequestOut
                    RequestRem2 += myRow.RequestIn2 - myRow.RequestOut2

                    myRow.RequestRem = RequestRem
                    myRow.RequestRem2 = RequestRem2

                    ' Negative running remainders are colored red and counted only when an account
                    ' is selected and no person is selected.
                    If .acPerson.SelectedRow Is Nothing AndAlso .acAccount.SelectedRow IsNot Nothing AndAlso myRow.RequestRem < 0 Then
                        myRow.BackColor = AccToolsSettings.ListSelectionColorRed.ToArgb
                        NegativeValueCount += 1
                    End If
                Next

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

                ' A single warning is shown if the running stock went below zero at any row, even
                ' when the final remainder is not negative.
                If NegativeValueCount > 0 Then
                    AzMsgBox.Show("<B><RED>با توجه به منفی شدن موجودی این کالا، ممکن است فی محاسبه شده برای حواله‌ها صحبح نباشند.</RED></B>" & ControlChars.Cr & ControlChars.Cr & "تذکر: ممکن است موجودی نهایی منفی نباشد، ولی در مراحلی منفی شده باشد که این موضوع هم منجر به ایجاد مشکل می‌شود.", "توجه")
                End If

            End With

            ' Each row's warehouse name is looked up from its WarehouseNo through
            ' Warehouse.WareNames.
            For Each row As dsReports2.ViwAccWarehouseRow In dsMain.ViwAccWarehouse
                row.WarehouseName = Warehouse.WareNames(row.WarehouseNo)
            Next

            ' Binding to DefaultView keeps the grid's row order the same as the order the sums and
            ' event handlers index by.
            Me.grdMain.DataSource = Me.dsMain.ViwAccWarehouse.DefaultView

            grdMain.Focus()

            Dim AutoResize As Boolean = AccToolsSettings.AutoResizeLists

            Me.Cursor = Cursors.Default

            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, _
                                               ByVal e As KeyEventArgs) _
        Handles grdMain.EnterPressed
        ' Pressing Enter in the grid opens the current row's document, the same as the button.
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As EventArgs) _
            Handles btnShowDoc.Click
        If Me.dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso Me.grdMain.CurrentRowIndex >= 0 Then
            With CType(Me.dsMain.ViwAccWarehouse.DefaultView.Item(Me.grdMain.CurrentRowIndex).Row, dsReports2.ViwAccWarehouseRow)
                ' A row with a positive WarehouseID raises ShowDocument with code 0 and that ID.
                ' Any other row uses code 1 with its DocItemID.
                If .WarehouseID > 0 Then
                    RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(0, .WarehouseID))
                Else
                    RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(1, .DocItemID))
                End If
            End With

            Me.Refresh()
        End If
    End Sub
End Class
