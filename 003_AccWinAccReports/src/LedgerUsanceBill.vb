' Computes interest on a ledger account's running balance over each gap between transaction dates,
' and can post the resulting interest entries back into that ledger. The ShowDialog overload must
' run first: it stores the caller's ledger table and takes the end date and title from the panel.
' btnCalc_Click walks the ledger rows in date order and calls azLoanCalculator.Calculate for each
' gap. It fills dtAdd with ledger-shaped interest rows and the Usance table with display rows.
' btnInsertLendger_Click then adds dtAdd's rows, or their net total, to the caller's table. The
' nested calculator converts rate and term to a common unit and applies simple or compound growth.
Imports System.ComponentModel
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWinData
<CLSCompliant(True)> _
Partial Public Class LedgerUsanceBill
    Inherits BaseForm
#Region "Declaration"
    ''' <summary>
    ''' The caller's ledger table, assigned in ShowDialog; later steps fill missing due dates,
    ''' re-sort its default view and append interest rows to this same table object.
    ''' </summary>
    Private dtLedger As dsReports.AccDocumentGoodsDataTable
    Private _UseDateDue As Boolean = _UseDateDue
#End Region
#Region "Forms Code"
#Region "Member Initailization"
    ''' <summary>
    ''' Document-date ordering is the default; when UseDateDue is False both date-choice buttons are
    ''' hidden, so the calculation always orders by DocDate.
    ''' </summary>
    Sub New(ByVal UseDateDue As Boolean)
        InitializeComponent()

        rbDateDoc.Checked = True
        rbDateDoc.Visible = UseDateDue
        rbDateDue.Visible = UseDateDue
    End Sub

