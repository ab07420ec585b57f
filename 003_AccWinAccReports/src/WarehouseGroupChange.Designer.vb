<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarehouseGroupChange
    Inherits AccWin.AccTools.BaseFormRad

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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.btnOk = New Telerik.WinControls.UI.RadButton()
        Me.rbNetPrice = New System.Windows.Forms.RadioButton()
        Me.txtNetPrice = New FenletorLib.AccCurrency()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.cbGenDoc = New System.Windows.Forms.CheckBox()
        Me.cbRegenDoc = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbRecalculatePrice = New System.Windows.Forms.CheckBox()
        Me.txtRequest = New FenletorLib.AccCurrency()
        Me.rbRequest = New System.Windows.Forms.RadioButton()
        Me.RadProgressBar1 = New Telerik.WinControls.UI.RadProgressBar()
        Me.Panel1.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOk)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(2, 426)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me.Panel1.Size = New System.Drawing.Size(619, 38)
        Me.Panel1.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = My.Resources.Resources.CancelOver
        Me.btnCancel.Location = New System.Drawing.Point(30, 3)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.btnCancel.Size = New System.Drawing.Size(107, 32)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "ا&نصراف"
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOk.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Image = My.Resources.Resources.OkOver
        Me.btnOk.Location = New System.Drawing.Point(482, 3)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.btnOk.Size = New System.Drawing.Size(107, 32)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "&تاييد"
        '
        'rbNetPrice
        '
        Me.rbNetPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbNetPrice.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNetPrice.Location = New System.Drawing.Point(480, 124)
        Me.rbNetPrice.Margin = New System.Windows.Forms.Padding(2)
        Me.rbNetPrice.Name = "rbNetPrice"
        Me.rbNetPrice.Size = New System.Drawing.Size(127, 31)
        Me.rbNetPrice.TabIndex = 10
        Me.rbNetPrice.Text = "تـغـیـیـر فــی به:"
        Me.rbNetPrice.UseVisualStyleBackColor = True
        '
        'txtNetPrice
        '
        Me.txtNetPrice.AllowNegative = False
        Me.txtNetPrice.AllowThousands = True
        Me.txtNetPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetPrice.BackColor = System.Drawing.Color.White
        Me.txtNetPrice.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetPrice.Location = New System.Drawing.Point(351, 125)
        Me.txtNetPrice.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNetPrice.MaxLength = 15
        Me.txtNetPrice.Name = "txtNetPrice"
        Me.txtNetPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtNetPrice.Size = New System.Drawing.Size(131, 29)
        Me.txtNetPrice.TabIndex = 11
        Me.txtNetPrice.Text = "0"
        Me.txtNetPrice.Value = New Decimal(0)
        '
        'lblNote
        '
        Me.lblNote.BackColor = System.Drawing.Color.AntiqueWhite
        Me.lblNote.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNote.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Brown
        Me.lblNote.Location = New System.Drawing.Point(2, 2)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(619, 90)
        Me.lblNote.TabIndex = 1
        Me.lblNote.Text = "توجه: شما در حال تغيير 45 رسید هستيد." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "لطفاً دقت كنيد. این عملیات غ" &
    "یر قابل بازگشت است."
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbGenDoc
        '
        Me.cbGenDoc.AutoSize = True
        Me.cbGenDoc.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGenDoc.Location = New System.Drawing.Point(367, 234)
        Me.cbGenDoc.Margin = New System.Windows.Forms.Padding(2)
        Me.cbGenDoc.Name = "cbGenDoc"
        Me.cbGenDoc.Size = New System.Drawing.Size(240, 25)
        Me.cbGenDoc.TabIndex = 24
        Me.cbGenDoc.Text = "تولید اسناد رسیدهای اصلاح شده."
        Me.cbGenDoc.UseVisualStyleBackColor = True
        '
        'cbRegenDoc
        '
        Me.cbRegenDoc.AutoSize = True
        Me.cbRegenDoc.Checked = True
        Me.cbRegenDoc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRegenDoc.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRegenDoc.Location = New System.Drawing.Point(288, 283)
        Me.cbRegenDoc.Margin = New System.Windows.Forms.Padding(2)
        Me.cbRegenDoc.Name = "cbRegenDoc"
        Me.cbRegenDoc.Size = New System.Drawing.Size(319, 25)
        Me.cbRegenDoc.TabIndex = 25
        Me.cbRegenDoc.Text = "فقط اسناد رسیدهای دارای سند، بازتولید شود."
        Me.cbRegenDoc.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Info
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(2, 373)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(619, 53)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "قبل از تایید، لازم است سایرین از سیستم خارج شوند"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbRecalculatePrice
        '
        Me.cbRecalculatePrice.AutoSize = True
        Me.cbRecalculatePrice.Checked = True
        Me.cbRecalculatePrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRecalculatePrice.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRecalculatePrice.Location = New System.Drawing.Point(309, 332)
        Me.cbRecalculatePrice.Margin = New System.Windows.Forms.Padding(2)
        Me.cbRecalculatePrice.Name = "cbRecalculatePrice"
        Me.cbRecalculatePrice.Size = New System.Drawing.Size(298, 25)
        Me.cbRecalculatePrice.TabIndex = 27
        Me.cbRecalculatePrice.Text = "بازسازی فی حواله‌ها پس از اعمال تغییرات."
        Me.cbRecalculatePrice.UseVisualStyleBackColor = True
        '
        'txtRequest
        '
        Me.txtRequest.AllowNegative = False
        Me.txtRequest.AllowThousands = True
        Me.txtRequest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRequest.BackColor = System.Drawing.Color.White
        Me.txtRequest.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRequest.Location = New System.Drawing.Point(351, 180)
        Me.txtRequest.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRequest.MaxLength = 15
        Me.txtRequest.Name = "txtRequest"
        Me.txtRequest.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRequest.Size = New System.Drawing.Size(131, 29)
        Me.txtRequest.TabIndex = 29
        Me.txtRequest.Text = "0"
        Me.txtRequest.Value = New Decimal(0)
        '
        'rbRequest
        '
        Me.rbRequest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbRequest.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRequest.Location = New System.Drawing.Point(484, 179)
        Me.rbRequest.Margin = New System.Windows.Forms.Padding(2)
        Me.rbRequest.Name = "rbRequest"
        Me.rbRequest.Size = New System.Drawing.Size(123, 31)
        Me.rbRequest.TabIndex = 28
        Me.rbRequest.Text = "تغییـر مقدار به:"
        Me.rbRequest.UseVisualStyleBackColor = True
        '
        'RadProgressBar1
        '
        Me.RadProgressBar1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadProgressBar1.Location = New System.Drawing.Point(0, 360)
        Me.RadProgressBar1.Name = "RadProgressBar1"
        Me.RadProgressBar1.ProgressOrientation = Telerik.WinControls.ProgressOrientation.Right
        Me.RadProgressBar1.SeparatorColor1 = System.Drawing.Color.Maroon
        Me.RadProgressBar1.SeparatorColor2 = System.Drawing.Color.OliveDrab
        Me.RadProgressBar1.Size = New System.Drawing.Size(622, 22)
        Me.RadProgressBar1.SweepAngle = 45
        Me.RadProgressBar1.TabIndex = 30
        Me.RadProgressBar1.Text = "در حال بازسازی فی حواله‌ها"
        Me.RadProgressBar1.Value1 = 60
        Me.RadProgressBar1.Visible = False
        '
        'WarehouseGroupChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(623, 466)
        Me.Controls.Add(Me.RadProgressBar1)
        Me.Controls.Add(Me.txtRequest)
        Me.Controls.Add(Me.rbRequest)
        Me.Controls.Add(Me.cbRecalculatePrice)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbRegenDoc)
        Me.Controls.Add(Me.cbGenDoc)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtNetPrice)
        Me.Controls.Add(Me.rbNetPrice)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WarehouseGroupChange"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "تغيير گروهي سفارش‌ها"
        Me.Panel1.ResumeLayout(False)
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents rbNetPrice As RadioButton
    Friend WithEvents txtNetPrice As FenletorLib.AccCurrency
    Friend WithEvents lblNote As Label
    Friend WithEvents cbGenDoc As CheckBox
    Friend WithEvents cbRegenDoc As CheckBox
    Friend WithEvents btnOk As Telerik.WinControls.UI.RadButton
    Friend WithEvents Label1 As Label
    Friend WithEvents cbRecalculatePrice As CheckBox
    Friend WithEvents txtRequest As FenletorLib.AccCurrency
    Friend WithEvents rbRequest As RadioButton
    Friend WithEvents RadProgressBar1 As Telerik.WinControls.UI.RadProgressBar
End Class
