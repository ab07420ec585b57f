<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocImport

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miExport = New System.Windows.Forms.MenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.daDocument = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.lblServerError = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbRepeatReplace = New System.Windows.Forms.RadioButton()
        Me.rbRepeatIgnore = New System.Windows.Forms.RadioButton()
        Me.rbRepeatNew = New System.Windows.Forms.RadioButton()
        Me.rbRepeatInsert = New System.Windows.Forms.RadioButton()
        Me.rbRepeatAutomatic = New System.Windows.Forms.RadioButton()
        Me.GroupBox4.SuspendLayout()
        Me.pnlKeys.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miExport})
        '
        'miExport
        '
        Me.miExport.Index = 0
        Me.miExport.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.miExport.Text = "ذخیره"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtFile)
        Me.GroupBox4.Controls.Add(Me.btnBrowse)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox4.Location = New System.Drawing.Point(5, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(594, 100)
        Me.GroupBox4.TabIndex = 23
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "فایل اسناد"
        '
        'txtFile
        '
        Me.txtFile.Text = My.MySettings.Default.LastDocExportFile
        Me.txtFile.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LastDocExportFile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFile.Location = New System.Drawing.Point(3, 34)
        Me.txtFile.MaxLength = 2000
        Me.txtFile.Multiline = True
        Me.txtFile.Name = "txtFile"
        Me.txtFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFile.Size = New System.Drawing.Size(588, 63)
        Me.txtFile.TabIndex = 3
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBrowse.Location = New System.Drawing.Point(2, 4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 24)
        Me.btnBrowse.TabIndex = 4
        Me.btnBrowse.Text = "انت&خاب..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(30, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnImport
        '
        Me.btnImport.BackColor = System.Drawing.SystemColors.Control
        Me.btnImport.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnImport.Location = New System.Drawing.Point(345, 2)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(215, 32)
        Me.btnImport.TabIndex = 1
        Me.btnImport.Text = "F10 - تایید (دریافت اسناد)"
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKeys.Controls.Add(Me.btnImport)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(5, 400)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(30, 2, 30, 2)
        Me.pnlKeys.Size = New System.Drawing.Size(594, 40)
        Me.pnlKeys.TabIndex = 9
        '
        'daDocument
        '
        Me.daDocument.SelectCommand = Me.SqlSelectCommand1
        Me.daDocument.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ViwDocument", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Number", "Number"), New System.Data.Common.DataColumnMapping("UserNumber", "UserNumber"), New System.Data.Common.DataColumnMapping("DocDate", "DocDate"), New System.Data.Common.DataColumnMapping("DocValue", "DocValue"), New System.Data.Common.DataColumnMapping("Expr2", "Expr2"), New System.Data.Common.DataColumnMapping("Flags", "Flags"), New System.Data.Common.DataColumnMapping("IsPermanent", "IsPermanent"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("HeaderID", "HeaderID"), New System.Data.Common.DataColumnMapping("TotalID", "TotalID"), New System.Data.Common.DataColumnMapping("ControlID", "ControlID"), New System.Data.Common.DataColumnMapping("DetailID1", "DetailID1"), New System.Data.Common.DataColumnMapping("DetailID2", "DetailID2"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("ShowOrder", "ShowOrder"), New System.Data.Common.DataColumnMapping("RelationID", "RelationID"), New System.Data.Common.DataColumnMapping("UpdateDate", "UpdateDate"), New System.Data.Common.DataColumnMapping("Updater", "Updater"), New System.Data.Common.DataColumnMapping("DocDatePer", "DocDatePer"), New System.Data.Common.DataColumnMapping("Selected", "Selected")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT     * FROM         ViwDocument WITH(NOLOCK) "
        '
        'FileDialog
        '
        Me.FileDialog.RestoreDirectory = True
        Me.FileDialog.SupportMultiDottedExtensions = True
        '
        'lblServerError
        '
        Me.lblServerError.BackColor = System.Drawing.Color.LightYellow
        Me.lblServerError.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblServerError.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblServerError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblServerError.Location = New System.Drawing.Point(5, 0)
        Me.lblServerError.Name = "lblServerError"
        Me.lblServerError.Size = New System.Drawing.Size(594, 60)
        Me.lblServerError.TabIndex = 25
        Me.lblServerError.Text = "تذكر:فقط بندهای سندها منتقل میشود و اطلاعات اضافی كه با فرم زده میشود مانند رسیدها و حواله" & ChrW(&H200C) & "های انبار، فاكتورهای فروش، اسناد دریافتنی و پرداختنی، ... منتقل نمی" & ChrW(&H200C) & "شوند"
        Me.lblServerError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(5, 160)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(594, 242)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "در صورت وجود سند تكراری:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbRepeatReplace)
        Me.Panel1.Controls.Add(Me.rbRepeatIgnore)
        Me.Panel1.Controls.Add(Me.rbRepeatNew)
        Me.Panel1.Controls.Add(Me.rbRepeatInsert)
        Me.Panel1.Controls.Add(Me.rbRepeatAutomatic)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 30, 0)
        Me.Panel1.Size = New System.Drawing.Size(588, 205)
        Me.Panel1.TabIndex = 2
        '
        'rbRepeatReplace
        '
        Me.rbRepeatReplace.AutoSize = True
        Me.rbRepeatReplace.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbRepeatReplace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRepeatReplace.Location = New System.Drawing.Point(0, 160)
        Me.rbRepeatReplace.Name = "rbRepeatReplace"
        Me.rbRepeatReplace.Padding = New System.Windows.Forms.Padding(3)
        Me.rbRepeatReplace.Size = New System.Drawing.Size(558, 40)
        Me.rbRepeatReplace.TabIndex = 3
        Me.rbRepeatReplace.Text = "سند موجود حذف و سند دریافتی جایگزین شود."
        Me.rbRepeatReplace.UseVisualStyleBackColor = True
        '
        'rbRepeatIgnore
        '
        Me.rbRepeatIgnore.AutoSize = True
        Me.rbRepeatIgnore.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbRepeatIgnore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRepeatIgnore.Location = New System.Drawing.Point(0, 120)
        Me.rbRepeatIgnore.Name = "rbRepeatIgnore"
        Me.rbRepeatIgnore.Padding = New System.Windows.Forms.Padding(3)
        Me.rbRepeatIgnore.Size = New System.Drawing.Size(558, 40)
        Me.rbRepeatIgnore.TabIndex = 2
        Me.rbRepeatIgnore.Text = "از سند تكراری و بندهای مربوطه چشم پوشی شود."
        Me.rbRepeatIgnore.UseVisualStyleBackColor = True
        '
        'rbRepeatNew
        '
        Me.rbRepeatNew.AutoSize = True
        Me.rbRepeatNew.Checked = True
        Me.rbRepeatNew.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbRepeatNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRepeatNew.Location = New System.Drawing.Point(0, 80)
        Me.rbRepeatNew.Name = "rbRepeatNew"
        Me.rbRepeatNew.Padding = New System.Windows.Forms.Padding(3)
        Me.rbRepeatNew.Size = New System.Drawing.Size(558, 40)
        Me.rbRepeatNew.TabIndex = 1
        Me.rbRepeatNew.TabStop = True
        Me.rbRepeatNew.Text = "سند جدیدی با شماره جدید ایجاد شود."
        Me.rbRepeatNew.UseVisualStyleBackColor = True
        '
        'rbRepeatInsert
        '
        Me.rbRepeatInsert.AutoSize = True
        Me.rbRepeatInsert.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbRepeatInsert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRepeatInsert.Location = New System.Drawing.Point(0, 40)
        Me.rbRepeatInsert.Name = "rbRepeatInsert"
        Me.rbRepeatInsert.Padding = New System.Windows.Forms.Padding(3)
        Me.rbRepeatInsert.Size = New System.Drawing.Size(558, 40)
        Me.rbRepeatInsert.TabIndex = 0
        Me.rbRepeatInsert.Text = "بندهای سند دریافتی به انتهای سند موجود با همان شماره اضافه شوند."
        Me.rbRepeatInsert.UseVisualStyleBackColor = True
        '
        'rbRepeatAutomatic
        '
        Me.rbRepeatAutomatic.AutoSize = True
        Me.rbRepeatAutomatic.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbRepeatAutomatic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRepeatAutomatic.Location = New System.Drawing.Point(0, 0)
        Me.rbRepeatAutomatic.Name = "rbRepeatAutomatic"
        Me.rbRepeatAutomatic.Padding = New System.Windows.Forms.Padding(3)
        Me.rbRepeatAutomatic.Size = New System.Drawing.Size(558, 40)
        Me.rbRepeatAutomatic.TabIndex = 4
        Me.rbRepeatAutomatic.Text = "سیستم بصورت هوشمند تصمیم گیری كند."
        Me.rbRepeatAutomatic.UseVisualStyleBackColor = True
        '
        'DocImport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 31)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(604, 441)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblServerError)
        Me.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(700, 500)
        Me.MinimizeBox = False
        Me.Name = "DocImport"
        Me.Padding = New System.Windows.Forms.Padding(5, 0, 5, 1)
        Me.Text = "دریافت اسناد از فایل"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.pnlKeys.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents miExport As System.Windows.Forms.MenuItem
    Private WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents daDocument As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblServerError As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbRepeatIgnore As System.Windows.Forms.RadioButton
    Friend WithEvents rbRepeatNew As System.Windows.Forms.RadioButton
    Friend WithEvents rbRepeatInsert As System.Windows.Forms.RadioButton
    Friend WithEvents rbRepeatReplace As System.Windows.Forms.RadioButton
    Friend WithEvents rbRepeatAutomatic As System.Windows.Forms.RadioButton
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
End Class
