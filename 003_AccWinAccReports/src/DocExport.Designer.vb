<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocExport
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grdRegion As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents rbByDocNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbByDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtDocTo As FenletorLib.azNumericUpDown
    Friend WithEvents txtDocFrom As FenletorLib.azNumericUpDown
    Friend WithEvents pnlByDocNo As System.Windows.Forms.Panel
    Friend WithEvents pnlByDate As System.Windows.Forms.Panel

    Friend WithEvents miExport As System.Windows.Forms.MenuItem
    Private WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents daDocument As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents rbByAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbByUserNo As System.Windows.Forms.RadioButton
    Friend WithEvents pnlByUserNo As System.Windows.Forms.Panel
    Friend WithEvents txtUserTo As FenletorLib.azNumericUpDown
    Friend WithEvents txtUserFrom As FenletorLib.azNumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents FileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblServerError As System.Windows.Forms.Label
    Friend WithEvents cbUseAccountCode As System.Windows.Forms.CheckBox
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim txtDateTo_DateValue_Mi2an56 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim txtDateFrom_DateValue_Mi2an56 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Me.grdRegion = New System.Windows.Forms.GroupBox()
        Me.rbByUserNo = New System.Windows.Forms.RadioButton()
        Me.pnlByUserNo = New System.Windows.Forms.Panel()
        Me.txtUserTo = New FenletorLib.azNumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUserFrom = New FenletorLib.azNumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rbByAll = New System.Windows.Forms.RadioButton()
        Me.pnlByDocNo = New System.Windows.Forms.Panel()
        Me.txtDocTo = New FenletorLib.azNumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDocFrom = New FenletorLib.azNumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlByDate = New System.Windows.Forms.Panel()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.Label = New System.Windows.Forms.Label()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbByDocNo = New System.Windows.Forms.RadioButton()
        Me.rbByDate = New System.Windows.Forms.RadioButton()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miExport = New System.Windows.Forms.MenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.daDocument = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.FileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.lblServerError = New System.Windows.Forms.Label()
        Me.cbUseAccountCode = New System.Windows.Forms.CheckBox()
        Me.grdRegion.SuspendLayout()
        Me.pnlByUserNo.SuspendLayout()
        CType(Me.txtUserTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDocNo.SuspendLayout()
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDate.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.pnlKeys.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdRegion
        '
        Me.grdRegion.BackColor = System.Drawing.SystemColors.Control
        Me.grdRegion.Controls.Add(Me.rbByUserNo)
        Me.grdRegion.Controls.Add(Me.pnlByUserNo)
        Me.grdRegion.Controls.Add(Me.rbByAll)
        Me.grdRegion.Controls.Add(Me.pnlByDocNo)
        Me.grdRegion.Controls.Add(Me.pnlByDate)
        Me.grdRegion.Controls.Add(Me.rbByDocNo)
        Me.grdRegion.Controls.Add(Me.rbByDate)
        Me.grdRegion.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdRegion.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grdRegion.Location = New System.Drawing.Point(5, 70)
        Me.grdRegion.Name = "grdRegion"
        Me.grdRegion.Size = New System.Drawing.Size(624, 199)
        Me.grdRegion.TabIndex = 0
        Me.grdRegion.TabStop = False
        Me.grdRegion.Text = "محدوده اسناد"
        '
        'rbByUserNo
        '
        Me.rbByUserNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByUserNo.AutoSize = True
        Me.rbByUserNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByUserNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByUserNo.Location = New System.Drawing.Point(450, 154)
        Me.rbByUserNo.Name = "rbByUserNo"
        Me.rbByUserNo.Size = New System.Drawing.Size(166, 33)
        Me.rbByUserNo.TabIndex = 5
        Me.rbByUserNo.Text = "بر اساس شماره دستی:"
        '
        'pnlByUserNo
        '
        Me.pnlByUserNo.Controls.Add(Me.txtUserTo)
        Me.pnlByUserNo.Controls.Add(Me.Label5)
        Me.pnlByUserNo.Controls.Add(Me.txtUserFrom)
        Me.pnlByUserNo.Controls.Add(Me.Label6)
        Me.pnlByUserNo.Location = New System.Drawing.Point(9, 152)
        Me.pnlByUserNo.Name = "pnlByUserNo"
        Me.pnlByUserNo.Size = New System.Drawing.Size(441, 37)
        Me.pnlByUserNo.TabIndex = 6
        '
        'txtUserTo
        '
        Me.txtUserTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtUserTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtUserTo.Location = New System.Drawing.Point(17, 0)
        Me.txtUserTo.Name = "txtUserTo"
        Me.txtUserTo.Size = New System.Drawing.Size(140, 36)
        Me.txtUserTo.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(157, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 37)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "تا شماره:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserFrom
        '
        Me.txtUserFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtUserFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtUserFrom.Location = New System.Drawing.Point(229, 0)
        Me.txtUserFrom.Name = "txtUserFrom"
        Me.txtUserFrom.Size = New System.Drawing.Size(140, 36)
        Me.txtUserFrom.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(369, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 37)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "از شماره:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbByAll
        '
        Me.rbByAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByAll.Location = New System.Drawing.Point(486, 29)
        Me.rbByAll.Name = "rbByAll"
        Me.rbByAll.Size = New System.Drawing.Size(130, 28)
        Me.rbByAll.TabIndex = 4
        Me.rbByAll.Text = "همه اسناد"
        '
        'pnlByDocNo
        '
        Me.pnlByDocNo.Controls.Add(Me.txtDocTo)
        Me.pnlByDocNo.Controls.Add(Me.Label3)
        Me.pnlByDocNo.Controls.Add(Me.txtDocFrom)
        Me.pnlByDocNo.Controls.Add(Me.Label4)
        Me.pnlByDocNo.Location = New System.Drawing.Point(9, 106)
        Me.pnlByDocNo.Name = "pnlByDocNo"
        Me.pnlByDocNo.Size = New System.Drawing.Size(441, 38)
        Me.pnlByDocNo.TabIndex = 3
        '
        'txtDocTo
        '
        Me.txtDocTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDocTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocTo.Location = New System.Drawing.Point(17, 0)
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(140, 36)
        Me.txtDocTo.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(157, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 38)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "تا سند:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDocFrom
        '
        Me.txtDocFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDocFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocFrom.Location = New System.Drawing.Point(229, 0)
        Me.txtDocFrom.Name = "txtDocFrom"
        Me.txtDocFrom.Size = New System.Drawing.Size(140, 36)
        Me.txtDocFrom.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(369, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 38)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "از سـند:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlByDate
        '
        Me.pnlByDate.Controls.Add(Me.txtDateTo)
        Me.pnlByDate.Controls.Add(Me.Label)
        Me.pnlByDate.Controls.Add(Me.txtDateFrom)
        Me.pnlByDate.Controls.Add(Me.Label1)
        Me.pnlByDate.Location = New System.Drawing.Point(9, 65)
        Me.pnlByDate.Name = "pnlByDate"
        Me.pnlByDate.Size = New System.Drawing.Size(441, 37)
        Me.pnlByDate.TabIndex = 1
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        txtDateTo_DateValue_Mi2an56.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateTo.DateValue = txtDateTo_DateValue_Mi2an56
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateTo.GeorgianStr = "2006/02/17"
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(17, 0)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(140, 37)
        Me.txtDateTo.TabIndex = 3
        '
        'Label
        '
        Me.Label.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.Location = New System.Drawing.Point(157, 0)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(72, 37)
        Me.Label.TabIndex = 0
        Me.Label.Text = "تا تاریخ:"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        txtDateFrom_DateValue_Mi2an56.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateFrom.DateValue = txtDateFrom_DateValue_Mi2an56
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateFrom.GeorgianStr = "2006/02/17"
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(229, 0)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(140, 37)
        Me.txtDateFrom.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(369, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 37)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "از تاریخ: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbByDocNo
        '
        Me.rbByDocNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByDocNo.AutoSize = True
        Me.rbByDocNo.Checked = True
        Me.rbByDocNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByDocNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByDocNo.Location = New System.Drawing.Point(455, 109)
        Me.rbByDocNo.Name = "rbByDocNo"
        Me.rbByDocNo.Size = New System.Drawing.Size(161, 33)
        Me.rbByDocNo.TabIndex = 1
        Me.rbByDocNo.TabStop = True
        Me.rbByDocNo.Text = "بر اساس شماره اسناد:"
        '
        'rbByDate
        '
        Me.rbByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByDate.Location = New System.Drawing.Point(471, 69)
        Me.rbByDate.Name = "rbByDate"
        Me.rbByDate.Size = New System.Drawing.Size(145, 28)
        Me.rbByDate.TabIndex = 0
        Me.rbByDate.Text = "بر اساس تاریخ اسناد:"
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
        Me.GroupBox4.Location = New System.Drawing.Point(5, 269)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(624, 106)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "فایل اسناد (برای ذخیره)"
        '
        'txtFile
        '
        Me.txtFile.Text = My.MySettings.Default.LastDocExportFile
        Me.txtFile.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LastDocExportFile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFile.Location = New System.Drawing.Point(3, 32)
        Me.txtFile.MaxLength = 0
        Me.txtFile.Multiline = True
        Me.txtFile.Name = "txtFile"
        Me.txtFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFile.Size = New System.Drawing.Size(618, 71)
        Me.txtFile.TabIndex = 3
        '
        'btnBrowse
        '
        Me.btnBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBrowse.Location = New System.Drawing.Point(3, 0)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 32)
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
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(30, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 33)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.SystemColors.Control
        Me.btnExport.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExport.Location = New System.Drawing.Point(417, 2)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(173, 33)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "F10 - تایید (ذخیره اسناد)"
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKeys.Controls.Add(Me.btnExport)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(5, 419)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(30, 2, 30, 2)
        Me.pnlKeys.Size = New System.Drawing.Size(624, 41)
        Me.pnlKeys.TabIndex = 9
        '
        'daDocument
        '
        Me.daDocument.SelectCommand = Me.SqlSelectCommand1
        Me.daDocument.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ViwDocument", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Number", "Number"), New System.Data.Common.DataColumnMapping("UserNumber", "UserNumber"), New System.Data.Common.DataColumnMapping("DocDate", "DocDate"), New System.Data.Common.DataColumnMapping("DocValue", "DocValue"), New System.Data.Common.DataColumnMapping("Expr", "Expr"), New System.Data.Common.DataColumnMapping("Flags", "Flags"), New System.Data.Common.DataColumnMapping("IsPermanent", "IsPermanent"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("HeaderID", "HeaderID"), New System.Data.Common.DataColumnMapping("TotalID", "TotalID"), New System.Data.Common.DataColumnMapping("ControlID", "ControlID"), New System.Data.Common.DataColumnMapping("DetailID1", "DetailID1"), New System.Data.Common.DataColumnMapping("DetailID2", "DetailID2"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("ShowOrder", "ShowOrder"), New System.Data.Common.DataColumnMapping("RelationID", "RelationID"), New System.Data.Common.DataColumnMapping("UpdateDate", "UpdateDate"), New System.Data.Common.DataColumnMapping("Updater", "Updater"), New System.Data.Common.DataColumnMapping("DocDatePer", "DocDatePer"), New System.Data.Common.DataColumnMapping("Selected", "Selected")})})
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
        Me.lblServerError.Font = New System.Drawing.Font("B Titr", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblServerError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblServerError.Location = New System.Drawing.Point(5, 0)
        Me.lblServerError.Name = "lblServerError"
        Me.lblServerError.Size = New System.Drawing.Size(624, 70)
        Me.lblServerError.TabIndex = 5
        Me.lblServerError.Text = "تذكر:فقط بندهای سندها منتقل میشود و اطلاعات اضافی كه با فرم زده میشود مانند رسی" &
    "دها و حواله‌های انبار، فاكتورهای فروش، اسناد دریافتنی و پرداختنی، ... منتقل نمی" &
    "‌شوند"
        '
        'cbUseAccountCode
        '
        Me.cbUseAccountCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbUseAccountCode.AutoSize = True
        Me.cbUseAccountCode.Location = New System.Drawing.Point(147, 381)
        Me.cbUseAccountCode.Name = "cbUseAccountCode"
        Me.cbUseAccountCode.Size = New System.Drawing.Size(474, 32)
        Me.cbUseAccountCode.TabIndex = 6
        Me.cbUseAccountCode.Text = "برای حساب‌ها، کد حساب ذخیره شود. (مناسب برای انتقال به سیستم مشابه)"
        Me.cbUseAccountCode.UseVisualStyleBackColor = True
        '
        'DocExport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 29)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(634, 461)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.cbUseAccountCode)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.grdRegion)
        Me.Controls.Add(Me.lblServerError)
        Me.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(650, 500)
        Me.MinimizeBox = False
        Me.Name = "DocExport"
        Me.Padding = New System.Windows.Forms.Padding(5, 0, 5, 1)
        Me.Text = "ذخیره اسناد در فایل"
        Me.grdRegion.ResumeLayout(False)
        Me.grdRegion.PerformLayout()
        Me.pnlByUserNo.ResumeLayout(False)
        CType(Me.txtUserTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDocNo.ResumeLayout(False)
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDate.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.pnlKeys.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