#End Region

    ''' <summary>
    ''' Must be used instead of the base ShowDialog, because btnCalc_Click and
    ''' btnInsertLendger_Click both rely on dtLedger being set here.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef DataTable As dsReports.AccDocumentGoodsDataTable, ByRef thePanel As LedgerPanel) As System.Windows.Forms.DialogResult
        dtLedger = DataTable
        txtDateTo.GeorgianValue = thePanel.txtDateTo.GeorgianValue

        txtTitle.Text = "محاسبه سود مانده دریافت/پرداخت) "
        ' Appends the selected account's title to the header text; with no account selected the
        ' header keeps only the fixed text.
        If thePanel.acAccount.SelectedRow IsNot Nothing Then txtTitle.Text &= " " & thePanel.acAccount.SelectedRow("Title")

        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Holds the interest rows from the most recent calculation in ledger row shape; cleared at
    ''' each calculation and read by btnInsertLendger_Click.
    ''' </summary>
    Private dtAdd As New dsReports.AccDocumentGoodsDataTable

    Private Sub btnCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        epMain.SetError(txtRate, "")
        ' A zero rate is rejected before any table is touched, so earlier results stay on screen.
        If txtRate.Value = 0 Then
            epMain.SetError(txtRate, "مقدار وارد نشده است.")
            txtRate.Focus()
            Return
        End If

        ' The term is always passed in days, because gaps below are day counts from DateDiff; only
        ' the rate unit, compounding mode and partial-period rule come from the form.
        Dim TermType As azLoanCalculator.TermTypes = azLoanCalculator.TermTypes.Day
        Dim RateType As azLoanCalculator.RateTypes = azLoanCalculator.RateTypes.Daily
        Dim LoanType As azLoanCalculator.LoanTypes = azLoanCalculator.LoanTypes.Daily
        Dim PartialType As azLoanCalculator.PartialTypes = azLoanCalculator.PartialTypes.Ingnore

        If rbRateDay.Checked Then
            RateType = azLoanCalculator.RateTypes.Daily
        ElseIf rbRateMonth.Checked Then
            RateType = azLoanCalculator.RateTypes.Monthly
        ElseIf rbRateYear.Checked Then
            RateType = azLoanCalculator.RateTypes.Yearly
        End If

        If rbLoanSimple.Checked Then
            LoanType = azLoanCalculator.LoanTypes.Simple
        ElseIf rbLoanDaily.Checked Then
            LoanType = azLoanCalculator.LoanTypes.Daily
        ElseIf rbLoanMonthly.Checked Then
            LoanType = azLoanCalculator.LoanTypes.Monthly
        ElseIf rbLoanYearly.Checked Then
            LoanType = azLoanCalculator.LoanTypes.Yearly
        End If

        If rbPartialIgnore.Checked Then
            PartialType = azLoanCalculator.PartialTypes.Ingnore
        ElseIf rbPartialDivide.Checked Then
            PartialType = azLoanCalculator.PartialTypes.Divide
        ElseIf rbPartialFull.Checked Then
            PartialType = azLoanCalculator.PartialTypes.Full
        End If

        Dim DateTitle = "DocDate"
        ' Ordering by due date needs EndDate on every row, so rows without one take their document
        ' date (and its local string form) in the caller's table.
        If rbDateDue.Checked Then
            DateTitle = "EndDate"
            For Each lr As dsReports.AccDocumentGoodsRow In dtLedger
                If lr.RowState <> DataRowState.Deleted AndAlso lr.IsEndDateNull Then
                    lr.EndDate = lr.DocDate
                    lr.EndDatePer = lr.DocDatePer
                End If
            Next
        End If

        ' Sorting the default view makes the loop below visit rows in ascending date order; the
        ' sort stays on the caller's table afterwards.
        dtLedger.DefaultView.Sort = DateTitle
        ' akh is the running balance, credit minus debit plus interest already accrued; res is
        ' that balance grown over a gap; sumUsance is the total interest.
        Dim res As Decimal = 0, akh As Decimal = 0, sumUsance As Decimal = 0
        Dim OldRow As dsReports.AccDocumentGoodsRow = Nothing, NewRow As dsReports.AccDocumentGoodsRow

        ' The grid is unbound while its source table is rebuilt and rebound at the end of the
        ' method.
        grdMain.DataSource = Nothing
        dtAdd.Clear()

        DsTemp.Usance.Clear()
        For Each r As DataRowView In dtLedger.DefaultView
            If OldRow Is Nothing Then
                OldRow = r.Row
            Else
                NewRow = r.Row
                ' The previous row's movement is added before measuring the gap, so interest
                ' accrues on the balance as it stood after that row.
                akh += OldRow.Credit - OldRow.Debit

                Dim DayChange As Decimal = DateDiff(DateInterval.Day, CDate(OldRow(DateTitle)), CDate(NewRow(DateTitle)))

                ' Rows on the same date give a zero gap and are merged: their movements accumulate
                ' into akh without any interest step.
                If DayChange > 0 Then
                    res = azLoanCalculator.Calculate(akh, DayChange, txtRate.Value, TermType, RateType, LoanType, PartialType)
                    ' Gaps that yield no interest produce no rows. A positive balance yields
                    ' positive interest, posted as credit; a negative balance grows more negative,
                    ' so res is below akh and the difference is posted as debit.
                    If res - akh <> 0 Then
                        sumUsance += res - akh

                        ' The generated row copies NewRow's EndDate, so a missing one is filled
                        ' from the document date first.
                        If NewRow.IsEndDateNull Then
                            NewRow.EndDate = NewRow.DocDate
                            NewRow.EndDatePer = NewRow.DocDatePer

                        End If

                        dtAdd.AddAccDocumentGoodsRow(0, 0, 0, NewRow.DocDate, 0, False, 0, 0, 0, 0,
                                                     0, IIf(akh > res, 0, res - akh),
                                                     IIf(akh > res, akh - res, 0),
                                                     "بابت سود «" & DayChange & "» روزه برای مانده " & akh.ToString("N0") & " ریال",
                                                     NewRow.EndDate, NewRow.EndDatePer, NewRow.DocDatePer, "", "", "", "", "سود", 0, 0, False, 0, 0, 0, 0, "", 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")

                        ' The display date comes from the matching string column, DocDatePer or
                        ' EndDatePer, chosen by suffixing the sort column name.
                        DsTemp.Usance.AddUsanceRow(1, akh, res - akh, NewRow(DateTitle & "Per"))

                    End If
                    ' Compounding across gaps: the next gap starts from the balance including this
                    ' gap's interest.
                    akh = res

                End If
                OldRow = r.Row

            End If
        Next

        ' The last row's movement is added here, and interest runs from its date to the form's end
        ' date. Unlike the loop, a row is added even when the interest is zero. If the end date is
        ' not after the last row, no final interest is added.
        If Not OldRow Is Nothing Then
            akh += OldRow.Credit - OldRow.Debit
            ' Example: last row on the 10th and end date on the 25th gives 15 days.
            Dim LastDayChange As Decimal = DateDiff(DateInterval.Day, CDate(OldRow(DateTitle)), txtDateTo.DateValue.GeorgianValue)
            If LastDayChange > 0 Then
                res = azLoanCalculator.Calculate(akh, LastDayChange, txtRate.Value, TermType, RateType, LoanType, PartialType)
                sumUsance += res - akh

                dtAdd.AddAccDocumentGoodsRow(0, 0, 0, txtDateTo.DateValue.GeorgianValue, 0, False, 0, 0, 0, 0,
                                             0, IIf(akh > res, 0, res - akh),
                                             IIf(akh > res, akh - res, 0),
                                             "بابت سود «" & LastDayChange & "» روزه برای مانده " & akh.ToString("N0") & " ریال",
                                             txtDateTo.DateValue.GeorgianValue, "", txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), "", "", "", "", "سود", 0, 0, False, 0, 0, 0, 0, "", 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")

                DsTemp.Usance.AddUsanceRow(1, akh, res - akh, txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))

                akh = res
            End If

        End If

        ' The result label shows the final balance with all interest included; the usance label
        ' shows only the summed interest, both rounded.
        lblResult.Value = Math.Round(akh)
        lblUsance.Value = Math.Round(sumUsance)

        grdMain.DataSource = DsTemp.Usance

    End Sub

    Private Sub cbShowDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DsTemp.Usance.Clear()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub rbLoanMonthly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLoanMonthly.CheckedChanged, rbLoanDaily.CheckedChanged, rbLoanSimple.CheckedChanged, rbLoanYearly.CheckedChanged
        ' The partial-period option applies only to monthly and yearly compounding, the only
        ' Calculate branches that read it.
        pnlPartialType.Enabled = rbLoanMonthly.Checked OrElse rbLoanYearly.Checked
    End Sub

    Private Sub miCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCalc.Click
        btnCalc.PerformClick()
    End Sub

    Private Sub btnInsertLendger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsertLendger.Click
        ' Detail mode copies each generated interest row into the ledger; otherwise one row with
        ' the net total is added. In both modes the added rows get a distinct back colour and the
        ' default fore colour.
        If rbInsertDetail.Checked Then
            For Each idr As dsReports.AccDocumentGoodsRow In dtAdd
                ' Only the last six constructor arguments differ from the source row's fields; the
                ' rest are carried over one to one.
                Dim AddedRow = dtLedger.AddAccDocumentGoodsRow(idr.ID, idr.Number, idr.UserNumber, idr.DocDate, idr.Flags, idr.IsPermanent, idr.ItemID, idr.TotalID, idr.ControlID, idr.DetailID1, idr.DetailID2, idr.Credit, idr.Debit, idr.Description, idr.EndDate, idr.EndDatePer, idr.DocDatePer, idr.TotalCode, idr.ControlCode, idr.DetailCode1, idr.DetailCode2, idr.AccTitle, idr.BackColor, idr.ForeColor, idr.Selected, idr.RelationID, idr.ShowOrder, idr.FactorNum, idr.Confirmed, idr.IsDebit, idr.SysName, idr.Code, idr.CreditPrev, idr.DebitPrev, idr.CostCenter, idr.Project, idr.Detail2Title, idr.TempNumber, idr.TempDate, idr.Detail1Title, idr.ControlTitle, idr.TotalTitle, 0, "-1", 0, 0)
                AddedRow.BackColor = Color.BurlyWood.ToArgb
                AddedRow.SetForeColorNull()
            Next
        Else
            ' Net interest over all generated rows: a positive sum is posted as credit, a negative
            ' one as debit of its absolute value, both dated at the end date. With no prior
            ' calculation dtAdd is empty and the row carries zeros.
            Dim sumPrev As Decimal = 0

            For Each jdr As dsReports.AccDocumentGoodsRow In dtAdd
                sumPrev += jdr.Credit - jdr.Debit
            Next

            Dim AddedRow = dtLedger.AddAccDocumentGoodsRow(0, 0, 0, txtDateTo.DateValue.GeorgianValue, 0, False, 0, 0, 0, 0, 0, IIf(sumPrev > 0, sumPrev, 0), IIf(sumPrev < 0, -sumPrev, 0), "جمع سود مانده حساب ", txtDateTo.DateValue.GeorgianValue, "", txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), "", "", "", "", "سود", 0, 0, False, 0, 0, 0, 0, "", 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")
            AddedRow.BackColor = Color.BurlyWood.ToArgb
            AddedRow.SetForeColorNull()

        End If

        ' The dialog closes after inserting, so the caller sees the changed table.
        Close()

    End Sub

    Private Sub LedgerUsanceBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        grdMain.ExportExcel(Me.Text, True, True)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Paper type and print region are disabled, and all rows are printed.
        Dim fr As New PrinterOptions
        With fr
            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .rbA4Portrait.IsChecked = True
            .gbPrintRegion.Enabled = True

            .gbPaperType.Enabled = False
            .gbSortOn.Enabled = True
            .gbPrintRegion.Enabled = False
            .rbPrintAll.IsChecked = True
        End With

        If fr.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim rpt As New LedgerUsanceBillPrint
            Dim Title As String = txtTitle.Text
            Dim RateType As String
            ' The labels mirror the radio buttons read in btnCalc_Click; the last label covers any
            ' case not matched before it.
            If rbRateDay.Checked Then
                RateType = "روزانه"
            ElseIf rbRateMonth.Checked Then
                RateType = "ماهانه"
            Else
                RateType = "سالانه"
            End If

            Dim LoanType As String
            If rbLoanSimple.Checked Then
                LoanType = "ساده"
            ElseIf rbLoanDaily.Checked Then
                LoanType = "مرکب روزانه"
            ElseIf rbLoanMonthly.Checked Then
                LoanType = "مرکب ماهانه"
            Else
                LoanType = "مرکب سالانه"
            End If
            ' The subtitle states the rate, its unit, the compounding mode and the end date.
            rpt.ShowReport(Title, DsTemp.Usance, fr, Me, "نرخ " & txtRate.Value & " درصد " & RateType & " به صورت " & LoanType & " تا تاریخ " & txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, False, "-"))
        End If
    End Sub

    ''' <summary>
    '''     یک کلاس کمکی برای حساب های مانده گیر داشتن که با توجه به تاریخهای دریافت و پرداخت
    '''     در هر مانده مدت نگهداری وجه و سود آن را محاسبه کند
    ''' </summary>
    ''' <remarks></remarks>
    <CLSCompliant(True)> _
    Public Class azLoanCalculator
        Enum LoanTypes
            Simple
            Daily
            Monthly
            Yearly
        End Enum
        Enum PartialTypes
            Ingnore
            Divide
            Full
        End Enum

        Public Enum RateTypes
            Daily
            Monthly
            Yearly
        End Enum

        Public Enum TermTypes
            Day
            Month
            Year
        End Enum

        ''' <summary>
        ''' Returns Amount grown by interest, not the interest alone; callers subtract the input
        ''' amount. Rates are percentages. A month is 30 days and a year 360 days. A yearly rate and
        ''' a monthly rate differ by a factor of 12. Amount is ByVal, so the caller's value is
        ''' unchanged.
        ''' </summary>
        Public Shared Function Calculate(ByVal Amount As Decimal, ByVal Term As Decimal, ByVal Rate As Decimal, ByVal TermType As TermTypes, ByVal RateType As RateTypes, ByVal LoanType As LoanTypes, Optional ByVal PartialType As PartialTypes = PartialTypes.Ingnore) As Decimal
            Try
                Dim Usance As Decimal = 0
                Select Case LoanType
                    Case LoanTypes.Simple
                        Select Case RateType
                            Case RateTypes.Monthly
                                Rate = Rate / 30
                            Case RateTypes.Yearly
                                Rate = Rate / 360
                        End Select
                        Select Case TermType
                            Case TermTypes.Month
                                Term = Term * 30
                            Case TermTypes.Year
                                Term = Term * 360
                        End Select
                        ' Example: 1,000,000 at a yearly 18 for 30 days gives Rate 0.05 per day,
                        ' Usance 30*1,000,000*0.05/100 = 15,000, so the result is 1,015,000.
                        Usance = Term * Amount * Rate / 100
                        Amount += Usance

                    Case LoanTypes.Daily
                        Select Case RateType
                            Case RateTypes.Monthly
                                Rate = Rate / 30
                            Case RateTypes.Yearly
                                Rate = Rate / 360
                        End Select
                        Select Case TermType
                            Case TermTypes.Month
                                Term = Term * 30
                            Case TermTypes.Year
                                Term = Term * 360
                        End Select
                        Usance = 0
                        ' Compounds once per whole day; a fractional day count is dropped by the
                        ' floor.
                        For i As Integer = 1 To Math.Floor(Term)
                            Usance = Amount * Rate / 100
                            Amount += Usance
                        Next

                    ' Rate and term are converted to months. Example: a term of 45 days becomes
                    ' 1.5 months and a daily rate is multiplied by 30.
                    Case LoanTypes.Monthly
                        Select Case RateType
                            Case RateTypes.Daily
                                Rate *= 30
                            Case RateTypes.Yearly
                                Rate /= 12
                        End Select
                        Select Case TermType
                            Case TermTypes.Day
                                Term /= 30
                            Case TermTypes.Year
                                Term *= 12
                        End Select
                        Usance = 0
                        Dim i As Integer = 1
                        For i = 1 To Math.Floor(Term)
                            Usance = Amount * Rate / 100
                            Amount += Usance
                        Next
                        ' After a For loop the counter is one past its limit, so this gives the
                        ' number of whole periods run, or 0 if none ran. Example: a term of 1.5
                        ' leaves i = 1, so 0.5 of a period remains.
                        i -= 1
                        If i < Term Then
                            ' For the remaining fraction of a period, Divide adds interest in
                            ' proportion to it, Full adds a whole period of interest, and Ingnore
                            ' adds none.
                            Select Case PartialType
                                Case PartialTypes.Divide
                                    Usance = (Term - i) * Amount * Rate / 100
                                    Amount += Usance
                                Case PartialTypes.Full
                                    Usance = Amount * Rate / 100
                                    Amount += Usance
                            End Select
                        End If

                    ' This branch works as the monthly branch does, but in years, with 360 days or
                    ' 12 months to the year.
                    Case LoanTypes.Yearly
                        Select Case RateType
                            Case RateTypes.Daily
                                Rate *= 360
                            Case RateTypes.Monthly
                                Rate *= 12
                            Case RateTypes.Yearly
                        End Select
                        Select Case TermType
                            Case TermTypes.Day
                                Term /= 360
                            Case TermTypes.Month
                                Term /= 12
                            Case TermTypes.Year
                        End Select
                        Usance = 0
                        Dim i As Integer = 1
                        For i = 1 To Math.Floor(Term)
                            Usance = Amount * Rate / 100
                            Amount += Usance
                        Next
                        i -= 1
                        If i < Term Then
                            Select Case PartialType
                                Case PartialTypes.Divide
                                    Usance = (Term - i) * Amount * Rate / 100
                                    Amount += Usance
                                Case PartialTypes.Full
                                    Usance = Amount * Rate / 100
                                    Amount += Usance
                            End Select
                        End If
                End Select

                Calculate = Amount
            Catch ex As Exception
                ' On any error the message is shown and Amount is returned as it stood, possibly
                ' with part of the interest already added.
                azExceptionShow.Show(ex, "", "وضعيت پيش بيني نشده در محاسبه سود")
                Calculate = Amount
            End Try
        End Function

    End Class

#End Region
End Class
