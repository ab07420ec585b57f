''' <summary>
''' The paper of an invoice layout (FactorPrint): its size and margins in millimetres, the
''' background colours of the seller box and of the even rows, the date separator and century,
''' and the print format. The paper panel shows the size with the margins as its padding; the
''' caller reads pnlPaper's size and padding back after OK.
''' </summary>
Public Class PaperMargins

    Private Sub PaperMargins_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ApplyValues()
    End Sub

    ''' <summary>Sizes the paper panel and its padding from the boxes.</summary>
    Private Sub ApplyValues()
        pnlPaper.Size = New Size(txtWidth.Value, txtHeight.Value)
        pnlPaper.Padding = New Padding(txtLeft.Value, txtUp.Value, txtRight.Value, txtDown.Value)
    End Sub

    Private Sub txtValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUp.ValueChanged, txtLeft.ValueChanged, txtRight.ValueChanged, txtDown.ValueChanged, txtWidth.ValueChanged, txtHeight.ValueChanged
        ' Values set by the caller before the form is shown are applied once it is shown.
        If Not Me.Visible Then Exit Sub
        ApplyValues()
    End Sub

    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackgroundColor.Click, btnEvenColor.Click
        Dim btn As Button = CType(sender, Button)
        Using dlg As New ColorDialog
            dlg.Color = btn.BackColor
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                btn.BackColor = dlg.Color
                If btn Is btnBackgroundColor Then cbPrintBackColor.Checked = True Else cbEvenColor.Checked = True
            End If
        End Using
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ApplyValues()
        DialogResult = DialogResult.OK
    End Sub
End Class
