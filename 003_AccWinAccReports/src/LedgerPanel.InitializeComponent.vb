Partial Public Class LedgerPanel
    Inherits AccWin.AccTools.BaseForm
#Region " Windows Form Designer generated code "

  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim PersianDate1 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
    Dim PersianDate2 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
    Dim PersianDate3 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
    Dim PersianDate4 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
    Dim PersianDate5 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
    Me.Panel8 = New System.Windows.Forms.Panel()
    Me.acAccountTo = New AccWin.AccTools.AccAccountFull()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Panel7 = New System.Windows.Forms.Panel()
    Me.acAccount = New AccWin.AccTools.AccAccountFull()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.btnMoreAccount = New System.Windows.Forms.Button()
    Me.Panel6 = New System.Windows.Forms.Panel()
    Me.acGoodsType = New AccWin.AccTools.AccAccountFull()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Panel5 = New System.Windows.Forms.Panel()
    Me.txtDateNow = New AccWin.AccTools.AccDateFull()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.cbNotSumUnreciveableCheque = New System.Windows.Forms.CheckBox()
    Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
    Me.GroupBox4 = New System.Windows.Forms.GroupBox()
    Me.cbFullAccount = New System.Windows.Forms.CheckBox()
    Me.cbShowEndDate = New System.Windows.Forms.CheckBox()
    Me.pnlBriefByDate = New System.Windows.Forms.Panel()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtBriefByDateDays = New FenletorLib.azNumericUpDown()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.rbBriefByDate = New System.Windows.Forms.RadioButton()
    Me.rbBrief = New System.Windows.Forms.RadioButton()
    Me.rbDetailed = New System.Windows.Forms.RadioButton()
    Me.gbType = New System.Windows.Forms.GroupBox()
    Me.cbColapseFactors = New System.Windows.Forms.CheckBox()
    Me.cbColapseCheques = New System.Windows.Forms.CheckBox()
    Me.rbTypeUnCombined = New System.Windows.Forms.RadioButton()
    Me.rbTypeCombined = New System.Windows.Forms.RadioButton()
    Me.rbTypeNormal = New System.Windows.Forms.RadioButton()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.cbNote = New System.Windows.Forms.CheckBox()
    Me.cbPermanent = New System.Windows.Forms.CheckBox()
    Me.cbTerminator = New System.Windows.Forms.CheckBox()
    Me.cbInitial = New System.Windows.Forms.CheckBox()
    Me.cbSumOfPreviusePage = New System.Windows.Forms.CheckBox()
    Me.cbSumNonCashed = New System.Windows.Forms.CheckBox()
    Me.cbStandardBooks = New System.Windows.Forms.CheckBox()
    Me.txtEndDateTo = New AccWin.AccTools.AccDateFull()
    Me.txtEndDateFrom = New AccWin.AccTools.AccDateFull()
    Me.txtDocTo = New FenletorLib.azNumericUpDown()
    Me.txtDocFrom = New FenletorLib.azNumericUpDown()
    Me.txtDateTo = New AccWin.AccTools.AccDateFull()
    Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
    Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
    Me.daDocumentGoods = New System.Data.SqlClient.SqlDataAdapter()
    Me.cmMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.miShow = New System.Windows.Forms.ToolStripMenuItem()
    Me.miPrint = New System.Windows.Forms.ToolStripMenuItem()
    Me.cbCurYear = New System.Windows.Forms.CheckBox()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.pnlList = New System.Windows.Forms.Panel()
    Me.RadioButton1 = New System.Windows.Forms.RadioButton()
    Me.tcMain = New System.Windows.Forms.TabControl()
    Me.tpMain = New System.Windows.Forms.TabPage()
    Me.pnlTop = New System.Windows.Forms.Panel()
    Me.pnlByEnddate = New System.Windows.Forms.Panel()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.pnlByDocNoFrom = New System.Windows.Forms.Panel()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.pnlByDateFrom = New System.Windows.Forms.Panel()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.pnlByAll = New System.Windows.Forms.Panel()
    Me.pnlBy = New System.Windows.Forms.Panel()
    Me.rbByEndDate = New System.Windows.Forms.RadioButton()
    Me.rbByDocNo = New System.Windows.Forms.RadioButton()
    Me.rbByDate = New System.Windows.Forms.RadioButton()
    Me.rbByAll = New System.Windows.Forms.RadioButton()
    Me.tpUnit = New System.Windows.Forms.TabPage()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.tpCostCenter = New System.Windows.Forms.TabPage()
    Me.pnlProjectOption = New System.Windows.Forms.Panel()
    Me.rbProjectNaDar = New System.Windows.Forms.RadioButton()
    Me.rbProjectDar = New System.Windows.Forms.RadioButton()
    Me.rbProjectRange = New System.Windows.Forms.RadioButton()
    Me.pnlCostCenterOption = New System.Windows.Forms.Panel()
    Me.rbCostCenterNaDar = New System.Windows.Forms.RadioButton()
    Me.rbCostCenterDar = New System.Windows.Forms.RadioButton()
    Me.rbCostCenterRange = New System.Windows.Forms.RadioButton()
    Me.pnlProjectTo = New System.Windows.Forms.Panel()
    Me.acProjectTo = New AccWin.AccTools.AccAccountFull()
    Me.lblProjectTo = New System.Windows.Forms.Label()
    Me.pnlProjectFrom = New System.Windows.Forms.Panel()
    Me.acProjectFrom = New AccWin.AccTools.AccAccountFull()
    Me.lblProjectFrom = New System.Windows.Forms.Label()
    Me.pnlCostCenterTo = New System.Windows.Forms.Panel()
    Me.acCostCenterTo = New AccWin.AccTools.AccAccountFull()
    Me.lblCostCenterTo = New System.Windows.Forms.Label()
    Me.pnlCostCenterFrom = New System.Windows.Forms.Panel()
    Me.acCostCenterFrom = New AccWin.AccTools.AccAccountFull()
    Me.lblCostCenterFrom = New System.Windows.Forms.Label()
    Me.pnlKeys = New System.Windows.Forms.Panel()
    Me.btnPrint = New System.Windows.Forms.Button()
    Me.btnShow = New System.Windows.Forms.Button()
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.Panel8.SuspendLayout()
    Me.Panel7.SuspendLayout()
    Me.Panel6.SuspendLayout()
    Me.Panel5.SuspendLayout()
    Me.FlowLayoutPanel1.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    Me.pnlBriefByDate.SuspendLayout()
    CType(Me.txtBriefByDateDays, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gbType.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.cmMain.SuspendLayout()
    Me.tcMain.SuspendLayout()
    Me.tpMain.SuspendLayout()
    Me.pnlTop.SuspendLayout()
    Me.pnlByEnddate.SuspendLayout()
    Me.pnlByDocNoFrom.SuspendLayout()
    Me.pnlByDateFrom.SuspendLayout()
    Me.pnlBy.SuspendLayout()
    Me.tpUnit.SuspendLayout()
    Me.tpCostCenter.SuspendLayout()
    Me.pnlProjectOption.SuspendLayout()
    Me.pnlCostCenterOption.SuspendLayout()
    Me.pnlProjectTo.SuspendLayout()
    Me.pnlProjectFrom.SuspendLayout()
    Me.pnlCostCenterTo.SuspendLayout()
    Me.pnlCostCenterFrom.SuspendLayout()
    Me.pnlKeys.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel8
    '
    Me.Panel8.Controls.Add(Me.acAccountTo)
    Me.Panel8.Controls.Add(Me.Label5)
    Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel8.Location = New System.Drawing.Point(5, 459)
    Me.Panel8.Name = "Panel8"
    Me.Panel8.Padding = New System.Windows.Forms.Padding(3, 2, 3, 3)
    Me.Panel8.Size = New System.Drawing.Size(656, 30)
    Me.Panel8.TabIndex = 4
    '
    'acAccountTo
    '
    Me.acAccountTo.AccTotal = Nothing
    Me.acAccountTo.AccType = AccWin.AccTools.AccTypes.AccType.Undefined
    Me.acAccountTo.AutohideButtons = False
    Me.acAccountTo.BackColor = System.Drawing.SystemColors.Control
    Me.acAccountTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.acAccountTo.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
    Me.acAccountTo.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
    Me.acAccountTo.ControlIDs = Nothing
    Me.acAccountTo.Detail1IDs = Nothing
    Me.acAccountTo.Detail2IDs = Nothing
    Me.acAccountTo.Dock = System.Windows.Forms.DockStyle.Fill
    Me.acAccountTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.acAccountTo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.acAccountTo.Location = New System.Drawing.Point(3, 2)
    Me.acAccountTo.Name = "acAccountTo"
    Me.acAccountTo.ReadOnly = False
    Me.acAccountTo.Remaider = CType(1345, Decimal)
    Me.acAccountTo.RemaiderLabel = "مانده:"
    Me.acAccountTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.acAccountTo.SelectedRow = Nothing
    Me.acAccountTo.SelectionLevel = AccWin.AccTools.AccTypes.TextLength.Undefined
    Me.acAccountTo.SelectLeaf = False
    Me.acAccountTo.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
    Me.acAccountTo.ShowList = True
    Me.acAccountTo.ShowRemainder = False
    Me.acAccountTo.ShowSellectType = False
    Me.acAccountTo.Size = New System.Drawing.Size(581, 25)
    Me.acAccountTo.TabIndex = 1
    Me.acAccountTo.TabStop = False
    Me.acAccountTo.TotalIDs = Nothing
    '
    'Label5
    '
    Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label5.Location = New System.Drawing.Point(584, 2)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(69, 25)
    Me.Label5.TabIndex = 0
    Me.Label5.Text = "تا حساب:"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Panel7
    '
    Me.Panel7.Controls.Add(Me.acAccount)
    Me.Panel7.Controls.Add(Me.Label8)
    Me.Panel7.Controls.Add(Me.btnMoreAccount)
    Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel7.Location = New System.Drawing.Point(5, 429)
    Me.Panel7.Name = "Panel7"
    Me.Panel7.Padding = New System.Windows.Forms.Padding(3, 2, 3, 3)
    Me.Panel7.Size = New System.Drawing.Size(656, 30)
    Me.Panel7.TabIndex = 3
    '
    'acAccount
    '
    Me.acAccount.AccTotal = Nothing
    Me.acAccount.AccType = AccWin.AccTools.AccTypes.AccType.Undefined
    Me.acAccount.AutohideButtons = False
    Me.acAccount.BackColor = System.Drawing.SystemColors.Control
    Me.acAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.acAccount.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
    Me.acAccount.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
    Me.acAccount.ControlIDs = Nothing
    Me.acAccount.Detail1IDs = Nothing
    Me.acAccount.Detail2IDs = Nothing
    Me.acAccount.Dock = System.Windows.Forms.DockStyle.Fill
    Me.acAccount.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.acAccount.ForeColor = System.Drawing.SystemColors.ControlText
    Me.acAccount.Location = New System.Drawing.Point(32, 2)
    Me.acAccount.Name = "acAccount"
    Me.acAccount.ReadOnly = False
    Me.acAccount.Remaider = CType(1345, Decimal)
    Me.acAccount.RemaiderLabel = "مانده:"
    Me.acAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.acAccount.SelectedRow = Nothing
    Me.acAccount.SelectionLevel = AccWin.AccTools.AccTypes.TextLength.Undefined
    Me.acAccount.SelectLeaf = False
    Me.acAccount.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
    Me.acAccount.ShowList = True
    Me.acAccount.ShowRemainder = False
    Me.acAccount.ShowSellectType = False
    Me.acAccount.Size = New System.Drawing.Size(552, 25)
    Me.acAccount.TabIndex = 0
    Me.acAccount.TotalIDs = Nothing
    '
    'Label8
    '
    Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label8.Location = New System.Drawing.Point(584, 2)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(69, 25)
    Me.Label8.TabIndex = 0
    Me.Label8.Text = "حساب:"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'btnMoreAccount
    '
    Me.btnMoreAccount.Dock = System.Windows.Forms.DockStyle.Left
    Me.btnMoreAccount.Location = New System.Drawing.Point(3, 2)
    Me.btnMoreAccount.Name = "btnMoreAccount"
    Me.btnMoreAccount.Size = New System.Drawing.Size(29, 25)
    Me.btnMoreAccount.TabIndex = 2
    Me.btnMoreAccount.TabStop = False
    Me.btnMoreAccount.Text = ".&.."
    Me.btnMoreAccount.UseVisualStyleBackColor = True
    '
    'Panel6
    '
    Me.Panel6.Controls.Add(Me.acGoodsType)
    Me.Panel6.Controls.Add(Me.Label7)
    Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel6.Location = New System.Drawing.Point(5, 399)
    Me.Panel6.Name = "Panel6"
    Me.Panel6.Padding = New System.Windows.Forms.Padding(3, 2, 3, 3)
    Me.Panel6.Size = New System.Drawing.Size(656, 30)
    Me.Panel6.TabIndex = 2
    '
    'acGoodsType
    '
    Me.acGoodsType.AccTotal = Nothing
    Me.acGoodsType.AccType = AccWin.AccTools.AccTypes.AccType.Undefined
    Me.acGoodsType.AutohideButtons = False
    Me.acGoodsType.BackColor = System.Drawing.SystemColors.Control
    Me.acGoodsType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.acGoodsType.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
    Me.acGoodsType.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
    Me.acGoodsType.ControlIDs = Nothing
    Me.acGoodsType.Detail1IDs = Nothing
    Me.acGoodsType.Detail2IDs = Nothing
    Me.acGoodsType.Dock = System.Windows.Forms.DockStyle.Fill
    Me.acGoodsType.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.acGoodsType.ForeColor = System.Drawing.SystemColors.ControlText
    Me.acGoodsType.Location = New System.Drawing.Point(3, 2)
    Me.acGoodsType.Name = "acGoodsType"
    Me.acGoodsType.ReadOnly = False
    Me.acGoodsType.Remaider = CType(1345, Decimal)
    Me.acGoodsType.RemaiderLabel = "مانده:"
    Me.acGoodsType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.acGoodsType.SelectedRow = Nothing
    Me.acGoodsType.SelectionLevel = AccWin.AccTools.AccTypes.TextLength.Undefined
    Me.acGoodsType.SelectLeaf = False
    Me.acGoodsType.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
    Me.acGoodsType.ShowList = True
    Me.acGoodsType.ShowRemainder = False
    Me.acGoodsType.ShowSellectType = False
    Me.acGoodsType.Size = New System.Drawing.Size(581, 25)
    Me.acGoodsType.TabIndex = 1
    Me.acGoodsType.TotalIDs = Nothing
    '
    'Label7
    '
    Me.Label7.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label7.Location = New System.Drawing.Point(584, 2)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(69, 25)
    Me.Label7.TabIndex = 0
    Me.Label7.Text = "نوع كالا:"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Panel5
    '
    Me.Panel5.Controls.Add(Me.txtDateNow)
    Me.Panel5.Controls.Add(Me.Label6)
    Me.Panel5.Controls.Add(Me.cbNotSumUnreciveableCheque)
    Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel5.Location = New System.Drawing.Point(5, 366)
    Me.Panel5.Name = "Panel5"
    Me.Panel5.Padding = New System.Windows.Forms.Padding(3)
    Me.Panel5.Size = New System.Drawing.Size(656, 33)
    Me.Panel5.TabIndex = 1
    '
    'txtDateNow
    '
    Me.txtDateNow.BackColor = System.Drawing.SystemColors.Control
    Me.txtDateNow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    PersianDate1.GeorgianStr = "2006/02/17"
    PersianDate1.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
    PersianDate1.Ticks = CType(632757312000000000, Long)
    Me.txtDateNow.DateValue = PersianDate1
    Me.txtDateNow.Dock = System.Windows.Forms.DockStyle.Right
    Me.txtDateNow.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtDateNow.GeorgianStr = "2006/02/17"
    Me.txtDateNow.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
    Me.txtDateNow.IsShamsi = True
    Me.txtDateNow.Location = New System.Drawing.Point(173, 3)
    Me.txtDateNow.Mask = "00/00/00"
    Me.txtDateNow.Name = "txtDateNow"
    Me.txtDateNow.ReadOnly = False
    Me.txtDateNow.Size = New System.Drawing.Size(140, 27)
    Me.txtDateNow.TabIndex = 2
    '
    'Label6
    '
    Me.Label6.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Location = New System.Drawing.Point(313, 3)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(117, 27)
    Me.Label6.TabIndex = 1
    Me.Label6.Text = "تاریخ سررسید:"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cbNotSumUnreciveableCheque
    '
    Me.cbNotSumUnreciveableCheque.Dock = System.Windows.Forms.DockStyle.Right
    Me.cbNotSumUnreciveableCheque.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.cbNotSumUnreciveableCheque.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbNotSumUnreciveableCheque.Location = New System.Drawing.Point(430, 3)
    Me.cbNotSumUnreciveableCheque.Name = "cbNotSumUnreciveableCheque"
    Me.cbNotSumUnreciveableCheque.Size = New System.Drawing.Size(223, 27)
    Me.cbNotSumUnreciveableCheque.TabIndex = 0
    Me.cbNotSumUnreciveableCheque.Text = "چک‌های سررسید نشده جمع نشوند"
    Me.cbNotSumUnreciveableCheque.UseVisualStyleBackColor = True
    '
    'FlowLayoutPanel1
    '
    Me.FlowLayoutPanel1.AutoSize = True
    Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox4)
    Me.FlowLayoutPanel1.Controls.Add(Me.gbType)
    Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox3)
    Me.FlowLayoutPanel1.Controls.Add(Me.cbSumOfPreviusePage)
    Me.FlowLayoutPanel1.Controls.Add(Me.cbSumNonCashed)
    Me.FlowLayoutPanel1.Controls.Add(Me.cbStandardBooks)
    Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
    Me.FlowLayoutPanel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.FlowLayoutPanel1.Location = New System.Drawing.Point(5, 132)
    Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
    Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
    Me.FlowLayoutPanel1.Size = New System.Drawing.Size(656, 214)
    Me.FlowLayoutPanel1.TabIndex = 0
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.cbFullAccount)
    Me.GroupBox4.Controls.Add(Me.cbShowEndDate)
    Me.GroupBox4.Controls.Add(Me.pnlBriefByDate)
    Me.GroupBox4.Controls.Add(Me.rbBriefByDate)
    Me.GroupBox4.Controls.Add(Me.rbBrief)
    Me.GroupBox4.Controls.Add(Me.rbDetailed)
    Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
    Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ActiveCaption
    Me.GroupBox4.Location = New System.Drawing.Point(453, 3)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(200, 175)
    Me.GroupBox4.TabIndex = 0
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "فرم گزارش"
    '
    'cbFullAccount
    '
    Me.cbFullAccount.Dock = System.Windows.Forms.DockStyle.Top
    Me.cbFullAccount.Enabled = False
    Me.cbFullAccount.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbFullAccount.Location = New System.Drawing.Point(3, 145)
    Me.cbFullAccount.Name = "cbFullAccount"
    Me.cbFullAccount.Size = New System.Drawing.Size(194, 24)
    Me.cbFullAccount.TabIndex = 5
    Me.cbFullAccount.Text = "خلاصه سازی در آخرین سطح"
    Me.cbFullAccount.UseVisualStyleBackColor = True
    '
    'cbShowEndDate
    '
    Me.cbShowEndDate.Dock = System.Windows.Forms.DockStyle.Top
    Me.cbShowEndDate.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbShowEndDate.Location = New System.Drawing.Point(3, 121)
    Me.cbShowEndDate.Name = "cbShowEndDate"
    Me.cbShowEndDate.Size = New System.Drawing.Size(194, 24)
    Me.cbShowEndDate.TabIndex = 4
    Me.cbShowEndDate.Text = "نمایش ستون سررسید"
    Me.cbShowEndDate.UseVisualStyleBackColor = True
    '
    'pnlBriefByDate
    '
    Me.pnlBriefByDate.Controls.Add(Me.Label2)
    Me.pnlBriefByDate.Controls.Add(Me.txtBriefByDateDays)
    Me.pnlBriefByDate.Controls.Add(Me.Label1)
    Me.pnlBriefByDate.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlBriefByDate.Location = New System.Drawing.Point(3, 91)
    Me.pnlBriefByDate.Name = "pnlBriefByDate"
    Me.pnlBriefByDate.Padding = New System.Windows.Forms.Padding(3)
    Me.pnlBriefByDate.Size = New System.Drawing.Size(194, 30)
    Me.pnlBriefByDate.TabIndex = 3
    Me.pnlBriefByDate.Visible = False
    '
    'Label2
    '
    Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.Location = New System.Drawing.Point(6, 3)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(54, 24)
    Me.Label2.TabIndex = 2
    Me.Label2.Text = "روزه"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtBriefByDateDays
    '
    Me.txtBriefByDateDays.Dock = System.Windows.Forms.DockStyle.Right
    Me.txtBriefByDateDays.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtBriefByDateDays.Location = New System.Drawing.Point(60, 3)
    Me.txtBriefByDateDays.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
    Me.txtBriefByDateDays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.txtBriefByDateDays.Name = "txtBriefByDateDays"
    Me.txtBriefByDateDays.Size = New System.Drawing.Size(68, 23)
    Me.txtBriefByDateDays.TabIndex = 1
    Me.txtBriefByDateDays.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'Label1
    '
    Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(128, 3)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(63, 24)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "فاصله:"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'rbBriefByDate
    '
    Me.rbBriefByDate.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbBriefByDate.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbBriefByDate.Location = New System.Drawing.Point(3, 67)
    Me.rbBriefByDate.Name = "rbBriefByDate"
    Me.rbBriefByDate.Size = New System.Drawing.Size(194, 24)
    Me.rbBriefByDate.TabIndex = 2
    Me.rbBriefByDate.Text = "خلاصه به تفکیک تاریخ"
    '
    'rbBrief
    '
    Me.rbBrief.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbBrief.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbBrief.Location = New System.Drawing.Point(3, 43)
    Me.rbBrief.Name = "rbBrief"
    Me.rbBrief.Size = New System.Drawing.Size(194, 24)
    Me.rbBrief.TabIndex = 1
    Me.rbBrief.Text = "خلاصه به تفكیك سند"
    '
    'rbDetailed
    '
    Me.rbDetailed.Checked = True
    Me.rbDetailed.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbDetailed.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbDetailed.Location = New System.Drawing.Point(3, 19)
    Me.rbDetailed.Name = "rbDetailed"
    Me.rbDetailed.Size = New System.Drawing.Size(194, 24)
    Me.rbDetailed.TabIndex = 0
    Me.rbDetailed.TabStop = True
    Me.rbDetailed.Text = "تفصیلی"
    '
    'gbType
    '
    Me.gbType.Controls.Add(Me.cbColapseFactors)
    Me.gbType.Controls.Add(Me.cbColapseCheques)
    Me.gbType.Controls.Add(Me.rbTypeUnCombined)
    Me.gbType.Controls.Add(Me.rbTypeCombined)
    Me.gbType.Controls.Add(Me.rbTypeNormal)
    Me.gbType.Dock = System.Windows.Forms.DockStyle.Top
    Me.gbType.ForeColor = System.Drawing.SystemColors.ActiveCaption
    Me.gbType.Location = New System.Drawing.Point(247, 3)
    Me.gbType.Name = "gbType"
    Me.gbType.Size = New System.Drawing.Size(200, 150)
    Me.gbType.TabIndex = 1
    Me.gbType.TabStop = False
    Me.gbType.Text = "شیوه گزارش"
    '
    'cbColapseFactors
    '
    Me.cbColapseFactors.Dock = System.Windows.Forms.DockStyle.Top
    Me.cbColapseFactors.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbColapseFactors.Location = New System.Drawing.Point(3, 117)
    Me.cbColapseFactors.Name = "cbColapseFactors"
    Me.cbColapseFactors.Size = New System.Drawing.Size(194, 24)
    Me.cbColapseFactors.TabIndex = 4
    Me.cbColapseFactors.Text = "تركیب فاکتورهای فروش"
    Me.cbColapseFactors.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
    '
    'cbColapseCheques
    '
    Me.cbColapseCheques.Dock = System.Windows.Forms.DockStyle.Top
    Me.cbColapseCheques.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbColapseCheques.Location = New System.Drawing.Point(3, 93)
    Me.cbColapseCheques.Name = "cbColapseCheques"
    Me.cbColapseCheques.Size = New System.Drawing.Size(194, 24)
    Me.cbColapseCheques.TabIndex = 3
    Me.cbColapseCheques.Text = "تركیب چك‌های هر سند"
    '
    'rbTypeUnCombined
    '
    Me.rbTypeUnCombined.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbTypeUnCombined.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbTypeUnCombined.Location = New System.Drawing.Point(3, 69)
    Me.rbTypeUnCombined.Name = "rbTypeUnCombined"
    Me.rbTypeUnCombined.Size = New System.Drawing.Size(194, 24)
    Me.rbTypeUnCombined.TabIndex = 2
    Me.rbTypeUnCombined.Text = "ترکیبی (ادغام نشده)"
    '
    'rbTypeCombined
    '
    Me.rbTypeCombined.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbTypeCombined.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbTypeCombined.Location = New System.Drawing.Point(3, 45)
    Me.rbTypeCombined.Name = "rbTypeCombined"
    Me.rbTypeCombined.Size = New System.Drawing.Size(194, 24)
    Me.rbTypeCombined.TabIndex = 1
    Me.rbTypeCombined.Text = "تركیبی (ادغام شده)"
    '
    'rbTypeNormal
    '
    Me.rbTypeNormal.Checked = True
    Me.rbTypeNormal.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbTypeNormal.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbTypeNormal.Location = New System.Drawing.Point(3, 21)
    Me.rbTypeNormal.Name = "rbTypeNormal"
    Me.rbTypeNormal.Size = New System.Drawing.Size(194, 24)
    Me.rbTypeNormal.TabIndex = 0
    Me.rbTypeNormal.TabStop = True
    Me.rbTypeNormal.Text = "معمولی"
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.cbNote)
    Me.GroupBox3.Controls.Add(Me.cbPermanent)
    Me.GroupBox3.Controls.Add(Me.cbTerminator)
    Me.GroupBox3.Controls.Add(Me.cbInitial)
    Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
    Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ActiveCaption
    Me.GroupBox3.Location = New System.Drawing.Point(41, 3)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(200, 150)
    Me.GroupBox3.TabIndex = 2
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "استفاده از اسناد"
    '
    'cbNote
    '
    Me.cbNote.Dock = System.Windows.Forms.DockStyle.Top
    Me.cbNote.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbNote.Location = New System.Drawing.Point(3, 93)
    Me.cbNote.Name = "cbNote"
    Me.cbNote.Size = New System.Drawing.Size(194, 24)
    Me.cbNote.TabIndex = 3
    Me.cbNote.Text = "یادداشت"
    '
    'cbPermanent
    '
    Me.cbPermanent.Dock = System.Windows.Forms.DockStyle.Top
    Me.cbPermanent.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbPermanent.Location = New System.Drawing.Point(3, 69)
    Me.cbPermanent.Name = "cbPermanent"
    Me.cbPermanent.Size = New System.Drawing.Size(194, 24)
    Me.cbPermanent.TabIndex = 2
    Me.cbPermanent.Text = "قطعی شده"
    '
    'cbTerminator
    '
    Me.cbTerminator.Checked = True
    Me.cbTerminator.CheckState = System.Windows.Forms.CheckState.Checked
    Me.cbTerminator.Dock = System.Windows.Forms.DockStyle.Top
    Me.cbTerminator.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbTerminator.Location = New System.Drawing.Point(3, 45)
    Me.cbTerminator.Name = "cbTerminator"
    Me.cbTerminator.Size = New System.Drawing.Size(194, 24)
    Me.cbTerminator.TabIndex = 1
    Me.cbTerminator.Text = "اختتامیه"
    '
    'cbInitial
    '
    Me.cbInitial.Checked = True
    Me.cbInitial.CheckState = System.Windows.Forms.CheckState.Checked
    Me.cbInitial.Dock = System.Windows.Forms.DockStyle.Top
    Me.cbInitial.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbInitial.Location = New System.Drawing.Point(3, 21)
    Me.cbInitial.Name = "cbInitial"
    Me.cbInitial.Size = New System.Drawing.Size(194, 24)
    Me.cbInitial.TabIndex = 0
    Me.cbInitial.Text = "افتتاحیه"
    '
    'cbSumOfPreviusePage
    '
    Me.cbSumOfPreviusePage.Checked = True
    Me.cbSumOfPreviusePage.CheckState = System.Windows.Forms.CheckState.Checked
    Me.cbSumOfPreviusePage.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbSumOfPreviusePage.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.cbSumOfPreviusePage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbSumOfPreviusePage.Location = New System.Drawing.Point(473, 184)
    Me.cbSumOfPreviusePage.Name = "cbSumOfPreviusePage"
    Me.cbSumOfPreviusePage.Size = New System.Drawing.Size(180, 27)
    Me.cbSumOfPreviusePage.TabIndex = 3
    Me.cbSumOfPreviusePage.Text = "نقل به صفحه بعد"
    '
    'cbSumNonCashed
    '
    Me.cbSumNonCashed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cbSumNonCashed.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.cbSumNonCashed.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbSumNonCashed.Location = New System.Drawing.Point(238, 184)
    Me.cbSumNonCashed.Name = "cbSumNonCashed"
    Me.cbSumNonCashed.Size = New System.Drawing.Size(229, 27)
    Me.cbSumNonCashed.TabIndex = 4
    Me.cbSumNonCashed.Text = "چک‌های وصول نشده جمع نشوند"
    Me.cbSumNonCashed.UseVisualStyleBackColor = True
    '
    'cbStandardBooks
    '
    Me.cbStandardBooks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cbStandardBooks.Checked = True
    Me.cbStandardBooks.CheckState = System.Windows.Forms.CheckState.Checked
    Me.cbStandardBooks.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.cbStandardBooks.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cbStandardBooks.Location = New System.Drawing.Point(3, 184)
    Me.cbStandardBooks.Name = "cbStandardBooks"
    Me.cbStandardBooks.Size = New System.Drawing.Size(229, 27)
    Me.cbStandardBooks.TabIndex = 5
    Me.cbStandardBooks.Text = "به ترتیب استاندارد"
    Me.cbStandardBooks.UseVisualStyleBackColor = True
    '
    'txtEndDateTo
    '
    Me.txtEndDateTo.BackColor = System.Drawing.SystemColors.Control
    Me.txtEndDateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    PersianDate2.GeorgianStr = "2007/01/05"
    PersianDate2.GeorgianValue = New Date(2007, 1, 5, 0, 0, 0, 0)
    PersianDate2.Ticks = CType(633035520000000000, Long)
    Me.txtEndDateTo.DateValue = PersianDate2
    Me.txtEndDateTo.Dock = System.Windows.Forms.DockStyle.Right
    Me.txtEndDateTo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtEndDateTo.GeorgianStr = "2007/01/05"
    Me.txtEndDateTo.GeorgianValue = New Date(2007, 1, 5, 0, 0, 0, 0)
    Me.txtEndDateTo.IsShamsi = True
    Me.txtEndDateTo.Location = New System.Drawing.Point(50, 3)
    Me.txtEndDateTo.Mask = "00/00/00"
    Me.txtEndDateTo.Name = "txtEndDateTo"
    Me.txtEndDateTo.ReadOnly = False
    Me.txtEndDateTo.Size = New System.Drawing.Size(140, 27)
    Me.txtEndDateTo.TabIndex = 3
    '
    'txtEndDateFrom
    '
    Me.txtEndDateFrom.BackColor = System.Drawing.SystemColors.Control
    Me.txtEndDateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    PersianDate3.GeorgianStr = "2006/02/17"
    PersianDate3.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
    PersianDate3.Ticks = CType(632757312000000000, Long)
    Me.txtEndDateFrom.DateValue = PersianDate3
    Me.txtEndDateFrom.Dock = System.Windows.Forms.DockStyle.Right
    Me.txtEndDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtEndDateFrom.GeorgianStr = "2006/02/17"
    Me.txtEndDateFrom.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
    Me.txtEndDateFrom.IsShamsi = True
    Me.txtEndDateFrom.Location = New System.Drawing.Point(262, 3)
    Me.txtEndDateFrom.Mask = "00/00/00"
    Me.txtEndDateFrom.Name = "txtEndDateFrom"
    Me.txtEndDateFrom.ReadOnly = False
    Me.txtEndDateFrom.Size = New System.Drawing.Size(140, 27)
    Me.txtEndDateFrom.TabIndex = 1
    '
    'txtDocTo
    '
    Me.txtDocTo.Dock = System.Windows.Forms.DockStyle.Right
    Me.txtDocTo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtDocTo.Location = New System.Drawing.Point(50, 3)
    Me.txtDocTo.Name = "txtDocTo"
    Me.txtDocTo.Size = New System.Drawing.Size(140, 25)
    Me.txtDocTo.TabIndex = 3
    '
    'txtDocFrom
    '
    Me.txtDocFrom.Dock = System.Windows.Forms.DockStyle.Right
    Me.txtDocFrom.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtDocFrom.Location = New System.Drawing.Point(262, 3)
    Me.txtDocFrom.Name = "txtDocFrom"
    Me.txtDocFrom.Size = New System.Drawing.Size(140, 25)
    Me.txtDocFrom.TabIndex = 1
    '
    'txtDateTo
    '
    Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
    Me.txtDateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    PersianDate4.GeorgianStr = "2007/01/05"
    PersianDate4.GeorgianValue = New Date(2007, 1, 5, 0, 0, 0, 0)
    PersianDate4.Ticks = CType(633035520000000000, Long)
    Me.txtDateTo.DateValue = PersianDate4
    Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
    Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtDateTo.GeorgianStr = "2007/01/05"
    Me.txtDateTo.GeorgianValue = New Date(2007, 1, 5, 0, 0, 0, 0)
    Me.txtDateTo.IsShamsi = True
    Me.txtDateTo.Location = New System.Drawing.Point(50, 3)
    Me.txtDateTo.Mask = "00/00/00"
    Me.txtDateTo.Name = "txtDateTo"
    Me.txtDateTo.ReadOnly = False
    Me.txtDateTo.Size = New System.Drawing.Size(140, 27)
    Me.txtDateTo.TabIndex = 3
    '
    'txtDateFrom
    '
    Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
    Me.txtDateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    PersianDate5.GeorgianStr = "2006/02/17"
    PersianDate5.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
    PersianDate5.Ticks = CType(632757312000000000, Long)
    Me.txtDateFrom.DateValue = PersianDate5
    Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
    Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtDateFrom.GeorgianStr = "2006/02/17"
    Me.txtDateFrom.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
    Me.txtDateFrom.IsShamsi = True
    Me.txtDateFrom.Location = New System.Drawing.Point(262, 3)
    Me.txtDateFrom.Mask = "00/00/00"
    Me.txtDateFrom.Name = "txtDateFrom"
    Me.txtDateFrom.ReadOnly = False
    Me.txtDateFrom.Size = New System.Drawing.Size(140, 27)
    Me.txtDateFrom.TabIndex = 1
    '
    'SqlSelectCommand1
    '
    Me.SqlSelectCommand1.CommandText = "SELECT * FROM AccDocumentGoodsPhase2 WITH(NOLOCK) "
    Me.SqlSelectCommand1.Connection = Me.SqlConnection1
    '
    'SqlConnection1
    '
    Me.SqlConnection1.ConnectionString = "Data Source=.;Initial Catalog=""sample unit 015"";Integrated Security=True"
    Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
    '
    'daDocumentGoods
    '
    Me.daDocumentGoods.SelectCommand = Me.SqlSelectCommand1
    Me.daDocumentGoods.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AccDocumentGoodsPhase2", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Number", "Number"), New System.Data.Common.DataColumnMapping("UserNumber", "UserNumber"), New System.Data.Common.DataColumnMapping("DocDate", "DocDate"), New System.Data.Common.DataColumnMapping("Flags", "Flags"), New System.Data.Common.DataColumnMapping("IsPermanent", "IsPermanent"), New System.Data.Common.DataColumnMapping("ItemID", "ItemID"), New System.Data.Common.DataColumnMapping("TotalID", "TotalID"), New System.Data.Common.DataColumnMapping("ControlID", "ControlID"), New System.Data.Common.DataColumnMapping("DetailID1", "DetailID1"), New System.Data.Common.DataColumnMapping("DetailID2", "DetailID2"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("DocDatePer", "DocDatePer"), New System.Data.Common.DataColumnMapping("TotalCode", "TotalCode"), New System.Data.Common.DataColumnMapping("ControlCode", "ControlCode"), New System.Data.Common.DataColumnMapping("DetailCode1", "DetailCode1"), New System.Data.Common.DataColumnMapping("DetailCode", "DetailCode"), New System.Data.Common.DataColumnMapping("AccTitle", "AccTitle"), New System.Data.Common.DataColumnMapping("RelationID", "RelationID"), New System.Data.Common.DataColumnMapping("ShowOrder", "ShowOrder")})})
    '
    'cmMain
    '
    Me.cmMain.BackColor = System.Drawing.SystemColors.ButtonFace
    Me.cmMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miShow, Me.miPrint})
    Me.cmMain.Name = "ContextMenuStrip1"
    Me.cmMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.cmMain.Size = New System.Drawing.Size(139, 48)
    Me.cmMain.Text = "fc"
    '
    'miShow
    '
    Me.miShow.Name = "miShow"
    Me.miShow.ShortcutKeys = System.Windows.Forms.Keys.F10
    Me.miShow.Size = New System.Drawing.Size(138, 22)
    Me.miShow.Text = "نمایش"
    '
    'miPrint
    '
    Me.miPrint.Name = "miPrint"
    Me.miPrint.ShortcutKeys = System.Windows.Forms.Keys.F11
    Me.miPrint.Size = New System.Drawing.Size(138, 22)
    Me.miPrint.Text = "چاپ"
    '
    'cbCurYear
    '
    Me.cbCurYear.AutoSize = True
    Me.cbCurYear.Checked = True
    Me.cbCurYear.CheckState = System.Windows.Forms.CheckState.Checked
    Me.cbCurYear.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.cbCurYear.Location = New System.Drawing.Point(5, 468)
    Me.cbCurYear.Name = "cbCurYear"
    Me.cbCurYear.Size = New System.Drawing.Size(656, 21)
    Me.cbCurYear.TabIndex = 0
    Me.cbCurYear.Text = "فقط سال 85"
    Me.cbCurYear.UseVisualStyleBackColor = True
    '
    'Timer1
    '
    Me.Timer1.Enabled = True
    '
    'pnlList
    '
    Me.pnlList.AutoScroll = True
    Me.pnlList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.pnlList.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlList.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
    Me.pnlList.Location = New System.Drawing.Point(5, 34)
    Me.pnlList.Name = "pnlList"
    Me.pnlList.Padding = New System.Windows.Forms.Padding(3, 3, 5, 23)
    Me.pnlList.Size = New System.Drawing.Size(656, 434)
    Me.pnlList.TabIndex = 3
    Me.pnlList.Text = "شركت/واحدهای موجود"
    '
    'RadioButton1
    '
    Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.RadioButton1.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.RadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.RadioButton1.Location = New System.Drawing.Point(7, 84)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(213, 27)
    Me.RadioButton1.TabIndex = 0
    '
    'tcMain
    '
    Me.tcMain.Controls.Add(Me.tpMain)
    Me.tcMain.Controls.Add(Me.tpUnit)
    Me.tcMain.Controls.Add(Me.tpCostCenter)
    Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tcMain.HotTrack = True
    Me.tcMain.Location = New System.Drawing.Point(5, 0)
    Me.tcMain.Margin = New System.Windows.Forms.Padding(5)
    Me.tcMain.Name = "tcMain"
    Me.tcMain.RightToLeftLayout = True
    Me.tcMain.SelectedIndex = 0
    Me.tcMain.Size = New System.Drawing.Size(674, 524)
    Me.tcMain.TabIndex = 0
    '
    'tpMain
    '
    Me.tpMain.BackColor = System.Drawing.Color.Transparent
    Me.tpMain.Controls.Add(Me.Panel5)
    Me.tpMain.Controls.Add(Me.Panel6)
    Me.tpMain.Controls.Add(Me.Panel7)
    Me.tpMain.Controls.Add(Me.Panel8)
    Me.tpMain.Controls.Add(Me.FlowLayoutPanel1)
    Me.tpMain.Controls.Add(Me.pnlTop)
    Me.tpMain.Location = New System.Drawing.Point(4, 26)
    Me.tpMain.Name = "tpMain"
    Me.tpMain.Padding = New System.Windows.Forms.Padding(5)
    Me.tpMain.Size = New System.Drawing.Size(666, 494)
    Me.tpMain.TabIndex = 0
    Me.tpMain.Text = "اصلی"
    '
    'pnlTop
    '
    Me.pnlTop.Controls.Add(Me.pnlByEnddate)
    Me.pnlTop.Controls.Add(Me.pnlByDocNoFrom)
    Me.pnlTop.Controls.Add(Me.pnlByDateFrom)
    Me.pnlTop.Controls.Add(Me.pnlByAll)
    Me.pnlTop.Controls.Add(Me.pnlBy)
    Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlTop.Location = New System.Drawing.Point(5, 5)
    Me.pnlTop.Name = "pnlTop"
    Me.pnlTop.Size = New System.Drawing.Size(656, 127)
    Me.pnlTop.TabIndex = 13
    '
    'pnlByEnddate
    '
    Me.pnlByEnddate.Controls.Add(Me.txtEndDateTo)
    Me.pnlByEnddate.Controls.Add(Me.Label18)
    Me.pnlByEnddate.Controls.Add(Me.txtEndDateFrom)
    Me.pnlByEnddate.Controls.Add(Me.Label19)
    Me.pnlByEnddate.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlByEnddate.Location = New System.Drawing.Point(0, 94)
    Me.pnlByEnddate.Name = "pnlByEnddate"
    Me.pnlByEnddate.Padding = New System.Windows.Forms.Padding(5, 3, 50, 3)
    Me.pnlByEnddate.Size = New System.Drawing.Size(524, 33)
    Me.pnlByEnddate.TabIndex = 3
    '
    'Label18
    '
    Me.Label18.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label18.Location = New System.Drawing.Point(190, 3)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(72, 27)
    Me.Label18.TabIndex = 2
    Me.Label18.Text = "تا تاریخ: "
    Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label19
    '
    Me.Label19.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label19.Location = New System.Drawing.Point(402, 3)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(72, 27)
    Me.Label19.TabIndex = 0
    Me.Label19.Text = "از تاریخ: "
    Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'pnlByDocNoFrom
    '
    Me.pnlByDocNoFrom.Controls.Add(Me.txtDocTo)
    Me.pnlByDocNoFrom.Controls.Add(Me.Label13)
    Me.pnlByDocNoFrom.Controls.Add(Me.txtDocFrom)
    Me.pnlByDocNoFrom.Controls.Add(Me.Label14)
    Me.pnlByDocNoFrom.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlByDocNoFrom.Location = New System.Drawing.Point(0, 61)
    Me.pnlByDocNoFrom.Name = "pnlByDocNoFrom"
    Me.pnlByDocNoFrom.Padding = New System.Windows.Forms.Padding(5, 3, 50, 3)
    Me.pnlByDocNoFrom.Size = New System.Drawing.Size(524, 33)
    Me.pnlByDocNoFrom.TabIndex = 2
    '
    'Label13
    '
    Me.Label13.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label13.Location = New System.Drawing.Point(190, 3)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(72, 27)
    Me.Label13.TabIndex = 2
    Me.Label13.Text = "تا سـند:"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label14
    '
    Me.Label14.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label14.Location = New System.Drawing.Point(402, 3)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(72, 27)
    Me.Label14.TabIndex = 0
    Me.Label14.Text = "از سـند:"
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'pnlByDateFrom
    '
    Me.pnlByDateFrom.Controls.Add(Me.txtDateTo)
    Me.pnlByDateFrom.Controls.Add(Me.Label15)
    Me.pnlByDateFrom.Controls.Add(Me.txtDateFrom)
    Me.pnlByDateFrom.Controls.Add(Me.Label16)
    Me.pnlByDateFrom.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlByDateFrom.Location = New System.Drawing.Point(0, 28)
    Me.pnlByDateFrom.Name = "pnlByDateFrom"
    Me.pnlByDateFrom.Padding = New System.Windows.Forms.Padding(5, 3, 50, 3)
    Me.pnlByDateFrom.Size = New System.Drawing.Size(524, 33)
    Me.pnlByDateFrom.TabIndex = 1
    '
    'Label15
    '
    Me.Label15.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label15.Location = New System.Drawing.Point(190, 3)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(72, 27)
    Me.Label15.TabIndex = 2
    Me.Label15.Text = "تا تاریخ: "
    Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label16
    '
    Me.Label16.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label16.Location = New System.Drawing.Point(402, 3)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(72, 27)
    Me.Label16.TabIndex = 0
    Me.Label16.Text = "از تاریخ: "
    Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'pnlByAll
    '
    Me.pnlByAll.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlByAll.Location = New System.Drawing.Point(0, 0)
    Me.pnlByAll.Name = "pnlByAll"
    Me.pnlByAll.Padding = New System.Windows.Forms.Padding(5, 2, 50, 2)
    Me.pnlByAll.Size = New System.Drawing.Size(524, 28)
    Me.pnlByAll.TabIndex = 0
    '
    'pnlBy
    '
    Me.pnlBy.Controls.Add(Me.rbByEndDate)
    Me.pnlBy.Controls.Add(Me.rbByDocNo)
    Me.pnlBy.Controls.Add(Me.rbByDate)
    Me.pnlBy.Controls.Add(Me.rbByAll)
    Me.pnlBy.Dock = System.Windows.Forms.DockStyle.Right
    Me.pnlBy.Location = New System.Drawing.Point(524, 0)
    Me.pnlBy.Name = "pnlBy"
    Me.pnlBy.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
    Me.pnlBy.Size = New System.Drawing.Size(132, 127)
    Me.pnlBy.TabIndex = 11
    '
    'rbByEndDate
    '
    Me.rbByEndDate.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbByEndDate.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.rbByEndDate.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbByEndDate.Location = New System.Drawing.Point(2, 94)
    Me.rbByEndDate.Name = "rbByEndDate"
    Me.rbByEndDate.Size = New System.Drawing.Size(130, 33)
    Me.rbByEndDate.TabIndex = 2
    Me.rbByEndDate.Text = "بر اساس سررسید:"
    '
    'rbByDocNo
    '
    Me.rbByDocNo.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbByDocNo.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.rbByDocNo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbByDocNo.Location = New System.Drawing.Point(2, 61)
    Me.rbByDocNo.Name = "rbByDocNo"
    Me.rbByDocNo.Size = New System.Drawing.Size(130, 33)
    Me.rbByDocNo.TabIndex = 3
    Me.rbByDocNo.Text = "بر اساس سند:"
    '
    'rbByDate
    '
    Me.rbByDate.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbByDate.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.rbByDate.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbByDate.Location = New System.Drawing.Point(2, 28)
    Me.rbByDate.Name = "rbByDate"
    Me.rbByDate.Size = New System.Drawing.Size(130, 33)
    Me.rbByDate.TabIndex = 1
    Me.rbByDate.Text = "بر اساس تاریخ: "
    '
    'rbByAll
    '
    Me.rbByAll.Checked = True
    Me.rbByAll.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbByAll.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.rbByAll.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbByAll.Location = New System.Drawing.Point(2, 0)
    Me.rbByAll.Name = "rbByAll"
    Me.rbByAll.Size = New System.Drawing.Size(130, 28)
    Me.rbByAll.TabIndex = 0
    Me.rbByAll.TabStop = True
    Me.rbByAll.Text = "ه&مه"
    '
    'tpUnit
    '
    Me.tpUnit.Controls.Add(Me.pnlList)
    Me.tpUnit.Controls.Add(Me.Label17)
    Me.tpUnit.Controls.Add(Me.cbCurYear)
    Me.tpUnit.Location = New System.Drawing.Point(4, 26)
    Me.tpUnit.Name = "tpUnit"
    Me.tpUnit.Padding = New System.Windows.Forms.Padding(5)
    Me.tpUnit.Size = New System.Drawing.Size(666, 494)
    Me.tpUnit.TabIndex = 1
    Me.tpUnit.Text = "انتخاب شرکت/واحد حسابداری"
    Me.tpUnit.UseVisualStyleBackColor = True
    '
    'Label17
    '
    Me.Label17.BackColor = System.Drawing.Color.Transparent
    Me.Label17.Dock = System.Windows.Forms.DockStyle.Top
    Me.Label17.Location = New System.Drawing.Point(5, 5)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(656, 29)
    Me.Label17.TabIndex = 1
    Me.Label17.Text = "شركت/واحدهای موجود:"
    Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tpCostCenter
    '
    Me.tpCostCenter.BackColor = System.Drawing.Color.Transparent
    Me.tpCostCenter.Controls.Add(Me.pnlProjectOption)
    Me.tpCostCenter.Controls.Add(Me.pnlCostCenterOption)
    Me.tpCostCenter.Controls.Add(Me.pnlProjectTo)
    Me.tpCostCenter.Controls.Add(Me.pnlProjectFrom)
    Me.tpCostCenter.Controls.Add(Me.pnlCostCenterTo)
    Me.tpCostCenter.Controls.Add(Me.pnlCostCenterFrom)
    Me.tpCostCenter.Location = New System.Drawing.Point(4, 26)
    Me.tpCostCenter.Name = "tpCostCenter"
    Me.tpCostCenter.Padding = New System.Windows.Forms.Padding(5)
    Me.tpCostCenter.Size = New System.Drawing.Size(666, 494)
    Me.tpCostCenter.TabIndex = 3
    Me.tpCostCenter.Text = "مرکز هزینه"
    '
    'pnlProjectOption
    '
    Me.pnlProjectOption.Controls.Add(Me.rbProjectNaDar)
    Me.pnlProjectOption.Controls.Add(Me.rbProjectDar)
    Me.pnlProjectOption.Controls.Add(Me.rbProjectRange)
    Me.pnlProjectOption.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlProjectOption.Location = New System.Drawing.Point(5, 257)
    Me.pnlProjectOption.Name = "pnlProjectOption"
    Me.pnlProjectOption.Padding = New System.Windows.Forms.Padding(0, 2, 10, 0)
    Me.pnlProjectOption.Size = New System.Drawing.Size(656, 120)
    Me.pnlProjectOption.TabIndex = 5
    '
    'rbProjectNaDar
    '
    Me.rbProjectNaDar.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbProjectNaDar.Location = New System.Drawing.Point(0, 72)
    Me.rbProjectNaDar.Name = "rbProjectNaDar"
    Me.rbProjectNaDar.Size = New System.Drawing.Size(646, 35)
    Me.rbProjectNaDar.TabIndex = 2
    Me.rbProjectNaDar.Text = "بدون پروژه"
    Me.rbProjectNaDar.UseVisualStyleBackColor = True
    '
    'rbProjectDar
    '
    Me.rbProjectDar.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbProjectDar.Location = New System.Drawing.Point(0, 37)
    Me.rbProjectDar.Name = "rbProjectDar"
    Me.rbProjectDar.Size = New System.Drawing.Size(646, 35)
    Me.rbProjectDar.TabIndex = 1
    Me.rbProjectDar.Text = "دارای مرکز پروژه"
    Me.rbProjectDar.UseVisualStyleBackColor = True
    '
    'rbProjectRange
    '
    Me.rbProjectRange.Checked = True
    Me.rbProjectRange.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbProjectRange.Location = New System.Drawing.Point(0, 2)
    Me.rbProjectRange.Name = "rbProjectRange"
    Me.rbProjectRange.Size = New System.Drawing.Size(646, 35)
    Me.rbProjectRange.TabIndex = 0
    Me.rbProjectRange.TabStop = True
    Me.rbProjectRange.Text = "محدوده پروژه مشخص شده"
    Me.rbProjectRange.UseVisualStyleBackColor = True
    '
    'pnlCostCenterOption
    '
    Me.pnlCostCenterOption.Controls.Add(Me.rbCostCenterNaDar)
    Me.pnlCostCenterOption.Controls.Add(Me.rbCostCenterDar)
    Me.pnlCostCenterOption.Controls.Add(Me.rbCostCenterRange)
    Me.pnlCostCenterOption.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlCostCenterOption.Location = New System.Drawing.Point(5, 137)
    Me.pnlCostCenterOption.Name = "pnlCostCenterOption"
    Me.pnlCostCenterOption.Padding = New System.Windows.Forms.Padding(0, 2, 10, 0)
    Me.pnlCostCenterOption.Size = New System.Drawing.Size(656, 120)
    Me.pnlCostCenterOption.TabIndex = 4
    '
    'rbCostCenterNaDar
    '
    Me.rbCostCenterNaDar.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbCostCenterNaDar.Location = New System.Drawing.Point(0, 72)
    Me.rbCostCenterNaDar.Name = "rbCostCenterNaDar"
    Me.rbCostCenterNaDar.Size = New System.Drawing.Size(646, 35)
    Me.rbCostCenterNaDar.TabIndex = 2
    Me.rbCostCenterNaDar.Text = "بدون مرکز هزینه"
    Me.rbCostCenterNaDar.UseVisualStyleBackColor = True
    '
    'rbCostCenterDar
    '
    Me.rbCostCenterDar.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbCostCenterDar.Location = New System.Drawing.Point(0, 37)
    Me.rbCostCenterDar.Name = "rbCostCenterDar"
    Me.rbCostCenterDar.Size = New System.Drawing.Size(646, 35)
    Me.rbCostCenterDar.TabIndex = 1
    Me.rbCostCenterDar.Text = "دارای مرکز هزینه"
    Me.rbCostCenterDar.UseVisualStyleBackColor = True
    '
    'rbCostCenterRange
    '
    Me.rbCostCenterRange.Checked = True
    Me.rbCostCenterRange.Dock = System.Windows.Forms.DockStyle.Top
    Me.rbCostCenterRange.Location = New System.Drawing.Point(0, 2)
    Me.rbCostCenterRange.Name = "rbCostCenterRange"
    Me.rbCostCenterRange.Size = New System.Drawing.Size(646, 35)
    Me.rbCostCenterRange.TabIndex = 0
    Me.rbCostCenterRange.TabStop = True
    Me.rbCostCenterRange.Text = "محدوده مرکز هزینه مشخص شده"
    Me.rbCostCenterRange.UseVisualStyleBackColor = True
    '
    'pnlProjectTo
    '
    Me.pnlProjectTo.Controls.Add(Me.acProjectTo)
    Me.pnlProjectTo.Controls.Add(Me.lblProjectTo)
    Me.pnlProjectTo.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlProjectTo.Location = New System.Drawing.Point(5, 104)
    Me.pnlProjectTo.Name = "pnlProjectTo"
    Me.pnlProjectTo.Padding = New System.Windows.Forms.Padding(2)
    Me.pnlProjectTo.Size = New System.Drawing.Size(656, 33)
    Me.pnlProjectTo.TabIndex = 3
    '
    'acProjectTo
    '
    Me.acProjectTo.AccTotal = Nothing
    Me.acProjectTo.AccType = AccWin.AccTools.AccTypes.AccType.CostCenterProject
    Me.acProjectTo.AutohideButtons = False
    Me.acProjectTo.BackColor = System.Drawing.Color.Transparent
    Me.acProjectTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.acProjectTo.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
    Me.acProjectTo.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
    Me.acProjectTo.ControlIDs = Nothing
    Me.acProjectTo.Detail1IDs = Nothing
    Me.acProjectTo.Detail2IDs = Nothing
    Me.acProjectTo.Dock = System.Windows.Forms.DockStyle.Fill
    Me.acProjectTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.acProjectTo.ForeColor = System.Drawing.Color.Black
    Me.acProjectTo.Location = New System.Drawing.Point(2, 2)
    Me.acProjectTo.Name = "acProjectTo"
    Me.acProjectTo.ReadOnly = False
    Me.acProjectTo.Remaider = CType(1345, Decimal)
    Me.acProjectTo.RemaiderLabel = "مانده:"
    Me.acProjectTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.acProjectTo.SelectedRow = Nothing
    Me.acProjectTo.SelectionLevel = AccWin.AccTools.AccTypes.TextLength.Length13
    Me.acProjectTo.SelectLeaf = False
    Me.acProjectTo.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
    Me.acProjectTo.ShowList = True
    Me.acProjectTo.ShowRemainder = False
    Me.acProjectTo.ShowSellectType = False
    Me.acProjectTo.Size = New System.Drawing.Size(603, 29)
    Me.acProjectTo.TabIndex = 1
    Me.acProjectTo.TotalIDs = Nothing
    '
    'lblProjectTo
    '
    Me.lblProjectTo.AutoSize = True
    Me.lblProjectTo.Dock = System.Windows.Forms.DockStyle.Right
    Me.lblProjectTo.Location = New System.Drawing.Point(605, 2)
    Me.lblProjectTo.Name = "lblProjectTo"
    Me.lblProjectTo.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
    Me.lblProjectTo.Size = New System.Drawing.Size(49, 20)
    Me.lblProjectTo.TabIndex = 0
    Me.lblProjectTo.Text = "پروژه تا:"
    Me.lblProjectTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'pnlProjectFrom
    '
    Me.pnlProjectFrom.Controls.Add(Me.acProjectFrom)
    Me.pnlProjectFrom.Controls.Add(Me.lblProjectFrom)
    Me.pnlProjectFrom.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlProjectFrom.Location = New System.Drawing.Point(5, 71)
    Me.pnlProjectFrom.Name = "pnlProjectFrom"
    Me.pnlProjectFrom.Padding = New System.Windows.Forms.Padding(2)
    Me.pnlProjectFrom.Size = New System.Drawing.Size(656, 33)
    Me.pnlProjectFrom.TabIndex = 2
    '
    'acProjectFrom
    '
    Me.acProjectFrom.AccTotal = Nothing
    Me.acProjectFrom.AccType = AccWin.AccTools.AccTypes.AccType.CostCenterProject
    Me.acProjectFrom.AutohideButtons = False
    Me.acProjectFrom.BackColor = System.Drawing.Color.Transparent
    Me.acProjectFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.acProjectFrom.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
    Me.acProjectFrom.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
    Me.acProjectFrom.ControlIDs = Nothing
    Me.acProjectFrom.Detail1IDs = Nothing
    Me.acProjectFrom.Detail2IDs = Nothing
    Me.acProjectFrom.Dock = System.Windows.Forms.DockStyle.Fill
    Me.acProjectFrom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.acProjectFrom.ForeColor = System.Drawing.Color.Black
    Me.acProjectFrom.Location = New System.Drawing.Point(2, 2)
    Me.acProjectFrom.Name = "acProjectFrom"
    Me.acProjectFrom.ReadOnly = False
    Me.acProjectFrom.Remaider = CType(1345, Decimal)
    Me.acProjectFrom.RemaiderLabel = "مانده:"
    Me.acProjectFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.acProjectFrom.SelectedRow = Nothing
    Me.acProjectFrom.SelectionLevel = AccWin.AccTools.AccTypes.TextLength.Length13
    Me.acProjectFrom.SelectLeaf = False
    Me.acProjectFrom.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
    Me.acProjectFrom.ShowList = True
    Me.acProjectFrom.ShowRemainder = False
    Me.acProjectFrom.ShowSellectType = False
    Me.acProjectFrom.Size = New System.Drawing.Size(602, 29)
    Me.acProjectFrom.TabIndex = 1
    Me.acProjectFrom.TotalIDs = Nothing
    '
    'lblProjectFrom
    '
    Me.lblProjectFrom.AutoSize = True
    Me.lblProjectFrom.Dock = System.Windows.Forms.DockStyle.Right
    Me.lblProjectFrom.Location = New System.Drawing.Point(604, 2)
    Me.lblProjectFrom.Name = "lblProjectFrom"
    Me.lblProjectFrom.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
    Me.lblProjectFrom.Size = New System.Drawing.Size(50, 20)
    Me.lblProjectFrom.TabIndex = 0
    Me.lblProjectFrom.Text = "پروژه از:"
    Me.lblProjectFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'pnlCostCenterTo
    '
    Me.pnlCostCenterTo.Controls.Add(Me.acCostCenterTo)
    Me.pnlCostCenterTo.Controls.Add(Me.lblCostCenterTo)
    Me.pnlCostCenterTo.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlCostCenterTo.Location = New System.Drawing.Point(5, 38)
    Me.pnlCostCenterTo.Name = "pnlCostCenterTo"
    Me.pnlCostCenterTo.Padding = New System.Windows.Forms.Padding(2)
    Me.pnlCostCenterTo.Size = New System.Drawing.Size(656, 33)
    Me.pnlCostCenterTo.TabIndex = 1
    '
    'acCostCenterTo
    '
    Me.acCostCenterTo.AccTotal = Nothing
    Me.acCostCenterTo.AccType = AccWin.AccTools.AccTypes.AccType.CostCenterCostCenter
    Me.acCostCenterTo.AutohideButtons = False
    Me.acCostCenterTo.BackColor = System.Drawing.Color.Transparent
    Me.acCostCenterTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.acCostCenterTo.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
    Me.acCostCenterTo.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
    Me.acCostCenterTo.ControlIDs = Nothing
    Me.acCostCenterTo.Detail1IDs = Nothing
    Me.acCostCenterTo.Detail2IDs = Nothing
    Me.acCostCenterTo.Dock = System.Windows.Forms.DockStyle.Fill
    Me.acCostCenterTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.acCostCenterTo.ForeColor = System.Drawing.Color.Black
    Me.acCostCenterTo.Location = New System.Drawing.Point(2, 2)
    Me.acCostCenterTo.Name = "acCostCenterTo"
    Me.acCostCenterTo.ReadOnly = False
    Me.acCostCenterTo.Remaider = CType(1345, Decimal)
    Me.acCostCenterTo.RemaiderLabel = "مانده:"
    Me.acCostCenterTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.acCostCenterTo.SelectedRow = Nothing
    Me.acCostCenterTo.SelectionLevel = AccWin.AccTools.AccTypes.TextLength.Length13
    Me.acCostCenterTo.SelectLeaf = False
    Me.acCostCenterTo.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
    Me.acCostCenterTo.ShowList = True
    Me.acCostCenterTo.ShowRemainder = False
    Me.acCostCenterTo.ShowSellectType = False
    Me.acCostCenterTo.Size = New System.Drawing.Size(571, 29)
    Me.acCostCenterTo.TabIndex = 1
    Me.acCostCenterTo.TotalIDs = Nothing
    '
    'lblCostCenterTo
    '
    Me.lblCostCenterTo.AutoSize = True
    Me.lblCostCenterTo.Dock = System.Windows.Forms.DockStyle.Right
    Me.lblCostCenterTo.Location = New System.Drawing.Point(573, 2)
    Me.lblCostCenterTo.Name = "lblCostCenterTo"
    Me.lblCostCenterTo.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
    Me.lblCostCenterTo.Size = New System.Drawing.Size(81, 20)
    Me.lblCostCenterTo.TabIndex = 0
    Me.lblCostCenterTo.Text = "مرکز هزینه تا:"
    Me.lblCostCenterTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'pnlCostCenterFrom
    '
    Me.pnlCostCenterFrom.Controls.Add(Me.acCostCenterFrom)
    Me.pnlCostCenterFrom.Controls.Add(Me.lblCostCenterFrom)
    Me.pnlCostCenterFrom.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlCostCenterFrom.Location = New System.Drawing.Point(5, 5)
    Me.pnlCostCenterFrom.Name = "pnlCostCenterFrom"
    Me.pnlCostCenterFrom.Padding = New System.Windows.Forms.Padding(2)
    Me.pnlCostCenterFrom.Size = New System.Drawing.Size(656, 33)
    Me.pnlCostCenterFrom.TabIndex = 0
    '
    'acCostCenterFrom
    '
    Me.acCostCenterFrom.AccTotal = Nothing
    Me.acCostCenterFrom.AccType = AccWin.AccTools.AccTypes.AccType.CostCenterCostCenter
    Me.acCostCenterFrom.AutohideButtons = False
    Me.acCostCenterFrom.BackColor = System.Drawing.Color.Transparent
    Me.acCostCenterFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.acCostCenterFrom.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
    Me.acCostCenterFrom.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
    Me.acCostCenterFrom.ControlIDs = Nothing
    Me.acCostCenterFrom.Detail1IDs = Nothing
    Me.acCostCenterFrom.Detail2IDs = Nothing
    Me.acCostCenterFrom.Dock = System.Windows.Forms.DockStyle.Fill
    Me.acCostCenterFrom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.acCostCenterFrom.ForeColor = System.Drawing.Color.Black
    Me.acCostCenterFrom.Location = New System.Drawing.Point(2, 2)
    Me.acCostCenterFrom.Name = "acCostCenterFrom"
    Me.acCostCenterFrom.ReadOnly = False
    Me.acCostCenterFrom.Remaider = CType(1345, Decimal)
    Me.acCostCenterFrom.RemaiderLabel = "مانده:"
    Me.acCostCenterFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.acCostCenterFrom.SelectedRow = Nothing
    Me.acCostCenterFrom.SelectionLevel = AccWin.AccTools.AccTypes.TextLength.Length13
    Me.acCostCenterFrom.SelectLeaf = False
    Me.acCostCenterFrom.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
    Me.acCostCenterFrom.ShowList = True
    Me.acCostCenterFrom.ShowRemainder = False
    Me.acCostCenterFrom.ShowSellectType = False
    Me.acCostCenterFrom.Size = New System.Drawing.Size(570, 29)
    Me.acCostCenterFrom.TabIndex = 1
    Me.acCostCenterFrom.TotalIDs = Nothing
    '
    'lblCostCenterFrom
    '
    Me.lblCostCenterFrom.AutoSize = True
    Me.lblCostCenterFrom.Dock = System.Windows.Forms.DockStyle.Right
    Me.lblCostCenterFrom.Location = New System.Drawing.Point(572, 2)
    Me.lblCostCenterFrom.Name = "lblCostCenterFrom"
    Me.lblCostCenterFrom.Padding = New System.Windows.Forms.Padding(0, 3, 0, 2)
    Me.lblCostCenterFrom.Size = New System.Drawing.Size(82, 22)
    Me.lblCostCenterFrom.TabIndex = 0
    Me.lblCostCenterFrom.Text = "مرکز هزینه از:"
    Me.lblCostCenterFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'pnlKeys
    '
    Me.pnlKeys.BackColor = System.Drawing.Color.Gainsboro
    Me.pnlKeys.Controls.Add(Me.btnPrint)
    Me.pnlKeys.Controls.Add(Me.btnShow)
    Me.pnlKeys.Controls.Add(Me.btnCancel)
    Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnlKeys.Location = New System.Drawing.Point(5, 524)
    Me.pnlKeys.Margin = New System.Windows.Forms.Padding(0)
    Me.pnlKeys.Name = "pnlKeys"
    Me.pnlKeys.Padding = New System.Windows.Forms.Padding(20, 2, 20, 2)
    Me.pnlKeys.Size = New System.Drawing.Size(674, 35)
    Me.pnlKeys.TabIndex = 1
    '
    'btnPrint
    '
    Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
    Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
    Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnPrint.Location = New System.Drawing.Point(448, 2)
    Me.btnPrint.Name = "btnPrint"
    Me.btnPrint.Size = New System.Drawing.Size(103, 31)
    Me.btnPrint.TabIndex = 1
    Me.btnPrint.Text = "F11 - چ&اپ"
    Me.btnPrint.UseVisualStyleBackColor = False
    '
    'btnShow
    '
    Me.btnShow.BackColor = System.Drawing.SystemColors.Control
    Me.btnShow.Dock = System.Windows.Forms.DockStyle.Right
    Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.btnShow.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnShow.Location = New System.Drawing.Point(551, 2)
    Me.btnShow.Name = "btnShow"
    Me.btnShow.Size = New System.Drawing.Size(103, 31)
    Me.btnShow.TabIndex = 0
    Me.btnShow.Text = "F10 - ن&مایش"
    Me.btnShow.UseVisualStyleBackColor = False
    '
    'btnCancel
    '
    Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
    Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnCancel.Location = New System.Drawing.Point(20, 2)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(100, 31)
    Me.btnCancel.TabIndex = 2
    Me.btnCancel.Text = "Esc = ا&نصراف"
    Me.btnCancel.UseVisualStyleBackColor = False
    '
    'LedgerPanel
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(684, 561)
    Me.ContextMenuStrip = Me.cmMain
    Me.Controls.Add(Me.tcMain)
    Me.Controls.Add(Me.pnlKeys)
    Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(700, 600)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(700, 400)
    Me.Name = "LedgerPanel"
    Me.Opacity = 0.95R
    Me.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
    Me.ShowIcon = True
    Me.Text = "تهیه دفتر"
    Me.Panel8.ResumeLayout(False)
    Me.Panel7.ResumeLayout(False)
    Me.Panel6.ResumeLayout(False)
    Me.Panel5.ResumeLayout(False)
    Me.FlowLayoutPanel1.ResumeLayout(False)
    Me.GroupBox4.ResumeLayout(False)
    Me.pnlBriefByDate.ResumeLayout(False)
    CType(Me.txtBriefByDateDays, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gbType.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).EndInit()
    Me.cmMain.ResumeLayout(False)
    Me.tcMain.ResumeLayout(False)
    Me.tpMain.ResumeLayout(False)
    Me.tpMain.PerformLayout()
    Me.pnlTop.ResumeLayout(False)
    Me.pnlByEnddate.ResumeLayout(False)
    Me.pnlByDocNoFrom.ResumeLayout(False)
    Me.pnlByDateFrom.ResumeLayout(False)
    Me.pnlBy.ResumeLayout(False)
    Me.tpUnit.ResumeLayout(False)
    Me.tpUnit.PerformLayout()
    Me.tpCostCenter.ResumeLayout(False)
    Me.pnlProjectOption.ResumeLayout(False)
    Me.pnlCostCenterOption.ResumeLayout(False)
    Me.pnlProjectTo.ResumeLayout(False)
    Me.pnlProjectTo.PerformLayout()
    Me.pnlProjectFrom.ResumeLayout(False)
    Me.pnlProjectFrom.PerformLayout()
    Me.pnlCostCenterTo.ResumeLayout(False)
    Me.pnlCostCenterTo.PerformLayout()
    Me.pnlCostCenterFrom.ResumeLayout(False)
    Me.pnlCostCenterFrom.PerformLayout()
    Me.pnlKeys.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

#End Region

End Class
