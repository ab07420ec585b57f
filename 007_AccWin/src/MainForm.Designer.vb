<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuAccounting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocuments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheque = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFactor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWarehouse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPOS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.stsMain = New System.Windows.Forms.StatusStrip()
        Me.lblCompany = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuMain.SuspendLayout()
        Me.stsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAccounting, Me.mnuDocuments, Me.mnuCheque, Me.mnuFactor, Me.mnuWarehouse, Me.mnuPOS, Me.mnuTools})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(984, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuAccounting
        '
        Me.mnuAccounting.Name = "mnuAccounting"
        Me.mnuAccounting.Text = "حسابداری"
        '
        'mnuDocuments
        '
        Me.mnuDocuments.Name = "mnuDocuments"
        Me.mnuDocuments.Text = "اسناد"
        '
        'mnuCheque
        '
        Me.mnuCheque.Name = "mnuCheque"
        Me.mnuCheque.Text = "چک"
        '
        'mnuFactor
        '
        Me.mnuFactor.Name = "mnuFactor"
        Me.mnuFactor.Text = "خرید و فروش"
        '
        'mnuWarehouse
        '
        Me.mnuWarehouse.Name = "mnuWarehouse"
        Me.mnuWarehouse.Text = "انبار"
        '
        'mnuPOS
        '
        Me.mnuPOS.Name = "mnuPOS"
        Me.mnuPOS.Text = "فروشگاه"
        '
        'mnuTools
        '
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Text = "ابزار"
        '
        'stsMain
        '
        Me.stsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCompany})
        Me.stsMain.Location = New System.Drawing.Point(0, 639)
        Me.stsMain.Name = "stsMain"
        Me.stsMain.Size = New System.Drawing.Size(984, 22)
        Me.stsMain.TabIndex = 1
        '
        'lblCompany
        '
        Me.lblCompany.Name = "lblCompany"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.stsMain)
        Me.Controls.Add(Me.mnuMain)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "حسابداری"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.stsMain.ResumeLayout(False)
        Me.stsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuAccounting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocuments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCheque As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFactor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWarehouse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPOS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stsMain As System.Windows.Forms.StatusStrip
    Friend WithEvents lblCompany As System.Windows.Forms.ToolStripStatusLabel
End Class
