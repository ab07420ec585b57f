<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class POSCashPanel
    Inherits AccWin.AccTools.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Me.pnlByDate = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbByDate = New System.Windows.Forms.RadioButton()
        Me.rbByAll = New System.Windows.Forms.RadioButton()
        Me.grpRegion = New System.Windows.Forms.GroupBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cbCashNames = New System.Windows.Forms.ComboBox()
        Me.cbNewOnly = New System.Windows.Forms.CheckBox()
        Me.pnlByDate.SuspendLayout()
        Me.grpRegion.SuspendLayout()
        Me.pnlKeys.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlByDate
        '
        Me.pnlByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDate.Controls.Add(Me.Label1)
        Me.pnlByDate.Controls.Add(Me.txtDateTo)
        Me.pnlByDate.Controls.Add(Me.txtDateFrom)
        Me.pnlByDate.Controls.Add(Me.Label2)
        Me.pnlByDate.Location = New System.Drawing.Point(6, 57)
        Me.pnlByDate.Name = "pnlByDate"
        Me.pnlByDate.Size = New System.Drawing.Size(420, 36)
        Me.pnlByDate.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(343, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "از تاريخ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateTo
        '
        Me.txtDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        PersianDate1.GeorgianValue = New Date(2007, 1, 25, 16, 12, 6, 328)
        Me.txtDateTo.DateValue = PersianDate1
        Me.txtDateTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateTo.Location = New System.Drawing.Point(4, 4)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(140, 27)
        Me.txtDateTo.TabIndex = 3
        '
        'txtDateFrom
        '
        Me.txtDateFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        PersianDate2.GeorgianValue = New Date(2006, 2, 17, 22, 23, 37, 359)
        Me.txtDateFrom.DateValue = PersianDate2
        Me.txtDateFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateFrom.Location = New System.Drawing.Point(201, 4)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(140, 27)
        Me.txtDateFrom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(140, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 27)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تا تاريخ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbByDate
        '
        Me.rbByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByDate.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbByDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByDate.Location = New System.Drawing.Point(413, 62)
        Me.rbByDate.Name = "rbByDate"
        Me.rbByDate.Size = New System.Drawing.Size(119, 27)
        Me.rbByDate.TabIndex = 1
        Me.rbByDate.Text = "بر اساس تاريخ:"
        '
        'rbByAll
        '
        Me.rbByAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByAll.Checked = True
        Me.rbByAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByAll.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbByAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByAll.Location = New System.Drawing.Point(3, 26)
        Me.rbByAll.Name = "rbByAll"
        Me.rbByAll.Size = New System.Drawing.Size(528, 27)
        Me.rbByAll.TabIndex = 0
        Me.rbByAll.TabStop = True
        Me.rbByAll.Text = "ه&مه"
        '
        'grpRegion
        '
        Me.grpRegion.BackColor = System.Drawing.SystemColors.Control
        Me.grpRegion.Controls.Add(Me.rbByAll)
        Me.grpRegion.Controls.Add(Me.rbByDate)
        Me.grpRegion.Controls.Add(Me.pnlByDate)
        Me.grpRegion.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpRegion.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grpRegion.ForeColor = System.Drawing.Color.Black
        Me.grpRegion.Location = New System.Drawing.Point(2, 0)
        Me.grpRegion.Name = "grpRegion"
        Me.grpRegion.Size = New System.Drawing.Size(540, 100)
        Me.grpRegion.TabIndex = 9
        Me.grpRegion.TabStop = False
        Me.grpRegion.Text = "محدوده گزارش‌گيري"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(9, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnShow
        '
        Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShow.BackColor = System.Drawing.SystemColors.Control
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShow.Location = New System.Drawing.Point(421, 2)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(103, 32)
        Me.btnShow.TabIndex = 0
        Me.btnShow.Text = "F10 - ن&مايش"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Location = New System.Drawing.Point(313, 2)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(103, 32)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "F11 - چ&اپ"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKeys.Controls.Add(Me.btnPrint)
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(2, 179)
        Me.pnlKeys.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Size = New System.Drawing.Size(540, 40)
        Me.pnlKeys.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(455, 113)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(84, 34)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "نام صندوق:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCashNames
        '
        Me.cbCashNames.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCashNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCashNames.Enabled = False
        Me.cbCashNames.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbCashNames.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbCashNames.FormattingEnabled = True
        Me.cbCashNames.Items.AddRange(New Object() {"يك", "دو"})
        Me.cbCashNames.Location = New System.Drawing.Point(315, 113)
        Me.cbCashNames.Name = "cbCashNames"
        Me.cbCashNames.Size = New System.Drawing.Size(143, 31)
        Me.cbCashNames.TabIndex = 14
        '
        'cbNewOnly
        '
        Me.cbNewOnly.AutoSize = True
        Me.cbNewOnly.Checked = True
        Me.cbNewOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbNewOnly.Location = New System.Drawing.Point(226, 149)
        Me.cbNewOnly.Name = "cbNewOnly"
        Me.cbNewOnly.Size = New System.Drawing.Size(309, 23)
        Me.cbNewOnly.TabIndex = 15
        Me.cbNewOnly.Text = "فقط ثبت نشده‌ها (توليد سند نشده‌ها)"
        Me.cbNewOnly.UseVisualStyleBackColor = True
        '
        'POSCashPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(544, 221)
        Me.Controls.Add(Me.cbNewOnly)
        Me.Controls.Add(Me.cbCashNames)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.grpRegion)
        Me.MaximumSize = New System.Drawing.Size(552, 255)
        Me.MinimumSize = New System.Drawing.Size(552, 255)
        Me.Name = "POSCashPanel"
        Me.Padding = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.Text = "گزارش تفصيلي صندوق"
        Me.pnlByDate.ResumeLayout(False)
        Me.grpRegion.ResumeLayout(False)
        Me.pnlKeys.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlByDate As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Public WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents rbByDate As System.Windows.Forms.RadioButton
    Public WithEvents rbByAll As System.Windows.Forms.RadioButton
    Friend WithEvents grpRegion As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cbCashNames As System.Windows.Forms.ComboBox
    Friend WithEvents cbNewOnly As System.Windows.Forms.CheckBox
End Class
