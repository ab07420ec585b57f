' Reads accounting document lines for a ledger or journal report from each database ticked in
' pnlList, using one connection per ticked box. For each database it loads the account list and
' gets a SQL filter from ComputeLedgerFilter. It then points the shared daDocumentGoods adapter at
' that connection and gives it a query chosen by the detailed, brief or brief-by-date option. The
' loaded rows get descriptive titles, brief rows holding both credit and debit are split in two,
' and credit and debit totals are read into a second table. The adapter's original command text is
' restored after each database, so every pass starts from the same designed query.
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib.Language
Imports FenletorLib.AzNumericHelper

Partial Public Class LedgerPanel
    Inherits BaseForm


    ''' <summary>
    ''' Each ticked database is handled inside its own Try, so a failure shows an error and the loop
    ''' moves on to the next box.
    ''' </summary>
    Private Sub LoadLedgerData()

        Dim filter As String = ""
        Dim filterFrom As String = ""

        Dim cn As SqlClient.SqlConnection
        Dim dsAcc As New dsAccounts
        ' When cbSumOfPreviusePage is set, these add up the credit and debit totals tagged 3 and 4
        ' across all ticked databases.
        Dim SumFromPrvPage, SumToPrvPage As Decimal

        SumFromPrvPage = 0
        SumToPrvPage = 0

        ' Every control in pnlList is cast to CheckBox, so the panel must hold only check boxes.
        ' Each box's Tag selects the connection, and its Text labels the database in messages and
        ' in split rows.
        For Each rb As CheckBox In pnlList.Controls
            If rb.Checked = True Then
                Try
                    cn = PublicValues.GetConnection(rb.Tag)

                    Accounts.LoadAccList(dsAcc, cn, False, False)

                    Dim ok As Boolean
                    ok = False

