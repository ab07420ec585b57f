Imports System.Windows.Forms
Imports AccWin.AccTools.AccTypes
Imports AccWin.AccTools.AccToolsSettings
Imports AccWin.AccTools.Common
Imports AccWin.AccTools.SharedData
Imports AccWinData
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Menu
Imports AccWin.AccTools
Imports Telerik.WinControls

Partial Public Class BalancePanel
    Inherits BaseFormRad

    ''' <summary>
    ''' Called by the show form with its current sort and description, then prints as if the print
    ''' button were pressed.
    ''' </summary>
    Public Sub PrintReport(ByVal sender As Object, ByVal Sort As String, ByVal Desc As String)
        ' Both values go into fields of the panel, and nothing in btnPrint_Click resets them. A
        ' later press of the print button on the panel itself therefore still uses the sort and
        ' description last passed in here.
        SortOrder = Sort : Description = Desc
        ' The caller's sender is passed on because btnPrint_Click casts it to RadButton and calls
        ' FindForm on it. A sender that is not a RadButton makes those casts throw. Passing
        ' Nothing for e is harmless, since the handler never reads it. The sender's Name also sets
        ' the continuous-print flag at the end.
        btnPrint_Click(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Builds the print options, sets the query parameters from the panel, collects the balance
    ''' rows into dt1 at the chosen ledger level, and hands them to BalancePrint. Nothing is queried
    ''' unless the dialog returns OK.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' A new options dialog is built on every click, so settings from an earlier print are not
        ' kept. All the enabling and checking below happens before ShowDialog.
        Dim PrnFrm As New PrinterOptions
        ' Six-column output never offers A4 portrait.
        If cb6Col.IsChecked = True Then PrnFrm.rbA4Portrait.Enabled = False
        ' Other ReportPaperOrient values leave the dialog's own default. Value 1 switches to
        ' landscape in six-column mode.
        Select Case ReportPaperOrient
            ' Case 1 depends on the six-column box. Six-column mode chooses A4 landscape, because
            ' A4 portrait was just disabled for it. Otherwise A4 portrait is chosen.
            Case 1
                If cb6Col.IsChecked = True Then
                    PrnFrm.rbA4Landscape.IsChecked = True
                Else
                    PrnFrm.rbA4Portrait.IsChecked = True
                End If
            Case 2
                ' Value 2 picks A4 landscape whether or not six-column mode is on.
                PrnFrm.rbA4Landscape.IsChecked = True
            Case 3
                ' Value 3 picks A3 portrait even in six-column mode, because only the A4 portrait
                ' button is disabled there.
                PrnFrm.rbA3Portrait.IsChecked = True
        End Select

        ' The print region choice only applies when the button sits on a BalanceShow form. A
        ' visible selection-sum panel makes "print selected" the default.
        If CType(sender, RadButton).FindForm.GetType Is GetType(BalanceShow) Then
            ' The region group is enabled only on this path. When printing starts from the panel's
            ' own button, the group keeps whatever state the dialog opens with.
            PrnFrm.gbPrintRegion.Enabled = True
            ' The BalanceShow form whose button was pressed decides the default. A visible
            ' selection-sum panel means rows are selected there.
            If DirectCast(CType(sender, RadButton).FindForm, BalanceShow).pnlSelectionSum.Visible Then
                PrnFrm.rbPrintSelected.IsChecked = True
            Else
                PrnFrm.rbPrintAll.IsChecked = True
            End If
        End If
        ' The alternate and multi-line options are enabled for every balance print, whichever form
        ' started it.
        PrnFrm.cbUseAlternate.Enabled = True
        PrnFrm.cbMultiLine.Enabled = True

        ' Any result other than OK, such as Cancel, ends the method. No query parameter is
        ' touched, no query runs and no report form is shown.
        If PrnFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The report form is created here, but it only receives data through ShowReport at the
            ' very end, after dt1 has been filled, trimmed and sorted.
            Dim frm As New BalancePrint
            ' Title stays empty if the book type is none of the four cases in the Select below.
            Dim Title As String = ""

            ' "> -1" lets every row through. These stand unless the company setting shows the
            ' field.
            Dim CostCenterFilter As String = "CostCenter > -1"
            ' Each of these strings is passed whole into the @CostCenterFilter or @ProjectFilter
            ' parameter of the queries. The query text receives a ready-made condition, not a
            ' single value.
            Dim ProjectFilter As String = "Project > -1"

            ' When the company setting hides cost centers, the radio buttons and pickers are
            ' ignored even if they hold values, and the pass-everything filter stays.
            If AppConfig.DefDocument.ShowCostCenter Then
                ' The two radio buttons come before any picked range.
                If rbCostCenterDar.IsChecked Then
                    ' The first radio button keeps only rows with a positive cost center. The
                    ' second keeps only rows whose cost center is 0.
                    CostCenterFilter = "CostCenter > 0"
                ElseIf rbCostCenterNaDar.IsChecked Then
                    CostCenterFilter = "CostCenter = 0"
                ElseIf acCostCenterFrom.SelectedRow IsNot Nothing Then
                    ' A From value alone filters on its ID. With both ends picked,
                    ' FindCostCenterIDs builds the IN list from the two codes. A To value without
                    ' a From adds no filter.
                    If acCostCenterTo.SelectedRow Is Nothing Then
                        ' The picked row's ID is joined into the condition text. For example, ID 7
                        ' gives "CostCenter = 7".
                        CostCenterFilter = "CostCenter = " & acCostCenterFrom.SelectedRow("ID")
                    Else
                        ' The codes of both picked rows go to FindCostCenterIDs. Its result is
                        ' placed between the parentheses of an IN list.
                        CostCenterFilter = "CostCenter in (" & FindCostCenterIDs(acCostCenterFrom.SelectedRow("Code"), acCostCenterTo.SelectedRow("Code")) & ")"
                    End If
                End If
            End If
            ' Project filtering follows the same order as cost centers: the company setting first,
            ' then the two radio buttons, then the From/To pickers.
            If AppConfig.DefDocument.ShowProject Then
                If rbProjectDar.IsChecked Then
                    ProjectFilter = "Project > 0"
                ElseIf rbProjectNaDar.IsChecked Then
                    ProjectFilter = "Project = 0"
                ElseIf acProjectFrom.SelectedRow IsNot Nothing Then
                    ' Same rule as for cost centers: From alone filters on one ID, and a To
                    ' without a From adds no filter.
                    If acProjectTo.SelectedRow Is Nothing Then
                        ' A picked From project with ID 12 and no To gives "Project = 12".
                        ProjectFilter = "Project = " & acProjectFrom.SelectedRow("ID")
                    Else
                        ' FindProjectIDs receives the two project codes, and its result becomes
                        ' the IN list.
                        ProjectFilter = "Project in (" & FindProjectIDs(acProjectFrom.SelectedRow("Code"), acProjectTo.SelectedRow("Code")) & ")"
                    End If
                End If
            End If
            Dim AccTitle, AccCode As String

            ' With no account picked, both texts start empty. The level prefixes added below are
            ' then printed with no name or code after them.
            If acAccount.SelectedRow IsNot Nothing Then
                AccTitle = acAccount.SelectedRow("Title")
                AccCode = acAccount.SelectedRow("Code")
            Else
                AccTitle = ""
                AccCode = ""
            End If

            ' The general ledger shows the account name and code with no prefix. The other levels
            ' label the parent account.
            Select Case type
                ' The total ledger sets only the title. AccTitle and AccCode keep the picked row's
                ' values unchanged, or stay empty.
                Case BookType.Total
                    Title = "تـــراز دفتـــر كـــــــــل"
                Case BookType.Control
                    ' The Control level prefixes the name and code with labels for the parent
                    ' account at the total level. The Detail1 and Detail2 cases do the same with
                    ' the labels of their own parent level.
                    AccTitle = "نـام حساب كــل:" & AccTitle
                    AccCode = "كـد حساب كــل:" & AccCode
                    Title = "تـــراز دفتـــر مـعـیـــــن"
                Case BookType.Detail1
                    AccTitle = "نـام حساب معین:" & AccTitle
                    AccCode = "كـد حساب معین:" & AccCode
                    Title = "تـــراز دفتـــر تفصیلـــی"
                Case BookType.Detail2
                    AccTitle = "نـام حساب تفصیلی:" & AccTitle
                    AccCode = "كـد حساب تفصیلی:" & AccCode
                    Title = "تـراز دفتـر تفصیلی در تفصیلی"
            End Select
            ' A range is written out only when both ends are picked and their texts differ. The
            ' same text at both ends prints as one value.
            If acCostCenterFrom.SelectedRow IsNot Nothing AndAlso acCostCenterTo.SelectedRow IsNot Nothing AndAlso acCostCenterFrom.Text <> acCostCenterTo.Text Then
                AccTitle &= " " & AppConfig.DefDocument.CostCenter & " از «" & acCostCenterFrom.Text & "» تا «" & acCostCenterTo.Text & "»"
            ElseIf acCostCenterFrom.SelectedRow IsNot Nothing Then
                ' This branch covers a From value alone, and also From and To with the same text.
                ' For example, From "A" and To "A" print just "A" once. A To value with no From
                ' adds nothing to the title.
                AccTitle &= " " & AppConfig.DefDocument.CostCenter & " " & acCostCenterFrom.Text
            End If
            If acProjectFrom.SelectedRow IsNot Nothing AndAlso acProjectTo.SelectedRow IsNot Nothing AndAlso acProjectFrom.Text <> acProjectTo.Text Then
                AccTitle &= " " & AppConfig.DefDocument.Project & " از «" & acProjectFrom.Text & "» تا «" & acProjectTo.Text & "»"
            ElseIf acProjectFrom.SelectedRow IsNot Nothing Then
                ' The project part is appended after any cost-center part, so both can appear in
                ' the same header line.
                AccTitle &= " " & AppConfig.DefDocument.Project & " " & acProjectFrom.Text
            End If
            ' These two strings are only header labels for the printout. The query bounds are set
            ' separately from the raw field values below.
            Dim DateFrom, DateTo As String

            ' "All" counts as a date report. Date and document bounds are always passed, and
            ' @ByDate tells the query which pair to use.
            If rbByDate.IsChecked OrElse rbByAll.IsChecked Then
                ' The date text is formatted by the date field's Value method, using two company
                ' settings and "/" as the separator.
                DateFrom = "از تاریخ: " & txtDateFrom.DateValue.Value(AppConfig.Company.TarikhShamsi, False, Not AppConfig.Company.TarikhBaGharn, "/")
                DateTo = "تا تاریخ: " & txtDateTo.DateValue.Value(AppConfig.Company.TarikhShamsi, False, Not AppConfig.Company.TarikhBaGharn, "/")
                ' Both adapters always get the same @ByDate value, so the main query and the
                ' opening-balance query choose the same kind of range.
                daBalanceReport.SelectCommand.Parameters("@ByDate").Value = 1
                daBalanceReportInitial.SelectCommand.Parameters("@ByDate").Value = 1
            Else
                ' In document mode, the labels show the plain numbers from the two number boxes.
                DateFrom = "از سند:" & txtDocFrom.Value
                DateTo = "تا سند:" & txtDocTo.Value
                daBalanceReport.SelectCommand.Parameters("@ByDate").Value = 0
                daBalanceReportInitial.SelectCommand.Parameters("@ByDate").Value = 0
            End If
            ' The query receives the Gregorian form of the picked date, not the displayed text.
            daBalanceReport.SelectCommand.Parameters("@StartDate").Value = txtDateFrom.DateValue.GeorgianValue
            ' The end bound is moved 86399.9 seconds (23 h 59 min 59.9 s) past the end date value.
            ' Both adapters use the same bounds.
            daBalanceReport.SelectCommand.Parameters("@EndDate").Value = txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
            ' Document bounds are passed even in date mode, and date bounds in document mode. Only
            ' @ByDate decides which pair takes effect.
            daBalanceReport.SelectCommand.Parameters("@StartNum").Value = txtDocFrom.Value
            daBalanceReport.SelectCommand.Parameters("@EndNum").Value = txtDocTo.Value
            daBalanceReportInitial.SelectCommand.Parameters("@StartDate").Value = txtDateFrom.DateValue.GeorgianValue
            daBalanceReportInitial.SelectCommand.Parameters("@EndDate").Value = txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
            daBalanceReportInitial.SelectCommand.Parameters("@StartNum").Value = txtDocFrom.Value
            daBalanceReportInitial.SelectCommand.Parameters("@EndNum").Value = txtDocTo.Value
            ' The mapping is inverted: a checked box sends 0 and an unchecked box sends 1. Both
            ' adapters receive the same value.
            If cbPermanent.IsChecked Then
                daBalanceReport.SelectCommand.Parameters("@UsePermanent").Value = 0
                daBalanceReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UsePermanent").Value = 1
                daBalanceReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 1
            End If

            ' @UseNote is set only on the main adapter. The opening-balance adapter is not given
            ' this parameter here.
            If cbNote.IsChecked = False Then
                daBalanceReport.SelectCommand.Parameters("@UseNote").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UseNote").Value = 1
            End If

            ' In six-column mode the main query never adds opening balances itself. They come from
            ' daBalanceReportInitial and CombineTables.
            If cbInitial.IsChecked = False OrElse cb6Col.IsChecked = True Then
                daBalanceReport.SelectCommand.Parameters("@UseInitial").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UseInitial").Value = 1
            End If

            ' @UseFinal, like @UseNote and @UseInitial, is set only on the main adapter.
            If cbTerminator.IsChecked = False Then
                daBalanceReport.SelectCommand.Parameters("@UseFinal").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UseFinal").Value = 1
            End If
            ' dt1 is the printed result. dt2 only carries opening balances in six-column mode and
            ' is cleared before each fill.
            Dim dt1 As New dsReports.AccBalanceReportDataTable
            ' dt1 collects header and leaf rows for every group. The dt1 and dt2 tables are new on
            ' each click, so nothing carries over from an earlier print.
            Dim dt2 As New dsReports.AccBalanceReportDataTable

            ' Level reaches ShowReport unchanged unless a branch below raises it. A total report,
            ' or any report with one account picked, prints at level 1. Control, Detail1 and
            ' Detail2 with no account set it to 2, 3 and 4.
            Dim Level As Integer = 1
            ' LoadBalanceData fills both tables and returns the level. On this path, empty-row
            ' removal, rounding, selection carry-over and the account removal further down are all
            ' skipped.
            If UseCombinedReports Then
                ' Whatever level LoadBalanceData returns is passed straight to ShowReport.
                Level = LoadBalanceData(dt1, dt2)
            Else
                ' Both adapters are bound to the main connection before their first Fill on this
                ' path.
                daBalanceReport.SelectCommand.Connection = MainConnection
                daBalanceReportInitial.SelectCommand.Connection = MainConnection

                ' dtHeaders only supplies figures for the header rows copied into dt1. dtDetail
                ' holds one detail account's children in Detail2. dt2III holds one control
                ' account's children in Detail2.
                Dim dtHeaders As New dsReports.AccBalanceReportDataTable
                Dim dtDetail As New dsReports.AccBalanceReportDataTable
                Dim dt2III As New dsReports.AccBalanceReportDataTable
                ' The adapters are reused between clicks. IDs and parent code are reset so that
                ' values from an earlier report do not narrow this one.
                daBalanceReport.SelectCommand.Parameters("@TotalID").Value = 0
                daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
                daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""

                ' The opening-balance adapter gets the same reset, so that both queries start from
                ' the same empty scope.
                daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = 0
                daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
                daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                ' A general-ledger report, or one for a single chosen account, needs one query.
                ' Every other level with no account chosen is built below, one parent account at a
                ' time.
                If (_Type = BookType.Total) OrElse (acAccount.SelectedRow IsNot Nothing) Then
                    ' Here _Type is the same field that the type property reads and writes.
                    Select Case _Type
                        Case BookType.Total
                            ' With every ID at 0 and an empty parent code, the query is not
                            ' narrowed to any parent account.
                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                            daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                        Case BookType.Control
                            ' At the Control level only the total account is named. ControlID and
                            ' DetailID stay 0 from the reset above.
                            daBalanceReport.SelectCommand.Parameters("@TotalID").Value = acAccount.SelectedRow("TotalID")
                            ' Two invisible characters are removed from the shown code before it
                            ' goes into @ParentCode.
                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = acAccount.SelectedRow("Code").Replace("‪", "").Replace("‫", "")
                            daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = acAccount.SelectedRow("TotalID")
                            daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = acAccount.SelectedRow("Code").Replace("‪", "").Replace("‫", "")

                        Case BookType.Detail1
                            daBalanceReport.SelectCommand.Parameters("@TotalID").Value = acAccount.SelectedRow("TotalID")
                            ' The Detail1 level narrows by both the total and the control ID of
                            ' the picked account.
                            daBalanceReport.SelectCommand.Parameters("@ControlID").Value = acAccount.SelectedRow("ControlID")
                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = acAccount.SelectedRow("Code").Replace("‪", "").Replace("‫", "")
                            daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = acAccount.SelectedRow("TotalID")
                            daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = acAccount.SelectedRow("ControlID")
                            daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = acAccount.SelectedRow("Code").Replace("‪", "").Replace("‫", "")

                        Case BookType.Detail2
                            daBalanceReport.SelectCommand.Parameters("@TotalID").Value = acAccount.SelectedRow("TotalID")
                            daBalanceReport.SelectCommand.Parameters("@ControlID").Value = acAccount.SelectedRow("ControlID")
                            ' At the Detail2 level, the picked row's DetailID1 column is what goes
                            ' into @DetailID.
                            daBalanceReport.SelectCommand.Parameters("@DetailID").Value = acAccount.SelectedRow("DetailID1")
                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = acAccount.SelectedRow("Code").Replace("‪", "").Replace("‫", "")
                            daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = acAccount.SelectedRow("TotalID")
                            daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = acAccount.SelectedRow("ControlID")
                            daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = acAccount.SelectedRow("DetailID1")
                            daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = acAccount.SelectedRow("Code").Replace("‪", "").Replace("‫", "")
                    End Select

                    ' The filters are set here only on the main adapter. The opening-balance
                    ' adapter receives them inside the six-column block below, just before its own
                    ' Fill.
                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter

                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                        ' SellFactorSellBuyType checks the same setting itself. It can still
                        ' return an empty string when no type flag bit is set.
                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                    Else
                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                    End If
                    ' Fill appends to dt1, which is still empty at this point, so dt1 holds
                    ' exactly this one query's rows.
                    daBalanceReport.Fill(dt1)

                    ' Six-column mode: the opening-balance query runs with the same filters into
                    ' dt2, which is cleared first, and CombineTables merges it into the result.
                    If cb6Col.IsChecked Then
                        dt2.Clear()
                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                        daBalanceReportInitial.Fill(dt2)
                        CombineTables(dt1, dt2)
                    End If

                Else
                    ' Starts at 0 and goes up once per group header, so every stamped row has
                    ' ReportCount 1 or more.
                    Dim ReportCount As Int16 = 0

                    Select Case _Type
                        Case BookType.Control
                            ' Clearing a table that was just created keeps every branch starting
                            ' from an empty header table.
                            dtHeaders.Clear()
                            ' TotalID is still 0 from the reset, so this call brings back the
                            ' top-level rows. The headers for each total account are looked up
                            ' among them.
                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                            daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
                            daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                            daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                            daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                            If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                            Else
                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                            End If
                            ' dtHeaders is only read through Select below. None of its rows are
                            ' moved into dt1.
                            daBalanceReport.Fill(dtHeaders)
                            If cb6Col.IsChecked Then
                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                                daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
                                daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                                dt2.Clear()
                                daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                daBalanceReportInitial.Fill(dt2)
                                ' The opening-balance rows of the top level are combined into
                                ' dtHeaders before any header is copied from it.
                                CombineTables(dtHeaders, dt2)
                            End If

                            'حداقل قابل انتخاب را سطح حساب تعیین می کند
                            Level = 2
                            ' Subsidiary level: each total account (ControlID = 0) starts a group,
                            ' with its header at level 1 and its rows at level 2.
                            For Each accRow As dsAccounts.AccListRow In dsoAccounts.AccList
                                ' At this level only total accounts, those with ControlID = 0,
                                ' start a group. All other AccList rows are skipped.
                                If accRow.ControlID = 0 Then
                                    ' Groups are numbered in the row order of AccList. For
                                    ' example, the third total account met gives its header and
                                    ' its rows ReportCount 3.
                                    ReportCount += 1
                                    'برای این که این سند همه سطوح زیر خود را نیز مشخص کند
                                    daBalanceReport.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                    ' Trimmed here, unlike the single-account branch above.
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim

                                    ' With StandardBalancReport set, no header rows are added.
                                    ' Groups are still numbered, and the child rows are still
                                    ' filled and stamped.
                                    If Not AppConfig.Global.StandardBalancReport Then
                                        ' Header row for the total account, copied from the
                                        ' top-level query in dtHeaders and matched on ID and code. If
                                        ' it is missing, a zero row with the account's title takes
                                        ' its place. Either way it gets an explicit ReportCount,
                                        ' so the stamping loop below leaves it alone.
                                        Dim Matches() As dsReports.AccBalanceReportRow = dtHeaders.Select("AccID=" & accRow.TotalID & " AND AccCode='" & accRow.Code.Trim & "'")
                                        If Matches.Length > 0 Then
                                            With Matches(0)
                                                Dim drTmp As dsReports.AccBalanceReportRow
                                                ' Level - 1 is 1 here, so the header sits one level
                                                ' above its children. Amounts, IDs, title and
                                                ' opening figures are copied from the first matching
                                                ' row only.
                                                drTmp = dt1.AddAccBalanceReportRow(.Debit, .Credit, .RemDebit, .RemCredit, .AccID, .Title, .Selected, .AccCode, ReportCount, Level - 1, .FirstDebit, .FirstCredit, 0, 0)
                                                ' The two colour columns are set to DBNull and not
                                                ' copied from the matched row.
                                                drTmp.SetForeColorNull()
                                                drTmp.SetBackColorNull()
                                            End With
                                        Else
                                            ' The fallback header uses the account's code as
                                            ' stored, without trimming. The match above compared
                                            ' the trimmed code.
                                            Dim drTmp = dt1.AddAccBalanceReportRow(0, 0, 0, 0, accRow.TotalID, accRow.Title, False, accRow.Code, ReportCount, Level - 1, 0, 0, 0, 0)
                                            drTmp.SetForeColorNull()
                                            drTmp.SetBackColorNull()
                                        End If
                                    End If

                                    ' Because the adapter is shared, every parameter that varies
                                    ' is set again before each Fill.
                                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                    Else
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                    End If
                                    ' The total account's children are appended to dt1 after its
                                    ' header row. The loop below separates them from rows of
                                    ' earlier groups.
                                    daBalanceReport.Fill(dt1)
                                    If cb6Col.IsChecked Then
                                        ' Only TotalID and ParentCode change here. ControlID and
                                        ' DetailID on the opening adapter stay 0 from the
                                        ' top-level block above.
                                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim
                                        dt2.Clear()
                                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                        daBalanceReportInitial.Fill(dt2)
                                        CombineTables(dt1, dt2)
                                    End If

                                    ' Rows from the latest Fill are taken as those with
                                    ' ReportCount <= 0. They get the current group number and the
                                    ' leaf level. Rows already stamped keep their group, and move
                                    ' down to the leaf level only when IsAccountLeaf accepts their
                                    ' code.
                                    For Each drTmp1 As dsReports.AccBalanceReportRow In dt1
                                        ' This loop walks the whole of dt1 on every group, not
                                        ' just the new rows. Each pass checks all rows added for
                                        ' earlier groups again.
                                        If (drTmp1.ReportCount <= 0) Then
                                            drTmp1.ReportCount = ReportCount
                                            drTmp1.Level = Level
                                        ElseIf (drTmp1.Level < Level) AndAlso IsAccountLeaf(drTmp1.AccCode) Then
                                            drTmp1.Level = Level
                                        End If
                                    Next
                                    ' dt2 is cleared before each opening fill, so only its latest
                                    ' rows are stamped. When six-column mode is off, dt2 stays
                                    ' empty and this loop does nothing.
                                    For Each drTmp2 As dsReports.AccBalanceReportRow In dt2
                                        If (drTmp2.ReportCount <= 0) Then
                                            drTmp2.ReportCount = ReportCount
                                            drTmp2.Level = Level
                                        ElseIf (drTmp2.Level < Level) AndAlso IsAccountLeaf(drTmp2.AccCode) Then
                                            drTmp2.Level = Level
                                        End If
                                    Next
                                End If
                            Next

                        Case BookType.Detail1
                            ' Detail1 first builds dtHeaders in two passes and adds nothing to dt1
                            ' until the sorted loop below.
                            dt1.Clear()
                            dtHeaders.Clear()
                            dtHeaders.Clear()
                            dtDetail.Clear()
                            dt2III.Clear()
                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                            daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
                            daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                            daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                            daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                            If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                            Else
                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                            End If
                            ' The top-level rows go into dtHeaders first. The loop below appends
                            ' the children of each total account to the same table.
                            daBalanceReport.Fill(dtHeaders)
                            If cb6Col.IsChecked Then
                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                                daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
                                daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                                dt2.Clear()
                                daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                daBalanceReportInitial.Fill(dt2)
                                CombineTables(dtHeaders, dt2)
                            End If
                            ' This first pass adds no rows to dt1 and numbers no groups. It only
                            ' gathers control-level figures in dtHeaders for the header lookups
                            ' that follow.
                            For Each accRow As dsAccounts.AccListRow In dsoAccounts.AccList
                                If accRow.ControlID = 0 Then
                                    daBalanceReport.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim
                                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                    Else
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                    End If
                                    daBalanceReport.Fill(dtHeaders)
                                    If cb6Col.IsChecked Then
                                        ' The opening-balance adapter is narrowed to the same
                                        ' total account and parent code as the main query.
                                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim
                                        dt2.Clear()
                                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                        daBalanceReportInitial.Fill(dt2)
                                        CombineTables(dtHeaders, dt2)
                                    End If
                                End If
                            Next
                            ' Subsidiary-detail level: total accounts give level-1 headers,
                            ' control accounts give level-2 headers, and their rows go to level 3.
                            Level = 3
                            ' The loop below numbers groups in Code order. This Sort and the
                            ' cleared RowFilter stay on the shared dsoAccounts view afterwards.
                            dsoAccounts.AccList.DefaultView.Sort = "Code"
                            dsoAccounts.AccList.DefaultView.RowFilter = ""

                            ' The loop runs over the view, so with RowFilter cleared every account
                            ' is visited in ascending Code order.
                            For Each drv As DataRowView In dsoAccounts.AccList.DefaultView
                                Dim accRow As dsAccounts.AccListRow = DirectCast(drv.Row, dsAccounts.AccListRow)
                                ' No Fill runs in this branch. The header gets the next group
                                ' number, and the stamping loops only touch rows that earlier
                                ' passes left unstamped.
                                If accRow.ControlID = 0 Then
                                    ' Total and control accounts each take the next number. For
                                    ' example, total T with controls C1 and C2 in code order gives
                                    ' T 1, C1 2 and C2 3.
                                    ReportCount += 1
                                    If Not AppConfig.Global.StandardBalancReport Then
                                        Dim Matches() As dsReports.AccBalanceReportRow = dtHeaders.Select("AccID=" & accRow.TotalID & " AND AccCode='" & accRow.Code.Trim & "'")
                                        If Matches.Length > 0 Then
                                            With Matches(0)
                                                Dim drTmp As dsReports.AccBalanceReportRow
                                                drTmp = dt1.AddAccBalanceReportRow(.Debit, .Credit, .RemDebit, .RemCredit, .AccID, .Title, .Selected, .AccCode, ReportCount, Level - 2, .FirstDebit, .FirstCredit, 0, 0)
                                                drTmp.SetForeColorNull()
                                                drTmp.SetBackColorNull()
                                            End With
                                        Else
                                            Dim drTmp As dsReports.AccBalanceReportRow
                                            drTmp = dt1.AddAccBalanceReportRow(0, 0, 0, 0, accRow.TotalID, accRow.Title, False, accRow.Code, ReportCount, Level - 2, 0, 0, 0, 0)
                                            drTmp.SetForeColorNull()
                                            drTmp.SetBackColorNull()
                                        End If
                                    End If
                                    For Each drTmp1 As dsReports.AccBalanceReportRow In dt1
                                        If (drTmp1.ReportCount <= 0) Then
                                            drTmp1.ReportCount = ReportCount
                                            drTmp1.Level = Level
                                        ElseIf (drTmp1.Level < Level) AndAlso IsAccountLeaf(drTmp1.AccCode) Then
                                            drTmp1.Level = Level
                                        End If
                                    Next
                                    For Each drTmp2 As dsReports.AccBalanceReportRow In dt2
                                        If (drTmp2.ReportCount <= 0) Then
                                            drTmp2.ReportCount = ReportCount
                                            drTmp2.Level = Level
                                        ElseIf (drTmp2.Level < Level) AndAlso IsAccountLeaf(drTmp2.AccCode) Then
                                            drTmp2.Level = Level
                                        End If
                                    Next
                                ElseIf (accRow.ControlID > 0) AndAlso (accRow.DetailID1 = 0) Then
                                    ' Each control account starts its own group, and its children
                                    ' are queried into dt1.
                                    ReportCount += 1
                                    ' Each control account narrows the query to its own total and
                                    ' control IDs. DetailID is reset to 0.
                                    daBalanceReport.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                    daBalanceReport.SelectCommand.Parameters("@ControlID").Value = accRow.ControlID
                                    daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim

                                    If Not AppConfig.Global.StandardBalancReport Then
                                        ' This lookup goes by code alone, because the matching row
                                        ' in dtHeaders may carry a different AccID than TotalID.
                                        Dim Matches() As dsReports.AccBalanceReportRow = dtHeaders.Select("AccCode='" & accRow.Code.Trim & "'")
                                        If Matches.Length > 0 Then
                                            With Matches(0)
                                                Dim drTmp As dsReports.AccBalanceReportRow
                                                ' Level - 1 is 2 here, so control headers sit
                                                ' between the level-1 total headers and the level-3
                                                ' rows.
                                                drTmp = dt1.AddAccBalanceReportRow(.Debit, .Credit, .RemDebit, .RemCredit, .AccID, .Title, .Selected, .AccCode, ReportCount, Level - 1, .FirstDebit, .FirstCredit, 0, 0)
                                                drTmp.SetForeColorNull()
                                                drTmp.SetBackColorNull()
                                            End With
                                        Else
                                            Dim drTmp As dsReports.AccBalanceReportRow
                                            ' The fallback header for a control account uses
                                            ' ControlID as its AccID.
                                            drTmp = dt1.AddAccBalanceReportRow(0, 0, 0, 0, accRow.ControlID, accRow.Title, False, accRow.Code, ReportCount, Level - 1, 0, 0, 0, 0)
                                            drTmp.SetForeColorNull()
                                            drTmp.SetBackColorNull()
                                        End If
                                    End If

                                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                    Else
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                    End If
                                    ' The control account's children are appended to dt1 and then
                                    ' stamped into this control account's group.
                                    daBalanceReport.Fill(dt1)
                                    If cb6Col.IsChecked Then
                                        ' The opening query gets exactly the same scope as the
                                        ' main query for this control account.
                                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                        daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = accRow.ControlID
                                        daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim
                                        dt2.Clear()
                                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                        daBalanceReportInitial.Fill(dt2)
                                        CombineTables(dt1, dt2)
                                    End If
                                    For Each drTmp1 As dsReports.AccBalanceReportRow In dt1
                                        If (drTmp1.ReportCount <= 0) Then
                                            drTmp1.ReportCount = ReportCount
                                            drTmp1.Level = Level
                                        ElseIf (drTmp1.Level < Level) AndAlso IsAccountLeaf(drTmp1.AccCode) Then
                                            drTmp1.Level = Level
                                        End If
                                    Next
                                    For Each drTmp2 As dsReports.AccBalanceReportRow In dt2
                                        If (drTmp2.ReportCount <= 0) Then
                                            drTmp2.ReportCount = ReportCount
                                            drTmp2.Level = Level
                                        ElseIf (drTmp2.Level < Level) AndAlso IsAccountLeaf(drTmp2.AccCode) Then
                                            drTmp2.Level = Level
                                        End If
                                    Next

                                End If
                            Next
                        Case BookType.Detail2
                            ' Level 4: total, control and detail accounts give headers at levels 1
                            ' to 3, and leaf rows land at level 4.
                            Level = 4
                            ' Detail2 uses three header tables: dtHeaders for total and control
                            ' accounts, dt2III for one control account's children, and dtDetail
                            ' for one detail account's children.
                            dtHeaders.Clear()
                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                            daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
                            daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                            daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                            daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                            If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                            Else
                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                            End If
                            ' As in Detail1, the top level goes into dtHeaders first. The pass
                            ' below then adds each total account's children.
                            daBalanceReport.Fill(dtHeaders)
                            If cb6Col.IsChecked Then
                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                                daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
                                daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                                dt2.Clear()
                                daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                daBalanceReportInitial.Fill(dt2)
                                CombineTables(dtHeaders, dt2)
                            End If
                            ' First pass: dtHeaders gets the child rows of every total account as
                            ' well as the top-level rows already in it. The second loop finds its
                            ' header figures there.
                            For Each accRow As dsAccounts.AccListRow In dsoAccounts.AccList
                                If accRow.ControlID = 0 Then
                                    daBalanceReport.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim
                                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                    Else
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                    End If
                                    ' These rows only feed the header lookups for total and
                                    ' control accounts in the second loop.
                                    daBalanceReport.Fill(dtHeaders)
                                    If cb6Col.IsChecked Then
                                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim
                                        dt2.Clear()
                                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                        daBalanceReportInitial.Fill(dt2)
                                        CombineTables(dtHeaders, dt2)
                                    End If
                                End If
                            Next
                            ' Groups are numbered in the row order of the AccList table, not in
                            ' the sorted view order used for the subsidiary level.
                            For Each accRow As dsAccounts.AccListRow In dsoAccounts.AccList
                                If accRow.ControlID = 0 Then
                                    ' The total account only adds its header row in this branch.
                                    ' No Fill runs for it here.
                                    ReportCount += 1
                                    If Not AppConfig.Global.StandardBalancReport Then
                                        Dim Matches() As dsReports.AccBalanceReportRow = dtHeaders.Select("AccID=" & accRow.TotalID & " AND AccCode='" & accRow.Code.Trim & "'")
                                        If Matches.Length > 0 Then
                                            With Matches(0)
                                                Dim drTmp As dsReports.AccBalanceReportRow
                                                ' Level - 3 is 1 here, so total headers sit at the
                                                ' top of the four levels.
                                                drTmp = dt1.AddAccBalanceReportRow(.Debit, .Credit, .RemDebit, .RemCredit, .AccID, .Title, .Selected, .AccCode, ReportCount, Level - 3, .FirstDebit, .FirstCredit, 0, 0)
                                                drTmp.SetForeColorNull()
                                                drTmp.SetBackColorNull()
                                            End With
                                        Else
                                            Dim drTmp As dsReports.AccBalanceReportRow
                                            ' Unlike the Control-level fallback, this row stores
                                            ' the trimmed code.
                                            drTmp = dt1.AddAccBalanceReportRow(0, 0, 0, 0, accRow.TotalID, accRow.Title, False, accRow.Code.Trim, ReportCount, Level - 3, 0, 0, 0, 0)
                                            drTmp.SetForeColorNull()
                                            drTmp.SetBackColorNull()
                                        End If
                                    End If
                                    For Each drTmp1 As dsReports.AccBalanceReportRow In dt1
                                        If (drTmp1.ReportCount <= 0) Then
                                            drTmp1.ReportCount = ReportCount
                                            drTmp1.Level = Level
                                        ElseIf (drTmp1.Level < Level) AndAlso IsAccountLeaf(drTmp1.AccCode) Then
                                            drTmp1.Level = Level
                                        End If
                                    Next
                                    For Each drTmp2 As dsReports.AccBalanceReportRow In dt2
                                        If (drTmp2.ReportCount <= 0) Then
                                            drTmp2.ReportCount = ReportCount
                                            drTmp2.Level = Level
                                        ElseIf (drTmp2.Level < Level) AndAlso IsAccountLeaf(drTmp2.AccCode) Then
                                            drTmp2.Level = Level
                                        End If
                                    Next
                                ElseIf (accRow.ControlID > 0) AndAlso (accRow.DetailID1 = 0) Then
                                    ReportCount += 1
                                    daBalanceReport.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                    daBalanceReport.SelectCommand.Parameters("@ControlID").Value = accRow.ControlID
                                    daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim

                                    If Not AppConfig.Global.StandardBalancReport Then
                                        ' Here the control account's row is matched on ControlID
                                        ' as AccID together with its code. The header sits at
                                        ' level 2, one above detail and two above the leaf level.
                                        Dim Matches() As dsReports.AccBalanceReportRow = dtHeaders.Select("AccID=" & accRow.ControlID & " AND AccCode='" & accRow.Code.Trim & "'")
                                        If Matches.Length > 0 Then
                                            With Matches(0)
                                                Dim drTmp As dsReports.AccBalanceReportRow
                                                ' Level - 2 is 2 here, so control headers sit at
                                                ' level 2.
                                                drTmp = dt1.AddAccBalanceReportRow(.Debit, .Credit, .RemDebit, .RemCredit, .AccID, .Title, .Selected, .AccCode, ReportCount, Level - 2, .FirstDebit, .FirstCredit, 0, 0)
                                                drTmp.SetForeColorNull()
                                                drTmp.SetBackColorNull()
                                            End With
                                        Else
                                            Dim drTmp As dsReports.AccBalanceReportRow
                                            drTmp = dt1.AddAccBalanceReportRow(0, 0, 0, 0, accRow.ControlID, accRow.Title, False, accRow.Code.Trim, ReportCount, Level - 2, 0, 0, 0, 0)
                                            drTmp.SetForeColorNull()
                                            drTmp.SetBackColorNull()
                                        End If
                                    End If
                                    ' Cleared for each control account, so the detail accounts
                                    ' that follow only see that control account's rows.
                                    dt2III.Clear()
                                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                    Else
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                    End If
                                    ' The control account's children go into dt2III, not dt1. Rows
                                    ' reach dt1 only through the detail-account branch that
                                    ' follows.
                                    daBalanceReport.Fill(dt2III)
                                    If cb6Col.IsChecked Then
                                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                        daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = accRow.ControlID
                                        daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim
                                        dt2.Clear()
                                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                        daBalanceReportInitial.Fill(dt2)
                                        ' In six-column mode, the control account's opening rows
                                        ' are combined into dt2III. A detail account without
                                        ' children takes its header figures from there.
                                        CombineTables(dt2III, dt2)
                                    End If
                                    ' No rows were added to dt1 in this branch except the header,
                                    ' which is already stamped. So this pass finds only rows left
                                    ' unstamped, if any.
                                    For Each drTmp1 As dsReports.AccBalanceReportRow In dt1
                                        If (drTmp1.ReportCount <= 0) Then
                                            drTmp1.ReportCount = ReportCount
                                            drTmp1.Level = Level
                                        ElseIf (drTmp1.Level < Level) AndAlso IsAccountLeaf(drTmp1.AccCode) Then
                                            drTmp1.Level = Level
                                        End If
                                    Next
                                    For Each drTmp2 As dsReports.AccBalanceReportRow In dt2
                                        If (drTmp2.ReportCount <= 0) Then
                                            drTmp2.ReportCount = ReportCount
                                            drTmp2.Level = Level
                                        ElseIf (drTmp2.Level < Level) AndAlso IsAccountLeaf(drTmp2.AccCode) Then
                                            drTmp2.Level = Level
                                        End If
                                    Next

                                ElseIf (accRow.DetailID1 > 0) AndAlso (accRow.DetailID2 = 0) Then
                                    ' ReportCount is not raised here. Detail accounts stay in the
                                    ' group of the control account above them.
                                    daBalanceReport.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                    daBalanceReport.SelectCommand.Parameters("@ControlID").Value = accRow.ControlID
                                    daBalanceReport.SelectCommand.Parameters("@DetailID").Value = accRow.DetailID1

                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim

                                    ' dtDetail only supplies the totals for the header row. The
                                    ' same rows reach the report through the fill into dt1 below,
                                    ' which uses the same parameters.
                                    dtDetail.Clear()
                                    ' drTmp stays Nothing unless a header row is added. The block
                                    ' at the check below depends on that.
                                    Dim drTmp As dsReports.AccBalanceReportRow = Nothing
                                    If Not AppConfig.Global.StandardBalancReport Then
                                        ' The header starts with AccID 0 and zero amounts at level
                                        ' 3. The block below fills in its figures.
                                        drTmp = dt1.AddAccBalanceReportRow(0, 0, 0, 0, 0, accRow.Title, False, accRow.Code, ReportCount, Level - 1, 0, 0, 0, 0)
                                        drTmp.SetForeColorNull()
                                        drTmp.SetBackColorNull()
                                    End If
                                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                    Else
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                    End If
                                    ' dtDetail is filled with the same parameters that the later
                                    ' fill into dt1 uses, so it sees the same children.
                                    daBalanceReport.Fill(dtDetail)
                                    If cb6Col.IsChecked Then
                                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = accRow.TotalID
                                        daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = accRow.ControlID
                                        daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = accRow.DetailID1
                                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = accRow.Code.Replace("‪", "").Replace("‫", "").Trim
                                        dt2.Clear()
                                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                        daBalanceReportInitial.Fill(dt2)
                                        ' The opening rows for this detail account are combined
                                        ' into dtDetail.
                                        CombineTables(dtDetail, dt2)
                                    End If
                                    ' Only when a level-3 header row was added above. With
                                    ' StandardBalancReport set, drTmp stays Nothing, this whole
                                    ' block is skipped, and the loop goes on to fill dt1 with the
                                    ' detail rows.
                                    If drTmp IsNot Nothing Then
                                        If (dtDetail.Count <= 0) Then
                                            ' dt2III holds the rows of the current control
                                            ' account, filled in the ControlID > 0 branch that
                                            ' comes before its detail accounts. The header takes
                                            ' the matching row's amounts and moves to level 4. If
                                            ' no code matches, the header stays as a zero row at
                                            ' level 3.
                                            For Each dr2III As dsReports.AccBalanceReportRow In dt2III.Select("AccCode='" & accRow.Code.Trim & "'")
                                                ' If several dt2III rows share the code, each one
                                                ' overwrites the header in turn, so the last match
                                                ' wins.
                                                drTmp.Debit = dr2III.Debit
                                                drTmp.Credit = dr2III.Credit
                                                drTmp.RemDebit = dr2III.RemDebit
                                                drTmp.RemCredit = dr2III.RemCredit
                                                drTmp.AccID = dr2III.AccID
                                                drTmp.Title = dr2III.Title
                                                drTmp.AccCode = dr2III.AccCode
                                                drTmp.ReportCount = ReportCount
                                                ' The literal 4 equals Level on this path, so a
                                                ' childless detail account prints at the leaf level.
                                                drTmp.Level = 4
                                                drTmp.FirstDebit = dr2III.FirstDebit
                                                drTmp.FirstCredit = dr2III.FirstCredit
                                            Next
                                            ' The account has no rows of its own below it. Its
                                            ' header has taken the figures from dt2III, so the
                                            ' fill into dt1 further down is skipped for this
                                            ' account.
                                            Continue For
                                        Else
                                            For Each dr2 As dsReports.AccBalanceReportRow In dtDetail
                                                ' The header started at 0, so these loops make Debit
                                                ' and Credit plain sums of the child rows. For
                                                ' example, children with credits 300 and 500 give
                                                ' Credit 800.
                                                drTmp.Credit += dr2.Credit
                                                drTmp.Debit += dr2.Debit
                                            Next
                                            ' The header's Debit and Credit are the sums of its
                                            ' children, and the remainder goes on the larger side.
                                            ' Debit 500 and Credit 800 give RemCredit 300 and
                                            ' RemDebit 0. Equal sums give 0 on both sides.
                                            If drTmp.Credit > drTmp.Debit Then
                                                drTmp.RemDebit = 0
                                                drTmp.RemCredit = drTmp.Credit - drTmp.Debit
                                            Else
                                                drTmp.RemDebit = drTmp.Debit - drTmp.Credit
                                                drTmp.RemCredit = 0
                                            End If
                                        End If
                                    End If

                                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                    Else
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                    End If

                                    ' The children go into dt1 after their header, with the same
                                    ' parameters dtDetail just used.
                                    daBalanceReport.Fill(dt1)
                                    If cb6Col.IsChecked Then
                                        ' No opening parameter is set again here. The IDs and
                                        ' parent code set in the earlier six-column block, under
                                        ' the same condition, are still in place.
                                        dt2.Clear()
                                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                        daBalanceReportInitial.Fill(dt2)
                                        CombineTables(dt1, dt2)
                                    End If
                                    ' At level 4, unstamped rows go straight to level 4, with no
                                    ' IsAccountLeaf check.
                                    Dim drTmp1() As DataRow = dt1.Select("ReportCount<=0")
                                    For i As Integer = 0 To drTmp1.Length - 1
                                        With DirectCast(drTmp1(i), dsReports.AccBalanceReportRow)
                                            .ReportCount = ReportCount
                                            .Level = 4
                                        End With
                                    Next
                                    ' The same stamping is applied to the rows that remain in dt2.
                                    Dim drTmp2() As DataRow = dt2.Select("ReportCount<=0")
                                    For i As Integer = 0 To drTmp2.Length - 1
                                        With DirectCast(drTmp2(i), dsReports.AccBalanceReportRow)
                                            .ReportCount = ReportCount
                                            .Level = 4
                                        End With
                                    Next
                                End If
                            Next
                    End Select

                End If

                ' This sort only holds briefly. The final sort is set again just before
                ' ShowReport.
                dt1.DefaultView.Sort = "AccCode"
                If Not cbShowAll.IsChecked Then
                    ' Rows with zero turnover and zero opening amounts are dropped, header rows
                    ' included. Rem columns are not checked. The rows are taken into an array
                    ' before removal, so the table changes while the loop runs over that array.
                    Dim zeroRows() As DataRow = dt1.Select("Credit=0 AND Debit=0 AND FirstCredit=0 AND FirstDebit=0")
                    For i As Integer = 0 To zeroRows.Length - 1
                        With DirectCast(zeroRows(i), dsReports.AccBalanceReportRow)
                            ' Each row is removed from dt1 using the array reference. Removing a
                            ' header row does not remove its children.
                            dt1.Rows.Remove(zeroRows(i))
                        End With
                    Next i
                End If

                ' NoChange leaves every amount exactly as the queries and header sums produced it.
                If AppConfig.Company.RialDecimalBalance <> AccConfigurationValues.CompanyInfo.DecimalCutType.NoChange Then
                    For Each MydrRow As dsReports.AccBalanceReportRow In dt1
                        ' Truncate drops the fraction toward zero: 10.71 gives 10 and -10.71 gives
                        ' -10.
                        If AppConfig.Company.RialDecimalBalance = AccConfigurationValues.CompanyInfo.DecimalCutType.Truncate Then 'Math.Truncate(10.71) = 10
                            ' All six amount columns are cut in the same way, opening and
                            ' remainder columns included.
                            MydrRow.Debit = Math.Truncate(MydrRow.Debit)
                            MydrRow.Credit = Math.Truncate(MydrRow.Credit)
                            MydrRow.FirstCredit = Math.Truncate(MydrRow.FirstCredit)
                            MydrRow.FirstDebit = Math.Truncate(MydrRow.FirstDebit)
                            MydrRow.RemCredit = Math.Truncate(MydrRow.RemCredit)
                            MydrRow.RemDebit = Math.Truncate(MydrRow.RemDebit)
                        Else
                            ' Math.Round with no mode rounds halves to even: 2.5 gives 2 and 3.5
                            ' gives 4. Each column is rounded on its own, so a Rem value can
                            ' differ from the rounded Debit minus the rounded Credit. Debit 10.6
                            ' and Credit 0.4 give Rem 10.2, which rounds to 10, while 11 - 0 = 11.
                            MydrRow.Debit = Math.Round(MydrRow.Debit, 0)
                            MydrRow.Credit = Math.Round(MydrRow.Credit, 0)
                            MydrRow.FirstCredit = Math.Round(MydrRow.FirstCredit, 0)
                            MydrRow.FirstDebit = Math.Round(MydrRow.FirstDebit, 0)
                            MydrRow.RemCredit = Math.Round(MydrRow.RemCredit, 0)
                            MydrRow.RemDebit = Math.Round(MydrRow.RemDebit, 0)
                        End If
                    Next MydrRow
                End If

                ' The selection is carried over from the grid by AccCode. One match marks the new
                ' row. No match or a duplicate code shows a message, and no row is marked for that
                ' code.
                If (CType(sender, RadButton).FindForm.GetType Is GetType(BalanceShow)) AndAlso DirectCast(CType(sender, RadButton).FindForm, BalanceShow).grdMainNoAutoSize.IsAnySelected Then
                    ' Select("Selected") returns the rows of the shown form's own data whose
                    ' Selected column is true.
                    Dim SDRows() As System.Data.DataRow = DirectCast(CType(sender, RadButton).FindForm, BalanceShow).dsMain.AccBalanceReport.Select("Selected")
                    For Each dr As dsReports.AccBalanceReportRow In SDRows
                        ' Matching is by code text alone, so rows are found again only if their
                        ' codes are unchanged between the two reports.
                        Dim RDRows() As dsReports.AccBalanceReportRow = dt1.Select("AccCode='" & dr.AccCode & "'")
                        ' Exactly one match is the only case that marks a row.
                        If RDRows.Length = 1 Then
                            RDRows(0).Selected = True
                        ElseIf RDRows.Length < 1 Then
                            FenletorLib.AzMsgBox.Show("اطلاعات، آنگونه كه پیش بینی شده است، نیستند." & vbCrLf & vbCrLf & "لطفاً این اشكال را گزارش نمایید.", "خطا در گزارش")
                        Else
                            ' A duplicated code is named in the message, and that code stays
                            ' unmarked.
                            FenletorLib.AzMsgBox.Show("<B><RED>کد «" & dr.AccCode & "» تکراری است.</RED></B>" & vbCrLf & "این کد چاپ نخواهد شد.", "خطا در گزارش")
                        End If
                    Next
                End If

                'حذف حساب هایی که زیر شاخه ندارند
                Dim AccountsToRemove() As dsAccounts.AccListRow = dsoAccounts.AccList.Select("RemSumCredit is Null")
                If AccountsToRemove.Length > 0 Then
                    For Each accRow As dsAccounts.AccListRow In AccountsToRemove
                        ' A prefix match on the code. Code 11 also removes rows coded 1101 or 115,
                        ' so a whole subtree goes. This runs after rounding and selection.
                        Dim ReportToRemove() As DataRow = dt1.Select("AccCode Like '" & accRow.Code & "%'")
                        If ReportToRemove.Length > 0 Then
                            For Each dr As dsReports.AccBalanceReportRow In ReportToRemove
                                ' Each removal uses a row from the array taken before the loop
                                ' began, so earlier removals do not change the list being walked.
                                dt1.Rows.Remove(dr)
                            Next
                        End If
                    Next
                End If

            End If

            ' An empty or all-space SortOrder falls back to AccCode.
            If Not SortOrder.Trim.Length > 0 Then
                dt1.DefaultView.Sort = "AccCode"
            Else
                ' SortOrder is used as the DataView sort expression as it is. It must name columns
                ' of the balance table.
                dt1.DefaultView.Sort = SortOrder
            End If
            ' The continuous-print flag is true only for the button named btnPrintContinues.
            frm.ShowReport(Title, dt1, DateFrom, DateTo, AccTitle, AccCode, PrnFrm, Level, CType(sender, Control).Name = "btnPrintContinues", Me.MdiParent, cb6Col.Checked, Description)
        End If
    End Sub

End Class
