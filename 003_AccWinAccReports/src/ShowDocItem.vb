' Shows one document item in a modal form: either ShowDialog overload puts the item row into the
' DocItem control, Load turns that control into a read-only, wrapped, scrolling text area, and
' arrow or page keys close the form.
Imports AccWinData
Imports AccWin.AccTools

Public Class ShowDocItem
    Inherits System.Windows.Forms.Form
    Public Overloads Sub ShowDialog(ItemID As Long)
        ShowDialog(New Document().FindItemByID(ItemID))
    End Sub
    Public Overloads Sub ShowDialog(ItemRow As dsDoc.AccDocItemRow)

        ' The row is set before MyBase.ShowDialog, because that call blocks until the form closes.
        DocItem.ActiveRow(False) = ItemRow

        MyBase.ShowDialog()

    End Sub
    Private Sub me_KeyDown2(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Handled Then
            Exit Sub
        End If
        Select Case e.KeyCode
            ' Escape, Home and End reach no action here.
            Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown, Keys.Left, Keys.Right
                Me.Close()
            Case Keys.Escape
                ''Do Nothing
            Case Keys.Home, Keys.End
                ''Do Nothing

        End Select

    End Sub

    Private Sub ShowDocItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DocItem.CostCenterName = SharedData.AppConfig.DefDocument.CostCenter.Trim
        DocItem.ProjectName = SharedData.AppConfig.DefDocument.Project.Trim
        DocItem.Enabled = True
        DocItem.ReadOnly = True
        DocItem.Multiline = True
        DocItem.BackgroundImage = Nothing
        DocItem.DockPadding.All = 0

        DocItem.ScrollBars = ScrollBars.Vertical
        DocItem.WordWrap = True
        Me.Height = 150
    End Sub
End Class
