''' <summary>
''' The kind of form a cheque pays for (AccChequeOutItemInfo.ForType); None when the cheque is
''' for no form.
''' </summary>
Public Enum ChequeType
    None = 0
End Enum

''' <summary>
''' Lets the user pick the warehouse form (receipt or opening balance) a cheque pays for, from
''' the rows the caller puts in dsoTemp.ForChequeSelect. After OK the picked row's number,
''' remainder, form ID, kind and warehouse are read back.
''' </summary>
Public Class ChequeForSelect

    Public dsoTemp As New AccWinData.dsTemp

    Public Number As Integer
    Public Remainder As Decimal
    Public ForID As Long
    Public ForType As Integer
    Public Warehouse As Integer

    Private Sub ChequeForSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        grdMain.DataSource = dsoTemp.ForChequeSelect.DefaultView
    End Sub

    ''' <summary>Takes the current row's values; False when there is no row.</summary>
    Private Function TakeCurrent() As Boolean
        If grdMain.CurrentRow Is Nothing OrElse grdMain.CurrentRow.Index < 0 OrElse grdMain.CurrentRow.Index >= dsoTemp.ForChequeSelect.DefaultView.Count Then Return False
        Dim Row As AccWinData.dsTemp.ForChequeSelectRow = dsoTemp.ForChequeSelect.DefaultView(grdMain.CurrentRow.Index).Row
        Number = Row.WareNum
        Remainder = CDec(Row.Remainder)
        ForID = CLng(Val(Row.TotalID))
        ForType = Row.ForType
        Warehouse = Row.Warehouse
        Return True
    End Function

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click, grdMain.DoubleClick
        If TakeCurrent() Then
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub grdMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnOk_Click(sender, e)
        End If
    End Sub
End Class
