''' <summary>
''' Shows a modal choice between viewing a cheque's issue, collection or return voucher. The caller
''' passes the three voucher numbers, and each number goes into the text of one button and one menu
''' item. The caller tells which voucher was picked only by the DialogResult that comes back, so the
''' menu handlers reuse the buttons' results.
''' </summary>
Public Class ChequeSelectDoc


    Public Overloads Function ShowDialog(ByVal numCheque As Long, ByVal numCash As Long, ByVal numReturn As Long) As Windows.Forms.DialogResult

        btnCheque.Text = "F2- نمایش سند صدور چک به شماره " & numCheque
        btnCashed.Text = "F3- نمایش سند وصول چک به شماره " & numCash
        btnReturn.Text = "F4- نمایش سند عودت چک به شماره " & numReturn

        miCheque.Text = "نمایش سند صدور چک به شماره " & numCheque
        miChashed.Text = "نمایش سند وصول چک به شماره " & numCash
        miReturn.Text = "نمایش سند عودت چک به شماره " & numReturn

        ' A number of zero or less disables that voucher's button and menu item.
        btnCheque.Enabled = (numCheque > 0)
        btnCashed.Enabled = (numCash > 0)
        btnReturn.Enabled = (numReturn > 0)
        miCheque.Enabled = (numCheque > 0)
        miChashed.Enabled = (numCash > 0)
        miReturn.Enabled = (numReturn > 0)

        btnCheque.Focus()
        Return Me.ShowDialog
    End Function

    Private Sub miCheque_Click(sender As Object, e As EventArgs) Handles miCheque.Click
        ' Copying the button's DialogResult makes a menu pick look the same to the caller as
        ' clicking that button.
        Me.DialogResult = btnCheque.DialogResult
        Me.Close()
    End Sub

    Private Sub miChashed_Click(sender As Object, e As EventArgs) Handles miChashed.Click
        Me.DialogResult = btnCashed.DialogResult
        Me.Close()
    End Sub

    Private Sub miReturn_Click(sender As Object, e As EventArgs) Handles miReturn.Click
        Me.DialogResult = btnReturn.DialogResult
        Me.Close()
    End Sub

    Private Sub miCancel_Click(sender As Object, e As EventArgs) Handles miCancel.Click
        ' Cancel from the menu also returns the cancel button's result.
        Me.DialogResult = btnCancel.DialogResult
        Me.Close()
    End Sub

End Class
