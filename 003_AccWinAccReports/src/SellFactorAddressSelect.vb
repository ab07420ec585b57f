''' <summary>
''' Lets the user pick one of a buyer's saved addresses, from the rows the caller puts in
''' dsoTemp.FactorSelect (SellFactor's address and postal-code lookups). After OK the picked
''' row's address, destination, city, tel, national code, postal code, financial code and destination code are
''' read back.
''' </summary>
Public Class SellFactorAddressSelect

    Public dsoTemp As New AccWinData.dsTemp

    Public Address As String = String.Empty
    Public Destination As String = String.Empty
    Public City As String = String.Empty
    Public Tel As String = String.Empty
    Public CodeMelli As String = String.Empty
    Public PostalCode As String = String.Empty
    Public FinancialCode As String = String.Empty
    Public DestCode As String = String.Empty

    Private Sub SellFactorAddressSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        grdMain.DataSource = dsoTemp.FactorSelect.DefaultView
    End Sub

    ''' <summary>Takes the current row's values; False when there is no row.</summary>
    Private Function TakeCurrent() As Boolean
        If grdMain.CurrentRow Is Nothing OrElse grdMain.CurrentRow.Index < 0 OrElse grdMain.CurrentRow.Index >= dsoTemp.FactorSelect.DefaultView.Count Then Return False
        Dim Row As AccWinData.dsTemp.FactorSelectRow = dsoTemp.FactorSelect.DefaultView(grdMain.CurrentRow.Index).Row
        Address = If(Row.IsAddressNull, String.Empty, Row.Address)
        Destination = If(Row.IsDestinationNull, String.Empty, Row.Destination)
        City = If(Row.IsCityNull, String.Empty, Row.City)
        Tel = If(Row.IsTelNull, String.Empty, Row.Tel)
        CodeMelli = If(Row.IsCodeMelliNull, String.Empty, Row.CodeMelli)
        PostalCode = If(Row.IsPostalCodeNull, String.Empty, Row.PostalCode)
        FinancialCode = If(Row.IsFinancialCodeNull, String.Empty, Row.FinancialCode)
        DestCode = If(Row.IsDestCodeNull, String.Empty, Row.DestCode)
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
