Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Telerik.WinControls.UI

''' <summary>
''' The print options dialog of the reports: the paper (PaperType), the printer, which rows
''' (all, marked, unmarked) and which pages to print, the order of the rows, and the options of
''' the report (alternate row colours, several lines per row, the print date).
''' </summary>
Public Class PrinterOptions
    Inherits BaseForm

    ''' <summary>The paper and its orientation.</summary>
    Public Enum PaperType
        ''' <summary>
        ''' Paper's getter and SetEnablePaper walk these in [Enum].GetValues order, which sorts by
        ''' value, so Custom (8) comes before A6 (9); A6 has no button of its own and PaperButton
        ''' gives it rbA4Portrait, so setting Paper to A6 reads back as A4Portrait.
        ''' </summary>
        A4Portrait = 0
        A4Landscape = 1
        A3Portrait = 2
        A3Landscape = 3
        A5Portrait = 4
        A5Landscape = 5
        LetterPotrait = 6
        LetterLandscape = 7
        A6 = 9
        ''' <summary>As the report lays itself out.</summary>
        Custom = 8
    End Enum

    ''' <summary>
    ''' WithEvents lets the Handles clauses of rbPrintOn_ToggleStateChanged and
    ''' txtPageFrom_ValueChanged attach as soon as InitializeComponent assigns each field.
    ''' </summary>
    Public WithEvents gbPaperType As RadGroupBox
    Public WithEvents rbA4Portrait As RadRadioButton
    Public WithEvents rbA4Landscape As RadRadioButton
    Public WithEvents rbA3Portrait As RadRadioButton
    Public WithEvents rbA3Landscape As RadRadioButton
    Public WithEvents rbA5Portrait As RadRadioButton
    Public WithEvents rbA5Landscape As RadRadioButton
    Public WithEvents rbLetterPotrait As RadRadioButton
    Public WithEvents rbLetterLandscape As RadRadioButton
    Public WithEvents rbCustom As RadRadioButton
    Public WithEvents gbPrintRegion As RadGroupBox
    Public WithEvents rbPrintAll As RadRadioButton
    Public WithEvents rbPrintSelected As RadRadioButton
    Public WithEvents rbPrintUnselected As RadRadioButton
    Public WithEvents gbSortOn As RadGroupBox
    Public WithEvents rbSortAsDefault As RadRadioButton
    Public WithEvents rbSortAsGrid As RadRadioButton
    Public WithEvents gbPrinter As RadGroupBox
    Public WithEvents rbPrintOn As RadRadioButton
    Public WithEvents rbPreview As RadRadioButton
    Public WithEvents cbPrinterList As ComboBox
    Public WithEvents pnlPages As Panel
    Public WithEvents rbPageAll As RadRadioButton
    Public WithEvents rbPageSelected As RadRadioButton
    Public WithEvents txtPageFrom As NumericUpDown
    Public WithEvents txtPageTo As NumericUpDown
    Public WithEvents cbUseAlternate As RadCheckBox
    Public WithEvents cbMultiLine As RadCheckBox
    Public WithEvents cbPrintDate As RadCheckBox
    Public WithEvents btnOk As RadButton
    Public WithEvents btnCancel As RadButton
    Public WithEvents lblNote As Label

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' InstalledPrinters lists printer names; a new PrinterSettings starts on the system's
        ' default printer, which is chosen when it is in the list, else the first entry; with no
        ' printers nothing is selected.
        For Each p As String In PrinterSettings.InstalledPrinters
            cbPrinterList.Items.Add(p)
        Next
        Dim DefaultPrinter As String = New PrinterSettings().PrinterName
        If cbPrinterList.Items.Contains(DefaultPrinter) Then cbPrinterList.SelectedItem = DefaultPrinter Else If cbPrinterList.Items.Count > 0 Then cbPrinterList.SelectedIndex = 0
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.gbPaperType = New RadGroupBox()
        Me.rbA4Portrait = New RadRadioButton()
        Me.rbA4Landscape = New RadRadioButton()
        Me.rbA3Portrait = New RadRadioButton()
        Me.rbA3Landscape = New RadRadioButton()
        Me.rbA5Portrait = New RadRadioButton()
        Me.rbA5Landscape = New RadRadioButton()
        Me.rbLetterPotrait = New RadRadioButton()
        Me.rbLetterLandscape = New RadRadioButton()
        Me.rbCustom = New RadRadioButton()
        Me.gbPrintRegion = New RadGroupBox()
        Me.rbPrintAll = New RadRadioButton()
        Me.rbPrintSelected = New RadRadioButton()
        Me.rbPrintUnselected = New RadRadioButton()
        Me.gbSortOn = New RadGroupBox()
        Me.rbSortAsDefault = New RadRadioButton()
        Me.rbSortAsGrid = New RadRadioButton()
        Me.gbPrinter = New RadGroupBox()
        Me.rbPrintOn = New RadRadioButton()
        Me.rbPreview = New RadRadioButton()
        Me.cbPrinterList = New ComboBox()
        Me.pnlPages = New Panel()
        Me.rbPageAll = New RadRadioButton()
        Me.rbPageSelected = New RadRadioButton()
        Me.txtPageFrom = New NumericUpDown()
        Me.txtPageTo = New NumericUpDown()
        Me.cbUseAlternate = New RadCheckBox()
        Me.cbMultiLine = New RadCheckBox()
        Me.cbPrintDate = New RadCheckBox()
        Me.btnOk = New RadButton()
        Me.btnCancel = New RadButton()
        Me.lblNote = New Label()
        Me.SuspendLayout()
        '
        'gbPaperType
        '
        Me.gbPaperType.Text = "نوع کاغذ"
        Me.gbPaperType.Location = New Point(250, 8)
        Me.gbPaperType.Size = New Size(230, 120)
        Me.gbPaperType.Height = 144
        AddRadio(Me.gbPaperType, Me.rbA4Portrait, "A4 عمودی", 0, 0)
        AddRadio(Me.gbPaperType, Me.rbA4Landscape, "A4 افقی", 0, 1)
        AddRadio(Me.gbPaperType, Me.rbA3Portrait, "A3 عمودی", 0, 2)
        AddRadio(Me.gbPaperType, Me.rbA3Landscape, "A3 افقی", 1, 2)
        AddRadio(Me.gbPaperType, Me.rbA5Portrait, "A5 عمودی", 1, 0)
        AddRadio(Me.gbPaperType, Me.rbA5Landscape, "A5 افقی", 1, 1)
        AddRadio(Me.gbPaperType, Me.rbLetterPotrait, "Letter عمودی", 0, 3)
        AddRadio(Me.gbPaperType, Me.rbLetterLandscape, "Letter افقی", 1, 3)
        AddRadio(Me.gbPaperType, Me.rbCustom, "خودکار", 0, 4)
        Me.rbA4Portrait.IsChecked = True
        '
        'gbPrintRegion
        '
        Me.gbPrintRegion.Text = "ردیف‌ها"
        Me.gbPrintRegion.Location = New Point(250, 158)
        Me.gbPrintRegion.Size = New Size(230, 100)
        AddRadio(Me.gbPrintRegion, Me.rbPrintAll, "همه ردیف‌ها", 0, 0)
        AddRadio(Me.gbPrintRegion, Me.rbPrintSelected, "ردیف‌های انتخاب شده", 0, 1)
        AddRadio(Me.gbPrintRegion, Me.rbPrintUnselected, "ردیف‌های انتخاب نشده", 0, 2)
        Me.rbPrintAll.IsChecked = True
        '
        'gbSortOn
        '
        Me.gbSortOn.Text = "ترتیب"
        Me.gbSortOn.Location = New Point(250, 264)
        Me.gbSortOn.Size = New Size(230, 75)
        AddRadio(Me.gbSortOn, Me.rbSortAsDefault, "ترتیب گزارش", 0, 0)
        AddRadio(Me.gbSortOn, Me.rbSortAsGrid, "ترتیب لیست", 0, 1)
        Me.rbSortAsDefault.IsChecked = True
        '
        'gbPrinter
        '
        Me.gbPrinter.Text = "چاپگر"
        Me.gbPrinter.Location = New Point(8, 8)
        Me.gbPrinter.Size = New Size(236, 226)
        AddRadio(Me.gbPrinter, Me.rbPreview, "پیش نمایش", 0, 0)
        AddRadio(Me.gbPrinter, Me.rbPrintOn, "چاپ روی", 0, 1)
        Me.rbPreview.IsChecked = True
        Me.cbPrinterList.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cbPrinterList.Location = New Point(10, 84)
        Me.cbPrinterList.Size = New Size(216, 24)
        Me.gbPrinter.Controls.Add(Me.cbPrinterList)
        ' The page choice is a group of its own, in its panel.
        Me.pnlPages.Location = New Point(2, 112)
        Me.pnlPages.Size = New Size(232, 108)
        Me.gbPrinter.Controls.Add(Me.pnlPages)
        AddRadio(Me.pnlPages, Me.rbPageAll, "همه صفحه‌ها", 0, 0)
        AddRadio(Me.pnlPages, Me.rbPageSelected, "صفحه‌های", 0, 1)
        Me.rbPageAll.IsChecked = True
        Me.txtPageFrom.Minimum = 1 : Me.txtPageFrom.Maximum = 100000 : Me.txtPageFrom.Value = 1
        Me.txtPageFrom.Location = New Point(80, 74) : Me.txtPageFrom.Size = New Size(60, 24)
        Me.txtPageTo.Minimum = 1 : Me.txtPageTo.Maximum = 100000 : Me.txtPageTo.Value = 1
        Me.txtPageTo.Location = New Point(10, 74) : Me.txtPageTo.Size = New Size(60, 24)
        Me.pnlPages.Controls.Add(Me.txtPageFrom)
        Me.pnlPages.Controls.Add(Me.txtPageTo)
        '
        'cbUseAlternate, cbMultiLine, cbPrintDate
        '
        Me.cbUseAlternate.Text = "رنگ یک در میان ردیف‌ها"
        Me.cbUseAlternate.Location = New Point(8, 244) : Me.cbUseAlternate.Size = New Size(236, 22)
        Me.cbMultiLine.Text = "شرح چند سطری"
        Me.cbMultiLine.Location = New Point(8, 268) : Me.cbMultiLine.Size = New Size(236, 22)
        Me.cbPrintDate.Text = "چاپ تاریخ چاپ"
        Me.cbPrintDate.Location = New Point(8, 292) : Me.cbPrintDate.Size = New Size(236, 22)
        Me.cbPrintDate.Checked = True
        '
        'btnOk, btnCancel
        '
        Me.btnOk.Text = "تأیید"
        Me.btnOk.DialogResult = DialogResult.OK
        Me.btnOk.Location = New Point(300, 385) : Me.btnOk.Size = New Size(85, 28)
        Me.btnCancel.Text = "انصراف"
        Me.btnCancel.DialogResult = DialogResult.Cancel
        Me.btnCancel.Location = New Point(395, 385) : Me.btnCancel.Size = New Size(85, 28)
        Me.lblNote.Location = New Point(8, 345) : Me.lblNote.Size = New Size(472, 36)
        Me.lblNote.ForeColor = Color.Maroon
        '
        'PrinterOptions
        '
        Me.AcceptButton = Me.btnOk
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New Size(490, 422)
        Me.Controls.AddRange(New Control() {Me.gbPaperType, Me.gbPrintRegion, Me.gbSortOn, Me.gbPrinter, Me.cbUseAlternate, Me.cbMultiLine, Me.cbPrintDate, Me.lblNote, Me.btnOk, Me.btnCancel})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrinterOptions"
        Me.RightToLeftLayout = True
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "تنظیمات چاپ"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Column 0 is placed on the right half, to suit the right-to-left form: in a box 230 wide,
    ''' column 0 starts at x 125 and column 1 at x 10, each 101 wide, and row 2 sits at y 70.
    ''' Box.Width must already be set before the call, as InitializeComponent does.
    ''' </summary>
    Private Shared Sub AddRadio(ByVal Box As Control, ByVal rb As RadRadioButton, ByVal Text As String, ByVal Column As Integer, ByVal Row As Integer)
        rb.Text = Text
        rb.Location = New Point(10 + (1 - Column) * (Box.Width \ 2), 22 + Row * 24)
        rb.Size = New Size(Box.Width \ 2 - 14, 22)
        Box.Controls.Add(rb)
    End Sub

    ''' <summary>
    ''' Every value not listed here, A4Portrait, A6 or one outside the enum, maps to rbA4Portrait.
    ''' </summary>
    Private Function PaperButton(ByVal Type As PaperType) As RadRadioButton
        Select Case Type
            Case PaperType.A4Landscape : Return rbA4Landscape
            Case PaperType.A3Portrait : Return rbA3Portrait
            Case PaperType.A3Landscape : Return rbA3Landscape
            Case PaperType.A5Portrait : Return rbA5Portrait
            Case PaperType.A5Landscape : Return rbA5Landscape
            Case PaperType.LetterPotrait : Return rbLetterPotrait
            Case PaperType.LetterLandscape : Return rbLetterLandscape
            Case PaperType.Custom : Return rbCustom
            Case Else : Return rbA4Portrait
        End Select
    End Function

    ''' <summary>The paper chosen.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Paper As PaperType
        Get
            ' The first value whose button is checked wins; with none checked the paper is
            ' A4Portrait.
            For Each t As PaperType In [Enum].GetValues(GetType(PaperType))
                If PaperButton(t).IsChecked Then Return t
            Next
            Return PaperType.A4Portrait
        End Get
        Set(ByVal value As PaperType)
            PaperButton(value).IsChecked = True
        End Set
    End Property

    ''' <summary>Offers a paper or not; a paper no longer offered is no longer chosen.</summary>
    Public Sub SetEnablePaper(ByVal Type As PaperType, ByVal Enabled As Boolean)
        ' rb is disabled before the loop, so the check moves to the first still-enabled button in
        ' enum order; when every button is disabled, rb stays checked.
        Dim rb As RadRadioButton = PaperButton(Type)
        rb.Enabled = Enabled
        If Not Enabled AndAlso rb.IsChecked Then
            For Each t As PaperType In [Enum].GetValues(GetType(PaperType))
                If PaperButton(t).Enabled Then PaperButton(t).IsChecked = True : Exit For
            Next
        End If
    End Sub

    ''' <summary>Rows of several lines (cbMultiLine).</summary>
    <Browsable(False)>
    Public Property MultiLine As Boolean
        Get
            Return cbMultiLine.Checked
        End Get
        Set(ByVal value As Boolean)
            cbMultiLine.Checked = value
        End Set
    End Property

    ''' <summary>Alternate rows in another colour (cbUseAlternate).</summary>
    <Browsable(False)>
    Public Property UseAlternate As Boolean
        Get
            Return cbUseAlternate.Checked
        End Get
        Set(ByVal value As Boolean)
            cbUseAlternate.Checked = value
        End Set
    End Property

    ''' <summary>A note shown on the dialog.</summary>
    <Browsable(False)>
    Public Property Note As String
        Get
            Return lblNote.Text
        End Get
        Set(ByVal value As String)
            lblNote.Text = value
        End Set
    End Property

    ''' <summary>The pages are printed on a printer (not shown first).</summary>
    Public ReadOnly Property PrintOnPrinter As Boolean
        Get
            ' False means preview (rbPreview), the two being the options of gbPrinter.
            Return rbPrintOn.IsChecked
        End Get
    End Property

    ''' <summary>
    ''' One handler serves both toggles: the printer list and the page choice are usable only when
    ''' printing on a printer, and the page bounds only when specific pages are chosen as well.
    ''' </summary>
    Private Sub rbPrintOn_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles rbPrintOn.ToggleStateChanged, rbPageSelected.ToggleStateChanged
        cbPrinterList.Enabled = rbPrintOn.IsChecked
        rbPageAll.Enabled = rbPrintOn.IsChecked
        rbPageSelected.Enabled = rbPrintOn.IsChecked
        txtPageFrom.Enabled = rbPrintOn.IsChecked AndAlso rbPageSelected.IsChecked
        txtPageTo.Enabled = txtPageFrom.Enabled
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' Runs the handler once with no event arguments, which it does not read, so the enabled
        ' states match the checks the dialog opens with, including any a caller set before showing
        ' it.
        rbPrintOn_ToggleStateChanged(Me, Nothing)
    End Sub

    Private Sub txtPageFrom_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPageFrom.ValueChanged
        ' Keeps From no greater than To by raising To, e.g. From 5 with To 3 makes To 5.
        If txtPageTo.Value < txtPageFrom.Value Then txtPageTo.Value = txtPageFrom.Value
    End Sub
End Class
