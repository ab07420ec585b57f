<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SellFactorAnbarSelect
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
        Me.grdMain = New System.Windows.Forms.DataGridView()
        Me.dgcKeshti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcMojavez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcMojavezCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRemTonaj = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDarb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAnbarStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAnbarEnd1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAnbarEnd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAfzayeshType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcExpire = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcResidDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDown.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcKeshti, Me.dgcMojavez, Me.dgcMojavezCount, Me.dgcRemTonaj, Me.dgcDarb, Me.dgcSource, Me.dgcAnbarStart, Me.dgcAnbarEnd1, Me.dgcAnbarEnd2, Me.dgcAfzayeshType, Me.dgcExpire, Me.dgcResidDesc})
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.Location = New System.Drawing.Point(0, 0)
        Me.grdMain.MultiSelect = False
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.Size = New System.Drawing.Size(940, 262)
        Me.grdMain.TabIndex = 0
        '
        'dgcKeshti
        '
        Me.dgcKeshti.DataPropertyName = "Keshti"
        Me.dgcKeshti.HeaderText = "کشتی"
        Me.dgcKeshti.Name = "dgcKeshti"
        Me.dgcKeshti.Width = 110
        '
        'dgcMojavez
        '
        Me.dgcMojavez.DataPropertyName = "Mojavez"
        Me.dgcMojavez.HeaderText = "مجوز"
        Me.dgcMojavez.Name = "dgcMojavez"
        Me.dgcMojavez.Width = 90
        '
        'dgcMojavezCount
        '
        Me.dgcMojavezCount.DataPropertyName = "MojavezCount"
        Me.dgcMojavezCount.DefaultCellStyle.Format = "#,0.###"
        Me.dgcMojavezCount.HeaderText = "تناژ مجوز"
        Me.dgcMojavezCount.Name = "dgcMojavezCount"
        Me.dgcMojavezCount.Width = 80
        '
        'dgcRemTonaj
        '
        Me.dgcRemTonaj.DataPropertyName = "RemTonaj"
        Me.dgcRemTonaj.DefaultCellStyle.Format = "#,0.###"
        Me.dgcRemTonaj.HeaderText = "مانده"
        Me.dgcRemTonaj.Name = "dgcRemTonaj"
        Me.dgcRemTonaj.Width = 80
        '
        'dgcDarb
        '
        Me.dgcDarb.DataPropertyName = "Darb"
        Me.dgcDarb.HeaderText = "باربری"
        Me.dgcDarb.Name = "dgcDarb"
        Me.dgcDarb.Width = 90
        '
        'dgcSource
        '
        Me.dgcSource.DataPropertyName = "Source"
        Me.dgcSource.HeaderText = "مبدا"
        Me.dgcSource.Name = "dgcSource"
        Me.dgcSource.Width = 90
        '
        'dgcAnbarStart
        '
        Me.dgcAnbarStart.DataPropertyName = "AnbarStart"
        Me.dgcAnbarStart.HeaderText = "شروع انبارداری"
        Me.dgcAnbarStart.Name = "dgcAnbarStart"
        Me.dgcAnbarStart.Width = 80
        '
        'dgcAnbarEnd1
        '
        Me.dgcAnbarEnd1.DataPropertyName = "AnbarEnd1"
        Me.dgcAnbarEnd1.HeaderText = "پایان ۱"
        Me.dgcAnbarEnd1.Name = "dgcAnbarEnd1"
        Me.dgcAnbarEnd1.Width = 80
        '
        'dgcAnbarEnd2
        '
        Me.dgcAnbarEnd2.DataPropertyName = "AnbarEnd2"
        Me.dgcAnbarEnd2.HeaderText = "پایان ۲"
        Me.dgcAnbarEnd2.Name = "dgcAnbarEnd2"
        Me.dgcAnbarEnd2.Width = 80
        '
        'dgcAfzayeshType
        '
        Me.dgcAfzayeshType.DataPropertyName = "AfzayeshType"
        Me.dgcAfzayeshType.HeaderText = "نوع افزایش"
        Me.dgcAfzayeshType.Name = "dgcAfzayeshType"
        Me.dgcAfzayeshType.Width = 70
        '
        'dgcExpire
        '
        Me.dgcExpire.DataPropertyName = "Expire"
        Me.dgcExpire.HeaderText = "انقضا"
        Me.dgcExpire.Name = "dgcExpire"
        Me.dgcExpire.Width = 80
        '
        'dgcResidDesc
        '
        Me.dgcResidDesc.DataPropertyName = "ResidDesc"
        Me.dgcResidDesc.HeaderText = "توضیح"
        Me.dgcResidDesc.Name = "dgcResidDesc"
        Me.dgcResidDesc.Width = 120
        '
        'pnlDown
        '
        Me.pnlDown.Controls.Add(Me.btnOk)
        Me.pnlDown.Controls.Add(Me.btnCancel)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 262)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Size = New System.Drawing.Size(940, 40)
        Me.pnlDown.TabIndex = 1
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(478, 6)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 28)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&تایید"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(372, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'SellFactorAnbarSelect
        '
        Me.AcceptButton = Me.btnOk
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(940, 302)
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.pnlDown)
        Me.Name = "SellFactorAnbarSelect"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتخاب مجوز انبار"
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDown.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdMain As System.Windows.Forms.DataGridView
    Friend WithEvents dgcKeshti As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcMojavez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcMojavezCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRemTonaj As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDarb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAnbarStart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAnbarEnd1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAnbarEnd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAfzayeshType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcExpire As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcResidDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
