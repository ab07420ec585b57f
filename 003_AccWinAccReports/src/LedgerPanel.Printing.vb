' Builds and prints ledger and journal reports from the panel's current choices. The print button
' opens a printer-options dialog, then loops once per account that ComputeLedgerFilter yields.
' Each pass selects voucher rows with a detailed, brief or brief-by-date query and reads the
' credit and debit totals before the range. Each pass may also compute due dates and drop rows
' outside a due-date range, then hands the rows to LedgerPrint. The other handlers keep focus, the
' account selectors' levels and the enabled state of the show and more-accounts commands in step
' with the chosen mode and the user's report access.
Imports AccWin.AccTools
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports FenletorLib
Imports AccWinData


Partial Public Class LedgerPanel
    Inherits BaseForm

    ''' <summary>
    ''' Nothing happens unless ValidateOk passes. The dialog is set up before it is shown, and its
    ''' final settings object is passed to every report the loop produces.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Not ValidateOk() Then Exit Sub
        Dim prn As New AccTools.PrinterOptions
        With prn
            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .gbPrintRegion.Enabled = False
            .gbSortOn.Enabled = False

            ' Values 1, 2 and 3 map to A4 portrait, A4 landscape and custom paper. Any other value
            ' leaves the dialog's own default paper.
            Select Case AccToolsSettings.ReportPaperOrient
                Case 1
                    .Paper = AccTools.PrinterOptions.PaperType.A4Portrait
                Case 2
                    .Paper = AccTools.PrinterOptions.PaperType.A4Landscape
                Case 3
                    .Paper = AccTools.PrinterOptions.PaperType.Custom
            End Select

            ' A "to" account means the loop may print several reports in a row, so preview is
            ' turned off and direct printing is preselected.
            If Not Me.acAccountTo.SelectedRow Is Nothing Then
                .rbPreview.Enabled = False
                .rbPrintOn.IsChecked = True
            End If

            ' Journals read their fixed-rows flag from LedgerDailyRowsFixed, and every other book
            ' type reads it from LedgerRowsFixed.
            Dim FixRows As Boolean = False
            Select Case Me.Type
                Case AccTypes.BookType.Journal
                    FixRows = SharedData.AppConfig.Global.LedgerDailyRowsFixed
                Case Else
                    FixRows = SharedData.AppConfig.Global.LedgerRowsFixed
            End Select

            ' Fixed rows force single-line output. A LedgerDailyRows value below 20, for example
            ' 15, also switches the paper to A4 landscape, overriding the orientation chosen
            ' above.
            If FixRows Then
                .MultiLine = False
                If SharedData.AppConfig.Global.LedgerDailyRows < 20 Then .Paper = AccTools.PrinterOptions.PaperType.A4Landscape
            End If

            ' The note is only attached to the dialog for display. The UseAlternate option itself
            ' is not changed here.
            If SharedData.AppConfig.Global.BookShowRowInPage AndAlso .UseAlternate Then .Note = "توجه: انتخاب همزمان «استفاده از زمینه متفاوت برای سطرهای زوج و فرد» و «نمایش ردیف در صفحه» مشکلاتی دارد. لذا گزینه مذکور از انتخاب خارج شده است."
        End With
        If prn.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim prn2 As New LedgerPrint
            Dim Title As String = String.Empty
            Dim TitleFrom As String = String.Empty
            Dim TitleTo As String = String.Empty
            Dim TitleAccountFrom As String = String.Empty
            Dim TitleAccountTo As String = String.Empty

            Dim FilterFull As String = ""
            Dim FilterBefore As String = ""
            Dim FilterNoDate As String = ""

            ' The title follows the book type. A type not listed here leaves Title empty.
            Select Case Me.Type
                Case AccTypes.BookType.Total
                    Title = "دفتــــــــر كـــــــــل"
                Case AccTypes.BookType.Control
                    Title = "دفتــــــــر مـعـیـــــن"
                Case AccTypes.BookType.Detail1
                    Title = "دفتــــــــر تفصیــــلی"
                Case AccTypes.BookType.Detail2
                    Title = "دفتــر تفصیلی در تفصیلی"
                Case AccTypes.BookType.Journal
                    Title = "دفتــــــــر روزنــامه"
            End Select

            ' These account titles only apply until the loop starts, because each pass rebuilds
            ' them from UseRow.
            If Me.AccForm.Count > 1 Then
                TitleAccountFrom = "چند حساب"
                TitleAccountTo = ""
            Else
                If Me.acAccount.SelectedRow Is Nothing Then
                    TitleAccountFrom = ""
                    TitleAccountTo = ""
                Else
                    TitleAccountFrom = "نـام حساب:" & acAccount.SelectedRow("Title")
                    TitleAccountTo = "كـد حساب:" & acAccount.SelectedRow("Code")
                End If
            End If


            ' Date ranges, and the all option, print both dates as text. The calendar and the
            ' century flag come from the company settings and "/" is the separator. Other modes
            ' print the document number range instead.
            If Me.rbByDate.Checked OrElse Me.rbByAll.Checked Then
                TitleFrom = "از تاریخ: " & txtDateFrom.DateValue.Value(AccWin.AccTools.SharedData.AppConfig.Company.TarikhShamsi, False, Not AccWin.AccTools.SharedData.AppConfig.Company.TarikhBaGharn, "/")
                TitleTo = "تا تاریخ: " & txtDateTo.DateValue.Value(AccWin.AccTools.SharedData.AppConfig.Company.TarikhShamsi, False, Not AccWin.AccTools.SharedData.AppConfig.Company.TarikhBaGharn, "/")
            Else
                TitleFrom = "از سند:" & CStr(txtDocFrom.Value)
                TitleTo = "تا سند:" & CStr(txtDocTo.Value)
            End If

            Dim MoreAccounts As Boolean = False
            ' ComputeLedgerFilter is called on every pass and fills the three filter strings by
            ' reference. Its Boolean result decides whether another pass follows, so the loop
            ' yields one report per account it supplies.
            Do

                MoreAccounts = ComputeLedgerFilter(FilterFull, FilterBefore, FilterNoDate)


                ' Account titles are taken from UseRow after the filter call. When it is Nothing
                ' they are blank.
                If Me.UseRow Is Nothing Then
                    TitleAccountFrom = ""
                    TitleAccountTo = ""
                Else
                    TitleAccountFrom = "نـام حساب:" & UseRow("Title")
                    TitleAccountTo = "كـد حساب:" & UseRow("Code")
                End If

                Dim TempDataTable As New DataTable

#Region " Get Ledger DataTable "
                ' The adapter's command text is saved here because every branch below changes it.
                ' The Finally block restores it, so the next pass and later callers start again
                ' from the base query.
                daDocumentGoods.SelectCommand.Connection = SharedData.MainConnection
                Dim RBSelectCommand As String = daDocumentGoods.SelectCommand.CommandText

                Dim LedgerData As New dsReports.AccDocumentGoodsDataTable
                Try
                    If Me.rbDetailed.Checked Then 'Detailed
                        ' Detailed mode keeps the adapter's own SELECT and only appends the full
                        ' filter.
                        daDocumentGoods.SelectCommand.CommandText &= " Where " & FilterFull
                    ElseIf Me.rbBrief.Checked Then 'Brief
                        If Me.cbFullAccount.Checked Then
                            ' Brief mode sums credit and debit per document and account. Grouping
                            ' on dbo.IsZero(Credit) keeps credit lines and debit lines of the same
                            ' document in separate rows. ItemID is fixed at 0 and the description
                            ' is a constant.
                            daDocumentGoods.SelectCommand.CommandText = "SELECT ID, Number, UserNumber, DocDate, Flags, 0 as ItemID, TotalID, ControlID, DetailID1, DetailID2,IsPermanent, Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(DocDate) as DocDatePer, 0 as Selected FROM AccDocumentGoodsPhase2 WITH(NOLOCK) Where " & FilterFull & " GROUP BY dbo.IsZero(Credit), ID, Number, UserNumber, DocDate, TotalID, ControlID, DetailID1, DetailID2, Flags, IsPermanent order by number, Debit desc"
                        Else
                            ' Without the full account, rows are grouped only down to TotalID, and
                            ' the control and detail IDs are returned as 0.
                            daDocumentGoods.SelectCommand.CommandText = "SELECT ID, Number, UserNumber, DocDate, Flags, 0 as ItemID, TotalID, 0 as ControlID, 0 as DetailID1, 0 as DetailID2,IsPermanent, Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(DocDate) as DocDatePer, 0 as Selected FROM AccDocumentGoodsPhase2 WITH(NOLOCK) Where " & FilterFull & " GROUP BY dbo.IsZero(Credit), ID, Number, UserNumber, DocDate, TotalID, Flags, IsPermanent order by number, Debit desc"
                        End If
                    ElseIf Me.rbBriefByDate.Checked Then 'Brief By Date
                        ' Brief-by-date first runs a stored procedure with the day count and the
                        ' start date as parameters. The grouping query after it relies on the
                        ' TempNumber and TempDate columns.
                        daDocumentGoods.SelectCommand.Parameters.Clear()
                        daDocumentGoods.SelectCommand.CommandText = "CreateBreifByDateNumbers"
                        daDocumentGoods.SelectCommand.CommandType = CommandType.StoredProcedure
                        daDocumentGoods.SelectCommand.Parameters.Add("@DAYS", SqlDbType.Int)
                        daDocumentGoods.SelectCommand.Parameters("@DAYS").Value = Me.txtBriefByDateDays.Value
                        daDocumentGoods.SelectCommand.Parameters.Add("@StartDate", SqlDbType.DateTime)
                        daDocumentGoods.SelectCommand.Parameters("@StartDate").Value = Me.txtDateFrom.DateValue.GeorgianValue
                        ' The connection is opened only if it is closed. The Finally block closes
                        ' it again and resets the command type to Text, so the SELECT that follows
                        ' runs as plain text.
                        If daDocumentGoods.SelectCommand.Connection.State = ConnectionState.Closed Then
                            daDocumentGoods.SelectCommand.Connection.Open()
                        End If
                        Try
                            daDocumentGoods.SelectCommand.ExecuteNonQuery()
                        Finally
                            daDocumentGoods.SelectCommand.Connection.Close()
                            daDocumentGoods.SelectCommand.CommandType = CommandType.Text
                        End Try
                        ' Rows are grouped by TempNumber and TempDate, and the smallest UserNumber
                        ' is shown as the number. ID, ControlID and the detail IDs come back as 0.
                        daDocumentGoods.SelectCommand.CommandText = "SELECT 0 as ID, Min(UserNumber) as Number, 0 as UserNumber, TempDate as Docdate, Flags, 0 as ItemID, TotalID, 0 as ControlID, 0 as DetailID1, 0 as DetailID2,IsPermanent, Sum(Credit) as Credit, Sum(Debit) as Debit, 'به شــرح سنـد' as Description, dbo.FARSI_DATE2(TempDate) as DocDatePer, 0 as Selected FROM AccDocumentGoodsPhase2 WITH(NOLOCK) Where " & FilterFull & " GROUP BY dbo.IsZero(Credit), TempNumber, TempDate, TotalID, Flags, IsPermanent order by number"
                    End If


                    ' BeginLoadData suspends notifications and constraint checks while Fill loads
                    ' rows, and EndLoadData turns them back on.
                    LedgerData.BeginLoadData()
                    daDocumentGoods.Fill(LedgerData)
                    LedgerData.EndLoadData()

                    ' Two rows are read with the before-range filter, one for the credit total
                    ' tagged 3 and one for the debit total tagged 4. The different tags stop UNION
                    ' from merging the two rows even when their sums and counts are equal.
                    daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*) AS ValueCount, 3 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Credit > 0) AND " & FilterBefore & " UNION SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, 4 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Debit > 0) AND " & FilterBefore
                    daDocumentGoods.Fill(TempDataTable)

                    ' Grouped (non-detailed) rows are given account-based descriptions. The
                    ' constant suffix depends on whether the account selector is enabled and on
                    ' the journal or ledger setting.
                    If Not Me.rbDetailed.Checked Then
                        Dim txt As String
                        If Me.acAccount.Enabled Then
                            txt = "به شرح مندرج در دفتر روزنامه"
                        Else
                            txt = "به شــرح سنـد"
                        End If
                        ' The rows are walked backwards because new rows are appended at the end.
                        ' For example, with 5 rows i runs from 4 down to 0, and a row added at
                        ' index 5 is never visited.
                        Dim i As Integer = LedgerData.Count
                        While i > 0
                            i -= 1
                            Dim rw As dsReports.AccDocumentGoodsRow = LedgerData.Item(i)
                            Dim TempDesc As String = ""
                            ' The account row is looked up from all four ID levels. Its code,
                            ' passed through Language.StandardText, and its title form the
                            ' description prefix.
                            Dim accRow As dsAccounts.AccListRow = SharedData.FindAccListRow(rw.TotalID, rw.ControlID, rw.DetailID1, rw.DetailID2, False, True)
                            If Not accRow Is Nothing Then
                                TempDesc = Language.StandardText("(" & accRow.Code.Trim & ") ", False, SharedData.AppConfig.Global.ChangeDigitShapes) & accRow.Title
                            End If
                            If Me.Type = AccTypes.BookType.Journal Then
                                If SharedData.AppConfig.Global.ShowConstDescInJournal Then TempDesc &= " - " & txt
                            Else
                                If SharedData.AppConfig.Global.ShowConstDescInLedgers Then TempDesc &= " - " & txt
                            End If
                            ' A grouped row that has both credit and debit is split. A new row
                            ' carries rw.Credit, and the original row keeps only its debit. For
                            ' example, Credit 300 and Debit 500 become a new row with credit 300
                            ' and the original row with credit 0 and debit 500.
                            If rw.Credit <> 0 And rw.Debit <> 0 Then
                                Dim accCode As String = ""
                                If Not accRow Is Nothing Then accCode = accRow.Code
                                Dim rw1 As dsReports.AccDocumentGoodsRow = LedgerData.AddAccDocumentGoodsRow(rw.ID, rw.Number, rw.UserNumber, rw.DocDate, rw.Flags, rw.IsPermanent, rw.ItemID, rw.TotalID, 0, 0, 0, rw.Credit, 0, TempDesc, rw.DocDate, rw.DocDatePer, rw.DocDatePer, accCode, "", "", "", "", 0, 0, False, 0, 0, 0, 0, "", 0, 0, 0, 0, "", 0, Now.Date, "", "", "", 0, "-1")
                                ' The added row's colors are set to null so that it takes the
                                ' report's default colors.
                                rw1.SetForeColorNull()
                                rw1.SetBackColorNull()

                                rw.Credit = 0
                            End If
                            rw.Description = TempDesc

                        End While
                    Else 'Detailed
                        ' In detailed journals each row with a TotalID above 0 is prefixed with
                        ' "(code) title", with the code separator replaced by "-". The voucher's
                        ' own description is kept after it only when ShowDocDescInJournal is set.
                        If Me.Type = AccTypes.BookType.Journal Then
                            For Each rw As dsReports.AccDocumentGoodsRow In LedgerData
                                If rw.TotalID > 0 Then
                                    Dim accRow As dsAccounts.AccListRow = SharedData.FindAccListRow(rw.TotalID, rw.ControlID, rw.DetailID1, rw.DetailID2, True, False)
                                    If Not accRow Is Nothing Then
                                        If AccTools.SharedData.AppConfig.Global.ShowDocDescInJournal Then
                                            rw.Description = "(" & accRow.Code.Replace(Common.CodeSeparator, "-") & ") " & accRow.Title & " - " & rw.Description
                                        Else
                                            rw.Description = "(" & accRow.Code.Replace(Common.CodeSeparator, "-") & ") " & accRow.Title
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                Finally
                    ' This restores the saved base query even if a fill above throws.
                    daDocumentGoods.SelectCommand.CommandText = RBSelectCommand
                End Try
#End Region

#Region " Compute Summation "
                Dim SumCreditPrev As Decimal = 0
                Dim SumDebitPrev As Decimal = 0
                If Me.cbSumOfPreviusePage.Checked Then
                    ' This expects exactly the two tagged rows. SUM over no matching rows gives
                    ' NULL, which becomes 0. The credit total goes to SumCreditPrev and the debit total
                    ' to SumDebitPrev.
                    For j As Integer = 0 To 1
                        Select Case TempDataTable.Rows(j)(2)
                            Case 3
                                If TempDataTable.Rows(j)(0) Is DBNull.Value Then
                                    SumCreditPrev = 0
                                Else
                                    SumCreditPrev = CDec(TempDataTable.Rows(j)(0))
                                End If
                            Case 4
                                If TempDataTable.Rows(j)(0) Is DBNull.Value Then
                                    SumDebitPrev = 0
                                Else
                                    SumDebitPrev = CDec(TempDataTable.Rows(j)(0))
                                End If
                        End Select
                    Next
                End If
#End Region

                ' A report is produced when the pass found rows. It is also produced when no "to"
                ' account is set, so a single-account report prints even when it is empty.
                If LedgerData.Count > 0 Or Me.acAccountTo.SelectedRow Is Nothing Then
                    If SharedData.AppConfig.Global.AllowTempDoc Then
                        ' Temporary documents sort by TempNumber, and other documents sort by
                        ' Number. The uncombined mode then puts account codes first. With
                        ' AllowTempDoc off, that gives "[TotalCode], [ControlCode], [DetailCode1],
                        ' [DetailCode], [Number], [ShowOrder], [ItemID]".
                        LedgerData.DefaultView.Sort = "[TempNumber], [ShowOrder], [ItemID]"
                    Else
                        LedgerData.DefaultView.Sort = "[Number], [ShowOrder], [ItemID]"
                    End If

                    If Me.rbTypeUnCombined.Checked Then 'UnCombined
                        LedgerData.DefaultView.Sort = "[TotalCode], [ControlCode], [DetailCode1], [DetailCode], " & LedgerData.DefaultView.Sort
                    Else
                        ' A combined journal replaces the sort entirely, ordering by document
                        ' number and then by total code.
                        If Me.Type = AccTypes.BookType.Journal Then
                            LedgerData.DefaultView.Sort = "[Number], [TotalCode], [ShowOrder], [ItemID]"
                        End If
                    End If

                    Dim doc As New Document()

                    ' In end-date mode the due date of each row is computed. The lookup tables are
                    ' loaded first: sell-factor details with SellType or BuyType 1 or 2, every
                    ' time-form row with TimeType of at least 0, and factors with PayType 1
                    ' together with their details.
                    If Me.rbByEndDate.Checked Then

                        Dim ds As New dsReports2
                        ds.ViwSellFactorDetail.Clear()
                        doc.FillTableByFilter(ds, "ViwSellFactorDetail", "SellType in (1,2) OR BuyType in (1,2)")
                        ' Constraint checking on the shared dataset is switched off so that rows
                        ' loaded by filter are accepted without their related rows.
                        SharedData.dsoDoc.EnforceConstraints = False
                        SharedData.dsoDoc.AccSelAndBuyForm1.Clear()
                        doc.FillTableByFilter(SharedData.dsoDoc, "AccSelAndBuyForm1", "TimeType>=0")
                        Dim dsf As New dsFactor
                        doc.FillTableByFilter(dsf, "AccFactor", "PayType=1")
                        doc.FillTableByFilter(dsf, "AccFactorDetail", "FactorID in (Select id From AccFactor where PayType=1)")

                        Using sf As New SellFactor()
                            For Each rw As dsReports.AccDocumentGoodsRow In LedgerData
                                ' DoEvents lets the window repaint during this per-row loop, which
                                ' can be long.
                                Application.DoEvents()
                                ' The due date starts at the document date. Each rule below moves
                                ' it forward in turn, so the adjustments add up.
                                Dim endDate As Date = rw.DocDate

                                ' Fields of a deleted row cannot be read, so such rows are
                                ' skipped.
                                If rw.RowState = DataRowState.Deleted Then Continue For

                                If rw.RelationID > 0 Then
                                    Dim id As Int64, cheqNo As Int64
                                    Dim chD As PersianDate

                                    ' FindRelatedObject returns the kind of object linked to the
                                    ' item and writes its id by reference.
                                    Select Case doc.FindRelatedObject(rw.ItemID, id)
                                        Case Document.RelatedObjectType.ChequeIn, Document.RelatedObjectType.ChequeInCash, Document.RelatedObjectType.ChequeInReturn
                                            ' For cheques the due date becomes the cheque date
                                            ' parsed from the description. If parsing fails,
                                            ' Continue For skips the row, which leaves its EndDate
                                            ' unset and bypasses the time-form rule.
                                            If Not Common.FindChequeInfoFromItemDescription(rw.Description, cheqNo, chD) Then Continue For
                                            endDate = chD.GeorgianValue
                                        Case Document.RelatedObjectType.ChequeOut, Document.RelatedObjectType.ChequeOutCash, Document.RelatedObjectType.ChequeOutReturn
                                            If Not Common.FindChequeInfoFromItemDescription(rw.Description, cheqNo, chD) Then Continue For
                                            endDate = chD.GeorgianValue
                                        Case Document.RelatedObjectType.SellFactor, Document.RelatedObjectType.SellFactorTrucks

                                            ' Sell-factor details are matched by voucher and
                                            ' relation. When the row is the seller's account,
                                            ' BuyType and BuyTime apply. Types 2, 4, 6, 7 and 11
                                            ' add days, and types 1 and 10 add months. For
                                            ' example, BuyType 1 with BuyTime 3 moves the date
                                            ' three months on.
                                            Dim items As dsReports2.ViwSellFactorDetailRow() = DirectCast(ds.ViwSellFactorDetail.Select("TrucksDocHeaderID=" & rw.ID & " AND TrucksDocItemRelationID=" & rw.RelationID), dsReports2.ViwSellFactorDetailRow())
                                            For l As Integer = 0 To items.Length - 1
                                                Dim row As dsReports2.ViwSellFactorDetailRow = items(l)

                                                If rw.TotalID = row.SellerTotalID AndAlso rw.ControlID = row.SellerControlID AndAlso rw.DetailID1 = row.SellerDetailID1 AndAlso rw.DetailID2 = row.SellerDetailID2 Then
                                                    If row.BuyType = 2 OrElse row.BuyType = 6 OrElse row.BuyType = 7 OrElse row.BuyType = 4 OrElse row.BuyType = 11 Then
                                                        endDate = endDate.AddDays(row.BuyTime)
                                                    ElseIf row.BuyType = 1 OrElse row.BuyType = 10 Then
                                                        endDate = endDate.AddMonths(row.BuyTime)
                                                    End If
                                                End If

                                                ' When the row is the buyer's account, SellType and
                                                ' SellTime apply with the same day and month rules.
                                                ' Every matching detail adds to the date, not only
                                                ' the first.
                                                If rw.TotalID = row.BuyerTotalID AndAlso rw.ControlID = row.BuyerControlID AndAlso rw.DetailID1 = row.BuyerDetailID1 AndAlso rw.DetailID2 = row.BuyerDetailID2 Then
                                                    If row.SellType = 2 OrElse row.SellType = 6 OrElse row.SellType = 7 OrElse row.SellType = 4 OrElse row.SellType = 11 Then
                                                        endDate = endDate.AddDays(row.SellTime)
                                                    ElseIf row.SellType = 1 OrElse row.SellType = 10 Then
                                                        endDate = endDate.AddMonths(row.SellTime)
                                                    End If
                                                End If
                                            Next
                                        Case Document.RelatedObjectType.Factor, Document.RelatedObjectType.FactorBreif
                                            Dim items As dsFactor.AccFactorDetailRow() = DirectCast(dsf.AccFactorDetail.Select("DocHeaderID=" & rw.ID & " AND DocItemRelationID=" & rw.RelationID), dsFactor.AccFactorDetailRow())
                                            For l As Integer = 0 To items.Length - 1
                                                Dim row As dsFactor.AccFactorDetailRow = items(l)

                                                ' The parent factor supplies the person account and
                                                ' PayTime.
                                                Dim pr As dsFactor.AccFactorRow = dsf.AccFactor.FindByID(row.FactorID)

                                                ' The details are those of this voucher and
                                                ' relation. PayTime days are added once, for the
                                                ' first detail whose factor matches this row's
                                                ' person account.
                                                If rw.TotalID = pr.PersonTotalID AndAlso rw.ControlID = pr.PersonControlID AndAlso rw.DetailID1 = pr.PersonDetailID1 AndAlso rw.DetailID2 = pr.PersonDetailID2 Then
                                                    endDate = endDate.AddDays(pr.PayTime)
                                                    Exit For
                                                End If
                                            Next
                                    End Select
                                End If

                                ' Only the first time-form row for this item is used. TimeType 1
                                ' adds Time as whole months and TimeType 0 adds Time as days, on
                                ' top of the relation adjustments above.
                                Dim TimeRows As dsDoc.AccSelAndBuyForm1Row() = DirectCast(SharedData.dsoDoc.AccSelAndBuyForm1.Select("DocItemID=" & rw.ItemID), dsDoc.AccSelAndBuyForm1Row())
                                If TimeRows.Length > 0 Then
                                    Dim TimeRow As dsDoc.AccSelAndBuyForm1Row = TimeRows(0)
                                    If TimeRow.TimeType = 1 Then
                                        endDate = endDate.AddMonths(CInt(TimeRow.Time))
                                    ElseIf TimeRow.TimeType = 0 Then
                                        endDate = endDate.AddDays(TimeRow.Time)
                                    End If
                                    TimeRow = Nothing
                                End If

                                ' The due date is stored both as a date and as text formatted with
                                ' the company's calendar settings, for the report to show.
                                rw.EndDate = endDate
                                rw.EndDatePer = New FenletorLib.PersianDate(endDate).Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                            Next
                        End Using

                        ' Rows due before the start of the range are counted only when carrying
                        ' totals forward. Their debits go to SumDebitPrev and their credits to SumCreditPrev,
                        ' the same mapping as the tags 4 and 3 above. The rows are then removed.
                        Dim q As String = " EndDate < '" & txtEndDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd") & "'"

                        If Me.cbSumOfPreviusePage.Checked Then
                            Dim rows As DataRow() = LedgerData.Select(q)
                            For Each rw As dsReports.AccDocumentGoodsRow In rows
                                SumDebitPrev += rw.Debit
                                SumCreditPrev += rw.Credit
                                LedgerData.RemoveAccDocumentGoodsRow(rw)
                            Next
                        End If

                        ' Every row due after the end bound or before the start bound is then
                        ' removed. When totals are carried forward, the earlier rows are already
                        ' gone by this point.
                        q = " EndDate >  '" & txtEndDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd") & "' OR EndDate <  '" & txtEndDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd") & "'"

                        Dim rows2 As DataRow() = LedgerData.Select(q)
                        For Each rw As dsReports.AccDocumentGoodsRow In rows2
                            LedgerData.RemoveAccDocumentGoodsRow(rw)
                        Next

                    End If

                    ' The shared dialog settings, the carried-forward sums and the mode flags go
                    ' to LedgerPrint, once for each report.
                    prn2.ShowReport(Title, LedgerData, TitleFrom, TitleTo, TitleAccountFrom, TitleAccountTo, prn, SumCreditPrev, SumDebitPrev, MdiParent, Me.rbTypeUnCombined.Checked, Me.cbShowEndDate.Checked, Me.rbByEndDate.Checked, "")


                End If
            Loop While MoreAccounts

            ' After every report is done, the account text is selected so that the next account
            ' can be typed straight away.
            Me.acAccount.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' When account entry is enabled, the FocusAccount flag is set. When it is disabled, as for
    ''' journals, the start date is focused and its text selected.
    ''' </summary>
    Private Sub Ledger_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Me.acAccount.Enabled Then
            FocusAccount = True
        Else
            Me.txtDateFrom.Focus()
            Me.txtDateFrom.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Handles all three mode buttons. Normal mode uses selection levels 1 to 4, and the combined
    ''' and uncombined modes use levels 11 to 14. Selections are reset only when the current level
    ''' belongs to the other group. The "to" selector is enabled only in normal mode, and the
    ''' multi-account choices are always cleared.
    ''' </summary>
    Private Sub rbTypeCombined_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTypeCombined.CheckedChanged, rbTypeUnCombined.CheckedChanged, rbTypeNormal.CheckedChanged
        Me.btnMoreAccount.Enabled = Me.acAccountTo.SelectedRow Is Nothing
        Me.acAccountTo.Enabled = Me.rbTypeNormal.Checked
        Me.AccForm.Clear()
        If Me.rbTypeNormal.Checked Then
            If Me.acAccount.SelectionLevel > 10 Then 'Normal
                Me.acAccount.SetSelected(0, 0, 0, 0)
                Me.acAccountTo.SetSelected(0, 0, 0, 0)
                Select Case Me._Type
                    Case AccTypes.BookType.Total
                        Me.acAccount.SelectionLevel = 1
                        Me.acAccountTo.SelectionLevel = 1
                    Case AccTypes.BookType.Control
                        Me.acAccount.SelectionLevel = 2
                        Me.acAccountTo.SelectionLevel = 2
                    Case AccTypes.BookType.Detail1
                        Me.acAccount.SelectionLevel = 3
                        Me.acAccountTo.SelectionLevel = 3
                    Case AccTypes.BookType.Detail2
                        Me.acAccount.SelectionLevel = 4
                        Me.acAccountTo.SelectionLevel = 4
                End Select
            End If
            ' Journals have no level case here, and both account selectors stay disabled for them.
            Me.acAccount.Enabled = (Me._Type <> AccTypes.BookType.Journal)
            Me.acAccountTo.Enabled = (Me._Type <> AccTypes.BookType.Journal)
        Else 'UnCombind - Combined
            Select Case Me.acAccount.SelectionLevel
                Case Is < 10
                    If Me.acAccount.SelectionLevel < 10 Then
                        Me.acAccount.SetSelected(0, 0, 0, 0)
                        Me.acAccountTo.SetSelected(0, 0, 0, 0)
                    End If
                    Select Case Me._Type
                        Case AccTypes.BookType.Total
                            Me.acAccount.SelectionLevel = 11
                            Me.acAccountTo.SelectionLevel = 11
                        Case AccTypes.BookType.Control
                            Me.acAccount.SelectionLevel = 12
                            Me.acAccountTo.SelectionLevel = 12
                        Case AccTypes.BookType.Detail1
                            Me.acAccount.SelectionLevel = 13
                            Me.acAccountTo.SelectionLevel = 13
                        Case AccTypes.BookType.Detail2
                            Me.acAccount.SelectionLevel = 14
                            Me.acAccountTo.SelectionLevel = 14
                    End Select
                    ' In grouped modes account entry stays enabled only when at most one extra
                    ' account has been chosen, and never for journals.
                    Me.acAccount.Enabled = (AccForm.Count <= 1) AndAlso Me._Type <> AccTypes.BookType.Journal
                    Me.acAccountTo.Enabled = (AccForm.Count <= 1) AndAlso Me._Type <> AccTypes.BookType.Journal
            End Select
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub miShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miShow.Click
        ' The menu item only forwards to the button handler when the button is enabled, so the
        ' menu cannot bypass the access checks.
        If Me.btnShow.Enabled Then btnShow_Click(sender, e)
    End Sub

    Private Sub miPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miPrint.Click
        If btnPrint.Enabled Then btnPrint_Click(sender, e)
    End Sub

    Private Sub LedgerPanel_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Reuses the activation logic so that focus is also placed the first time the form is
        ' shown.
        Ledger_Activated(sender, e)
    End Sub

    Private Sub btnMoreAccount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMoreAccount.Click
        ' The multi-account picker is owned by this form and opened against acAccount. Once more
        ' than one account is picked, the single account box is disabled.
        Me.AccForm.Owner = Me
        Me.AccForm.Show(acAccount, "انتخاب حساب")
        Me.acAccount.Enabled = (AccForm.Count <= 1) AndAlso Me._Type <> AccTypes.BookType.Journal
    End Sub

    Private Sub acAccountTo_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles acAccountTo.Validated
        ' Choosing a "to" account disables the multi-account picker and clears its choices.
        Me.btnMoreAccount.Enabled = Me.acAccountTo.SelectedRow Is Nothing
        Me.AccForm.Clear()
        ' Show is enabled only when no "to" account is set and the user's Reports access bitmask
        ' includes the flag for this book type. For any other book type Show keeps its state, and
        ' the menu item copies it.
        Select Case Me._Type
            Case AccTypes.BookType.Total
                Me.btnShow.Enabled = Me.acAccountTo.SelectedRow Is Nothing AndAlso (PublicValues.CurUser.Access.Reports And dsUsers.AccessReports.GrandLedger) > 0
            Case AccTypes.BookType.Control
                Me.btnShow.Enabled = Me.acAccountTo.SelectedRow Is Nothing AndAlso (PublicValues.CurUser.Access.Reports And dsUsers.AccessReports.GuardianLedger) > 0
            Case AccTypes.BookType.Detail1
                Me.btnShow.Enabled = Me.acAccountTo.SelectedRow Is Nothing AndAlso (PublicValues.CurUser.Access.Reports And dsUsers.AccessReports.DetailedLedger) > 0
            Case AccTypes.BookType.Detail2
                Me.btnShow.Enabled = Me.acAccountTo.SelectedRow Is Nothing AndAlso (PublicValues.CurUser.Access.Reports And dsUsers.AccessReports.DetailedSubLedger) > 0
            Case AccTypes.BookType.Journal
                Me.btnShow.Enabled = Me.acAccountTo.SelectedRow Is Nothing AndAlso (PublicValues.CurUser.Access.Reports And dsUsers.AccessReports.DailyLedger) > 0
        End Select

        Me.miShow.Enabled = Me.btnShow.Enabled
    End Sub
End Class
