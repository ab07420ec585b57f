<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaperMargins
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
        Dim Label2 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Me.Panel1 = New AccWin.AccTools.RTLPanel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlPaper = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLeft = New FenletorLib.azNumericUpDown()
        Me.txtUp = New FenletorLib.azNumericUpDown()
        Me.txtRight = New FenletorLib.azNumericUpDown()
        Me.RtlPanel2 = New AccWin.AccTools.RTLPanel()
        Me.txtWidth = New FenletorLib.azNumericUpDown()
        Label2 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.pnlPaper.SuspendLayout()
        CType(Me.txtLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RtlPanel2.SuspendLayout()
        CType(Me.txtWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Dock = System.Windows.Forms.DockStyle.Top
        Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label2.Location = New System.Drawing.Point(0, 35)
        Label2.Margin = New System.Windows.Forms.Padding(3)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(412, 35)
        Label2.TabIndex = 13
        Label2.Text = "حاشيه" & ChrW(&H200C) & "ها: (به ميليمتر)"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Dock = System.Windows.Forms.DockStyle.Right
        Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label4.Location = New System.Drawing.Point(336, 3)
        Label4.Margin = New System.Windows.Forms.Padding(3)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(76, 29)
        Label4.TabIndex = 27
        Label4.Text = "عرض كاغذ"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Dock = System.Windows.Forms.DockStyle.Right
        Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label6.Location = New System.Drawing.Point(224, 3)
        Label6.Margin = New System.Windows.Forms.Padding(3)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(53, 29)
        Label6.TabIndex = 31
        Label6.Text = "ميليمتر"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Moccasin
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnOk)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 499)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(20, 2, 20, 2)
        Me.Panel1.Size = New System.Drawing.Size(412, 40)
        Me.Panel1.TabIndex = 2
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(308, 2)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 32)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&تاييد"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(20, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 32)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'pnlPaper
        '
        Me.pnlPaper.BackColor = System.Drawing.Color.DarkGray
        Me.pnlPaper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPaper.Controls.Add(Me.Label1)
        Me.pnlPaper.Location = New System.Drawing.Point(91, 73)
        Me.pnlPaper.Name = "pnlPaper"
        Me.pnlPaper.Padding = New System.Windows.Forms.Padding(12, 12, 12, 0)
        Me.pnlPaper.Size = New System.Drawing.Size(240, 400)
        Me.pnlPaper.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(212, 384)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ناحيه" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "باقي مانده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "جهت چاپ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLeft
        '
        Me.txtLeft.Location = New System.Drawing.Point(41, 246)
        Me.txtLeft.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtLeft.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.Size = New System.Drawing.Size(50, 27)
        Me.txtLeft.TabIndex = 15
        Me.txtLeft.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'txtUp
        '
        Me.txtUp.Location = New System.Drawing.Point(186, 45)
        Me.txtUp.Name = "txtUp"
        Me.txtUp.Size = New System.Drawing.Size(50, 27)
        Me.txtUp.TabIndex = 16
        Me.txtUp.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'txtRight
        '
        Me.txtRight.Location = New System.Drawing.Point(330, 246)
        Me.txtRight.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtRight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRight.Name = "txtRight"
        Me.txtRight.Size = New System.Drawing.Size(50, 27)
        Me.txtRight.TabIndex = 14
        Me.txtRight.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'RtlPanel2
        '
        Me.RtlPanel2.BackColor = System.Drawing.Color.Transparent
        Me.RtlPanel2.Controls.Add(Label6)
        Me.RtlPanel2.Controls.Add(Me.txtWidth)
        Me.RtlPanel2.Controls.Add(Label4)
        Me.RtlPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RtlPanel2.Location = New System.Drawing.Point(0, 0)
        Me.RtlPanel2.Name = "RtlPanel2"
        Me.RtlPanel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.RtlPanel2.Size = New System.Drawing.Size(412, 35)
        Me.RtlPanel2.TabIndex = 24
        '
        'txtWidth
        '
        Me.txtWidth.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtWidth.Enabled = False
        Me.txtWidth.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtWidth.Location = New System.Drawing.Point(277, 3)
        Me.txtWidth.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.txtWidth.Minimum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(59, 27)
        Me.txtWidth.TabIndex = 33
        Me.txtWidth.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'PaperMargins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cornsilk
        Me.ClientSize = New System.Drawing.Size(412, 539)
        Me.Controls.Add(Me.txtUp)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.RtlPanel2)
        Me.Controls.Add(Me.txtRight)
        Me.Controls.Add(Me.txtLeft)
        Me.Controls.Add(Me.pnlPaper)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PaperMargins"
        Me.Text = "تعيين اندازه و حاشيه كاغذ"
        Me.Panel1.ResumeLayout(False)
        Me.pnlPaper.ResumeLayout(False)
        CType(Me.txtLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RtlPanel2.ResumeLayout(False)
        Me.RtlPanel2.PerformLayout()
        CType(Me.txtWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As AccWin.AccTools.RTLPanel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlPaper As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLeft As FenletorLib.azNumericUpDown
    Friend WithEvents txtUp As FenletorLib.azNumericUpDown
    Friend WithEvents txtRight As FenletorLib.azNumericUpDown
    Friend WithEvents RtlPanel2 As AccWin.AccTools.RTLPanel
    Friend WithEvents txtWidth As FenletorLib.azNumericUpDown
End Class
