' Collects the options for a balance report split by cost center or by project: a date or
' document-number range, an optional account, flags for permanent, note, initial and final
' entries, and a six-column layout. The constructor fixes the split mode and syncs the date masks
' with company settings. When combined reports are on, it also builds a checkbox list of databases
' through cbCurYear_CheckedChanged. Load seeds the date and document ranges from the Document
' store. Show opens a BalanceCostCenterShow form and relays its ShowDocument events. Printing
' fills two adapters' parameters, fills and optionally merges the tables with CombineTables, marks
' the rows selected in the show form, drops rows under accounts whose RemSumCredit is null, sorts,
' and passes the result to BalancePrint.
Imports AccWin.AccTools
Imports FenletorLib

Public Class BalanceCostCenterPanel
    Inherits BaseFormRad
    Private _IsCostCenter As Boolean = False
    ''' <summary>
    ''' Each entry is a comma-separated string: the text before the first comma is the checkbox
    ''' caption, and the text after it is a database name.
    ''' </summary>
    Private DBList As ArrayList
    ''' <summary>
    ''' Holds the parsed year while cbCurYear is checked and 0 otherwise; FillSystemList passes it
    ''' to AccWinDatabSelist.
    ''' </summary>
    Private CurYear As Integer

    Public Sub New(ByVal IsCostCenter As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The masks are rewritten only when they differ. Both date boxes always get the same mask
        ' and Shamsi flag from the company config.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If

        If Not AccToolsSettings.UseCombinedReports Then
            tcMain.TabPages.Remove(tpUnit)
        End If
        ' Called directly with Nothing arguments so the year caption and database list exist
        ' before the form is shown. The handler ignores its arguments, and it must run after
        ' InitializeComponent.
        cbCurYear_CheckedChanged(Nothing, Nothing)

        _IsCostCenter = IsCostCenter
        If IsCostCenter Then
            Text = "تراز به تفکیک " & SharedData.AppConfig.DefDocument.CostCenter
        Else
            Text = "تراز به تفکیک " & SharedData.AppConfig.DefDocument.Project
        End If
        ' Drops one trailing colon from the configured label, so a label ending "X:" gives a title
        ' ending "X".
        If Text.EndsWith(":") Then
            Text = Text.Substring(0, Text.Length - 1)
        End If
    End Sub
    ''' <summary>
    ''' Untyped, so the property is Object; the value is converted to Boolean when assigned to the
    ''' checkbox.
    ''' </summary>
    Public Property Is6Col()
        Get
            Return cb6Col.Checked
        End Get
        Set(ByVal value)
            cb6Col.Checked = value
        End Set
    End Property
    Private Sub FillSystemList()
        ' IIf evaluates both arms, which is harmless here because both are plain values.
        DBList = AccTools.PublicValues.AccWinDatabSelist(IIf(cbCurYear.Checked, CurYear, 0))

        pnlList.Controls.Clear()
        For i As Integer = 0 To DBList.Count - 1
            Dim chk As New CheckBox
            With chk
                ' Every entry must contain a comma, or index 1 of the split throws. Only the
                ' database matching the main connection starts checked.
                .Text = CStr(DBList(i)).Split(","c)(0)
                .Tag = CStr(DBList(i)).Split(","c)(1)
                .Checked = CStr(.Tag) = SharedData.MainConnection.Database
                .Height = 28
                .Dock = DockStyle.Top
                pnlList.Controls.Add(chk)
            End With
        Next
    End Sub
    Private Sub BalancePanelRev_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F7 AndAlso e.Modifiers = Keys.Control Then
            AzMsgBox.Show("F7")
        End If
    End Sub
    Private Sub BalanceCostCenterPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            Using adoDocument As New Document
                ' An empty document store only produces a warning; loading carries on with
                ' whatever dates and numbers come back.
                If adoDocument.GetCount("") <= 0 Then
                    AzMsgBox.Show("اطلاعات اسناد وجود ندارد، ابتدا اسناد را وارد نمایید", "توجه")
                End If
                Cursor = Cursors.WaitCursor

                txtDateFrom.DateValue = New PersianDate(adoDocument.GetFirstDate())
                ' A year of 0 means no usable first date, so a parameterless PersianDate is used
                ' instead. The same check follows for the last date.
                If txtDateFrom.DateValue.Year = 0 Then
                    txtDateFrom.DateValue = New PersianDate()
                End If
                txtDateTo.DateValue = New PersianDate(adoDocument.GetLastDate())
                If txtDateTo.DateValue.Year = 0 Then
                    txtDateTo.DateValue = New PersianDate()
                End If

                txtDocFrom.Minimum = 0
                ' From starts at 0 and To at the last document number, so the default range covers
                ' every document.
                txtDocFrom.Maximum = adoDocument.GetLastNumber()
                txtDocTo.Minimum = txtDocFrom.Minimum : txtDocTo.Maximum = txtDocFrom.Maximum
                txtDocFrom.Value = txtDocFrom.Minimum : txtDocTo.Value = txtDocFrom.Maximum

                Cursor = Cursors.Default
            End Using
        End If

    End Sub
    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByDate.CheckedChanged, rbByDocNo.CheckedChanged, rbByAll.CheckedChanged
        pnlByDateFrom.Enabled = rbByDate.Checked
        pnlByDocNoFrom.Enabled = rbByDocNo.Checked
    End Sub
    Private Function ValidateOk() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Raised with the same sender and arguments received from each show form, so listeners see the
    ''' show form as sender.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private Sub frmBalanceShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If ValidateOk() Then
            Dim frmBalancePanel As New BalanceCostCenterShow
            ' Each click creates a new show form, and each one gets its own handler that relays to
            ' this panel's ShowDocument.
            AddHandler frmBalancePanel.ShowDocument, New LedgerShow.ShowDocHandler(AddressOf frmBalanceShow_ShowDocument)
            frmBalancePanel.MdiParent = MdiParent
            frmBalancePanel.Show(_IsCostCenter, Me)
        End If
    End Sub
    ''' <summary>
    ''' Both values persist after PrintReport, so a later ordinary print reuses the last sort and
    ''' description. An empty sort falls back to AccCode.
    ''' </summary>
    Private SortOrder As String = ""
    Private Description
    Public Sub PrintReport(ByVal sender As Object, ByVal Sort As String, ByVal Desc As String)
        SortOrder = Sort : Description = Desc
        ' The sender must be a Button, because btnPrint_Click casts it. Any other type throws
        ' InvalidCastException there.
        btnPrint_Click(sender, Nothing)
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim printerOptions As New PrinterOptions
        ' Six-column output cannot use A4 portrait. A configured portrait orientation is switched
        ' to A4 landscape in that case.
        If cb6Col.Checked Then
            printerOptions.rbA4Portrait.Enabled = False
        End If
        Select Case AccToolsSettings.ReportPaperOrient
            Case PrintOrient.Portrait
                If cb6Col.Checked Then
                    printerOptions.rbA4Landscape.IsChecked = True
                Else
                    printerOptions.rbA4Portrait.IsChecked = True
                End If
            Case PrintOrient.Landscape
                printerOptions.rbA4Landscape.IsChecked = True
            Case PrintOrient.A3Portrait
                printerOptions.rbA3Portrait.IsChecked = True
        End Select
        ' The print-region choice is enabled only when the sending button sits on a
        ' BalanceCostCenterShow form. "Selected" is preset when that form's selection-sum panel is
        ' visible.
        If CType(sender, Button).FindForm.[GetType]() Is GetType(BalanceCostCenterShow) Then
            printerOptions.gbPrintRegion.Enabled = True
            If CType(CType(sender, Button).FindForm(), BalanceCostCenterShow).pnlSelectionSum.Visible Then
                printerOptions.rbPrintSelected.IsChecked = True
            Else
                printerOptions.rbPrintAll.IsChecked = True
            End If
        End If
        printerOptions.cbUseAlternate.Enabled = True
        printerOptions.cbMultiLine.Enabled = True

        If printerOptions.ShowDialog() = DialogResult.OK Then
            Dim balancePrint As New BalancePrint
            Dim accIDFrom As String = ""
            Dim strFrom As String, strTo As String

            Dim strAccCodeFrom As String
            Dim strAccTitleFrom As String

            If acAccount.SelectedRow IsNot Nothing Then
                strAccTitleFrom = acAccount.SelectedRow("Title")
                strAccCodeFrom = acAccount.SelectedRow("Code")
            Else
                strAccTitleFrom = ""
                strAccCodeFrom = ""
            End If

            ' Date mode and "all" mode both print a date caption, formatted with the company's
            ' Shamsi and century settings.
            If rbByDate.Checked OrElse rbByAll.Checked Then
                strFrom = "از تاریخ: " & txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, _
                                                                     False, _
                                                                     Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                strTo = "تا تاریخ: " & txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, _
                                                               False, _
                                                               Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                ' Both adapters always receive the date and the number bounds; @ByDate alone tells
                ' the query which pair applies.
                daBalanceCostCenterReport.SelectCommand.Parameters("@ByDate").Value = 1
                daBalanceCostCenterReportInitial.SelectCommand.Parameters("@ByDate").Value = 1
            Else
                strFrom = "از سند:" & txtDocFrom.Value
                strTo = "تا سند:" & txtDocTo.Value
                daBalanceCostCenterReport.SelectCommand.Parameters("@ByDate").Value = 0
                daBalanceCostCenterReportInitial.SelectCommand.Parameters("@ByDate").Value = 0
            End If
            daBalanceCostCenterReport.SelectCommand.Parameters("@StartDate").Value = txtDateFrom.DateValue.GeorgianValue
            ' 86399.9 seconds is 23h 59m 59.9s, so the range ends at 23:59:59.9 on the last
            ' selected day and takes in every entry of that day.
            daBalanceCostCenterReport.SelectCommand.Parameters("@EndDate").Value = txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
            daBalanceCostCenterReport.SelectCommand.Parameters("@StartNum").Value = txtDocFrom.Value
            daBalanceCostCenterReport.SelectCommand.Parameters("@EndNum").Value = txtDocTo.Value

            daBalanceCostCenterReportInitial.SelectCommand.Parameters("@StartDate").Value = txtDateFrom.DateValue.GeorgianValue
            ' Same end-of-day extension as the main adapter's end date.
            daBalanceCostCenterReportInitial.SelectCommand.Parameters("@EndDate").Value = txtDateTo.DateValue.GeorgianValue.AddSeconds(86399.9)
            daBalanceCostCenterReportInitial.SelectCommand.Parameters("@StartNum").Value = txtDocFrom.Value
            daBalanceCostCenterReportInitial.SelectCommand.Parameters("@EndNum").Value = txtDocTo.Value

            ' The flag is inverted: a checked box sends 0 and an unchecked box sends 1.
            If cbPermanent.Checked = True Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@UsePermanent").Value = 0
                daBalanceCostCenterReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@UsePermanent").Value = 1
                daBalanceCostCenterReportInitial.SelectCommand.Parameters("@UsePermanent").Value = 1
            End If

            ' @UseNote, @UseInitial, @UseFinal, @ByProject and @WhereStr are set only on the main
            ' adapter.
            If cbNote.Checked = False Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseNote").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseNote").Value = 1
            End If
            ' Six-column mode sends 0 regardless of cbInitial; the opening figures then come from
            ' the initial adapter through CombineTables.
            If cbInitial.Checked = False OrElse cb6Col.Checked Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseInitial").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseInitial").Value = 1
            End If
            If cbTerminator.Checked = False Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseFinal").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@UseFinal").Value = 1
            End If
            If _IsCostCenter Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@ByProject").Value = 0
            Else
                daBalanceCostCenterReport.SelectCommand.Parameters("@ByProject").Value = 1
            End If
            ' @WhereStr is a condition text; "1=1" matches every row. For TotalID 5, ControlID 12
            ' and both detail IDs 0, the result is "Docs.TotalID=5 AND Docs.ControlID=12", because
            ' zero IDs are left out.
            If acAccount.SelectedRow Is Nothing Then
                daBalanceCostCenterReport.SelectCommand.Parameters("@WhereStr").Value = "1=1"
            Else
                Dim strParam As String = "Docs.TotalID=" & acAccount.SelectedAcc.TotalID
                If acAccount.SelectedAcc.ControlID > 0 Then
                    strParam &= " AND Docs.ControlID=" & acAccount.SelectedAcc.ControlID
                End If
                If acAccount.SelectedAcc.DetailID1 > 0 Then
                    strParam &= " AND Docs.DetailID1=" & acAccount.SelectedAcc.DetailID1
                End If
                If acAccount.SelectedAcc.DetailID2 > 0 Then
                    strParam &= " AND Docs.DetailID2=" & acAccount.SelectedAcc.DetailID2
                End If

                daBalanceCostCenterReport.SelectCommand.Parameters("@WhereStr").Value = strParam
            End If
            Dim tblMain As New AccWinData.dsReports.AccBalanceReportDataTable
            Dim tblInitial As New AccWinData.dsReports.AccBalanceReportDataTable

            Dim ReportType As Integer = 1

            ' Both adapters are bound to the shared main connection before any Fill.
            daBalanceCostCenterReport.SelectCommand.Connection = SharedData.MainConnection
            daBalanceCostCenterReportInitial.SelectCommand.Connection = SharedData.MainConnection

            Dim dtInit1 As New AccWinData.dsReports.AccBalanceReportDataTable

            Dim dtInit2 As New AccWinData.dsReports.AccBalanceReportDataTable

            Dim dt1 As New AccWinData.dsReports.AccBalanceReportDataTable
            Dim dt2 As New AccWinData.dsReports.AccBalanceReportDataTable
            daBalanceCostCenterReport.Fill(tblMain)
            If cb6Col.Checked Then
                tblInitial.Clear()
                daBalanceCostCenterReportInitial.Fill(tblInitial)
                CombineTables(tblMain, tblInitial)
            End If

            tblMain.DefaultView.Sort = "AccCode"

            ' Selection is copied by AccCode from the show form's rows into the freshly filled
            ' table. Exactly one match marks the row. No match reports an unexpected-data error,
            ' and several matches report a duplicate code and leave the rows unmarked.
            If CType(sender, Button).FindForm.[GetType]() Is GetType(BalanceCostCenterShow) AndAlso CType(CType(sender, Button).FindForm(), BalanceCostCenterShow).grdMainNoAutoSize.IsAnySelected Then

                Dim rows() As DataRow = CType(CType(sender, Button).FindForm(), BalanceCostCenterShow).dsMain.AccBalanceReport.Select("Selected")

                For rowNum As Integer = 0 To rows.Length - 1
                    Dim selRow As AccWinData.dsReports.AccBalanceReportRow = CType(rows(rowNum), AccWinData.dsReports.AccBalanceReportRow)
                    Dim foundRows() As AccWinData.dsReports.AccBalanceReportRow = CType(tblMain.Select("AccCode='" & selRow.AccCode & "'"), AccWinData.dsReports.AccBalanceReportRow())
                    If foundRows.Length = 1 Then
                        foundRows(0).Selected = True
                    ElseIf foundRows.Length < 1 Then
                        AzMsgBox.Show("اطلاعات، آنگونه كه پیش بینی شده است، نیستند." & vbNewLine & vbNewLine & "لطفاً این اشكال را گزارش نمایید.", "خطا در گزارش")
                    Else
                        AzMsgBox.Show("<B><RED>کد «" & selRow.AccCode & "» تکراری است.</RED></B>" & vbNewLine & "این کد چاپ نخواهد شد.", "خطا در گزارش")
                    End If
                Next
            End If

            ' Each account with a null RemSumCredit is used as a code prefix with LIKE. For
            ' example, code "12" removes rows "12", "1201" and "125" from the printed table.
            Dim rubishAccs() As AccWinData.dsAccounts.AccListRow = CType(SharedData.dsoAccounts.AccList.Select("RemSumCredit is Null"), AccWinData.dsAccounts.AccListRow())
            If rubishAccs.Length > 0 Then
                For Each rubBalance As AccWinData.dsAccounts.AccListRow In rubishAccs
                    Dim rubItems() As DataRow = tblMain.Select("AccCode Like '" & rubBalance.Code & "%'")
                    For Each rubItem As AccWinData.dsReports.AccBalanceReportRow In rubItems
                        tblMain.Rows.Remove(rubItem)
                    Next
                Next
            End If

            ' A sort passed through PrintReport wins; an empty or all-space value gives AccCode
            ' order.
            If SortOrder.Trim.Length > 0 Then
                tblMain.DefaultView.Sort = SortOrder
            Else
                tblMain.DefaultView.Sort = "AccCode"
            End If
            ' Continuous printing is requested only when the sender's Name is "btnPrintContinues".
            ' accIDFrom is always an empty string here.
            balancePrint.ShowReport(accIDFrom, tblMain, strFrom, strTo, strAccTitleFrom, strAccCodeFrom, printerOptions, ReportType, CType(sender, Control).Name = "btnPrintContinues", MdiParent, cb6Col.Checked, CStr(Description))
        End If
    End Sub
    Private Sub miShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShow.Click
        ' Menu items run the button handlers only while the matching button is enabled.
        If btnShow.Enabled Then
            btnShow_Click(sender, e)
        End If
    End Sub
    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint.Click
        If btnPrint.Enabled Then
            ' Passes btnPrint as sender so the Button cast in btnPrint_Click holds and FindForm
            ' resolves to this panel.
            btnPrint_Click(btnPrint, e)
        End If
    End Sub
    ''' <summary>
    ''' Set on activation and cleared by Timer1 once acAccount actually holds focus. The timer keeps
    ''' retrying until then.
    ''' </summary>
    Private FocusAccount As Boolean = True
    Private Sub Balance_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If acAccount.Enabled Then
            FocusAccount = True
        Else
            ' When the account box is disabled, focus goes straight to the start date and the
            ' timer is not re-armed.
            txtDateFrom.Focus()
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnPrintContinues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Forwards its own sender, so the Name check in btnPrint_Click selects continuous printing
        ' when the sender is named btnPrintContinues.
        btnPrint_Click(sender, e)
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If FocusAccount AndAlso acAccount.CanFocus Then
            acAccount.Focus()
            acAccount.SelectAll()
            If acAccount.Focused Then
                FocusAccount = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does nothing unless combined reports are enabled, so neither the caption nor the database
    ''' list changes otherwise.
    ''' </summary>
    Private Sub cbCurYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCurYear.CheckedChanged
        If AccToolsSettings.UseCombinedReports Then
            Dim year As Integer = 1385
            ' The last space-separated token of the database name becomes the year when it is
            ' numeric: "Acc 1390" gives 1390. A one-word name or a non-numeric token keeps 1385.
            Dim dbSplit() As String = SharedData.MainConnection.Database.Split(CChar(" "))
            If dbSplit.Length > 1 And IsNumeric(dbSplit(dbSplit.Length - 1)) Then
                year = Integer.Parse(dbSplit(dbSplit.Length - 1))
            End If
            cbCurYear.Text = "فقط سال " & year
            If cbCurYear.Checked Then
                CurYear = year
            Else
                CurYear = 0
            End If
            ' Rebuilt on every toggle; FillSystemList clears the old checkboxes first.
            FillSystemList()
        End If
    End Sub
    ''' <summary>
    ''' Merges opening-period rows into the period table for the six-column layout. Only initial
    ''' rows with a positive Debit or Credit take part. BeginLoadData and EndLoadData bracket the
    ''' loop so constraint and index updates wait until all rows are merged.
    ''' </summary>
    Public Shared Sub CombineTables(ByVal dtMain As AccWinData.dsReports.AccBalanceReportDataTable, ByVal dtInitial As AccWinData.dsReports.AccBalanceReportDataTable)
        dtMain.BeginLoadData()
        For Each rowInitial As AccWinData.dsReports.AccBalanceReportRow In dtInitial
            If rowInitial.Credit > 0 OrElse rowInitial.Debit > 0 Then
                ' A row matches on AccID together with the trimmed AccCode. Only the first match
                ' is updated.
                Dim rows() As AccWinData.dsReports.AccBalanceReportRow = CType(dtMain.Select("AccID=" & rowInitial.AccID & " AND AccCode='" & rowInitial.AccCode.Trim & "'"), AccWinData.dsReports.AccBalanceReportRow())
                If rows.Length > 0 Then
                    ' The initial period's Debit and Credit become the matched row's opening
                    ' columns.
                    rows(0).FirstDebit = rowInitial.Debit
                    rows(0).FirstCredit = rowInitial.Credit
                    ' Remainders on the same side are added. Opposite sides are netted: main
                    ' RemDebit 100 against initial RemCredit 30 leaves RemDebit 70, while against
                    ' 150 it gives RemCredit 50 and RemDebit 0.
                    If rows(0).RemCredit > 0 AndAlso rowInitial.RemCredit > 0 Then
                        rows(0).RemCredit += rowInitial.RemCredit
                    ElseIf rows(0).RemDebit > 0 AndAlso rowInitial.RemDebit > 0 Then
                        rows(0).RemDebit += rowInitial.RemDebit
                    ElseIf rows(0).RemDebit > 0 Then
                        If rows(0).RemDebit >= rowInitial.RemCredit Then
                            rows(0).RemDebit -= rowInitial.RemCredit
                        Else
                            rows(0).RemCredit = rowInitial.RemCredit - rows(0).RemDebit
                            rows(0).RemDebit = 0
                        End If
                    ElseIf rows(0).RemCredit > 0 Then
                        If rows(0).RemCredit >= rowInitial.RemDebit Then
                            rows(0).RemCredit -= rowInitial.RemDebit
                        Else
                            rows(0).RemDebit = rowInitial.RemDebit - rows(0).RemCredit
                            rows(0).RemCredit = 0
                        End If
                    Else
                        rows(0).RemDebit = rowInitial.RemDebit
                        rows(0).RemCredit = rowInitial.RemCredit
                    End If
                Else
                    ' An account present only in the initial table becomes a new row built from
                    ' that row's values, with both colours then set to null.
                    Dim newRow As AccWinData.dsReports.AccBalanceReportRow = dtMain.AddAccBalanceReportRow(0, 0, rowInitial.RemDebit, rowInitial.RemCredit, rowInitial.AccID, rowInitial.Title, rowInitial.Selected, rowInitial.AccCode, rowInitial.ReportCount, rowInitial.Level, rowInitial.Debit, rowInitial.Credit, 0, 0)
                    newRow.SetForeColorNull()
                    newRow.SetBackColorNull()
                End If
            End If
        Next
        dtMain.EndLoadData()
    End Sub
    Private Sub BalancePanelRev_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Shown, Enter and GotFocus all route here, so focus handling is the same whichever event
        ' fires first.
        Balance_Activated(sender, e)
    End Sub
    Private Sub BalancePanelRev_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        Balance_Activated(sender, e)
    End Sub
    Private Sub BalancePanelRev_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus
        Balance_Activated(sender, e)
    End Sub
    Private Sub rbTypeControl_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The menu items follow the buttons only when at least one button is enabled; with both
        ' disabled, the items keep their previous state.
        If btnPrint.Enabled OrElse btnShow.Enabled Then
            miPrint.Enabled = btnPrint.Enabled
            miShow.Enabled = btnShow.Enabled
        End If
    End Sub
End Class
