<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectSellFactorMeanDateType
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents cbTruckDate As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents cbTruckDateSellTime As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents cbTruckDateBuyTime As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents cbOrderDateSellTime As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents cbOrderDateBuyTime As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents cbRepeatAnswer As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents cbOrderDate As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents btnYes As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.cbRepeatAnswer = New Telerik.WinControls.UI.RadCheckBox()
        Me.cbTruckDate = New Telerik.WinControls.UI.RadRadioButton()
        Me.cbOrderDate = New Telerik.WinControls.UI.RadRadioButton()
        Me.cbTruckDateSellTime = New Telerik.WinControls.UI.RadRadioButton()
        Me.cbTruckDateBuyTime = New Telerik.WinControls.UI.RadRadioButton()
        Me.cbOrderDateSellTime = New Telerik.WinControls.UI.RadRadioButton()
        Me.cbOrderDateBuyTime = New Telerik.WinControls.UI.RadRadioButton()
        Me.pnlKeys.SuspendLayout()
        CType(Me.cbRepeatAnswer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTruckDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOrderDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTruckDateSellTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTruckDateBuyTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOrderDateSellTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOrderDateBuyTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(522, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شیوه محاسبه تاریخ برای بندهای مربوط به سفارشات:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnYes
        '
        Me.btnYes.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnYes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnYes.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnYes.Image = My.Resources.Resources.OkOver
        Me.btnYes.Location = New System.Drawing.Point(421, 2)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(81, 36)
        Me.btnYes.TabIndex = 0
        Me.btnYes.Text = "&تایید"
        Me.btnYes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.pnlKeys.Controls.Add(Me.btnYes)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.pnlKeys.Location = New System.Drawing.Point(0, 269)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(2, 2, 20, 2)
        Me.pnlKeys.Size = New System.Drawing.Size(522, 40)
        Me.pnlKeys.TabIndex = 7
        '
        'cbRepeatAnswer
        '
        Me.cbRepeatAnswer.AutoSize = False
        Me.cbRepeatAnswer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRepeatAnswer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cbRepeatAnswer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRepeatAnswer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbRepeatAnswer.Location = New System.Drawing.Point(0, 233)
        Me.cbRepeatAnswer.Name = "cbRepeatAnswer"
        Me.cbRepeatAnswer.Padding = New System.Windows.Forms.Padding(5)
        Me.cbRepeatAnswer.Size = New System.Drawing.Size(522, 36)
        Me.cbRepeatAnswer.TabIndex = 1
        Me.cbRepeatAnswer.Text = "از این انتخاب برای سوال‌های بعدی مشابه استفاده شود."
        Me.cbRepeatAnswer.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'cbTruckDate
        '
        Me.cbTruckDate.AutoSize = False
        Me.cbTruckDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbTruckDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTruckDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbTruckDate.Location = New System.Drawing.Point(0, 40)
        Me.cbTruckDate.Name = "cbTruckDate"
        Me.cbTruckDate.Padding = New System.Windows.Forms.Padding(5)
        Me.cbTruckDate.Size = New System.Drawing.Size(522, 30)
        Me.cbTruckDate.TabIndex = 1
        Me.cbTruckDate.Text = "از تاریخ خودرو استفاده شود."
        '
        'cbOrderDate
        '
        Me.cbOrderDate.AutoSize = False
        Me.cbOrderDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbOrderDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOrderDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbOrderDate.Location = New System.Drawing.Point(0, 70)
        Me.cbOrderDate.Name = "cbOrderDate"
        Me.cbOrderDate.Padding = New System.Windows.Forms.Padding(5)
        Me.cbOrderDate.Size = New System.Drawing.Size(522, 30)
        Me.cbOrderDate.TabIndex = 0
        Me.cbOrderDate.Text = "از تاریخ سفارش استفاده شود"
        '
        'cbTruckDateSellTime
        '
        Me.cbTruckDateSellTime.AutoSize = False
        Me.cbTruckDateSellTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbTruckDateSellTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbTruckDateSellTime.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTruckDateSellTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbTruckDateSellTime.Location = New System.Drawing.Point(0, 100)
        Me.cbTruckDateSellTime.Name = "cbTruckDateSellTime"
        Me.cbTruckDateSellTime.Padding = New System.Windows.Forms.Padding(5)
        Me.cbTruckDateSellTime.Size = New System.Drawing.Size(522, 30)
        Me.cbTruckDateSellTime.TabIndex = 3
        Me.cbTruckDateSellTime.Text = "از تاریخ خودرو بعلاوه «مدت فروش» استفاده شود."
        Me.cbTruckDateSellTime.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'cbTruckDateBuyTime
        '
        Me.cbTruckDateBuyTime.AutoSize = False
        Me.cbTruckDateBuyTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbTruckDateBuyTime.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTruckDateBuyTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbTruckDateBuyTime.Location = New System.Drawing.Point(0, 130)
        Me.cbTruckDateBuyTime.Name = "cbTruckDateBuyTime"
        Me.cbTruckDateBuyTime.Padding = New System.Windows.Forms.Padding(5)
        Me.cbTruckDateBuyTime.Size = New System.Drawing.Size(522, 30)
        Me.cbTruckDateBuyTime.TabIndex = 4
        Me.cbTruckDateBuyTime.Text = "از تاریخ خودرو بعلاوه «مدت خرید» استفاده شود."
        '
        'cbOrderDateSellTime
        '
        Me.cbOrderDateSellTime.AutoSize = False
        Me.cbOrderDateSellTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbOrderDateSellTime.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOrderDateSellTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbOrderDateSellTime.Location = New System.Drawing.Point(0, 160)
        Me.cbOrderDateSellTime.Name = "cbOrderDateSellTime"
        Me.cbOrderDateSellTime.Padding = New System.Windows.Forms.Padding(5)
        Me.cbOrderDateSellTime.Size = New System.Drawing.Size(522, 30)
        Me.cbOrderDateSellTime.TabIndex = 5
        Me.cbOrderDateSellTime.Text = "از تاریخ سفارش بعلاوه «مدت فروش» استفاده شود."
        '
        'cbOrderDateBuyTime
        '
        Me.cbOrderDateBuyTime.AutoSize = False
        Me.cbOrderDateBuyTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbOrderDateBuyTime.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOrderDateBuyTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbOrderDateBuyTime.Location = New System.Drawing.Point(0, 190)
        Me.cbOrderDateBuyTime.Name = "cbOrderDateBuyTime"
        Me.cbOrderDateBuyTime.Padding = New System.Windows.Forms.Padding(5)
        Me.cbOrderDateBuyTime.Size = New System.Drawing.Size(522, 30)
        Me.cbOrderDateBuyTime.TabIndex = 6
        Me.cbOrderDateBuyTime.Text = "از تاریخ سفارش بعلاوه «مدت خرید» استفاده شود."
        '
        'SelectSellFactorMeanDateType
        '
        Me.AcceptButton = Me.btnYes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(522, 309)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbRepeatAnswer)
        Me.Controls.Add(Me.cbOrderDateBuyTime)
        Me.Controls.Add(Me.cbOrderDateSellTime)
        Me.Controls.Add(Me.cbTruckDateBuyTime)
        Me.Controls.Add(Me.cbTruckDateSellTime)
        Me.Controls.Add(Me.cbOrderDate)
        Me.Controls.Add(Me.cbTruckDate)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectSellFactorMeanDateType"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = ""
        Me.pnlKeys.ResumeLayout(False)
        CType(Me.cbRepeatAnswer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTruckDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOrderDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTruckDateSellTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTruckDateBuyTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOrderDateSellTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOrderDateBuyTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
