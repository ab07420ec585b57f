<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectAccounts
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

    Friend WithEvents acAccount1 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount2 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount3 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount4 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount5 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount6 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount7 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount8 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount9 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount10 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount11 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount12 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount13 As AccWin.AccTools.AccAccountFull
    Friend WithEvents acAccount14 As AccWin.AccTools.AccAccountFull
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.acAccount1 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount2 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount3 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount4 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount5 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount6 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount7 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount8 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount9 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount10 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount11 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount12 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount13 = New AccWin.AccTools.AccAccountFull()
        Me.acAccount14 = New AccWin.AccTools.AccAccountFull()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.pnlKeys.SuspendLayout()
        Me.SuspendLayout()
        '
        'acAccount1
        '
        Me.acAccount1.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount1.Location = New System.Drawing.Point(6, 32)
        Me.acAccount1.Name = "acAccount1"
        Me.acAccount1.Size = New System.Drawing.Size(448, 26)
        Me.acAccount1.TabIndex = 1
        '
        'acAccount2
        '
        Me.acAccount2.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount2.Location = New System.Drawing.Point(6, 58)
        Me.acAccount2.Name = "acAccount2"
        Me.acAccount2.Size = New System.Drawing.Size(448, 26)
        Me.acAccount2.TabIndex = 2
        '
        'acAccount3
        '
        Me.acAccount3.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount3.Location = New System.Drawing.Point(6, 84)
        Me.acAccount3.Name = "acAccount3"
        Me.acAccount3.Size = New System.Drawing.Size(448, 26)
        Me.acAccount3.TabIndex = 3
        '
        'acAccount4
        '
        Me.acAccount4.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount4.Location = New System.Drawing.Point(6, 110)
        Me.acAccount4.Name = "acAccount4"
        Me.acAccount4.Size = New System.Drawing.Size(448, 26)
        Me.acAccount4.TabIndex = 4
        '
        'acAccount5
        '
        Me.acAccount5.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount5.Location = New System.Drawing.Point(6, 136)
        Me.acAccount5.Name = "acAccount5"
        Me.acAccount5.Size = New System.Drawing.Size(448, 26)
        Me.acAccount5.TabIndex = 5
        '
        'acAccount6
        '
        Me.acAccount6.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount6.Location = New System.Drawing.Point(6, 162)
        Me.acAccount6.Name = "acAccount6"
        Me.acAccount6.Size = New System.Drawing.Size(448, 26)
        Me.acAccount6.TabIndex = 6
        '
        'acAccount7
        '
        Me.acAccount7.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount7.Location = New System.Drawing.Point(6, 188)
        Me.acAccount7.Name = "acAccount7"
        Me.acAccount7.Size = New System.Drawing.Size(448, 26)
        Me.acAccount7.TabIndex = 7
        '
        'acAccount8
        '
        Me.acAccount8.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount8.Location = New System.Drawing.Point(6, 214)
        Me.acAccount8.Name = "acAccount8"
        Me.acAccount8.Size = New System.Drawing.Size(448, 26)
        Me.acAccount8.TabIndex = 8
        '
        'acAccount9
        '
        Me.acAccount9.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount9.Location = New System.Drawing.Point(6, 240)
        Me.acAccount9.Name = "acAccount9"
        Me.acAccount9.Size = New System.Drawing.Size(448, 26)
        Me.acAccount9.TabIndex = 9
        '
        'acAccount10
        '
        Me.acAccount10.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount10.Location = New System.Drawing.Point(6, 266)
        Me.acAccount10.Name = "acAccount10"
        Me.acAccount10.Size = New System.Drawing.Size(448, 26)
        Me.acAccount10.TabIndex = 10
        '
        'acAccount11
        '
        Me.acAccount11.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount11.Location = New System.Drawing.Point(6, 292)
        Me.acAccount11.Name = "acAccount11"
        Me.acAccount11.Size = New System.Drawing.Size(448, 26)
        Me.acAccount11.TabIndex = 11
        '
        'acAccount12
        '
        Me.acAccount12.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount12.Location = New System.Drawing.Point(6, 318)
        Me.acAccount12.Name = "acAccount12"
        Me.acAccount12.Size = New System.Drawing.Size(448, 26)
        Me.acAccount12.TabIndex = 12
        '
        'acAccount13
        '
        Me.acAccount13.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount13.Location = New System.Drawing.Point(6, 344)
        Me.acAccount13.Name = "acAccount13"
        Me.acAccount13.Size = New System.Drawing.Size(448, 26)
        Me.acAccount13.TabIndex = 13
        '
        'acAccount14
        '
        Me.acAccount14.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount14.Location = New System.Drawing.Point(6, 370)
        Me.acAccount14.Name = "acAccount14"
        Me.acAccount14.Size = New System.Drawing.Size(448, 26)
        Me.acAccount14.TabIndex = 14
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOk.Location = New System.Drawing.Point(359, 4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(95, 32)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&تایید"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnClear.Location = New System.Drawing.Point(6, 4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(95, 32)
        Me.btnClear.TabIndex = 1
        Me.btnClear.Text = "&پاک کردن"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'pnlKeys
        '
        Me.pnlKeys.Controls.Add(Me.btnOk)
        Me.pnlKeys.Controls.Add(Me.btnClear)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(6, 402)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.pnlKeys.Size = New System.Drawing.Size(448, 40)
        Me.pnlKeys.TabIndex = 15
        '
        'SelectAccounts
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnOk
        Me.ClientSize = New System.Drawing.Size(460, 448)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.acAccount14)
        Me.Controls.Add(Me.acAccount13)
        Me.Controls.Add(Me.acAccount12)
        Me.Controls.Add(Me.acAccount11)
        Me.Controls.Add(Me.acAccount10)
        Me.Controls.Add(Me.acAccount9)
        Me.Controls.Add(Me.acAccount8)
        Me.Controls.Add(Me.acAccount7)
        Me.Controls.Add(Me.acAccount6)
        Me.Controls.Add(Me.acAccount5)
        Me.Controls.Add(Me.acAccount4)
        Me.Controls.Add(Me.acAccount3)
        Me.Controls.Add(Me.acAccount2)
        Me.Controls.Add(Me.acAccount1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectAccounts"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتخاب حساب"
        Me.pnlKeys.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
