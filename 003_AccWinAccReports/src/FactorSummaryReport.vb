Imports AccWin.AccTools
Imports FenletorLib
Imports AccWinData

''' <summary>
''' The summary of the invoice report: one row per group the FactorPanel chose (goods, person,
''' person and goods, or per invoice), with counts, quantities and sums, their totals, the
''' invoice of a row (ShowForm) and the print through FactorSummaryReportPrint.
''' </summary>
Public Class FactorSummaryReport
    ''' <summary>
    ''' Set only by Show. ComputeSums, btnModify_Click and btnPrint_Click all read
    ''' ViwAccFactorSummary through it, so Show has to run before any of them.
    ''' </summary>
    Dim dsMain As dsFactor
    Dim _Type As AccTypes.FactorReportType
    Dim PanelForm As FactorPanel
    ''' <summary>
    ''' When True, Show prints and closes without displaying the form, and the print dialog's sort
    ''' group is disabled.
    ''' </summary>
    Dim PrintOnly As Boolean = False
    Public Event ShowForm As FactorList.ShowFactorHandler

    ''' <summary>
    ''' Shows the summary rows of ds.ViwAccFactorSummary for the panel's choices; PrintAndClose
    ''' goes straight to the print.
    ''' </summary>
    Public Overloads Sub Show(ByVal ds As dsFactor, ByVal type As AccTypes.FactorReportType, ByVal Panel As FactorPanel, ByVal PrintAndClose As Boolean)
        dsMain = ds
        _Type = type
        PanelForm = Panel
        PrintOnly = PrintAndClose
        ' The title is the panel caption with one phrase swapped for another, plus a suffix for
        ' the chosen grouping. The per-invoice choice gets no suffix.
        lblTitle.Text = Panel.Text.Replace("تهیه گزارش", "خلاصه گزارش")
        If Panel.rbGroupByOrder.Checked Then
            lblTitle.Text &= " (به تفکیک کالا)"
        ElseIf Panel.rbGroupByPerson.Checked Then
            lblTitle.Text &= " (به تفکیک شخص)"
        ElseIf Panel.rbGroupByPersonOrder.Checked Then
            lblTitle.Text &= " (به تفکیک شخص و کالا)"
        End If
        Me.Text = lblTitle.Text
        Dim dt As DataTable = dsMain.ViwAccFactorSummary
        ' Grouping by goods hides the person column and grouping by person hides the goods column.
        ' Any other choice shows both.
        dgcOrderTitle.Visible = Not Panel.rbGroupByPerson.Checked
        dgcPersonTitle.Visible = Not Panel.rbGroupByOrder.Checked
        ' Number and DatePer are shown only when the summary table carries those columns.
        dgcNumber.Visible = dt.Columns.Contains("Number")
        dgcDatePer.Visible = dt.Columns.Contains("DatePer")
        dgcValue2.Visible = Panel.cbUseUnit2.Checked
        grdMain.DataSource = dt.DefaultView
        ' The sums read the same DefaultView the grid is bound to, so they total exactly the rows
        ' the view lists.
        ComputeSums()
        If PrintOnly Then
            ' The handler never reads its arguments, so Nothing is passed. The form closes whether
            ' or not the print dialog was confirmed.
            btnPrint_Click(Nothing, Nothing)
            Me.Close()
        Else
            MyBase.Show()
        End If
    End Sub

    ''' <summary>The totals of the listed rows: invoices, quantity, price, discount, taxes, freight and the net.</summary>
    Private Sub ComputeSums()
        ' Each total starts at zero, so an empty view shows zeros everywhere.
        Dim Count As Decimal = 0, Request As Decimal = 0, Total As Decimal = 0, Discont As Decimal = 0, Avarez As Decimal = 0, Haml As Decimal = 0
        For Each Row As DataRowView In dsMain.ViwAccFactorSummary.DefaultView
            Count += ValueOf(Row, "FactorCount")
            Request += ValueOf(Row, "Request")
            Total += ValueOf(Row, "BaseTotalPrice")
            Discont += ValueOf(Row, "Discont")
            Avarez += ValueOf(Row, "Avarez")
            Haml += ValueOf(Row, "Haml")
        Next
        lblCount.Value = Count
        lblRequest.Value = Request
        lblTotalPrice.Value = Total
        lblDiscont.Value = Discont
        lblAvarez.Value = Avarez
        lblHaml.Value = Haml
        ' The net adds taxes and freight back after the discount. For example, 1000 total, 100
        ' discount, 50 taxes and 20 freight give 970.
        lblPaied.Value = Total - Discont + Avarez + Haml
    End Sub

    Private Shared Function ValueOf(ByVal Row As DataRowView, ByVal Column As String) As Decimal
        ' A missing column or a DBNull value counts as 0, so a grouping whose table lacks a column
        ' still totals.
        If Not Row.Row.Table.Columns.Contains(Column) OrElse IsDBNull(Row(Column)) Then Return 0
        Return CDec(Row(Column))
    End Function

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, grdMain.DoubleClick
        ' Leaves when the grid has no current row, such as an empty view.
        If grdMain.CurrentRow Is Nothing OrElse grdMain.CurrentRow.Index < 0 Then Exit Sub
        ' The grid's source is this DefaultView, so the current row index selects the matching
        ' view row.
        Dim Row As DataRowView = dsMain.ViwAccFactorSummary.DefaultView(grdMain.CurrentRow.Index)
        ' Rows without an invoice ID open nothing. This covers groupings whose table has no
        ' FactorID column and rows where it is null.
        If Not Row.Row.Table.Columns.Contains("FactorID") OrElse IsDBNull(Row("FactorID")) Then Exit Sub
        Dim Type As AccTypes.FactorType = AccTypes.FactorType.Sell
        ' Falls back to Sell when there is no Type column or its value is null.
        If Row.Row.Table.Columns.Contains("Type") AndAlso Not IsDBNull(Row("Type")) Then Type = CInt(Row("Type"))
        RaiseEvent ShowForm(Me, New FactorList.ShowFactorEvent(CLng(Row("FactorID")), Type))
    End Sub

    Private Sub grdMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnModify_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Asks the print options and prints the summary; grouped by person it prints the address
    ''' layout, otherwise the summary layout.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Opt As New PrinterOptions
        With Opt
            .rbA4Portrait.Enabled = True
            .rbA4Portrait.IsChecked = True
            .rbA4Landscape.Enabled = True
            .rbA3Portrait.Enabled = False
            .cbUseAlternate.Enabled = False
            .gbPrintRegion.Enabled = False
            .rbPrintAll.IsChecked = True
            ' The sort options are locked in print-only mode.
            .gbSortOn.Enabled = Not PrintOnly
            .rbSortAsDefault.IsChecked = True
            If .ShowDialog = DialogResult.OK Then
                Dim PP As New FactorSummaryReportPrint
                PP.MdiParent = Me.MdiParent
                ' The layout argument is 2 when grouped by person and 1 otherwise. Description,
                ' grouping and second-unit use are taken from the panel at print time.
                PP.ShowReport(lblTitle.Text, dsMain.ViwAccFactorSummary, Opt, _Type, PanelForm.txtDescription.Text, PanelForm,
                              IIf(PanelForm.rbGroupByPerson.Checked, 2, 1), PanelForm.cbUseUnit2.Checked)
            End If
        End With
    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcel.Click
        ' The export is titled with the same text as the form.
        grdMain.ExportExcel(lblTitle.Text, True, True)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub
End Class
