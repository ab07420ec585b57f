Imports FenletorLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BalanceSearch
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cbSearchFromStart = New System.Windows.Forms.CheckBox()
        Me.pnlByValue = New System.Windows.Forms.Panel()
        Me.txtValueTo = New FenletorLib.AccCurrency()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtValueFrom = New FenletorLib.AccCurrency()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbByValue = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miShow = New System.Windows.Forms.MenuItem()
        Me.miClear = New System.Windows.Forms.MenuItem()
        Me.cbByRem = New System.Windows.Forms.CheckBox()
        Me.pnlByRem = New System.Windows.Forms.Panel()
        Me.txtRemTo = New FenletorLib.AccCurrency()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemFrom = New FenletorLib.AccCurrency()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlKeys.SuspendLayout()
        Me.pnlByValue.SuspendLayout()
        Me.pnlByRem.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(147, 7)
        Me.txtTitle.MaxLength = 100
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(170, 33)
        Me.txtTitle.TabIndex = 1
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.Controls.Add(Me.btnClear)
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(0, 135)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(20, 2, 20, 2)
        Me.pnlKeys.Size = New System.Drawing.Size(430, 32)
        Me.pnlKeys.TabIndex = 7
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.SystemColors.Control
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(146, 2)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(126, 28)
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
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShow.Location = New System.Drawing.Point(272, 2)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(138, 28)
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
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(20, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(126, 28)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'cbSearchFromStart
        '
        Me.cbSearchFromStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSearchFromStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSearchFromStart.Location = New System.Drawing.Point(3, 11)
        Me.cbSearchFromStart.Name = "cbSearchFromStart"
        Me.cbSearchFromStart.Size = New System.Drawing.Size(139, 25)
        Me.cbSearchFromStart.TabIndex = 0
        Me.cbSearchFromStart.Text = "جستجو از اول"
        '
        'pnlByValue
        '
        Me.pnlByValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByValue.Controls.Add(Me.txtValueTo)
        Me.pnlByValue.Controls.Add(Me.Label7)
        Me.pnlByValue.Controls.Add(Me.txtValueFrom)
        Me.pnlByValue.Controls.Add(Me.Label8)
        Me.pnlByValue.Enabled = False
        Me.pnlByValue.Location = New System.Drawing.Point(12, 53)
        Me.pnlByValue.Name = "pnlByValue"
        Me.pnlByValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlByValue.Size = New System.Drawing.Size(346, 35)
        Me.pnlByValue.TabIndex = 4
        '
        'txtValueTo
        '
        Me.txtValueTo.AllowNegative = False
        Me.txtValueTo.AllowThousands = True
        Me.txtValueTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtValueTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtValueTo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtValueTo.Location = New System.Drawing.Point(14, 0)
        Me.txtValueTo.Name = "txtValueTo"
        Me.txtValueTo.Size = New System.Drawing.Size(142, 33)
        Me.txtValueTo.TabIndex = 1
        Me.txtValueTo.Text = "0"
        Me.txtValueTo.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label7.Location = New System.Drawing.Point(156, 0)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 26)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "تا:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValueFrom
        '
        Me.txtValueFrom.AllowNegative = False
        Me.txtValueFrom.AllowThousands = True
        Me.txtValueFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtValueFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtValueFrom.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtValueFrom.Location = New System.Drawing.Point(180, 0)
        Me.txtValueFrom.Name = "txtValueFrom"
        Me.txtValueFrom.Size = New System.Drawing.Size(142, 33)
        Me.txtValueFrom.TabIndex = 3
        Me.txtValueFrom.Text = "0"
        Me.txtValueFrom.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.Location = New System.Drawing.Point(322, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 26)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "از:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbByValue
        '
        Me.cbByValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbByValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbByValue.Location = New System.Drawing.Point(333, 60)
        Me.cbByValue.Name = "cbByValue"
        Me.cbByValue.Size = New System.Drawing.Size(85, 20)
        Me.cbByValue.TabIndex = 3
        Me.cbByValue.Text = "مبلغ"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(315, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(104, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "شرح حاوی:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miShow, Me.miClear})
        '
        'miShow
        '
        Me.miShow.Index = 0
        Me.miShow.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.miShow.Text = "اعمال جستجو       F"
        '
        'miClear
        '
        Me.miClear.Index = 1
        Me.miClear.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miClear.Text = "خالی كردن صفحه  F1"
        '
        'cbByRem
        '
        Me.cbByRem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbByRem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbByRem.Location = New System.Drawing.Point(348, 100)
        Me.cbByRem.Name = "cbByRem"
        Me.cbByRem.Size = New System.Drawing.Size(70, 23)
        Me.cbByRem.TabIndex = 8
        Me.cbByRem.Text = "مانده"
        '
        'pnlByRem
        '
        Me.pnlByRem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByRem.Controls.Add(Me.txtRemTo)
        Me.pnlByRem.Controls.Add(Me.Label3)
        Me.pnlByRem.Controls.Add(Me.txtRemFrom)
        Me.pnlByRem.Controls.Add(Me.Label4)
        Me.pnlByRem.Enabled = False
        Me.pnlByRem.Location = New System.Drawing.Point(12, 94)
        Me.pnlByRem.Name = "pnlByRem"
        Me.pnlByRem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlByRem.Size = New System.Drawing.Size(346, 35)
        Me.pnlByRem.TabIndex = 9
        '
        'txtRemTo
        '
        Me.txtRemTo.AllowNegative = False
        Me.txtRemTo.AllowThousands = True
        Me.txtRemTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtRemTo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtRemTo.Location = New System.Drawing.Point(14, 0)
        Me.txtRemTo.Name = "txtRemTo"
        Me.txtRemTo.Size = New System.Drawing.Size(142, 33)
        Me.txtRemTo.TabIndex = 1
        Me.txtRemTo.Text = "0"
        Me.txtRemTo.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(156, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 26)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "تا:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemFrom
        '
        Me.txtRemFrom.AllowNegative = False
        Me.txtRemFrom.AllowThousands = True
        Me.txtRemFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtRemFrom.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtRemFrom.Location = New System.Drawing.Point(180, 0)
        Me.txtRemFrom.Name = "txtRemFrom"
        Me.txtRemFrom.Size = New System.Drawing.Size(142, 33)
        Me.txtRemFrom.TabIndex = 3
        Me.txtRemFrom.Text = "0"
        Me.txtRemFrom.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(322, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 26)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "از:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BalanceSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(430, 167)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.cbByRem)
        Me.Controls.Add(Me.pnlByRem)
        Me.Controls.Add(Me.pnlByValue)
        Me.Controls.Add(Me.cbSearchFromStart)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbByValue)
        Me.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "BalanceSearch"
        Me.Text = "جستجو در گزارش"
        Me.pnlKeys.ResumeLayout(False)
        Me.pnlByValue.ResumeLayout(False)
        Me.pnlByValue.PerformLayout()
        Me.pnlByRem.ResumeLayout(False)
        Me.pnlByRem.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtValueFrom As FenletorLib.AccCurrency
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtValueTo As FenletorLib.AccCurrency
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents cbSearchFromStart As System.Windows.Forms.CheckBox
    Friend WithEvents pnlByValue As System.Windows.Forms.Panel
    Friend WithEvents cbByValue As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents miShow As System.Windows.Forms.MenuItem
    Friend WithEvents miClear As System.Windows.Forms.MenuItem
    Friend WithEvents txtRemTo As FenletorLib.AccCurrency
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRemFrom As FenletorLib.AccCurrency
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlByRem As System.Windows.Forms.Panel
    Friend WithEvents cbByRem As System.Windows.Forms.CheckBox

End Class
