' Sets up a report-options dialog. Show(RepType) records the report type and retitles captions
' from the report's category. It enables the print and show buttons from bits of the current
' user's access masks and presets the source checkboxes and grouping. It displays the form only
' when at least one button is usable. The Load handler runs during that first Me.Show call: it
' applies configuration-driven labels and panel visibility, sizes the form, and seeds the date and
' document-number ranges from DataObj. The public properties read and write control states
' directly, so they always reflect what the user currently sees.
Imports AccWin.AccTools.AccTypes
Imports AccWin.AccTools.PublicValues

Partial Public Class FactorPanel
    Inherits AccTools.BaseForm

    ''' <summary>
    ''' Exposes the same _Type field that Show assigns, so after Show it holds the RepType passed
    ''' there.
    ''' </summary>
    Public Property Type() As AccTools.AccTypes.FactorReportType
        Get
            Return _Type
        End Get
        Set(ByVal value As AccTools.AccTypes.FactorReportType)
            _Type = value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the radio button itself, so a value set before Show is replaced for every
    ''' report type whose case in Show presets a grouping.
    ''' </summary>
    Public Property GroupByOrder As Boolean
        Get
            Return rbGroupByOrder.Checked
        End Get
        Set(value As Boolean)
            rbGroupByOrder.Checked = value
        End Set
    End Property
    Public Property GroupByPerson As Boolean
        Get
            Return rbGroupByPerson.Checked
        End Get
        Set(value As Boolean)
            rbGroupByPerson.Checked = value
        End Set
    End Property
    Public Property GroupByPersonOrder As String
        Get
            Return rbGroupByPersonOrder.Checked
        End Get
        Set(value As String)
            rbGroupByPersonOrder.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Backed directly by the checkbox; every case in Show's Select assigns all four source
    ''' checkboxes, so set these after Show to override the presets.
    ''' </summary>
    Public Property UseFactors As Boolean
        Get
            Return cbUseFactors.Checked
        End Get
        Set(value As Boolean)
            cbUseFactors.Checked = value
        End Set
    End Property
    Public Property UseKharid As Boolean
        Get
            Return cbUseKharid.Checked
        End Get
        Set(value As Boolean)
            cbUseKharid.Checked = value
        End Set
    End Property
    Public Property UsePishes As Boolean
        Get
            Return cbUsePishes.Checked
        End Get
        Set(value As Boolean)
            cbUsePishes.Checked = value
        End Set
    End Property
    Public Property UseReturns As Boolean
        Get
            Return cbUseReturns.Checked
        End Get
        Set(value As Boolean)
            cbUseReturns.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Picks the category title: the twelve report types listed in the condition get the first
    ''' title, Kala gets the second, and every other type falls through to the default title, which
    ''' is also the text Show searches for when retitling controls.
    ''' </summary>
    Private Function RepTitle(ByVal RepType As FactorReportType) As String
        If RepType = FactorReportType.KharidFactors OrElse RepType = FactorReportType.KharidFactorsListedByPerson OrElse RepType = FactorReportType.Kharid OrElse RepType = FactorReportType.KharidFactorsItemsPerPerson OrElse RepType = FactorReportType.KharidFactorsItemsPerPersonTafsily OrElse RepType = FactorReportType.KharidFactorsItemsPerRiz OrElse RepType = FactorReportType.KharidFactorsItems OrElse RepType = FactorReportType.BargashtKharidFactorsItems OrElse RepType = FactorReportType.KharidFactorsItemsPerPersonBargasht OrElse RepType = FactorReportType.KharidFactorsItemsPerPersonTafsilyBargasht OrElse RepType = FactorReportType.KharidFactorsItemsPerRizBargasht OrElse RepType = FactorReportType.KharidFactorsBargasht Then
            Return "خرید"
        ElseIf RepType = FactorReportType.Kala Then
            Return "کالا"
        Else
            Return "فروش"
        End If
    End Function
    ''' <summary>
    ''' Uses the same twelve report types as RepTitle; they get the first word, and all others, Kala
    ''' included, get the second. Show builds the two warehouse checkbox captions from it.
    ''' </summary>
    Private Function WareTitle(ByVal RepType As FactorReportType) As String
        If RepType = FactorReportType.KharidFactors OrElse RepType = FactorReportType.KharidFactorsListedByPerson OrElse RepType = FactorReportType.Kharid OrElse RepType = FactorReportType.KharidFactorsItemsPerPerson OrElse RepType = FactorReportType.KharidFactorsItemsPerPersonTafsily OrElse RepType = FactorReportType.KharidFactorsItemsPerRiz OrElse RepType = FactorReportType.KharidFactorsItems OrElse RepType = FactorReportType.BargashtKharidFactorsItems OrElse RepType = FactorReportType.KharidFactorsItemsPerPersonBargasht OrElse RepType = FactorReportType.KharidFactorsItemsPerPersonTafsilyBargasht OrElse RepType = FactorReportType.KharidFactorsItemsPerRizBargasht OrElse RepType = FactorReportType.KharidFactorsBargasht Then
            Return "رسید"
        Else
            Return "حواله"
        End If
    End Function
    Public Overloads Sub Show(ByVal RepType As FactorReportType)
        ' Stored before any caption work so the Select below and the Type property both see the
        ' requested report type.
        _Type = RepType
        Me.Text = "تهیه گزارش " & RepTitle(RepType)
        cbIran.Text = RepTitle(RepType) & " دا&خلی"
        cbWarehoused.Text = WareTitle(RepType) & " دار"
        cbUnWarehoused.Text = "بدون " & WareTitle(RepType)
        ' Compared against the literal that RepTitle returns for the twelve listed types, so
        ' paid/unpaid and export captions switch only for that group; Kala and the default group
        ' share the else branch.
        If RepTitle(RepType) = "خرید" Then
            cbNoPaid.Text = "پرداخت نشده"
            cbPaid.Text = "پرداخت شده"
            cbExport.Text = "خرید وارداتی"
        Else
            cbNoPaid.Text = "دریافت نشده"
            cbPaid.Text = "دریافت شده"
            cbExport.Text = "فروش &صادراتی"
        End If
        ' Cleared first so that only the cases that set it again (the three *_Person_Factor types
        ' and KharidFactorsItemsPerPerson) open with the summary option on.
        cbSummary.Checked = False
        ' Each case tests two single bits of an access mask; the print bit is always twice the
        ' show bit, e.g. for Kala 17179869184 (2^34) enables print and 8589934592 (2^33) enables
        ' show. A RepType with no case here leaves both buttons, the checkboxes and the grouping
        ' as they already were.
        Select Case _Type
            Case FactorReportType.Kala
                ' And-ing the 64-bit mask with one power of two yields either zero or that bit, so
                ' "> 0" is true exactly when the bit is set.
                btnPrint.Enabled = (CurUser.Access.Factor And 17179869184L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 8589934592L) > 0
                cbUseFactors.Checked = True
                cbUseReturns.Checked = True
                cbUsePishes.Checked = False
                cbUseKharid.Checked = True
                rbGroupByOrder.Checked = True
            Case FactorReportType.KalaInput_Order
                btnPrint.Enabled = (CurUser.Access.Factor And 17179869184L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 8589934592L) > 0
                cbUseFactors.Checked = True
                cbUseReturns.Checked = False
                cbUsePishes.Checked = False
                cbUseKharid.Checked = False
                rbGroupByOrder.Checked = True
            Case FactorReportType.Kala_Bargasht
                btnPrint.Enabled = (CurUser.Access.Factor And 17179869184L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 8589934592L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = True
                cbUsePishes.Checked = False
                cbUseKharid.Checked = False
                rbGroupByOrder.Checked = True
            Case FactorReportType.Kala_Pish
                btnPrint.Enabled = (CurUser.Access.Factor And 17179869184L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 8589934592L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = False
                cbUsePishes.Checked = True
                cbUseKharid.Checked = False
                rbGroupByOrder.Checked = True
            Case FactorReportType.KalaInput_Person
                btnPrint.Enabled = (CurUser.Access.Factor And 68719476736L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 34359738368L) > 0
                cbUseFactors.Checked = True
                cbUseReturns.Checked = False
                cbUsePishes.Checked = False
                cbUseKharid.Checked = False
                rbGroupByPerson.Checked = True
            Case FactorReportType.Kala_Bargasht_Person
                btnPrint.Enabled = (CurUser.Access.Factor And 68719476736L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 34359738368L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = True
                cbUsePishes.Checked = False
                cbUseKharid.Checked = False
                rbGroupByPerson.Checked = True
            Case FactorReportType.Kala_Pish_Person
                btnPrint.Enabled = (CurUser.Access.Factor And 68719476736L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 34359738368L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = False
                cbUsePishes.Checked = True
                cbUseKharid.Checked = False
                rbGroupByPerson.Checked = True
            Case FactorReportType.KalaInput_Person_Factor
                btnPrint.Enabled = (CurUser.Access.Factor And 274877906944L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 137438953472L) > 0
                cbUseFactors.Checked = True
                cbUseReturns.Checked = False
                cbUsePishes.Checked = False
                cbUseKharid.Checked = False
                rbGroupByPersonOrder.Checked = True
                cbSummary.Checked = True
            Case FactorReportType.Kala_Bargasht_Person_Factor
                btnPrint.Enabled = (CurUser.Access.Factor And 274877906944L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 137438953472L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = True
                cbUsePishes.Checked = False
                cbUseKharid.Checked = False
                rbGroupByPersonOrder.Checked = True
                cbSummary.Checked = True
            Case FactorReportType.Kala_Pish_Person_Factor
                btnPrint.Enabled = (CurUser.Access.Factor And 274877906944L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 137438953472L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = False
                cbUsePishes.Checked = True
                cbUseKharid.Checked = False
                rbGroupByPersonOrder.Checked = True
                cbSummary.Checked = True
            ' The Factor, FactorReturn, PishFactor and Kharid cases set no radio button, so
            ' grouping keeps whatever state the radios already had.
            Case FactorReportType.Factor
                btnPrint.Enabled = (CurUser.Access.Factor And 131072L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 65536L) > 0
                cbUseFactors.Checked = True
                cbUseReturns.Checked = False
                cbUseKharid.Checked = False
                cbUsePishes.Checked = False
            Case FactorReportType.FactorReturn
                btnPrint.Enabled = (CurUser.Access.Factor And 4294967296L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 2147483648L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = True
                cbUseKharid.Checked = False
                cbUsePishes.Checked = False
            Case FactorReportType.PishFactor
                btnPrint.Enabled = (CurUser.Access.Factor And 524288L) > 0
                btnShow.Enabled = (CurUser.Access.Factor And 262144L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = False
                cbUseKharid.Checked = False
                cbUsePishes.Checked = True

            'Kharid
            Case FactorReportType.KharidFactors
                ' Kharid-category types test the same bit positions as their Kala counterparts,
                ' but against Access.Kharid instead of Access.Factor.
                btnPrint.Enabled = (CurUser.Access.Kharid And 17179869184L) > 0
                btnShow.Enabled = (CurUser.Access.Kharid And 8589934592L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = False
                cbUsePishes.Checked = False
                cbUseKharid.Checked = True
                rbGroupByOrder.Checked = True
            Case FactorReportType.KharidFactorsListedByPerson
                btnPrint.Enabled = (CurUser.Access.Kharid And 68719476736L) > 0
                btnShow.Enabled = (CurUser.Access.Kharid And 34359738368L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = False
                cbUsePishes.Checked = False
                cbUseKharid.Checked = True
                rbGroupByPerson.Checked = True
            Case FactorReportType.KharidFactorsItemsPerPerson
                btnPrint.Enabled = (CurUser.Access.Kharid And 274877906944L) > 0
                btnShow.Enabled = (CurUser.Access.Kharid And 137438953472L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = False
                cbUsePishes.Checked = False
                cbUseKharid.Checked = True
                rbGroupByPersonOrder.Checked = True
                cbSummary.Checked = True
            Case FactorReportType.Kharid
                Me.Text = "تهیه گزارش خرید"
                btnPrint.Enabled = (CurUser.Access.Kharid And 131072L) > 0
                btnShow.Enabled = (CurUser.Access.Kharid And 65536L) > 0
                cbUseFactors.Checked = False
                cbUseReturns.Checked = False
                cbUsePishes.Checked = False
                cbUseKharid.Checked = True
        End Select
        ' When neither button is enabled the form is never shown and the caller sees no dialog;
        ' menu items are synced only on this path.
        If btnPrint.Enabled OrElse btnShow.Enabled Then
            miPrint.Enabled = btnPrint.Enabled
            miShow.Enabled = btnShow.Enabled
            ' Example: for KharidFactors the header is the first RepTitle title, which differs
            ' from the default, so every occurrence of the default title in captions and tooltips
            ' is rewritten to it; for Factor the header equals the default and nothing is
            ' replaced.
            Dim header = RepTitle(RepType)
            If header <> "فروش" Then
                ' Only the form's direct children are visited; controls nested inside panels keep
                ' their original text and tooltips.
                For Each control As Control In Me.Controls
                    If control.Text.Contains("فروش") Then control.Text = control.Text.Replace("فروش", header)
                    If ToolTip1.GetToolTip(control).Contains("فروش") = True Then ToolTip1.SetToolTip(control, ToolTip1.GetToolTip(control).Replace("فروش", header))
                Next
            End If
            ' On first display this raises Load, whose caption assignments (the source checkboxes
            ' and cost-center/project texts) run after the replacement loop above and overwrite
            ' any replacement in those controls.
            Me.Show()
        End If
    End Sub

    Private Sub Factor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips all configuration and DataObj access while the form is hosted in the designer.
        If Me.DesignMode Then Exit Sub
        pnlCostCenter.Visible = AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter
        lblCostCenter.Text = AccTools.SharedData.AppConfig.DefDocument.CostCenter
        cbCostCenter.Text = "دارای " & AccTools.SharedData.AppConfig.DefDocument.CostCenter
        ' Drops one trailing colon so the configured label text, used with a colon in
        ' lblCostCenter, reads as a plain checkbox caption; cbProject gets the same treatment
        ' below.
        If cbCostCenter.Text.EndsWith(":") Then cbCostCenter.Text = cbCostCenter.Text.Substring(0, cbCostCenter.Text.Length - 1)

        pnlProject.Visible = AccTools.SharedData.AppConfig.DefDocument.ShowProject
        lblProject.Text = AccTools.SharedData.AppConfig.DefDocument.Project
        cbProject.Text = "دارای " & AccTools.SharedData.AppConfig.DefDocument.Project
        If cbProject.Text.EndsWith(":") Then cbProject.Text = cbProject.Text.Substring(0, cbProject.Text.Length - 1)
        ' Project labels longer than 10 characters switch to a smaller 7.5-point bold font;
        ' shorter ones keep the designer font.
        If lblProject.Text.Length > 10 Then lblProject.Font = New System.Drawing.Font("B Titr", 7.5!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(178, Byte))

        cbUseFactors.Text = AccTools.SharedData.AppConfig.Factor.FactorName
        cbUseGheirRasmi.Text = AccTools.SharedData.AppConfig.Factor.FactorGheiRasmiName
        cbUseKharid.Text = AccTools.SharedData.AppConfig.Factor.KharidName
        cbUsePishes.Text = AccTools.SharedData.AppConfig.Factor.PishFactorName
        cbUseReturns.Text = AccTools.SharedData.AppConfig.Factor.FactorReturnName

        ' Height starts at 635 and loses the full height of each hidden panel, e.g. with both
        ' panels hidden it becomes 635 - pnlCostCenter.Height - pnlProject.Height.
        Me.Height = 635
        If Not AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter Then Me.Height -= pnlCostCenter.Height
        If Not AccTools.SharedData.AppConfig.DefDocument.ShowProject Then Me.Height -= pnlProject.Height

        ' Only warns when there is no data; loading continues, so the date and number fields below
        ' are still filled from empty data.
        If DataObj.GetCount <= 0 Then FenletorLib.AzMsgBox.Show("اطلاعات خرید/فروش وجود ندارد، ابتدا صورتحساب‌های خرید/فروش را وارد نمایید", "توجه")

        Me.Cursor = Cursors.WaitCursor

        ' The range defaults to the earliest and latest dates DataObj reports; a result whose Year
        ' is 0 is replaced by a newly constructed PersianDate on the next lines.
        txtDateFrom.DateValue = New FenletorLib.PersianDate(DataObj.GetFirstDate(""))
        txtDateTo.DateValue = New FenletorLib.PersianDate(DataObj.GetLastDate())
        If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New FenletorLib.PersianDate
        If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New FenletorLib.PersianDate

        txtDocFrom.Value = 0
        ' Maximum is assigned before Value on both fields so each value lies within the new range;
        ' the defaults cover the whole range, from 0 up to the last document number.
        txtDocFrom.Maximum = CDec(DataObj.GetLastNumber)
        txtDocTo.Maximum = txtDocFrom.Maximum
        txtDocTo.Value = txtDocFrom.Maximum
        Me.Cursor = Cursors.Default
    End Sub

    Private Function CheckValidatation() As Boolean
        Return True
    End Function
End Class
