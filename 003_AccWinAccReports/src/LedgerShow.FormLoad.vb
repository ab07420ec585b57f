' Sets up the ledger display form when it loads. The sell-invoice filter controls appear only for
' users with sell-invoice access, and their checked items are restored from a bit-flag number kept
' as text in a label. The grid's amount formats, date binding, column visibility and widths are
' then set, along with report colors and fonts, and LoadReport runs last. Which columns show
' depends on the owning ledger form held in _LedgerForm; when that field is Nothing, the
' previous-period and end-date columns stay hidden. The wait cursor covers the whole load, and the
' window ends maximized.
Imports AccData.AccountTableAdapters
Imports AccWinData
Imports AccWin.AccTools
Imports System.Data.SqlClient
Imports AccData.ReportDataSetTableAdapters
Imports AccData.BaseDataTableAdapters
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports AccData.LedgerDataSetTableAdapters
Imports FenletorLib

Partial Public Class LedgerShow
    Inherits AccWin.AccTools.BaseFormRad


    Private Sub Ledger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All setup runs only at run time, so the designer never reaches the access checks,
        ' settings or the report load.
        If Not DesignMode Then
            Me.Cursor = Cursors.WaitCursor
            Dim nStr As String

            If SharedData.HasSystemAccess(SharedData.SystemAccessType.SellInvoice) Then
                cbShowSellfactor.Visible = True
                btnShowSellfactor.Visible = True
                ' The label text must convert to an integer or CInt throws. Bits 1 through 512
                ' check items 1 through 10 in order, and bit 1024 checks item 12. Items 0 and 11
                ' are set only by the summary rules further down. For example, v = 5 checks items
                ' 1 and 3.
                Dim v As Integer = CInt(lblShowSellfactorFlags.Text)
                ' The masked Integer is treated as a Boolean, so any nonzero result counts as set.
                If v And 1 Then
                    lvShowSellfactor.Items(1).Checked = True
                End If
                If v And 2 Then
                    lvShowSellfactor.Items(2).Checked = True
                End If
                If v And 4 Then
                    lvShowSellfactor.Items(3).Checked = True
                End If
                If v And 8 Then
                    lvShowSellfactor.Items(4).Checked = True
                End If
                If v And 16 Then
                    lvShowSellfactor.Items(5).Checked = True
                End If
                If v And 32 Then
                    lvShowSellfactor.Items(6).Checked = True
                End If
                If v And 64 Then
                    lvShowSellfactor.Items(7).Checked = True
                End If
                If v And 128 Then
                    lvShowSellfactor.Items(8).Checked = True
                End If
                If v And 256 Then
                    lvShowSellfactor.Items(9).Checked = True
                End If
                If v And 512 Then
                    lvShowSellfactor.Items(10).Checked = True
                End If
                ' This bit maps to item 12, not item 11, because item 11 is one of the two summary
                ' items decided below.
                If v And 1024 Then
                    lvShowSellfactor.Items(12).Checked = True
                End If
                ' Item 11 is checked when none of the ten low bits is set (0, or 1024 alone). Item
                ' 0 is checked when all ten are set (1023, or 2047 with bit 1024 as well). Every
                ' other mix clears both summary items; for example, v = 3 leaves items 0 and 11
                ' unchecked.
                If v = 0 OrElse v = 1024 Then
                    lvShowSellfactor.Items(11).Checked = True
                ElseIf v = 1023 OrElse v = 2047 Then
                    lvShowSellfactor.Items(0).Checked = True
                Else
                    lvShowSellfactor.Items(11).Checked = False
                    lvShowSellfactor.Items(0).Checked = False
                End If
            Else
                ' Without access, only the controls are hidden; the list items keep whatever state
                ' the designer gave them.
                cbShowSellfactor.Visible = False
                btnShowSellfactor.Visible = False
            End If

            ' This company setting clears item 12 even when bit 1024 set it. It is checked whether
            ' or not the user has sell-invoice access.
            If SharedData.AppConfig.Company.SellFactor.GenFullDoc Then
                lvShowSellfactor.Items(12).Checked = False
            End If
            ' Only users in the built-in Administrator role can change the account from this form.
            btnChangeAccount.Enabled = My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)

            ' IIf returns Object, so CInt turns the chosen DataGridViewTriState back into the
            ' value the WrapMode setter accepts.
            dgcDescription.DefaultCellStyle.WrapMode = CInt(IIf(SharedData.AppConfig.Global.UseMultilineDescription, DataGridViewTriState.True, DataGridViewTriState.False))

            ' All amount columns share one format string, so they display numbers the same way.
            nStr = Common.NumberFormat()
            dgcDebit.DefaultCellStyle.Format = nStr
            dgcCredit.DefaultCellStyle.Format = nStr
            dgcDebitPrev.DefaultCellStyle.Format = nStr
            dgcCreditPrev.DefaultCellStyle.Format = nStr
            dgcRemain.DefaultCellStyle.Format = nStr

            ' Amount cells whose value is null show "--" instead of being blank.
            dgcDebit.DefaultCellStyle.NullValue = "--"
            dgcCredit.DefaultCellStyle.NullValue = "--"
            dgcDebitPrev.DefaultCellStyle.NullValue = "--"
            dgcCreditPrev.DefaultCellStyle.NullValue = "--"
            dgcRemain.DefaultCellStyle.NullValue = "--"

            ' These two columns get the number format but no null text.
            dgcDebitMil.DefaultCellStyle.Format = nStr
            dgcCreditMil.DefaultCellStyle.Format = nStr

            ' The remaining-balance column starts hidden even though its width may be set later in
            ' brief-by-date mode.
            dgcRemain.Visible = False
            ' The previous-period columns appear only when an owning ledger form exists and its
            ' brief-by-date option is checked.
            If _LedgerForm Is Nothing OrElse Not _LedgerForm.rbBriefByDate.Checked Then
                dgcDebitPrev.Visible = False
                dgcCreditPrev.Visible = False
            Else
                dgcDebitPrev.Visible = True
                dgcCreditPrev.Visible = True
            End If

            ' This company flag decides which data field the date column binds to: DocDatePer when
            ' set, otherwise DocDate.
            If SharedData.AppConfig.Company.TarikhShamsi Then
                dgcDate.DataPropertyName = "DocDatePer"
            Else
                dgcDate.DataPropertyName = "DocDate"
            End If
            ' Column layout work is batched while suspended and applied once at the matching
            ' ResumeLayout before the report loads.
            grdMainNoAutoSize.SuspendLayout()

            pnlUp.BackColor = AccToolsSettings.ReportBackColor
            pnlDown.BackColor = AccToolsSettings.ReportBackColor
            lblShowSellfactorFlags.BackColor = pnlDown.BackColor
            ' Setting the foreground to match the background keeps the flags label's text
            ' invisible, while it still holds the value read above.
            lblShowSellfactorFlags.ForeColor = lblShowSellfactorFlags.BackColor
            Label3.BackColor = AccToolsSettings.ReportBackColor
            Label7.BackColor = AccToolsSettings.ReportBackColor
            Label8.BackColor = AccToolsSettings.ListHeaderBackColor
            Label15.BackColor = AccToolsSettings.ListHeaderBackColor
            Label18.BackColor = AccToolsSettings.ListHeaderBackColor
            Label21.BackColor = AccToolsSettings.ListHeaderBackColor
            Label22.BackColor = AccToolsSettings.ListHeaderBackColor
            Label23.BackColor = AccToolsSettings.ListHeaderBackColor
            pnlTitle.BackColor = AccToolsSettings.ListHeaderBackColor
            Label8.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label15.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label18.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label21.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label22.ForeColor = AccToolsSettings.ListHeaderForeColor
            Label23.ForeColor = AccToolsSettings.ListHeaderForeColor
            pnlTitle.ForeColor = AccToolsSettings.ListHeaderForeColor

            pnlSum.BackColor = AccToolsSettings.ListBackColor

            pnlSum.ForeColor = AccToolsSettings.ListForeColor
            lblCreditRem.BackColor = AccToolsSettings.ListBackColor
            lblCreditSum.BackColor = AccToolsSettings.ListBackColor
            lblDebitRem.BackColor = AccToolsSettings.ListBackColor
            lblDebitSum.BackColor = AccToolsSettings.ListBackColor
            lblDebitItem.BackColor = AccToolsSettings.ListBackColor
            lblCreditItem.BackColor = AccToolsSettings.ListBackColor
            lblTotalItem.BackColor = AccToolsSettings.ListBackColor

            pnlTitle.Font = AccToolsSettings.ListHeaderFont
            pnlSum.Font = AccToolsSettings.ListBodyFont
            pnlSelectionSum.Font = AccToolsSettings.ListBodyFont

            lblFrom.BackColor = AccToolsSettings.ReportBackColor
            lblFromValue.BackColor = AccToolsSettings.ReportBackColor
            lblTitle.BackColor = AccToolsSettings.ReportBackColor
            lblTo.BackColor = AccToolsSettings.ReportBackColor
            lblToValue.BackColor = AccToolsSettings.ReportBackColor
            lblAccount.BackColor = AccToolsSettings.ReportBackColor
            lblCode.BackColor = AccToolsSettings.ReportBackColor
            lblAccount.BackColor = AccToolsSettings.ReportBackColor
            lblSumCreditPrev.BackColor = AccToolsSettings.ReportBackColor
            lblSumDebitPrev.BackColor = AccToolsSettings.ReportBackColor


            Label3.ForeColor = AccToolsSettings.ReportLabel
            Label7.ForeColor = AccToolsSettings.ReportLabel
            Label19.ForeColor = AccToolsSettings.ReportLabel
            lblCreditRem.ForeColor = AccToolsSettings.ReportValue
            lblCreditSum.ForeColor = AccToolsSettings.ReportValue
            lblDebitRem.ForeColor = AccToolsSettings.ReportValue
            lblDebitSum.ForeColor = AccToolsSettings.ReportValue
            lblFrom.ForeColor = AccToolsSettings.ReportLabel
            lblFromValue.ForeColor = AccToolsSettings.ReportValue
            lblTitle.ForeColor = AccToolsSettings.ReportValue
            lblTo.ForeColor = AccToolsSettings.ReportLabel
            lblToValue.ForeColor = AccToolsSettings.ReportValue
            lblCode.ForeColor = AccToolsSettings.ReportValue
            lblAccount.ForeColor = AccToolsSettings.ReportValue
            lblDebitItem.ForeColor = AccToolsSettings.ReportValue
            lblCreditItem.ForeColor = AccToolsSettings.ReportValue
            lblTotalItem.ForeColor = AccToolsSettings.ReportValue

            'لیست
            'لیست جمع----------------------------------------------------------
            pnlSelectionSum.BackColor = AccToolsSettings.ListSelectionBackColor
            ' The selection-sum labels, the color button and the grid's selection all use one
            ' color, so selected rows match their totals panel.
            lblSelCreditItem.BackColor = AccToolsSettings.ListSelectionBackColor
            lblSelCreditRem.BackColor = AccToolsSettings.ListSelectionBackColor
            lblSelCreditSum.BackColor = AccToolsSettings.ListSelectionBackColor
            lblSelDebitItem.BackColor = AccToolsSettings.ListSelectionBackColor
            lblSelDebitRem.BackColor = AccToolsSettings.ListSelectionBackColor
            lblSelDebitSum.BackColor = AccToolsSettings.ListSelectionBackColor
            lblSelTotalItem.BackColor = AccToolsSettings.ListSelectionBackColor
            btnSelectionColor.BackColor = AccToolsSettings.ListSelectionBackColor
            grdMainNoAutoSize.SelectionColor = AccToolsSettings.ListSelectionBackColor

            ' NumberColumnWidth is converted with CInt, while the date and document-number widths
            ' are assigned directly.
            dgcCredit.Width = CInt(My.Settings.NumberColumnWidth)
            dgcDebit.Width = CInt(My.Settings.NumberColumnWidth)
            dgcDate.Width = My.Settings.DateColumnWidth

            ' When the end date is not requested, the column is narrowed to its minimum and hidden.
            If _LedgerForm IsNot Nothing AndAlso (_LedgerForm.cbShowEndDate.Checked) Then
                dgcEndDate.Width = My.Settings.DateColumnWidth
                dgcEndDate.Visible = True
            Else
                dgcEndDate.Width = dgcEndDate.MinimumWidth
                dgcEndDate.Visible = False
            End If

            dgcNumber.Width = My.Settings.DocNoColumnWidth
            ' Widths for the previous-period and remaining columns are only set in brief-by-date
            ' mode. Otherwise the previous-period columns are hidden again, matching the earlier
            ' visibility rule.
            If _LedgerForm IsNot Nothing AndAlso _LedgerForm.rbBriefByDate.Checked Then
                dgcCreditPrev.Width = CInt(My.Settings.NumberColumnWidth)
                dgcDebitPrev.Width = CInt(My.Settings.NumberColumnWidth)
                dgcRemain.Width = CInt(My.Settings.NumberColumnWidth)
            Else
                dgcCreditPrev.Visible = False
                dgcDebitPrev.Visible = False
            End If
            grdMainNoAutoSize.ResumeLayout()
            ' The report loads only after column formats, bindings and visibility are final and
            ' layout has resumed.
            LoadReport()


            ' The cursor returns to normal only after LoadReport returns, and the form then opens
            ' maximized.
            Me.Cursor = Cursors.Default
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

End Class
