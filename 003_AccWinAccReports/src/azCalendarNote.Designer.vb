<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class azCalendarNote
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.rbForOwn = New System.Windows.Forms.RadioButton()
        Me.rbForAll = New System.Windows.Forms.RadioButton()
        Me.rbForSelected = New System.Windows.Forms.RadioButton()
        Me.lbUsers = New System.Windows.Forms.CheckedListBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(5, 5)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(135, 29)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.btnOk)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 351)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(510, 39)
        Me.Panel1.TabIndex = 7
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(370, 5)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(135, 29)
        Me.btnOk.TabIndex = 0
        Me.btnOk.TabStop = False
        Me.btnOk.Text = "&تاييد (ثبت)"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'rbForOwn
        '
        Me.rbForOwn.AutoSize = True
        Me.rbForOwn.Checked = True
        Me.rbForOwn.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbForOwn.Location = New System.Drawing.Point(3, 32)
        Me.rbForOwn.Margin = New System.Windows.Forms.Padding(0)
        Me.rbForOwn.Name = "rbForOwn"
        Me.rbForOwn.Size = New System.Drawing.Size(310, 35)
        Me.rbForOwn.TabIndex = 4
        Me.rbForOwn.TabStop = True
        Me.rbForOwn.Text = "يادداشت براي &خودم"
        Me.rbForOwn.UseVisualStyleBackColor = True
        '
        'rbForAll
        '
        Me.rbForAll.AutoSize = True
        Me.rbForAll.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbForAll.Location = New System.Drawing.Point(3, 67)
        Me.rbForAll.Margin = New System.Windows.Forms.Padding(0)
        Me.rbForAll.Name = "rbForAll"
        Me.rbForAll.Size = New System.Drawing.Size(310, 35)
        Me.rbForAll.TabIndex = 5
        Me.rbForAll.Text = "يادداشت (پيغام) براي &همه"
        Me.rbForAll.UseVisualStyleBackColor = True
        '
        'rbForSelected
        '
        Me.rbForSelected.AutoSize = True
        Me.rbForSelected.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbForSelected.Location = New System.Drawing.Point(3, 102)
        Me.rbForSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.rbForSelected.Name = "rbForSelected"
        Me.rbForSelected.Size = New System.Drawing.Size(310, 35)
        Me.rbForSelected.TabIndex = 6
        Me.rbForSelected.Text = "يادداشت (پيغام) براي افراد &انتخاب شده"
        Me.rbForSelected.UseVisualStyleBackColor = True
        '
        'lbUsers
        '
        Me.lbUsers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbUsers.CheckOnClick = True
        Me.lbUsers.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbUsers.Enabled = False
        Me.lbUsers.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbUsers.FormattingEnabled = True
        Me.lbUsers.IntegralHeight = False
        Me.lbUsers.Items.AddRange(New Object() {"احمد احمدي", "محسن محمدي"})
        Me.lbUsers.Location = New System.Drawing.Point(313, 32)
        Me.lbUsers.Name = "lbUsers"
        Me.lbUsers.Size = New System.Drawing.Size(200, 216)
        Me.lbUsers.Sorted = True
        Me.lbUsers.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtSubject)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 205)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel2.Size = New System.Drawing.Size(310, 43)
        Me.Panel2.TabIndex = 0
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSubject.Location = New System.Drawing.Point(2, 2)
        Me.txtSubject.MaxLength = 200
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(227, 39)
        Me.txtSubject.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(229, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 31)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "   &موضوع:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtDescription)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 248)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel3.Size = New System.Drawing.Size(510, 103)
        Me.Panel3.TabIndex = 1
        '
        'txtDescription
        '
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Location = New System.Drawing.Point(2, 2)
        Me.txtDescription.MaxLength = 1000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(427, 99)
        Me.txtDescription.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Location = New System.Drawing.Point(429, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 31)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "تو&ضيحات:"
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNote.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNote.Location = New System.Drawing.Point(3, 3)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(279, 29)
        Me.lblNote.TabIndex = 3
        Me.lblNote.Text = "ثبت يادداشت براي روز دوشنبه  13 بهمن 1385"
        '
        'azCalendarNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 31.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(516, 393)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.rbForSelected)
        Me.Controls.Add(Me.rbForAll)
        Me.Controls.Add(Me.rbForOwn)
        Me.Controls.Add(Me.lbUsers)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblNote)
        Me.Font = New System.Drawing.Font("B Traffic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ForeColor = System.Drawing.Color.LightYellow
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 8, 4, 8)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "azCalendarNote"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ثبت يادداشت"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents rbForOwn As System.Windows.Forms.RadioButton
    Friend WithEvents rbForAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbForSelected As System.Windows.Forms.RadioButton
    Friend WithEvents lbUsers As System.Windows.Forms.CheckedListBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
