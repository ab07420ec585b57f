' Builds the balance report for the book type chosen on `_BalanceForm`, gathering rows from every
' database whose checkbox is ticked into `dsMain.AccBalanceReport`. First it turns the cost center
' and project choices into filter strings and sets the header labels and the print permission.
' Then it loads the shared parameters of `daBalanceReport` and `daBalanceReportInitial`. For each
' database it either runs one query for the selected account or, when no account is selected,
' walks the account hierarchy in `tempData.AccList` and adds a heading row above each group of
' child rows. After all databases are read, rows that share an account code are merged, deeper
' rows are optionally dropped, and the table leaves bulk-load mode.
Imports AccData
Imports AccWinData
Imports AccWin.AccTools
Imports FenletorLib
Imports FenletorTools
Imports System.Data.SqlClient
Imports System.Math
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing.Drawing2D
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class BalanceShow
    Inherits AccTools.BaseFormRad

    ''' <summary>
    ''' The order of steps matters. Filters and labels are set first. Then come the parameters
    ''' shared by every database. Then the per-database queries run, each one resetting the ID
    ''' parameters. Only when every database has been read does the final sort and merge run. Rows
    ''' from all databases accumulate in `dsMain.AccBalanceReport` and are combined only at the end.
    ''' </summary>
    Private Sub LoadBalanceData()
        ' Scratch account list for the database being processed. It is reloaded on each pass and
        ' used both to find the selected account by code and as the source list for the hierarchy
        ' walks.
        Dim tempData As New dsAccounts
        Dim cn As SqlConnection
        With _BalanceForm
            ' The default filters `"> -1"` accept every row whose cost center or project value is
            ' zero or more. So when the feature is hidden, or no option narrows it, the report is
            ' not restricted. The strings are later sent as the `@CostCenterFilter` and
            ' `@ProjectFilter` parameter values.
            Dim CostCenterFilter As String = "CostCenter > -1"
            Dim ProjectFilter As String = "Project > -1"
            If SharedData.AppConfig.DefDocument.ShowCostCenter Then
                ' The first radio button keeps rows that have any cost center (value above 0). The
                ' second keeps rows with none (value 0). If neither is chosen, the From/To pickers
                ' decide.
                If .rbCostCenterDar.IsChecked Then
                    CostCenterFilter = "CostCenter > 0"
                ElseIf .rbCostCenterNaDar.IsChecked Then
                    CostCenterFilter = "CostCenter = 0"
                Else
                    ' With only From selected, the filter matches its ID exactly; for an ID of 7
                    ' it becomes `"CostCenter = 7"`. With both ends selected,
                    ' `SharedData.FindCostCenterIDs` turns the two codes into an IN list. With
                    ' From empty, the default filter stays even if To is set.
                    If .acCostCenterFrom.SelectedRow IsNot Nothing Then
                        If .acCostCenterTo.SelectedRow Is Nothing Then
                            CostCenterFilter = "CostCenter = " & .acCostCenterFrom.SelectedRow("ID")
                        Else
                            CostCenterFilter = "CostCenter in (" & SharedData.FindCostCenterIDs(.acCostCenterFrom.SelectedRow("Code"), .acCostCenterTo.SelectedRow("Code")) & ")"
                        End If
                    End If
                End If
            End If
            ' Projects follow the same three-way rule as cost centers: any project, no project, or
            ' an ID or range taken from the From/To pickers.
            If SharedData.AppConfig.DefDocument.ShowProject Then
                If .rbProjectDar.IsChecked Then
                    ProjectFilter = "Project > 0"
                ElseIf .rbProjectNaDar.IsChecked Then
                    ProjectFilter = "Project = 0"
                Else
                    If .acProjectFrom.SelectedRow IsNot Nothing Then
                        If .acProjectTo.SelectedRow Is Nothing Then
                            ProjectFilter = "Project = " & .acProjectFrom.SelectedRow("ID")
                        Else
                            ProjectFilter = "Project in (" & SharedData.FindProjectIDs(.acProjectFrom.SelectedRow("Code"), .acProjectTo.SelectedRow("Code")) & ")"
                        End If
                    End If
                End If
            End If
            ' The goods and show-document commands are switched off and hidden, on both the
            ' buttons and the menu items, before this report is shown.
            btnGoods.Enabled = False
            btnShowDoc.Enabled = False
            miGoods.Enabled = False
            miShowDoc.Enabled = False
            btnGoods.Visible = False
            btnShowDoc.Visible = False
            miGoods.Visible = False
            miShowDoc.Visible = False
            ' The header shows the selected account's code and title. Both are blank when no
            ' account is selected, which is the case where the hierarchy walk below covers every
            ' account.
            If .acAccount.SelectedRow IsNot Nothing Then
                lblAccCode.Text = .acAccount.SelectedRow("Code")
                lblAccTitle.Text = .acAccount.SelectedRow("Title")
            Else
                lblAccCode.Text = ""
                lblAccTitle.Text = ""
            End If
            Dim CurrentAccountRow As dsAccounts.AccListRow
            ' Each book type tests a different single bit of the user's Reports access mask to
            ' decide whether printing is allowed. It also sets the report title and the caption
            ' shown before the account name. If the type matches no case, these labels keep their
            ' previous text.
            Select Case .type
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
            ' Appends the cost center choice to the account title. When both pickers have rows and
            ' their texts differ, both ends of the range are shown. When the texts match, or only
            ' From has a row, a single name is shown.
            If _BalanceForm IsNot Nothing Then
                If _BalanceForm.acCostCenterFrom.SelectedRow IsNot Nothing AndAlso _BalanceForm.acCostCenterTo.SelectedRow IsNot Nothing Then
                    If _BalanceForm.acCostCenterFrom.Text <> _BalanceForm.acCostCenterTo.Text Then
                        lblAccTitle.Text = lblAccTitle.Text & " " & SharedData.AppConfig.DefDocument.CostCenter & " از " & "«" & _BalanceForm.acCostCenterFrom.Text & "» تا " & "«" & _BalanceForm.acCostCenterTo.Text & "»"
                    Else
                        lblAccTitle.Text = lblAccTitle.Text & " " & SharedData.AppConfig.DefDocument.CostCenter & " " & _BalanceForm.acCostCenterFrom.Text
                    End If
                ElseIf _BalanceForm.acCostCenterFrom.SelectedRow IsNot Nothing Then
                    lblAccTitle.Text = lblAccTitle.Text & " " & SharedData.AppConfig.DefDocument.CostCenter & " " & _BalanceForm.acCostCenterFrom.Text
                End If
            End If
            ' Appends the project choice to the account title in the same way: a range when both
            ' ends differ, otherwise the single From value.
            If _BalanceForm IsNot Nothing Then
                If _BalanceForm.acProjectFrom.SelectedRow IsNot Nothing AndAlso _BalanceForm.acProjectTo.SelectedRow IsNot Nothing Then
                    If _BalanceForm.acProjectFrom.Text <> _BalanceForm.acProjectTo.Text Then
                        lblAccTitle.Text = lblAccTitle.Text & " " & SharedData.AppConfig.DefDocument.Project & " از " & "«" & _BalanceForm.acProjectFrom.Text & "» تا " & "«" & _BalanceForm.acProjectTo.Text & "»"
                    Else
                        lblAccTitle.Text = lblAccTitle.Text & " " & SharedData.AppConfig.DefDocument.Project & " " & _BalanceForm.acProjectFrom.Text
                    End If
                ElseIf _BalanceForm.acProjectFrom.SelectedRow IsNot Nothing Then
                    lblAccTitle.Text = lblAccTitle.Text & " " & SharedData.AppConfig.DefDocument.Project & " " & _BalanceForm.acProjectFrom.Text
                End If
            End If
            ' Date mode and "all" mode both label the range as dates and send `@ByDate` = 1.
            ' Document mode shows the document numbers and sends 0. The date range and the number
            ' range are both sent below in every mode; only `@ByDate` differs.
            If .rbByDate.IsChecked OrElse .rbByAll.IsChecked Then
                lblFrom.Text = "از تاریخ: "
                lblTo.Text = "تا تاریخ: "
                ' The dates are formatted through `DateValue.Value` using the company's
                ' `TarikhShamsi` flag, the inverse of its `TarikhBaGharn` flag, and "/" as the
                ' separator.
                lblFromValue.Text = .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                lblToValue.Text = .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                daBalanceReport.SelectCommand.Parameters("@ByDate").Value = 1
                daBalanceReportInitial.SelectCommand.Parameters("@ByDate").Value = 1
            Else
                lblFrom.Text = "از سند:"
                lblTo.Text = "تا سند:"
                lblFromValue.Text = .txtDocFrom.Value
                lblToValue.Text = .txtDocTo.Value
                daBalanceReport.SelectCommand.Parameters("@ByDate").Value = 0
                daBalanceReportInitial.SelectCommand.Parameters("@ByDate").Value = 0
            End If
            Dim ShowSum As Boolean = .cbShowSum.IsChecked
            daBalanceReport.SelectCommand.Parameters("@StartDate").Value = .txtDateFrom.DateValue.GeorgianValue
            ' 86399.9 seconds is just under one day of 86400 seconds. So an end date at midnight
            ' becomes 23:59:59.9 of that same day, and documents made during the last day are
            ' included.
            daBalanceReport.SelectCommand.Parameters("@EndDate").Value = .txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
            daBalanceReport.SelectCommand.Parameters("@StartNum").Value = .txtDocFrom.Value
            daBalanceReport.SelectCommand.Parameters("@EndNum").Value = .txtDocTo.Value
            daBalanceReportInitial.SelectCommand.Parameters("@StartDate").Value = .txtDateFrom.DateValue.GeorgianValue
            daBalanceReportInitial.SelectCommand.Parameters("@EndDate").Value = .txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
            daBalanceReportInitial.SelectCommand.Parameters("@StartNum").Value = .txtDocFrom.Value
            daBalanceReportInitial.SelectCommand.Parameters("@EndNum").Value = .txtDocTo.Value
            ' `@UseNote` and `@UseFinal` are set only on the main adapter. The initial-balance
            ' adapter gets just the date, number, permanent, ID and filter parameters.
            If Not .cbNote.IsChecked Then
                daBalanceReport.SelectCommand.Parameters("@UseNote").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UseNote").Value = 1
            End If

            ' The mapping is inverted: a checked Permanent box sends 0 and an unchecked one sends
            ' 1, on both adapters.
            If .cbPermanent.IsChecked Then
                daBalanceReport.SelectCommand.Parameters("@UsePermanent").Value = 0
                daBalanceReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UsePermanent").Value = 1
                daBalanceReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 1
            End If
            ' `@UseInitial` is 1 only when the Initial box is checked and six-column mode is off.
            ' In six-column mode the main query gets 0, and the opening figures come instead from
            ' `daBalanceReportInitial` through the `CombineTables` calls below.
            If Not .cbInitial.Checked OrElse .cb6Col.IsChecked Then
                daBalanceReport.SelectCommand.Parameters("@UseInitial").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UseInitial").Value = 1
            End If
            If Not .cbTerminator.IsChecked Then
                daBalanceReport.SelectCommand.Parameters("@UseFinal").Value = 0
            Else
                daBalanceReport.SelectCommand.Parameters("@UseFinal").Value = 1
            End If

            ' The grid is detached, and `BeginLoadData` suspends notifications, index upkeep and
            ' constraints on the report table. This lasts for every database until `EndLoadData`
            ' at the end of the method, so the many `Fill` and `Add` calls run in bulk mode.
            grdMainNoAutoSize.DataSource = Nothing
            dsMain.AccBalanceReport.BeginLoadData()
            ' Each checked box in `pnlList` stands for one database; its `Tag` is handed to
            ' `PublicValues.GetConnection`. Any exception inside one pass is caught below and
            ' shown, and the loop then moves on to the next checked box.
            For Each FDB As CheckBox In .pnlList.Controls
                If FDB.Checked Then
                    Try
                        cn = PublicValues.GetConnection(FDB.Tag)
                        ' The account list is reloaded from this database, because the same
                        ' account code can map to different IDs in each database.
                        Accounts.LoadAccList(tempData, cn, False, False)
                        If .acAccount.SelectedRow IsNot Nothing Then
                            ' Finds the selected account in this database by its code, quoted as a
                            ' string literal in the row filter. The first match supplies the IDs
                            ' that are sent to the queries.
                            tempData.AccList.DefaultView.RowFilter = "Code='" & .acAccount.SelectedRow("Code") & "'"
                            If tempData.AccList.DefaultView.Count > 0 Then
                                CurrentAccountRow = CType(tempData.AccList.DefaultView(0).Row, dsAccounts.AccListRow)
                            Else
                                ' When this database has no account with the selected code, a
                                ' message names the database and that database is skipped. The
                                ' rest are still processed.
                                AzMsgBox.Show("اطلاعات " & FDB.Text & vbCrLf & vbCrLf & "حساب با كد داده شده یافت نشد. چشم پوشی گردید.", "خطا در تولید گزارش")
                                Continue For
                            End If
                        Else
                            CurrentAccountRow = Nothing
                        End If
                        ' Both adapters are pointed at this database's connection before any
                        ' parameter is filled from its account rows.
                        daBalanceReport.SelectCommand.Connection = cn
                        daBalanceReportInitial.SelectCommand.Connection = cn
                        ' All ID parameters and the parent code are reset on each pass. Without
                        ' this, values set for the previous database, or by the previous hierarchy
                        ' step, would carry into this query.
                        daBalanceReport.SelectCommand.Parameters("@TotalID").Value = 0
                        daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
                        daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                        daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""


                        'InitialBalance
                        daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = 0
                        daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
                        daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                        ' A Total book, or any book with an account selected, needs one query
                        ' narrowed by that account's IDs. Otherwise, for Control, Detail1 and
                        ' Detail2 books, the hierarchy walk in the Else branch builds a heading
                        ' for each parent account.
                        If .type = AccTypes.BookType.Total OrElse CurrentAccountRow IsNot Nothing Then
                            ' Each deeper book type passes one more ancestor ID. Control passes
                            ' `TotalID`, Detail1 adds `ControlID`, and Detail2 adds `DetailID1`.
                            ' In every case the parent code is the selected account's code, while
                            ' Total leaves all of them empty or 0.
                            Select Case .type
                                Case AccTypes.BookType.Total
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                                Case AccTypes.BookType.Control
                                    daBalanceReport.SelectCommand.Parameters("@TotalID").Value = CurrentAccountRow("TotalID")
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = CurrentAccountRow("Code")

                                    'InitialBalance
                                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = CurrentAccountRow("TotalID")
                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = CurrentAccountRow("Code")
                                Case AccTypes.BookType.Detail1
                                    daBalanceReport.SelectCommand.Parameters("@TotalID").Value = CurrentAccountRow("TotalID")
                                    daBalanceReport.SelectCommand.Parameters("@ControlID").Value = CurrentAccountRow("ControlID")
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = CurrentAccountRow("Code")

                                    'InitialBalance
                                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = CurrentAccountRow("TotalID")
                                    daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = CurrentAccountRow("ControlID")
                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = CurrentAccountRow("Code")
                                Case AccTypes.BookType.Detail2
                                    daBalanceReport.SelectCommand.Parameters("@TotalID").Value = CurrentAccountRow("TotalID")
                                    daBalanceReport.SelectCommand.Parameters("@ControlID").Value = CurrentAccountRow("ControlID")
                                    daBalanceReport.SelectCommand.Parameters("@DetailID").Value = CurrentAccountRow("DetailID1")
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = CurrentAccountRow("Code")

                                    'InitialBalance
                                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = CurrentAccountRow("TotalID")
                                    daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = CurrentAccountRow("ControlID")
                                    daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = CurrentAccountRow("DetailID1")
                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = CurrentAccountRow("Code")
                            End Select


                            'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                            daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                            daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter

                            'ShowSale
                            If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                            Else
                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                            End If

                            ' `Fill` adds this database's rows to the shared report table. That
                            ' table keeps collecting rows from every database until the merge
                            ' after the loop.
                            daBalanceReport.Fill(dsMain.AccBalanceReport)
                            If .cb6Col.IsChecked Then
                                ' The initial table is cleared before each fill so that only this
                                ' query's opening rows are passed to `CombineTables` with the main
                                ' table.
                                dsMainInitial.AccBalanceReport.Clear()

                                'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter

                                daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                CombineTables(dsMain.AccBalanceReport, dsMainInitial.AccBalanceReport)
                            End If
                        Else
                            ' No account is selected, so the hierarchy is walked. Each parent
                            ' account gets a heading row, followed by the rows returned for its
                            ' children.
                            Select Case .type
                                Case AccTypes.BookType.Control
                                    ' `dtTemp` first receives the top-level rows (parent code
                                    ' empty). These are used only to copy amounts into the heading
                                    ' row of each total account.
                                    dtTemp.Clear()
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""

                                    'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter

                                    'ShowSale
                                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                    Else
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                    End If

                                    daBalanceReport.Fill(dtTemp)
                                    If .cb6Col.IsChecked Then
                                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                                        dsMainInitial.AccBalanceReport.Clear()

                                        'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter

                                        daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                        CombineTables(dtTemp, dsMainInitial.AccBalanceReport)
                                    End If
                                    ' Only total-level accounts (`ControlID` 0) open a group.
                                    ' `@ControlID` and `@DetailID` stay 0 from the reset, so each
                                    ' query returns that total account's children.
                                    For Each ParentAcc As dsAccounts.AccListRow In tempData.AccList
                                        If ParentAcc.ControlID = 0 Then
                                            daBalanceReport.SelectCommand.Parameters("@TotalID").Value = ParentAcc.TotalID
                                            ' Any Unicode left-to-right or right-to-left embedding
                                            ' characters are removed and spaces are trimmed before
                                            ' the code is used as the parent code parameter.
                                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ParentAcc.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim
                                            ' Looks up this account's summary row in `dtTemp` by
                                            ' its ID and trimmed code to build the heading.
                                            Dim SelectedRows() As dsReports.AccBalanceReportRow = dtTemp.Select("AccID=" & ParentAcc.TotalID & " AND AccCode='" & ParentAcc.Code.Trim & "'")
                                            If SelectedRows.Length > 0 Then
                                                With SelectedRows(0)
                                                    ' The heading copies the summary amounts, with 2
                                                    ' passed in the tenth argument and 0 in the last
                                                    ' two. The colour columns are set to null.
                                                    With dsMain.AccBalanceReport.AddAccBalanceReportRow(.Debit, .Credit, .RemDebit, .RemCredit, .AccID, .Title, .Selected, .AccCode, .ReportCount, 2, .FirstDebit, .FirstCredit, 0, 0)
                                                        .SetForeColorNull()
                                                        .SetBackColorNull()
                                                    End With
                                                End With
                                            Else
                                                ' With no summary row, a zero-amount heading is
                                                ' still added. When Show All is off, the zero-row
                                                ' removal below can drop it again.
                                                With dsMain.AccBalanceReport.AddAccBalanceReportRow(0, 0, 0, 0, ParentAcc.TotalID, ParentAcc.Title, False, ParentAcc.Code.Trim, 0, 2, 0, 0, 0, 0)
                                                    .SetForeColorNull()
                                                    .SetBackColorNull()
                                                End With
                                            End If

                                            'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                            daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                            daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter

                                            'ShowSale
                                            If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                            Else
                                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                            End If

                                            ' The children of this total account are added under
                                            ' its heading. In six-column mode the whole
                                            ' accumulated table is then passed to `CombineTables`
                                            ' with this account's opening rows.
                                            daBalanceReport.Fill(dsMain.AccBalanceReport)
                                            If .cb6Col.IsChecked Then
                                                daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = ParentAcc.TotalID
                                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ParentAcc.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim
                                                dsMainInitial.AccBalanceReport.Clear()

                                                'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                                daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                                daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter


                                                daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                                CombineTables(dsMain.AccBalanceReport, dsMainInitial.AccBalanceReport)
                                            End If
                                        End If
                                    Next
                                Case AccTypes.BookType.Detail1
                                    ' Detail1 takes two passes. The first pass collects, in
                                    ' `dtTemp`, the summaries of the total accounts and of their
                                    ' children. The second pass adds headings from `dtTemp` and
                                    ' fetches the rows beneath each control account.
                                    dtTemp.Clear()
                                    daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""

                                    'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                    daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter

                                    'ShowSale
                                    If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                    Else
                                        daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                    End If

                                    daBalanceReport.Fill(dtTemp)
                                    If .cb6Col.IsChecked Then
                                        daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                                        dsMainInitial.AccBalanceReport.Clear()

                                        'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                        daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter

                                        daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                        CombineTables(dtTemp, dsMainInitial.AccBalanceReport)
                                    End If

                                    ' First pass: only `@TotalID` and the parent code change, and
                                    ' `@ControlID` stays 0. So each fill adds that total account's
                                    ' child summaries to `dtTemp`, which is not cleared between
                                    ' accounts.
                                    For Each ParentAcc As dsAccounts.AccListRow In tempData.AccList
                                        If ParentAcc.ControlID = 0 Then
                                            daBalanceReport.SelectCommand.Parameters("@TotalID").Value = ParentAcc.TotalID
                                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ParentAcc.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim

                                            'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                            daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                            daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                            'ShowSale
                                            If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                            Else
                                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                            End If
                                            daBalanceReport.Fill(dtTemp)
                                            If .cb6Col.IsChecked Then
                                                daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = ParentAcc.TotalID
                                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ParentAcc.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim
                                                dsMainInitial.AccBalanceReport.Clear()

                                                'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                                daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                                daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter


                                                daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)

                                                CombineTables(dtTemp, dsMainInitial.AccBalanceReport)
                                            End If
                                        End If
                                    Next
                                    ' Second pass: total accounts get a heading copied from
                                    ' `dtTemp` with 2 in the tenth argument. Control-level
                                    ' accounts get one with 3, followed by their own child rows.
                                    For Each ParentAcc As dsAccounts.AccListRow In tempData.AccList
                                        If ParentAcc.ControlID = 0 Then
                                            Dim SelectedRows() As dsReports.AccBalanceReportRow = dtTemp.Select("AccID=" & ParentAcc.TotalID & " AND AccCode='" & ParentAcc.Code.Trim & "'")
                                            If SelectedRows.Length > 0 Then
                                                With SelectedRows(0)
                                                    With dsMain.AccBalanceReport.AddAccBalanceReportRow(.Debit, .Credit, .RemDebit, .RemCredit, .AccID, .Title, .Selected, .AccCode, .ReportCount, 2, .FirstDebit, .FirstCredit, 0, 0)
                                                        .SetForeColorNull()
                                                        .SetBackColorNull()
                                                    End With
                                                End With
                                            Else
                                                With dsMain.AccBalanceReport.AddAccBalanceReportRow(0, 0, 0, 0, ParentAcc.TotalID, ParentAcc.Title, False, ParentAcc.Code.Trim, 0, 2, 0, 0, 0, 0)
                                                    .SetForeColorNull()
                                                    .SetBackColorNull()
                                                End With
                                            End If
                                        ElseIf ParentAcc.ControlID > 0 AndAlso ParentAcc.DetailID1 = 0 Then
                                            daBalanceReport.SelectCommand.Parameters("@TotalID").Value = ParentAcc.TotalID
                                            daBalanceReport.SelectCommand.Parameters("@ControlID").Value = ParentAcc.ControlID
                                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ParentAcc.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim
                                            Dim SelectedRows() As dsReports.AccBalanceReportRow = dtTemp.Select("AccID=" & ParentAcc.ControlID & " AND AccCode='" & ParentAcc.Code.Trim & "'")
                                            If SelectedRows.Length > 0 Then
                                                With SelectedRows(0)
                                                    With dsMain.AccBalanceReport.AddAccBalanceReportRow(.Debit, .Credit, .RemDebit, .RemCredit, .AccID, .Title, .Selected, .AccCode, .ReportCount, 3, .FirstDebit, .FirstCredit, 0, 0)
                                                        .SetForeColorNull()
                                                        .SetBackColorNull()
                                                    End With
                                                End With
                                            Else
                                                With dsMain.AccBalanceReport.AddAccBalanceReportRow(0, 0, 0, 0, ParentAcc.ControlID, ParentAcc.Title, False, ParentAcc.Code.Trim, 0, 3, 0, 0, 0, 0)
                                                    .SetForeColorNull()
                                                    .SetBackColorNull()
                                                End With
                                            End If

                                            'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                            daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                            daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                            'ShowSale
                                            If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                            Else
                                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                            End If
                                            ' Each control account's children are added right
                                            ' after its heading. In six-column mode the opening
                                            ' rows are then combined into the accumulated table.
                                            daBalanceReport.Fill(dsMain.AccBalanceReport)
                                            If .cb6Col.IsChecked Then
                                                daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = ParentAcc.TotalID
                                                daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = ParentAcc.ControlID

                                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ParentAcc.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim
                                                dsMainInitial.AccBalanceReport.Clear()


                                                'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                                daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                                daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter


                                                daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                                CombineTables(dsMain.AccBalanceReport, dsMainInitial.AccBalanceReport)
                                            End If
                                        End If
                                    Next
                                Case AccTypes.BookType.Detail2
                                    ' Detail2 has no summary query. Each account with `DetailID1`
                                    ' above 0 and `DetailID2` of 0 gets a heading whose totals are
                                    ' worked out from its own child rows.
                                    For Each ParentAcc As dsAccounts.AccListRow In tempData.AccList
                                        If ParentAcc.DetailID1 > 0 AndAlso ParentAcc.DetailID2 = 0 Then
                                            daBalanceReport.SelectCommand.Parameters("@TotalID").Value = ParentAcc.TotalID
                                            daBalanceReport.SelectCommand.Parameters("@ControlID").Value = ParentAcc.ControlID
                                            daBalanceReport.SelectCommand.Parameters("@DetailID").Value = ParentAcc.DetailID1
                                            daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ParentAcc.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim
                                            ' `dtTemp` is cleared so it holds only this account's
                                            ' children when they are summed below.
                                            dtTemp.Clear()
                                            ' The heading is added before the query, with zero
                                            ' amounts, AccID 0 and 4 in the tenth argument. The
                                            ' sums below are then written into it.
                                            Dim Row1 As dsReports.AccBalanceReportRow = dsMain.AccBalanceReport.AddAccBalanceReportRow(0, 0, 0, 0, 0, ParentAcc.Title, False, ParentAcc.Code.Trim, 0, 4, 0, 0, 0, 0)
                                            Row1.SetForeColorNull()
                                            Row1.SetBackColorNull()

                                            'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                            daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                            daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter

                                            'ShowSale
                                            If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                            Else
                                                daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                            End If

                                            daBalanceReport.Fill(dtTemp)
                                            ' When the account has no child rows, the heading
                                            ' keeps its zeros and no rows are added beneath it.
                                            If dtTemp.Count <> 0 Then
                                                If .cb6Col.IsChecked Then
                                                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = ParentAcc.TotalID
                                                    daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = ParentAcc.ControlID
                                                    daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = ParentAcc.DetailID1
                                                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ParentAcc.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim
                                                    dsMainInitial.AccBalanceReport.Clear()

                                                    'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter


                                                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                                    CombineTables(dtTemp, dsMainInitial.AccBalanceReport)
                                                End If
                                                ' `DoEvents` lets the window keep handling messages
                                                ' while a long list of children is summed into the
                                                ' heading.
                                                For Each CurrentRow As dsReports.AccBalanceReportRow In dtTemp
                                                    System.Windows.Forms.Application.DoEvents()
                                                    With Row1
                                                        .Credit += CurrentRow.Credit
                                                        .Debit += CurrentRow.Debit
                                                    End With
                                                Next
                                                ' The remainder goes to the larger side. For
                                                ' example, Debit 700 and Credit 900 give RemCredit
                                                ' 200 and RemDebit 0. When the two are equal, the
                                                ' Else branch sets both remainders to 0.
                                                If Row1.Credit > Row1.Debit Then
                                                    Row1.RemDebit = 0
                                                    Row1.RemCredit = Row1.Credit - Row1.Debit
                                                Else
                                                    Row1.RemDebit = Row1.Debit - Row1.Credit
                                                    Row1.RemCredit = 0
                                                End If

                                                'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                                daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                                daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter
                                                'ShowSale
                                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then
                                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = BalancePanel.SellFactorSellBuyType()
                                                Else
                                                    daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                                End If

                                                ' The same child query runs again, this time adding
                                                ' the rows to the report table beneath the heading.
                                                daBalanceReport.Fill(dsMain.AccBalanceReport)
                                                If .cb6Col.IsChecked Then
                                                    dsMainInitial.AccBalanceReport.Clear()


                                                    'ProjectID & CostCenter & ProjectFilter & CostCenterFilter
                                                    daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = CostCenterFilter
                                                    daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = ProjectFilter


                                                    daBalanceReportInitial.Fill(dsMainInitial.AccBalanceReport)
                                                    CombineTables(dsMain.AccBalanceReport, dsMainInitial.AccBalanceReport)
                                                End If
                                            End If
                                        End If
                                    Next
                            End Select
                        End If
                        ' Sorting by code keeps each heading next to its children, since codes of
                        ' children begin with the parent's code.
                        dsMain.AccBalanceReport.DefaultView.Sort = "AccCode"
                        If Not .cbShowAll.IsChecked Then
                            ' When Show All is off, rows with no movement and no opening amounts
                            ' are removed. This runs after each database over the whole
                            ' accumulated table.
                            For Each Row As dsReports.AccBalanceReportRow In dsMain.AccBalanceReport.Select("Credit=0 AND Debit=0 AND FirstCredit=0 AND FirstDebit=0")
                                dsMain.AccBalanceReport.Rows.Remove(Row)
                            Next
                        End If
                        ' For each account whose `RemSumCredit` is null, every report row whose
                        ' code starts with that account's code is removed. For code "11", rows
                        ' "11", "1101" and "110105" would all go.
                        Dim QuickRemoveAccounts() As dsAccounts.AccListRow = tempData.AccList.Select("RemSumCredit is Null")
                        If QuickRemoveAccounts.Length > 0 Then
                            For Each A As dsAccounts.AccListRow In QuickRemoveAccounts
                                Application.DoEvents()
                                For Each RemoveRow As dsReports.AccBalanceReportRow In dsMain.AccBalanceReport.Select($"AccCode Like '{A.Code}%'")
                                    dsMain.AccBalanceReport.Rows.Remove(RemoveRow)
                                Next
                            Next
                        End If
                    Catch ex As Exception
                        ' The exception is shown and the loop continues with the next checked
                        ' database. Rows added before the failure stay in the table.
                        azExceptionShow.Show(ex, "", "")
                    End Try
                End If
            Next
            ' Sorting again after all databases places rows with the same code next to each other,
            ' which the merge below depends on.
            dsMain.AccBalanceReport.DefaultView.Sort = "AccCode"
            Dim LastIndex As Integer = dsMain.AccBalanceReport.DefaultView.Count - 1
            Dim I As Integer = 0
            ' Merges rows that share the same trimmed AccCode. After the sort above, such rows sit
            ' next to each other. Credit, Debit, FirstCredit and FirstDebit are added together, and
            ' the remainder is netted from them. Example: two "1101" rows with Debit 300 and 200
            ' and Credit 100 and 50 become one row with Debit 500, Credit 150, RemDebit 350 and
            ' RemCredit 0.
            While I < LastIndex
                Dim Row1 As dsReports.AccBalanceReportRow = dsMain.AccBalanceReport.DefaultView.Item(I).Row
                Dim Row2 As dsReports.AccBalanceReportRow = dsMain.AccBalanceReport.DefaultView.Item(I + 1).Row
                If Row1.AccCode.Trim = Row2.AccCode.Trim Then
                    With Row1
                        .Credit += Row2.Credit
                        .Debit += Row2.Debit
                        .FirstCredit += Row2.FirstCredit
                        .FirstDebit += Row2.FirstDebit
                        If .Credit + .FirstCredit > .Debit + .FirstDebit Then
                            .RemCredit = .Credit + .FirstCredit - .Debit - .FirstDebit
                            .RemDebit = 0
                        Else
                            .RemDebit = .Debit + .FirstDebit - .Credit - .FirstCredit
                            .RemCredit = 0
                        End If
                        dsMain.AccBalanceReport.RemoveAccBalanceReportRow(Row2)
                    End With
                    LastIndex -= 1
                    I -= 1
                End If
                I += 1
            End While
            ' With the standard balance setting on, every row with a Level above 1 is removed
            ' after the merge. Only rows at level 1 and below remain.
            If SharedData.AppConfig.Global.StandardBalancReport Then
                Dim SelectedRows() As dsReports.AccBalanceReportRow = dsMain.AccBalanceReport.Select("Level > 1")
                If Not SelectedRows Is Nothing Then
                    For Each R As dsReports.AccBalanceReportRow In SelectedRows
                        dsMain.AccBalanceReport.RemoveAccBalanceReportRow(R)
                    Next
                End If
            End If
            ' `EndLoadData` turns constraints and notifications back on once all databases and
            ' merges are done. The grid then moves to its last row.
            dsMain.AccBalanceReport.EndLoadData()
            grdMainNoAutoSize.MoveLast()
        End With
    End Sub

End Class
