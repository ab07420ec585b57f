<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowDocItem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DocItem As AccWin.AccTools.ucDocItems

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.DocItem = New AccWin.AccTools.ucDocItems()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose.BackgroundImage = Global.AccWin.AccReports.My.Resources.Resources.IC_Cancel
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(0, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(24, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.UseCompatibleTextRendering = True
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'DocItem
        '
        Me.DocItem.BackgroundImage = Global.AccWin.AccReports.My.Resources.Resources.Background02
        Me.DocItem.CostCenterName = "مرکز هزینه:"
        Me.DocItem.DeactiveHeight = 80
        Me.DocItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DocItem.Enabled = False
        Me.DocItem.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DocItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DocItem.IsSelected = False
        Me.DocItem.ItemBackColor = System.Drawing.SystemColors.Window
        Me.DocItem.ItemForeColor = System.Drawing.SystemColors.WindowText
        Me.DocItem.Location = New System.Drawing.Point(1, 1)
        Me.DocItem.Multiline = False
        Me.DocItem.Name = "DocItem"
        Me.DocItem.Padding = New System.Windows.Forms.Padding(1)
        Me.DocItem.ProjectName = "پروژه:"
        Me.DocItem.RelationNum = 0
        Me.DocItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DocItem.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DocItem.SelectedCostCenter = CType(0, Long)
        Me.DocItem.SelectedProject = CType(0, Long)
        Me.DocItem.SelectedRow = Nothing
        Me.DocItem.Size = New System.Drawing.Size(576, 136)
        Me.DocItem.TabIndex = 0
        Me.DocItem.TagCredit = Nothing
        Me.DocItem.TagDebit = Nothing
        Me.DocItem.ValueCredit = CType(0, Decimal)
        Me.DocItem.ValueDebit = CType(0, Decimal)
        Me.DocItem.WordWrap = False
        Me.DocItem.IsEditing = False
        '
        'ShowDocItem
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(578, 138)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.DocItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "ShowDocItem"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
