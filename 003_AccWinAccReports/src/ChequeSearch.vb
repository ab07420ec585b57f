' Provides a cheque search form whose checkboxes decide which filters apply, and whose FindNext
' method walks a DataView of cheque report rows to return the next row that passes every enabled
' filter. Toggling a filter checkbox enables or disables its input panel. Clear returns the form
' to its defaults. The menu items only forward to the matching buttons, so both routes share one
' behaviour.
Imports FenletorLib
Imports AccWin.AccTools

Public Class ChequeSearch
    Inherits AccTools.BaseForm

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    Private Sub CB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbByDate.CheckedChanged, cbByNumber.CheckedChanged, cbByValue.CheckedChanged
        ' One handler serves all three checkboxes, so each panel always mirrors its own checkbox
        ' whichever one changed.
        pnlByDate.Enabled = cbByDate.Checked
        pnlByNumber.Enabled = cbByNumber.Checked
        pnlByValue.Enabled = cbByValue.Checked
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Unchecking the range filters disables their panels through CB_CheckedChanged but leaves
        ' the entered numbers, dates and values in place.
        cbByNumber.Checked = False
        cbByDate.Checked = False
        cbByValue.Checked = False
        ' With all three status boxes checked, no cheque is excluded by status.
        cbCashed.Checked = True
        cbNotCashed.Checked = True
        cbReturn.Checked = True
        cbSearchFromStart.Checked = False
        txtDescription.Text = ""
    End Sub

    Private Sub miShow_Click(sender As Object, e As EventArgs) Handles miShow.Click
        btnShow.PerformClick()
    End Sub

    Private Sub miClear_Click(sender As Object, e As EventArgs) Handles miClear.Click
        btnClear.PerformClick()
    End Sub

    ''' <summary>
    ''' The index in View of the first cheque after Current (from the first row with "search from
    ''' start") that meets the chosen number, date and value ranges, statuses and description;
    ''' -1 when none does.
    ''' </summary>
    Public Function FindNext(ByVal View As DataView, ByVal Current As Integer) As Integer
        Dim Start As Integer = If(cbSearchFromStart.Checked, 0, Current + 1)
        ' The search text and the row text go through the same StandardText normalization, so the
        ' match is made on equal terms.
        Dim Words As String = Language.StandardText(txtDescription.Text.Trim, True, False)
        ' Math.Max keeps the scan in range when Current is below -1; for example, Current = -5
        ' gives Start = -4, and the loop begins at 0.
        For i As Integer = Math.Max(Start, 0) To View.Count - 1
            Dim Row As AccWinData.dsReports.AccChequeReportRow = View(i).Row
            If cbByNumber.Checked AndAlso (Row.ChequeNo < txtNumFrom.Value OrElse Row.ChequeNo > txtNumTo.Value) Then Continue For
            ' Only the date parts are compared, so the range includes both end days whatever times
            ' are stored.
            If cbByDate.Checked AndAlso (Row.ChequeDate.Date < txtDateFrom.GeorgianValue.Date OrElse Row.ChequeDate.Date > txtDateTo.GeorgianValue.Date) Then Continue For
            If cbByValue.Checked AndAlso (Row.ChequeValue < txtValueFrom.Value OrElse Row.ChequeValue > txtValueTo.Value) Then Continue For
            Select Case Row.Status
                Case AccTools.AccTypes.ChequeStatus.Cashed
                    If Not cbCashed.Checked Then Continue For
                ' Refunded and Returned cheques are both governed by the single "return" checkbox,
                ' and any other status counts as not cashed.
                Case AccTools.AccTypes.ChequeStatus.Refunded, AccTools.AccTypes.ChequeStatus.Returned
                    If Not cbReturn.Checked Then Continue For
                Case Else
                    If Not cbNotCashed.Checked Then Continue For
            End Select
            If Words <> "" Then
                ' A null description becomes an empty string, and the two descriptions are joined
                ' with a space, so the search words can match text that runs across both fields.
                Dim Text As String = If(Row.IsItemDescriptionNull, "", Row.ItemDescription) & " " & If(Row.IsDescriptionNull, "", Row.Description)
                If Not Language.StandardText(Text, True, False).Contains(Words) Then Continue For
            End If
            Return i
        Next
        Return -1
    End Function

End Class
