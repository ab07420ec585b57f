''' <summary>
''' Shows cash-register movements in a grid, filtered by the criteria on an attached POSCashPanel
''' or, when none is set, by the configured cash name. LoadReport builds a SQL filter, fills
''' dsoPOS.POSCash through POSData, fills each row's display-only columns, then binds the grid to
''' the table's DefaultView. SumUpto sets the total labels and row colours once over all rows after
''' loading, and again up to the current row whenever the grid's current cell changes. PanelForm
''' must be set before Load for its filters to apply.
''' </summary>
Public Class POSCashShow
    Public Property PanelForm As POSCashPanel
        Get
            Return _PanelForm
        End Get
        Set(value As POSCashPanel)
            _PanelForm = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field; when Nothing, LoadReport filters only by My.Settings.CashName.
    ''' </summary>
    Dim _PanelForm As POSCashPanel

    Private Sub LoadReport()
        Using _POSData As New POSData
            ' The grid is unbound before the refill and rebound at the end, so it does not track
            ' the table while rows are loaded and their computed columns are written.
            grdMain.DataSource = Nothing
            grdMain.DataMember = ""
            ' The "1=1" base lets each optional condition be appended with " AND " whether or not
            ' an earlier one was added; with no criteria every row matches.
            Dim Filter As String = "1=1"
            If _PanelForm IsNot Nothing Then
                If _PanelForm.rbByDate.Checked Then
                    ' Dates are formatted yyyy/MM/dd with the invariant culture to match SQL
                    ' Server style 111 in Convert, so the text parses the same under any UI
                    ' culture; both bounds are inclusive.
                    Filter &= " AND CashDate >=  Convert(datetime,'" & _
                                        _PanelForm.txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & _
                                        "', 111) AND CashDate <= Convert(datetime,'" & _
                                        _PanelForm.txtDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & _
                                        "', 111)"
                End If
                ' Single quotes are doubled so a name containing an apostrophe stays inside the
                ' N'' Unicode literal.
                If _PanelForm.cbCashNames.Text.Trim().Length > 0 Then Filter &= " AND CashName = N'" & _PanelForm.cbCashNames.Text.Trim.Replace("'", "''") & "'"
            Else
                ' This replaces the "1=1" base rather than appending to it.
                Filter = " CashName = N'" & Replace(My.Settings.CashName, "'", "''") & "'"
            End If
            _POSData.FillCash(dsoPOS, Filter)
            ' One PersianDate instance is reused for every row.
            Dim MyDate As New FenletorLib.PersianDate
            For Each Row As dsPOS.POSCashRow In dsoPOS.POSCash
                MyDate.GeorgianValue = Row.UpdateDate
                Row.PerUpdateDate = MyDate.GetDateTime(True, False)
                Row.ActionName = POSCash.ActionName(Row.Action)
                ' With no updater recorded (null or 0), the name comes from the inserter; a
                ' non-positive inserter gets placeholder text.
                If Row.IsUpdaterNull OrElse Row.Updater = 0 Then
                    If Row.Inserter <= 0 Then
                        Row.UpdaterName = "«نامشخص»"
                    Else
                        Row.UpdaterName = AccWin.AccTools.Security.GetUserName(Row.Inserter)
                    End If
                Else
                    Row.UpdaterName = AccWin.AccTools.Security.GetUserName(Row.Updater)
                End If
            Next
            ' Totals over all rows, so the labels start with the full result.
            SumUpto(Nothing)
            grdMain.DataSource = dsoPOS.POSCash.DefaultView
        End Using
    End Sub
    ''' <summary>
    ''' Walks the rows in the order of POSCash.DefaultView, the same view the grid is bound to, so
    ''' totals follow the displayed order. Rows are added up to and including EndRow; Nothing adds
    ''' every row. The remainder is PayCash − CashOut − CashMissed + CashAdd; for example 500 − 100 − 50 + 20 =
    ''' 370.
    ''' </summary>
    Private Sub SumUpto(EndRow As dsPOS.POSCashRow)
        Dim PayCashSum, CashOutSum, CashMissedSum, CashAddSum, PayCreditSum, PayPOSSum As Decimal
        PayCashSum = 0 : CashOutSum = 0 : CashMissedSum = 0 : CashAddSum = 0 : PayCreditSum = 0 : PayPOSSum = 0
        For Each RowView As DataRowView In dsoPOS.POSCash.DefaultView
            Dim CashRow As dsPOS.POSCashRow = CType(RowView.Row, dsPOS.POSCashRow)
            Select Case CashRow.Action
                Case POS.POSCash.CashTypes.PayCash
                    PayCashSum += CashRow.Value
                Case POS.POSCash.CashTypes.CashOut
                    CashOutSum += CashRow.Value
                Case POS.POSCash.CashTypes.CashMissed
                    CashMissedSum += CashRow.Value
                Case POS.POSCash.CashTypes.CashAdd
                    CashAddSum += CashRow.Value
                Case POS.POSCash.CashTypes.PayCredit
                    PayCreditSum += CashRow.Value
                Case POS.POSCash.CashTypes.PayPOS
                    PayPOSSum += CashRow.Value
            End Select
            ' The colour reflects the running remainder after this row: red below zero, green at
            ' exactly zero, default otherwise. PayCredit and PayPOS rows do not change it.
            If PayCashSum - CashOutSum - CashMissedSum + CashAddSum < 0 Then
                CashRow.ForeColor = Drawing.Color.Red.ToArgb()
            ElseIf PayCashSum - CashOutSum - CashMissedSum + CashAddSum = 0 Then
                CashRow.ForeColor = Drawing.Color.Green.ToArgb()
            Else
                CashRow.SetForeColorNull()
            End If
            CashRow.SetBackColorNull()
            ' Comparison is by reference, so a row not in this view means every row is added.
            If CashRow Is EndRow Then Exit For
        Next
        lblPayPOS.Value = PayPOSSum
        lblRemainder.Value = PayCashSum - CashOutSum - CashMissedSum + CashAddSum
        ' For example, PayPOS 200 plus remainder 370 gives 570; credit payments are summed but not
        ' shown.
        lblTotal.Value = lblPayPOS.Value + lblRemainder.Value
    End Sub

    Private Sub POSCashShow_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadReport()
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub grdMain_CurrentCellChanged(sender As Object, e As EventArgs) Handles grdMain.CurrentCellChanged
        ' Only rows backed by a DataRowView are summed; other bound items are skipped.
        If grdMain.CurrentRow IsNot Nothing AndAlso grdMain.CurrentRow.DataBoundItem.GetType.Equals(GetType(DataRowView)) Then
            Dim CashRow As dsPOS.POSCashRow = CType(CType(grdMain.CurrentRow.DataBoundItem, DataRowView).Row, dsPOS.POSCashRow)
            ' The counter shows the 1-based position followed by the row count.
            lblCounter.Text = CStr(grdMain.CurrentRowIndex + 1) & " از " & grdMain.Rows.Count
            SumUpto(CashRow)
        End If
    End Sub

    Private Sub POSCashShow_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs after Shown because displayed cells can be measured only once the form is visible.
        grdMain.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub

    Private Sub grdMain_EnterPressed(sender As Object, e As KeyEventArgs) Handles grdMain.EnterPressed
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
        Using printForm As New POSPrintCashList
            printForm.Owner = Me
            ' The whole table is passed, along with whether Shift is held at the moment of the
            ' click.
            printForm.ShowDialog(dsoPOS.POSCash, False, My.Computer.Keyboard.ShiftKeyDown)
            printForm.Dispose()
        End Using
    End Sub
End Class
