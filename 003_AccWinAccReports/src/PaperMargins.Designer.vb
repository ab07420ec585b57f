<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaperMargins
    Inherits System.Windows.Forms.Form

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
        Me.pnlPaper = New System.Windows.Forms.Panel()
        Me.txtWidth = New FenletorLib.azNumericUpDown()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.txtHeight = New FenletorLib.azNumericUpDown()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.txtUp = New FenletorLib.azNumericUpDown()
        Me.lblUp = New System.Windows.Forms.Label()
        Me.txtDown = New FenletorLib.azNumericUpDown()
        Me.lblDown = New System.Windows.Forms.Label()
        Me.txtRight = New FenletorLib.azNumericUpDown()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.txtLeft = New FenletorLib.azNumericUpDown()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.cbPrintBackColor = New System.Windows.Forms.CheckBox()
        Me.btnBackgroundColor = New System.Windows.Forms.Button()
        Me.cbEvenColor = New System.Windows.Forms.CheckBox()
        Me.btnEvenColor = New System.Windows.Forms.Button()
        Me.lblDateSeparator = New System.Windows.Forms.Label()
        Me.txtDateSeparator = New System.Windows.Forms.TextBox()
        Me.cbPrintCentury = New System.Windows.Forms.CheckBox()
        Me.lblPrintFormat = New System.Windows.Forms.Label()
        Me.cbPrintFormat = New System.Windows.Forms.ComboBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.txtWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlPaper
        '
        Me.pnlPaper.BackColor = System.Drawing.Color.White
        Me.pnlPaper.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPaper.Location = New System.Drawing.Point(12, 12)
        Me.pnlPaper.Name = "pnlPaper"
        Me.pnlPaper.Size = New System.Drawing.Size(210, 148)
        Me.pnlPaper.TabIndex = 1
        '
        'lblWidth
        '
        Me.lblWidth.Location = New System.Drawing.Point(440, 12)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(100, 24)
        Me.lblWidth.TabIndex = 2
        Me.lblWidth.Text = "عرض کاغذ:"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(360, 12)
        Me.txtWidth.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(75, 24)
        Me.txtWidth.TabIndex = 3
        Me.txtWidth.Value = New Decimal(New Integer() {210, 0, 0, 0})
        '
        'lblHeight
        '
        Me.lblHeight.Location = New System.Drawing.Point(440, 42)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(100, 24)
        Me.lblHeight.TabIndex = 4
        Me.lblHeight.Text = "ارتفاع کاغذ:"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(360, 42)
        Me.txtHeight.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(75, 24)
        Me.txtHeight.TabIndex = 5
        Me.txtHeight.Value = New Decimal(New Integer() {148, 0, 0, 0})
        '
        'lblUp
        '
        Me.lblUp.Location = New System.Drawing.Point(440, 72)
        Me.lblUp.Name = "lblUp"
        Me.lblUp.Size = New System.Drawing.Size(100, 24)
        Me.lblUp.TabIndex = 6
        Me.lblUp.Text = "حاشیه بالا:"
        '
        'txtUp
        '
        Me.txtUp.Location = New System.Drawing.Point(360, 72)
        Me.txtUp.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtUp.Name = "txtUp"
        Me.txtUp.Size = New System.Drawing.Size(75, 24)
        Me.txtUp.TabIndex = 7
        Me.txtUp.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblDown
        '
        Me.lblDown.Location = New System.Drawing.Point(440, 102)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(100, 24)
        Me.lblDown.TabIndex = 8
        Me.lblDown.Text = "حاشیه پایین:"
        '
        'txtDown
        '
        Me.txtDown.Location = New System.Drawing.Point(360, 102)
        Me.txtDown.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtDown.Name = "txtDown"
        Me.txtDown.Size = New System.Drawing.Size(75, 24)
        Me.txtDown.TabIndex = 9
        Me.txtDown.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblRight
        '
        Me.lblRight.Location = New System.Drawing.Point(440, 132)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(100, 24)
        Me.lblRight.TabIndex = 10
        Me.lblRight.Text = "حاشیه راست:"
        '
        'txtRight
        '
        Me.txtRight.Location = New System.Drawing.Point(360, 132)
        Me.txtRight.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtRight.Name = "txtRight"
        Me.txtRight.Size = New System.Drawing.Size(75, 24)
        Me.txtRight.TabIndex = 11
        Me.txtRight.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblLeft
        '
        Me.lblLeft.Location = New System.Drawing.Point(440, 162)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(100, 24)
        Me.lblLeft.TabIndex = 12
        Me.lblLeft.Text = "حاشیه چپ:"
        '
        'txtLeft
        '
        Me.txtLeft.Location = New System.Drawing.Point(360, 162)
        Me.txtLeft.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.Size = New System.Drawing.Size(75, 24)
        Me.txtLeft.TabIndex = 13
        Me.txtLeft.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cbPrintBackColor
        '
        Me.cbPrintBackColor.Location = New System.Drawing.Point(330, 192)
        Me.cbPrintBackColor.Name = "cbPrintBackColor"
        Me.cbPrintBackColor.Size = New System.Drawing.Size(180, 24)
        Me.cbPrintBackColor.TabIndex = 14
        Me.cbPrintBackColor.Text = "رنگ زمینه مشخصات فروشنده"
        Me.cbPrintBackColor.UseVisualStyleBackColor = True
        '
        'btnBackgroundColor
        '
        Me.btnBackgroundColor.Location = New System.Drawing.Point(290, 192)
        Me.btnBackgroundColor.Name = "btnBackgroundColor"
        Me.btnBackgroundColor.Size = New System.Drawing.Size(32, 24)
        Me.btnBackgroundColor.TabIndex = 15
        '
        'cbEvenColor
        '
        Me.cbEvenColor.Location = New System.Drawing.Point(330, 222)
        Me.cbEvenColor.Name = "cbEvenColor"
        Me.cbEvenColor.Size = New System.Drawing.Size(180, 24)
        Me.cbEvenColor.TabIndex = 16
        Me.cbEvenColor.Text = "رنگ زمینه ردیف‌های زوج"
        Me.cbEvenColor.UseVisualStyleBackColor = True
        '
        'btnEvenColor
        '
        Me.btnEvenColor.Location = New System.Drawing.Point(290, 222)
        Me.btnEvenColor.Name = "btnEvenColor"
        Me.btnEvenColor.Size = New System.Drawing.Size(32, 24)
        Me.btnEvenColor.TabIndex = 17
        '
        'lblDateSeparator
        '
        Me.lblDateSeparator.Location = New System.Drawing.Point(440, 252)
        Me.lblDateSeparator.Name = "lblDateSeparator"
        Me.lblDateSeparator.Size = New System.Drawing.Size(100, 24)
        Me.lblDateSeparator.TabIndex = 18
        Me.lblDateSeparator.Text = "جداکننده تاریخ:"
        '
        'txtDateSeparator
        '
        Me.txtDateSeparator.Location = New System.Drawing.Point(400, 252)
        Me.txtDateSeparator.MaxLength = 1
        Me.txtDateSeparator.Name = "txtDateSeparator"
        Me.txtDateSeparator.Size = New System.Drawing.Size(35, 24)
        Me.txtDateSeparator.TabIndex = 19
        Me.txtDateSeparator.Text = "/"
        '
        'cbPrintCentury
        '
        Me.cbPrintCentury.Location = New System.Drawing.Point(290, 252)
        Me.cbPrintCentury.Name = "cbPrintCentury"
        Me.cbPrintCentury.Size = New System.Drawing.Size(100, 24)
        Me.cbPrintCentury.TabIndex = 20
        Me.cbPrintCentury.Text = "چاپ قرن"
        Me.cbPrintCentury.UseVisualStyleBackColor = True
        '
        'lblPrintFormat
        '
        Me.lblPrintFormat.Location = New System.Drawing.Point(440, 282)
        Me.lblPrintFormat.Name = "lblPrintFormat"
        Me.lblPrintFormat.Size = New System.Drawing.Size(100, 24)
        Me.lblPrintFormat.TabIndex = 21
        Me.lblPrintFormat.Text = "قالب چاپ:"
        '
        'cbPrintFormat
        '
        Me.cbPrintFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPrintFormat.Items.AddRange(New Object() {"طبق تنظیمات برنامه", "قالب قدیم 1", "قالب قدیم 2", "قالب مالیات جدید 3", "قالب مالیات جدید 4", "قالب قدیم 5"})
        Me.cbPrintFormat.Location = New System.Drawing.Point(290, 282)
        Me.cbPrintFormat.Name = "cbPrintFormat"
        Me.cbPrintFormat.Size = New System.Drawing.Size(145, 24)
        Me.cbPrintFormat.TabIndex = 22
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(450, 322)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 28)
        Me.btnOk.TabIndex = 23
        Me.btnOk.Text = "&تایید"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(350, 322)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PaperMargins
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScroll = True
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(560, 362)
        Me.Controls.Add(Me.pnlPaper)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.lblWidth)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.txtUp)
        Me.Controls.Add(Me.lblUp)
        Me.Controls.Add(Me.txtDown)
        Me.Controls.Add(Me.lblDown)
        Me.Controls.Add(Me.txtRight)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.txtLeft)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.cbPrintBackColor)
        Me.Controls.Add(Me.btnBackgroundColor)
        Me.Controls.Add(Me.cbEvenColor)
        Me.Controls.Add(Me.btnEvenColor)
        Me.Controls.Add(Me.lblDateSeparator)
        Me.Controls.Add(Me.txtDateSeparator)
        Me.Controls.Add(Me.cbPrintCentury)
        Me.Controls.Add(Me.lblPrintFormat)
        Me.Controls.Add(Me.cbPrintFormat)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PaperMargins"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اندازه کاغذ و حاشیه‌ها"
        CType(Me.txtWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlPaper As System.Windows.Forms.Panel
    Friend WithEvents txtWidth As FenletorLib.azNumericUpDown
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents txtHeight As FenletorLib.azNumericUpDown
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents txtUp As FenletorLib.azNumericUpDown
    Friend WithEvents lblUp As System.Windows.Forms.Label
    Friend WithEvents txtDown As FenletorLib.azNumericUpDown
    Friend WithEvents lblDown As System.Windows.Forms.Label
    Friend WithEvents txtRight As FenletorLib.azNumericUpDown
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents txtLeft As FenletorLib.azNumericUpDown
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents cbPrintBackColor As System.Windows.Forms.CheckBox
    Friend WithEvents btnBackgroundColor As System.Windows.Forms.Button
    Friend WithEvents cbEvenColor As System.Windows.Forms.CheckBox
    Friend WithEvents btnEvenColor As System.Windows.Forms.Button
    Friend WithEvents lblDateSeparator As System.Windows.Forms.Label
    Friend WithEvents txtDateSeparator As System.Windows.Forms.TextBox
    Friend WithEvents cbPrintCentury As System.Windows.Forms.CheckBox
    Friend WithEvents lblPrintFormat As System.Windows.Forms.Label
    Friend WithEvents cbPrintFormat As System.Windows.Forms.ComboBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
