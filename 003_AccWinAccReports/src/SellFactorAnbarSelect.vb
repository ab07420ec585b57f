Imports FenletorLib

''' <summary>
''' Lets the user pick the warehouse permit (ship, permit, tonnage, remaining) an order loads from,
''' from the rows SellFactor.FindByAnbar puts in dsoTemp.AnbarSelect. Ended permits (nothing
''' remaining) are listed only with ShowAll. After OK the picked row's values are read back.
''' </summary>
Public Class SellFactorAnbarSelect

    Public dsoTemp As New AccWinData.dsTemp
    Public ShowAll As Boolean

    Public Keshti As String = String.Empty
    Public Mojavez As String = String.Empty
    Public Tonaj As Decimal
    Public Barbari As String = String.Empty
    Public Mabda As String = String.Empty
    Public Commision As Double
    Public AnbarStart As PersianDate
    Public AnbarEnd1 As PersianDate
    Public AnbarEnd2 As PersianDate
    Public Afzayesh1 As Decimal
    Public Afzayesh2 As Decimal
    Public AfzayeshType As String = String.Empty
    Public isEnded As Boolean
    Public Remainder As Decimal
    Public ResidDesc As String = String.Empty
    Public ID As Long
    Public Days As Integer

    Private Sub SellFactorAnbarSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dsoTemp.AnbarSelect.DefaultView.RowFilter = IIf(ShowAll, "", "RemTonaj > 0")
        grdMain.DataSource = dsoTemp.AnbarSelect.DefaultView
    End Sub

    Private Sub grdMain_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdMain.CellFormatting
        If e.RowIndex < 0 OrElse e.RowIndex >= dsoTemp.AnbarSelect.DefaultView.Count Then Exit Sub
        Dim Row As AccWinData.dsTemp.AnbarSelectRow = dsoTemp.AnbarSelect.DefaultView(e.RowIndex).Row
        If Not Row.IsForeColorNull Then e.CellStyle.ForeColor = Color.FromArgb(Row.ForeColor)
    End Sub

    ''' <summary>Takes the current row's values; False when there is no row.</summary>
    Private Function TakeCurrent() As Boolean
        If grdMain.CurrentRow Is Nothing OrElse grdMain.CurrentRow.Index < 0 OrElse grdMain.CurrentRow.Index >= dsoTemp.AnbarSelect.DefaultView.Count Then Return False
        Dim Row As AccWinData.dsTemp.AnbarSelectRow = dsoTemp.AnbarSelect.DefaultView(grdMain.CurrentRow.Index).Row
        Keshti = Row.Keshti
        Mojavez = Row.Mojavez
        Tonaj = Row.MojavezCount
        Barbari = Row.Darb
        Mabda = Row.Source
        Commision = Row.Tonaj
        AnbarStart = ToDate(Row.AnbarStart)
        AnbarEnd1 = ToDate(Row.AnbarEnd1)
        AnbarEnd2 = ToDate(Row.AnbarEnd2)
        Afzayesh1 = Row.Afzayesh1
        Afzayesh2 = Row.Afzayesh2
        ' The row shows the kind as text (1 elevator, else stairs; above 2 marked Pelekani).
        AfzayeshType = IIf(Row.AfzayeshType = "آسانسوری", "1", IIf(Row.Pelekani, "3", "2"))
        Remainder = Row.RemTonaj
        isEnded = Remainder <= 0
        ResidDesc = Row.ResidDesc
        ID = CLng(Val(Row.SelectedID))
        Days = Row.Days
        Return True
    End Function

    ''' <summary>A date of the list ("y/m/d", or "d/m/y" when reversed) back as a date of the company's calendar.</summary>
    Private Shared Function ToDate(ByVal Text As String) As PersianDate
        Dim Parts() As String = Language.ReversNumFromStandardText(Text).Split("/"c)
        If Parts.Length <> 3 Then Return New PersianDate()
        If Parts(0).Trim.Length < 3 AndAlso Parts(2).Trim.Length >= 3 Then Array.Reverse(Parts)
        Dim Year As Integer = CInt(Val(Parts(0))), Month As Integer = CInt(Val(Parts(1))), Day As Integer = CInt(Val(Parts(2)))
        If SharedData.AppConfig.Company.TarikhShamsi Then
            If Year < 100 Then Year += 1300
            Return New PersianDate(Year, Month, Day)
        End If
        If Year < 100 Then Year += 2000
        Return New PersianDate(New Date(Year, Month, Day))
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
