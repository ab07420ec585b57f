Partial Class FactorPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdRegion = New System.Windows.Forms.GroupBox()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.miShow = New System.Windows.Forms.MenuItem()
        Me.miPrint = New System.Windows.Forms.MenuItem()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.daFactor = New System.Data.SqlClient.SqlDataAdapter()
        Me.daFactorDetail = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.acPerson = New AccWin.AccTools.AccAccountFull()
        Me.acOrder = New AccWin.AccTools.AccAccountFull()
        Me.cbNaghdi = New System.Windows.Forms.CheckBox()
        Me.cbNonNaghdi = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label = New System.Windows.Forms.Label()
        Me.gbGrouping = New System.Windows.Forms.GroupBox()
        Me.rbGroupByOrder = New System.Windows.Forms.RadioButton()
        Me.btnCopyFrom = New System.Windows.Forms.Button()
        Me.btnNextDay = New System.Windows.Forms.Button()
        Me.btnToday = New System.Windows.Forms.Button()
        Me.btnCopyTo = New System.Windows.Forms.Button()
        Me.btnPrevDay = New System.Windows.Forms.Button()
        Me.SqlSelectCommand = New System.Data.SqlClient.SqlCommand()
        Me.btnAll = New System.Windows.Forms.Button()
        Me.btnNumCopyFrom = New System.Windows.Forms.Button()
        Me.btnNumCopyTo = New System.Windows.Forms.Button()
        Me.txtDocTo = New FenletorLib.azNumericUpDown()
        Me.txtDocFrom = New FenletorLib.azNumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNumbers = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbGroupByPerson = New System.Windows.Forms.RadioButton()
        Me.cbUseAvarez = New System.Windows.Forms.CheckBox()
        Me.cbUseHaml = New System.Windows.Forms.CheckBox()
        Me.cbUseDiscont = New System.Windows.Forms.CheckBox()
        Me.cbUseOther = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.cbUsePishes = New System.Windows.Forms.CheckBox()
        Me.cbUseFactors = New System.Windows.Forms.CheckBox()
        Me.cbUseUnit2 = New System.Windows.Forms.CheckBox()
        Me.cbSummary = New System.Windows.Forms.CheckBox()
        Me.rbGroupByPersonOrder = New System.Windows.Forms.RadioButton()
        Me.cbUseReturns = New System.Windows.Forms.CheckBox()
        Me.cbShowAccRem = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.acVizitor = New AccWin.AccTools.AccAccountFull()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cbVizitorNull = New System.Windows.Forms.CheckBox()
        Me.cbUseGheirRasmi = New System.Windows.Forms.CheckBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cbDocumented = New System.Windows.Forms.CheckBox()
        Me.cbExport = New System.Windows.Forms.CheckBox()
        Me.cbIran = New System.Windows.Forms.CheckBox()
        Me.cbUnWarehoused = New System.Windows.Forms.CheckBox()
        Me.cbWarehoused = New System.Windows.Forms.CheckBox()
        Me.cbUnDocumented = New System.Windows.Forms.CheckBox()
        Me.cbNoPaid = New System.Windows.Forms.CheckBox()
        Me.cbPaid = New System.Windows.Forms.CheckBox()
        Me.cbNotIsPermanent = New System.Windows.Forms.CheckBox()
        Me.cbIsPermanent = New System.Windows.Forms.CheckBox()
        Me.cbVizitorNotNull = New System.Windows.Forms.CheckBox()
        Me.cbForigin = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtWarehouse = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbGroupBy = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.pnlProject = New System.Windows.Forms.Panel()
        Me.acProject = New AccWin.AccTools.AccAccountFull()
        Me.lblProject = New System.Windows.Forms.Label()
        Me.pnlCostCenter = New System.Windows.Forms.Panel()
        Me.acCostCenter = New AccWin.AccTools.AccAccountFull()
        Me.lblCostCenter = New System.Windows.Forms.Label()
        Me.cbProject = New System.Windows.Forms.CheckBox()
        Me.cbCostCenter = New System.Windows.Forms.CheckBox()
        Me.cbByUserNumber = New System.Windows.Forms.CheckBox()
        Me.cbUseKharid = New System.Windows.Forms.CheckBox()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.grdRegion.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pnlCostCenter.SuspendLayout()
        Me.pnlProject.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.gbGrouping.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlKeys.SuspendLayout()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdRegion
        '
        Me.grdRegion.Controls.Add(Me.Label1)
        Me.grdRegion.Controls.Add(Me.txtDateFrom)
        Me.grdRegion.Controls.Add(Me.Label)
        Me.grdRegion.Controls.Add(Me.txtDateTo)
        Me.grdRegion.Controls.Add(Me.btnToday)
        Me.grdRegion.Controls.Add(Me.btnPrevDay)
        Me.grdRegion.Controls.Add(Me.btnNextDay)
        Me.grdRegion.Controls.Add(Me.btnCopyFrom)
        Me.grdRegion.Controls.Add(Me.btnCopyTo)
        Me.grdRegion.Controls.Add(Me.btnAll)
        Me.grdRegion.Controls.Add(Me.Label6)
        Me.grdRegion.Controls.Add(Me.txtDocFrom)
        Me.grdRegion.Controls.Add(Me.Label8)
        Me.grdRegion.Controls.Add(Me.txtDocTo)
        Me.grdRegion.Controls.Add(Me.btnNumCopyFrom)
        Me.grdRegion.Controls.Add(Me.btnNumCopyTo)
        Me.grdRegion.Controls.Add(Me.cbByUserNumber)
        Me.grdRegion.Controls.Add(Me.Label11)
        Me.grdRegion.Controls.Add(Me.txtNumbers)
        Me.grdRegion.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdRegion.Location = New System.Drawing.Point(0, 0)
        Me.grdRegion.Name = "grdRegion"
        Me.grdRegion.Size = New System.Drawing.Size(600, 100)
        Me.grdRegion.TabIndex = 1
        Me.grdRegion.Text = "محدوده"
        Me.grdRegion.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(500, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "از تاریخ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.Location = New System.Drawing.Point(380, 20)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.Size = New System.Drawing.Size(115, 24)
        Me.txtDateFrom.TabIndex = 3
        '
        'Label
        '
        Me.Label.Location = New System.Drawing.Point(330, 20)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(45, 24)
        Me.Label.TabIndex = 4
        Me.Label.Text = "تا:"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(210, 20)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(115, 24)
        Me.txtDateTo.TabIndex = 5
        '
        'btnToday
        '
        Me.btnToday.Location = New System.Drawing.Point(150, 20)
        Me.btnToday.Name = "btnToday"
        Me.btnToday.Size = New System.Drawing.Size(55, 24)
        Me.btnToday.TabIndex = 6
        Me.btnToday.Text = "امروز"
        Me.btnToday.UseVisualStyleBackColor = True
        '
        'btnPrevDay
        '
        Me.btnPrevDay.Location = New System.Drawing.Point(120, 20)
        Me.btnPrevDay.Name = "btnPrevDay"
        Me.btnPrevDay.Size = New System.Drawing.Size(28, 24)
        Me.btnPrevDay.TabIndex = 7
        Me.btnPrevDay.Text = "<"
        Me.btnPrevDay.UseVisualStyleBackColor = True
        '
        'btnNextDay
        '
        Me.btnNextDay.Location = New System.Drawing.Point(90, 20)
        Me.btnNextDay.Name = "btnNextDay"
        Me.btnNextDay.Size = New System.Drawing.Size(28, 24)
        Me.btnNextDay.TabIndex = 8
        Me.btnNextDay.Text = ">"
        Me.btnNextDay.UseVisualStyleBackColor = True
        '
        'btnCopyFrom
        '
        Me.btnCopyFrom.Location = New System.Drawing.Point(60, 20)
        Me.btnCopyFrom.Name = "btnCopyFrom"
        Me.btnCopyFrom.Size = New System.Drawing.Size(28, 24)
        Me.btnCopyFrom.TabIndex = 9
        Me.btnCopyFrom.Text = "«"
        Me.btnCopyFrom.UseVisualStyleBackColor = True
        '
        'btnCopyTo
        '
        Me.btnCopyTo.Location = New System.Drawing.Point(30, 20)
        Me.btnCopyTo.Name = "btnCopyTo"
        Me.btnCopyTo.Size = New System.Drawing.Size(28, 24)
        Me.btnCopyTo.TabIndex = 10
        Me.btnCopyTo.Text = "»"
        Me.btnCopyTo.UseVisualStyleBackColor = True
        '
        'btnAll
        '
        Me.btnAll.Location = New System.Drawing.Point(6, 48)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(80, 24)
        Me.btnAll.TabIndex = 11
        Me.btnAll.Text = "همه"
        Me.btnAll.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(500, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 24)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "از شماره:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDocFrom
        '
        Me.txtDocFrom.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtDocFrom.Location = New System.Drawing.Point(380, 50)
        Me.txtDocFrom.Name = "txtDocFrom"
        Me.txtDocFrom.Size = New System.Drawing.Size(115, 24)
        Me.txtDocFrom.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(330, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 24)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "تا:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDocTo
        '
        Me.txtDocTo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtDocTo.Location = New System.Drawing.Point(210, 50)
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(115, 24)
        Me.txtDocTo.TabIndex = 15
        '
        'btnNumCopyFrom
        '
        Me.btnNumCopyFrom.Location = New System.Drawing.Point(180, 50)
        Me.btnNumCopyFrom.Name = "btnNumCopyFrom"
        Me.btnNumCopyFrom.Size = New System.Drawing.Size(28, 24)
        Me.btnNumCopyFrom.TabIndex = 16
        Me.btnNumCopyFrom.Text = "«"
        Me.btnNumCopyFrom.UseVisualStyleBackColor = True
        '
        'btnNumCopyTo
        '
        Me.btnNumCopyTo.Location = New System.Drawing.Point(150, 50)
        Me.btnNumCopyTo.Name = "btnNumCopyTo"
        Me.btnNumCopyTo.Size = New System.Drawing.Size(28, 24)
        Me.btnNumCopyTo.TabIndex = 17
        Me.btnNumCopyTo.Text = "»"
        Me.btnNumCopyTo.UseVisualStyleBackColor = True
        '
        'cbByUserNumber
        '
        Me.cbByUserNumber.Location = New System.Drawing.Point(90, 78)
        Me.cbByUserNumber.Name = "cbByUserNumber"
        Me.cbByUserNumber.Size = New System.Drawing.Size(110, 24)
        Me.cbByUserNumber.TabIndex = 18
        Me.cbByUserNumber.Text = "شماره کاربر"
        Me.cbByUserNumber.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(500, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 24)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "شماره‌ها:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumbers
        '
        Me.txtNumbers.Location = New System.Drawing.Point(210, 80)
        Me.txtNumbers.Name = "txtNumbers"
        Me.txtNumbers.Size = New System.Drawing.Size(285, 24)
        Me.txtNumbers.TabIndex = 20
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.Label13)
        Me.Panel.Controls.Add(Me.acOrder)
        Me.Panel.Controls.Add(Me.Label3)
        Me.Panel.Controls.Add(Me.acPerson)
        Me.Panel.Controls.Add(Me.Label4)
        Me.Panel.Controls.Add(Me.acVizitor)
        Me.Panel.Controls.Add(Me.Panel4)
        Me.Panel.Controls.Add(Me.Label15)
        Me.Panel.Controls.Add(Me.txtDescription)
        Me.Panel.Controls.Add(Me.Panel7)
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel.Location = New System.Drawing.Point(0, 100)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(600, 150)
        Me.Panel.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(490, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 24)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "كالا:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'acOrder
        '
        Me.acOrder.AccType = AccWin.AccTools.AccTypes.AccType.Warehouse
        Me.acOrder.Location = New System.Drawing.Point(4, 4)
        Me.acOrder.Name = "acOrder"
        Me.acOrder.Size = New System.Drawing.Size(480, 26)
        Me.acOrder.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(490, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 24)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "خریدار:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'acPerson
        '
        Me.acPerson.AccType = AccWin.AccTools.AccTypes.AccType.People
        Me.acPerson.Location = New System.Drawing.Point(4, 34)
        Me.acPerson.Name = "acPerson"
        Me.acPerson.Size = New System.Drawing.Size(480, 26)
        Me.acPerson.TabIndex = 25
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(490, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 24)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "بازاریاب:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'acVizitor
        '
        Me.acVizitor.AccType = AccWin.AccTools.AccTypes.AccType.People
        Me.acVizitor.Location = New System.Drawing.Point(160, 64)
        Me.acVizitor.Name = "acVizitor"
        Me.acVizitor.Size = New System.Drawing.Size(324, 26)
        Me.acVizitor.TabIndex = 27
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cbVizitorNull)
        Me.Panel4.Controls.Add(Me.cbVizitorNotNull)
        Me.Panel4.Location = New System.Drawing.Point(4, 64)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(150, 26)
        Me.Panel4.TabIndex = 28
        '
        'cbVizitorNull
        '
        Me.cbVizitorNull.Location = New System.Drawing.Point(78, 2)
        Me.cbVizitorNull.Name = "cbVizitorNull"
        Me.cbVizitorNull.Size = New System.Drawing.Size(70, 22)
        Me.cbVizitorNull.TabIndex = 29
        Me.cbVizitorNull.Text = "بدون"
        Me.cbVizitorNull.UseVisualStyleBackColor = True
        '
        'cbVizitorNotNull
        '
        Me.cbVizitorNotNull.Location = New System.Drawing.Point(4, 2)
        Me.cbVizitorNotNull.Name = "cbVizitorNotNull"
        Me.cbVizitorNotNull.Size = New System.Drawing.Size(70, 22)
        Me.cbVizitorNotNull.TabIndex = 30
        Me.cbVizitorNotNull.Text = "دارای"
        Me.cbVizitorNotNull.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(490, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 24)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "شرح:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(4, 94)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(480, 24)
        Me.txtDescription.TabIndex = 32
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Controls.Add(Me.txtWarehouse)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Location = New System.Drawing.Point(4, 122)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(580, 28)
        Me.Panel7.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(486, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 24)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "انبارها:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWarehouse
        '
        Me.txtWarehouse.Location = New System.Drawing.Point(260, 2)
        Me.txtWarehouse.Name = "txtWarehouse"
        Me.txtWarehouse.Size = New System.Drawing.Size(220, 24)
        Me.txtWarehouse.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(130, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 24)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "(شماره‌ها با کاما)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlCostCenter
        '
        Me.pnlCostCenter.Controls.Add(Me.lblCostCenter)
        Me.pnlCostCenter.Controls.Add(Me.acCostCenter)
        Me.pnlCostCenter.Controls.Add(Me.cbCostCenter)
        Me.pnlCostCenter.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCostCenter.Location = New System.Drawing.Point(0, 250)
        Me.pnlCostCenter.Name = "pnlCostCenter"
        Me.pnlCostCenter.Size = New System.Drawing.Size(600, 28)
        Me.pnlCostCenter.TabIndex = 37
        '
        'lblCostCenter
        '
        Me.lblCostCenter.Location = New System.Drawing.Point(490, 2)
        Me.lblCostCenter.Name = "lblCostCenter"
        Me.lblCostCenter.Size = New System.Drawing.Size(90, 24)
        Me.lblCostCenter.TabIndex = 38
        Me.lblCostCenter.Text = "مرکز هزینه:"
        Me.lblCostCenter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'acCostCenter
        '
        Me.acCostCenter.AccType = AccWin.AccTools.AccTypes.AccType.CostCenterCostCenter
        Me.acCostCenter.Location = New System.Drawing.Point(130, 2)
        Me.acCostCenter.Name = "acCostCenter"
        Me.acCostCenter.Size = New System.Drawing.Size(355, 26)
        Me.acCostCenter.TabIndex = 39
        '
        'cbCostCenter
        '
        Me.cbCostCenter.Location = New System.Drawing.Point(4, 2)
        Me.cbCostCenter.Name = "cbCostCenter"
        Me.cbCostCenter.Size = New System.Drawing.Size(120, 24)
        Me.cbCostCenter.TabIndex = 40
        Me.cbCostCenter.Text = "دارای مرکز هزینه"
        Me.cbCostCenter.ThreeState = True
        Me.cbCostCenter.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbCostCenter.UseVisualStyleBackColor = True
        '
        'pnlProject
        '
        Me.pnlProject.Controls.Add(Me.lblProject)
        Me.pnlProject.Controls.Add(Me.acProject)
        Me.pnlProject.Controls.Add(Me.cbProject)
        Me.pnlProject.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlProject.Location = New System.Drawing.Point(0, 278)
        Me.pnlProject.Name = "pnlProject"
        Me.pnlProject.Size = New System.Drawing.Size(600, 28)
        Me.pnlProject.TabIndex = 41
        '
        'lblProject
        '
        Me.lblProject.Location = New System.Drawing.Point(490, 2)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(90, 24)
        Me.lblProject.TabIndex = 42
        Me.lblProject.Text = "پروژه:"
        Me.lblProject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'acProject
        '
        Me.acProject.AccType = AccWin.AccTools.AccTypes.AccType.CostCenterProject
        Me.acProject.Location = New System.Drawing.Point(130, 2)
        Me.acProject.Name = "acProject"
        Me.acProject.Size = New System.Drawing.Size(355, 26)
        Me.acProject.TabIndex = 43
        '
        'cbProject
        '
        Me.cbProject.Location = New System.Drawing.Point(4, 2)
        Me.cbProject.Name = "cbProject"
        Me.cbProject.Size = New System.Drawing.Size(120, 24)
        Me.cbProject.TabIndex = 44
        Me.cbProject.Text = "دارای پروژه"
        Me.cbProject.ThreeState = True
        Me.cbProject.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbProject.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 306)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 84)
        Me.Panel1.TabIndex = 45
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.cbUseFactors)
        Me.GroupBox.Controls.Add(Me.cbUseGheirRasmi)
        Me.GroupBox.Controls.Add(Me.cbUseReturns)
        Me.GroupBox.Controls.Add(Me.cbUsePishes)
        Me.GroupBox.Controls.Add(Me.cbUseKharid)
        Me.GroupBox.Location = New System.Drawing.Point(300, 0)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(292, 84)
        Me.GroupBox.TabIndex = 46
        Me.GroupBox.Text = "انواع"
        Me.GroupBox.TabStop = False
        '
        'cbUseFactors
        '
        Me.cbUseFactors.Checked = True
        Me.cbUseFactors.Location = New System.Drawing.Point(150, 18)
        Me.cbUseFactors.Name = "cbUseFactors"
        Me.cbUseFactors.Size = New System.Drawing.Size(135, 22)
        Me.cbUseFactors.TabIndex = 47
        Me.cbUseFactors.Text = "فاکتور فروش"
        Me.cbUseFactors.UseVisualStyleBackColor = True
        '
        'cbUseGheirRasmi
        '
        Me.cbUseGheirRasmi.Location = New System.Drawing.Point(8, 18)
        Me.cbUseGheirRasmi.Name = "cbUseGheirRasmi"
        Me.cbUseGheirRasmi.Size = New System.Drawing.Size(135, 22)
        Me.cbUseGheirRasmi.TabIndex = 48
        Me.cbUseGheirRasmi.Text = "فاکتور غیررسمی"
        Me.cbUseGheirRasmi.UseVisualStyleBackColor = True
        '
        'cbUseReturns
        '
        Me.cbUseReturns.Location = New System.Drawing.Point(150, 40)
        Me.cbUseReturns.Name = "cbUseReturns"
        Me.cbUseReturns.Size = New System.Drawing.Size(135, 22)
        Me.cbUseReturns.TabIndex = 49
        Me.cbUseReturns.Text = "برگشت از فروش"
        Me.cbUseReturns.UseVisualStyleBackColor = True
        '
        'cbUsePishes
        '
        Me.cbUsePishes.Location = New System.Drawing.Point(8, 40)
        Me.cbUsePishes.Name = "cbUsePishes"
        Me.cbUsePishes.Size = New System.Drawing.Size(135, 22)
        Me.cbUsePishes.TabIndex = 50
        Me.cbUsePishes.Text = "پیش فاکتور"
        Me.cbUsePishes.UseVisualStyleBackColor = True
        '
        'cbUseKharid
        '
        Me.cbUseKharid.Location = New System.Drawing.Point(150, 60)
        Me.cbUseKharid.Name = "cbUseKharid"
        Me.cbUseKharid.Size = New System.Drawing.Size(135, 22)
        Me.cbUseKharid.TabIndex = 51
        Me.cbUseKharid.Text = "خرید"
        Me.cbUseKharid.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbUseDiscont)
        Me.GroupBox1.Controls.Add(Me.cbUseAvarez)
        Me.GroupBox1.Controls.Add(Me.cbUseHaml)
        Me.GroupBox1.Controls.Add(Me.cbUseOther)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 84)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.Text = "اقلام"
        Me.GroupBox1.TabStop = False
        '
        'cbUseDiscont
        '
        Me.cbUseDiscont.Checked = True
        Me.cbUseDiscont.Location = New System.Drawing.Point(150, 18)
        Me.cbUseDiscont.Name = "cbUseDiscont"
        Me.cbUseDiscont.Size = New System.Drawing.Size(130, 22)
        Me.cbUseDiscont.TabIndex = 53
        Me.cbUseDiscont.Text = "تخفیف"
        Me.cbUseDiscont.UseVisualStyleBackColor = True
        '
        'cbUseAvarez
        '
        Me.cbUseAvarez.Checked = True
        Me.cbUseAvarez.Location = New System.Drawing.Point(8, 18)
        Me.cbUseAvarez.Name = "cbUseAvarez"
        Me.cbUseAvarez.Size = New System.Drawing.Size(130, 22)
        Me.cbUseAvarez.TabIndex = 54
        Me.cbUseAvarez.Text = "مالیات و عوارض"
        Me.cbUseAvarez.UseVisualStyleBackColor = True
        '
        'cbUseHaml
        '
        Me.cbUseHaml.Checked = True
        Me.cbUseHaml.Location = New System.Drawing.Point(150, 40)
        Me.cbUseHaml.Name = "cbUseHaml"
        Me.cbUseHaml.Size = New System.Drawing.Size(130, 22)
        Me.cbUseHaml.TabIndex = 55
        Me.cbUseHaml.Text = "حمل"
        Me.cbUseHaml.UseVisualStyleBackColor = True
        '
        'cbUseOther
        '
        Me.cbUseOther.Checked = True
        Me.cbUseOther.Location = New System.Drawing.Point(8, 40)
        Me.cbUseOther.Name = "cbUseOther"
        Me.cbUseOther.Size = New System.Drawing.Size(130, 22)
        Me.cbUseOther.TabIndex = 56
        Me.cbUseOther.Text = "سایر"
        Me.cbUseOther.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.cbPaid)
        Me.Panel6.Controls.Add(Me.cbNoPaid)
        Me.Panel6.Controls.Add(Me.cbDocumented)
        Me.Panel6.Controls.Add(Me.cbUnDocumented)
        Me.Panel6.Controls.Add(Me.cbWarehoused)
        Me.Panel6.Controls.Add(Me.cbUnWarehoused)
        Me.Panel6.Controls.Add(Me.cbIsPermanent)
        Me.Panel6.Controls.Add(Me.cbNotIsPermanent)
        Me.Panel6.Controls.Add(Me.cbNaghdi)
        Me.Panel6.Controls.Add(Me.cbNonNaghdi)
        Me.Panel6.Controls.Add(Me.cbIran)
        Me.Panel6.Controls.Add(Me.cbExport)
        Me.Panel6.Controls.Add(Me.cbForigin)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 390)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(600, 74)
        Me.Panel6.TabIndex = 57
        '
        'cbPaid
        '
        Me.cbPaid.Checked = True
        Me.cbPaid.Location = New System.Drawing.Point(482, 2)
        Me.cbPaid.Name = "cbPaid"
        Me.cbPaid.Size = New System.Drawing.Size(114, 22)
        Me.cbPaid.TabIndex = 58
        Me.cbPaid.Text = "دریافت شده"
        Me.cbPaid.UseVisualStyleBackColor = True
        '
        'cbNoPaid
        '
        Me.cbNoPaid.Checked = True
        Me.cbNoPaid.Location = New System.Drawing.Point(364, 2)
        Me.cbNoPaid.Name = "cbNoPaid"
        Me.cbNoPaid.Size = New System.Drawing.Size(114, 22)
        Me.cbNoPaid.TabIndex = 59
        Me.cbNoPaid.Text = "دریافت نشده"
        Me.cbNoPaid.UseVisualStyleBackColor = True
        '
        'cbDocumented
        '
        Me.cbDocumented.Checked = True
        Me.cbDocumented.Location = New System.Drawing.Point(246, 2)
        Me.cbDocumented.Name = "cbDocumented"
        Me.cbDocumented.Size = New System.Drawing.Size(114, 22)
        Me.cbDocumented.TabIndex = 60
        Me.cbDocumented.Text = "سند دار"
        Me.cbDocumented.UseVisualStyleBackColor = True
        '
        'cbUnDocumented
        '
        Me.cbUnDocumented.Checked = True
        Me.cbUnDocumented.Location = New System.Drawing.Point(128, 2)
        Me.cbUnDocumented.Name = "cbUnDocumented"
        Me.cbUnDocumented.Size = New System.Drawing.Size(114, 22)
        Me.cbUnDocumented.TabIndex = 61
        Me.cbUnDocumented.Text = "بدون سند"
        Me.cbUnDocumented.UseVisualStyleBackColor = True
        '
        'cbWarehoused
        '
        Me.cbWarehoused.Checked = True
        Me.cbWarehoused.Location = New System.Drawing.Point(10, 2)
        Me.cbWarehoused.Name = "cbWarehoused"
        Me.cbWarehoused.Size = New System.Drawing.Size(114, 22)
        Me.cbWarehoused.TabIndex = 62
        Me.cbWarehoused.Text = "حواله دار"
        Me.cbWarehoused.UseVisualStyleBackColor = True
        '
        'cbUnWarehoused
        '
        Me.cbUnWarehoused.Checked = True
        Me.cbUnWarehoused.Location = New System.Drawing.Point(482, 26)
        Me.cbUnWarehoused.Name = "cbUnWarehoused"
        Me.cbUnWarehoused.Size = New System.Drawing.Size(114, 22)
        Me.cbUnWarehoused.TabIndex = 63
        Me.cbUnWarehoused.Text = "بدون حواله"
        Me.cbUnWarehoused.UseVisualStyleBackColor = True
        '
        'cbIsPermanent
        '
        Me.cbIsPermanent.Checked = True
        Me.cbIsPermanent.Location = New System.Drawing.Point(364, 26)
        Me.cbIsPermanent.Name = "cbIsPermanent"
        Me.cbIsPermanent.Size = New System.Drawing.Size(114, 22)
        Me.cbIsPermanent.TabIndex = 64
        Me.cbIsPermanent.Text = "قطعی"
        Me.cbIsPermanent.UseVisualStyleBackColor = True
        '
        'cbNotIsPermanent
        '
        Me.cbNotIsPermanent.Checked = True
        Me.cbNotIsPermanent.Location = New System.Drawing.Point(246, 26)
        Me.cbNotIsPermanent.Name = "cbNotIsPermanent"
        Me.cbNotIsPermanent.Size = New System.Drawing.Size(114, 22)
        Me.cbNotIsPermanent.TabIndex = 65
        Me.cbNotIsPermanent.Text = "غیرقطعی"
        Me.cbNotIsPermanent.UseVisualStyleBackColor = True
        '
        'cbNaghdi
        '
        Me.cbNaghdi.Checked = True
        Me.cbNaghdi.Location = New System.Drawing.Point(128, 26)
        Me.cbNaghdi.Name = "cbNaghdi"
        Me.cbNaghdi.Size = New System.Drawing.Size(114, 22)
        Me.cbNaghdi.TabIndex = 66
        Me.cbNaghdi.Text = "نقدی"
        Me.cbNaghdi.UseVisualStyleBackColor = True
        '
        'cbNonNaghdi
        '
        Me.cbNonNaghdi.Checked = True
        Me.cbNonNaghdi.Location = New System.Drawing.Point(10, 26)
        Me.cbNonNaghdi.Name = "cbNonNaghdi"
        Me.cbNonNaghdi.Size = New System.Drawing.Size(114, 22)
        Me.cbNonNaghdi.TabIndex = 67
        Me.cbNonNaghdi.Text = "غیرنقدی"
        Me.cbNonNaghdi.UseVisualStyleBackColor = True
        '
        'cbIran
        '
        Me.cbIran.Checked = True
        Me.cbIran.Location = New System.Drawing.Point(482, 50)
        Me.cbIran.Name = "cbIran"
        Me.cbIran.Size = New System.Drawing.Size(114, 22)
        Me.cbIran.TabIndex = 68
        Me.cbIran.Text = "فروش دا&خلی"
        Me.cbIran.UseVisualStyleBackColor = True
        '
        'cbExport
        '
        Me.cbExport.Checked = True
        Me.cbExport.Location = New System.Drawing.Point(364, 50)
        Me.cbExport.Name = "cbExport"
        Me.cbExport.Size = New System.Drawing.Size(114, 22)
        Me.cbExport.TabIndex = 69
        Me.cbExport.Text = "فروش &صادراتی"
        Me.cbExport.UseVisualStyleBackColor = True
        '
        'cbForigin
        '
        Me.cbForigin.Checked = True
        Me.cbForigin.Location = New System.Drawing.Point(246, 50)
        Me.cbForigin.Name = "cbForigin"
        Me.cbForigin.Size = New System.Drawing.Size(114, 22)
        Me.cbForigin.TabIndex = 70
        Me.cbForigin.Text = "ارزی"
        Me.cbForigin.UseVisualStyleBackColor = True
        '
        'gbGrouping
        '
        Me.gbGrouping.Controls.Add(Me.rbGroupByOrder)
        Me.gbGrouping.Controls.Add(Me.rbGroupByPerson)
        Me.gbGrouping.Controls.Add(Me.rbGroupByPersonOrder)
        Me.gbGrouping.Controls.Add(Me.cbSummary)
        Me.gbGrouping.Controls.Add(Me.Panel3)
        Me.gbGrouping.Controls.Add(Me.Panel5)
        Me.gbGrouping.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbGrouping.Location = New System.Drawing.Point(0, 464)
        Me.gbGrouping.Name = "gbGrouping"
        Me.gbGrouping.Size = New System.Drawing.Size(600, 76)
        Me.gbGrouping.TabIndex = 71
        Me.gbGrouping.Text = "گروه بندی"
        Me.gbGrouping.TabStop = False
        '
        'rbGroupByOrder
        '
        Me.rbGroupByOrder.Checked = True
        Me.rbGroupByOrder.Location = New System.Drawing.Point(440, 18)
        Me.rbGroupByOrder.Name = "rbGroupByOrder"
        Me.rbGroupByOrder.Size = New System.Drawing.Size(140, 22)
        Me.rbGroupByOrder.TabIndex = 72
        Me.rbGroupByOrder.Text = "بر اساس كالا"
        Me.rbGroupByOrder.UseVisualStyleBackColor = True
        '
        'rbGroupByPerson
        '
        Me.rbGroupByPerson.Location = New System.Drawing.Point(290, 18)
        Me.rbGroupByPerson.Name = "rbGroupByPerson"
        Me.rbGroupByPerson.Size = New System.Drawing.Size(140, 22)
        Me.rbGroupByPerson.TabIndex = 73
        Me.rbGroupByPerson.Text = "بر اساس شخص"
        Me.rbGroupByPerson.UseVisualStyleBackColor = True
        '
        'rbGroupByPersonOrder
        '
        Me.rbGroupByPersonOrder.Location = New System.Drawing.Point(140, 18)
        Me.rbGroupByPersonOrder.Name = "rbGroupByPersonOrder"
        Me.rbGroupByPersonOrder.Size = New System.Drawing.Size(140, 22)
        Me.rbGroupByPersonOrder.TabIndex = 74
        Me.rbGroupByPersonOrder.Text = "تفصیلی (شخص و کالا)"
        Me.rbGroupByPersonOrder.UseVisualStyleBackColor = True
        '
        'cbUseUnit2
        '
        Me.cbUseUnit2.Location = New System.Drawing.Point(4, 2)
        Me.cbUseUnit2.Name = "cbUseUnit2"
        Me.cbUseUnit2.Size = New System.Drawing.Size(120, 22)
        Me.cbUseUnit2.TabIndex = 75
        Me.cbUseUnit2.Text = "واحد دوم"
        Me.cbUseUnit2.UseVisualStyleBackColor = True
        '
        'cbSummary
        '
        Me.cbSummary.Location = New System.Drawing.Point(440, 44)
        Me.cbSummary.Name = "cbSummary"
        Me.cbSummary.Size = New System.Drawing.Size(140, 22)
        Me.cbSummary.TabIndex = 76
        Me.cbSummary.Text = "خلاصه"
        Me.cbSummary.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.cbGroupBy)
        Me.Panel3.Location = New System.Drawing.Point(140, 42)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(295, 30)
        Me.Panel3.TabIndex = 77
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(200, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 22)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "تفکیک:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbGroupBy
        '
        Me.cbGroupBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroupBy.Items.AddRange(New Object() {"بدون تفکیک فاکتور", "به تفکیک شماره فاکتور", "به تفکیک ردیف فاکتور"})
        Me.cbGroupBy.Visible = False
        Me.cbGroupBy.Location = New System.Drawing.Point(4, 2)
        Me.cbGroupBy.Name = "cbGroupBy"
        Me.cbGroupBy.Size = New System.Drawing.Size(190, 24)
        Me.cbGroupBy.TabIndex = 79
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.cbUseUnit2)
        Me.Panel5.Controls.Add(Me.cbShowAccRem)
        Me.Panel5.Location = New System.Drawing.Point(4, 14)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(130, 56)
        Me.Panel5.TabIndex = 80
        '
        'cbShowAccRem
        '
        Me.cbShowAccRem.Location = New System.Drawing.Point(4, 28)
        Me.cbShowAccRem.Name = "cbShowAccRem"
        Me.cbShowAccRem.Size = New System.Drawing.Size(124, 22)
        Me.cbShowAccRem.TabIndex = 81
        Me.cbShowAccRem.Text = "نمایش مانده حساب"
        Me.cbShowAccRem.UseVisualStyleBackColor = True
        '
        'pnlKeys
        '
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnPrint)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(0, 0)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Size = New System.Drawing.Size(600, 44)
        Me.pnlKeys.TabIndex = 82
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(490, 8)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(100, 28)
        Me.btnShow.TabIndex = 83
        Me.btnShow.Text = "نمایش F11"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(384, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 28)
        Me.btnPrint.TabIndex = 84
        Me.btnPrint.Text = "چاپ F10"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(10, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 85
        Me.btnCancel.Text = "انصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miShow, Me.miPrint})
        Me.miShow.Index = 0
        Me.miShow.Shortcut = System.Windows.Forms.Shortcut.F11
        Me.miShow.Text = "نمایش"
        Me.miPrint.Index = 1
        Me.miPrint.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.miPrint.Text = "چاپ"
        '
        'daFactor
        '
        Me.daFactor.SelectCommand = Me.SqlSelectCommand1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.CommandText = "SELECT * FROM ViwAccFactorFactorDetail WITH(NOLOCK) WHERE ID=0"
        Me.daFactorDetail.SelectCommand = Me.SqlSelectCommand
        Me.SqlSelectCommand.Connection = Me.SqlConnection1
        '
        'FactorPanel
        '
        Me.AcceptButton = Me.btnShow
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(600, 584)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.gbGrouping)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlProject)
        Me.Controls.Add(Me.pnlCostCenter)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.grdRegion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FactorPanel"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "تهیه گزارش فروش"
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grdRegion.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.pnlCostCenter.ResumeLayout(False)
        Me.pnlProject.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.gbGrouping.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlKeys.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
