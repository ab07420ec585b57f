' Shows a dialog of numbered account rows, each with an account picker, a percentage, a choice
' among three balance kinds and a read-only computed amount. The caller fills dtAccounts before
' the form loads, and the load handler copies it into the rows, adding rows as needed.
' ComputeValues fills each amount from the account's balances and totals them in lblSum. When any
' percentage is validated, the amounts are computed again. On OK, the table is rebuilt from the
' rows that have an account.
Imports AccWinData.dsDoc
Imports AccWin.AccTools
Imports FenletorLib

Public Class DefineComputedAccount
    Public dtAccounts As New AccWinData.dsDoc.AccChequeAccountsDataTable

    ''' <summary>
    ''' Searches all nested controls for a name built from a two-digit number, such as 7 giving
    ''' "ac07", and returns the first match; when nothing matches, indexing the empty result throws.
    ''' </summary>
    Private Function acControls(ByVal n As Integer) As AccAccountFull
        Return CType(Me.Controls.Find("ac" & n.ToString("00"), True)(0), AccAccountFull)
    End Function
    Private Function valControls(ByVal n As Integer) As AccNumber2
        Return CType(Me.Controls.Find("txtValue" & n.ToString("00"), True)(0), AccNumber2)
    End Function
    Private Function percentControls(ByVal n As Integer) As AccNumber2
        Return CType(Me.Controls.Find("txtPercent" & n.ToString("00"), True)(0), AccNumber2)
    End Function
    Private Function cbControls(ByVal n As Integer) As ComboBox
        Return CType(Me.Controls.Find("cb" & n.ToString("00"), True)(0), ComboBox)
    End Function
    Private Sub DocChequeAccounts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer = 1
        For Each row As AccWinData.dsDoc.AccChequeAccountsRow In dtAccounts
            ' Each row is one child panel of pnlMain, so a row index beyond the child count means
            ' another row must be created first.
            If i > pnlMain.Controls.Count Then
                If i > 50 Then
                    AzMsgBox.Show("در این قسمت حداكثر 50 حساب قابل قبول است", "توجه")
                    Exit For
                Else
                    Me.btnAddControl_Click(sender, e)
                End If
            End If
            acControls(i).SetSelected(row.TotalID, row.ControlID, row.DetailID1, row.DetailID2)
            percentControls(i).Value = row.ChequeValue
            ' A null type is stored back into the source row as 0 before it is used as a combo
            ' index.
            If row.IsTypeNull Then row.Type = 0
            cbControls(i).SelectedIndex = row.Type
            i += 1
        Next
        'clear other rows
        For i = dtAccounts.Count + 1 To pnlMain.Controls.Count
            acControls(i).SetSelected(0, 0, 0, 0)
            percentControls(i).Value = 100
            cbControls(i).SelectedIndex = 0
        Next
        ComputeValues()
        Me.txtTitle.Focus()
    End Sub
    Private Sub ComputeValues()
        lblSum.Value = 0
        For i = 1 To pnlMain.Controls.Count
            Dim acc As AccConfigurationValues.Account = acControls(i).SelectedAcc
            ' Rows with no account show zero and add nothing to the total.
            If acc.TotalID > 0 Then
                Dim remainder, debitRem As Decimal
                Dim dt As AccWinData.dsDoc.AccValuesInDocsDataTable = Nothing
                ' The call fills remainder and debitRem, which the selected kind then scales by
                ' the row's percentage.
                AccTools.SharedData.FindValues(dt, acc.TotalID, acc.ControlID, acc.DetailID1, acc.DetailID2, remainder, debitRem, False)
                ' Index 1 takes remainder, 2 takes debitRem, and any other index, including -1 for
                ' no selection, takes their difference. For example, 1000 at 50 percent gives 500.
                Select Case cbControls(i).SelectedIndex
                    Case 1
                        valControls(i).Value = remainder * percentControls(i).Value / 100
                    Case 2
                        valControls(i).Value = debitRem * percentControls(i).Value / 100
                    Case Else
                        valControls(i).Value = (debitRem - remainder) * percentControls(i).Value / 100
                End Select
                lblSum.Value += valControls(i).Value
            Else
                valControls(i).Value = 0
            End If
        Next
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If Not Me.txtTitle.Text.Trim.Length > 0 Then
            AzMsgBox.Show("لازم است عنوان را مشخص نمایید.", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTitle.Focus()
            ' Setting DialogResult to None keeps the form open after the click, so the user can
            ' enter the title.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Exit Sub
        End If

        ' The table is rebuilt from scratch, and rows without an account are skipped. The first
        ' column keeps the row's position, so saved numbers can have gaps, for example 1 and 3.
        Me.dtAccounts.Clear()
        For i = 1 To pnlMain.Controls.Count
            Dim acc As AccConfigurationValues.Account = acControls(i).SelectedAcc
            If acc.TotalID > 0 Then
                dtAccounts.AddAccChequeAccountsRow(i, acc.TotalID, acc.ControlID, acc.DetailID1, acc.DetailID2, percentControls(i).Value, cbControls(i).SelectedIndex)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Also attached to the value and percent boxes of rows added at run time.
    ''' </summary>
    Private Sub txtValue01_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercent14.Validated, txtPercent13.Validated, txtPercent12.Validated, txtPercent11.Validated, txtPercent10.Validated, txtPercent09.Validated, txtPercent08.Validated, txtPercent07.Validated, txtPercent06.Validated, txtPercent05.Validated, txtPercent04.Validated, txtPercent03.Validated, txtPercent02.Validated, txtPercent01.Validated
        ComputeValues()
    End Sub
    Private Sub btnAddControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddControl.Click
        Dim acc As New AccTools.AccAccountFull
        Dim txtValue As New AccNumber2
        Dim txtPercent As New AccNumber2
        Dim pnl As New Panel, cb As New ComboBox
        Dim lbl As New Label
        ' Every new control takes the next position, one more than the current row count, so its
        ' number continues the existing rows.
        acc.Name = "ac" & (pnlMain.Controls.Count + 1)
        txtValue.Name = "txtValue" & (pnlMain.Controls.Count + 1)
        txtPercent.Name = "txtPercent" & (pnlMain.Controls.Count + 1)
        pnl.Name = "pnl" & (pnlMain.Controls.Count + 1)
        lbl.Text = pnlMain.Controls.Count + 1
        lbl.Dock = DockStyle.Right
        txtValue.Dock = DockStyle.Left
        txtPercent.Dock = DockStyle.Right
        acc.Dock = DockStyle.Fill
        pnl.Dock = DockStyle.Top
        ' Sizes and fonts are copied from the first row built in the designer, so added rows line
        ' up with it.
        pnl.Height = pnl01.Height
        lbl.Width = Label01.Width
        lbl.Font = Label01.Font
        txtValue.Width = txtValue01.Width
        txtValue.ReadOnly = True
        txtValue.TabStop = False
        cb.Name = "cb" & (pnlMain.Controls.Count + 1)
        cb.Dock = DockStyle.Left
        cb.Items.AddRange(New Object() {"مانده", "بدهكار", "بستانكار"})
        cb.Size = New Drawing.Size(90, 27)
        cb.Text = "بدهكار"
        txtPercent.Value = 100
        txtPercent.Width = txtPercent01.Width

        AddHandler txtValue.Validated, AddressOf txtValue01_Validated
        AddHandler txtPercent.Validated, AddressOf txtValue01_Validated

        pnl.Controls.Add(acc)
        pnl.Controls.Add(txtValue)
        pnl.Controls.Add(txtPercent)
        pnl.Controls.Add(lbl)
        pnl.Controls.Add(cb)
        pnlMain.SuspendLayout()
        pnlMain.Controls.Add(pnl)
        ' Moving the panel to index 0 puts it last in the docking order, so with top docking it
        ' stacks below the existing rows.
        pnlMain.Controls.SetChildIndex(pnl, 0)
        pnlMain.ResumeLayout()
        pnlMain.ScrollControlIntoView(pnl)
        btnAddControl.Text = "ایجاد فضا برای حساب شماره " + (pnlMain.Controls.Count + 1).ToString
        ' The button is disabled once 50 rows exist, which matches the 50-row limit enforced in
        ' the load handler.
        If pnlMain.Controls.Count >= 50 Then
            btnAddControl.Text = "حداكثر 50 حساب قابل قبول است!"
            btnAddControl.Enabled = False
        End If
    End Sub

End Class