1:

                    ' When the filter cannot be built, the database is skipped with a message.
                    ' Otherwise DoNext decides whether this whole section runs again at the end.
                    If ComputeLedgerFilter(dsAcc, filter, filterFrom) = False Then
                        FenletorLib.AzMsgBox.Show("اطلاعات " & rb.Text & vbCrLf & vbCrLf & "حساب با كد داده شده یافت نشد. چشم پوشی گردید.", "خطا در تولید گزارش")
                        Continue For
                    Else
                        ok = DoNext
                    End If
                    'load data
                    daDocumentGoods.SelectCommand.Connection = cn
                    ' The query timeout follows the connection's own timeout setting.
                    daDocumentGoods.SelectCommand.CommandTimeout = cn.ConnectionTimeout
                    ' Saved so the Finally block can restore it. Detailed mode appends a Where
                    ' clause to the existing text, and without the restore each later database
                    ' would append another one.
                    Dim sqlStr As String = daDocumentGoods.SelectCommand.CommandText
                    Dim dataTempMain As New dsReports.AccDocumentGoodsDataTable
                    Dim dtTotalValues As New DataTable
                    Try
                        If Me.rbDetailed.Checked Then
                            ' Detailed mode keeps the adapter's designed query and only adds the
                            ' filter.
                            daDocumentGoods.SelectCommand.CommandText &= " Where " & filter
                        ElseIf Me.rbBrief.Checked Then
                            ' Brief mode groups lines per document and total account, and also by
                            ' whether Credit is zero, so one document's credit and debit sums can
                            ' come back in separate rows. cbFullAccount keeps the control and
                            ' detail ids in the grouping; otherwise they are returned as 0.
                            If cbFullAccount.Checked = True Then
                                daDocumentGoods.SelectCommand.CommandText = "SELECT ID, Number, UserNumber, DocDate, " _
                                & "Flags, 0 as ItemID, TotalID, ControlID, DetailID1, DetailID2,IsPermanent" _
                                & ", Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(DocDate) as DocDatePer, 0 as Selected FROM " _
                                & "AccDocumentGoodsPhase2 WITH(NOLOCK) Where " _
                                & filter & " GROUP BY dbo.IsZero(Credit), ID, Number, UserNumber, DocDate," _
                                & " TotalID, ControlID, DetailID1, DetailID2, Flags, IsPermanent order by number"
                            Else
                                daDocumentGoods.SelectCommand.CommandText = "SELECT ID, Number, UserNumber, DocDate, " _
                                & "Flags, 0 as ItemID, TotalID, 0 as ControlID, 0 as DetailID1, 0 as DetailID2,IsPermanent" _
                                & ", Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(DocDate) as DocDatePer, 0 as Selected FROM " _
                                & "AccDocumentGoodsPhase2 WITH(NOLOCK) Where " _
                                & filter & " GROUP BY dbo.IsZero(Credit), ID, Number, UserNumber, DocDate, " _
                                & "TotalID, Flags, IsPermanent order by number"
                            End If
                        ElseIf rbBriefByDate.Checked Then
                            ' Brief-by-date mode first runs a stored procedure with the day count
                            ' and start date, then groups by TempNumber and TempDate instead of
                            ' document number and date.
                            daDocumentGoods.SelectCommand.Parameters.Clear()
                            daDocumentGoods.SelectCommand.CommandText = "CreateBreifByDateNumbers"
                            daDocumentGoods.SelectCommand.CommandType = CommandType.StoredProcedure
                            daDocumentGoods.SelectCommand.Parameters.Add("@DAYS", SqlDbType.Int)
                            daDocumentGoods.SelectCommand.Parameters("@DAYS").Value = CType(txtBriefByDateDays, NumericUpDown).Value
                            daDocumentGoods.SelectCommand.Parameters.Add("@StartDate", SqlDbType.DateTime)
                            daDocumentGoods.SelectCommand.Parameters("@StartDate").Value = txtDateFrom.DateValue.GeorgianValue
                            If daDocumentGoods.SelectCommand.Connection.State = ConnectionState.Closed Then daDocumentGoods.SelectCommand.Connection.Open()
                            daDocumentGoods.SelectCommand.ExecuteNonQuery()
                            daDocumentGoods.SelectCommand.Connection.Close()
                            ' Switched back to text before the grouping query, because the same
                            ' command object is reused for every later query.
                            daDocumentGoods.SelectCommand.CommandType = CommandType.Text
                            daDocumentGoods.SelectCommand.CommandText = "SELECT 0 as ID, TempNumber as Number, Min(UserNumber) as UserNumber, TempDate as DocDate, " _
                            & "Flags, 0 as ItemID, TotalID, 0 as ControlID, 0 as DetailID1, 0 as DetailID2,IsPermanent" _
                                & ", Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(TempDate) as DocDatePer, 0 as Selected FROM " _
                            & "AccDocumentGoodsPhase2 WITH(NOLOCK) Where " _
                            & filter & " GROUP BY dbo.IsZero(Credit), TempNumber, TempDate, " _
                            & "TotalID, Flags, IsPermanent  order by number"
                        End If
                        ' BeginLoadData and EndLoadData suspend notifications, index upkeep and
                        ' constraints while the adapter fills the table.
                        dataTempMain.BeginLoadData()
                        daDocumentGoods.Fill(dataTempMain)
                        dataTempMain.EndLoadData()

                        ' Each totals query returns two rows through UNION: the credit sum and
                        ' count with one tag, and the debit sum and count with the next tag. The
                        ' second query repeats this with tags 3 and 4. Both fills append to
                        ' dtTotalValues, so it ends with four rows.
                        daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*)" _
                        & " AS ValueCount, 1 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Credit > 0) AND " _
                        & filter _
                            & " UNION SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, " _
                            & "2 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Debit > 0) AND " _
                            & filter


                        daDocumentGoods.Fill(dtTotalValues)

                        daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*)" _
                        & " AS ValueCount, 3 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Credit > 0) AND " _
                        & filter _
                            & " UNION SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, " _
                            & "4 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Debit > 0) AND " _
                            & filter

                        daDocumentGoods.Fill(dtTotalValues)

                        If Me.rbBrief.Checked Then
                            Dim descr As String
                            ' The fixed text added to brief titles depends on the book type.
                            If Type <> AccTypes.BookType.Journal Then
                                descr = "به شرح مندرج در دفتر روزنامه"
                            Else
                                descr = "به شــرح سنـد"
                            End If
                            ' Rows are walked from the original last index down to 0. The rows
                            ' appended by the split below land at higher indexes, so they are
                            ' never visited again.
                            Dim rowIndex As Integer = dataTempMain.Count
                            While rowIndex > 0
                                rowIndex -= 1
                                Dim dr As dsReports.AccDocumentGoodsRow
                                dr = dataTempMain(rowIndex)
                                Dim title As String = ""
                                ' When no total account is found, the title starts empty and
                                ' TotalCode is left unset.
                                Dim totalRow As dsAccounts.AccTotalRow = dsAcc.AccTotal.FindByID(dr.TotalID)
                                If Not totalRow Is Nothing Then
                                    ' The code is put in parentheses and passed through
                                    ' StandardText with the configured digit-shape setting, then
                                    ' the account title is added.
                                    title = StandardText("(" & totalRow.Code & ") ", False, SharedData.AppConfig.Global.ChangeDigitShapes) & totalRow.Title
                                    dr.TotalCode = totalRow.Code
                                End If
                                If Type = AccTypes.BookType.Journal Then
                                    If SharedData.AppConfig.Global.ShowConstDescInJournal Then
                                        title &= " - " & descr
                                    End If
                                ElseIf SharedData.AppConfig.Global.ShowConstDescInLedgers Then
                                    title &= " - " & descr
                                End If
                                ' A grouped row with non-zero Credit can also hold a debit sum.
                                ' For example, Credit 500 with Debit 200 yields a new row carrying
                                ' 500 and a 0 in the next amount field, while the original row
                                ' keeps Debit 200 and has Credit set to 0.
                                If dr.Credit <> 0 AndAlso dr.Debit <> 0 Then
                                    Dim newDr As dsReports.AccDocumentGoodsRow
                                    newDr = dataTempMain.AddAccDocumentGoodsRow(dr.ID, dr.Number, dr.UserNumber, dr.DocDate _
                                    , dr.Flags, dr.IsPermanent _
                                        , dr.ItemID, dr.TotalID, 0, 0, 0 _
                                        , dr.Credit, 0 _
                                        , title, dr.DocDate, dr.DocDatePer _
                                    , dr.DocDatePer, If(totalRow Is Nothing, "", totalRow.Code), "", "", "" _
                                    , "", 0, 0, False, 0, 0, 0, 0, rb.Text, 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")
                                    newDr.SetForeColorNull()
                                    newDr.SetBackColorNull()
                                    dr.Credit = 0
                                End If
                                dr.Description = title
                            End While
                        Else
                            'اضافه کردن توضیحات بیشتر
                            If Type = AccTypes.BookType.Journal Then
                                For Each dr As dsReports.AccDocumentGoodsRow In dataTempMain
                                    Dim acRow As dsAccounts.AccListRow
                                    ' In journal mode, each row's description starts with the
                                    ' joinable code in parentheses and the title of the account
                                    ' found from its total, control and detail ids. When
                                    ' ShowDocDescInJournal is set, the original document text
                                    ' follows after a dash.
                                    acRow = SharedData.FindAccListRow(dr.TotalID, dr.ControlID, dr.DetailID1, dr.DetailID2, True, False)
                                    If SharedData.AppConfig.Global.ShowDocDescInJournal Then
                                        dr.Description = "(" & Common.MakeCodeJoinable(acRow.Code) & ") " & acRow.Title & " - " & dr.Description
                                    Else
                                        dr.Description = "(" & Common.MakeCodeJoinable(acRow.Code) & ") " & acRow.Title
                                    End If
                                Next
                            End If
                        End If
                    Finally
                        ' The command text is restored and the connection closed even when a query
                        ' fails, leaving the adapter ready for the next database.
                        daDocumentGoods.SelectCommand.CommandText = sqlStr
                        daDocumentGoods.SelectCommand.Connection.Close()
                    End Try
                    ' Aggregate queries without GROUP BY always return one row each, and the tags
                    ' differ, so the table always holds four rows. Rows are matched by their tag
                    ' column rather than by position, because UNION does not fix row order. A NULL
                    ' sum, which is returned when no line matches, is skipped.
                    If cbSumOfPreviusePage.Checked Then
                        For i As Integer = 0 To 3
                            Dim val As Object = dtTotalValues.Rows(i)(2)

                            If val = 3 Then
                                If dtTotalValues.Rows(i)(0) IsNot DBNull.Value Then
                                    SumFromPrvPage += dtTotalValues.Rows(i)(0)
                                End If
                            ElseIf val = 4 Then
                                If dtTotalValues.Rows(i)(0) IsNot DBNull.Value Then
                                    SumToPrvPage += dtTotalValues.Rows(i)(0)
                                End If
                            End If
                        Next
                    End If

                    ' While the last DoNext value was True, control jumps back to the filter step
                    ' for the same database and reuses its connection.
                    If ok Then GoTo 1
                Catch ex As Exception
                    ' Any error for this database is shown, and the loop continues with the next
                    ' ticked box.
                    FenletorLib.azExceptionShow.Show(ex, "", "")
                End Try
            End If
        Next

        ' Runs once, after all ticked databases have been processed.
        acAccount.SelectAll()
    End Sub
End Class
