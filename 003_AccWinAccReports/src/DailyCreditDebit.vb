' Shows, for a chosen date range, the accounting document items totalled per account and split
' into four grids: the dsoCash pair for rows under the TotalAccountSherkat or TotalAccountAshkhas
' total accounts, and the dsoCheque pair for rows under TotalAccountPardakhtani or
' TotalAccountDaryaftani. Each pair is further split by the sign of Value into creditor and debtor
' lists. The range comes from two date boxes and the tbDays slider, whose events keep the end
' date, day count and slider maximum consistent. RefreshList runs one grouped query into dsoTemp,
' spreads its rows over the four datasets, then writes each list's sum and each pair's difference
' to labels.
Imports FenletorTools
Imports AccData
Imports FenletorLib
Imports FenletorLib.AzMsgBox
Imports FenletorLib.ProgressWaitMessage
Imports System.Data.SqlClient
Imports AccWinData
Imports AccWin.AccTools
Imports System.ComponentModel

Public Class DailyCreditDebit
    Inherits AccWin.AccTools.BaseForm

    Public Sub New()
        InitializeComponent()
        ' The company's calendar flag and mask are copied to both date boxes only when the end
        ' box's mask differs from the configured one, so the from box is assumed to match the to
        ' box.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

#Region "Events"
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ShowUnderConstruction()

    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    Private Sub DailyCredit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The range opens as today through today plus the slider value minus one; with the slider
        ' at 7 it spans seven days ending six days after today.
        txtDateFrom.DateValue = New PersianDate
        txtDateTo.DateValue = New PersianDate
        txtDateTo.AddDay(tbDays.Value - 1)
        ' Each of the five total-account checks runs independently and loading continues, so
        ' several messages can appear in turn before the form is usable.
        If SharedData.AppConfig.Company.TotalAccountBank.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountBank.TotalID = 0 Then
            AzMsgBox.Show("حساب كل بانك‌ها مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
        If SharedData.AppConfig.Company.TotalAccountAshkhas.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountAshkhas.TotalID = 0 Then
            AzMsgBox.Show("حساب كل اسناد اشخاص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
        If SharedData.AppConfig.Company.TotalAccountSherkat.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountSherkat.TotalID = 0 Then
            AzMsgBox.Show("حساب كل شرکت‌ها مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
        If SharedData.AppConfig.Company.TotalAccountDaryaftani.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountDaryaftani.TotalID = 0 Then
            AzMsgBox.Show("حساب كل اسناد دریافتنی مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
        If SharedData.AppConfig.Company.TotalAccountPardakhtani.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountPardakhtani.TotalID = 0 Then
            AzMsgBox.Show("حساب كل اسناد پرداختنی مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
    End Sub

#End Region
#Region " RefreshList "

    ''' <summary>
    ''' Each grid has its own dataset; these persist for the form's lifetime and are cleared and
    ''' rebound at the start of every refresh.
    ''' </summary>
    Dim dsoCashCredit As New dsTemp
    Dim dsoCashDebit As New dsTemp
    Dim dsoChequeCredit As New dsTemp
    Dim dsoChequeDebit As New dsTemp

    Private Sub RefreshList()
        dsoCashCredit.Clear()
        dsoCashDebit.Clear()
        dsoChequeCredit.Clear()
        dsoChequeDebit.Clear()
        dsCashCredit.DataSource = dsoCashCredit
        dsCashDebit.DataSource = dsoCashDebit
        dsChequeCredit.DataSource = dsoChequeCredit
        dsChequeDebit.DataSource = dsoChequeDebit
        Me.btnRefresh.Enabled = False

        Dim prgForm As ProgressWaitMessage = New ProgressWaitMessage("در حال محاسبه ...")
        prgForm.Minimum = 1
        prgForm.Maximum = 4
        prgForm.Value = 1
        prgForm.Show()
        prgForm.Refresh()

        Dim cmdTemp As New SqlCommand("", SharedData.MainConnection)
        ' The inner query groups every item whose header date part lies in the inclusive range by
        ' the four account levels, giving a count and the summed credit and debit. Title1 is the
        ' title of the deepest level present: DetailID2, then DetailID1, then control, then total,
        ' else an empty string.
        cmdTemp.CommandText = "select m.*, COALESCE (d2.Title, d1.Title, c.Title, t.Title, '') AS Title1 from" &
            "(select TotalID, ControlID, DetailID1, DetailID2, Count(*) as Num, Sum(Credit) as Credit, Sum(Debit) as Debit from AccDocItem where headerid in (select id from AccDocHeader where dbo.DatePart(DocDate) between @DateFrom and @DateTo) group by Totalid, ControlID, DetailID1, DetailID2) m " &
            "LEFT OUTER JOIN dbo.AccTotal as t on t.id = m.TotalID " &
            "LEFT OUTER JOIN dbo.AccControl as c on c.id = m.ControlID " &
            "LEFT OUTER JOIN dbo.AccDetail as d1 on d1.id = m.DetailID1 " &
            "LEFT OUTER JOIN dbo.AccDetail as d2 on d2.id = m.DetailID2"
        cmdTemp.Parameters.AddWithValue("@DateFrom", txtDateFrom.GeorgianValue)
        cmdTemp.Parameters.AddWithValue("@DateTo", txtDateTo.GeorgianValue)
        ' The command timeout is set to the connection's connect timeout.
        cmdTemp.CommandTimeout = cmdTemp.Connection.ConnectionTimeout

        Dim drpTemp As New SqlDataAdapter(cmdTemp)
        Try
            dsoTemp.Clear()
            drpTemp.Fill(dsoTemp.DailyCreditDebit)
            ' A row whose TotalID matches neither pair of configured accounts is dropped. Within a
            ' pair, a Value of exactly zero goes to the debit list because only a positive Value
            ' counts as creditor.
            For Each row As dsTemp.DailyCreditDebitRow In dsoTemp.DailyCreditDebit
                row.Title2 = ""
                If row.TotalID = SharedData.AppConfig.Company.TotalAccountSherkat.TotalID Or row.TotalID = SharedData.AppConfig.Company.TotalAccountAshkhas.TotalID Then
                    If row.Value > 0 Then
                        dsoCashCredit.DailyCreditDebit.AddDailyCreditDebitRow(row.TotalID, row.ControlID, row.DetailID1, row.DetailID2,
                                                                            row.Num, row.Credit, row.Debit, row.Title1, row.Title2)
                    Else
                        dsoCashDebit.DailyCreditDebit.AddDailyCreditDebitRow(row.TotalID, row.ControlID, row.DetailID1, row.DetailID2,
                                                                            row.Num, row.Credit, row.Debit, row.Title1, row.Title2)
                    End If
                End If
                If row.TotalID = SharedData.AppConfig.Company.TotalAccountPardakhtani.TotalID Or row.TotalID = SharedData.AppConfig.Company.TotalAccountDaryaftani.TotalID Then
                    If row.Value > 0 Then
                        dsoChequeCredit.DailyCreditDebit.AddDailyCreditDebitRow(row.TotalID, row.ControlID, row.DetailID1, row.DetailID2,
                                                                            row.Num, row.Credit, row.Debit, row.Title1, row.Title2)
                    Else
                        dsoChequeDebit.DailyCreditDebit.AddDailyCreditDebitRow(row.TotalID, row.ControlID, row.DetailID1, row.DetailID2,
                                                                            row.Num, row.Credit, row.Debit, row.Title1, row.Title2)
                    End If
                End If
            Next
            WaitMessage.Hide()
        Catch ex As Exception
            azExceptionShow.Show(ex, "", "")
        Finally
            ' The connection is closed only if it is open, and the progress form is removed
            ' whether the fill succeeded or not, so the labels below are still computed from
            ' whatever rows were distributed.
            If cmdTemp.Connection.State = ConnectionState.Open Then cmdTemp.Connection.Close()
            prgForm.Dispose()
            prgForm.Close()
        End Try
        WaitMessage.Show("در حال نمایش اطلاعات", "")
        ' The sums of the lists (a creditor's Value is its credit less debit, a debtor's the opposite) and their differences.
        Dim CashCredit As Decimal = SumOfValues(dsoCashCredit), CashDebit As Decimal = -SumOfValues(dsoCashDebit)
        Dim ChequeCredit As Decimal = SumOfValues(dsoChequeCredit), ChequeDebit As Decimal = -SumOfValues(dsoChequeDebit)
        Label9.Text = "جمع: " & CashCredit.ToString("#,0") & " ریال"
        Label8.Text = "جمع: " & CashDebit.ToString("#,0") & " ریال"
        Label12.Text = "ما به التفاوت: " & (CashCredit - CashDebit).ToString("#,0") & " ریال"
        Label11.Text = "جمع: " & ChequeCredit.ToString("#,0") & " ریال"
        Label10.Text = "جمع: " & ChequeDebit.ToString("#,0") & " ریال"
        Label13.Text = "ما به التفاوت: " & (ChequeCredit - ChequeDebit).ToString("#,0") & " ریال"
        WaitMessage.Hide()

        Me.btnRefresh.Enabled = True

    End Sub

    ''' <summary>
    ''' Compute returns DBNull when the table has no rows, which is mapped to 0 so an empty list
    ''' shows a sum of 0.
    ''' </summary>
    Private Shared Function SumOfValues(ByVal ds As dsTemp) As Decimal
        Dim Sum As Object = ds.DailyCreditDebit.Compute("Sum(Value)", "")
        Return If(IsDBNull(Sum), 0D, CDec(Sum))
    End Function

#End Region

    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim isEnabled As Boolean
        isEnabled = btnRefresh.Enabled
    End Sub


    Private Sub DailyCredit_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub tbDays_Scroll(sender As Object, e As EventArgs) Handles tbDays.Scroll
        lblDays.Text = tbDays.Value & " روز"
        ' The end date is rebuilt from the start date plus the slider value minus one. For
        ' example, a start on day 10 with the slider at 5 gives day 14.
        txtDateTo.DateValue = New PersianDate(txtDateFrom.DateValue.GeorgianValue)
        txtDateTo.AddDay(tbDays.Value - 1)
        txtDateTo.Refresh()
    End Sub

    Private Sub txtDate_Validating(sender As Object, e As CancelEventArgs) Handles txtDateFrom.Validating, txtDateTo.Validating
        Dim intDiff As Integer
        ' A negative difference between the end and start dates leaves the slider untouched.
        ' Otherwise the inclusive day count is the difference plus one.
        intDiff = PersianDate.Diff("D", txtDateTo.DateValue, txtDateFrom.DateValue)
        If intDiff < 0 Then Exit Sub
        If intDiff + 1 > tbDays.Maximum Then
            ' The maximum becomes a multiple of 7 that always exceeds the new value. For a
            ' difference of 30, CInt(30 / 7) is 4, so the maximum is 35 and the value is 31.
            tbDays.Maximum = 7 * (CInt(intDiff / 7) + 1)
        End If
        tbDays.Value = intDiff + 1
        lblDays.Text = tbDays.Value & " روز"
    End Sub


    Private Sub btnGraph_Click(sender As Object, e As EventArgs)
        ShowUnderConstruction()
    End Sub

    Private Sub tbDays_Validated(sender As Object, e As EventArgs) Handles tbDays.Validated
        ' The maximum is halved while the value is under half of it and the maximum is above 20,
        ' so the value always stays within range. For example, a maximum of 80 with a value of 10
        ' becomes 40 and then 20.
        While 2 * tbDays.Value < tbDays.Maximum AndAlso tbDays.Maximum > 20
            tbDays.Maximum = CInt(tbDays.Maximum / 2)
        End While
    End Sub


    Public Event ShowDocument As LedgerShow.ShowDocHandler
    ''' <summary>
    ''' A ShowDocument event passed to this method is re-raised unchanged from this form.
    ''' </summary>
    Private Sub frmLedgerShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    Private Sub DailyCreditDebit_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The two outer panels each take half the form's width, and each inner panel takes half of
        ' its parent's client width.
        Me.Panel6.Width = Me.ClientSize.Width / 2
        Me.Panel7.Width = Me.Panel6.ClientSize.Width / 2
        Me.Panel4.Width = Me.ClientSize.Width / 2
        Me.Panel10.Width = Me.Panel4.ClientSize.Width / 2
    End Sub
End Class
