' Builds the rows, totals and header labels of a ledger or journal report from every source whose
' checkbox is ticked on the ledger form. For each source it opens a connection and asks
' ComputeLedgerFilter for the WHERE conditions of the report range and of the range before it. It
' then temporarily rewrites the shared daDocumentGoods select command to suit the detailed, brief
' or brief-by-date mode, and appends the fetched lines to dsMain.AccDocumentGoods. After that it
' can merge cheque and factor lines, sets titles, print rights and sort order, and colours
' sale-factor lines. The running label values, SumCreditPrev/SumDebitPrev and DocIDs accumulate
' across sources, and the grid is detached until all of them are loaded.
Imports System.Security.Cryptography
Imports AccWin.AccTools
Imports AccWinData.dsReports
Imports FenletorLib
Imports FenletorTools
Imports FenletorTools.Common
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class LedgerShow
    Inherits AccWin.AccTools.BaseFormRad

    ''' <summary>
    ''' Resets every output first, then handles each checked source on its own. A failure in one
    ''' source is shown and skipped, so the others still load. ShowRem and the grid rebinding run
    ''' once, after the last source.
    ''' </summary>
    Private Sub LoadLedgerData()
        ' The two filters are handed to ComputeLedgerFilter and then pasted into the SQL as WHERE
        ' conditions: sFilter for the report range, sPrevFilter for the totals carried into
        ' SumCreditPrev/SumDebitPrev.
        Dim sFilter As String = ""
        Dim sPrevFilter As String = ""
        Dim con As SqlConnection
        ' Each source's account list is loaded into this dataset; it feeds the filter check and
        ' the total-account lookups in brief mode.
        Dim dsAcc As New AccWinData.dsAccounts
        Dim f = _LedgerForm

        ' The grid stays unbound while rows are filled, split and removed, and is bound to the
        ' table's view again once all sources are done.
        grdMainNoAutoSize.DataSource = Nothing

        ' The document buttons and menu items start disabled and hidden; later in this method only
        ' btnShowDoc is re-enabled, and none of them is made visible again.
        btnGoods.Enabled = False
        btnShowDoc.Enabled = False
        btnSaveConfirmed.Enabled = False
        miGoods.Enabled = False
        miShowDoc.Enabled = False
        btnGoods.Visible = False
        btnSaveConfirmed.Visible = False
        btnShowDoc.Visible = False
        miGoods.Visible = False
        miShowDoc.Visible = False

        ' Rows from an earlier run are cleared here, because every checked source below appends to
        ' this same table.
        dsMain.AccDocumentGoods.Clear()
        lblCreditSum.Value = 0
        lblCreditItem.Value = 0
        lblDebitSum.Value = 0
        lblDebitItem.Value = 0
        ' These accumulators gather previous-range totals across all sources and are read back
        ' through the before/after snapshots further down.
        SumCreditPrev = 0
        SumDebitPrev = 0

        ' The loop casts each control in pnlList to CheckBox, so the panel must hold only
        ' checkboxes; Tag is the connection key and Text is the name stamped on the rows.
        For Each ctlAcc As CheckBox In f.pnlList.Controls
            If ctlAcc.Checked Then
                Try
                    con = AccTools.PublicValues.GetConnection(ctlAcc.Tag)
                    Accounts.LoadAccList(dsAcc, con, False, False)

                    ' If no filter can be built from this source's accounts, a message naming the
                    ' source is shown and the loop moves to the next checkbox without querying.
                    If Not ComputeLedgerFilter(dsAcc, sFilter, sPrevFilter) Then
                        azMsgBox.Show("اطلاعات " & ctlAcc.Text & vbCrLf & vbCrLf & "حساب با كد داده شده یافت نشد. چشم پوشی گردید.", "خطا در تولید گزارش")
                        Continue For
                    End If

                    ' The adapter is shared by every source and every call, so its base command is
                    ' saved and the Finally block restores it.
                    daDocumentGoods.SelectCommand.Connection = con
                    Dim sOldCommand = daDocumentGoods.SelectCommand.CommandText
                    Dim dt As New DataTable
                    Try
                        btnShowDoc.Enabled = True
                        ' Detailed mode appends a WHERE clause to the stored base command; this
                        ' does not pile up across sources only because Finally puts the base text
                        ' back each time.
                        If f.rbDetailed.Checked Then
                            daDocumentGoods.SelectCommand.CommandText &= " Where " & sFilter
                        ElseIf f.rbBrief.Checked Then
                            If f.cbFullAccount.Checked Then
                                ' Brief mode with full accounts sums credit and debit per document
                                ' and per full account path. Grouping also on dbo.IsZero(Credit)
                                ' keeps lines with different results of that function in separate
                                ' rows. ItemID is fixed at 0 and the description is a fixed text.
                                daDocumentGoods.SelectCommand.CommandText = "SELECT ID, Number, UserNumber, DocDate, Flags, 0 as ItemID, TotalID, ControlID, DetailID1, DetailID2,IsPermanent, Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(DocDate) as DocDatePer, 0 as Selected FROM AccDocumentGoods WITH(NOLOCK) Where " & sFilter & " GROUP BY dbo.IsZero(Credit), ID, Number, UserNumber, DocDate, TotalID, ControlID, DetailID1, DetailID2, Flags, IsPermanent order by number, Debit desc"
                            Else
                                ' Without full accounts, the control and detail IDs are returned
                                ' as 0 and left out of GROUP BY, so lines merge at the level of
                                ' the total account.
                                daDocumentGoods.SelectCommand.CommandText = "SELECT ID, Number, UserNumber, DocDate, Flags, 0 as ItemID, TotalID, 0 as ControlID, 0 as DetailID1, 0 as DetailID2,IsPermanent, Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(DocDate) as DocDatePer, 0 as Selected FROM AccDocumentGoods WITH(NOLOCK) Where " & sFilter & " GROUP BY dbo.IsZero(Credit), ID, Number, UserNumber, DocDate, TotalID, Flags, IsPermanent order by number, Debit desc"
                            End If
                        Else
                            ' Brief-by-date mode first runs the stored procedure with the day
                            ' count and the start date. It then swaps in a select that groups on
                            ' TempNumber and TempDate instead of the document's own ID and date.
                            daDocumentGoods.SelectCommand.CommandText = "CreateBreifByDateNumbers"
                            daDocumentGoods.SelectCommand.CommandType = CommandType.StoredProcedure
                            daDocumentGoods.SelectCommand.Parameters.Clear()
                            daDocumentGoods.SelectCommand.Parameters.Add("@DAYS", SqlDbType.Int)
                            daDocumentGoods.SelectCommand.Parameters("@DAYS").Value = f.txtBriefByDateDays.Value
                            daDocumentGoods.SelectCommand.Parameters.Add("@StartDate", SqlDbType.DateTime)
                            daDocumentGoods.SelectCommand.Parameters("@StartDate").Value = f.txtDateFrom.DateValue.GeorgianValue

                            ' The connection is opened only for the procedure call and closed
                            ' straight after; the Fill calls below open and close a closed
                            ' connection by themselves.
                            If daDocumentGoods.SelectCommand.Connection.State = ConnectionState.Closed Then daDocumentGoods.SelectCommand.Connection.Open()
                            daDocumentGoods.SelectCommand.ExecuteNonQuery()
                            daDocumentGoods.SelectCommand.Connection.Close()
                            ' The procedure parameters are removed so that the plain-text select
                            ' that follows is not sent with them.
                            daDocumentGoods.SelectCommand.Parameters.Clear()

                            daDocumentGoods.SelectCommand.CommandType = CommandType.Text
                            ' Each row here gets ID 0, so no row points to a single document; that
                            ' is why btnShowDoc is disabled again in this mode.
                            daDocumentGoods.SelectCommand.CommandText = "SELECT 0 as ID, TempNumber as Number, min(UserNumber) as UserNumber, TempDate as DocDate, Flags, 0 as ItemID, TotalID, 0 as ControlID, 0 as DetailID1, 0 as DetailID2,IsPermanent, Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(TempDate) as DocDatePer, 0 as Selected FROM AccDocumentGoods WITH(NOLOCK) Where " & sFilter & " GROUP BY dbo.IsZero(Credit), TempNumber, TempDate, TotalID, Flags, IsPermanent order by number"
                            btnShowDoc.Enabled = False
                        End If

                        ' Marks where this source's rows begin. If the first source added 40 rows,
                        ' the brief and journal passes below for the second source start at index
                        ' 40 and leave the earlier rows alone.
                        Dim intFirstRow = dsMain.AccDocumentGoods.Count
                        dsMain.AccDocumentGoods.BeginLoadData()
                        daDocumentGoods.Fill(dsMain.AccDocumentGoods)
                        ' The loop walks the whole table, but only rows with a null SysName are
                        ' filled, so rows from earlier sources keep their own source name.
                        For Each row In dsMain.AccDocumentGoods
                            If row.IsSysNameNull Then row.SysName = ctlAcc.Text
                        Next
                        dsMain.AccDocumentGoods.EndLoadData()
                        ' The totals query returns credit-side and debit-side sums and counts,
                        ' tagged 1 and 2 in the third column; the loop near the end reads the tag
                        ' to tell them apart.
                        daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*) AS ValueCount, 1 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Credit > 0) AND " & sFilter _
                                                 & " UNION SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, 2 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Debit > 0) AND " & sFilter
                        daDocumentGoods.Fill(dt)

                        ' The same totals for the previous-range filter are tagged 3 and 4 and
                        ' land in the same table dt, which is later read as four rows.
                        daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*) AS ValueCount, 3 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Credit > 0) AND " & sPrevFilter _
                                                 & " UNION SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, 4 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Debit > 0) AND " & sPrevFilter
                        daDocumentGoods.Fill(dt)

                        ' In brief mode the loop walks from the end of the table back to
                        ' intFirstRow. The rows it appends go after the starting count, so it
                        ' never visits them.
                        If f.rbBrief.Checked Then
                            Dim strDesc As String
                            ' The constant description depends on the book type. It is added only
                            ' when the matching journal or ledger setting is on.
                            If _LedgerForm.Type <> AccTools.AccTypes.BookType.Journal Then
                                strDesc = "به شرح مندرج در دفتر روزنامه"
                            Else
                                strDesc = "به شــرح سنـد"
                            End If

                            Dim intCount = dsMain.AccDocumentGoods.Count
                            ' A placeholder item label; it is replaced with the row position once
                            ' this source completes without an exception.
                            lblTotalItem.Text = "«خالی»"
                            Do While intCount > intFirstRow
                                intCount -= 1
                                Dim rowGoods = dsMain.AccDocumentGoods(intCount)
                                Dim sAccString = ""
                                ' When the grouped row's total account is not in dsAcc, the
                                ' description starts empty and TotalCode and AccTitle stay as
                                ' loaded.
                                Dim acTotal = dsAcc.AccTotal.FindByID(rowGoods.TotalID)
                                If Not acTotal Is Nothing Then
                                    sAccString = Language.StandardText("(" & acTotal.Code & ") ", False) & acTotal.Title
                                    rowGoods.TotalCode = acTotal.Code
                                    rowGoods.AccTitle = acTotal.Title.Trim
                                End If
                                If f.Type = AccTools.AccTypes.BookType.Journal Then
                                    If AccTools.SharedData.AppConfig.Global.ShowConstDescInJournal Then
                                        sAccString &= " - " & strDesc
                                    End If
                                Else
                                    If AccTools.SharedData.AppConfig.Global.ShowConstDescInLedgers Then
                                        sAccString &= " - " & strDesc
                                    End If
                                End If
                                ' A grouped row with both a credit and a debit amount is split in
                                ' two. A new row carrying the credit is appended, and the original
                                ' keeps only its debit once its credit is zeroed. For example,
                                ' Credit 500 and Debit 300 become one 500-credit row plus a
                                ' 300-debit row, counted once on each side.
                                If rowGoods.Credit <> 0 AndAlso rowGoods.Debit <> 0 Then
                                    Dim Row = dsMain.AccDocumentGoods.AddAccDocumentGoodsRow(
                                        rowGoods.ID, rowGoods.Number, rowGoods.UserNumber, rowGoods.DocDate, rowGoods.Flags,
                                        rowGoods.IsPermanent, rowGoods.ItemID, rowGoods.TotalID, 0, 0, 0, rowGoods.Credit, 0, sAccString,
                                        rowGoods.DocDate, rowGoods.DocDatePer, rowGoods.DocDatePer, If(acTotal Is Nothing, "", acTotal.Code), "", "", "",
                                        "", 0, 0, False, 0, 0, 0, 0, ctlAcc.Text, 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")
                                    ' The appended row starts with no fore or back colour; only
                                    ' the colouring step further down may give it one.
                                    Row.SetForeColorNull()
                                    Row.SetBackColorNull()
                                    lblCreditItem.Value += 1
                                    rowGoods.Credit = 0
                                End If
                                ' In brief mode the item counts come from these increments; the
                                ' counts returned by the totals query are added only in detailed
                                ' mode.
                                If rowGoods.Credit > 0 Then lblCreditItem.Value += 1
                                If rowGoods.Debit > 0 Then lblDebitItem.Value += 1
                                rowGoods.Description = sAccString
                            Loop
                        ElseIf _LedgerForm.Type = AccTools.AccTypes.BookType.Journal Then
                            ' In a detailed journal, each of this source's lines is prefixed with
                            ' the code and title of its account from the shared account list.
                            ' Whether the original description follows depends on
                            ' ShowDocDescInJournal.
                            For intRow = intFirstRow To dsMain.AccDocumentGoods.Count - 1
                                Dim rowGoods = dsMain.AccDocumentGoods(intRow)
                                Dim row = AccTools.SharedData.FindAccListRow(rowGoods.TotalID, rowGoods.ControlID, rowGoods.DetailID1, rowGoods.DetailID2, True, False)
                                If AccTools.SharedData.AppConfig.Global.ShowDocDescInJournal Then
                                    rowGoods.Description = "(" & AccTools.Common.MakeCodeJoinable(row.Code) & ") " & row.Title & " - " & rowGoods.Description
                                Else
                                    rowGoods.Description = "(" & AccTools.Common.MakeCodeJoinable(row.Code) & ") " & row.Title
                                End If
                            Next
                        End If

                    Finally
                        ' Whatever branch ran or failed, the connection left open by the procedure
                        ' branch is closed and the command text, type and parameters are reset.
                        ' Without this, the next source's detailed-mode append would extend an
                        ' already rewritten command.
                        If daDocumentGoods.SelectCommand.CommandType = CommandType.StoredProcedure AndAlso daDocumentGoods.SelectCommand.Connection.State <> ConnectionState.Closed Then daDocumentGoods.SelectCommand.Connection.Close()
                        daDocumentGoods.SelectCommand.CommandText = sOldCommand
                        daDocumentGoods.SelectCommand.CommandType = CommandType.Text
                        daDocumentGoods.SelectCommand.Parameters.Clear()
                    End Try

                    ' Sorting the view by ID keeps each document's lines together. The Detached
                    ' check skips rows already removed earlier in this same pass.
                    If f.cbColapseCheques.Checked Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = "ID"
                        For Each rowView As DataRowView In dsMain.AccDocumentGoods.DefaultView
                            Dim rowGoods As AccDocumentGoodsRow = rowView.Row
                            If rowGoods.RowState <> DataRowState.Detached AndAlso rowGoods.RelationID > 0 AndAlso rowGoods.Description.StartsWith("صدور چك") Then
                                ' Other cheque lines of the same document are removed and this
                                ' line is renamed with the count of all of them. With three such
                                ' lines in document 7, two are removed and the text counts 3.
                                ' Amounts on the removed lines are added to the kept line.
                                Dim arrDels As AccDocumentGoodsRow() = dsMain.AccDocumentGoods.Select("RelationID > 0 AND Description like 'صدور چك%' AND ID=" & rowGoods.ID & " AND ItemID <> " & rowGoods.ItemID)
                                If arrDels.Length > 0 Then
                                    rowGoods.Description = "وصول " & (arrDels.Length + 1).ToString & " فقره چك"
                                    For Each rowDel In arrDels
                                        rowGoods.Credit += rowDel.Credit
                                        rowGoods.Debit += rowDel.Debit
                                        dsMain.AccDocumentGoods.Rows.Remove(rowDel)
                                    Next
                                End If
                            End If
                        Next
                    End If

                    ' Lines that share a RelationID are merged into the first line that the
                    ' RelationID, ID sort visits, if its description contains a factor form name.
                    ' Sell is checked first, then Buy, then ParvaneKharej. DoEvents keeps the
                    ' window responsive during the pass.
                    If f.cbColapseFactors.Checked Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = "RelationID, ID"
                        For Each rv As DataRowView In dsMain.AccDocumentGoods.DefaultView
                            Application.DoEvents()
                            Dim rowGoods As AccDocumentGoodsRow = rv.Row
                            If rowGoods.RowState <> DataRowState.Detached AndAlso rowGoods.RelationID > 0 Then
                                Dim FactorName = ""
                                If rowGoods.Description.Contains(AccTools.Common.FactorFormName(AccTools.AccTypes.FactorType.Sell, 1)) Then
                                    FactorName = AccTools.Common.FactorFormName(AccTools.AccTypes.FactorType.Sell, 1)
                                ElseIf rowGoods.Description.Contains(AccTools.Common.FactorFormName(AccTools.AccTypes.FactorType.Buy, 1)) Then
                                    FactorName = AccTools.Common.FactorFormName(AccTools.AccTypes.FactorType.Buy, 1)
                                ElseIf rowGoods.Description.Contains(AccTools.Common.FactorFormName(AccTools.AccTypes.FactorType.ParvaneKharej, 1)) Then
                                    FactorName = AccTools.Common.FactorFormName(AccTools.AccTypes.FactorType.ParvaneKharej, 1)
                                End If
                                If FactorName.Length > 0 Then
                                    ' This match uses only RelationID, so all other lines of the
                                    ' factor are merged whatever their description. With 4 lines
                                    ' for RelationID 12, three are removed, their amounts are
                                    ' added to the kept line, and its text counts 4.
                                    Dim arrFacts As AccDocumentGoodsRow() = dsMain.AccDocumentGoods.Select("RelationID = " & rowGoods.RelationID & " AND ItemID <> " & rowGoods.ItemID)
                                    If arrFacts.Length > 0 Then
                                        ' The new description keeps the original text only from
                                        ' the factor name onward; anything before the name is
                                        ' dropped.
                                        rowGoods.Description = "بابت " & (arrFacts.Length + 1).ToString & " قلم طی " & rowGoods.Description.Substring(rowGoods.Description.IndexOf(FactorName))
                                        For Each rowDel In arrFacts
                                            rowGoods.Credit += rowDel.Credit
                                            rowGoods.Debit += rowDel.Debit
                                            dsMain.AccDocumentGoods.Rows.Remove(rowDel)
                                            ' The removal is committed after each row, so the
                                            ' table holds no pending deletions for the later
                                            ' steps.
                                            dsMain.AccDocumentGoods.AcceptChanges()
                                        Next
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' For ledgers the header shows the selected accounts. With several account
                    ' controls, the titles and codes of those among the first 14 that have a
                    ' selection are joined with a separator. With one account, the single selector
                    ' is used.
                    If f.Type <> AccTools.AccTypes.BookType.Journal Then
                        If f.AccForm.Count > 1 Then
                            lblAccount.Text = ""
                            lblCode.Text = ""
                            For it = 1 To 14
                                If f.AccForm.acControls(it).SelectedRow IsNot Nothing Then
                                    With f.AccForm.acControls(it)
                                        lblAccount.Text &= " و " & .SelectedRow("Title")
                                        lblCode.Text &= " و " & .SelectedRow("Code")
                                    End With
                                End If
                            Next
                            ' Cuts the first two characters of the separator that was added before
                            ' the first joined entry.
                            lblAccount.Text = lblAccount.Text.Substring(2)
                            lblCode.Text = lblCode.Text.Substring(2)
                        Else
                            lblAccount.Text = ""
                            lblCode.Text = ""
                            If f.acAccount.SelectedRow IsNot Nothing Then
                                lblAccount.Text = f.acAccount.SelectedRow("Title")
                                lblCode.Text = f.acAccount.SelectedRow("Code")
                            End If
                        End If
                        lblAccount.Visible = True
                        lblCode.Visible = True
                        Label3.Visible = True
                        Label7.Visible = True
                        ' Print rights come from bit flags in the user's Reports value: Total 2,
                        ' Control 8, Detail1 32, Detail2 128 and Journal 512. For example, Reports
                        ' = 34 (32 + 2) enables printing the total and detail ledgers but not the
                        ' control ledger. A type not listed here leaves btnPrint as it was.
                        Select Case f.Type
                            Case AccTools.AccTypes.BookType.Total
                                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 2) > 0
                                lblTitle.Text = "دفتــــــــر كـــــــــل"
                            Case AccTools.AccTypes.BookType.Control
                                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 8) > 0
                                lblTitle.Text = "دفتــــــــر مـعـیـــــن"
                            Case AccTools.AccTypes.BookType.Detail1
                                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 32) > 0
                                lblTitle.Text = "دفتــــــــر تفصیــــلی"
                            Case AccTools.AccTypes.BookType.Detail2
                                btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 128) > 0
                                lblTitle.Text = "دفتــر تفصیلی در تفصیلی"
                        End Select
                    Else
                        btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 512) > 0
                        lblAccount.Visible = False
                        lblCode.Visible = False
                        Label3.Visible = False
                        Label7.Visible = False
                        lblTitle.Text = "دفتــــــــر روزنــامه"
                    End If

                    ' The range labels follow the filter mode: document dates for by-date and all,
                    ' due dates for by-end-date, and document numbers otherwise. Dates are
                    ' formatted by the company's calendar and century settings.
                    If f.rbByDate.Checked OrElse f.rbByAll.Checked Then
                        lblFrom.Text = "از تاریخ: "
                        lblTo.Text = "تا تاریخ: "
                        lblFromValue.Text = f.txtDateFrom.DateValue.Value(AccTools.SharedData.AppConfig.Company.TarikhShamsi, False, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, "/")
                        lblToValue.Text = f.txtDateTo.DateValue.Value(AccTools.SharedData.AppConfig.Company.TarikhShamsi, False, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    ElseIf f.rbByEndDate.Checked Then
                        lblFrom.Text = "از سررسید:"
                        lblTo.Text = "تا سررسید:"
                        lblFromValue.Text = f.txtEndDateFrom.DateValue.Value(AccTools.SharedData.AppConfig.Company.TarikhShamsi, False, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, "/")
                        lblToValue.Text = f.txtEndDateTo.DateValue.Value(AccTools.SharedData.AppConfig.Company.TarikhShamsi, False, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    Else
                        lblFrom.Text = "از سند:"
                        lblTo.Text = "تا سند:"
                        lblFromValue.Text = f.txtDocFrom.Value
                        lblToValue.Text = f.txtDocTo.Value
                    End If

                    ' The cost-centre text is added as a from-to range only when both ends are
                    ' chosen and differ; otherwise a chosen start is shown alone. The project
                    ' block below follows the same rule.
                    If _LedgerForm IsNot Nothing Then
                        If (_LedgerForm.acCostCenterFrom.SelectedRow IsNot Nothing AndAlso _LedgerForm.acCostCenterTo.SelectedRow IsNot Nothing) AndAlso
                            _LedgerForm.acCostCenterFrom.Text <> _LedgerForm.acCostCenterTo.Text Then
                            lblAccount.Text &= " " & AccTools.SharedData.AppConfig.DefDocument.CostCenter & " از «" & _LedgerForm.acCostCenterFrom.Text & "» تا «" & _LedgerForm.acCostCenterTo.Text & "»"
                        ElseIf _LedgerForm.acCostCenterFrom.SelectedRow IsNot Nothing Then
                            lblAccount.Text &= " " & AccTools.SharedData.AppConfig.DefDocument.CostCenter & " " & _LedgerForm.acCostCenterFrom.Text
                        End If
                    End If
                    If _LedgerForm IsNot Nothing Then
                        If (_LedgerForm.acProjectFrom.SelectedRow IsNot Nothing AndAlso _LedgerForm.acProjectTo.SelectedRow IsNot Nothing) AndAlso
                            _LedgerForm.acProjectFrom.Text <> _LedgerForm.acProjectTo.Text Then
                            lblAccount.Text &= " " & AccTools.SharedData.AppConfig.DefDocument.Project & " از «" & _LedgerForm.acProjectFrom.Text & "» تا «" & _LedgerForm.acProjectTo.Text & "»"
                        ElseIf _LedgerForm.acProjectFrom.SelectedRow IsNot Nothing Then
                            lblAccount.Text &= " " & AccTools.SharedData.AppConfig.DefDocument.Project & " " & _LedgerForm.acProjectFrom.Text
                        End If
                    End If
                    ' Snapshots the accumulators so that only this source's previous amounts are
                    ' added to the sums below. If SumCreditPrev was 1000 and this source adds 250,
                    ' lblCreditSum grows by 250.
                    Dim nCreditPrevStart = SumCreditPrev
                    Dim nDebitPrevStart = SumDebitPrev
                    ' Each totals row is routed by its tag column rather than by its position,
                    ' since a UNION result has no fixed order. A DBNull sum, meaning no matching
                    ' lines, is skipped.
                    For it = 0 To 3
                        Select Case dt.Rows(it).Item(2)
                            Case 1
                                If dt.Rows(it).Item(0) IsNot System.DBNull.Value Then lblCreditSum.Value += dt.Rows(it).Item(0)
                                If f.rbDetailed.Checked AndAlso dt.Rows(it).Item(1) IsNot System.DBNull.Value Then lblCreditItem.Value += dt.Rows(it).Item(1)
                            Case 2
                                If dt.Rows(it).Item(0) IsNot System.DBNull.Value Then lblDebitSum.Value += dt.Rows(it).Item(0)
                                If f.rbDetailed.Checked AndAlso dt.Rows(it).Item(1) IsNot System.DBNull.Value Then lblDebitItem.Value += dt.Rows(it).Item(1)
                            Case 3
                                If dt.Rows(it).Item(0) IsNot System.DBNull.Value Then SumCreditPrev += dt.Rows(it).Item(0)
                            Case 4
                                If dt.Rows(it).Item(0) IsNot System.DBNull.Value Then SumDebitPrev += dt.Rows(it).Item(0)
                        End Select
                    Next

                    ' With the previous-page option on, previous-range amounts are folded into the
                    ' displayed sums. Otherwise the accumulators are zeroed, so the previous
                    ' labels show 0.
                    If f.cbSumOfPreviusePage.Checked Then
                        lblCreditSum.Value += SumCreditPrev - nCreditPrevStart
                        lblDebitSum.Value += SumDebitPrev - nDebitPrevStart
                    Else
                        SumCreditPrev = 0
                        SumDebitPrev = 0
                    End If
                    lblSumCreditPrev.Value = SumCreditPrev
                    lblSumDebitPrev.Value = SumDebitPrev

                    ' DocIDs is rebuilt over the whole table for each source. Every ID is wrapped
                    ' in '#' marks, so IDs 5 and 9 give "##5#9#", and a search for "#5#" cannot
                    ' match 15 or 51.
                    dsMain.AccDocumentGoods.DefaultView.Sort = "ID"
                    DocIDs = "#"
                    For Each row In dsMain.AccDocumentGoods
                        DocIDs &= "#" & row.ID
                    Next
                    DocIDs &= "#"

                    ' The base order runs by date and number. StandardBooks puts debit lines first
                    ' within a document, and the by-end-date mode sorts by due date first.
                    If AccTools.AccToolsSettings.StandardBooks Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"
                    Else
                        If _LedgerForm IsNot Nothing AndAlso _LedgerForm.rbByEndDate.Checked Then
                            dsMain.AccDocumentGoods.DefaultView.Sort = "[EndDate], [DocDate], [Number], [ShowOrder], [ItemID]"
                        Else
                            dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [ShowOrder], [ItemID]"
                        End If
                    End If

                    ' An uncombined report prefixes the account codes so that each account's lines
                    ' stay together. A journal instead replaces the sort with one led by factor
                    ' number or by due date, dropping the base order chosen above.
                    If f.rbTypeUnCombined.Checked Then
                        dsMain.AccDocumentGoods.DefaultView.Sort = "[TotalCode], [ControlCode], [DetailCode1], [DetailCode2], " & dsMain.AccDocumentGoods.DefaultView.Sort
                    ElseIf _LedgerForm.Type = AccTools.AccTypes.BookType.Journal Then
                        If _ShowFactorNum Then
                            dsMain.AccDocumentGoods.DefaultView.Sort = "[FactorNum], [DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"
                        Else
                            If _LedgerForm IsNot Nothing AndAlso _LedgerForm.rbByEndDate.Checked Then
                                dsMain.AccDocumentGoods.DefaultView.Sort = "[EndDate], [DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"
                            Else
                                dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"
                            End If
                        End If
                    End If

                    ' Factor colouring runs only when it is enabled, the first colour slot has a
                    ' Time above zero, and the table holds at most 1000 rows, because each row
                    ' costs one Select over the factor details.
                    Dim sf As New Document(ctlAcc.Tag)
                    If AccTools.SharedData.AppConfig.SellAndBuy.ColorizeFactor AndAlso
                        AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors01.Time > 0 AndAlso
                        dsMain.AccDocumentGoods.Count <= 1000 Then

                        Dim dsf As New AccWinData.dsReports2
                        dsf.ViwSellFactorDetail.Clear()
                        ' Loads the factor detail rows of the listed SellType values. A document
                        ' line matches a factor row when either DocItemID or TrucksDocItemID
                        ' equals the line's ItemID, and the first match decides the colour.
                        sf.FillTableByFilter(dsf, "ViwSellFactorDetail", "SellType in (1,2,4,6,7,10,11)")

                        If dsf.ViwSellFactorDetail.Count > 0 Then
                            For Each rowDoc In dsMain.AccDocumentGoods
                                If rowDoc.RowState <> DataRowState.Deleted Then

                                    Dim rows As AccWinData.dsReports2.ViwSellFactorDetailRow() = dsf.ViwSellFactorDetail.Select("DocItemID=" & rowDoc.ItemID & " OR TrucksDocItemID=" & rowDoc.ItemID)
                                    If rows.Length > 0 Then
                                        With rows(0)
                                            ' SellType 1 and 10 use colour slots of Type 1;
                                            ' SellType 2 and 11 use slots of Type 0. Slots are
                                            ' tried in order from 01 to 09, and the first one
                                            ' whose Time equals SellTime wins; if none matches,
                                            ' the default colour stays. Other loaded types leave
                                            ' ForeColor unchanged.
                                            If .SellType = 1 OrElse .SellType = 10 Then
                                                rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DefaultDisplayColor
                                                If AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors01.Type = 1 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors01.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors01.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors02.Type = 1 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors02.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors02.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors03.Type = 1 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors03.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors03.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors04.Type = 1 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors04.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors04.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors05.Type = 1 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors05.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors05.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors06.Type = 1 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors06.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors06.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors07.Type = 1 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors07.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors07.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors08.Type = 1 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors08.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors08.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors09.Type = 1 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors09.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors09.Color
                                                End If
                                            ElseIf .SellType = 2 OrElse .SellType = 11 Then
                                                rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DefaultDisplayColor
                                                If AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors01.Type = 0 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors01.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors01.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors02.Type = 0 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors02.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors02.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors03.Type = 0 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors03.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors03.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors04.Type = 0 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors04.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors04.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors05.Type = 0 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors05.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors05.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors06.Type = 0 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors06.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors06.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors07.Type = 0 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors07.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors07.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors08.Type = 0 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors08.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors08.Color
                                                ElseIf AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors09.Type = 0 AndAlso
                                                    .SellTime = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors09.Time Then
                                                    rowDoc.ForeColor = AccTools.SharedData.AppConfig.SellAndBuy.DisplayColors09.Color
                                                End If
                                            End If
                                        End With
                                    End If
                                End If
                            Next
                        End If
                    End If

                    ' The remainder goes to the larger side and the other side is set to 0. Debit
                    ' 900 against credit 600 gives a debit remainder of 300; equal sums take the
                    ' else branch and give 0 on both sides.
                    If lblDebitSum.Value > lblCreditSum.Value Then
                        lblDebitRem.Value = lblDebitSum.Value - lblCreditSum.Value
                        lblCreditRem.Value = 0
                    Else
                        lblDebitRem.Value = 0
                        lblCreditRem.Value = lblCreditSum.Value - lblDebitSum.Value
                    End If

                    ' Shows the first position against the row count of the sorted view, which
                    ' includes every source loaded so far.
                    lblTotalItem.Text = "1 از " & dsMain.AccDocumentGoods.DefaultView.Count
                Catch ex As Exception
                    ' An error in any step for this source is shown, and the loop carries on with
                    ' the next checked source.
                    azExceptionShow.Show(ex, "", "")
                End Try
            End If
        Next

        ' After all sources, each row that is selected and whose Confirmed value is not 1 gets
        ' that Confirmed value as its back colour.
        For Each row As AccDocumentGoodsRow In dsMain.AccDocumentGoods.Select("Selected AND Confirmed <> 1")
            row.BackColor = row.Confirmed
        Next

        ShowRem()

        ' Binding the default view lets the grid show the sort and any colours set above.
        grdMainNoAutoSize.DataSource = dsMain.AccDocumentGoods.DefaultView

        f = Nothing
    End Sub

End Class
