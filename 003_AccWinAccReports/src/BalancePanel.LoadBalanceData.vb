' Builds the rows of a balance report into dt by querying every database whose checkbox in pnlList
' is checked, and returns the account level the rows were built for. Cost-center and project
' filter strings are worked out once from the form. For each database, the account list is then
' loaded and the two data adapters are pointed at that connection. Parameters are set on the
' adapters before each Fill, and any value left on an adapter carries into later fills until it is
' overwritten. When cb6Col is checked, opening figures are read into dtInitial and merged through
' CombineTables. After all databases are read, rows that share an account code are folded into one
' and their remainders recomputed.
Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports AccTools.Tools
Imports AccWinData
Imports AccWinData.dsAccounts
Imports AccWinData.dsReports
Imports FenletorLib
Imports FenletorTools
Imports Telerik.WinControls.UI

Partial Public Class BalancePanel
    Inherits AccWin.AccTools.BaseFormRad

#Region "ReadData"

    ''' <summary>
    ''' The result is 1 unless the per-level path runs: Control leaves it at 1, Detail1 sets 3 and
    ''' Detail2 sets 4. With no checked database, with a picked account, or with the Total type, the
    ''' result is 1. dt gains rows from every checked database. dtInitial is cleared before each
    ''' opening-figures fill, so on return it holds only the last such slice.
    ''' </summary>
    Private Function LoadBalanceData(ByRef dt As dsReports.AccBalanceReportDataTable, ByRef dtInitial As dsReports.AccBalanceReportDataTable) As Integer
        ' One dataset is reused across databases, and LoadAccList fills its AccList for each
        ' connection. The per-level loops below walk this table rather than its DefaultView, so
        ' the Code filter applied for a picked account does not narrow them.
        Dim dsoAccounts As New dsAccounts
        Dim Sql As SqlConnection
        ' Stays 1 for the Total type, for a picked account and for the Control level. Only the
        ' Detail1 and Detail2 branches raise it, and its final value is what the method returns.
        Dim Level As Integer = 1
        ' These defaults let every cost center and project through. They are kept when the
        ' matching ShowCostCenter or ShowProject option is off, or when no range start is picked.
        Dim _CostCenterFilter As String = "CostCenter > -1"
        Dim _ProjectFilter As String = "Project > -1"

        ' The radio choice wins over the range pickers: rbCostCenterDar keeps only a positive cost
        ' center and rbCostCenterNaDar only 0. Otherwise a From pick alone gives an equality test
        ' on its ID, and From plus To gives an IN list built by FindCostCenterIDs from the two
        ' codes. A To pick without From is ignored and the default stays.
        If SharedData.AppConfig.DefDocument.ShowCostCenter Then
            If rbCostCenterDar.IsChecked Then
                _CostCenterFilter = "CostCenter > 0"
            ElseIf rbCostCenterNaDar.IsChecked Then
                _CostCenterFilter = "CostCenter = 0"
            Else
                If acCostCenterFrom.SelectedRow IsNot Nothing Then
                    If acCostCenterTo.SelectedRow Is Nothing Then
                        _CostCenterFilter = "CostCenter = " & acCostCenterFrom.SelectedRow("ID")
                    Else
                        _CostCenterFilter = "CostCenter in (" & SharedData.FindCostCenterIDs(CStr(acCostCenterFrom.SelectedRow("Code")), CStr(acCostCenterTo.SelectedRow("Code"))) & ")"
                    End If
                End If
            End If
        End If

        ' Same rules as the cost-center block, producing the @ProjectFilter text. For example, a
        ' From row with ID 7 and no To row gives "Project = 7".
        If SharedData.AppConfig.DefDocument.ShowProject Then
            If rbProjectDar.IsChecked Then
                _ProjectFilter = "Project > 0"
            ElseIf rbProjectNaDar.IsChecked Then
                _ProjectFilter = "Project = 0"
            Else
                If acProjectFrom.SelectedRow IsNot Nothing Then
                    If acProjectTo.SelectedRow Is Nothing Then
                        _ProjectFilter = "Project = " & acProjectFrom.SelectedRow("ID")
                    Else
                        _ProjectFilter = "Project in (" & SharedData.FindProjectIDs(CStr(acProjectFrom.SelectedRow("Code")), CStr(acProjectTo.SelectedRow("Code"))) & ")"
                    End If
                End If
            End If
        End If

        ' Suspends notifications, index upkeep and constraint checks on dt until EndLoadData,
        ' across all databases and the merge pass.
        dt.BeginLoadData()

        ' The loop casts every control in pnlList to CheckBox itself, outside the Try, so the
        ' panel is expected to hold only checkboxes. Each checkbox's Tag selects the connection
        ' for its database.
        For Each cb As System.Windows.Forms.CheckBox In pnlList.Controls
            If cb.Checked Then
                ' A failure while reading one database is shown by the Catch below, and the loop
                ' moves on to the next checkbox. Rows already added to dt are kept.
                Try

                    Sql = PublicValues.GetConnection(cb.Tag)

                    Accounts.LoadAccList(dsoAccounts, Sql, False, False)

                    Dim AccDetail As AccWinData.dsAccounts.AccListRow

                    ' With no account picked, AccDetail stays Nothing and only the Total type
                    ' takes the single-fill path; every other type goes to the per-level branch.
                    If acAccount.SelectedRow Is Nothing Then
                        AccDetail = Nothing
                    Else
                        ' Looks up the picked account by Code in this database's list. If it is
                        ' absent, a message box naming the database (cb.Text) is shown and
                        ' Continue For skips that database with nothing filled.
                        dsoAccounts.AccList.DefaultView.RowFilter = "Code='" & acAccount.SelectedRow("Code") & "'"
                        If dsoAccounts.AccList.DefaultView.Count > 0 Then

                            AccDetail = DirectCast(dsoAccounts.AccList.DefaultView(0).Row, dsAccounts.AccListRow)
                        Else
                            AzMsgBox.Show("اطلاعات " & cb.Text & vbCrLf & vbCrLf & "حساب با كد داده شده یافت نشد. چشم پوشی گردید.", "خطا در تولید گزارش")
                            Continue For
                        End If
                    End If

                    ' Both adapters are rebound to this database's connection before any Fill.
                    Me.daBalanceReport.SelectCommand.Connection = Sql
                    Me.daBalanceReportInitial.SelectCommand.Connection = Sql

                    ' The hierarchy parameters are reset for each database, so IDs and parent
                    ' codes set while reading the previous database do not carry into this one's
                    ' queries.
                    Me.daBalanceReport.SelectCommand.Parameters("@TotalID").Value = 0
                    Me.daBalanceReport.SelectCommand.Parameters("@ControlID").Value = 0
                    Me.daBalanceReport.SelectCommand.Parameters("@DetailID").Value = 0
                    Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""

                    daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = 0
                    daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = 0
                    daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = 0
                    daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""

                    ' Single-fill path, taken for the Total type or for any type with a picked
                    ' account. Each case sets as many IDs as its level needs: Control passes
                    ' TotalID, Detail1 adds ControlID, and Detail2 adds DetailID taken from the
                    ' account's DetailID1. Every case except Total uses the account's Code as
                    ' @ParentCode.
                    If Me.type = AccTypes.BookType.Total OrElse AccDetail IsNot Nothing Then


                        'پيش فرض
                        Select Case Me.type
                            Case AccTypes.BookType.Total
                                Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""
                            Case AccTypes.BookType.Control

                                Me.daBalanceReport.SelectCommand.Parameters("@TotalID").Value = AccDetail.Item("TotalID")
                                Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = AccDetail.Item("Code")
                                daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = AccDetail.Item("TotalID")
                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = AccDetail.Item("Code")
                            Case AccTypes.BookType.Detail1
                                Me.daBalanceReport.SelectCommand.Parameters("@TotalID").Value = AccDetail.Item("TotalID")
                                Me.daBalanceReport.SelectCommand.Parameters("@ControlID").Value = AccDetail.Item("ControlID")

                                Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = AccDetail.Item("Code")
                                daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = AccDetail.Item("TotalID")
                                daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = AccDetail.Item("ControlID")

                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = AccDetail.Item("Code")
                            Case AccTypes.BookType.Detail2
                                Me.daBalanceReport.SelectCommand.Parameters("@TotalID").Value = AccDetail.Item("TotalID")
                                Me.daBalanceReport.SelectCommand.Parameters("@ControlID").Value = AccDetail.Item("ControlID")
                                Me.daBalanceReport.SelectCommand.Parameters("@DetailID").Value = AccDetail.Item("DetailID1")
                                Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = AccDetail.Item("Code")
                                daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = AccDetail.Item("TotalID")
                                daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = AccDetail.Item("ControlID")
                                daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = AccDetail.Item("DetailID1")
                                daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = AccDetail.Item("Code")
                        End Select
                        Me.daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                        Me.daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter

                        ' @SellFactorSellBuyType is set only on daBalanceReport; the
                        ' opening-figures adapter never receives it here. The test compares
                        ' against CheckState.Checked, so Indeterminate counts as off.
                        If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then

                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                        Else
                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                        End If

                        ' Fill appends to dt, so rows from each checked database accumulate. Rows
                        ' sharing an AccCode are folded together in the final pass.
                        Me.daBalanceReport.Fill(dt)

                        ' dtInitial is cleared before each opening-figures fill, so CombineTables
                        ' sees only the slice just queried.
                        If cb6Col.IsChecked Then
                            dtInitial.Clear()

                            Me.daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter

                            Me.daBalanceReportInitial.Fill(dtInitial)

                            CombineTables(dt, dtInitial)
                        End If
                    Else


                        'فقط آمار يكي از سطوح
                        Dim ReportCnt As Short = 0
                        Dim dtTmp As New dsReports.AccBalanceReportDataTable 'بايد مشخص شود که نتيجه براي سطح انتخاب شده است يا براي يک سطح بالاتر از آن
                        Dim dtTmp2 As New dsReports.AccBalanceReportDataTable 'بايد مشخص شود که نتيجه براي سطح انتخاب شده است يا براي يک سطح بالاتر از آن
                        ' Per-level path, taken when no account is picked. ReportCnt numbers the
                        ' groups of rows and rises once per parent account handled. After each
                        ' fill, rows in dt and dtInitial whose ReportCount is still 0 or less are
                        ' stamped with the current group number and Level. Rows already stamped
                        ' keep their group; their Level is only raised when it is below the
                        ' current one and Common.IsAccountLeaf accepts their code.
                        Select Case Me.type
                            Case AccTypes.BookType.Control
                                ' Control first reads the top level into dtTmp, with an empty
                                ' ParentCode and TotalID 0 from the reset. dtTmp serves only as a
                                ' lookup for the header rows below and never enters dt directly.
                                dtTmp.Clear()

                                Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""


                                Me.daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                Me.daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter

                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then

                                    Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                Else
                                    Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                End If
                                Me.daBalanceReport.Fill(dtTmp)

                                ' Opening figures for the same top-level read are merged into
                                ' dtTmp, so header rows copied from it also carry FirstDebit and
                                ' FirstCredit.
                                If cb6Col.IsChecked Then

                                    dtInitial.Clear()
                                    Me.daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""

                                    Me.daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                    Me.daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter

                                    Me.daBalanceReportInitial.Fill(dtInitial)

                                    CombineTables(dtTmp, dtInitial)
                                End If

                                ' Accounts with ControlID 0 act as parents here. Each one opens a
                                ' new group and a fill of its children.
                                For Each drHesabKol As dsAccounts.AccListRow In dsoAccounts.AccList
                                    If drHesabKol.ControlID = 0 Then
                                        ReportCnt += 1
                                        Me.daBalanceReport.SelectCommand.Parameters("@TotalID").Value = drHesabKol.TotalID
                                        ' U+202A and U+202B are the Unicode left-to-right and
                                        ' right-to-left embedding marks. They are stripped, along
                                        ' with surrounding spaces, so the parameter carries the
                                        ' bare code.
                                        Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = drHesabKol.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim

                                        ' Header rows are added only when StandardBalancReport is
                                        ' off. A header copies the amounts of the matching dtTmp
                                        ' row, or zeros when nothing matches. It is created with
                                        ' ReportCnt already set, so the stamping loops leave its
                                        ' group alone. Unlike the parameter, the lookup key only
                                        ' trims spaces and keeps any embedding marks.
                                        If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                            Dim drTmp As dsReports.AccBalanceReportRow() = DirectCast(dtTmp.Select("AccID=" & drHesabKol.TotalID & " AND AccCode='" & drHesabKol.Code.Trim() & "'"), dsReports.AccBalanceReportRow())

                                            If drTmp.Length > 0 Then
                                                Dim drTmp0 = drTmp(0)
                                                With dt.AddAccBalanceReportRow(drTmp0.Debit, drTmp0.Credit, drTmp0.RemDebit, drTmp0.RemCredit, drTmp0.AccID, drTmp0.Title, drTmp0.Selected, drTmp0.AccCode, ReportCnt, 2, drTmp0.FirstDebit, drTmp0.FirstCredit, 0, 0)
                                                    .SetForeColorNull()
                                                    .SetBackColorNull()
                                                End With

                                                drTmp0 = Nothing
                                            Else
                                                With dt.AddAccBalanceReportRow(0, 0, 0, 0, drHesabKol.TotalID, drHesabKol.Title, False, drHesabKol.Code, ReportCnt, 2, 0, 0, 0, 0)
                                                    .SetForeColorNull()
                                                    .SetBackColorNull()
                                                End With
                                            End If
                                        End If

                                        Me.daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                        Me.daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                        If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then

                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                        Else
                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                        End If

                                        ' The rows this fill appends are the ones the stamping
                                        ' loop below is meant to catch: any whose ReportCount is 0
                                        ' or less joins the current group.
                                        Me.daBalanceReport.Fill(dt)

                                        ' Here the opening figures merge into dt, not dtTmp.
                                        ' Before that, dtInitial is cleared and the Initial
                                        ' adapter's TotalID and ParentCode are set to follow the
                                        ' current parent.
                                        If cb6Col.IsChecked Then

                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = drHesabKol.TotalID
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = drHesabKol.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim

                                            dtInitial.Clear()

                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter

                                            Me.daBalanceReportInitial.Fill(dtInitial)

                                            CombineTables(dt, dtInitial)
                                        End If

                                        ' Sweeps the whole of dt after each parent. For example,
                                        ' once parent 3 has been read, its new children with
                                        ' ReportCount 0 become group 3 at Level 1, while rows of
                                        ' groups 1 and 2 are passed over.
                                        For Each dr As dsReports.AccBalanceReportRow In dt
                                            If dr.ReportCount <= 0 Then
                                                dr.ReportCount = ReportCnt
                                                dr.Level = Level

                                            ElseIf dr.Level < Level AndAlso Common.IsAccountLeaf(dr.AccCode) Then
                                                dr.Level = Level
                                            End If
                                        Next

                                        ' The same stamping is applied to dtInitial, which at this
                                        ' point holds only the latest opening-figures slice.
                                        For Each dr As dsReports.AccBalanceReportRow In dtInitial
                                            If dr.ReportCount <= 0 Then
                                                dr.ReportCount = ReportCnt
                                                dr.Level = Level

                                            ElseIf dr.Level < Level AndAlso Common.IsAccountLeaf(dr.AccCode) Then
                                                dr.Level = Level
                                            End If
                                        Next
                                    End If
                                Next

                            ' Detail1 works in two passes. The first reads the top level and then,
                            ' for every account with ControlID 0, that account's children. All of
                            ' these go into dtTmp, which is not cleared between parents, so dtTmp
                            ' ends up holding every row the header lookups need.
                            Case AccTypes.BookType.Detail1
                                dtTmp.Clear()

                                Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = ""
                                Me.daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                Me.daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then

                                    Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                Else
                                    Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                End If
                                Me.daBalanceReport.Fill(dtTmp)

                                If cb6Col.IsChecked Then
                                    Me.daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = ""

                                    dtInitial.Clear()
                                    Me.daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                    Me.daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                    Me.daBalanceReportInitial.Fill(dtInitial)

                                    ' Opening figures of the top-level read are merged into dtTmp
                                    ' as well.
                                    CombineTables(dtTmp, dtInitial)
                                End If

                                For Each drHesabMoein As dsAccounts.AccListRow In dsoAccounts.AccList
                                    If drHesabMoein.ControlID = 0 Then

                                        Me.daBalanceReport.SelectCommand.Parameters("@TotalID").Value = drHesabMoein.TotalID
                                        Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = drHesabMoein.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim

                                        Me.daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                        Me.daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                        If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then

                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                        Else
                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                        End If

                                        Me.daBalanceReport.Fill(dtTmp)

                                        If cb6Col.IsChecked Then
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = drHesabMoein.TotalID
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = drHesabMoein.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim

                                            dtInitial.Clear()
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                            Me.daBalanceReportInitial.Fill(dtInitial)

                                            ' Each parent's opening figures are merged into dtTmp,
                                            ' which is the only target in this first pass; dt is
                                            ' left untouched until the second pass.
                                            CombineTables(dtTmp, dtInitial)
                                        End If
                                    End If
                                Next

                                ' Level 3 is used for stamping in the second pass and is also the
                                ' result. Header rows below pass Level - 2, which is 1, in the
                                ' spot where the Control branch passes 2.
                                Level = 3

                                ' The second pass walks the shared account list sorted by Code,
                                ' not the per-database dsoAccounts. Setting Sort and clearing
                                ' RowFilter changes that shared view for any other code that reads
                                ' it.
                                SharedData.dsoAccounts.AccList.DefaultView.Sort = "Code"
                                SharedData.dsoAccounts.AccList.DefaultView.RowFilter = ""

                                For Each drvHesab As DataRowView In SharedData.dsoAccounts.AccList.DefaultView
                                    Dim drHesab As dsAccounts.AccListRow = DirectCast(drvHesab.Row, dsAccounts.AccListRow)
                                    ' Accounts with ControlID 0 only get a header row (when
                                    ' StandardBalancReport is off) and the stamping sweep; no fill
                                    ' runs for them here. Rows read into dtTmp by the first pass
                                    ' reach dt only as copies made by these header lookups.
                                    If drHesab.ControlID = 0 Then
                                        ReportCnt += 1
                                        If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                            ' The match is on AccID equal to the account's TotalID
                                            ' and on the untrimmed Code, whereas the ControlID
                                            ' lookup below trims the code.
                                            Dim drTmp As dsReports.AccBalanceReportRow() = DirectCast(dtTmp.Select("AccID=" & drHesab.TotalID & " AND AccCode='" & drHesab.Code & "'"), dsReports.AccBalanceReportRow())

                                            If drTmp.Length > 0 Then
                                                Dim drTmp0 = drTmp(0)
                                                With dt.AddAccBalanceReportRow(drTmp0.Debit, drTmp0.Credit, drTmp0.RemDebit, drTmp0.RemCredit, drTmp0.AccID, drTmp0.Title, drTmp0.Selected, drTmp0.AccCode, ReportCnt, (Level - 2), drTmp0.FirstDebit, drTmp0.FirstCredit, 0, 0)
                                                    .SetForeColorNull()
                                                    .SetBackColorNull()
                                                End With

                                                drTmp0 = Nothing
                                            Else
                                                With dt.AddAccBalanceReportRow(0, 0, 0, 0, drHesab.TotalID, drHesab.Title, False, drHesab.Code, ReportCnt, (Level - 2), 0, 0, 0, 0)
                                                    .SetForeColorNull()
                                                    .SetBackColorNull()
                                                End With
                                            End If
                                        End If

                                        For Each dr As dsReports.AccBalanceReportRow In dt
                                            If dr.ReportCount <= 0 Then
                                                dr.ReportCount = ReportCnt
                                                dr.Level = Level

                                            ElseIf dr.Level < Level AndAlso Common.IsAccountLeaf(dr.AccCode) Then
                                                dr.Level = Level
                                            End If
                                        Next

                                        For Each dr As dsReports.AccBalanceReportRow In dtInitial
                                            If dr.ReportCount <= 0 Then
                                                dr.ReportCount = ReportCnt
                                                dr.Level = Level

                                            ElseIf dr.Level < Level AndAlso Common.IsAccountLeaf(dr.AccCode) Then
                                                dr.Level = Level
                                            End If
                                        Next

                                    ElseIf drHesab.ControlID > 0 AndAlso drHesab.DetailID1 = 0 Then
                                        ' Accounts with ControlID above 0 and DetailID1 equal to 0
                                        ' open their own group. TotalID and ControlID go to the
                                        ' query, and once the header is added their children are
                                        ' filled into dt. @DetailID stays at the per-database
                                        ' reset of 0.
                                        ReportCnt += 1
                                        Me.daBalanceReport.SelectCommand.Parameters("@TotalID").Value = drHesab.TotalID
                                        Me.daBalanceReport.SelectCommand.Parameters("@ControlID").Value = drHesab.ControlID
                                        Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = drHesab.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim

                                        If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                            ' The header matches a dtTmp row by ControlID rather
                                            ' than TotalID. When nothing matches, a zero row
                                            ' carrying ControlID as its AccID is added instead.
                                            Dim drTmp As dsReports.AccBalanceReportRow() = DirectCast(dtTmp.Select("AccID=" & drHesab.ControlID & " AND AccCode='" & drHesab.Code.Trim() & "'"), dsReports.AccBalanceReportRow())

                                            If drTmp.Length > 0 Then
                                                Dim drTmp0 = drTmp(0)
                                                With dt.AddAccBalanceReportRow(drTmp0.Debit, drTmp0.Credit, drTmp0.RemDebit, drTmp0.RemCredit, drTmp0.AccID, drTmp0.Title, drTmp0.Selected, drTmp0.AccCode, ReportCnt, 3, drTmp0.FirstDebit, drTmp0.FirstCredit, 0, 0)
                                                    .SetForeColorNull()
                                                    .SetBackColorNull()
                                                End With

                                                drTmp0 = Nothing
                                            Else
                                                With dt.AddAccBalanceReportRow(0, 0, 0, 0, drHesab.ControlID, drHesab.Title, False, drHesab.Code, ReportCnt, 3, 0, 0, 0, 0)
                                                    .SetForeColorNull()
                                                    .SetBackColorNull()
                                                End With
                                            End If
                                        End If

                                        Me.daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                        Me.daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                        If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then

                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                        Else
                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                        End If

                                        ' This control account's children are appended to dt. When
                                        ' cb6Col is checked, opening figures for the same parent
                                        ' are then merged into dt.
                                        Me.daBalanceReport.Fill(dt)

                                        If cb6Col.IsChecked Then
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = drHesab.TotalID
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = drHesab.ControlID
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = drHesab.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim

                                            dtInitial.Clear()
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                            Me.daBalanceReportInitial.Fill(dtInitial)

                                            CombineTables(dt, dtInitial)
                                        End If

                                        ' Same sweep as in the Control branch, but at Level 3.
                                        ' Unclaimed rows join the current group. A row of an
                                        ' earlier group sitting at Level 1 whose code
                                        ' IsAccountLeaf accepts is moved to Level 3.
                                        For Each dr As dsReports.AccBalanceReportRow In dt
                                            If dr.ReportCount <= 0 Then
                                                dr.ReportCount = ReportCnt
                                                dr.Level = Level

                                            ElseIf dr.Level < Level AndAlso Common.IsAccountLeaf(dr.AccCode) Then
                                                dr.Level = Level
                                            End If
                                        Next

                                        For Each dr As dsReports.AccBalanceReportRow In dtInitial
                                            If dr.ReportCount <= 0 Then
                                                dr.ReportCount = ReportCnt
                                                dr.Level = Level
                                            ElseIf dr.Level < Level AndAlso Common.IsAccountLeaf(dr.AccCode) Then
                                                dr.Level = Level
                                            End If
                                        Next
                                    End If
                                Next
                            ' In Detail2, every account with DetailID1 above 0 and DetailID2 equal
                            ' to 0 becomes a parent. It is queried with its TotalID, ControlID and
                            ' DetailID1, and Level 4 is used for stamping and as the result.
                            Case AccTypes.BookType.Detail2
                                Level = 4

                                For Each drHesab As dsAccounts.AccListRow In dsoAccounts.AccList
                                    If drHesab.DetailID1 > 0 AndAlso drHesab.DetailID2 = 0 Then
                                        ReportCnt += 1

                                        Me.daBalanceReport.SelectCommand.Parameters("@TotalID").Value = drHesab.TotalID
                                        Me.daBalanceReport.SelectCommand.Parameters("@ControlID").Value = drHesab.ControlID
                                        Me.daBalanceReport.SelectCommand.Parameters("@DetailID").Value = drHesab.DetailID1
                                        Me.daBalanceReport.SelectCommand.Parameters("@ParentCode").Value = drHesab.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim

                                        ' dtTmp is cleared for each parent here, so the totals
                                        ' summed into DetRow below belong to this parent alone.
                                        dtTmp.Clear()
                                        Dim DetRow As dsReports.AccBalanceReportRow = Nothing
                                        If Not SharedData.AppConfig.Global.StandardBalancReport Then
                                            ' This header is created with AccID 0 and ReportCount
                                            ' 0, so unlike the other branches it is the stamping
                                            ' loop that puts it into the current group. Its
                                            ' amounts are filled in after dtTmp is read.
                                            DetRow = dt.AddAccBalanceReportRow(0, 0, 0, 0, 0, drHesab.Title, False, drHesab.Code, 0, 4, 0, 0, 0, 0)
                                            DetRow.SetForeColorNull()
                                            DetRow.SetBackColorNull()
                                        End If


                                        Me.daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                        Me.daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                        If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then

                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                        Else
                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                        End If

                                        Me.daBalanceReport.Fill(dtTmp)

                                        If cb6Col.IsChecked Then
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@TotalID").Value = drHesab.TotalID
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ControlID").Value = drHesab.ControlID
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@DetailID").Value = drHesab.DetailID1
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ParentCode").Value = drHesab.Code.Replace(ChrW(&H202A), "").Replace(ChrW(&H202B), "").Trim
                                            dtInitial.Clear()
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                            Me.daBalanceReportInitial.Fill(dtInitial)

                                            ' Opening figures are merged into dtTmp before the
                                            ' totals are summed, but the sum below takes only
                                            ' Credit and Debit.
                                            CombineTables(dtTmp, dtInitial)
                                        End If

                                        ' With no rows for this parent, the header is dropped and
                                        ' Continue For moves to the next account, skipping the
                                        ' second fill. ReportCnt has already been raised at that
                                        ' point, so group numbers can have gaps.
                                        If DetRow IsNot Nothing Then
                                            If dtTmp.Count <= 0 Then
                                                dt.RemoveAccBalanceReportRow(DetRow)
                                                Continue For
                                            Else
                                                ' Adds the Credit and Debit of every dtTmp row onto
                                                ' the zeros the header was created with.
                                                For Each dr As dsReports.AccBalanceReportRow In dtTmp
                                                    With DetRow
                                                        .Credit += dr.Credit
                                                        .Debit += dr.Debit
                                                    End With
                                                Next

                                                ' The remainder sits on one side and leaves opening
                                                ' figures out. For example, Credit 500 and Debit 300
                                                ' give RemCredit 200 and RemDebit 0. Equal totals
                                                ' take the Else branch and give 0 on both sides.
                                                If DetRow.Credit > DetRow.Debit Then
                                                    DetRow.RemDebit = 0
                                                    DetRow.RemCredit = DetRow.Credit - DetRow.Debit
                                                Else
                                                    DetRow.RemDebit = DetRow.Debit - DetRow.Credit
                                                    DetRow.RemCredit = 0
                                                End If
                                            End If
                                        End If

                                        Me.daBalanceReport.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                        Me.daBalanceReport.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter
                                        If My.MySettings.Default.cbLengerShowSellFactor = CheckState.Checked Then

                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = SellFactorSellBuyType()
                                        Else
                                            Me.daBalanceReport.SelectCommand.Parameters("@SellFactorSellBuyType").Value = ""
                                        End If

                                        ' The same query runs again, this time appending the
                                        ' parent's rows to dt. The header stays a separate row
                                        ' holding the summed totals.
                                        Me.daBalanceReport.Fill(dt)

                                        ' dtInitial is refilled using the Initial adapter's
                                        ' parameters as last set for this parent, then merged into
                                        ' dt.
                                        If cb6Col.IsChecked Then
                                            dtInitial.Clear()

                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@CostCenterFilter").Value = _CostCenterFilter
                                            Me.daBalanceReportInitial.SelectCommand.Parameters("@ProjectFilter").Value = _ProjectFilter

                                            Me.daBalanceReportInitial.Fill(dtInitial)

                                            CombineTables(dt, dtInitial)
                                        End If

                                        ' Stamps unclaimed rows with the current group and Level
                                        ' 4, including the header that was created with
                                        ' ReportCount 0. This branch has no leaf check, so rows
                                        ' from earlier groups keep their Level.
                                        For Each dr As dsReports.AccBalanceReportRow In dt
                                            If dr.ReportCount <= 0 Then
                                                dr.ReportCount = ReportCnt
                                                dr.Level = Level
                                            End If
                                        Next

                                        For Each dr As dsReports.AccBalanceReportRow In dtInitial
                                            If dr.ReportCount <= 0 Then
                                                dr.ReportCount = ReportCnt
                                                dr.Level = Level
                                            End If
                                        Next
                                    End If
                                Next


                        End Select
                    End If

                    ' Sorts the view for each database. The rows removed below are chosen with
                    ' Select on the table, not through this view.
                    dt.DefaultView.Sort = "AccCode"

                    'حذف آنچه آنچه صفر است و قابل نمايش نميباشد
                    If Not cbShowAll.IsChecked Then
                        ' Unless cbShowAll is checked, rows with no movement and no opening
                        ' figures are removed; a row with any of the four amounts non-zero stays.
                        ' This runs over all of dt, including rows from earlier databases.
                        For Each drTmp As dsReports.AccBalanceReportRow In DirectCast(dt.Select("Credit=0 AND Debit=0 AND FirstCredit=0 AND FirstDebit=0"), dsReports.AccBalanceReportRow())
                            dt.Rows.Remove(drTmp)
                        Next
                    End If

                    'حذف آنچه که اطلاعات کامل ندارد

                    Dim IncompleteAccounts As dsAccounts.AccListRow() = DirectCast(dsoAccounts.AccList.Select("RemSumCredit is Null"), dsAccounts.AccListRow())
                    ' Accounts with a null RemSumCredit are removed together with every report row
                    ' whose AccCode starts with their Code. LIKE 'code%' matches by prefix, so
                    ' code 11 also removes 110, 1101 and 112.
                    If IncompleteAccounts.Length > 0 Then
                        For Each drRep As dsAccounts.AccListRow In IncompleteAccounts
                            For Each drTmp As dsReports.AccBalanceReportRow In dt.Select("AccCode Like '" & drRep.Code & "%'")
                                dt.Rows.Remove(drTmp)
                            Next

                        Next
                    End If


                Catch ex As Exception
                    ' Shows the exception and lets the loop continue with the next database.
                    FenletorLib.azExceptionShow.Show(ex, "", "")
                End Try
            End If
        Next

        ' Final merge across all databases. The view is re-sorted so rows with the same AccCode
        ' sit next to each other, and each row is compared with the one after it.
        dt.DefaultView.Sort = "AccCode"
        Dim LastIndex As Integer = dt.DefaultView.Count - 1 'آخرين سطر به دليل کل کل بودن نبايد تغيير کند
        Dim i As Integer = 0
        ' i advances only when a pair differs. After a merge, dr2 is removed, the view closes the
        ' gap and LastIndex drops by one, so the new neighbour at i + 1 is compared with the same
        ' dr1. Three rows coded 1101 from three databases thus fold into the first one in two
        ' steps.
        While i < LastIndex
            Dim dr1 As dsReports.AccBalanceReportRow = DirectCast(dt.DefaultView(i).Row, dsReports.AccBalanceReportRow)
            Dim dr2 As dsReports.AccBalanceReportRow = DirectCast(dt.DefaultView(i + 1).Row, dsReports.AccBalanceReportRow)
            ' Codes are compared after trimming, so codes that differ only by surrounding spaces
            ' are merged.
            If dr1.AccCode.Trim = dr2.AccCode.Trim Then
                ' For example, dr1 with Credit 100, Debit 40 and FirstDebit 10, plus dr2 with
                ' Credit 50, gives Credit 150, Debit 40 and FirstDebit 10. Since 150 exceeds 50,
                ' RemCredit becomes 100 and RemDebit 0.
                dr1.Credit += dr2.Credit
                dr1.Debit += dr2.Debit
                dr1.FirstCredit += dr2.FirstCredit
                dr1.FirstDebit += dr2.FirstDebit

                ' The remainder is the net of the merged totals, opening figures included, and sits
                ' on one side only. Equal totals give 0 on both sides.
                If dr1.Credit + dr1.FirstCredit > dr1.Debit + dr1.FirstDebit Then
                    dr1.RemCredit = dr1.Credit + dr1.FirstCredit - dr1.Debit - dr1.FirstDebit
                    dr1.RemDebit = 0
                Else
                    dr1.RemDebit = dr1.Debit + dr1.FirstDebit - dr1.Credit - dr1.FirstCredit
                    dr1.RemCredit = 0
                End If

                ' Removing dr2 shrinks the sorted view at once, so LastIndex is decremented to
                ' keep i + 1 inside the view.
                dt.RemoveAccBalanceReportRow(dr2)
                LastIndex -= 1
            Else
                i += 1
            End If
        End While

        ' Restores the notifications, indexes and constraint checks suspended by BeginLoadData. A
        ' constraint broken by the loaded rows is raised here, outside the Try.
        dt.EndLoadData()

        Return Level

    End Function

#End Region

End Class
