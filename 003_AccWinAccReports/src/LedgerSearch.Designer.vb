Partial Class LedgerSearch
    Inherits AccWin.AccTools.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim PersianDate1 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim PersianDate2 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Me.txtNumTo = New FenletorLib.azNumericUpDown()
        Me.txtNumFrom = New FenletorLib.azNumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cbSearchFromStart = New System.Windows.Forms.CheckBox()
        Me.pnlByNumber = New System.Windows.Forms.Panel()
        Me.cbByNumber = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.miClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbByDate = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtValueFrom = New FenletorLib.AccCurrency()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtValueTo = New FenletorLib.AccCurrency()
        Me.pnlByDebit = New System.Windows.Forms.Panel()
        Me.cbByValue = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.Label = New System.Windows.Forms.Label()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.pnlByDate = New System.Windows.Forms.Panel()
        CType(Me.txtNumTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKeys.SuspendLayout()
        Me.pnlByNumber.SuspendLayout()
        Me.cmMain.SuspendLayout()
        Me.pnlByDebit.SuspendLayout()
        Me.pnlByDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumTo
        '
        Me.txtNumTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtNumTo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtNumTo.Location = New System.Drawing.Point(74, 0)
        Me.txtNumTo.Name = "txtNumTo"
        Me.txtNumTo.Size = New System.Drawing.Size(135, 33)
        Me.txtNumTo.TabIndex = 3
        '
        'txtNumFrom
        '
        Me.txtNumFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtNumFrom.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtNumFrom.Location = New System.Drawing.Point(237, 0)
        Me.txtNumFrom.Name = "txtNumFrom"
        Me.txtNumFrom.Size = New System.Drawing.Size(135, 33)
        Me.txtNumFrom.TabIndex = 1
        Me.txtNumFrom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(209, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(2)
        Me.Label3.Size = New System.Drawing.Size(28, 30)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "تا:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(372, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(2)
        Me.Label4.Size = New System.Drawing.Size(28, 30)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "از:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(117, 91)
        Me.txtDescription.MaxLength = 100
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(279, 33)
        Me.txtDescription.TabIndex = 1
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.Controls.Add(Me.btnClear)
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(0, 174)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(45, 2, 45, 2)
        Me.pnlKeys.Size = New System.Drawing.Size(510, 40)
        Me.pnlKeys.TabIndex = 7
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.SystemColors.Control
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(185, 2)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(140, 36)
        Me.btnClear.TabIndex = 1
        Me.btnClear.Text = "F1 - &خالی"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.SystemColors.Control
        Me.btnShow.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnShow.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShow.Location = New System.Drawing.Point(325, 2)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(140, 36)
        Me.btnShow.TabIndex = 0
        Me.btnShow.Text = "F2 - اعمال ج&ستجو"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(45, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(140, 36)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'cbSearchFromStart
        '
        Me.cbSearchFromStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSearchFromStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSearchFromStart.Location = New System.Drawing.Point(-13, 95)
        Me.cbSearchFromStart.Name = "cbSearchFromStart"
        Me.cbSearchFromStart.Size = New System.Drawing.Size(124, 25)
        Me.cbSearchFromStart.TabIndex = 0
        Me.cbSearchFromStart.Text = "جستجو از اول"
        '
        'pnlByNumber
        '
        Me.pnlByNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByNumber.Controls.Add(Me.txtNumTo)
        Me.pnlByNumber.Controls.Add(Me.Label3)
        Me.pnlByNumber.Controls.Add(Me.txtNumFrom)
        Me.pnlByNumber.Controls.Add(Me.Label4)
        Me.pnlByNumber.Enabled = False
        Me.pnlByNumber.Location = New System.Drawing.Point(0, 7)
        Me.pnlByNumber.Name = "pnlByNumber"
        Me.pnlByNumber.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlByNumber.Size = New System.Drawing.Size(400, 37)
        Me.pnlByNumber.TabIndex = 9
        '
        'cbByNumber
        '
        Me.cbByNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbByNumber.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbByNumber.Location = New System.Drawing.Point(402, 13)
        Me.cbByNumber.Name = "cbByNumber"
        Me.cbByNumber.Size = New System.Drawing.Size(103, 25)
        Me.cbByNumber.TabIndex = 8
        Me.cbByNumber.Text = "شماره سند:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(402, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(87, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "شرح حاوی:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmMain
        '
        Me.cmMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miShow, Me.miClear})
        Me.cmMain.Name = "cmMain"
        Me.cmMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmMain.Size = New System.Drawing.Size(165, 48)
        '
        'miShow
        '
        Me.miShow.Name = "miShow"
        Me.miShow.Size = New System.Drawing.Size(164, 22)
        Me.miShow.Text = "اعمال جستجو"
        '
        'miClear
        '
        Me.miClear.Name = "miClear"
        Me.miClear.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.miClear.Size = New System.Drawing.Size(164, 22)
        Me.miClear.Text = "خالی كردن فرم"
        '
        'cbByDate
        '
        Me.cbByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbByDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbByDate.Location = New System.Drawing.Point(402, 54)
        Me.cbByDate.Name = "cbByDate"
        Me.cbByDate.Size = New System.Drawing.Size(103, 25)
        Me.cbByDate.TabIndex = 10
        Me.cbByDate.Text = "تاریخ سند:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.Location = New System.Drawing.Point(370, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(2)
        Me.Label8.Size = New System.Drawing.Size(28, 30)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "از:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValueFrom
        '
        Me.txtValueFrom.AllowNegative = False
        Me.txtValueFrom.AllowThousands = True
        Me.txtValueFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtValueFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtValueFrom.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtValueFrom.Location = New System.Drawing.Point(208, 2)
        Me.txtValueFrom.Name = "txtValueFrom"
        Me.txtValueFrom.Size = New System.Drawing.Size(162, 33)
        Me.txtValueFrom.TabIndex = 3
        Me.txtValueFrom.Text = "0"
        Me.txtValueFrom.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label7.Location = New System.Drawing.Point(180, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(2)
        Me.Label7.Size = New System.Drawing.Size(28, 30)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "تا:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValueTo
        '
        Me.txtValueTo.AllowNegative = False
        Me.txtValueTo.AllowThousands = True
        Me.txtValueTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtValueTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtValueTo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtValueTo.Location = New System.Drawing.Point(18, 2)
        Me.txtValueTo.Name = "txtValueTo"
        Me.txtValueTo.Size = New System.Drawing.Size(162, 33)
        Me.txtValueTo.TabIndex = 1
        Me.txtValueTo.Text = "0"
        Me.txtValueTo.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'pnlByDebit
        '
        Me.pnlByDebit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDebit.Controls.Add(Me.txtValueTo)
        Me.pnlByDebit.Controls.Add(Me.Label7)
        Me.pnlByDebit.Controls.Add(Me.txtValueFrom)
        Me.pnlByDebit.Controls.Add(Me.Label8)
        Me.pnlByDebit.Enabled = False
        Me.pnlByDebit.Location = New System.Drawing.Point(0, 131)
        Me.pnlByDebit.Name = "pnlByDebit"
        Me.pnlByDebit.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlByDebit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlByDebit.Size = New System.Drawing.Size(400, 37)
        Me.pnlByDebit.TabIndex = 4
        '
        'cbByValue
        '
        Me.cbByValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbByValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbByValue.Location = New System.Drawing.Point(402, 137)
        Me.cbByValue.Name = "cbByValue"
        Me.cbByValue.Size = New System.Drawing.Size(103, 25)
        Me.cbByValue.TabIndex = 3
        Me.cbByValue.Text = "مبلغ:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(372, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(2)
        Me.Label1.Size = New System.Drawing.Size(28, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "از:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        PersianDate1.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateFrom.DateValue = PersianDate1
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtDateFrom.GeorgianStr = "2006/02/17"
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(237, 0)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(135, 37)
        Me.txtDateFrom.TabIndex = 1
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label.Location = New System.Drawing.Point(209, 0)
        Me.Label.Name = "Label"
        Me.Label.Padding = New System.Windows.Forms.Padding(2)
        Me.Label.Size = New System.Drawing.Size(28, 30)
        Me.Label.TabIndex = 0
        Me.Label.Text = "تا:"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        PersianDate2.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateTo.DateValue = PersianDate2
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtDateTo.GeorgianStr = "2006/02/17"
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(74, 0)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(135, 37)
        Me.txtDateTo.TabIndex = 3
        '
        'pnlByDate
        '
        Me.pnlByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDate.Controls.Add(Me.txtDateTo)
        Me.pnlByDate.Controls.Add(Me.Label)
        Me.pnlByDate.Controls.Add(Me.txtDateFrom)
        Me.pnlByDate.Controls.Add(Me.Label1)
        Me.pnlByDate.Enabled = False
        Me.pnlByDate.Location = New System.Drawing.Point(-4, 48)
        Me.pnlByDate.Name = "pnlByDate"
        Me.pnlByDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlByDate.Size = New System.Drawing.Size(400, 37)
        Me.pnlByDate.TabIndex = 11
        '
        'LedgerSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(9, 26)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(510, 214)
        Me.ContextMenuStrip = Me.cmMain
        Me.Controls.Add(Me.cbByValue)
        Me.Controls.Add(Me.pnlByDebit)
        Me.Controls.Add(Me.cbByDate)
        Me.Controls.Add(Me.cbByNumber)
        Me.Controls.Add(Me.cbSearchFromStart)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.pnlByNumber)
        Me.Controls.Add(Me.pnlByDate)
        Me.Controls.Add(Me.Label5)
        Me.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "LedgerSearch"
        Me.Text = "جستجو در گزارش"
        CType(Me.txtNumTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKeys.ResumeLayout(False)
        Me.pnlByNumber.ResumeLayout(False)
        Me.pnlByNumber.PerformLayout()
        Me.cmMain.ResumeLayout(False)
        Me.pnlByDebit.ResumeLayout(False)
        Me.pnlByDebit.PerformLayout()
        Me.pnlByDate.ResumeLayout(False)
        Me.pnlByDate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtNumTo As FenletorLib.azNumericUpDown
    Public WithEvents txtNumFrom As FenletorLib.azNumericUpDown
    Public WithEvents txtDescription As System.Windows.Forms.TextBox
    Public WithEvents cbSearchFromStart As System.Windows.Forms.CheckBox
    Friend WithEvents pnlByNumber As System.Windows.Forms.Panel
    Public WithEvents cbByNumber As System.Windows.Forms.CheckBox
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miClear As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents cbByDate As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtValueFrom As FenletorLib.AccCurrency
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtValueTo As FenletorLib.AccCurrency
    Friend WithEvents pnlByDebit As System.Windows.Forms.Panel
    Public WithEvents cbByValue As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents Label As System.Windows.Forms.Label
    Public WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents pnlByDate As System.Windows.Forms.Panel
    Friend WithEvents btnClear As System.Windows.Forms.Button
End Class
