' Merges opening-balance rows from one account balance table into the main one, matching accounts
' by ID and code and netting each matched row's remaining debit against its remaining credit.
Imports System.Data.SqlClient
Imports AccWinData
Imports Telerik.WinControls.UI
Imports AccWin.AccTools
Imports CrystalDecisions.Shared
Imports AccWin.AccReports.MainReports.ReportFile
Imports AccWinData.dsReports
Partial Public Class BalanceShow
    Inherits BaseFormRad
#Region "سایر کدهای فراخوانی شده توسط رویداد های فرم "
#Region "محاسبه میزان بدهکار و بستانکاری اولیه حساب ها"
    Public Shared Sub CombineTables(dtMain As AccBalanceReportDataTable, dtInitial As AccBalanceReportDataTable)
        ' Load mode stays on until EndLoadData after the loop, while rows are updated and
        ' appended.
        dtMain.BeginLoadData()
        For Each R As AccBalanceReportRow In dtInitial
            Application.DoEvents()

            ' Initial rows whose debit and credit are both zero are skipped, even if they carry
            ' remaining amounts.
            If R.Credit > 0 OrElse R.Debit > 0 Then
                ' Only the first row matching both AccID and AccCode is updated.
                Dim rowArr As AccBalanceReportRow() = dtMain.Select("AccID=" & R.AccID & " AND AccCode='" & R.AccCode & "'")
                If rowArr.Length > 0 Then
                    rowArr(0).FirstDebit = R.Debit
                    rowArr(0).FirstCredit = R.Credit


                    rowArr(0).RemCredit += R.RemCredit
                    rowArr(0).RemDebit += R.RemDebit

                    ' When both remainders are nonzero, the smaller is subtracted from the larger:
                    ' RemDebit 500 and RemCredit 200 become 300 and 0.
                    If rowArr(0).RemDebit = 0 = False AndAlso rowArr(0).RemCredit = 0 = False Then

                        If rowArr(0).RemDebit >= rowArr(0).RemCredit Then

                            rowArr(0).RemDebit -= rowArr(0).RemCredit
                            rowArr(0).RemCredit = 0

                        Else
                            rowArr(0).RemCredit -= rowArr(0).RemDebit
                            rowArr(0).RemDebit = 0
                        End If

                    End If

                Else
                    ' Accounts with no match are appended from the initial row, with their color
                    ' columns left null.
                    Dim AddedRow As AccBalanceReportRow = dtMain.AddAccBalanceReportRow(0, 0, R.RemDebit, R.RemCredit, R.AccID, R.Title, R.Selected, R.AccCode.Trim, R.ReportCount, R.Level, R.Debit, R.Credit, 0, 0)
                    AddedRow.SetForeColorNull()
                    AddedRow.SetBackColorNull()

                End If
            End If
        Next
        dtMain.EndLoadData()


    End Sub
#End Region
#End Region
End Class
