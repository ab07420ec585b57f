<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowDocItem2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components2 IsNot Nothing Then
            components2.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components2 As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose2 = New System.Windows.Forms.Button()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtAccTitle = New System.Windows.Forms.TextBox()
        Me.txtAccCode = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlSystem = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtSystem = New System.Windows.Forms.TextBox()
        Me.Label = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlSystem.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose2
        '
        Me.btnClose2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose2.BackgroundImage = Global.AccWin.AccReports.My.Resources.Resources.IC_Cancel
        Me.btnClose2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose2.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose2.Location = New System.Drawing.Point(0, 0)
        Me.btnClose2.Name = "btnClose2"
        Me.btnClose2.Size = New System.Drawing.Size(24, 24)
        Me.btnClose2.TabIndex = 1
        Me.btnClose2.UseCompatibleTextRendering = True
        Me.btnClose2.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Controls.Add(Me.Panel)
        Me.pnlMain.Controls.Add(Me.Panel1)
        Me.pnlMain.Controls.Add(Me.pnlSystem)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(1, 1)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(576, 133)
        Me.pnlMain.TabIndex = 2
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.txtDescription)
        Me.Panel.Controls.Add(Me.Label1)
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel.Location = New System.Drawing.Point(0, 84)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(572, 42)
        Me.Panel.TabIndex = 5
        '
        'txtDescription
        '
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Font = New System.Drawing.Font("B Koodak", 14.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(517, 41)
        Me.txtDescription.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(517, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 42)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "شـرح:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtAccTitle)
        Me.Panel1.Controls.Add(Me.txtAccCode)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(572, 42)
        Me.Panel1.TabIndex = 4
        '
        'txtAccTitle
        '
        Me.txtAccTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAccTitle.Font = New System.Drawing.Font("B Koodak", 14.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtAccTitle.Location = New System.Drawing.Point(70, 0)
        Me.txtAccTitle.Name = "txtAccTitle"
        Me.txtAccTitle.ReadOnly = True
        Me.txtAccTitle.Size = New System.Drawing.Size(447, 41)
        Me.txtAccTitle.TabIndex = 0
        '
        'txtAccCode
        '
        Me.txtAccCode.AutoSize = True
        Me.txtAccCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtAccCode.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtAccCode.Font = New System.Drawing.Font("B Koodak", 14.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtAccCode.ForeColor = System.Drawing.Color.Navy
        Me.txtAccCode.Location = New System.Drawing.Point(0, 0)
        Me.txtAccCode.Name = "txtAccCode"
        Me.txtAccCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAccCode.Size = New System.Drawing.Size(70, 36)
        Me.txtAccCode.TabIndex = 3
        Me.txtAccCode.Text = "10-13"
        Me.txtAccCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(517, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 42)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "حساب:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSystem
        '
        Me.pnlSystem.Controls.Add(Me.Button1)
        Me.pnlSystem.Controls.Add(Me.txtSystem)
        Me.pnlSystem.Controls.Add(Me.Label)
        Me.pnlSystem.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSystem.Location = New System.Drawing.Point(0, 0)
        Me.pnlSystem.Name = "pnlSystem"
        Me.pnlSystem.Size = New System.Drawing.Size(572, 42)
        Me.pnlSystem.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.BackgroundImage = Global.AccWin.AccReports.My.Resources.Resources.IC_Cancel
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(-3, -2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.UseCompatibleTextRendering = True
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtSystem
        '
        Me.txtSystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSystem.Font = New System.Drawing.Font("B Koodak", 14.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSystem.Location = New System.Drawing.Point(0, 0)
        Me.txtSystem.Name = "txtSystem"
        Me.txtSystem.ReadOnly = True
        Me.txtSystem.Size = New System.Drawing.Size(517, 41)
        Me.txtSystem.TabIndex = 0
        '
        'Label
        '
        Me.Label.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label.ForeColor = System.Drawing.Color.Navy
        Me.Label.Location = New System.Drawing.Point(517, 0)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(55, 42)
        Me.Label.TabIndex = 1
        Me.Label.Text = "سیستم:"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShowDocItem2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.AccWin.AccReports.My.Resources.Resources.Background02
        Me.ClientSize = New System.Drawing.Size(578, 135)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.btnClose2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "ShowDocItem2"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMain.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.Panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlSystem.ResumeLayout(False)
        Me.pnlSystem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose2 As System.Windows.Forms.Button
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlSystem As System.Windows.Forms.Panel
    Friend WithEvents txtSystem As System.Windows.Forms.TextBox
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtAccTitle As System.Windows.Forms.TextBox
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAccCode As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
