' Builds a SQL-style WHERE fragment for searching sell records from the search form's inputs and
' hands it back through the public Filter field. The search handler starts from an always-true "
' 0=0 " and appends one AND clause per filled or checked criterion. Clear resets every input to a
' state that adds no clause. Show All runs Clear then Search, so it returns an empty Filter. The
' caller is expected to read Filter after the dialog closes with OK.
Imports FenletorLib

Public Class SellFactorSearch
    Inherits AccWin.AccTools.BaseForm
    ''' <summary>
    ''' Set only by the search handler. It is String.Empty when no criterion applies.
    ''' </summary>
    Public Filter As String

    ''' <summary>
    ''' All four panels are recomputed on every change, so one handler serves each checkbox and each
    ''' range panel is editable only while its checkbox is ticked.
    ''' </summary>
    Private Sub cbByNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbByNumber.CheckedChanged, cbByDate.CheckedChanged, cbByBuyPrice.CheckedChanged, cbBySellPrice.CheckedChanged, cbByBuyPrice.CheckedChanged, cbBySellPrice.CheckedChanged
        pnlByNumber.Enabled = cbByNumber.Checked
        pnlByDate.Enabled = cbByDate.Checked
        pnlByBuy.Enabled = cbByBuyPrice.Checked
        pnlBySell.Enabled = cbBySellPrice.Checked
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The result is set before the filter is built, and Close runs only at the end, so the
        ' caller sees OK together with the finished Filter.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Filter = " 0=0 "
        ' The normalized text is written back into the box, so the user sees the value that was
        ' actually searched.
        txtBuyer.Text = Language.StandardText(txtBuyer.Text.Trim, True, AccTools.SharedData.AppConfig.Global.ChangeDigitShapes)
        If txtBuyer.Text.Trim <> "" Then
            If cbBuyerFromStart.Checked Then
                ' Single quotes are doubled so a name containing an apostrophe stays inside the
                ' string literal. "From start" gives a prefix match (text%); otherwise the match
                ' is anywhere in the name (%text%).
                Filter &= " AND BuyerName like '" & txtBuyer.Text.Replace("'", "''") & "%'"
            Else
                Filter &= " AND BuyerName like '%" & txtBuyer.Text.Replace("'", "''") & "%'"
            End If
        End If
        txtOrder.Text = Language.StandardText(txtOrder.Text.Trim, True, AccTools.SharedData.AppConfig.Global.ChangeDigitShapes)
        If txtOrder.Text.Trim <> "" Then
            If cbOrderFromStart.Checked Then
                Filter &= " AND OrderName like '" & txtOrder.Text.Replace("'", "''") & "%'"
            Else
                Filter &= " AND OrderName like '%" & txtOrder.Text.Replace("'", "''") & "%'"
            End If
        End If

        txtSeller.Text = Language.StandardText(txtSeller.Text.Trim, True, AccTools.SharedData.AppConfig.Global.ChangeDigitShapes)
        If txtSeller.Text.Trim <> "" Then
            If cbSellerFromStart.Checked Then
                Filter &= " AND SellerName like '" & txtSeller.Text.Replace("'", "''") & "%'"
            Else
                Filter &= " AND SellerName like '%" & txtSeller.Text.Replace("'", "''") & "%'"
            End If
        End If
        txtSource.Text = Language.StandardText(txtSource.Text.Trim, True, AccTools.SharedData.AppConfig.Global.ChangeDigitShapes)
        If txtSource.Text.Trim <> "" Then
            If cbSourceFromStart.Checked Then
                Filter &= " AND Source like '" & txtSource.Text.Replace("'", "''") & "%'"
            Else
                Filter &= " AND Source like '%" & txtSource.Text.Replace("'", "''") & "%'"
            End If
        End If

        If cbByNumber.Checked Then
            Filter &= " AND Number >= " & txtNumFrom.Value & " AND Number <= " & txtNumTo.Value
        End If
        If cbByDate.Checked Then
            ' Style 111 reads the invariant yyyy/MM/dd strings. The upper bound is the day after
            ' the To date, compared with "<", so records at any time on the To day are still
            ' included.
            Filter &= " AND OrderDate >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "', 111) AND OrderDate <  Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.Date.AddDays(1).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "', 111)"
        End If
        If cbByBuyPrice.Checked Then
            Filter &= " AND BuyPrice >= " & txtBuyFrom.Value & " AND BuyPrice <= " & txtBuyTo.Value
        End If
        If cbBySellPrice.Checked Then
            Filter &= " AND SellPrice >= " & txtSellFrom.Value & " AND SellPrice <= " & txtSellTo.Value
        End If
        ' When all four boxes are ticked, no clause is added. Otherwise the ticked ones are ORed
        ' after "1=0", so ticking A and C gives " AND ( 1=0 OR ControlA=1 OR ControlC=1 )". With
        ' none ticked, no record matches.
        If Not (cbA.Checked = True AndAlso cbB.Checked = True AndAlso cbC.Checked = True AndAlso cbD.Checked = True) Then
            Filter &= " AND ( 1=0 "
            If cbA.Checked Then Filter &= " OR ControlA=1 "
            If cbB.Checked Then Filter &= " OR ControlB=1 "
            If cbC.Checked Then Filter &= " OR ControlC=1 "
            If cbD.Checked Then Filter &= " OR ControlD=1 "
            Filter &= " )"
        End If
        ' The box has three states. Checked requires Trailer=1, Unchecked requires Trailer=0, and
        ' Indeterminate adds no condition.
        If cbTrailer.CheckState = Windows.Forms.CheckState.Checked Then
            Filter &= " AND Trailer=1 "
        ElseIf cbTrailer.CheckState = Windows.Forms.CheckState.Unchecked Then
            Filter &= " AND Trailer=0 "
        End If
        ' Only the 5-character seed " 0=0 " can be this short, so an untouched filter becomes
        ' empty.
        If Filter.Length <= 5 Then Filter = String.Empty
        Me.Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cbByNumber.Checked = False
        cbByDate.Checked = False
        cbByBuyPrice.Checked = False
        cbBySellPrice.Checked = False
        cbBuyerFromStart.Checked = False
        cbOrderFromStart.Checked = False
        cbSellerFromStart.Checked = False
        cbSourceFromStart.Checked = False


        txtBuyer.Text = ""
        txtOrder.Text = ""
        txtSeller.Text = ""
        txtSource.Text = ""
        ' These defaults match the cases that add no clause in the search handler: all four
        ' control boxes ticked and the trailer box Indeterminate.
        cbA.Checked = True
        cbB.Checked = True
        cbC.Checked = True
        cbD.Checked = True
        cbTrailer.CheckState = Windows.Forms.CheckState.Indeterminate
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        ' After Clear, no criterion adds a clause, so Search leaves Filter empty and closes with
        ' OK.
        btnClear_Click(sender, e)
        btnSearch_Click(sender, e)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub miSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub

    Private Sub miClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miClear.Click
        btnClear_Click(sender, e)
    End Sub

    Private Sub SellFactor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The shared company config is read only at run time, not when the form is opened in the
        ' designer.
        If Not DesignMode Then
            txtDateTo.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
        End If
    End Sub

    Private Sub miShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShowAll.Click
        btnShowAll_Click(sender, e)
    End Sub
End Class
