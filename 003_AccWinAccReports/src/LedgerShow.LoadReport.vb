Imports FenletorTools
Imports FenletorLib
Imports AccData
Imports AccWin.AccTools
Imports AccWinData

Partial Public Class LedgerShow
    Inherits BaseFormRad


    ''' <summary>
    ''' Loads dsMain.AccDocumentGoods from one of three sources, in order of precedence: the
    ''' ledger form, the search form, or _TableName with _Filter. It fills totals, counts and
    ''' labels, then applies any preselection and end-date range, and binds the grid.
    ''' </summary>
    Private Sub LoadReport()
        ' LastNumber is set back to 0 at the start of every load, before any branch is chosen, so
        ' the ledger, search and table paths all begin from the same value.
        LastNumber = 0
        ' F, FPrev and FMinNum are SQL WHERE fragments. In ledger mode ComputeLedgerFilter fills
        ' all three. In search mode ComputeDocSearchFilter fills F and FPrev. In table mode only F
        ' is built, inline. F bounds the report rows and feeds the range sums (tags 1 and 2).
        ' FPrev feeds the prior sums (tags 3 and 4). FMinNum is the base that brief-by-date mode
        ' combines with TempNumber.
        Dim F As String, FPrev As String, FMinNum As String
        ' The three fragments start as empty strings, so each holds a defined value even on paths
        ' that never assign it.
        F = ""
        FPrev = ""
        FMinNum = ""
        ' The wait cursor stays on through the preselection, the end-date filtering and
        ' CreateSellfactorItems at the bottom of the method. It is set back to the default only
        ' after the grid has moved to its last row.
        Cursor = Cursors.WaitCursor

        ' The branches are tested with If / ElseIf, so a set _LedgerForm wins even when
        ' _SearchForm or _TableName is also set. Only one of the three loaders runs per call.
        If _LedgerForm IsNot Nothing Then
            ' With combined reports the whole load is handed to LoadLedgerData, and nothing
            ' else in this branch runs.
            If AccToolsSettings.UseCombinedReports = True Then
                ' After LoadLedgerData returns, control skips the rest of the ledger branch but
                ' still reaches the common tail of this method. The preselection, end-date
                ' filtering, AcceptChanges, CreateSellfactorItems and MoveLast therefore also
                ' apply to what it loaded.
                LoadLedgerData()
                ' The person-info checkbox is hidden in combined mode and shown in the separate
                ' ledger path below. The search and table branches also hide it.
                cbDescriptionFromPersonInfo.Visible = False
            Else
                cbDescriptionFromPersonInfo.Visible = True

                ' Inside this With, a leading dot refers to the ledger form. The nested With on
                ' daDocumentGoods.SelectCommand in detailed mode switches the dot to the command
                ' object for that one statement.
                With _LedgerForm

                    ' The description is taken from the person info only for account types 2
                    ' and 3; other types leave txtDescription as it is.
                    If cbDescriptionFromPersonInfo.Checked = True AndAlso .acAccount.SelectedRow IsNot Nothing Then
                        If DirectCast(.acAccount.SelectedRow, dsAccounts.AccListRow).Type = 2 OrElse DirectCast(.acAccount.SelectedRow, dsAccounts.AccListRow).Type = 3 Then
                            Dim Row As dsAccounts.AccPersonInfoRow
                            ' FindPersonInfo can return Nothing. That case and a person row with a
                            ' null Description both clear txtDescription, so a stale description
                            ' from an earlier load never remains.
                            Row = Common.FindPersonInfo(DirectCast(.acAccount.SelectedRow, dsAccounts.AccListRow))
                            If Row IsNot Nothing Then
                                ' IsDescriptionNull is tested before reading Description because a
                                ' typed data row throws when a DBNull column is read through its
                                ' typed property.
                                If Row.IsDescriptionNull Then
                                    txtDescription.Text = ""
                                Else
                                    txtDescription.Text = Row.Description
                                End If
                            Else
                                txtDescription.Text = ""
                            End If
                        End If
                    End If
                    ' The grid is unbound while the table is cleared, refilled, split, collapsed
                    ' and re-sorted. It is bound again to the table's DefaultView at the end of
                    ' this branch.
                    grdMainNoAutoSize.DataSource = Nothing

                    ' The goods button is enabled for every book type except the journal.
                    btnGoods.Enabled = (.Type <> AccTypes.BookType.Journal)
                    ' ComputeLedgerFilter reads the ledger form's choices and writes the three
                    ' fragments into F, FPrev and FMinNum. Every query below is built from these
                    ' strings.
                    .ComputeLedgerFilter(F, FPrev, FMinNum)
                    ' The connection is assigned on every load, so the adapter always uses the
                    ' current shared main connection.
                    daDocumentGoods.SelectCommand.Connection = SharedData.MainConnection
                    Dim CmdText As String
                    ' Detailed mode appends to this base text, while both brief modes replace it
                    ' outright. The sum queries further down replace it again. The saved copy is
                    ' what the Finally block puts back.
                    CmdText = daDocumentGoods.SelectCommand.CommandText
                    ' The command may run as long as the connection's timeout allows; both
                    ' values are in seconds.
                    daDocumentGoods.SelectCommand.CommandTimeout = SharedData.MainConnection.ConnectionTimeout
                    ' dtPrev is an untyped table that collects the rows of both sum queries. Its
                    ' columns are read by position: 0 is the sum, 1 is the count and 2 is the tag.
                    Dim dtPrev As New DataTable
                    Try
                        ' Fill appends, so rows from the previous load are cleared first.
                        dsMain.AccDocumentGoods.Clear()

                        ' The document button starts enabled on each ledger load. Only the
                        ' brief-by-date path disables it again.
                        btnShowDoc.Enabled = True


                        ' Three modes are handled: rbDetailed, rbBrief, and anything else, which
                        ' is treated as brief-by-date. Later steps test rbBriefByDate by name, so
                        ' exactly one of the three buttons is expected to be checked.
                        If .rbDetailed.Checked Then
                            With daDocumentGoods.SelectCommand
                                ' Detailed mode only appends the range filter to the base
                                ' command text.
                                .CommandText += " Where " & F
                            End With
                        ' Both brief queries return ItemID as 0 and a fixed description for every
                        ' grouped row. The split-and-describe loop further down then rewrites
                        ' Description from the account list.
                        ElseIf .rbBrief.Checked Then
                            If .cbFullAccount.Checked Then
                                ' Brief mode, whole account: amounts are summed per document
                                ' and account under the fixed description text. Grouping also
                                ' on dbo.IsZero(Credit) keeps rows that differ in that value
                                ' apart.
                                daDocumentGoods.SelectCommand.CommandText = "SELECT ID, Number, UserNumber, DocDate, Flags, 0 as ItemID, TotalID, ControlID, DetailID1, DetailID2,IsPermanent, " &
            "Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(DocDate) as DocDatePer, 0 as Selected FROM AccDocumentGoods WITH(NOLOCK) Where " & F &
            " GROUP BY dbo.IsZero(Credit), ID, Number, UserNumber, DocDate, TotalID, ControlID, DetailID1, DetailID2, Flags, IsPermanent order by number, Debit desc"
                            Else
                                ' Without cbFullAccount the sub-account IDs are returned as 0
                                ' and left out of GROUP BY, so amounts roll up to TotalID
                                ' within each document.
                                daDocumentGoods.SelectCommand.CommandText = "SELECT ID, Number, UserNumber, DocDate, Flags, 0 as ItemID, TotalID, 0 as ControlID, 0 as DetailID1, 0 as DetailID2,IsPermanent, " &
            "Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(DocDate) as DocDatePer, 0 as Selected FROM AccDocumentGoods WITH(NOLOCK) Where " & F &
            " GROUP BY dbo.IsZero(Credit), ID, Number, UserNumber, DocDate, TotalID, Flags, IsPermanent order by number, Debit desc"
                            End If

                        Else
                            ' Brief-by-date mode. The stored procedure is executed before the
                            ' grouped SELECT below, which reads TempNumber and TempDate in
                            ' place of Number and DocDate.
                            daDocumentGoods.SelectCommand.CommandText = "CreateBreifByDateNumbers"
                            ' The adapter's own command object runs the procedure. Its CommandType
                            ' and Parameters must therefore be reset before the grouped SELECT and
                            ' the sum queries reuse it.
                            daDocumentGoods.SelectCommand.CommandType = CommandType.StoredProcedure
                            daDocumentGoods.SelectCommand.Parameters.Clear()
                            ' @DAYS takes the day span from txtBriefByDateDays. @StartDate takes
                            ' the Gregorian value of the range start from txtDateFrom.
                            daDocumentGoods.SelectCommand.Parameters.Add("@DAYS", SqlDbType.Int)
                            daDocumentGoods.SelectCommand.Parameters("@DAYS").Value = .txtBriefByDateDays.Value
                            daDocumentGoods.SelectCommand.Parameters.Add("@StartDate", SqlDbType.DateTime)
                            daDocumentGoods.SelectCommand.Parameters("@StartDate").Value = .txtDateFrom.DateValue.GeorgianValue
                            ' ExecuteNonQuery needs an open connection, unlike Fill, which
                            ' opens and closes a closed connection by itself.
                            If daDocumentGoods.SelectCommand.Connection.State = ConnectionState.Closed Then daDocumentGoods.SelectCommand.Connection.Open()
                            daDocumentGoods.SelectCommand.ExecuteNonQuery()
                            ' The connection is closed right after the procedure runs. Fill below
                            ' then opens and closes it on its own, as it does for a closed
                            ' connection.
                            daDocumentGoods.SelectCommand.Connection.Close()
                            ' Parameters are cleared and CommandType is reset to Text because
                            ' the same command object runs the text queries that follow. A
                            ' leftover StoredProcedure type would make those queries fail.
                            daDocumentGoods.SelectCommand.Parameters.Clear()
                            daDocumentGoods.SelectCommand.CommandType = CommandType.Text

                            ' Every row of this query has ID 0, so in this mode DocIDs ends up
                            ' holding only "#0" entries. Of the queries written out in this
                            ' method, only this one returns the Confirmed column.
                            daDocumentGoods.SelectCommand.CommandText = "SELECT 0 as ID, TempNumber as Number, min(UserNumber) as UserNumber, TempDate as DocDate, Flags, 0 as ItemID, TotalID, 0 as ControlID, 0 as DetailID1, 0 as DetailID2,IsPermanent, " &
            "Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(tempDate) as DocDatePer, 0 as Selected, Confirmed FROM AccDocumentGoods WITH(NOLOCK) Where " & F &
            " GROUP BY dbo.IsZero(Credit), TempNumber, TempDate, TotalID, Flags, IsPermanent, Confirmed order by number"

                            ' Rows in this mode carry ID 0 and TempNumber in place of a document
                            ' number, so the document button is turned off for them.
                            btnShowDoc.Enabled = False

                        End If

                        ' One Fill serves all three modes. It runs whatever command text the
                        ' chosen mode left, and in brief-by-date mode the procedure has already
                        ' run by this point.
                        daDocumentGoods.Fill(dsMain.AccDocumentGoods)

                        ' In brief-by-date mode each row gets prior credit and debit amounts from
                        ' all earlier TempNumbers. The loop is skipped when the fill returned no
                        ' rows.
                        If .rbBriefByDate.Checked AndAlso dsMain.AccDocumentGoods.Count > 0 Then
                            Dim PrevNum As Integer
                            PrevNum = 0
                            ' dtAmaniPrev is a typed table reused for every distinct Number. It
                            ' holds the per-TotalID sums of all rows whose TempNumber is below the
                            ' current Number.
                            Dim dtAmaniPrev As New dsReports.AccDocumentGoodsDataTable

                            ' The grouped query orders by number, so rows sharing a Number arrive
                            ' together. The prior query runs once per distinct Number. Numbers 1,
                            ' 1, 2 cause two queries. PrevNum starts at 0, so leading rows with
                            ' Number 0 trigger no query and find dtAmaniPrev empty.
                            For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                                If Row.Number <> PrevNum Then
                                    PrevNum = Row.Number

                                    ' For the rows of Number 3, this sums rows with TempNumber 1
                                    ' and 2 inside FMinNum and groups them by TotalID. ControlID
                                    ' and both detail IDs come back as 0.
                                    daDocumentGoods.SelectCommand.CommandText = "SELECT 0 as ID, 0 as Number, 0 as UserNumber, 0 as ItemID, TotalID, 0 as ControlID, 0 as DetailID1, 0 as DetailID2,0 as IsPermanent, " &
                             "Sum(Credit) as Credit, Sum(Debit) as Debit, '' as Description, 0 as Selected FROM AccDocumentGoods WITH(NOLOCK) Where " & FMinNum &
                             " AND TempNumber < " & PrevNum & " GROUP BY dbo.IsZero(Credit), TotalID"


                                    ' Fill appends to a table rather than replacing its
                                    ' contents, so the previous number's totals are cleared
                                    ' first.
                                    dtAmaniPrev.Clear()

                                    daDocumentGoods.Fill(dtAmaniPrev)

                                End If

                                ' When the prior query returned nothing, neither CreditPrev nor
                                ' DebitPrev is touched for this row.
                                If dtAmaniPrev.Count > 0 Then

                                    If Row.Credit > 0 Then
                                        Dim Rows() As dsReports.AccDocumentGoodsRow
                                        ' Prior rows carry ControlID, DetailID1 and DetailID2 of
                                        ' 0, and so do brief-by-date rows. The match therefore
                                        ' comes down to TotalID and the side, credit here and
                                        ' debit below.
                                        Rows = dtAmaniPrev.Select("Credit>0 AND TotalID=" & Row.TotalID & " AND ControlID=" & Row.ControlID & " AND DetailID1=" & Row.DetailID1 & " AND DetailID2=" & Row.DetailID2)
                                        ' A value is copied only on exactly one match. With no
                                        ' match or several, CreditPrev keeps the value it was
                                        ' loaded with; the same rule applies to DebitPrev
                                        ' below.
                                        If Rows.Length = 1 Then
                                            Row.CreditPrev = Rows(0).Credit
                                        End If

                                    End If

                                    ' The debit side is checked independently of the credit side.
                                    ' A row with both sides above 0 can take both prior values.
                                    If Row.Debit > 0 Then
                                        Dim Rows() As dsReports.AccDocumentGoodsRow
                                        Rows = dtAmaniPrev.Select("Debit>0 AND TotalID=" & Row.TotalID & " AND ControlID=" & Row.ControlID & " AND DetailID1=" & Row.DetailID1 & " AND DetailID2=" & Row.DetailID2)
                                        If Rows.Length = 1 Then
                                            Row.DebitPrev = Rows(0).Debit
                                        End If

                                    End If

                                End If
                            Next

                        End If


                        ' Each UNION branch is an aggregate with no GROUP BY, so it always
                        ' returns exactly one row, even when nothing matches; SUM is then NULL
                        ' and COUNT is 0. The third column tags the branch: 1 is credit and 2
                        ' is debit inside the range F. Because the tags differ, UNION cannot
                        ' fold the two rows into one when their sums and counts happen to be
                        ' equal.
                        daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*) AS ValueCount, 1 FROM dbo.AccDocumentGoods WITH(NOLOCK) " &
                            "WHERE (Credit > 0) AND " & F & " UNION " &
                            "SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, 2 FROM dbo.AccDocumentGoods WITH(NOLOCK) " &
                            "WHERE (Debit > 0) AND " & F

                        ' The first fill adds two rows to dtPrev, tagged 1 and 2, for credit and
                        ' debit within F.
                        daDocumentGoods.Fill(dtPrev)

                        ' The second pair reads the same sums over FPrev and tags them 3 and 4.
                        ' They become the prior-page sums, SumCreditPrev and SumDebitPrev.
                        daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*) AS ValueCount, 3 FROM dbo.AccDocumentGoods WITH(NOLOCK) " &
                            "WHERE (Credit > 0) AND " & FPrev & " UNION " &
                            "SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, 4 FROM dbo.AccDocumentGoods WITH(NOLOCK) " &
                            "WHERE (Debit > 0) AND " & FPrev

                        ' After this fill dtPrev holds exactly four rows, one per tag. The tag
                        ' loop further down reads indices 0 to 3.
                        daDocumentGoods.Fill(dtPrev)

                        ' Both brief modes take this path. Their counts are made by hand here
                        ' because the grouped rows do not match the COUNT(*) of the sum queries.
                        ' Detailed mode takes its counts from those queries instead.
                        If .rbDetailed.Checked = False Then
                            Dim DocConstDesc As String
                            ' The constant text is chosen by book type: journals use one fixed
                            ' text, and all other books use the other.
                            If _LedgerForm.Type <> AccTypes.BookType.Journal Then
                                DocConstDesc = "به شرح مندرج در دفتر روزنامه"
                            Else
                                DocConstDesc = "به شــرح سنـد"
                            End If
                            ' The loop walks backwards from the original count. Split copies are
                            ' appended at the end of the table, so they are never visited. With
                            ' three rows, indices 2, 1 and 0 are read, and a copy added at index 3
                            ' is skipped.
                            Dim Index As Integer = dsMain.AccDocumentGoods.Count
                            ' Both item counters restart at 0 here because the loop below rebuilds
                            ' them from the rows. lblTotalItem gets a placeholder that is replaced
                            ' once the final row count is known.
                            lblCreditItem.Value = 0
                            lblDebitItem.Value = 0
                            lblTotalItem.Text = "«خالی»"
                            While Index > 0
                                Index -= 1
                                Dim Row As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods(Index)

                                Dim Desc As String = ""
                                Dim AccountRow As dsAccounts.AccListRow
                                ' The row's four IDs locate its account. In brief mode without
                                ' cbFullAccount the sub-account IDs are 0, so the lookup is made
                                ' at total-account level.
                                AccountRow = SharedData.FindAccListRow(Row.TotalID, Row.ControlID, Row.DetailID1, Row.DetailID2, False, True)
                                If AccountRow IsNot Nothing Then
                                    ' The text is "(code) title", with the code passed through
                                    ' MakeCodeJoinable. A row whose account is not found gets
                                    ' an empty base description.
                                    Desc = Language.StandardText($"({Common.MakeCodeJoinable(AccountRow.Code)}) ", False) & AccountRow.Title
                                    ' Pieces 0 to 3 of the account code fill the four code
                                    ' columns. The rbTypeUnCombined sort later orders rows by
                                    ' these columns.
                                    Row.TotalCode = Common.CodeSplit(AccountRow.Code, 0)
                                    Row.ControlCode = Common.CodeSplit(AccountRow.Code, 1)
                                    Row.DetailCode1 = Common.CodeSplit(AccountRow.Code, 2)
                                    Row.DetailCode2 = Common.CodeSplit(AccountRow.Code, 3)
                                    ' The title is trimmed before it is stored, so padding from
                                    ' the account list does not reach the grid.
                                    Row.AccTitle = AccountRow.Title.Trim
                                End If
                                ' Journals follow ShowConstDescInJournal, and every other book
                                ' follows ShowConstDescInLedgers. Either flag appends " - " and
                                ' the constant text to the account description.
                                If .Type = AccTypes.BookType.Journal Then
                                    If SharedData.AppConfig.Global.ShowConstDescInJournal Then
                                        Desc &= " - " & DocConstDesc
                                    End If
                                Else
                                    If SharedData.AppConfig.Global.ShowConstDescInLedgers Then
                                        Desc &= " - " & DocConstDesc
                                    End If
                                End If
                                ' A grouped row with both sides non-zero is split in two. The
                                ' copy added here carries only the credit, with ControlID and
                                ' both detail IDs set to 0, and the original keeps only the
                                ' debit. Each half is counted once, so one such row adds one
                                ' credit item and one debit item.
                                If Row.Credit <> 0 AndAlso Row.Debit <> 0 Then
                                    Dim newRow As dsReports.AccDocumentGoodsRow
                                    ' The copy keeps the original's document fields, CreditPrev
                                    ' and DebitPrev. Its Debit is 0, and its description is the
                                    ' Desc just built. Because it is added at the table's end, the
                                    ' backward loop does not reach it.
                                    newRow = dsMain.AccDocumentGoods.AddAccDocumentGoodsRow(Row.ID, Row.Number, Row.UserNumber, Row.DocDate, Row.Flags, Row.IsPermanent, Row.ItemID,
        Row.TotalID, 0, 0, 0, Row.Credit, 0, Desc, Row.DocDate, Row.DocDatePer, Row.DocDatePer, AccountRow.Code, "", "", "", "", 0, 0, False, 0, 0, 0, 0, "", Row.CreditPrev, Row.DebitPrev, 0, 0, "",
                                        0, Now.Date, "", "", "", 0, "-1")
                                    ' The copy's colours are set to null, so it has no colour of
                                    ' its own until the colouring passes further down run.
                                    newRow.SetForeColorNull()
                                    newRow.SetBackColorNull()
                                    lblCreditItem.Value += 1
                                    ' Clearing Credit makes the two checks below count only the
                                    ' debit side of the original. With credit 300 and debit 500,
                                    ' the copy holds credit 300, the original holds debit 500, and
                                    ' each counter rises by one.
                                    Row.Credit = 0
                                End If
                                If Row.Credit > 0 Then
                                    lblCreditItem.Value += 1
                                End If
                                If Row.Debit > 0 Then
                                    lblDebitItem.Value += 1
                                End If
                                ' The original row gets Desc only after the split; the copy
                                ' was given the same Desc when it was created.
                                Row.Description = Desc
                            End While
                        Else ' .rbDetailed was checked 
                            ' Detailed journal rows: the description is rebuilt as "(code)
                            ' title", and the line's own description is appended only when
                            ' ShowDocDescInJournal is on. A row without a title or code gets
                            ' the fixed not-found text instead.
                            If _LedgerForm.Type = AccTypes.BookType.Journal Then 'Show description in journal form
                                ' Only journal books rebuild descriptions in detailed mode.
                                ' Detailed ledger rows keep the description the base query
                                ' returned.
                                For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                                    ' The line's own description is saved before it is
                                    ' overwritten, so it can be appended after the account text.
                                    Dim Desc As String = Row.Description
                                    If Row.IsAccTitleNull OrElse Row.IsCodeNull Then
                                        Row.Description = "(حساب یافت نشد)"
                                    Else
                                        Row.Description = $"({Common.MakeCodeJoinable(Row.Code)}) {Row.AccTitle}"
                                    End If

                                    If SharedData.AppConfig.Global.ShowDocDescInJournal Then
                                        Row.Description &= " - " & Desc
                                    End If
                                Next
                            End If
                        End If

                    Finally
                        ' This runs even when a query throws, so the base command text
                        ' survives a failed load.
                        daDocumentGoods.SelectCommand.CommandText = CmdText
                    End Try
                    ' Account and code labels are filled only for non-journal books. The journal
                    ' path hides them and their captions.
                    If .Type <> AccTypes.BookType.Journal Then
                        ' With more than one account chosen on AccForm, the selected titles and
                        ' codes are joined with a separator. Otherwise the single acAccount
                        ' selection is shown.
                        If .AccForm.Count > 1 Then
                            lblAccount.Text = ""
                            lblCode.Text = ""
                            ' Controls 1 through 14 are read.
                            For Index As Integer = 1 To 14
                                If .AccForm.acControls(Index).SelectedRow IsNot Nothing Then
                                    Dim acControl As AccTools.AccAccountFull
                                    acControl = .AccForm.acControls(Index)
                                    ' SelectedRow is read by column name, so the Title and Code
                                    ' columns must exist on the account control's row.
                                    lblAccount.Text &= " و " & acControl.SelectedRow("Title")
                                    lblCode.Text &= " و " & acControl.SelectedRow("Code")
                                    acControl = Nothing
                                End If
                            Next
                            ' Each selected control adds a three-character separator before
                            ' its text, and Substring(3) strips the leading one.
                            lblAccount.Text = lblAccount.Text.Substring(3)
                            lblCode.Text = lblCode.Text.Substring(3)
                        Else
                            ' With no account selected, both labels are left empty.
                            If .acAccount.SelectedRow Is Nothing Then
                                lblAccount.Text = ""
                                lblCode.Text = ""
                            Else
                                lblAccount.Text = ""
                                lblCode.Text = ""
                                If .acAccount.SelectedRow IsNot Nothing Then
                                    lblAccount.Text = .acAccount.SelectedRow("Title")
                                    lblCode.Text = .acAccount.SelectedRow("Code")
                                End If
                            End If
                        End If

                        ' Both labels and their captions Label3 and Label7 are made visible again.
                        ' An earlier journal or search load may have hidden them.
                        lblAccount.Visible = True
                        lblCode.Visible = True
                        Label3.Visible = True
                        Label7.Visible = True

                        ' Each book type tests its own bit of CurUser.Access.Reports to enable
                        ' printing: 2, 8, 32 and 128 in case order. There is no Case Else, so any
                        ' other type leaves btnPrint and lblTitle as they were.
                        Select Case .Type
                            Case AccTools.AccTypes.BookType.Total
                                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 2L) > 0
                                lblTitle.Text = "دفتــــــــر كـــــــــل"
                            Case AccTools.AccTypes.BookType.Control
                                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 8L) > 0
                                lblTitle.Text = "دفتــــــــر مـعـیـــــن"
                            Case AccTools.AccTypes.BookType.Detail1
                                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 32L) > 0
                                lblTitle.Text = "دفتــــــــر تفصیــــلی"
                            Case AccTools.AccTypes.BookType.Detail2
                                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 128L) > 0
                                lblTitle.Text = "دفتــر تفصیلی در تفصیلی"
                        End Select
                    Else
                        ' The journal tests bit 512 of the same access value.
                        btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 512L) > 0
                        lblAccount.Visible = False
                        lblCode.Visible = False
                        Label3.Visible = False
                        Label7.Visible = False
                        lblTitle.Text = "دفتــــــــر روزنــامه"
                    End If
                    ' The period labels show a date range for by-date and by-all, a due-date range
                    ' for by-end-date, and the document number range otherwise. Dates use the
                    ' company flags TarikhShamsi and TarikhBaGharn, with "/" as the separator.
                    If .rbByDate.Checked = True OrElse .rbByAll.Checked = True Then
                        lblFrom.Text = "از تاریخ: "
                        lblTo.Text = "تا تاریخ: "
                        lblFromValue.Text = .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                        lblToValue.Text = .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    ElseIf .rbByEndDate.Checked = True Then
                        lblFrom.Text = "از سررسید:"
                        lblTo.Text = "تا سررسید:"
                        lblFromValue.Text = .txtEndDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                        lblToValue.Text = .txtEndDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    Else
                        lblFrom.Text = "از سند:"
                        lblTo.Text = "تا سند:"
                        ' Document numbers are shown exactly as the number boxes hold them, with
                        ' no formatting.
                        lblFromValue.Text = .txtDocFrom.Value
                        lblToValue.Text = .txtDocTo.Value
                    End If

                    If _LedgerForm IsNot Nothing Then
                        ' A cost-center range is shown only when both ends are chosen and
                        ' differ; otherwise the From value alone is shown, if one is chosen.
                        ' Projects below follow the same rule.
                        If _LedgerForm.acCostCenterFrom.SelectedRow IsNot Nothing AndAlso _LedgerForm.acCostCenterTo.SelectedRow IsNot Nothing AndAlso _LedgerForm.acCostCenterFrom.Text <> _LedgerForm.acCostCenterTo.Text Then
                            ' The cost-center text is appended after the account labels filled
                            ' above. The two ends are compared by their displayed Text, so two
                            ' different rows with the same text count as a single value.
                            lblAccount.Text &= " " & SharedData.AppConfig.DefDocument.CostCenter & " از «" & _LedgerForm.acCostCenterFrom.Text & "» تا «" & _LedgerForm.acCostCenterTo.Text & "»"
                        ElseIf _LedgerForm.acCostCenterFrom.SelectedRow IsNot Nothing Then
                            lblAccount.Text &= " " & SharedData.AppConfig.DefDocument.CostCenter & " " & _LedgerForm.acCostCenterFrom.Text
                        End If
                    End If
                    If _LedgerForm IsNot Nothing Then
                        If _LedgerForm.acProjectFrom.SelectedRow IsNot Nothing AndAlso _LedgerForm.acProjectTo.SelectedRow IsNot Nothing AndAlso _LedgerForm.acProjectFrom.Text <> _LedgerForm.acProjectTo.Text Then
                            ' The project text is appended after any cost-center text, with the
                            ' same from-to or single-value choice.
                            lblAccount.Text &= " " & SharedData.AppConfig.DefDocument.Project & " از «" & _LedgerForm.acProjectFrom.Text & "» تا «" & _LedgerForm.acProjectTo.Text & "»"
                        ElseIf _LedgerForm.acProjectFrom.SelectedRow IsNot Nothing Then
                            lblAccount.Text &= " " & SharedData.AppConfig.DefDocument.Project & " " & _LedgerForm.acProjectFrom.Text
                        End If
                    End If

                    ' This one Document object serves every later step: related-object lookup,
                    ' table fills, on-demand item loads and item-ID lookup for factor colouring.
                    Dim Doc As New Document

                    ' Due date per row: it starts at DocDate. Cheque rows take the date read
                    ' from their description. Sell-factor rows add the factor's term for the
                    ' side whose account matches the row. Any AccSelAndBuyForm1 term for the
                    ' item is then added on top. Rows with no term keep DocDate.
                    If .cbShowEndDate.Checked Then
                        ' Sell-factor details are loaded once for all rows. The type list matches
                        ' exactly the day types (2, 4, 6, 7, 11) and month types (1, 10) that the
                        ' term arithmetic below understands.
                        Dim rpEnd As New dsReports2
                        rpEnd.ViwSellFactorDetail.Clear()
                        Doc.FillTableByFilter(rpEnd, "ViwSellFactorDetail", "SellType in (1,2,4,6,7,10,11) OR BuyType in (1,2,4,6,7,10,11)")
                        ' EnforceConstraints is switched off before filling partial tables, so
                        ' child rows whose parent rows are not loaded do not raise constraint
                        ' errors.
                        dsoDoc.EnforceConstraints = False
                        ' Form rows are cleared and reloaded with TimeType>=0. Both the term step
                        ' below and the later colouring pass read this table.
                        dsoDoc.AccSelAndBuyForm1.Clear()
                        Doc.FillTableByFilter(dsoDoc, "AccSelAndBuyForm1", "TimeType>=0")

                        ' RelatedID, ChequeNumber and PDate are shared across all rows.
                        ' FindRelatedObject and FindChequeInfoFromItemDescription write into them
                        ' on each call.
                        Dim RelatedID As Long
                        Dim ChequeNumber As Long
                        Dim PDate As New PersianDate
                        Using SellFac As New SellFactor
                            For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                                ' DoEvents lets the window process messages between rows during
                                ' the long loops. The same call appears in every row loop below.
                                Application.DoEvents()
                                ' Every row starts from its own document date. A row that no step
                                ' below changes is therefore due on DocDate.
                                Dim DueDate As DateTime = Row.DocDate
                                If Row.RowState <> DataRowState.Deleted Then
                                    ' Only rows with a RelationID above 0 are checked for a
                                    ' related cheque or factor. All other rows go straight to the
                                    ' form-term step.
                                    If Row.RelationID > 0 Then
                                        ' FindRelatedObject classifies the row by ItemID.
                                        ' Warehouse rows match the first case, which does nothing,
                                        ' so their date is left unchanged.
                                        Select Case Doc.FindRelatedObject(Row.ItemID, RelatedID)
                                            Case Document.RelatedObjectType.Warehouse

                                            Case Document.RelatedObjectType.ChequeIn, Document.RelatedObjectType.ChequeInCash, Document.RelatedObjectType.ChequeInReturn
                                                ' The cheque's date is parsed from the row
                                                ' description. When parsing fails, DueDate stays at
                                                ' DocDate, and the form-term step can still move it.
                                                If Common.FindChequeInfoFromItemDescription(Row.Description, ChequeNumber, PDate) Then
                                                    DueDate = PDate.GeorgianValue
                                                End If
                                            Case Document.RelatedObjectType.ChequeOut, Document.RelatedObjectType.ChequeOutCash, Document.RelatedObjectType.ChequeOutReturn
                                                If Common.FindChequeInfoFromItemDescription(Row.Description, ChequeNumber, PDate) Then
                                                    DueDate = PDate.GeorgianValue
                                                End If
                                            Case Document.RelatedObjectType.SellFactor, Document.RelatedObjectType.SellFactorTrucks
                                                Dim Rows() As dsReports2.ViwSellFactorDetailRow
                                                ' Factor detail rows are found by this row's
                                                ' document ID and its RelationID. One row can match
                                                ' several factor lines.
                                                Rows = rpEnd.ViwSellFactorDetail.Select("TrucksDocHeaderID=" & Row.ID & " AND TrucksDocItemRelationID=" & Row.RelationID)
                                                For Each SFRow As dsReports2.ViwSellFactorDetailRow In Rows
                                                    If Row.TotalID = SFRow.SellerTotalID AndAlso Row.ControlID = SFRow.SellerControlID AndAlso Row.DetailID1 = SFRow.SellerDetailID1 AndAlso Row.DetailID2 = SFRow.SellerDetailID2 Then
                                                        ' Types 2, 4, 6, 7 and 11 count the term in days,
                                                        ' and types 1 and 10 count it in months; other types
                                                        ' add nothing. For example, BuyType 2 with BuyTime
                                                        ' 30 moves the due date 30 days on, while BuyType 1
                                                        ' with BuyTime 2 moves it two calendar months, with
                                                        ' AddMonths clamping to the last day of a shorter
                                                        ' month. Every matching factor row adds its term, so
                                                        ' several matches add up.
                                                        If SFRow.BuyType = 2 OrElse SFRow.BuyType = 6 OrElse SFRow.BuyType = 7 OrElse SFRow.BuyType = 4 OrElse SFRow.BuyType = 11 Then
                                                            DueDate = DueDate.AddDays(SFRow.BuyTime)
                                                        ElseIf SFRow.BuyType = 1 OrElse SFRow.BuyType = 10 Then
                                                            DueDate = DueDate.AddMonths(SFRow.BuyTime)
                                                        End If
                                                    End If
                                                    ' A row matching the buyer's account takes SellType
                                                    ' and SellTime, and a row matching the seller's
                                                    ' account takes BuyType and BuyTime.
                                                    If Row.TotalID = SFRow.BuyerTotalID AndAlso Row.ControlID = SFRow.BuyerControlID AndAlso Row.DetailID1 = SFRow.BuyerDetailID1 AndAlso Row.DetailID2 = SFRow.BuyerDetailID2 Then
                                                        If SFRow.SellType = 2 OrElse SFRow.SellType = 6 OrElse SFRow.SellType = 7 OrElse SFRow.SellType = 4 OrElse SFRow.SellType = 11 Then
                                                            DueDate = DueDate.AddDays(SFRow.SellTime)
                                                        ElseIf SFRow.SellType = 1 OrElse SFRow.SellType = 10 Then
                                                            DueDate = DueDate.AddMonths(SFRow.SellTime)
                                                        End If
                                                    End If
                                                Next
                                        End Select
                                    End If

                                    ' The form term is applied after any cheque or factor date.
                                    ' For example, a cheque dated on the 10th with a form term of
                                    ' TimeType 0 and Time 5 ends up due on the 15th.
                                    Dim SBRows() As dsDoc.AccSelAndBuyForm1Row
                                    ' Only the first matching form row is used. TimeType 1
                                    ' adds months, 0 adds days, and any other value leaves the
                                    ' date unchanged.
                                    SBRows = dsoDoc.AccSelAndBuyForm1.Select("DocItemID=" & Row.ItemID)
                                    If SBRows.Length > 0 Then
                                        With SBRows(0)
                                            If .TimeType = 1 Then
                                                DueDate = DueDate.AddMonths(.Time)
                                            ElseIf .TimeType = 0 Then
                                                DueDate = DueDate.AddDays(.Time)
                                            End If
                                        End With
                                    End If
                                End If
                                ' EndDate is written for every row, whether or not any step
                                ' changed DueDate. This is the column the end-date sort and the
                                ' end-date filtering read.
                                Row.EndDate = DueDate
                                ' EndDatePer uses the same date formatting arguments as the
                                ' period labels above.
                                Row.EndDatePer = New PersianDate(DueDate).Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                            Next
                        End Using
                    End If

                    ' Collapse cheques: within one document (same ID), rows whose descriptions
                    ' start with the same cheque prefix are merged into the first one met in
                    ' ID order. That row's amounts become the sums, and its description
                    ' becomes the matching summary template with n replaced by the row count;
                    ' the other rows are removed. ChequeTitles and ChequeSumTitles are paired
                    ' by index, so both arrays must keep the same order and length.
                    If .cbColapseCheques.Checked Then
                        ' Sorting the view by ID makes the first row met in each document the one
                        ' that survives and receives the merged totals.
                        dsMain.AccDocumentGoods.DefaultView.Sort = "ID"
                        Dim ChequeTitles() As String = {"صدور چك ", "وصول چك پرداختي ", "دريافت چك ", "واگذاري چك ", "در جريان وصول چك ", "وصول چك دريافتي "}
                        Dim ChequeSumTitles() As String = {"صدور n فقره چك", "وصول n فقره چك پرداختي", "دريافت n فقره چك", "واگذاري n فقره چك", "در جريان وصول n فقره چك", "وصول n فقره چك دريافتي"}
                        For Each rv As DataRowView In dsMain.AccDocumentGoods.DefaultView
                            Application.DoEvents()
                            Dim Row As dsReports.AccDocumentGoodsRow
                            Row = rv.Row
                            ' Rows merged away earlier in this loop were detached by
                            ' Rows.Remove, so Detached rows are skipped.
                            If Row.RowState <> DataRowState.Detached AndAlso Row.RelationID > 0 Then
                                Dim TitleIndex As Integer
                                ' The loop exits on the first prefix that matches. When none
                                ' matches, TitleIndex ends equal to the array length, which
                                ' the check below treats as "not a cheque row".
                                For TitleIndex = 0 To ChequeTitles.Length - 1
                                    If Row.Description.StartsWith(ChequeTitles(TitleIndex)) Then
                                        Exit For
                                    End If
                                Next
                                If TitleIndex < ChequeTitles.Length Then
                                    Dim Rows() As dsReports.AccDocumentGoodsRow
                                    ' The partner rows are all other related rows of the same
                                    ' document whose description starts with the same prefix. The
                                    ' row itself is excluded by ItemID.
                                    Rows = dsMain.AccDocumentGoods.Select("RelationID > 0 AND Description like '" & ChequeTitles(TitleIndex) & "%' AND ID=" & Row.ID & " AND ItemID <> " & Row.ItemID)
                                    If Rows.Length > 0 Then
                                        ' For example, three rows with the same prefix in one
                                        ' document give a summary with n = 3 and the summed
                                        ' credit and debit. The templates contain the letter n
                                        ' only as the placeholder, so Replace changes nothing
                                        ' else.
                                        Row.Description = ChequeSumTitles(TitleIndex).Replace("n", (Rows.Length + 1).ToString())
                                        For Each OtherRow As dsReports.AccDocumentGoodsRow In Rows
                                            ' For example, cheque rows of 100, 200 and 300 in one
                                            ' document leave a single row with credit 600 and n
                                            ' set to 3.
                                            Row.Credit += OtherRow.Credit
                                            Row.Debit += OtherRow.Debit
                                            dsMain.AccDocumentGoods.Rows.Remove(OtherRow)
                                            ' AcceptChanges runs after each Remove, so the next
                                            ' Select no longer sees the removed row.
                                            dsMain.AccDocumentGoods.AcceptChanges()
                                        Next
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Collapse factors: rows sharing a RelationID are merged in the same way,
                    ' keyed by which factor name their description contains. The names are
                    ' tried in order and the first hit wins, so a description containing the
                    ' plain factor name is treated as that kind even if it also holds the
                    ' return or informal name. The new description keeps the text from the
                    ' factor name onward, behind a fixed prefix and the row count.
                    If .cbColapseFactors.Checked Then
                        ' Sorting by RelationID and then ID makes the lowest ID in each relation
                        ' the row that keeps the merged totals.
                        dsMain.AccDocumentGoods.DefaultView.Sort = "RelationID, ID"
                        For Each rv As DataRowView In dsMain.AccDocumentGoods.DefaultView
                            Application.DoEvents()
                            Dim Row As dsReports.AccDocumentGoodsRow
                            Row = rv.Row
                            If Row.RowState <> DataRowState.Detached AndAlso Row.RelationID > 0 Then
                                Dim FactorName As String = ""
                                ' FactorName only decides which rows start a merge and where the
                                ' new description's text begins. It plays no part in choosing the
                                ' partner rows.
                                If Row.Description.Contains(SharedData.AppConfig.Factor.FactorName) Then
                                    FactorName = SharedData.AppConfig.Factor.FactorName
                                ElseIf Row.Description.Contains(SharedData.AppConfig.Factor.FactorReturnName) Then
                                    FactorName = SharedData.AppConfig.Factor.FactorReturnName
                                ElseIf Row.Description.Contains(SharedData.AppConfig.Factor.FactorGheiRasmiName) Then
                                    FactorName = SharedData.AppConfig.Factor.FactorGheiRasmiName
                                End If
                                If FactorName.Length > 0 Then
                                    Dim Rows() As dsReports.AccDocumentGoodsRow
                                    ' Partners are chosen by RelationID alone, so every other row
                                    ' of that relation is merged, whatever its description or
                                    ' document ID.
                                    Rows = dsMain.AccDocumentGoods.Select("RelationID = " & Row.RelationID & " AND ItemID <> " & Row.ItemID)
                                    If Rows.Length > 0 Then
                                        ' Four rows sharing a relation give a description made of
                                        ' the fixed prefix, 4, the fixed word, and the original
                                        ' text from the factor name to its end.
                                        Row.Description = "بابت " & (Rows.Length + 1).ToString() & " قلم طی " & Row.Description.Substring(Row.Description.IndexOf(FactorName))
                                        For Each OtherRow As dsReports.AccDocumentGoodsRow In Rows
                                            Row.Credit += OtherRow.Credit
                                            Row.Debit += OtherRow.Debit
                                            dsMain.AccDocumentGoods.Rows.Remove(OtherRow)
                                            dsMain.AccDocumentGoods.AcceptChanges()
                                        Next
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Rows are matched by their tag in column 2, not by position, because
                    ' UNION does not fix the order in which the branches come back.
                    For RowIndex As Integer = 0 To 3
                        ' ValueKind is compared as an Object against integer tags. This relies on
                        ' Visual Basic's late-bound comparison, whatever numeric type the server
                        ' returned for the tag column.
                        Dim ValueKind As Object = dtPrev.Rows(RowIndex)(2)
                        If ValueKind = 1 Then
                            If dtPrev.Rows(RowIndex)(0) Is DBNull.Value Then
                                lblCreditSum.Value = 0
                            Else
                                lblCreditSum.Value = dtPrev.Rows(RowIndex)(0)
                            End If
                            ' In detailed mode the item counters come straight from COUNT(*). In
                            ' brief modes the hand-made counts from the split loop are kept.
                            If .rbDetailed.Checked Then
                                If dtPrev.Rows(RowIndex)(1) Is DBNull.Value Then
                                    lblCreditItem.Value = 0
                                Else
                                    lblCreditItem.Value = dtPrev.Rows(RowIndex)(1)
                                End If
                            End If
                        ElseIf ValueKind = 2 Then
                            If dtPrev.Rows(RowIndex)(0) Is DBNull.Value Then
                                lblDebitSum.Value = 0
                            Else
                                lblDebitSum.Value = dtPrev.Rows(RowIndex)(0)
                            End If
                            If .rbDetailed.Checked Then
                                If dtPrev.Rows(RowIndex)(1) Is DBNull.Value Then
                                    lblDebitItem.Value = 0
                                Else
                                    lblDebitItem.Value = dtPrev.Rows(RowIndex)(1)
                                End If
                            End If
                        ElseIf ValueKind = 3 Then
                            If dtPrev.Rows(RowIndex)(0) Is DBNull.Value Then
                                ' SumCreditPrev and SumDebitPrev are class fields. After this loop
                                ' they hold the FPrev sums, with NULL turned into 0.
                                SumCreditPrev = 0
                            Else
                                SumCreditPrev = dtPrev.Rows(RowIndex)(0)
                            End If
                        ElseIf ValueKind = 4 Then
                            If dtPrev.Rows(RowIndex)(0) Is DBNull.Value Then
                                SumDebitPrev = 0
                            Else
                                SumDebitPrev = dtPrev.Rows(RowIndex)(0)
                            End If
                        End If
                    Next

                    ' When the box is unchecked, the prior sums are zeroed so the
                    ' previous-page labels and the later arithmetic see 0.
                    If .cbSumOfPreviusePage.Checked Then
                        ' The prior sums are added into the range sums. A range credit of 1000 and
                        ' a prior credit of 400 show 1400.
                        lblCreditSum.Value += SumCreditPrev
                        lblDebitSum.Value += SumDebitPrev
                    Else
                        SumCreditPrev = 0
                        SumDebitPrev = 0
                    End If
                    ' The previous-page labels show the prior sums, which are 0 when the option is
                    ' off.
                    lblSumCreditPrev.Value = SumCreditPrev
                    lblSumDebitPrev.Value = SumDebitPrev

                    ' Sorting by ID here only affects the view. The DocIDs loop below walks the
                    ' table, not the view.
                    dsMain.AccDocumentGoods.DefaultView.Sort = "ID"

                    ' DocIDs wraps every row's ID in '#'. IDs 5 and 9 give "##5#9#", so a
                    ' lookup for "#5#" cannot hit 15 or 51. There is one entry per row, so an
                    ' ID repeats once for each of its lines. The table's own order is used,
                    ' not the view's sort.
                    DocIDs = "#"
                    For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                        DocIDs &= "#" & Row.ID
                    Next
                    DocIDs &= "#"


                    ' The sort chosen here can be overwritten. rbTypeUnCombined puts the four
                    ' account codes in front of it; otherwise journal books replace it
                    ' entirely.
                    If AccToolsSettings.StandardBooks Then
                        ' StandardBooks fixes the base order. Otherwise the order depends on
                        ' whether the period is chosen by due date.
                        dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"
                    Else
                        If .rbByEndDate.Checked = True Then
                            dsMain.AccDocumentGoods.DefaultView.Sort = "[EndDate], [DocDate], [Number], [ShowOrder], [ItemID]"
                        Else
                            dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [ShowOrder], [ItemID]"
                        End If
                    End If
                    ' The uncombined option puts the account codes first. "[DocDate], [Number],
                    ' [ShowOrder], [ItemID]" becomes "[TotalCode], [ControlCode], [DetailCode1],
                    ' [DetailCode2], [DocDate], [Number], [ShowOrder], [ItemID]".
                    If .rbTypeUnCombined.Checked = True Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = "[TotalCode], [ControlCode], [DetailCode1], [DetailCode2], " & dsMain.AccDocumentGoods.DefaultView.Sort
                    ElseIf _LedgerForm.Type = AccTypes.BookType.Journal Then 'Show description in journal form
                        ' With factor numbers shown, journal rows are ordered by FactorNum first.
                        ' This takes precedence over the due-date order.
                        If _ShowFactorNum = True Then
                            dsMain.AccDocumentGoods.DefaultView.Sort = "[FactorNum], [DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"
                        ElseIf .rbByEndDate.Checked = True Then
                            dsMain.AccDocumentGoods.DefaultView.Sort = "[EndDate], [DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"
                        Else
                            dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"
                        End If
                    End If


                    ' Marks credit rows that belong to received cheques still outstanding.
                    ' Cheques are loaded per account, so rows are walked in account order and
                    ' the query runs again only when the account changes. The remembered
                    ' account is updated only when the query returned cheques, so an account
                    ' without any is queried again for each of its rows.
                    If _LedgerForm.cbSumNonCashed.Checked Or _LedgerForm.cbNotSumUnreciveableCheque.Checked Then
                        ' The cheque pass runs when either option is checked. Its view sort is set
                        ' for this pass only.
                        Using ChequeDoc As New ChequeIn
                            ' The remembered IDs start at 0. Only rows with TotalID above 0 are
                            ' handled, so the first such row always differs and triggers the first
                            ' cheque query.
                            Dim TotalID1 As Long = 0
                            Dim ControlID1 As Long = 0
                            Dim DetailID11 As Long = 0
                            Dim DetailID21 As Long = 0

                            Dim ChequeFilter As String

                            ' The view is re-sorted so that rows of one account arrive together.
                            ' This keeps the account-change test below from re-querying on every
                            ' row.
                            dsMain.AccDocumentGoods.DefaultView.Sort = "[TotalID],[ControlID],[DetailCode1],[DetailCode2]"
                            For Each rv As DataRowView In dsMain.AccDocumentGoods.DefaultView
                                Application.DoEvents()
                                Dim Row As dsReports.AccDocumentGoodsRow
                                Row = rv.Row
                                ' Only live credit rows with a total account are checked. Debit
                                ' rows and rows without a TotalID are never marked.
                                If Row.RowState <> DataRowState.Deleted AndAlso Row.RowState <> DataRowState.Detached AndAlso
                                    Row.TotalID > 0 AndAlso Row.Credit > 0 Then
                                    If TotalID1 <> Row.TotalID OrElse ControlID1 <> Row.ControlID OrElse DetailID11 <> Row.DetailID1 OrElse DetailID21 <> Row.DetailID2 Then
                                        ' With both boxes checked: cheques with status
                                        ' NonCashed or JoziReceive dated after txtDateNow.
                                        ' With SumNonCashed alone: NonCashed cheques of any
                                        ' date. With NotSumUnreciveable alone: the same set as
                                        ' with both boxes, with the clauses in a different
                                        ' order.
                                        If _LedgerForm.cbSumNonCashed.Checked Then
                                            If _LedgerForm.cbNotSumUnreciveableCheque.Checked Then
                                                ' The date is written as yyyy/MM/dd to match CONVERT
                                                ' style 111, so the format and the style must change
                                                ' together.
                                                ChequeFilter = "Status in (" & AccTypes.ChequeStatus.UnCashed & "," & AccTypes.ChequeStatus.JoziReceive & ") AND ChequeDate > Convert(datetime,'" & _LedgerForm.txtDateNow.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
                                            Else
                                                ChequeFilter = "Status=" & AccTypes.ChequeStatus.UnCashed
                                            End If
                                            ChequeFilter &= " AND ID in (Select ChequeInID from AccChequeInCredit where  TotalID=" & Row.TotalID
                                            ' Sub-account IDs are added only when above 0, so a
                                            ' row posted at a higher level matches cheques on
                                            ' any of its sub-accounts.
                                            If Row.ControlID > 0 Then ChequeFilter &= " AND ControlID=" & Row.ControlID
                                            If Row.DetailID1 > 0 Then ChequeFilter &= " AND DetailID1=" & Row.DetailID1
                                            If Row.DetailID2 > 0 Then ChequeFilter &= " AND DetailID2=" & Row.DetailID2
                                            ChequeFilter &= ")"


                                        Else
                                            ChequeFilter = "Status in (" & AccTypes.ChequeStatus.UnCashed & "," & AccTypes.ChequeStatus.JoziReceive & ") AND ID in (Select ChequeInID from AccChequeInCredit where  TotalID=" & Row.TotalID
                                            If Row.ControlID > 0 Then ChequeFilter &= " AND ControlID=" & Row.ControlID
                                            If Row.DetailID1 > 0 Then ChequeFilter &= " AND DetailID1=" & Row.DetailID1
                                            If Row.DetailID2 > 0 Then ChequeFilter &= " AND DetailID2=" & Row.DetailID2
                                            ChequeFilter &= ")"
                                            ChequeFilter &= " AND ChequeDate > Convert(datetime,'" & _LedgerForm.txtDateNow.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
                                        End If
                                        ' Constraints are switched off before the cheque rows are
                                        ' filled into dsoDoc, as for the other partial fills of
                                        ' this data set.
                                        dsoDoc.EnforceConstraints = False
                                        ChequeDoc.FillByFilter(dsoDoc, ChequeFilter)
                                        If dsoDoc.AccChequeIn.Count > 0 Then
                                            TotalID1 = Row.TotalID
                                            ControlID1 = Row.ControlID
                                            DetailID11 = Row.DetailID1
                                            DetailID21 = Row.DetailID2
                                        End If
                                    End If

                                    ' Select() with no filter returns every AccChequeIn row
                                    ' currently in dsoDoc. The cast turns the generic array into
                                    ' the typed row array.
                                    For Each ChequeInRow As dsDoc.AccChequeInRow In DirectCast(dsoDoc.AccChequeIn.Select(), dsDoc.AccChequeInRow())
                                        Application.DoEvents()
                                        Dim DocItem As dsDoc.AccDocItemRow
                                        ' The cheque's document item is loaded on demand when
                                        ' dsoDoc does not hold it yet.
                                        DocItem = dsoDoc.AccDocItem.FindByID(ChequeInRow.DocItemID)
                                        If DocItem Is Nothing Then
                                            Doc.LoadItemByID(ChequeInRow.DocItemID, dsoDoc)
                                            DocItem = dsoDoc.AccDocItem.FindByID(ChequeInRow.DocItemID)
                                        End If
                                        ' A row is marked only when its description, header
                                        ' and relation all match the cheque's item, and the
                                        ' first match ends the search.
                                        If DocItem IsNot Nothing AndAlso Row.Description = DocItem.Description AndAlso DocItem.HeaderID = Row.ID AndAlso DocItem.RelationID = ChequeInRow.DocItemRelationID Then
                                            ' The colour is stored as an ARGB integer in the row's
                                            ' BackColor column. The confirmed-colour step at the
                                            ' end of the branch can overwrite it.
                                            Row.BackColor = Color.MistyRose.ToArgb
                                            Exit For
                                        End If
                                    Next
                                End If

                            Next
                        End Using

                    End If


                    ' In factor-number mode, each row takes the FactorNo of its first form row.
                    ' Rows without one are removed from the report.
                    If _ShowFactorNum Then
                        dsoDoc.EnforceConstraints = False
                        ' Only form rows with a FactorNo above 0 are loaded, so a row whose form
                        ' has FactorNo 0 finds no match and is deleted.
                        Doc.FillTableByFilter(dsoDoc, "AccSelAndBuyForm1", "FactorNo>0")
                        If dsMain.AccDocumentGoods.Count > 0 Then
                            For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                                If Row.RowState <> DataRowState.Deleted AndAlso Row.RowState <> DataRowState.Detached Then
                                    Application.DoEvents()
                                    Dim Rows() As dsDoc.AccSelAndBuyForm1Row
                                    Rows = dsoDoc.AccSelAndBuyForm1.Select("DocItemID=" & Row.ItemID)
                                    If Rows.Length > 0 Then
                                        Row.FactorNum = Rows(0).FactorNo
                                    Else
                                        ' The totals are adjusted by hand because they were
                                        ' already taken from SQL. A deleted row with credit 250
                                        ' lowers lblCreditSum by 250 and lblCreditItem by one. A
                                        ' row with both sides lowers only the credit count.
                                        lblCreditSum.Value -= Row.Credit
                                        lblDebitSum.Value -= Row.Debit
                                        If Row.Credit > 0 Then
                                            lblCreditItem.Value -= 1
                                        ElseIf Row.Debit > 0 Then
                                            lblDebitItem.Value -= 1
                                        End If
                                        ' Delete only marks the row as Deleted. The later
                                        ' AcceptChanges removes it, and the row checks in between
                                        ' skip it.
                                        Row.Delete()
                                    End If

                                End If

                            Next
                            ' DefaultView leaves out Deleted rows, so a count of 0 means every
                            ' row was dropped.
                            If dsMain.AccDocumentGoods.DefaultView.Count <= 0 Then
                                AzMsgBox.Show("با توجه به انتخاب نمایش شماره فاکتور و عدم وجود شماره فاکتور، هیچ اطلاعاتی نمایش  داده نمی‌شود.", "توجه")
                            End If
                            ' The factor column is shown at width 60 whenever factor numbers are
                            ' requested and the table had rows, even if every row was then
                            ' deleted.
                            dgcFactor.Width = 60
                            dgcFactor.Visible = True
                        Else
                            ' With no rows, or with factor numbers off, the column shrinks to its
                            ' minimum width and is hidden.
                            dgcFactor.Width = dgcFactor.MinimumWidth
                            dgcFactor.Visible = False

                        End If

                    Else
                        dgcFactor.Width = dgcFactor.MinimumWidth
                        dgcFactor.Visible = False
                    End If

                    ' Colours rows by their form term. The first of DisplayColors01 to 09
                    ' whose Type and Time both equal the row's TimeType and Time wins;
                    ' otherwise DefaultDisplayColor is used. This runs before the factor
                    ' colouring below, which overrides it for the rows it matches.
                    If SharedData.AppConfig.SellAndBuy.ColorizeF9 = True Then
                        ' The form table is cleared and reloaded with TimeType>=0, which replaces
                        ' the FactorNo>0 load used above.
                        dsoDoc.EnforceConstraints = False
                        dsoDoc.AccSelAndBuyForm1.Clear()
                        Doc.FillTableByFilter(dsoDoc, "AccSelAndBuyForm1", "TimeType>=0")

                        If dsoDoc.AccSelAndBuyForm1.Count > 0 Then
                            For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                                Application.DoEvents()
                                If Row.RowState <> DataRowState.Deleted AndAlso Row.RowState <> DataRowState.Detached Then

                                    Dim Rows() As dsDoc.AccSelAndBuyForm1Row
                                    Rows = dsoDoc.AccSelAndBuyForm1.Select("DocItemID=" & Row.ItemID)
                                    If Rows.Length > 0 Then
                                        With Rows(0)
                                            If .TimeType >= 0 Then
                                                ' The default colour is set first, so a row whose
                                                ' term matches none of the nine entries still gets
                                                ' DefaultDisplayColor, not a leftover colour.
                                                Row.ForeColor = SharedData.AppConfig.SellAndBuy.DefaultDisplayColor
                                                If .TimeType = SharedData.AppConfig.SellAndBuy.DisplayColors01.Type AndAlso .Time = SharedData.AppConfig.SellAndBuy.DisplayColors01.Time Then
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors01.Color
                                                ElseIf .TimeType = SharedData.AppConfig.SellAndBuy.DisplayColors02.Type AndAlso .Time = SharedData.AppConfig.SellAndBuy.DisplayColors02.Time Then
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors02.Color
                                                ElseIf .TimeType = SharedData.AppConfig.SellAndBuy.DisplayColors03.Type AndAlso .Time = SharedData.AppConfig.SellAndBuy.DisplayColors03.Time Then
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors03.Color
                                                ElseIf .TimeType = SharedData.AppConfig.SellAndBuy.DisplayColors04.Type AndAlso .Time = SharedData.AppConfig.SellAndBuy.DisplayColors04.Time Then
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors04.Color
                                                ElseIf .TimeType = SharedData.AppConfig.SellAndBuy.DisplayColors05.Type AndAlso .Time = SharedData.AppConfig.SellAndBuy.DisplayColors05.Time Then
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors05.Color
                                                ElseIf .TimeType = SharedData.AppConfig.SellAndBuy.DisplayColors06.Type AndAlso .Time = SharedData.AppConfig.SellAndBuy.DisplayColors06.Time Then
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors06.Color
                                                ElseIf .TimeType = SharedData.AppConfig.SellAndBuy.DisplayColors07.Type AndAlso .Time = SharedData.AppConfig.SellAndBuy.DisplayColors07.Time Then
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors07.Color
                                                ElseIf .TimeType = SharedData.AppConfig.SellAndBuy.DisplayColors08.Type AndAlso .Time = SharedData.AppConfig.SellAndBuy.DisplayColors08.Time Then
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors08.Color
                                                ElseIf .TimeType = SharedData.AppConfig.SellAndBuy.DisplayColors09.Type AndAlso .Time = SharedData.AppConfig.SellAndBuy.DisplayColors09.Time Then
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors09.Color
                                                End If

                                            End If

                                        End With
                                    End If
                                End If
                            Next
                        End If
                    End If


                    ' Factor colouring runs only when DisplayColors01.Time is above 0 and
                    ' there are at most 1000 rows; each related row makes one GetItemIDs call.
                    ' CurItems starts with -1 so the IN lists are never empty.
                    If SharedData.AppConfig.SellAndBuy.ColorizeFactor = True AndAlso SharedData.AppConfig.SellAndBuy.DisplayColors01.Time > 0 AndAlso dsMain.AccDocumentGoods.Count <= 1000 Then
                        ' CurItems collects item IDs for one batched query. For rows with no
                        ' relation, their document ID is added to the list instead.
                        Dim CurItems As String
                        CurItems = "-1"
                        For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                            If Row.RowState <> DataRowState.Deleted AndAlso Row.RowState <> DataRowState.Detached Then
                                If Row.RelationID > 0 Then
                                    ' GetItemIDs returns a list of item IDs that is stored on the
                                    ' row. The per-row Select below places it inside IN ( ).
                                    Row.ItemIDs = Doc.GetItemIDs(Row.ID, Row.RelationID)
                                    CurItems &= "," & Row.ItemIDs
                                Else
                                    CurItems &= "," & Row.ID
                                End If
                            End If
                        Next
                        Dim rp As New dsReports2
                        rp.ViwSellFactorDetail.Clear()
                        ' With CurItems "-1,12,15", the filter reads "DocItemID in (-1,12,15) OR
                        ' TrucksDocItemID in (-1,12,15)" together with the SellType list.
                        Doc.FillTableByFilter(rp, "ViwSellFactorDetail", "SellType in (1,2,4,6,7,10,11) and (DocItemID in (" & CurItems & ") OR TrucksDocItemID in (" & CurItems & "))")
                        If rp.ViwSellFactorDetail.Count > 0 Then
                            For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                                Application.DoEvents()
                                If Row.RowState <> DataRowState.Deleted Then
                                    Dim Rows() As dsReports2.ViwSellFactorDetailRow
                                    Rows = rp.ViwSellFactorDetail.Select($"DocItemID in ({Row.ItemIDs}) OR TrucksDocItemID in ({Row.ItemIDs})")
                                    ' Only the first matching factor line sets the colour. Rows
                                    ' without a match keep whatever the form-term pass gave them.
                                    If Rows.Length > 0 Then
                                        With Rows(0)
                                            ' Rows with more debit than credit use the sell
                                            ' terms; all others use the buy terms. Month types 1
                                            ' and 10 look only at colour entries of Type 1, and
                                            ' day types 2, 4, 6, 7 and 11 look only at Type 0.
                                            ' For example, SellType 10 with SellTime 3 picks the
                                            ' first entry with Type 1 and Time 3.
                                            If Row.Credit < Row.Debit Then
                                                If .SellType = 1 OrElse .SellType = 10 Then 'Month
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DefaultDisplayColor
                                                    If SharedData.AppConfig.SellAndBuy.DisplayColors01.Type = 1 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors01.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors01.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors02.Type = 1 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors02.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors02.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors03.Type = 1 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors03.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors03.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors04.Type = 1 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors04.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors04.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors05.Type = 1 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors05.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors05.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors06.Type = 1 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors06.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors06.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors07.Type = 1 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors07.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors07.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors08.Type = 1 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors08.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors08.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors09.Type = 1 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors09.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors09.Color
                                                    End If
                                                ElseIf .SellType = 2 OrElse .SellType = 6 OrElse .SellType = 7 OrElse .SellType = 4 OrElse .SellType = 11 Then 'Days
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DefaultDisplayColor
                                                    If SharedData.AppConfig.SellAndBuy.DisplayColors01.Type = 0 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors01.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors01.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors02.Type = 0 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors02.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors02.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors03.Type = 0 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors03.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors03.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors04.Type = 0 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors04.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors04.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors05.Type = 0 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors05.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors05.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors06.Type = 0 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors06.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors06.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors07.Type = 0 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors07.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors07.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors08.Type = 0 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors08.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors08.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors09.Type = 0 AndAlso .SellTime = SharedData.AppConfig.SellAndBuy.DisplayColors09.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors09.Color
                                                    End If
                                                End If
                                            Else
                                                If .BuyType = 1 OrElse .BuyType = 10 Then 'Month
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DefaultDisplayColor
                                                    If SharedData.AppConfig.SellAndBuy.DisplayColors01.Type = 1 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors01.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors01.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors02.Type = 1 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors02.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors02.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors03.Type = 1 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors03.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors03.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors04.Type = 1 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors04.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors04.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors05.Type = 1 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors05.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors05.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors06.Type = 1 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors06.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors06.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors07.Type = 1 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors07.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors07.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors08.Type = 1 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors08.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors08.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors09.Type = 1 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors09.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors09.Color
                                                    End If
                                                ElseIf .BuyType = 2 OrElse .BuyType = 6 OrElse .BuyType = 7 OrElse .BuyType = 4 OrElse .BuyType = 11 Then 'Days
                                                    Row.ForeColor = SharedData.AppConfig.SellAndBuy.DefaultDisplayColor
                                                    If SharedData.AppConfig.SellAndBuy.DisplayColors01.Type = 0 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors01.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors01.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors02.Type = 0 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors02.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors02.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors03.Type = 0 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors03.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors03.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors04.Type = 0 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors04.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors04.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors05.Type = 0 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors05.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors05.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors06.Type = 0 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors06.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors06.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors07.Type = 0 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors07.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors07.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors08.Type = 0 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors08.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors08.Color
                                                    ElseIf SharedData.AppConfig.SellAndBuy.DisplayColors09.Type = 0 AndAlso .BuyTime = SharedData.AppConfig.SellAndBuy.DisplayColors09.Time Then
                                                        Row.ForeColor = SharedData.AppConfig.SellAndBuy.DisplayColors09.Color
                                                    End If
                                                End If
                                            End If

                                        End With
                                    End If

                                End If
                            Next
                        End If
                    End If
                    ' Commits the deletions so Deleted rows are gone before the remainders,
                    ' counts and grid binding below.
                    dsMain.AccDocumentGoods.AcceptChanges()

                    ' Only one remainder is non-zero. Debit 1500 and credit 1000 give a debit
                    ' remainder of 500 and a credit remainder of 0; equal sums give 0 on both.
                    If lblDebitSum.Value > lblCreditSum.Value Then
                        lblDebitRem.Value = lblDebitSum.Value - lblCreditSum.Value
                        lblCreditRem.Value = 0
                    Else
                        lblDebitRem.Value = 0
                        lblCreditRem.Value = lblCreditSum.Value - lblDebitSum.Value
                    End If
                    ' The item label shows 1, the fixed word and the view's row count. The view
                    ' excludes rows removed by the steps above.
                    lblTotalItem.Text = "1 از " & dsMain.AccDocumentGoods.DefaultView.Count

                    ' Amounts are cut or rounded only after the totals were taken, so the sum
                    ' labels keep the unrounded values and may differ from the sum of the
                    ' shown rows. Truncate turns 1250.75 into 1250. Math.Round uses banker's
                    ' rounding here, so 1250.5 becomes 1250 and 1251.5 becomes 1252.
                    If SharedData.AppConfig.Company.RialDecimalLedger <> AccConfigurationValues.CompanyInfo.DecimalCutType.NoChange Then
                        For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                            If SharedData.AppConfig.Company.RialDecimalLedger = AccConfigurationValues.CompanyInfo.DecimalCutType.Truncate Then
                                Row.Debit = Math.Truncate(Row.Debit)
                                Row.Credit = Math.Truncate(Row.Credit)
                            Else
                                Row.Debit = Math.Round(Row.Debit, 0)
                                Row.Credit = Math.Round(Row.Credit, 0)
                            End If
                        Next
                    End If

                    If SharedData.AppConfig.Company.TarikhBaGharn = False Then
                        For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                            ' The text is trimmed first so that padding does not stop a
                            ' 10-character date from being recognised.
                            Row.DocDatePer = Row.DocDatePer.Trim
                            ' A 10-character yyyy/MM/dd value loses its first two characters
                            ' and becomes yy/MM/dd; other lengths are left alone.
                            If Row.DocDatePer.Length = 10 Then Row.DocDatePer = Row.DocDatePer.Substring(2)
                        Next
                    End If
                    ' Only rows already marked Selected and with Confirmed other than 1 are
                    ' touched; their BackColor takes the Confirmed value as it stands.
                    Dim RowsGoods() As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.Select("Selected AND Confirmed <> 1")
                    For Each itm As dsReports.AccDocumentGoodsRow In RowsGoods
                        itm.BackColor = itm.Confirmed
                    Next

                    ' ShowRem runs before the grid is bound to the sorted view.
                    ShowRem()
                    ' Binding the DefaultView makes the grid follow the sort chosen above, not the
                    ' table's fill order.
                    grdMainNoAutoSize.DataSource = dsMain.AccDocumentGoods.DefaultView
                End With
            End If
        ElseIf _SearchForm IsNot Nothing Then
            ' Search-form mode: rows come from the base command with the search filter, while
            ' the sums and counts come from AccDocumentGoodsPhase2 with the same filter.
            cbDescriptionFromPersonInfo.Visible = False
            dgcFactor.Width = dgcFactor.MinimumWidth
            dgcFactor.Visible = False
            ' ComputeDocSearchFilter belongs to this class, not to the search form. It fills F and
            ' FPrev. FPrev is not read anywhere in this branch.
            ComputeDocSearchFilter(F, FPrev)
            With _SearchForm
                grdMainNoAutoSize.DataSource = Nothing


                ' Search results show no account, code or period, so those labels and their
                ' captions are hidden.
                lblAccount.Visible = False
                lblCode.Visible = False
                Label3.Visible = False
                Label7.Visible = False
                lblTitle.Text = "نتیجه جستجوی سند"
                lblFrom.Visible = False
                lblTo.Visible = False
                lblFromValue.Visible = False
                lblToValue.Visible = False

                ' The previous load's rows are cleared before Fill, because Fill appends.
                dsMain.AccDocumentGoods.Clear()
                daDocumentGoods.SelectCommand.Connection = SharedData.MainConnection
                Dim CmdText As String
                CmdText = daDocumentGoods.SelectCommand.CommandText
                Dim dtPrev As New DataTable
                Try
                    With daDocumentGoods.SelectCommand
                        ' Search mode always uses the base command with the filter appended. None
                        ' of the ledger form's detail modes apply.
                        .CommandText += " Where " & F
                    End With


                    daDocumentGoods.Fill(dsMain.AccDocumentGoods)

                    ' The sums come from AccDocumentGoodsPhase2 while the rows come from the base
                    ' command. The two can differ if the sources hold different rows for the same
                    ' filter.
                    daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*) AS ValueCount, 1 FROM dbo.AccDocumentGoodsPhase2 WITH(NOLOCK) " &
                                                        "WHERE (Credit > 0) AND " & F & " UNION " &
                                                        "SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, 2 FROM dbo.AccDocumentGoodsPhase2 WITH(NOLOCK) " &
                                                        "WHERE (Debit > 0) AND " & F

                    ' dtPrev receives exactly two rows here, tagged 1 and 2. No prior sums are
                    ' read in search mode.
                    daDocumentGoods.Fill(dtPrev)
                Finally
                    daDocumentGoods.SelectCommand.CommandText = CmdText
                End Try

                ' The count is taken from the table, not from a view. No rows are deleted in this
                ' branch, so the two agree.
                lblTotalItem.Text = "1 از " & dsMain.AccDocumentGoods.Count

                ' Rows are matched by their tag in column 2, not by position.
                Dim CreditIdx As Integer = If(CInt(dtPrev.Rows(0).Item(2)) = 1, 0, 1)
                Dim DebitIdx As Integer = 1 - CreditIdx
                If dtPrev.Rows(CreditIdx).Item(0) Is DBNull.Value Then
                    lblCreditSum.Value = 0
                Else
                    lblCreditSum.Value = dtPrev.Rows(CreditIdx).Item(0)
                End If
                If dtPrev.Rows(DebitIdx).Item(0) Is DBNull.Value Then
                    lblDebitSum.Value = 0
                Else
                    lblDebitSum.Value = dtPrev.Rows(DebitIdx).Item(0)
                End If

                If dtPrev.Rows(CreditIdx).Item(1) Is DBNull.Value Then
                    lblCreditItem.Value = 0
                Else
                    lblCreditItem.Value = dtPrev.Rows(CreditIdx).Item(1)
                End If
                If dtPrev.Rows(DebitIdx).Item(1) Is DBNull.Value Then
                    lblDebitItem.Value = 0
                Else
                    lblDebitItem.Value = dtPrev.Rows(DebitIdx).Item(1)
                End If

                ' Only one remainder is non-zero. With credit 800 and debit 500, the credit
                ' remainder is 300 and the debit remainder is 0.
                If lblDebitSum.Value > lblCreditSum.Value Then
                    lblDebitRem.Value = lblDebitSum.Value - lblCreditSum.Value
                    lblCreditRem.Value = 0
                Else
                    lblDebitRem.Value = 0
                    lblCreditRem.Value = lblCreditSum.Value - lblDebitSum.Value
                End If

                dsMain.AccDocumentGoods.DefaultView.Sort = "ID"

                ' DocIDs is rebuilt from this branch's rows in table order, with the same "#"
                ' wrapping as in ledger mode.
                DocIDs = "#"
                For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                    DocIDs &= "#" & Row.ID
                Next
                DocIDs &= "#"


                If _LedgerForm IsNot Nothing AndAlso _LedgerForm.rbByEndDate.Checked = True Then
                    dsMain.AccDocumentGoods.DefaultView.Sort = "[EndDate], [DocDate], [Number], [ShowOrder], [ItemID]"
                Else
                    dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [ShowOrder], [ItemID]"
                End If

                ' As in ledger mode, amounts are cut or rounded after the sums were read. The sum
                ' labels therefore keep the unrounded totals.
                If SharedData.AppConfig.Company.RialDecimalLedger <> AccConfigurationValues.CompanyInfo.DecimalCutType.NoChange Then
                    For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                        If SharedData.AppConfig.Company.RialDecimalLedger = AccConfigurationValues.CompanyInfo.DecimalCutType.Truncate Then
                            Row.Debit = Math.Truncate(Row.Debit)
                            Row.Credit = Math.Truncate(Row.Credit)
                        Else
                            Row.Debit = Math.Round(Row.Debit, 0)
                            Row.Credit = Math.Round(Row.Credit, 0)
                        End If
                    Next
                End If

                ' Rows already marked Selected and not confirmed take their Confirmed value as
                ' their BackColor, as in the ledger branch.
                Dim RowsGoods() As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.Select("Selected AND Confirmed <> 1")
                For Each itm As dsReports.AccDocumentGoodsRow In RowsGoods
                    itm.BackColor = itm.Confirmed
                Next

                ' Search mode has no sum-of-previous, collapse, due-date or colouring steps. Rows
                ' go from Fill to rounding, colouring by Confirmed and binding.
                ShowRem()
                grdMainNoAutoSize.DataSource = dsMain.AccDocumentGoods.DefaultView
            End With


        ElseIf _TableName <> "" Then
            cbDescriptionFromPersonInfo.Visible = False

            With _SearchForm
                grdMainNoAutoSize.DataSource = Nothing

                lblAccount.Visible = False
                lblCode.Visible = False
                Label3.Visible = False
                Label7.Visible = False
                ' Table mode has its own fixed title and hides the account, code and period labels
                ' like search mode.
                lblTitle.Text = "فروش‌های سررسید شده"
                lblFrom.Visible = False
                lblTo.Visible = False
                lblFromValue.Visible = False
                lblToValue.Visible = False

                ' Table mode: rows are those whose ItemID appears in _TableName under _Filter.
                ' Sums and counts are set to 0, so both remainders end up 0.
                F = " ItemID in (Select ItemID From " & _TableName & " WHERE " & _Filter & ")"

                ' Only F is used here. FPrev and FMinNum stay empty in this branch.
                daDocumentGoods.SelectCommand.Connection = SharedData.MainConnection
                Dim CmdText As String
                CmdText = daDocumentGoods.SelectCommand.CommandText
                Try
                    With daDocumentGoods.SelectCommand
                        .CommandText += " Where " & F
                    End With

                    ' Rows are filled with the base command and the ItemID filter. No sum query
                    ' runs, which is why the totals below are set directly.
                    daDocumentGoods.Fill(dsMain.AccDocumentGoods)
                Finally
                    daDocumentGoods.SelectCommand.CommandText = CmdText
                End Try

                ' The label shows the table's row count after the fill.
                lblTotalItem.Text = "1 از " & dsMain.AccDocumentGoods.Count

                ' All sums and counts are set to 0, so the comparison below always takes the Else
                ' path.
                lblCreditSum.Value = 0
                lblDebitSum.Value = 0
                lblCreditItem.Value = 0
                lblDebitItem.Value = 0

                If lblDebitSum.Value > lblCreditSum.Value Then
                    lblDebitRem.Value = lblDebitSum.Value - lblCreditSum.Value
                    lblCreditRem.Value = 0
                Else
                    lblDebitRem.Value = 0
                    lblCreditRem.Value = lblCreditSum.Value - lblDebitSum.Value
                End If

                dsMain.AccDocumentGoods.DefaultView.Sort = "ID"

                ' DocIDs is rebuilt in this branch too, so it always describes the rows of the
                ' latest load.
                DocIDs = "#"
                For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                    DocIDs &= "#" & Row.ID
                Next
                DocIDs &= "#"


                If _LedgerForm IsNot Nothing AndAlso _LedgerForm.rbByEndDate.Checked = True Then
                    dsMain.AccDocumentGoods.DefaultView.Sort = "[EndDate], [DocDate], [Number], [ShowOrder], [ItemID]"
                Else
                    dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [ShowOrder], [ItemID]"
                End If

                ' Rounding follows the same company setting as the other branches.
                If SharedData.AppConfig.Company.RialDecimalLedger <> AccConfigurationValues.CompanyInfo.DecimalCutType.NoChange Then
                    For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                        If SharedData.AppConfig.Company.RialDecimalLedger = AccConfigurationValues.CompanyInfo.DecimalCutType.Truncate Then
                            Row.Debit = Math.Truncate(Row.Debit)
                            Row.Credit = Math.Truncate(Row.Credit)
                        Else
                            Row.Debit = Math.Round(Row.Debit, 0)
                            Row.Credit = Math.Round(Row.Credit, 0)
                        End If
                    Next
                End If

                ' The same Confirmed colouring as in the other branches runs before binding.
                Dim RowsGoods() As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.Select("Selected AND Confirmed <> 1")
                For Each itm As dsReports.AccDocumentGoodsRow In RowsGoods
                    itm.BackColor = itm.Confirmed
                Next

                ShowRem()
                ' The grid is bound to the view with the sort set above.
                grdMainNoAutoSize.DataSource = dsMain.AccDocumentGoods.DefaultView

            End With
        End If
        ' The grid is stored in txtSearch.Tag after every load, whichever branch ran.
        txtSearch.Tag = grdMainNoAutoSize


        ' Marks rows whose ItemID is in _PreSelectItems, then the view shows only Selected
        ' rows. Each item scans the whole view, so the cost grows with items times rows.
        If _PreSelectItems IsNot Nothing Then
            ' Fn records the view index of the first match found, scanning items in
            ' _PreSelectItems order. It stays -1 when nothing matches.
            Dim Fn As Integer = -1

            ' The grid is unbound while Selected flags change and the row filter is applied, then
            ' rebound at the end of this block.
            grdMainNoAutoSize.DataSource = Nothing
            For Each ItmID As Long In _PreSelectItems
                Application.DoEvents()

                For Index As Integer = 0 To dsMain.AccDocumentGoods.DefaultView.Count - 1
                    Dim Row As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.DefaultView(Index).Row
                    ' Every row with a matching ItemID is marked, so an item split over several
                    ' rows selects all of them.
                    If ItmID = Row.ItemID Then
                        Row.Selected = True
                        If Fn = -1 Then
                            Fn = Index
                        End If
                    End If
                Next
            Next
            ' From here on the view shows only Selected rows, while the table keeps all rows. The
            ' end-date recount below walks the table.
            dsMain.AccDocumentGoods.DefaultView.RowFilter = "Selected"
            ' Rounding runs again here. Truncate and Round to 0 decimals leave whole numbers
            ' unchanged, so 1250 stays 1250 on a second pass.
            If SharedData.AppConfig.Company.RialDecimalLedger <> AccConfigurationValues.CompanyInfo.DecimalCutType.NoChange Then
                For Each Row As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                    If SharedData.AppConfig.Company.RialDecimalLedger = AccConfigurationValues.CompanyInfo.DecimalCutType.Truncate Then
                        Row.Debit = Math.Truncate(Row.Debit)
                        Row.Credit = Math.Truncate(Row.Credit)
                    Else
                        Row.Debit = Math.Round(Row.Debit, 0)
                        Row.Credit = Math.Round(Row.Credit, 0)
                    End If
                Next
            End If
            ' Colouring by Confirmed is repeated because rows newly marked Selected now match the
            ' filter.
            Dim RowsGoods() As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.Select("Selected AND Confirmed <> 1")
            For Each itm As dsReports.AccDocumentGoodsRow In RowsGoods
                itm.BackColor = itm.Confirmed
            Next

            ' ShowRem runs again before the grid is rebound to the filtered view.
            ShowRem()
            grdMainNoAutoSize.DataSource = dsMain.AccDocumentGoods.DefaultView
        End If
        ' End-date mode: when cbSumOfPreviusePage is on, rows due before txtEndDateFrom are
        ' added to the previous sums and deleted. Rows due after txtEndDateTo or before
        ' txtEndDateFrom are then deleted. Rows due exactly on either bound are kept.
        If _LedgerForm IsNot Nothing AndAlso _LedgerForm.rbByEndDate.Checked = True Then
            ' Dates are written as yyyy/MM/dd text and compared with EndDate inside the DataTable
            ' expression. This filter picks rows due before the start of the range.
            _EndDateFilter = " EndDate < '" & _LedgerForm.txtEndDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd") & "'"
            If _LedgerForm.cbSumOfPreviusePage.Checked Then
                ' For example, a row due one day before txtEndDateFrom with debit 200 raises
                ' SumDebitPrev by 200 and is then deleted.
                Dim Rows() As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.Select(_EndDateFilter)
                For Each Row As dsReports.AccDocumentGoodsRow In Rows
                    SumDebitPrev += Row.Debit
                    SumCreditPrev += Row.Credit
                    Row.Delete()
                Next
            End If
            ' DataTable.Select skips Deleted rows by default, so rows already moved into the prior
            ' sums are not matched again.
            _EndDateFilter = " EndDate >  '" & _LedgerForm.txtEndDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd") & "' OR EndDate < '" & _LedgerForm.txtEndDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd") & "'"
            Dim RowsEndDate() As dsReports.AccDocumentGoodsRow = dsMain.AccDocumentGoods.Select(_EndDateFilter)
            For Each Row As dsReports.AccDocumentGoodsRow In RowsEndDate
                ' Delete only marks the rows. They stay in the table until AcceptChanges at the
                ' end of the method, and the count loop below skips them.
                Row.Delete()
            Next
            ' Item counts are recounted over the surviving rows; a row with both sides
            ' non-zero counts as credit only.
            lblCreditItem.Value = 0
            lblDebitItem.Value = 0
            ' The count walks the table, not the filtered view. Every live row is counted, whether
            ' or not a preselection filter is on.
            For Each CurRow As dsReports.AccDocumentGoodsRow In dsMain.AccDocumentGoods
                If CurRow.RowState <> DataRowState.Deleted Then
                    If CurRow.Credit > 0 Then
                        lblCreditItem.Value += 1
                    ElseIf CurRow.Debit > 0 Then
                        lblDebitItem.Value += 1
                    End If
                End If
            Next

            ' _EndDateFilter is cleared on both paths, so it is always empty when the method
            ' returns.
            _EndDateFilter = ""
        Else
            _EndDateFilter = ""
        End If
        ' Commits the deletions before CreateSellfactorItems and the grid move below.
        dsMain.AccDocumentGoods.AcceptChanges()
        ' CreateSellfactorItems runs on every load, whichever branch ran and whatever options were
        ' set.
        CreateSellfactorItems()
        ' The grid moves to its last row once all rows are loaded, filtered and sorted.
        grdMainNoAutoSize.MoveLast()
        ' The cursor returns to the default only here, at the very end of the method.
        Cursor = Cursors.Default
    End Sub

End Class
