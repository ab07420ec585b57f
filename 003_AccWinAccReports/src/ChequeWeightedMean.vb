' Computes and displays the weighted mean due date of a set of cheques. Rows arrive through either
' Show overload, which also resets the base date to today and runs Recompute. Recompute sets each
' row's day distance and weighted value against the base date, then keeps moving the base date
' until the mean distance is within half a day of zero. The grid, the labels and the error text
' all share the dsMain AccChequeWeightedMean table and its DefaultView. Row validation re-parses
' edited dates so that ChequeDate, ChequeDatePer and DayToBase stay consistent until the next
' Recompute.
Imports AccWinData
Imports AccWin.AccTools
Imports FenletorLib
Imports AccWinData.dsReports
Public Class ChequeWeightedMean
    Inherits BaseForm
    ''' <summary>
    ''' Counts Timer1 ticks since lblError last changed text; the Tick handler uses it to blink the
    ''' label for five ticks.
    ''' </summary>
    Private TimerCount As Integer

    Private Sub grdMain_CurrentCellChanged(sender As Object, e As EventArgs) Handles grdMain.CurrentCellChanged
        ' Runs only once the view has rows and the grid has a current row, so the index lookup
        ' below has something to point at.
        If Not DesignMode AndAlso dsMain.AccChequeWeightedMean.DefaultView.Count > 0 AndAlso grdMain.CurrentRow IsNot Nothing Then
            Dim CurrentRow As AccChequeWeightedMeanRow = CType(dsMain.AccChequeWeightedMean.DefaultView(grdMain.CurrentRowIndex).Row, AccChequeWeightedMeanRow)
            ' Running total in view (sort) order from the first row down to and including the
            ' current row; rows with a null ChequeValue add nothing.
            Dim ValueSum As Int64 = 0
            For Each RV As DataRowView In dsMain.AccChequeWeightedMean.DefaultView
                Dim R As AccChequeWeightedMeanRow = CType(RV.Row, AccChequeWeightedMeanRow)
                If Not R.IsNull("ChequeValue") Then
                    ValueSum += R.ChequeValue
                End If
                ' Compares by reference against the current row's DataRow, so the sum stops
                ' exactly at that row even when values repeat.
                If R Is CurrentRow Then Exit For
            Next
            lblValueSum.Value = ValueSum
        End If
    End Sub
    ''' <summary>
    ''' Exposes the base date as a Gregorian value; the setter expects a string that converts with
    ''' CType to Date.
    ''' </summary>
    Public Property WeightedDate() As String
        Get
            Return txtBaseDate.GeorgianValue
        End Get
        Set(ByVal Value As String)
            txtBaseDate.GeorgianValue = CType(Value, Date)
        End Set
    End Property


    ''' <summary>
    ''' Replaces the table contents with a merge of dt (nothing is added when dt is Nothing), resets
    ''' the base date to today and recomputes before showing the form.
    ''' </summary>
    Public Overloads Sub Show(ByRef dt As AccChequeWeightedMeanDataTable)
        Me.Cursor = Cursors.WaitCursor
        dsMain.AccChequeWeightedMean.Clear()
        If dt IsNot Nothing Then dsMain.Merge(dt)
        txtBaseDate.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
        txtBaseDate.DateValue = New PersianDate(Now.Date)
        Recompute()
        MyBase.Show()
    End Sub


    ''' <summary>
    ''' Builds rows from the cheque report, taking every row when UseSelected is False and only
    ''' Selected rows otherwise. Each row starts with DayToBase and WeightedValue measured against
    ''' today, and Recompute then overwrites them.
    ''' </summary>
    Public Overloads Sub Show(ByRef ds As AccWinData.dsReports, UseSelected As Boolean)
        Me.Cursor = Cursors.WaitCursor
        dsMain.AccChequeWeightedMean.Clear()
        txtBuyer.Text = ""
        txtBaseDate.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
        txtBaseDate.DateValue = New PersianDate(Now.Date)
        Dim dDiff As Integer
        For Each r As AccChequeReportRow In ds.AccChequeReport
            ' Keeps the UI responsive while copying large reports.
            Application.DoEvents()
            If Not UseSelected OrElse r.Selected Then
                dDiff = DateDiff(DateInterval.Day, r.ChequeDate.Date, Now.Date)
                ' The two zeros and False fill the columns in their declared positions; dDiff *
                ' ChequeValue is the initial weighted value.
                With dsMain.AccChequeWeightedMean.AddAccChequeWeightedMeanRow(r.ChequeNo, r.ChequeDate, r.ChequeValue, r.ItemDescription, False, r.ChequeDatePer, 0, 0, dDiff, dDiff * r.ChequeValue)
                    .SetForeColorNull()
                    .SetBackColorNull()
                End With
            End If
        Next
        txtBaseDate.DateValue = New PersianDate(Now.Date)
        Recompute()
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Converges on the weighted mean date by recursion. For example, 100 due 10 days before the
    ''' base and 300 due 2 days after give 1000 - 600 = 400, and 400 / 400 = 1.00. Since 1.00 &gt;
    ''' 0.5, AddDay(-1) runs, and with a base one day earlier the distances become 9 and -3, so 900
    ''' - 900 = 0 and the recursion stops.
    ''' </summary>
    Private Sub Recompute()
        Me.Cursor = Cursors.WaitCursor
        If txtBaseDate.IsShamsi Then
            ' The Shamsi mask puts the year first, the Gregorian mask puts it last.
            txtBaseDate.Mask = "0000/00/00"
        Else
            txtBaseDate.Mask = "00/00/0000"
        End If
        lblTotalItem.Value = dsMain.AccChequeWeightedMean.Count
        ' Always False here, so every row with a value counts and lblResult gets the transparent
        ' background.
        Dim SelectedOnly As Boolean = False
        Dim ValueSum As Decimal = 0
        Dim WeightedSum As Decimal = 0
        ' The grid is detached while DayToBase changes on every row and is bound back to the
        ' DefaultView after the loop.
        grdMain.DataSource = Nothing
        ' DoEvents inside this loop can let other form events run while the grid is unbound.
        For Each r As AccChequeWeightedMeanRow In dsMain.AccChequeWeightedMean
            Application.DoEvents()
            ' Positive when the cheque falls before the base date, negative when it falls after.
            r.DayToBase = DateDiff(DateInterval.Day, r.ChequeDate.Date, txtBaseDate.DateValue.GeorgianValue.Date)
            If Not r.IsChequeValueNull Then r.WeightedValue = r.DayToBase * r.ChequeValue

            If Not SelectedOnly OrElse r.Selected Then
                If Not r.IsChequeValueNull Then
                    ValueSum += r.ChequeValue
                    WeightedSum += r.WeightedValue
                End If
            End If
        Next
        grdMain.DataSource = dsMain.AccChequeWeightedMean.DefaultView
        lblTotalSum.Value = ValueSum
        ' With a zero or negative total no mean is shown, and the empty text also stops the
        ' recursion below.
        If ValueSum > 0 Then
            lblResult.Text = CStr(System.Math.Round(WeightedSum / ValueSum, 2))
            ' The tooltip carries the same mean to 10 decimal places.
            ToolTip1.SetToolTip(lblResult, CStr(System.Math.Round(WeightedSum / ValueSum, 10)))
            If CDbl(lblResult.Text) < 0 Then
                lblResult.ForeColor = AccToolsSettings.ListSelectionColor4
            Else
                lblResult.ForeColor = AccToolsSettings.ListSelectionColor3
            End If
        Else
            lblResult.Text = ""
        End If
        If SelectedOnly Then
            lblResult.BackColor = AccToolsSettings.ListSelectionBackColor
        Else
            lblResult.BackColor = Color.Transparent
        End If
        ' A mean of exactly 0.5 or less ends the loop. Larger values shift the base by the negated
        ' rounded mean, and Decimal rounding is to even, so 1.5 becomes 2 and 2.5 becomes 2.
        If IsNumeric(lblResult.Text) AndAlso CDbl(System.Math.Abs(System.Math.Round(Decimal.Parse(lblResult.Text), 2))) > 0.5 Then
            txtBaseDate.AddDay(CInt(-System.Math.Round(Decimal.Parse(lblResult.Text))))
            Recompute()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Recompute()
    End Sub

    ''' <summary>
    ''' Applies number formats, the calendar-dependent date column and report colours. It also sums
    ''' the rows loaded so far, sets the default sort and starts the blink timer.
    ''' </summary>
    Private Sub Cheque_Load(sender As Object, e As EventArgs) Handles Me.Load
        If DesignMode Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        txtBaseDate.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi

        Dim NumberFormat As String = Common.NumberFormat
        WeightedValueDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumberFormat
        ChequeValueDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumberFormat
        DayToBaseDataGridViewTextBoxColumn.DefaultCellStyle.Format = NumberFormat

        ' In Shamsi mode the grid shows the text column ChequeDatePer; otherwise it binds straight
        ' to the ChequeDate value.
        If SharedData.AppConfig.Company.TarikhShamsi Then
            ChequeDatePerDataGridViewTextBoxColumn.DataPropertyName = "ChequeDatePer"
        Else
            ChequeDatePerDataGridViewTextBoxColumn.DataPropertyName = "ChequeDate"
        End If

        pnlUp.BackColor = AccToolsSettings.ReportBackColor
        pnlDown.BackColor = AccToolsSettings.ReportBackColor
        Label1.BackColor = AccToolsSettings.ReportBackColor
        Label.BackColor = AccToolsSettings.ReportBackColor
        Label3.BackColor = AccToolsSettings.ReportBackColor
        Label4.BackColor = AccToolsSettings.ReportBackColor
        Label5.BackColor = AccToolsSettings.ReportBackColor
        Label6.BackColor = AccToolsSettings.ReportBackColor
        Label7.BackColor = AccToolsSettings.ReportBackColor
        Label10.BackColor = AccToolsSettings.ReportBackColor
        Label14.BackColor = AccToolsSettings.ReportBackColor
        Label15.BackColor = AccToolsSettings.ReportBackColor
        lblFrom.BackColor = AccToolsSettings.ReportBackColor
        lblResult.BackColor = AccToolsSettings.ReportBackColor
        lblTitle.BackColor = AccToolsSettings.ReportBackColor
        lblTotalItem.BackColor = AccToolsSettings.ReportBackColor
        lblTotalSum.BackColor = AccToolsSettings.ReportBackColor
        lblValueSum.BackColor = AccToolsSettings.ReportBackColor
        txtBaseDate.BackColor = AccToolsSettings.ReportBackColor

        Label1.ForeColor = AccToolsSettings.ReportLabel
        Label.ForeColor = AccToolsSettings.ReportLabel
        Label3.ForeColor = AccToolsSettings.ReportLabel
        Label4.ForeColor = AccToolsSettings.ReportLabel
        Label5.ForeColor = AccToolsSettings.ReportLabel
        Label6.ForeColor = AccToolsSettings.ReportLabel
        Label7.ForeColor = AccToolsSettings.ReportLabel
        Label10.ForeColor = AccToolsSettings.ReportLabel
        Label14.ForeColor = AccToolsSettings.ReportLabel
        Label15.ForeColor = AccToolsSettings.ReportLabel
        lblFrom.ForeColor = AccToolsSettings.ReportLabel
        lblTitle.ForeColor = AccToolsSettings.ReportValue
        lblTotalItem.ForeColor = AccToolsSettings.ReportValue
        lblTotalSum.ForeColor = AccToolsSettings.ReportValue
        lblValueSum.ForeColor = AccToolsSettings.ReportValue
        txtBaseDate.ForeColor = AccToolsSettings.ReportValue

        lblTotalItem.Value = dsMain.AccChequeWeightedMean.Count
        Dim ValueSum As Decimal = 0
        For Each r As AccChequeWeightedMeanRow In dsMain.AccChequeWeightedMean
            ValueSum += r.ChequeValue
        Next
        lblTotalSum.Value = ValueSum
        lblValueSum.Value = 0

        ' Matches the default sort that printing restores when the user picks the default order.
        dsMain.AccChequeWeightedMean.DefaultView.Sort = "ChequeDate, ChequeNo"
        grdMain.Focus()

        lblError.Text = ""

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the printer options with A4 portrait forced and print-all checked. After OK it
    ''' recomputes so the printed rows hold current values, then passes the table, buyer text and
    ''' formatted base date to the print form.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim OP As New PrinterOptions()
        With OP
            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .rbA3Portrait.Enabled = False
            .rbA4Landscape.Enabled = False
            .rbA4Portrait.Enabled = True
            .rbA4Portrait.IsChecked = True
            .gbPrintRegion.Enabled = True
            .gbSortOn.Enabled = True
            .rbPrintAll.IsChecked = True
            .gbPrintRegion.Enabled = False
        End With
        If OP.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Recompute()
            Dim cwmp = New ChequeWeightedMeanPrint
            If OP.rbSortAsDefault.IsChecked Then
                dsMain.AccChequeWeightedMean.DefaultView.Sort = "ChequeDate, ChequeNo"
            End If
            cwmp.ShowReport(dsMain.AccChequeWeightedMean, txtBuyer.Text, txtBaseDate.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn), OP, Me.MdiParent)
        End If
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        ' Closes only when the user answers Yes to the confirmation.
        If AzMsgBox.Show("از فرم راس گیری چك خارج میشوید!" & vbCrLf & vbCrLf & "آیا مطمئن هستید؟", "توجه نمایید", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub miRefresh_Click(sender As Object, e As EventArgs)
        Recompute()
    End Sub

    ''' <summary>
    ''' The getter yields Nothing when the current grid row has no bound item or cannot be read, for
    ''' example when there is no current row and the access throws. The setter activates a row
    ''' through an ID filter expression.
    ''' </summary>
    Private Property ActiveRow() As AccChequeWeightedMeanRow
        Get
            Try
                If grdMain.CurrentRow.DataBoundItem IsNot Nothing Then
                    Return CType(CType(grdMain.CurrentRow.DataBoundItem, DataRowView).Row, AccChequeWeightedMeanRow)
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
        Set(ByVal Value As AccChequeWeightedMeanRow)
            grdMain.ActivateRow("ID=" & Value.ID)
        End Set
    End Property

    Private Sub grdMain_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdMain.DataError
        ' Both branches show the message, but only a NoNullAllowedException cancels the error so
        ' that editing stays in the cell.
        If e.Exception.GetType() Is GetType(NoNullAllowedException) Then
            AzMsgBox.Show(e.Exception.Message)
            e.Cancel = True
        Else
            AzMsgBox.Show(e.Exception.Message)
        End If
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the invalid row, and each message written to lblError
    ''' restarts the blink. WeightedValue is not updated here, only DayToBase.
    ''' </summary>
    Private Sub grdMain_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdMain.RowValidating
        If ActiveRow IsNot Nothing Then
            With ActiveRow
                lblError.Text = ""
                If SharedData.AppConfig.Company.TarikhShamsi Then
                    If .IsChequeDatePerNull Then
                        e.Cancel = True
                        lblError.Text = "تاریخ را وارد كنید"
                        Exit Sub
                    End If
                    ' Splits on "/" and falls back to "-" when "/" gives fewer than three parts;
                    ' any result other than three parts is rejected.
                    Dim DateParts() As String = .ChequeDatePer.Split("/"c)
                    If DateParts.Length < 3 Then
                        DateParts = .ChequeDatePer.Split("-"c)
                    End If
                    If DateParts.Length <> 3 Then
                        e.Cancel = True
                        lblError.Text = "تاریخ را صحیح وارد كنید"
                        Exit Sub
                    End If
                    If Not IsNumeric(DateParts(0)) OrElse Not IsNumeric(DateParts(1)) OrElse Not IsNumeric(DateParts(2)) Then
                        e.Cancel = True
                        lblError.Text = "تاریخ را صحیح وارد كنید"
                        Exit Sub
                    End If
                    Dim NewDate As PersianDate
                    ' A third part over 31 cannot be a day, so the order is read as
                    ' day/month/year. "05/03/1402" gives PersianDate(1402, 3, 5), the same date as
                    ' "1402/03/05".
                    If Integer.Parse(DateParts(2)) > 31 Then
                        NewDate = New PersianDate(Integer.Parse(DateParts(2)), Integer.Parse(DateParts(1)), Integer.Parse(DateParts(0)))
                    Else
                        NewDate = New PersianDate(Integer.Parse(DateParts(0)), Integer.Parse(DateParts(1)), Integer.Parse(DateParts(2)))
                    End If
                    If NewDate.ErrorValue > 0 Then
                        e.Cancel = True
                        lblError.Text = "تاریخ را صحیح وارد كنید"
                        Exit Sub
                    End If
                    ' Writes the date back both as a Gregorian value and as normalised
                    ' "/"-separated Shamsi text, so the two columns agree.
                    .ChequeDate = NewDate.GeorgianValue
                    .ChequeDatePer = NewDate.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    .DayToBase = DateDiff(DateInterval.Day, .ChequeDate.Date, txtBaseDate.DateValue.GeorgianValue.Date)
                Else
                    ' In Gregorian mode the Shamsi text is derived from ChequeDate, and a failed
                    ' conversion cancels the row.
                    Dim OldDate As New PersianDate(.ChequeDate)
                    Try
                        .ChequeDatePer = OldDate.Value(True, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    Catch ex As Exception
                        e.Cancel = True
                        lblError.Text = "تاریخ را صحیح وارد كنید"
                        Exit Sub
                    End Try
                    .DayToBase = DateDiff(DateInterval.Day, .ChequeDate.Date, txtBaseDate.DateValue.GeorgianValue.Date)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' On Enter, a cell at column 2 or beyond sends focus to the row's first column. In earlier
    ''' columns focus goes up one row and one column right, so Enter works across columns rather
    ''' than down. If that target does not exist, focus moves right on the same row, but only when
    ''' no error is shown or the cell is in column 0.
    ''' </summary>
    Private Sub grdMain_KeyUp(sender As Object, e As KeyEventArgs) Handles grdMain.KeyUp
        If e.KeyCode = Keys.Return Then
            If grdMain.CurrentCell.ColumnIndex >= 2 Then
                grdMain.CurrentCell = grdMain.Rows(grdMain.CurrentCell.RowIndex).Cells(grdMain.FirstColumn())
            ElseIf grdMain.CurrentCell.RowIndex > 0 Then
                Try
                    grdMain.CurrentCell = grdMain.Rows(grdMain.CurrentCell.RowIndex - 1).Cells(grdMain.CurrentCell.ColumnIndex + 1)
                Catch ex As Exception
                    Try
                        If lblError.Text = "" OrElse grdMain.CurrentCell.ColumnIndex = 0 Then
                            grdMain.CurrentCell = grdMain.Rows(grdMain.CurrentCell.RowIndex).Cells(grdMain.CurrentCell.ColumnIndex + 1)
                        End If
                    Catch ex2 As Exception
                    End Try
                End Try
            Else
                Try
                    If lblError.Text = "" OrElse grdMain.CurrentCell.ColumnIndex = 0 Then
                        grdMain.CurrentCell = grdMain.Rows(grdMain.CurrentCell.RowIndex).Cells(grdMain.CurrentCell.ColumnIndex + 1)
                    End If
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticks 1 to 5 after a text change toggle visibility, so the label blinks and then stays
    ''' visible from tick 6 on.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        TimerCount += 1
        If TimerCount < 6 Then
            lblError.Visible = Not lblError.Visible
        Else
            lblError.Visible = True
        End If
    End Sub

    Private Sub lblError_TextChanged(sender As Object, e As EventArgs) Handles lblError.TextChanged
        TimerCount = 0
    End Sub

    ''' <summary>
    ''' Opens a second copy in the same MDI parent. If it opens maximised, both are set to normal,
    ''' half of the parent's client width and its full height, with the new form on the left and
    ''' this one to its right.
    ''' </summary>
    Private Sub btnNewForm_Click(sender As Object, e As EventArgs) Handles btnNewForm.Click
        Dim NewForm As New ChequeWeightedMean()
        NewForm.MdiParent = Me.MdiParent
        NewForm.Show()
        If NewForm.WindowState = FormWindowState.Maximized Then
            NewForm.Width = Me.Parent.ClientSize.Width \ 2
            NewForm.Height = Me.Parent.ClientSize.Height
            NewForm.Top = 0
            NewForm.Left = 0
            NewForm.WindowState = FormWindowState.Normal
            Me.WindowState = FormWindowState.Normal
            Me.Width = NewForm.Width
            Me.Height = NewForm.Height
            Me.Top = 0
            Me.Left = NewForm.Right
        End If
    End Sub

    Private Sub btnDeleteDescriptions_Click(sender As Object, e As EventArgs) Handles btnDeleteDescriptions.Click
        For Each RV As DataRowView In dsMain.AccChequeWeightedMean.DefaultView
            CType(RV.Row, AccChequeWeightedMeanRow).ItemDescription = ""
        Next
    End Sub

    ''' <summary>
    ''' Removes each «…» segment together with the word before it. For "abc xyz «Name» tail", the
    ''' last space at or before index 6 is at 3, the cut starts at 4, and Substring(0, 3) plus "
    ''' tail" gives "abc tail".
    ''' </summary>
    Private Sub btnDeleteNames_Click(sender As Object, e As EventArgs) Handles btnDeleteNames.Click
        For Each RV As DataRowView In dsMain.AccChequeWeightedMean.DefaultView
            Dim R As AccChequeWeightedMeanRow = CType(RV.Row, AccChequeWeightedMeanRow)
            Dim StartPos As Integer = R.ItemDescription.IndexOf("«")
            ' A « at index 0 fails the > 0 test, and the loop also ends when no closing » follows.
            While StartPos > 0
                Dim EndPos As Integer = R.ItemDescription.IndexOf("»", StartPos)
                If EndPos > 0 Then
                    Dim Pos As Integer = R.ItemDescription.LastIndexOf(" ", StartPos - 2)
                    If Pos > 0 Then
                        StartPos = Pos + 1
                    End If
                    ' A nearby از or در (within three characters of the cut start) moves the cut
                    ' start to one past its position.
                    Pos = R.ItemDescription.LastIndexOf("از", StartPos + 1)
                    If Pos > 0 AndAlso Pos > StartPos - 3 AndAlso Pos < StartPos + 3 Then
                        StartPos = Pos + 1
                    End If
                    Pos = R.ItemDescription.LastIndexOf("در", StartPos + 1)
                    If Pos > 0 AndAlso Pos > StartPos - 3 AndAlso Pos < StartPos + 3 Then
                        StartPos = Pos + 1
                    End If
                    R.ItemDescription = R.ItemDescription.Substring(0, StartPos - 1) & R.ItemDescription.Substring(EndPos + 1)
                Else
                    Exit While
                End If
                ' Searches again from the start because the text just got shorter.
                StartPos = R.ItemDescription.IndexOf("«")
            End While
        Next
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs)
        If grdMain.CurrentRowIndex >= 0 Then
            ' Deletes by view index, so the row removed is the one shown at that grid position
            ' under the current sort.
            dsMain.AccChequeWeightedMean.DefaultView.Delete(grdMain.CurrentRowIndex)
        Else
            AzMsgBox.Show("لطفاً سطر مورد نظر برای حذف را انتخاب نمایید")
        End If
    End Sub

    Private Sub btnCloseSum_Click(sender As Object, e As EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

    Private Sub ChequeWeightedMean_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        txtBaseDate.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
    End Sub

    Private Sub ChequeWeightedMean_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Restores the binding that Recompute clears during its loop, in case the form is
        ' activated while the grid is still unbound.
        If grdMain.DataSource IsNot dsMain.AccChequeWeightedMean.DefaultView Then
            grdMain.DataSource = dsMain.AccChequeWeightedMean.DefaultView
        End If
    End Sub
End Class
