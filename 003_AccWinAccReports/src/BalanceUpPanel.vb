Imports AccWin.AccTools
Imports FenletorLib

''' <summary>
''' The options of the upward balance ("تراز از سطح پایین‌تر"): a higher account level built from a
''' lower one (total from control, control from detail, ...), by date or voucher number, with the
''' opening, closing, permanent and note vouchers and the cost centre and project filters.
''' BalanceUpShow reads every option from this panel and calls PrintReport to print.
''' </summary>
Public Class BalanceUpPanel

    ''' <summary>
    ''' The date boxes are reconfigured only when txtDateTo's mask differs from the company mask.
    ''' Both boxes then get the company's calendar flag and mask, so the two ranges are typed and
    ''' read in the same calendar.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
        ' The cost centre and project groups are only hidden here. Their radio buttons still
        ' exist, and rbFilter_CheckedChanged still sets the Enabled state of their selectors.
        gbCostCenter.Visible = SharedData.AppConfig.DefDocument.ShowCostCenter
        gbProject.Visible = SharedData.AppConfig.DefDocument.ShowProject
    End Sub

    Private Sub BalanceUpPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In the designer the load stops here, before any database query runs.
        If DesignMode Then Exit Sub
        Using adoDocument As New Document
            ' An empty voucher table only produces a warning. Loading continues, and the date and
            ' number ranges below fall back to their defaults.
            If adoDocument.GetCount("") <= 0 Then
                AzMsgBox.Show("اطلاعات اسناد وجود ندارد، ابتدا اسناد را وارد نمایید", "توجه")
            End If
            txtDateFrom.DateValue = New PersianDate(adoDocument.GetFirstDate())
            ' A year of 0 means the first-date lookup gave no usable date. The box then gets a
            ' default-constructed PersianDate instead.
            If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate()
            txtDateTo.DateValue = New PersianDate(adoDocument.GetLastDate())
            If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate()
            ' The limits are set before the values so each value lies inside its range. For
            ' example, with a last voucher number of 250, both boxes span 0..250, From starts at 0
            ' and To at 250, so the first range covers every voucher.
            txtDocFrom.Minimum = 0
            txtDocFrom.Maximum = adoDocument.GetLastNumber()
            txtDocTo.Minimum = txtDocFrom.Minimum : txtDocTo.Maximum = txtDocFrom.Maximum
            txtDocFrom.Value = txtDocFrom.Minimum : txtDocTo.Value = txtDocFrom.Maximum
        End Using
        ' The three handlers ignore sender and e, so calling them with Nothing applies the radio
        ' buttons' starting states to the selection level and the enabled boxes.
        rbType_CheckedChanged(Nothing, Nothing)
        rbByDate_CheckedChanged(Nothing, Nothing)
        rbFilter_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>The account picked narrows the report to one account of the lower level.</summary>
    Private Sub rbType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTypeControlTotal.CheckedChanged, rbTypeDetailControl.CheckedChanged,
            rbTypeDetailTotal.CheckedChanged, rbTypeDeepDetail.CheckedChanged, rbTypeDeepControl.CheckedChanged, rbTypeDeepTotal.CheckedChanged
        ' rbTypeControlTotal selects at level 1, and the two Detail choices at level 2. The Else
        ' branch covers the three Deep choices, giving level 3.
        If rbTypeControlTotal.Checked Then
            acAccount.SelectionLevel = 1
        ElseIf rbTypeDetailControl.Checked OrElse rbTypeDetailTotal.Checked Then
            acAccount.SelectionLevel = 2
        Else
            acAccount.SelectionLevel = 3
        End If
        ' The previous pick may belong to another level, so it is cleared on every change of type.
        acAccount.SelectedRow = Nothing
    End Sub

    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByDate.CheckedChanged, rbByDocNo.CheckedChanged, rbByAll.CheckedChanged
        ' rbByAll disables both the date boxes and the number boxes. PrintReport still prints the
        ' date boxes' values for it.
        txtDateFrom.Enabled = rbByDate.Checked : txtDateTo.Enabled = rbByDate.Checked
        txtDocFrom.Enabled = rbByDocNo.Checked : txtDocTo.Enabled = rbByDocNo.Checked
    End Sub

    Private Sub rbFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCostCenterRange.CheckedChanged, rbCostCenterDar.CheckedChanged,
            rbCostCenterNaDar.CheckedChanged, rbProjectRange.CheckedChanged, rbProjectDar.CheckedChanged, rbProjectNaDar.CheckedChanged
        acCostCenterFrom.Enabled = rbCostCenterRange.Checked : acCostCenterTo.Enabled = rbCostCenterRange.Checked
        acProjectFrom.Enabled = rbProjectRange.Checked : acProjectTo.Enabled = rbProjectRange.Checked
    End Sub

    ''' <summary>
    ''' The show form's ShowDocument event is re-raised from the panel, so whoever handles the
    ''' panel's event also serves every show form it opens.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private Sub frmBalanceShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Every click opens a new show form in the panel's MDI parent, owned by the panel. Each
        ' form reads its options from this panel and calls back into PrintReport.
        Dim frm As New BalanceUpShow
        AddHandler frm.ShowDocument, New LedgerShow.ShowDocHandler(AddressOf frmBalanceShow_ShowDocument)
        frm.MdiParent = MdiParent
        frm.Show(Me)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub BalanceUpPanel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 works as the Show button only while that button is enabled. Handled keeps the key
        ' from being processed further.
        If e.KeyCode = Keys.F10 AndAlso btnShow.Enabled Then
            e.Handled = True
            btnShow.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Called by the show form (sender is its print button) with its sort and description: prints
    ''' the rows it shows, or its selected rows, through BalancePrint.
    ''' </summary>
    Public Sub PrintReport(ByVal sender As Object, ByVal Sort As String, ByVal Desc As String)
        ' Sender is the print button on the show form, and FindForm climbs to that form. When the
        ' form is not a BalanceUpShow, nothing is printed.
        Dim frm As BalanceUpShow = TryCast(CType(sender, Control).FindForm, BalanceUpShow)
        If frm Is Nothing Then Exit Sub
        Dim printerOptions As New PrinterOptions
        ' The six-column layout is not offered on A4 portrait. When the configured orientation is
        ' Portrait, landscape is preselected instead.
        If cb6Col.Checked Then printerOptions.rbA4Portrait.Enabled = False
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
        printerOptions.gbPrintRegion.Enabled = True
        ' When the show form's selection-sum panel is visible, printing the selected rows is
        ' preselected. Otherwise printing all rows is preselected.
        If frm.pnlSelectionSum.Visible Then
            printerOptions.rbPrintSelected.IsChecked = True
        Else
            printerOptions.rbPrintAll.IsChecked = True
        End If
        printerOptions.cbUseAlternate.Enabled = True
        printerOptions.cbMultiLine.Enabled = True
        ' If the options dialog is cancelled, nothing is printed.
        If printerOptions.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' The print works on a copy, so sorting its view leaves the show form's table and grid
        ' order unchanged.
        Dim tblMain As AccWinData.dsReports.AccBalanceReportDataTable = frm.dsMain.AccBalanceReport.Copy()
        ' A Nothing or blank sort falls back to AccCode. For example, "  " sorts by AccCode, while
        ' "Remainder DESC" is kept as given.
        tblMain.DefaultView.Sort = IIf(Sort IsNot Nothing AndAlso Sort.Trim.Length > 0, Sort, "AccCode")
        Dim strFrom, strTo As String
        ' For date and all-vouchers modes, the header shows the date range in the company's
        ' calendar and century setting. For number mode it shows the voucher numbers.
        If rbByDate.Checked OrElse rbByAll.Checked Then
            strFrom = "از تاریخ: " & txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            strTo = "تا تاریخ: " & txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
        Else
            strFrom = "از سند:" & txtDocFrom.Value
            strTo = "تا سند:" & txtDocTo.Value
        End If
        Dim strAccTitle As String = "", strAccCode As String = ""
        ' With no account picked, the title and code stay empty strings in the printed header.
        If acAccount.SelectedRow IsNot Nothing Then
            strAccTitle = CStr(acAccount.SelectedRow("Title"))
            strAccCode = CStr(acAccount.SelectedRow("Code"))
        End If
        Dim balancePrint As New BalancePrint
        ' The report is printed as continuous only when the calling button is named
        ' btnPrintContinues.
        balancePrint.ShowReport(frm.lblTitle.Text, tblMain, strFrom, strTo, strAccTitle, strAccCode, printerOptions, 1,
                                CType(sender, Control).Name = "btnPrintContinues", MdiParent, cb6Col.Checked, Desc)
    End Sub
End Class
