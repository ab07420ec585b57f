' Builds factor reports from the filter controls on this panel and wires up the panel's buttons
' and menu items. The show and print buttons share one handler. It validates the filters, fills
' either a summary table or a detail table, and hands the result to a new report form that opens
' as an MDI child of this panel's owner. Each report form's ShowForm event is routed back out
' through this panel's ShowFactor event. The remaining handlers shift or copy date and number
' ranges, and keep paired include/exclude checkboxes from both being cleared.
Imports AccWin.AccTools
Imports AccWin.AccData
Imports AccWinData
Imports AccWinData.AccWinDataTableAdapters
Imports FenletorLib.AzTools

Partial Public Class FactorPanel
    Inherits AccWin.AccTools.BaseForm

#If False Then
    ''' <summary>
    ''' Excluded from compilation by the #If False block, so the code here reads and writes _Type
    ''' directly.
    ''' </summary>
    Public Property [Type]() As AccWin.AccTools.AccTypes.FactorReportType
        Get
            Return _Type
        End Get
        Set(ByVal value As AccWin.AccTools.AccTypes.FactorReportType)
            _Type = value
        End Set
    End Property
#End If

    ''' <summary>
    ''' Relays ShowForm from either report form as this panel's own ShowFactor event, so listeners
    ''' of the panel can open the chosen document.
    ''' </summary>
    Private Sub FactorPanel_ShowDocument(ByVal sender As Object, ByVal e As FactorList.ShowFactorEvent)
        RaiseEvent ShowFactor(sender, e)
    End Sub

    ''' <summary>
    ''' Handles both buttons, and passes sender Is btnPrint to the report form to say which one was
    ''' pressed.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click, btnPrint.Click
        If CheckValidatation() = False Then Exit Sub

        ' Summary mode fills the summary view through the dsFactor dataset, while detail mode
        ' fills a standalone detail table.
        If cbSummary.Checked Then
            Dim ds As New dsFactor
            FillSummaryDataTable(ds.ViwAccFactorSummary)
            If ds.ViwAccFactorSummary.Count <= 0 Then
                FenletorLib.AzMsgBox.Show("اطلاعاتی برای نمایش/چاپ وجود ندارد", "توجه")
                Exit Sub
            End If
            Dim frmrprt As New FactorSummaryReport
            AddHandler frmrprt.ShowForm, AddressOf FactorPanel_ShowDocument
            ' Parents the report to this panel's owner, so it opens inside the same MDI container
            ' and not inside the panel.
            frmrprt.MdiParent = Me.Owner
            ' Copies the print button's enabled state, so a report opened from a panel without
            ' print rights cannot print either.
            frmrprt.btnPrint.Enabled = btnPrint.Enabled
            frmrprt.Show(ds, _Type, Me, sender Is btnPrint)
        Else
            ' Warns only when every test holds: no order or person is chosen, no number list is
            ' given, the document span exceeds 500, and the dates span over 90 days. For example,
            ' documents 1 to 600 over 100 days with nothing selected triggers the warning, while
            ' documents 1 to 400 does not.
            If acOrder.SelectedRow Is Nothing AndAlso acPerson.SelectedRow Is Nothing AndAlso txtNumbers.Text.Length < 2 AndAlso txtDocTo.Value - txtDocFrom.Value > 500 AndAlso
                DateDiff(DateInterval.Day, txtDateFrom.GeorgianValue, txtDateTo.GeorgianValue) > 90 AndAlso txtDocTo.Value - txtDocFrom.Value > 60 _
                AndAlso txtNumbers.Text.Trim = "" Then
                ' The item report refuses an unrestricted run, but holding Shift while clicking
                ' skips this check and falls through to the confirmation.
                If Me.Type = AccTools.AccTypes.FactorReportType.Kala And Not My.Computer.Keyboard.ShiftKeyDown Then
                    FenletorLib.AzMsgBox.Show("در <GRN>گزارش کالا</GRN> باید کالا مشخص شود.", "توجه نمایید", MessageBoxButtons.OK)
                    Exit Sub
                End If
                ' Any answer other than Yes cancels the report before any data is loaded.
                If FenletorLib.AzMsgBox.Show("با توجه به عدم مشخص كردن <GRN>كالا</GRN> و یا <GRN>خریدار</GRN>، ممكن است نتیجه گزارش حجیم و در نتیجه مدت زمان لازم برای نمایش آن زیاد شود." & vbCrLf &
                              vbCrLf & "با این وجود، <RED>آیا ادامه می‌دهید؟</RED>", "توجه نمایید", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            End If

            Dim ds As New dsFactor.ViwAccFactorFactorDetailDataTable
            FillDataTable(ds)
            ' An empty result shows a message and opens no form.
            If ds.Count <= 0 Then
                FenletorLib.AzMsgBox.Show("اطلاعاتی برای نمایش/چاپ وجود ندارد", "توجه")
                Exit Sub
            End If
            Dim frmrprt As New FactorReport
            AddHandler frmrprt.ShowForm, AddressOf FactorPanel_ShowDocument
            frmrprt.MdiParent = Me.Owner
            frmrprt.btnPrint.Enabled = btnPrint.Enabled
            frmrprt.Show(ds, _Type, Me, sender Is btnPrint)
        End If
    End Sub
    ''' <summary>
    ''' Reached only through miPrint_Click; it runs the same validation and detail fill as the show
    ''' path, and reports when nothing was found.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CheckValidatation() = False Then Exit Sub
        Dim ds As New dsFactor.ViwAccFactorFactorDetailDataTable
        FillDataTable(ds)
        If ds.Count <= 0 Then
            FenletorLib.AzMsgBox.Show("اطلاعاتی برای چاپ وجود ندارد", "توجه")
            Exit Sub
        End If
    End Sub

    Private Sub miShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miShow.Click
        btnShow_Click(sender, e)
    End Sub
    Private Sub miPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPrint.Click
        btnPrint_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Sets both ends to a newly constructed PersianDate, giving a one-day range.
    ''' </summary>
    Private Sub btnToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToday.Click
        txtDateFrom.DateValue = New FenletorLib.PersianDate
        txtDateTo.DateValue = New FenletorLib.PersianDate
    End Sub

    ''' <summary>
    ''' Moves both ends by the same amount, so the length of the range is kept while it slides a day
    ''' forward or back.
    ''' </summary>
    Private Sub btnNextDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextDay.Click
        txtDateFrom.AddDay(1)
        txtDateTo.AddDay(1)
    End Sub
    Private Sub btnPrevDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevDay.Click
        txtDateFrom.AddDay(-1)
        txtDateTo.AddDay(-1)
    End Sub

    ''' <summary>
    ''' Collapses the range onto its end date; btnCopyFrom_Click below collapses it onto the start
    ''' date instead.
    ''' </summary>
    Private Sub btnCopyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyTo.Click
        txtDateFrom.DateValue = txtDateTo.DateValue
    End Sub

    Private Sub btnCopyFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyFrom.Click
        txtDateTo.DateValue = txtDateFrom.DateValue
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cbSummary_CheckedChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        ' Widens the filters to everything: dates from the first to the last date DataObj reports,
        ' and documents from 0 to the last number.
        txtDateFrom.DateValue = New FenletorLib.PersianDate(DataObj.GetFirstDate(""))
        txtDateTo.DateValue = New FenletorLib.PersianDate(DataObj.GetLastDate())
        txtDocFrom.Value = 0
        If cbByUserNumber.Checked Then
            ' The upper limit depends on whether documents are numbered by user number or by
            ' system number.
            txtDocFrom.Maximum = DataObj.GetLastUserNumber()
        Else
            txtDocFrom.Maximum = DataObj.GetLastNumber()
        End If
        ' The To field's maximum is raised before its value is set, so the assigned value lies
        ' within the allowed range.
        txtDocTo.Maximum = txtDocFrom.Maximum
        txtDocTo.Value = txtDocFrom.Maximum
    End Sub

    Private Sub btnNumCopyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumCopyTo.Click
        txtDocFrom.Value = txtDocTo.Value
    End Sub

    Private Sub btnNumCopyFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumCopyFrom.Click
        txtDocTo.Value = txtDocFrom.Value
    End Sub

    ''' <summary>
    ''' Each pair below keeps at least one box checked: clearing one checks its partner. Checking
    ''' the partner raises its own handler, but that handler sees a checked box and stops, so the
    ''' two never loop. Both boxes may still be checked together.
    ''' </summary>
    Private Sub cbVizitorNotNull_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVizitorNotNull.CheckedChanged
        If Not cbVizitorNotNull.Checked Then cbVizitorNull.Checked = True
    End Sub
    Private Sub cbVizitorNull_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVizitorNull.CheckedChanged
        If Not cbVizitorNull.Checked Then cbVizitorNotNull.Checked = True
    End Sub
    Private Sub cbNaghdi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNaghdi.CheckedChanged
        If Not cbNaghdi.Checked Then cbNonNaghdi.Checked = True
    End Sub
    Private Sub cbNonNaghdi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNonNaghdi.CheckedChanged
        If Not cbNonNaghdi.Checked Then cbNaghdi.Checked = True
    End Sub
    Private Sub cbPaid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPaid.CheckedChanged
        If Not cbPaid.Checked Then cbNoPaid.Checked = True
    End Sub
    Private Sub cbNoPaid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNoPaid.CheckedChanged
        If Not cbNoPaid.Checked Then cbPaid.Checked = True
    End Sub
    Private Sub cbIsPermanent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIsPermanent.CheckedChanged
        If Not cbIsPermanent.Checked Then cbNotIsPermanent.Checked = True
    End Sub
    Private Sub cbNotIsPermanent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNotIsPermanent.CheckedChanged
        If Not cbNotIsPermanent.Checked Then cbIsPermanent.Checked = True
    End Sub
    Private Sub cbDocumented_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDocumented.CheckedChanged
        If Not cbDocumented.Checked Then cbUnDocumented.Checked = True
    End Sub
    Private Sub cbUnDocumented_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbUnDocumented.CheckedChanged
        If Not cbUnDocumented.Checked Then cbDocumented.Checked = True
    End Sub
    Private Sub cbWarehoused_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbWarehoused.CheckedChanged
        If Not cbWarehoused.Checked Then cbUnWarehoused.Checked = True
    End Sub
    Private Sub cbUnWarehoused_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbUnWarehoused.CheckedChanged
        If Not cbUnWarehoused.Checked Then cbWarehoused.Checked = True
    End Sub
    Private Sub cbIran_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIran.CheckedChanged
        If Not cbIran.Checked Then cbExport.Checked = True
    End Sub
    ''' <summary>
    ''' Bound to both cbExport and cbForigin, but it tests only cbExport, so clearing cbExport is
    ''' what forces cbIran on.
    ''' </summary>
    Private Sub cbForigin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbExport.CheckedChanged, cbForigin.CheckedChanged
        If Not cbExport.Checked Then cbIran.Checked = True
    End Sub

    ''' <summary>
    ''' The group-by choice is shown only in summary mode, and leaving summary mode resets it to the
    ''' first entry.
    ''' </summary>
    Private Sub cbSummary_CheckedChanged_1(sender As Object, e As EventArgs) Handles cbSummary.CheckedChanged
        cbGroupBy.Visible = cbSummary.Checked
        If Not cbSummary.Checked Then cbGroupBy.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Switching between user numbers and system numbers resets the range to span from 0 up to the
    ''' last number of the chosen kind. This is the same reset btnAll_Click applies to the document
    ''' fields.
    ''' </summary>
    Private Sub cbByUserNumber_CheckedChanged(sender As Object, e As EventArgs) Handles cbByUserNumber.CheckedChanged
        txtDocFrom.Value = 0
        If cbByUserNumber.Checked Then
            txtDocFrom.Maximum = DataObj.GetLastUserNumber()
            txtDocTo.Maximum = txtDocFrom.Maximum
            txtDocTo.Value = txtDocFrom.Maximum
        Else
            txtDocFrom.Maximum = DataObj.GetLastNumber()
            txtDocTo.Maximum = txtDocFrom.Maximum
            txtDocTo.Value = txtDocFrom.Maximum
        End If
    End Sub
End Class
