''' <summary>
''' The search text box of a list. Its text in both standard forms (StandardText, StandardTextAndDigit);
''' the arrow and page keys move the list (a DataGridView) given in Tag.
''' </summary>
Public Class SearchBox
    Inherits TextBox

    ''' <summary>The text trimmed, in standard form, digits as typed.</summary>
    Public ReadOnly Property StandardText() As String
        Get
            Return Language.StandardText(Text.Trim, True, False)
        End Get
    End Property

    ''' <summary>The text trimmed, in standard form, with Persian digits.</summary>
    Public ReadOnly Property StandardTextAndDigit() As String
        Get
            Return Language.StandardText(Text.Trim, True, True)
        End Get
    End Property

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        Dim grd As DataGridView = TryCast(Tag, DataGridView)
        If grd IsNot Nothing AndAlso grd.RowCount > 0 AndAlso Not e.Control AndAlso Not e.Alt Then
            Dim row As Integer = If(grd.CurrentCell Is Nothing, -1, grd.CurrentCell.RowIndex)
            Dim page As Integer = Math.Max(1, grd.DisplayedRowCount(False))
            Dim target As Integer = -2
            Select Case e.KeyCode
                Case Keys.Down : target = row + 1
                Case Keys.Up : target = row - 1
                Case Keys.PageDown : target = row + page
                Case Keys.PageUp : target = row - page
            End Select
            If target <> -2 Then
                target = Math.Max(0, Math.Min(grd.RowCount - 1, target))
                Dim col As Integer = If(grd.CurrentCell Is Nothing, FirstVisibleColumn(grd), grd.CurrentCell.ColumnIndex)
                If col >= 0 AndAlso grd.Rows(target).Visible Then grd.CurrentCell = grd.Rows(target).Cells(col)
                e.Handled = True
            End If
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Private Shared Function FirstVisibleColumn(ByVal grd As DataGridView) As Integer
        Dim c As DataGridViewColumn = grd.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
        Return If(c Is Nothing, -1, c.Index)
    End Function
End Class
