' Runs the grid of the balance report form. It keeps the six amount columns at one shared width.
' On each repaint it sets the toolbar buttons from whether the view has rows and from the current
' user's report access for the parent panel's book type. It sends typed characters to the search
' box and shows the current row position. It also keeps running debit and credit totals of the
' selected rows, with their remainder. The form must be opened through the Show or ShowDialog
' overloads so _BalanceForm is set before Paint reads it.
Imports AccWinData
Imports AccWin.AccTools
Imports FenletorTools
Imports FenletorLib.DocsTools
Imports System.Linq


Partial Public Class BalanceShow
    Inherits AccWin.AccTools.BaseFormRad


#Region "Private Methods"
    ''' <summary>
    ''' When one of the six amount columns is resized wider than 10 pixels, each amount column with
    ''' a positive width takes the same width. Zero-width columns stay hidden. Each set raises this
    ''' event again, but by then the widths match, so the inequality checks stop further changes.
    ''' </summary>
    Private Sub grdMain_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles grdMainNoAutoSize.ColumnWidthChanged
        If e.Column.Width > 10 Then
            If e.Column Is dgcCredit OrElse
               e.Column Is dgcDebit OrElse
               e.Column Is dgcFirstCredit OrElse
               e.Column Is dgcFirstDebit OrElse
               e.Column Is dgcRemCredit OrElse
               e.Column Is dgcRemDebit Then
                If dgcDebit.Width > 0 Then
                    If dgcDebit.Width <> e.Column.Width Then dgcDebit.Width = e.Column.Width
                End If
                If dgcCredit.Width > 0 Then
                    If dgcCredit.Width <> e.Column.Width Then dgcCredit.Width = e.Column.Width
                End If
                If dgcFirstDebit.Width > 0 Then
                    If dgcFirstDebit.Width <> e.Column.Width Then dgcFirstDebit.Width = e.Column.Width
                End If
                If dgcFirstCredit.Width > 0 Then
                    If dgcFirstCredit.Width <> e.Column.Width Then dgcFirstCredit.Width = e.Column.Width
                End If
                If dgcRemDebit.Width > 0 Then
                    If dgcRemDebit.Width <> e.Column.Width Then dgcRemDebit.Width = e.Column.Width
                End If
                If dgcRemCredit.Width > 0 Then
                    If dgcRemCredit.Width <> e.Column.Width Then dgcRemCredit.Width = e.Column.Width
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Button state is recalculated on every repaint rather than on data changes, so it always
    ''' matches the current view and row.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles grdMainNoAutoSize.Paint
        If dsMain.AccBalanceReport.DefaultView.Count > 0 AndAlso grdMainNoAutoSize.CurrentRow IsNot Nothing _
           AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then

            ' If filtering shrinks the view below the current row, the current row moves to the
            ' last remaining row. For example, index 7 with 5 rows becomes 4.
            If grdMainNoAutoSize.CurrentRowIndex >= dsMain.AccBalanceReport.DefaultView.Count Then grdMainNoAutoSize.CurrentRowIndex = dsMain.AccBalanceReport.DefaultView.Count - 1


            btnGoods.Enabled = _BalanceForm.acAccount.SelectedRow IsNot Nothing
            ' Print is enabled only when the user's report flags contain the bit for the panel's
            ' book type. Any other book type leaves btnPrint as it was.
            Select Case _BalanceForm.type
                Case AccTypes.BookType.Total
                    btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And AccessLevelValues.GeneralReports) > 0
                Case AccTypes.BookType.Control
                    btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And AccessLevelValues.SubAccountsReports) > 0
                Case AccTypes.BookType.Detail1
                    btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And AccessLevelValues.AccountsReports) > 0
                Case AccTypes.BookType.Detail2
                    btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And AccessLevelValues.AccountsReports2_3) > 0
            End Select
            btnSelect.Enabled = True
            btnShowDoc.Enabled = (PublicValues.CurUser.Access.Document And AccessLevelDocValues.DocBasketView) > 0
        Else
            btnGoods.Enabled = False
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' A letter or digit starts a new search text with that character. The caret goes to the end so
    ''' further typing appends. Backspace clears the search.
    ''' </summary>
    Private Sub grdMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdMainNoAutoSize.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            txtSearch.Focus()
            txtSearch.Text = e.KeyChar
            txtSearch.SelectionStart = txtSearch.Text.Length
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            txtSearch.Focus()
            txtSearch.Text = ""
        End If
    End Sub
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainNoAutoSize.CurrentCellChanged
        If Me.Created AndAlso Me.Visible AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 AndAlso dsMain.AccBalanceReport.DefaultView.Count > 0 Then
            SumUptoLocation(False)
            If dsMain.AccBalanceReport.DefaultView.Count > 0 AndAlso grdMainNoAutoSize.CurrentRow IsNot Nothing _
           AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
                ' Shows a 1-based position, so row index 4 appears as 5.
                lblItem.Text = "" & grdMainNoAutoSize.CurrentRowIndex + 1 & " از " & dsMain.AccBalanceReport.Count
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing argument means a full recount over the rows whose Selected column is true.
    ''' Otherwise the one row is subtracted when Action is true and added when it is false. Each
    ''' amount includes its opening (First) column.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As AccTools.azDataGridViw.AccGridRowSelectedEvent) Handles grdMainNoAutoSize.RowSelected
        If e Is Nothing Then
            lblSelDebitSum.Value = 0
            lblSelCreditSum.Value = 0
            For Each selRow As dsReports.AccBalanceReportRow In dsMain.AccBalanceReport.Select("Selected")
                lblSelDebitSum.Value += selRow.Debit + selRow.FirstDebit
                lblSelCreditSum.Value += selRow.Credit + selRow.FirstCredit
            Next
        Else
            Dim selRow As dsReports.AccBalanceReportRow = e.Row
            If e.Action Then
                lblSelDebitSum.Value -= selRow.Debit + selRow.FirstDebit
                lblSelCreditSum.Value -= selRow.Credit + selRow.FirstCredit
            Else
                lblSelDebitSum.Value += selRow.Debit + selRow.FirstDebit
                lblSelCreditSum.Value += selRow.Credit + selRow.FirstCredit
            End If
        End If
        BindingNavigatorCountItem.Text = grdMainNoAutoSize.SelectedCount
        ' Only one remainder is non-zero. Debit 500 and credit 300 give a debit remainder of 200
        ' and a credit remainder of 0. Equal sums give 0 in both.
        If lblSelDebitSum.Value > lblSelCreditSum.Value Then
            lblSelDebitRem.Value = lblSelDebitSum.Value - lblSelCreditSum.Value
            lblSelCreditRem.Value = 0
        Else
            lblSelDebitRem.Value = 0
            lblSelCreditRem.Value = lblSelCreditSum.Value - lblSelDebitSum.Value
        End If
        ' The summary panel is hidden while the two sums add to zero, for example when nothing is
        ' selected.
        pnlSelectionSum.Visible = (lblSelDebitSum.Value + lblSelCreditSum.Value) <> 0
    End Sub
    ''' <summary>
    ''' The hit test uses the current mouse position, so a double-click outside a cell or on the
    ''' selection column does not open the document.
    ''' </summary>
    Private Sub grdMain_DoubleClick(sender As Object, e As EventArgs) Handles grdMainNoAutoSize.DoubleClick
        If Not AccToolsSettings.UseCombinedReports Then

            If sender Is grdMainNoAutoSize Then
                Dim hi = grdMainNoAutoSize.HitTest(grdMainNoAutoSize.PointToClient(MousePosition).X, grdMainNoAutoSize.PointToClient(MousePosition).Y)
                If hi.Type <> DataGridViewHitTestType.Cell OrElse grdMainNoAutoSize.Columns(hi.ColumnIndex).DataPropertyName.ToLower = "selected" Then Exit Sub
            End If
            btnShowDoc_Click(sender, e)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' The parent panel must be stored before showing, because Paint reads its account and book
    ''' type.
    ''' </summary>
    Public Overloads Sub Show(ByVal ParentForm As BalancePanel)
        _BalanceForm = ParentForm
        Me.Show()
    End Sub
    Public Overloads Function ShowDialog(ByVal ParentForm As BalancePanel) As DialogResult
        _BalanceForm = ParentForm
        Return MyBase.ShowDialog()
    End Function
    ''' <summary>
    ''' A negative title width is reset to 100. Focusing the grid lets key presses reach the search
    ''' forwarding above.
    ''' </summary>
    Private Sub BalanceShow_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If dgcTitle.Width < 0 Then dgcTitle.Width = 100
        grdMainNoAutoSize.Focus()
    End Sub
End Class
