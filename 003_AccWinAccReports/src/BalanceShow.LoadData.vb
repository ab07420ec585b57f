' Builds the rows of a balance report grid, either by handing off to LoadBalanceData or by running
' two parameterised data adapters itself. In the second case it reads the options on _BalanceForm,
' turns cost centre and project choices into filter strings, sets header labels and print
' permission, and loads rows into dsMain.AccBalanceReport. The grid's lower levels can come from
' one query or be built level by level over SharedData.dsoAccounts.AccList. The scratch tables
' dtTemp, dtTemp3 and dtTemp4 keep parent level figures for the header rows it inserts. In both
' cases the rows are then rounded, bound to grdMainNoAutoSize and the opening columns are shown or
' hidden.
Imports AccWin.AccTools
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports AccWinData
Imports AccWinData.dsReportsTableAdapters
Imports AccWinData.dsAccountsTableAdapters
Imports AccWin.AccTools.AccBaseTable

Partial Public Class BalanceShow
    Inherits BaseFormRad

    ''' <summary>
    ''' Loads the balance rows in one of two ways, then post-processes and binds them. The rounding,
    ''' grid binding and column sizing after the outer If run for both ways, and they read
    ''' _BalanceForm.cb6Col without a null check, so _BalanceForm must be set before this is called
    ''' even when combined reports are used. The second way appends rows with repeated Fill calls,
    ''' so the order of parameter assignments before each Fill decides which accounts each batch
    ''' holds.
    ''' </summary>
    Private Sub LoadData()
        ' With combined reports the whole adapter setup is skipped. The rows LoadBalanceData
        ' leaves in dsMain.AccBalanceReport still go through the rounding and binding at the end.
        If AccToolsSettings.UseCombinedReports Then
            LoadBalanceData()
        Else
            ' p is a short local alias for _BalanceForm; every option below is read through it. It
            ' is set to Nothing at the end of this branch, which drops only the local reference.
            Dim p = _BalanceForm
            ' The grid is unbound before the table is cleared and refilled. It is bound again only
            ' after all rows are added, filtered and rounded, to the table's DefaultView.
            grdMainNoAutoSize.DataSource = Nothing
            dsMain.AccBalanceReport.Clear()
            ' The "> -1" defaults match every non-negative id, so the filter restricts nothing
            ' unless a choice below replaces it. Both strings are passed whole as the
            ' @CostCenterFilter and @ProjectFilter query parameters. Example: with only a From
            ' cost centre whose ID is 12, the filter becomes "CostCenter = 12".
            Dim CostCenterFilter$ = "CostCenter > -1"
            Dim ProjectFilter$ = "Project > -1"
            ' Cost centre choices apply only when the document settings show cost centres;
            ' otherwise the no-restriction default stays. rbCostCenterDar gives "CostCenter > 0"
            ' and rbCostCenterNaDar gives "CostCenter = 0", and each takes precedence over any
            ' range picked in the combos.
            If SharedData.AppConfig.DefDocument.ShowCostCenter Then
                If p.rbCostCenterDar.IsChecked Then
                    CostCenterFilter = "CostCenter > 0"
                ElseIf p.rbCostCenterNaDar.IsChecked Then
                    CostCenterFilter = "CostCenter = 0"
                Else
                    ' With neither radio button checked, the From combo decides. No From row means
                    ' no restriction, even if a To row is chosen. A From row alone gives an
                    ' equality on its ID. From plus To gives an "in (...)" list of the IDs that
                    ' SharedData.FindCostCenterIDs returns for the two codes.
                    If p.acCostCenterFrom.SelectedRow IsNot Nothing Then
                        If p.acCostCenterTo.SelectedRow Is Nothing Then
                            CostCenterFilter = "CostCenter = " & p.acCostCenterFrom.SelectedRow("ID")
                        Else
                            CostCenterFilter = "CostCenter in (" & SharedData.FindCostCenterIDs(p.acCostCenterFrom.SelectedRow("Code"), p.acCostCenterTo.SelectedRow("Code")) & ")"
                        End If
                    End If
                End If
            End If

            ' Project filter, built by the same rules as the cost centre filter: radio buttons
            ' first, then a From-only equality on ID, or a From–To id list from
            ' SharedData.FindProjectIDs, and only when the document settings show projects.
            If SharedData.AppConfig.DefDocument.ShowProject Then
                If p.rbProjectDar.IsChecked Then
                    ProjectFilter = "Project > 0"
                ElseIf p.rbProjectNaDar.IsChecked Then
                    ProjectFilter = "Project = 0"
                Else
                    If p.acProjectFrom.SelectedRow IsNot Nothing Then
                        If p.acProjectTo.SelectedRow Is Nothing Then
                            ProjectFilter = "Project = " & p.acProjectFrom.SelectedRow("ID")
                        Else
                            ProjectFilter = "Project in (" & SharedData.FindProjectIDs(p.acProjectFrom.SelectedRow("Code"), p.acProjectTo.SelectedRow("Code")) & ")"
                        End If
                    End If
                End If
            End If

            ' Header labels show the chosen account's code and title, or are blanked when no
            ' account is selected. The title label gets the cost centre and project text appended
            ' below.
            If p.acAccount.SelectedRow IsNot Nothing Then
                lblAccCode.Text = p.acAccount.SelectedRow("Code")
                lblAccTitle.Text = p.acAccount.SelectedRow("Title")
            Else
                lblAccCode.Text = ""
                lblAccTitle.Text = ""
            End If

            ' Each book type enables printing by testing a different single bit of the current
            ' user's Reports access mask. It also sets the report title and the caption naming
            ' what kind of account acAccount holds. Any other type leaves the previous title,
            ' caption and print state unchanged.
            Select Case p.type
                Case AccTypes.BookType.Total
                    btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 524288L) > 0
                    lblTitle.Text = "تـــراز دفتـــر كـــــــــل"
                    lblAccType.Text = "حساب:"
                Case AccTypes.BookType.Control
                    btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 2097152L) > 0
                    lblTitle.Text = "تـــراز دفتـــر مـعـیـــــن"
                    lblAccType.Text = "حساب كل:"
                Case AccTypes.BookType.Detail1
                    btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 8388608L) > 0
                    lblTitle.Text = "تـــراز دفتـــر تفصیــــلی"
                    lblAccType.Text = "حساب معین:"
                Case AccTypes.BookType.Detail2
                    btnPrint.Enabled = (PublicValues.CurUser.Access.Reports And 33554432L) > 0
                    lblTitle.Text = "تـــراز دفتــر تفصیلی در تفصیلی"
                    lblAccType.Text = "حساب تفصیلی:"
            End Select

            'نمایش عنوان حساب به شرطی که مرکز هزینه انتخاب شده باشد
            If _BalanceForm IsNot Nothing Then
                ' Appends the cost centre selection to the account title. The range form with both
                ' names is used only when From and To are both chosen and their texts differ. A
                ' lone From, or From and To with identical text, gives the single-name form. This
                ' reads the combos directly, so the text appears whatever radio button is checked
                ' and whether or not cost centres are shown.
                If _BalanceForm.acCostCenterFrom.SelectedRow IsNot Nothing AndAlso
                        _BalanceForm.acCostCenterTo.SelectedRow IsNot Nothing AndAlso
                         (_BalanceForm.acCostCenterFrom.Text <> _BalanceForm.acCostCenterTo.Text) Then
                    lblAccTitle.Text += " " & SharedData.AppConfig.DefDocument.CostCenter & " از «" & _BalanceForm.acCostCenterFrom.Text & "» تا «" & _BalanceForm.acCostCenterTo.Text & "»"
                ElseIf _BalanceForm.acCostCenterFrom.SelectedRow IsNot Nothing Then
                    lblAccTitle.Text += " " & SharedData.AppConfig.DefDocument.CostCenter & " " & _BalanceForm.acCostCenterFrom.Text
                End If
            End If

            'نمایش عنوان حساب به شرطی که پروژه انتخاب شده باشد
            If _BalanceForm IsNot Nothing Then
                ' Same title suffix for projects: the range form when From and To are both chosen
                ' with different texts, otherwise the single From name.
                If _BalanceForm.acProjectFrom.SelectedRow IsNot Nothing AndAlso
                        _BalanceForm.acProjectTo.SelectedRow IsNot Nothing AndAlso
                         (_BalanceForm.acProjectFrom.Text <> _BalanceForm.acProjectTo.Text) Then
                    lblAccTitle.Text += " " & SharedData.AppConfig.DefDocument.Project & " از «" & _BalanceForm.acProjectFrom.Text & "» تا «" & _BalanceForm.acProjectTo.Text & "»"
                ElseIf _BalanceForm.acProjectFrom.SelectedRow IsNot Nothing Then
                    lblAccTitle.Text += " " & SharedData.AppConfig.DefDocument.Project & " " & _BalanceForm.acProjectFrom.Text
                End If
            End If


            ' rbByAll is handled as a date range. @ByDate tells both queries which pair of bounds
            ' to apply: 1 for dates, 0 for document numbers. The date labels are formatted through
            ' DateValue.Value with the company's TarikhShamsi and TarikhBaGharn flags and "/" as
            ' separator.
            If p.rbByDate.IsChecked OrElse p.rbByAll.IsChecked Then
                lblFrom.Text = "از تاریخ: "
                lblTo.Text = "تا تاریخ: "
                lblFromValue.Text = p.txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                lblToValue.Text = p.txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                daBalanceReport.SelectCommand.Parameters("@ByDate").Value = 1
                daBalanceReportInitial.SelectCommand.Parameters("@ByDate").Value = 1
            Else
                lblFrom.Text = "از سند:"
                lblTo.Text = "تا سند:"
                lblFromValue.Text = p.txtDocFrom.Value
                lblToValue.Text = p.txtDocTo.Value
                daBalanceReport.SelectCommand.Parameters("@ByDate").Value = 0
                daBalanceReportInitial.SelectCommand.Parameters("@ByDate").Value = 0
            End If
            Dim ShowSum As Boolean = p.cbShowSum.IsChecked
            daBalanceReport.SelectCommand.Parameters("@StartDate").Value = p.txtDateFrom.DateValue.GeorgianValue
            ' The end bound is the end date plus 86399.9 seconds, which is 23:59:59.9 on that day,
            ' so postings stamped at any time on the end date fall inside the range. Both the date
            ' bounds and the document bounds are sent on every run, whichever range is selected.
            daBalanceReport.SelectCommand.Parameters("@EndDate").Value = p.txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
            daBalanceReport.SelectCommand.Parameters("@StartNum").Value = p.txtDocFrom.Value
            daBalanceReport.SelectCommand.Parameters("@EndNum").Value = p.txtDocTo.Value
            ' The opening figures adapter receives exactly the same date and document bounds as
            ' the main adapter, including the extended end of day, so both queries cover the same
            ' period.
            daBalanceReportInitial.SelectCommand.Parameters("@StartDate").Value = p.txtDateFrom.DateValue.GeorgianValue
            daBalanceReportInitial.SelectCommand.Parameters("@EndDate").Value = p.txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
            daBalanceReportInitial.SelectCommand.Parameters("@StartNum").Value = p.txtDocFrom.Value
            daBalanceReportInitial.SelectCommand.Parameters("@EndNum").Value = p.txtDocTo.Value

            ' @UseNote is passed only to the main adapter; the opening figures query has no such
            ' parameter set here.
            If p.cbNote.IsChecked Then
                daBalanceReport.SelectCommand.Parameters("@UseNote").Value = 1
            Else
                daBalanceReport.SelectCommand.Parameters("@UseNote").Value = 0
            End If

            ' The value is inverted relative to the check box. Checking cbPermanent sends 0 and
            ' unchecking sends 1, to both adapters.
            If p.cbPermanent.IsChecked Then
                daBalanceReport.SelectCommand.Parameters("@UsePermanent").Value = 0
                daBalanceReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UsePermanent").Value = 1
                daBalanceReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 1
            End If

            ' In six-column mode @UseInitial is forced to 0 even if cbInitial is checked. The
            ' opening amounts then come from the separate daBalanceReportInitial query and are
            ' passed with the target table to CombineTables after each Fill.
            If Not p.cbInitial.Checked OrElse p.cb6Col.IsChecked Then
                daBalanceReport.SelectCommand.Parameters("@UseInitial").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UseInitial").Value = 1
            End If

            ' @UseFinal follows cbTerminator directly: 1 when checked, 0 otherwise, main adapter
            ' only.
            If Not p.cbTerminator.IsChecked Then
                daBalanceReport.SelectCommand.Parameters("@UseFinal").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UseFinal").Value = 1
            End If


            ' Both adapters are pointed at SharedData.MainConnection on every run, before any
            ' Fill.
            daBalanceReport.SelectCommand.Connection = SharedData.MainConnection
            daBalanceReportInitial.SelectCommand.Connection = SharedData.MainConnection

            ' All account-level parameters are reset to 0 and "" before a run. This stops IDs or
            ' parent codes left over from an earlier run, or from the last loop pass, from
            ' narrowing the first query. Each branch below overwrites only the ones its level
            ' needs.
            daBalanceReport.SelectCommand.Parameters("@TotalID").Value = 0
            daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
            daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
            daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = 0
            daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
            daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
            daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""

            ' Single-query path, used for the Total book or when one account is chosen. Parameters
            ' come from the chosen account row: Control sets TotalID, Detail1 adds ControlID, and
            ' Detail2 adds DetailID1 as @DetailID. Control, Detail1 and Detail2 with no account
            ' chosen go to the level-by-level Else path.
            If p.type = AccTypes.BookType.Total OrElse p.acAccount.SelectedRow IsNot Nothing Then
                Select Case p.type
                    Case AccTypes.BookType.Total
                        daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                    Case AccTypes.BookType.Control
                        daBalanceReport.SelectCommand.Parameters("@TotalID").Value = p.acAccount.SelectedRow("TotalID")
                        ' U+202A and U+202B are the Unicode left-to-right and right-to-left
                        ' embedding marks. They are stripped from the code before it is sent as
                        ' @ParentCode, so the query compares plain code text.
                        daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = p.acAccount.SelectedRow("Code").Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "")

                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = p.acAccount.SelectedRow("TotalID")
                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = p.acAccount.SelectedRow("Code").Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "")
                    Case AccTypes.BookType.Detail1
                        daBalanceReport.SelectCommand.Parameters("@TotalID").Value = p.acAccount.SelectedRow("TotalID")
                        daBalanceReport.SelectCommand.Parameters("@ControlID").Value = p.acAccount.SelectedRow("ControlID")
                        daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = p.acAccount.SelectedRow("Code").Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "")

                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = p.acAccount.SelectedRow("TotalID")
                        daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = p.acAccount.SelectedRow("ControlID")
                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = p.acAccount.SelectedRow("Code").Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "")
                    Case AccTypes.BookType.Detail2
                        daBalanceReport.SelectCommand.Parameters("@TotalID").Value = p.acAccount.SelectedRow("TotalID")
                        daBalanceReport.SelectCommand.Parameters("@ControlID").Value = p.acAccount.SelectedRow("ControlID")
                        daBalanceReport.SelectCommand.Parameters("@DetailID").Value = p.acAccount.SelectedRow("DetailID1")
                        daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = p.acAccount.SelectedRow("Code").Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "")

                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = p.acAccount.SelectedRow("TotalID")
                        daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = p.acAccount.SelectedRow("ControlID")
                        daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = p.acAccount.SelectedRow("DetailID1")
                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = p.acAccount.SelectedRow("Code").Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "")
                End Select


                daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                ' The sell factor parameter is filled from BalancePanel.SellFactorSellBuyType only
                ' when the cbLengerShowSellFactor user setting is checked; otherwise it is sent as
                ' an empty string.
                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                Else
                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                End If
                ' Fill appends to whatever the table holds; dsMain.AccBalanceReport was cleared at
                ' the start.
                daBalanceReport.Fill(dsMain.AccBalanceReport)
                If p.cb6Col.IsChecked Then
                    ' The opening figures table is cleared before every Fill. Fill appends, so
                    ' without the Clear rows from an earlier query would be passed to
                    ' CombineTables again.
                    dsMainInitial.AccBalanceReport.Clear()
                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                    CombineTables(dsMain.AccBalanceReport, dsMainInitial.AccBalanceReport)
                End If

            Else
                ' Level-by-level path for Control, Detail1 and Detail2 when no account is chosen.
                ' The Total book never reaches it, because the condition above always sends Total
                ' down the single-query path. Each case first loads parent-level figures into
                ' dtTemp. It then walks AccList, inserting one header row per parent account and
                ' appending that parent's children to dsMain with @ParentCode set to the parent's
                ' code.
                Select Case p.type
                    Case AccTypes.BookType.Control
                        ' Control book: a first query with no parent code fills dtTemp with
                        ' top-level figures. Those rows are used only as sources for the level 2
                        ' header rows added in the loop; they are not added to dsMain directly.
                        dtTemp.Clear()
                        daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                        daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
                        daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0

                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                        daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
                        daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0

                        daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                        daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                        If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                            daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                        Else
                            daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                        End If
                        daBalanceReport.Fill(dtTemp)
                        If p.cb6Col.IsChecked Then
                            dsMainInitial.AccBalanceReport.Clear()
                            daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                            daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                            daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                            CombineTables(dtTemp, dsMainInitial.AccBalanceReport)
                        End If


                        ' AccList rows with ControlID 0 are the top-level accounts. For each one,
                        ' the loop optionally adds a level 2 header row, then appends that
                        ' account's children to dsMain by querying with its TotalID and cleaned
                        ' code.
                        For Each R In SharedData.dsoAccounts.AccList
                            If R.ControlID = 0 Then

                                daBalanceReport.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()

                                daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()

                                ' Header rows are added only when StandardBalancReport is off. The
                                ' figures are copied from the dtTemp row with the same AccID and
                                ' trimmed code. Example: an account with TotalID 5 and code "1"
                                ' looks up "AccID=5 AND AccCode='1'". If nothing matches, a zero
                                ' row with the account's own ID, title and code is added instead.
                                If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                    Dim Matches = DirectCast(dtTemp.Select("AccID=" & R.TotalID & " AND AccCode='" & R.Code.Trim & "'"), dsReports.AccBalanceReportRow())
                                    If Matches.Length > 0 Then
                                        Dim Match = Matches(0)
                                        ' The tenth argument, 2, is the row's Level. The last two
                                        ' arguments are 0. Fore and back colours are set to null
                                        ' so header rows carry no colour.
                                        With dsMain.AccBalanceReport.AddAccBalanceReportRow(Match.Debit, Match.Credit, Match.RemDebit, Match.RemCredit, Match.AccID, Match.Title, Match.Selected, Match.AccCode, Match.ReportCount, 2, Match.FirstDebit, Match.FirstCredit, 0, 0)
                                            .SetForeColorNull()
                                            .SetBackColorNull()
                                        End With

                                        Match = Nothing
                                    Else
                                        With dsMain.AccBalanceReport.AddAccBalanceReportRow(0D, 0D, 0D, 0D, R.TotalID, R.Title, False, R.Code.Trim(), 0, 2, 0, 0D, 0, 0)
                                            .SetForeColorNull()
                                            .SetBackColorNull()
                                        End With
                                    End If
                                End If

                                daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                Else
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                End If
                                ' The children are appended after their header row. The final
                                ' order is set by the AccCode sort on the DefaultView, not by
                                ' insertion order.
                                daBalanceReport.Fill(dsMain.AccBalanceReport)
                                If p.cb6Col.IsChecked Then
                                    dsMainInitial.AccBalanceReport.Clear()
                                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                    CombineTables(dsMain.AccBalanceReport, dsMainInitial.AccBalanceReport)
                                End If
                            End If
                        Next
                    ' Detail1 book: dtTemp receives the top-level rows from a query with all IDs 0
                    ' and no parent code. The loop below then appends each top-level account's
                    ' children to the same dtTemp, so before any row reaches dsMain, dtTemp holds
                    ' figures for both of the two upper levels.
                    Case AccTypes.BookType.Detail1
                        dtTemp.Clear()
                        dtTemp.Clear()
                        daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""

                        daBalanceReport.SelectCommand.Parameters("@TotalID").Value = 0
                        daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
                        daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                        daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                        daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                        If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                            daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                        Else
                            daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                        End If
                        daBalanceReport.Fill(dtTemp)
                        If p.cb6Col.IsChecked Then
                            daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""

                            daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = 0
                            daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
                            daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                            dsMainInitial.AccBalanceReport.Clear()
                            daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                            daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                            daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                            CombineTables(dtTemp, dsMainInitial.AccBalanceReport)
                        End If

                        ' Only dtTemp is filled here, with one batch per top-level account. These
                        ' rows serve as sources for the level 2 and level 3 header rows added in
                        ' the next loop.
                        For Each R In SharedData.dsoAccounts.AccList
                            If R.ControlID = 0 Then

                                daBalanceReport.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()

                                daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                Else
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                End If
                                daBalanceReport.Fill(dtTemp)

                                If p.cb6Col.IsChecked Then
                                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()
                                    dsMainInitial.AccBalanceReport.Clear()
                                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                    CombineTables(dtTemp, dsMainInitial.AccBalanceReport)
                                End If
                            End If
                        Next

                        ' Second pass over AccList. Top-level accounts get a level 2 header from
                        ' dtTemp. Accounts with a ControlID but no DetailID1 get a level 3 header,
                        ' and then their own children are appended to dsMain. Rows of deeper
                        ' levels in AccList fall through both branches and are skipped.
                        For Each R As dsAccounts.AccListRow In SharedData.dsoAccounts.AccList
                            If R.ControlID = 0 Then
                                If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                    Dim Matches = DirectCast(dtTemp.Select("AccID=" & R.TotalID & " AND AccCode='" & R.Code.Trim & "'"), dsReports.AccBalanceReportRow())
                                    If Matches.Length > 0 Then
                                        Dim Match = Matches(0)
                                        With dsMain.AccBalanceReport.AddAccBalanceReportRow(Match.Debit, Match.Credit, Match.RemDebit, Match.RemCredit, Match.AccID, Match.Title, Match.Selected, Match.AccCode, Match.ReportCount, 2, Match.FirstDebit, Match.FirstCredit, 0, 0)
                                            .SetForeColorNull()
                                            .SetBackColorNull()
                                        End With

                                        Match = Nothing
                                    Else
                                        With dsMain.AccBalanceReport.AddAccBalanceReportRow(0D, 0D, 0D, 0D, R.TotalID, R.Title, False, R.Code.Trim(), 0, 2, 0, 0D, 0, 0)
                                            .SetForeColorNull()
                                            .SetBackColorNull()
                                        End With
                                    End If
                                End If
                            ElseIf R.ControlID > 0 AndAlso R.DetailID1 = 0 Then

                                daBalanceReport.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                daBalanceReport.SelectCommand.Parameters("@ControlID").Value = R.ControlID
                                daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                                daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()

                                If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                    ' The level 3 header is matched on the cleaned code alone,
                                    ' without an AccID term. If no dtTemp row matches, the zero
                                    ' row uses ControlID as its AccID.
                                    Dim Matches = DirectCast(dtTemp.Select("AccCode='" & R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim & "'"), dsReports.AccBalanceReportRow())
                                    If Matches.Length > 0 Then
                                        Dim Match = Matches(0)
                                        With dsMain.AccBalanceReport.AddAccBalanceReportRow(Match.Debit, Match.Credit, Match.RemDebit, Match.RemCredit, Match.AccID, Match.Title, Match.Selected, Match.AccCode, Match.ReportCount, 3, Match.FirstDebit, Match.FirstCredit, 0, 0)
                                            .SetForeColorNull()
                                            .SetBackColorNull()
                                        End With

                                        Match = Nothing
                                    Else
                                        With dsMain.AccBalanceReport.AddAccBalanceReportRow(0D, 0D, 0D, 0D, R.ControlID, R.Title, False, R.Code.Trim(), 0, 3, 0, 0D, 0, 0)
                                            .SetForeColorNull()
                                            .SetBackColorNull()
                                        End With
                                    End If
                                End If

                                daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                Else
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                End If
                                ' @DetailID stays 0 and @ParentCode is the control account's code,
                                ' so this batch appends that account's children to dsMain.
                                daBalanceReport.Fill(dsMain.AccBalanceReport)

                                If p.cb6Col.IsChecked Then
                                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                    daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = R.ControlID
                                    daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()

                                    dsMainInitial.AccBalanceReport.Clear()
                                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                    CombineTables(dsMain.AccBalanceReport, dsMainInitial.AccBalanceReport)
                                End If
                            End If
                        Next
                    ' Detail2 book: dtTemp receives the top-level rows here and, in the loop that
                    ' follows, the children of every top-level account. The last loop then adds
                    ' level 2, 3 and 4 header rows, computing the level 4 figures from scratch
                    ' tables.
                    Case AccTypes.BookType.Detail2
                        dtTemp.Clear()
                        daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                        daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
                        daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                        daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                        daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                        If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                            daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                        Else
                            daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                        End If
                        daBalanceReport.Fill(dtTemp)

                        If p.cb6Col.IsChecked Then
                            daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                            daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
                            daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                            dsMainInitial.AccBalanceReport.Clear()
                            daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                            daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                            daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                            CombineTables(dtTemp, dsMainInitial.AccBalanceReport)
                        End If

                        ' Fills dtTemp only, with the children of each top-level account. As in
                        ' the Detail1 case, dtTemp then holds figures for both upper levels.
                        For Each R In SharedData.dsoAccounts.AccList
                            If R.ControlID = 0 Then

                                daBalanceReport.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()
                                daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                Else
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                End If
                                daBalanceReport.Fill(dtTemp)

                                If p.cb6Col.IsChecked Then
                                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()
                                    dsMainInitial.AccBalanceReport.Clear()
                                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                    CombineTables(dtTemp, dsMainInitial.AccBalanceReport)
                                End If

                            End If
                        Next

                        For Each R In SharedData.dsoAccounts.AccList
                            ' MainRow is reset for every account. It stays Nothing whenever
                            ' StandardBalancReport is on, because headers are then never created,
                            ' and that makes the figure calculation further down skip.
                            Dim MainRow As dsReports.AccBalanceReportRow = Nothing
                            If R.ControlID = 0 Then
                                If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                    Dim Matches = DirectCast(dtTemp.Select("AccID=" & R.TotalID & " AND AccCode='" & R.Code.Trim & "'"), dsReports.AccBalanceReportRow())
                                    If Matches.Length > 0 Then
                                        Dim Match = Matches(0)
                                        MainRow = dsMain.AccBalanceReport.AddAccBalanceReportRow(Match.Debit, Match.Credit, Match.RemDebit, Match.RemCredit, Match.AccID, Match.Title, Match.Selected, Match.AccCode, Match.ReportCount, 2, Match.FirstDebit, Match.FirstCredit, 0, 0)
                                        MainRow.SetForeColorNull()
                                        MainRow.SetBackColorNull()
                                        Match = Nothing
                                    Else
                                        MainRow = dsMain.AccBalanceReport.AddAccBalanceReportRow(0D, 0D, 0D, 0D, R.TotalID, R.Title, False, R.Code.Trim(), 0, 2, 0, 0D, 0, 0)
                                        MainRow.SetForeColorNull()
                                        MainRow.SetBackColorNull()
                                    End If
                                End If
                            ElseIf R.ControlID > 0 AndAlso R.DetailID1 = 0 Then
                                daBalanceReport.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                daBalanceReport.SelectCommand.Parameters("@ControlID").Value = R.ControlID
                                daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                                daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()

                                If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                    ' The level 3 header is matched on ControlID as AccID plus the
                                    ' trimmed code, and a zero row with ControlID as AccID is used
                                    ' when nothing matches.
                                    Dim Matches = DirectCast(dtTemp.Select("AccID=" & R.ControlID & " AND AccCode='" & R.Code.Trim & "'"), dsReports.AccBalanceReportRow())
                                    If Matches.Length > 0 Then
                                        Dim Match = Matches(0)
                                        MainRow = dsMain.AccBalanceReport.AddAccBalanceReportRow(Match.Debit, Match.Credit, Match.RemDebit, Match.RemCredit, Match.AccID, Match.Title, Match.Selected, Match.AccCode, Match.ReportCount, 3, Match.FirstDebit, Match.FirstCredit, 0, 0)
                                        MainRow.SetForeColorNull()
                                        MainRow.SetBackColorNull()
                                        Match = Nothing
                                    Else
                                        MainRow = dsMain.AccBalanceReport.AddAccBalanceReportRow(0D, 0D, 0D, 0D, R.ControlID, R.Title, False, R.Code.Trim(), 0, 3, 0, 0D, 0, 0)
                                        MainRow.SetForeColorNull()
                                        MainRow.SetBackColorNull()
                                    End If
                                End If

                                ' dtTemp4 is cleared and filled with this control account's
                                ' children, which are the level 4 figures. They go only into
                                ' dtTemp4, not dsMain. They are read back when each of this
                                ' account's detail accounts is visited later in the loop.
                                dtTemp4.Clear()
                                daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                Else
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                End If
                                daBalanceReport.Fill(dtTemp4)

                                If p.cb6Col.IsChecked Then
                                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                    daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = R.ControlID
                                    daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()
                                    dsMainInitial.AccBalanceReport.Clear()
                                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                    CombineTables(dtTemp4, dsMainInitial.AccBalanceReport)
                                End If

                            ElseIf R.DetailID1 > 0 AndAlso R.DetailID2 = 0 Then

                                daBalanceReport.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                daBalanceReport.SelectCommand.Parameters("@ControlID").Value = R.ControlID
                                daBalanceReport.SelectCommand.Parameters("@DetailID").Value = R.DetailID1
                                daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()

                                dtTemp3.Clear()

                                If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                    ' The level 4 header starts with all amounts 0 and AccID 0. If
                                    ' neither source fills it, the row keeps these values.
                                    MainRow = dsMain.AccBalanceReport.AddAccBalanceReportRow(0D, 0D, 0D, 0D, 0, R.Title, False, R.Code.Trim(), 0, 4, 0, 0D, 0, 0)
                                    MainRow.SetForeColorNull()
                                    MainRow.SetBackColorNull()

                                End If

                                daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                Else
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                End If
                                ' dtTemp3 was cleared just before and now holds only this
                                ' account's children for the current period.
                                daBalanceReport.Fill(dtTemp3)


                                If p.cb6Col.IsChecked Then
                                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = R.TotalID
                                    daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = R.ControlID
                                    daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = R.DetailID1
                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = R.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim()

                                    dsMainInitial.AccBalanceReport.Clear()
                                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                    CombineTables(dtTemp3, dsMainInitial.AccBalanceReport)
                                End If
                                ' dtTemp4 still holds whatever the most recently visited control
                                ' account put there. The copy finds a row only when this account's
                                ' parent came earlier in AccList order. If several rows share the
                                ' code, the last one's values remain. Continue For then skips the
                                ' final Fill, so no children of this account reach dsMain.
                                If MainRow IsNot Nothing Then
                                    If dtTemp3.Count = 0 Then 'اگر برای پارامترهای تاریخ سند و شماره سند در رکوردهای دوره جاری سند موجود نباشد
                                        For Each R4 As dsReports.AccBalanceReportRow _
                                            In dtTemp4.Select("AccCode='" & R.Code.Trim & "'")
                                            Application.DoEvents()
                                            MainRow.Debit = R4.Debit
                                            MainRow.Credit = R4.Credit
                                            MainRow.RemDebit = R4.RemDebit
                                            MainRow.RemCredit = R4.RemCredit
                                            MainRow.AccID = R4.AccID
                                            MainRow.Title = R4.Title
                                            MainRow.AccCode = R4.AccCode
                                            MainRow.ReportCount = R4.ReportCount
                                            MainRow.Level = 4
                                            MainRow.FirstDebit = R4.FirstDebit
                                            MainRow.FirstCredit = R4.FirstCredit

                                        Next
                                        Continue For
                                    Else
                                        ' Only Debit and Credit are summed from the children onto
                                        ' the header, which starts at zero; FirstDebit and
                                        ' FirstCredit are not summed here. The remainder goes to
                                        ' one side. Example: Debit 700 and Credit 500 give
                                        ' RemDebit 200 and RemCredit 0. Equal totals give 0 on
                                        ' both sides through the Else branch.
                                        For Each R3 As dsReports.AccBalanceReportRow In dtTemp3
                                            ' DoEvents lets the window process pending messages
                                            ' while the loop runs.
                                            Application.DoEvents()
                                            MainRow.Credit += R3.Credit
                                            MainRow.Debit += R3.Debit
                                        Next
                                        If MainRow.Credit > MainRow.Debit Then
                                            MainRow.RemDebit = 0D
                                            MainRow.RemCredit = MainRow.Credit - MainRow.Debit
                                        Else
                                            MainRow.RemDebit = MainRow.Debit - MainRow.Credit
                                            MainRow.RemCredit = 0D
                                        End If
                                    End If
                                End If

                                daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                Else
                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                End If
                                ' Only reached when the account had current-period children. The
                                ' same parameters are reused, so this appends those children to
                                ' dsMain, after the header was computed from them.
                                daBalanceReport.Fill(dsMain.AccBalanceReport)
                                If p.cb6Col.IsChecked Then
                                    dsMainInitial.AccBalanceReport.Clear()
                                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                    CombineTables(dsMain.AccBalanceReport, dsMainInitial.AccBalanceReport)
                                End If

                            End If
                        Next
                End Select
            End If
            ' Sorting the DefaultView by AccCode places parent codes before longer child codes
            ' that start with them. This view is what the grid is bound to at the end.
            dsMain.AccBalanceReport.DefaultView.Sort = "AccCode"

            ' Select returns a separate array of matching rows, so removing them from Rows inside
            ' the loop does not disturb the iteration. A row is kept if any of its four amounts is
            ' nonzero; remainders are not tested.
            If Not p.cbShowAll.IsChecked Then 'رکوردهای فاقد بدهکار و بستانکار حذف می گردند.
                For Each R As dsReports.AccBalanceReportRow In DirectCast(dsMain.AccBalanceReport.Select("Credit=0 AND Debit=0 AND FirstCredit=0 AND FirstDebit=0"), dsReports.AccBalanceReportRow())
                    dsMain.AccBalanceReport.Rows.Remove(R)
                Next
            End If
            ' For each account whose RemSumCredit is null, every report row whose code starts with
            ' that account's code is removed. Example: account code "11" removes "11", "1101" and
            ' also "112", because the Like pattern matches any prefix.
            Dim IncompleteAccounts = DirectCast(SharedData.dsoAccounts.AccList.Select("RemSumCredit is Null"), dsAccounts.AccListRow())
            If IncompleteAccounts.Length > 0 Then
                For Each R As dsAccounts.AccListRow In IncompleteAccounts
                    For Each R2 As dsReports.AccBalanceReportRow In dsMain.AccBalanceReport.Select("AccCode Like '" & R.Code & "%'")
                        dsMain.AccBalanceReport.Rows.Remove(R2)
                    Next
                Next
            End If

            p = Nothing
        End If

        ' Runs for both loading ways. Truncate drops the fraction, so 12.9 becomes 12 and -12.9
        ' becomes -12. Otherwise Math.Round to 0 decimals on Decimal rounds halves to even, so 2.5
        ' becomes 2 and 3.5 becomes 4. Remainders are rounded on their own rather than recomputed
        ' from the rounded Debit and Credit.
        If SharedData.AppConfig.Company.RialDecimalBalance <> AccConfigurationValues.CompanyInfo.DecimalCutType.NoChange Then
            For Each RR As dsReports.AccBalanceReportRow In dsMain.AccBalanceReport
                If SharedData.AppConfig.Company.RialDecimalBalance = AccConfigurationValues.CompanyInfo.DecimalCutType.Truncate Then
                    RR.Debit = Math.Truncate(RR.Debit)
                    RR.Credit = Math.Truncate(RR.Credit)
                    RR.FirstCredit = Math.Truncate(RR.FirstCredit)
                    RR.FirstDebit = Math.Truncate(RR.FirstDebit)
                    RR.RemCredit = Math.Truncate(RR.RemCredit)
                    RR.RemDebit = Math.Truncate(RR.RemDebit)
                Else
                    RR.Debit = Math.Round(RR.Debit, 0)
                    RR.Credit = Math.Round(RR.Credit, 0)
                    RR.FirstCredit = Math.Round(RR.FirstCredit, 0)
                    RR.FirstDebit = Math.Round(RR.FirstDebit, 0)
                    RR.RemCredit = Math.Round(RR.RemCredit, 0)
                    RR.RemDebit = Math.Round(RR.RemDebit, 0)
                End If
            Next
        End If
        ' Binding to DefaultView keeps the AccCode sort that was set earlier.
        grdMainNoAutoSize.DataSource = dsMain.AccBalanceReport.DefaultView

        ' In six-column mode the opening debit and credit columns are shown at the width from the
        ' NumberColumnWidth setting; otherwise they shrink to their minimum width and are hidden.
        If _BalanceForm.cb6Col.IsChecked Then
            dgcFirstDebit.Width = My.Settings.NumberColumnWidth
            dgcFirstCredit.Width = My.Settings.NumberColumnWidth
            dgcFirstDebit.Visible = True
            dgcFirstCredit.Visible = True
        Else
            dgcFirstDebit.Width = dgcFirstDebit.MinimumWidth
            dgcFirstCredit.Width = dgcFirstCredit.MinimumWidth
            dgcFirstDebit.Visible = False
            dgcFirstCredit.Visible = False
        End If
        ' The search box's Tag is set to the grid, so code that reads txtSearch.Tag gets the grid
        ' it should search.
        txtSearch.Tag = grdMainNoAutoSize
        If AccToolsSettings.AutoResizeLists Then
            Dim Is6Col As Boolean = _BalanceForm.cb6Col.IsChecked
        End If
    End Sub

End Class
