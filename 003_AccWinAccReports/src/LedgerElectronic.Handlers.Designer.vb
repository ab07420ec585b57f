Partial Class LedgerElectronic
    Inherits AccWin.AccTools.BaseFormRad


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim PersianDate1 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim PersianDate2 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LedgerElectronic))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ListViewDetailColumn1 As Telerik.WinControls.UI.ListViewDetailColumn = New Telerik.WinControls.UI.ListViewDetailColumn("Column 0", "عنوان")
        Dim ListViewDetailColumn2 As Telerik.WinControls.UI.ListViewDetailColumn = New Telerik.WinControls.UI.ListViewDetailColumn("Column 1", "تعداد")
        Dim ListViewDataItemGroup1 As Telerik.WinControls.UI.ListViewDataItemGroup = New Telerik.WinControls.UI.ListViewDataItemGroup("ListViewGroup 1")
        Dim ListViewDataItemGroup2 As Telerik.WinControls.UI.ListViewDataItemGroup = New Telerik.WinControls.UI.ListViewDataItemGroup("ListViewGroup 2")
        Dim ListViewDataItem1 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("چک‌های دریافتی پاس نشده: 12", New String() {"بیلسیبل", "یسبل", "یسبل", "یبسل", "بلسی"})
        Dim ListViewDataItem2 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("چکهای پرداختنی پاس نشده: 20")
        Dim ListViewDataItem3 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("چکهای در جریان وصول:34")
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.pnlUp = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cbMah = New FenletorLib.AzCombobox()
        Me.rbMah = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbZemestan = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbPaeez = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbTabestan = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbBahar = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbAll = New Telerik.WinControls.UI.RadRadioButton()
        Me.pnlByDateFrom = New System.Windows.Forms.Panel()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblSumCreditPrev = New FenletorLib.AccRialLabel()
        Me.lblSumDebitPrev = New FenletorLib.AccRialLabel()
        Me.lblShift = New System.Windows.Forms.Label()
        Me.btnReload = New Telerik.WinControls.UI.RadButton()
        Me.txtSearch = New FenletorLib.SearchBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.btnTaxExportExcel = New Telerik.WinControls.UI.RadButton()
        Me.btnSaveList = New Telerik.WinControls.UI.RadButton()
        Me.grdMainNoAutoSize = New AccWin.AccTools.azDataGridViw()
        Me.dgcNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotalCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotalTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcControlCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcControlTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDetailCode1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDetail1Title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDebitMil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCreditMil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dsMain = New AccWinData.dsReports()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pnlSelectionSum = New System.Windows.Forms.Panel()
        Me.lblSelDebitSum = New FenletorLib.AccRialLabel()
        Me.btnShowSelected = New Telerik.WinControls.UI.RadButton()
        Me.btnUnselectAll = New Telerik.WinControls.UI.RadButton()
        Me.lblSelTotalItem = New FenletorLib.AccRialLabel()
        Me.lblSelCreditItem = New FenletorLib.AccRialLabel()
        Me.lblSelDebitItem = New FenletorLib.AccRialLabel()
        Me.lblSelCreditSum = New FenletorLib.AccRialLabel()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.lblSelDebitRem = New FenletorLib.AccRialLabel()
        Me.lblSelCreditRem = New FenletorLib.AccRialLabel()
        Me.pnlBalanced = New System.Windows.Forms.Panel()
        Me.pnlKeys = New Telerik.WinControls.UI.RadPanel()
        Me.btnTaxExportCSV = New Telerik.WinControls.UI.RadButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnPrint = New Telerik.WinControls.UI.RadButton()
        Me.btnEnd = New Telerik.WinControls.UI.RadButton()
        Me.btnDailyBenefit = New Telerik.WinControls.UI.RadButton()
        Me.btnWeightedMean = New Telerik.WinControls.UI.RadButton()
        Me.btnSelect = New Telerik.WinControls.UI.RadButton()
        Me.btnShowDoc = New Telerik.WinControls.UI.RadButton()
        Me.lblComputing = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pnlSum = New System.Windows.Forms.Panel()
        Me.lblDebitSum = New FenletorLib.AccRialLabel()
        Me.lblTotalItem = New System.Windows.Forms.Label()
        Me.lblCreditItem = New FenletorLib.AccRialLabel()
        Me.lblDebitItem = New FenletorLib.AccRialLabel()
        Me.lblCreditSum = New FenletorLib.AccRialLabel()
        Me.lblDebitRem = New FenletorLib.AccRialLabel()
        Me.lblCreditRem = New FenletorLib.AccRialLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.daDocumentGoods = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miShowDoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.miShowFull = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miCreateExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.miTaxExcelExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.miExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadCollapsiblePanel1 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadCollapsiblePanel5 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadPopupContainer1 = New Telerik.WinControls.UI.RadPopupContainer()
        Me.RadDataLayout1 = New Telerik.WinControls.UI.RadDataLayout()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.LayoutControlItem1 = New Telerik.WinControls.UI.LayoutControlItem()
        Me.LayoutControlItem2 = New Telerik.WinControls.UI.LayoutControlItem()
        Me.LayoutControlItem3 = New Telerik.WinControls.UI.LayoutControlItem()
        Me.LayoutControlItem4 = New Telerik.WinControls.UI.LayoutControlItem()
        Me.LayoutControlItem5 = New Telerik.WinControls.UI.LayoutControlItem()
        Me.LayoutControlItem6 = New Telerik.WinControls.UI.LayoutControlItem()
        Me.RadCalculatorDropDown1 = New Telerik.WinControls.UI.RadCalculatorDropDown()
        Me.RadCollapsiblePanel4 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadCollapsiblePanel3 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadListView1 = New Telerik.WinControls.UI.RadListView()
        Me.RadCollapsiblePanel2 = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.RadListControl1 = New Telerik.WinControls.UI.RadListControl()
        Me.DocItemTableAdapter1 = New AccWinData.dsLogsTableAdapters.DocItemTableAdapter()
        Me.pnlUp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.rbMah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbZemestan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbPaeez, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbTabestan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbBahar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDateFrom.SuspendLayout()
        CType(Me.btnReload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.btnTaxExportExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMainNoAutoSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDown.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.pnlSelectionSum.SuspendLayout()
        CType(Me.btnShowSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUnselectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.pnlKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKeys.SuspendLayout()
        CType(Me.btnTaxExportCSV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDailyBenefit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWeightedMean, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnShowDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSum.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.cmMain.SuspendLayout()
        CType(Me.RadCollapsiblePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel1.PanelContainer.SuspendLayout()
        CType(Me.RadCollapsiblePanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel5.PanelContainer.SuspendLayout()
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPopupContainer1.PanelContainer.SuspendLayout()
        Me.RadPopupContainer1.SuspendLayout()
        CType(Me.RadDataLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDataLayout1.LayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadDataLayout1.LayoutControl.SuspendLayout()
        Me.RadDataLayout1.SuspendLayout()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCalculatorDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCollapsiblePanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel4.PanelContainer.SuspendLayout()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCollapsiblePanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel3.PanelContainer.SuspendLayout()
        CType(Me.RadListView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCollapsiblePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadCollapsiblePanel2.PanelContainer.SuspendLayout()
        CType(Me.RadListControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlUp
        '
        Me.pnlUp.Controls.Add(Me.Panel1)
        Me.pnlUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlUp.Location = New System.Drawing.Point(0, 0)
        Me.pnlUp.Name = "pnlUp"
        Me.pnlUp.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlUp.Size = New System.Drawing.Size(768, 135)
        Me.pnlUp.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.pnlByDateFrom)
        Me.Panel1.Controls.Add(Me.lblSumCreditPrev)
        Me.Panel1.Controls.Add(Me.lblSumDebitPrev)
        Me.Panel1.Controls.Add(Me.lblShift)
        Me.Panel1.Controls.Add(Me.btnReload)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(762, 129)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.cbMah)
        Me.Panel2.Controls.Add(Me.rbMah)
        Me.Panel2.Controls.Add(Me.rbZemestan)
        Me.Panel2.Controls.Add(Me.rbPaeez)
        Me.Panel2.Controls.Add(Me.rbTabestan)
        Me.Panel2.Controls.Add(Me.rbBahar)
        Me.Panel2.Controls.Add(Me.rbAll)
        Me.Panel2.Location = New System.Drawing.Point(274, 90)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(481, 33)
        Me.Panel2.TabIndex = 27
        '
        'cbMah
        '
        Me.cbMah.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbMah.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbMah.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbMah.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMah.Enabled = False
        Me.cbMah.FormattingEnabled = True
        Me.cbMah.Items.AddRange(New Object() {"1- فروردین", "2- اردیبهشت", "3- خرداد", "4- تیر", "5- مرداد", "6- شهریور", "7- مهر", "8- آبان", "9-آذر", "10-دی", "11-بهمن", "12-اسفند"})
        Me.cbMah.Location = New System.Drawing.Point(3, 3)
        Me.cbMah.Name = "cbMah"
        Me.cbMah.Searchable = True
        Me.cbMah.Size = New System.Drawing.Size(138, 29)
        Me.cbMah.TabIndex = 32
        '
        'rbMah
        '
        Me.rbMah.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbMah.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMah.Location = New System.Drawing.Point(141, 3)
        Me.rbMah.Name = "rbMah"
        Me.rbMah.Size = New System.Drawing.Size(48, 27)
        Me.rbMah.TabIndex = 30
        Me.rbMah.TabStop = False
        Me.rbMah.Text = "ماه:"
        '
        'rbZemestan
        '
        Me.rbZemestan.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbZemestan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbZemestan.Location = New System.Drawing.Point(189, 3)
        Me.rbZemestan.Name = "rbZemestan"
        Me.rbZemestan.Size = New System.Drawing.Size(71, 27)
        Me.rbZemestan.TabIndex = 29
        Me.rbZemestan.TabStop = False
        Me.rbZemestan.Text = "زمستان"
        '
        'rbPaeez
        '
        Me.rbPaeez.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbPaeez.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPaeez.Location = New System.Drawing.Point(260, 3)
        Me.rbPaeez.Name = "rbPaeez"
        Me.rbPaeez.Size = New System.Drawing.Size(49, 27)
        Me.rbPaeez.TabIndex = 28
        Me.rbPaeez.TabStop = False
        Me.rbPaeez.Text = "پاییز"
        '
        'rbTabestan
        '
        Me.rbTabestan.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbTabestan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTabestan.Location = New System.Drawing.Point(309, 3)
        Me.rbTabestan.Name = "rbTabestan"
        Me.rbTabestan.Size = New System.Drawing.Size(71, 27)
        Me.rbTabestan.TabIndex = 27
        Me.rbTabestan.TabStop = False
        Me.rbTabestan.Text = "تابستان"
        '
        'rbBahar
        '
        Me.rbBahar.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbBahar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBahar.Location = New System.Drawing.Point(380, 3)
        Me.rbBahar.Name = "rbBahar"
        Me.rbBahar.Size = New System.Drawing.Size(47, 27)
        Me.rbBahar.TabIndex = 25
        Me.rbBahar.TabStop = False
        Me.rbBahar.Text = "بهار"
        '
        'rbAll
        '
        Me.rbAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbAll.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbAll.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAll.Location = New System.Drawing.Point(427, 3)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(51, 27)
        Me.rbAll.TabIndex = 26
        Me.rbAll.Text = "همه"
        Me.rbAll.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'pnlByDateFrom
        '
        Me.pnlByDateFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDateFrom.Controls.Add(Me.txtDateTo)
        Me.pnlByDateFrom.Controls.Add(Me.Label1)
        Me.pnlByDateFrom.Controls.Add(Me.txtDateFrom)
        Me.pnlByDateFrom.Controls.Add(Me.Label16)
        Me.pnlByDateFrom.Location = New System.Drawing.Point(274, 57)
        Me.pnlByDateFrom.Name = "pnlByDateFrom"
        Me.pnlByDateFrom.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlByDateFrom.Size = New System.Drawing.Size(482, 33)
        Me.pnlByDateFrom.TabIndex = 24
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        Me.txtDateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PersianDate1.GeorgianStr = "2007/01/05"
        PersianDate1.GeorgianValue = New Date(2007, 1, 5, 0, 0, 0, 0)
        PersianDate1.Ticks = CType(633035520000000000, Long)
        Me.txtDateTo.DateValue = PersianDate1
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateTo.GeorgianStr = "2007/01/05"
        Me.txtDateTo.GeorgianValue = New Date(2007, 1, 5, 0, 0, 0, 0)
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(15, 3)
        Me.txtDateTo.Mask = "00/00/00"
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(160, 27)
        Me.txtDateTo.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(175, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 27)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "تا تاریخ: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        Me.txtDateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PersianDate2.GeorgianStr = "2006/02/17"
        PersianDate2.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        PersianDate2.Ticks = CType(632757312000000000, Long)
        Me.txtDateFrom.DateValue = PersianDate2
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateFrom.GeorgianStr = "2006/02/17"
        Me.txtDateFrom.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(247, 3)
        Me.txtDateFrom.Mask = "00/00/00"
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(160, 27)
        Me.txtDateFrom.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(407, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 27)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "از تاریخ: "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumCreditPrev
        '
        Me.lblSumCreditPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSumCreditPrev.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSumCreditPrev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSumCreditPrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSumCreditPrev.Location = New System.Drawing.Point(2, 93)
        Me.lblSumCreditPrev.Name = "lblSumCreditPrev"
        Me.lblSumCreditPrev.ReadOnly = True
        Me.lblSumCreditPrev.Size = New System.Drawing.Size(180, 29)
        Me.lblSumCreditPrev.TabIndex = 15
        Me.lblSumCreditPrev.Text = "0"
        Me.lblSumCreditPrev.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSumDebitPrev
        '
        Me.lblSumDebitPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSumDebitPrev.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSumDebitPrev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSumDebitPrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSumDebitPrev.Location = New System.Drawing.Point(180, 93)
        Me.lblSumDebitPrev.Name = "lblSumDebitPrev"
        Me.lblSumDebitPrev.ReadOnly = True
        Me.lblSumDebitPrev.Size = New System.Drawing.Size(179, 29)
        Me.lblSumDebitPrev.TabIndex = 17
        Me.lblSumDebitPrev.Text = "0"
        Me.lblSumDebitPrev.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblShift
        '
        Me.lblShift.BackColor = System.Drawing.SystemColors.Info
        Me.lblShift.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblShift.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblShift.Location = New System.Drawing.Point(6, 27)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblShift.Size = New System.Drawing.Size(184, 56)
        Me.lblShift.TabIndex = 23
        Me.lblShift.Text = "برای مرتب کردن روی چند ستون، Shift را نگه دارید."
        Me.lblShift.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblShift.Visible = False
        '
        'btnReload
        '
        Me.btnReload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReload.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReload.Image = My.Resources.Resources.action_refresh_blue
        Me.btnReload.Location = New System.Drawing.Point(147, 93)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.btnReload.Size = New System.Drawing.Size(128, 29)
        Me.btnReload.TabIndex = 20
        Me.btnReload.Text = "باز&سازی (نمایش)"
        Me.btnReload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.Beige
        Me.txtSearch.Location = New System.Drawing.Point(6, 4)
        Me.txtSearch.MaxLength = 100
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(184, 29)
        Me.txtSearch.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(360, 97)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(126, 21)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "نقل از صفحه قبل:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(758, 43)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "تهیه فایل برای ارسال به سامانه دفاتر الکترونیکی"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.Controls.Add(Me.btnTaxExportExcel)
        Me.pnlMain.Controls.Add(Me.btnSaveList)
        Me.pnlMain.Controls.Add(Me.grdMainNoAutoSize)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 135)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(768, 314)
        Me.pnlMain.TabIndex = 0
        '
        'btnTaxExportExcel
        '
        Me.btnTaxExportExcel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnTaxExportExcel.Image = CType(resources.GetObject("btnTaxExportExcel.Image"), System.Drawing.Image)
        Me.btnTaxExportExcel.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnTaxExportExcel.Location = New System.Drawing.Point(36, 3)
        Me.btnTaxExportExcel.Name = "btnTaxExportExcel"
        Me.btnTaxExportExcel.Size = New System.Drawing.Size(24, 24)
        Me.btnTaxExportExcel.TabIndex = 1
        Me.btnTaxExportExcel.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnTaxExportExcel, "Ctrl+Shift+S")
        '
        'btnSaveList
        '
        Me.btnSaveList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSaveList.Image = My.Resources.Resources.MS_Excel
        Me.btnSaveList.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveList.Location = New System.Drawing.Point(11, 3)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(24, 24)
        Me.btnSaveList.TabIndex = 0
        Me.btnSaveList.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSaveList, "Ctrl+Shift+S")
        '
        'grdMainNoAutoSize
        '
        Me.grdMainNoAutoSize.AllowUserToAddRows = False
        Me.grdMainNoAutoSize.AllowUserToDeleteRows = False
        Me.grdMainNoAutoSize.AllowUserToOrderColumns = True
        Me.grdMainNoAutoSize.AutoGenerateColumns = False
        Me.grdMainNoAutoSize.AutoSaveSelected = False
        Me.grdMainNoAutoSize.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdMainNoAutoSize.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMainNoAutoSize.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMainNoAutoSize.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumber, Me.dgcDate, Me.dgcTotalCode, Me.dgcTotalTitle, Me.dgcControlCode, Me.dgcControlTitle, Me.dgcDetailCode1, Me.dgcDetail1Title, Me.dgcDescription, Me.dgcDebitMil, Me.dgcCreditMil})
        Me.grdMainNoAutoSize.CurrentRowIndex = -1
        Me.grdMainNoAutoSize.DataMember = "AccDocumentGoods"
        Me.grdMainNoAutoSize.DataSource = Me.dsMain
        Me.grdMainNoAutoSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMainNoAutoSize.DoSaveSetting = False
        Me.grdMainNoAutoSize.EnabledExport = True
        Me.grdMainNoAutoSize.GenRowSelectedEvent = True
        Me.grdMainNoAutoSize.HasIDField = True
        Me.grdMainNoAutoSize.IDField = "ID"
        Me.grdMainNoAutoSize.Location = New System.Drawing.Point(0, 0)
        Me.grdMainNoAutoSize.MultiSelect = False
        Me.grdMainNoAutoSize.Name = "grdMainNoAutoSize"
        Me.grdMainNoAutoSize.ReadOnly = True
        Me.grdMainNoAutoSize.RowHeadersVisible = False
        Me.grdMainNoAutoSize.SelectionColor = System.Drawing.Color.Black
        Me.grdMainNoAutoSize.SelectionColorField = ""
        Me.grdMainNoAutoSize.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMainNoAutoSize.ShowCellToolTips = False
        Me.grdMainNoAutoSize.Size = New System.Drawing.Size(768, 314)
        Me.grdMainNoAutoSize.TabIndex = 0
        Me.grdMainNoAutoSize.VirtualMode = True
        '
        'dgcNumber
        '
        Me.dgcNumber.DataPropertyName = "Number"
        Me.dgcNumber.HeaderText = "ردیف"
        Me.dgcNumber.Name = "dgcNumber"
        Me.dgcNumber.ReadOnly = True
        '
        'dgcDate
        '
        Me.dgcDate.DataPropertyName = "DocDatePer"
        Me.dgcDate.HeaderText = "تاریخ"
        Me.dgcDate.Name = "dgcDate"
        Me.dgcDate.ReadOnly = True
        Me.dgcDate.Width = 107
        '
        'dgcTotalCode
        '
        Me.dgcTotalCode.DataPropertyName = "TotalCode"
        Me.dgcTotalCode.HeaderText = "کد حساب کل"
        Me.dgcTotalCode.Name = "dgcTotalCode"
        Me.dgcTotalCode.ReadOnly = True
        Me.dgcTotalCode.Width = 110
        '
        'dgcTotalTitle
        '
        Me.dgcTotalTitle.DataPropertyName = "TotalTitle"
        Me.dgcTotalTitle.HeaderText = "عنوان حساب کل"
        Me.dgcTotalTitle.Name = "dgcTotalTitle"
        Me.dgcTotalTitle.ReadOnly = True
        Me.dgcTotalTitle.Width = 300
        '
        'dgcControlCode
        '
        Me.dgcControlCode.DataPropertyName = "ControlCode"
        Me.dgcControlCode.HeaderText = "کد حساب معین"
        Me.dgcControlCode.Name = "dgcControlCode"
        Me.dgcControlCode.ReadOnly = True
        Me.dgcControlCode.Width = 120
        '
        'dgcControlTitle
        '
        Me.dgcControlTitle.DataPropertyName = "ControlTitle"
        Me.dgcControlTitle.HeaderText = "عنوان حساب معین"
        Me.dgcControlTitle.Name = "dgcControlTitle"
        Me.dgcControlTitle.ReadOnly = True
        Me.dgcControlTitle.Width = 300
        '
        'dgcDetailCode1
        '
        Me.dgcDetailCode1.DataPropertyName = "DetailCode1"
        Me.dgcDetailCode1.HeaderText = "کد حساب تفصیلی"
        Me.dgcDetailCode1.Name = "dgcDetailCode1"
        Me.dgcDetailCode1.ReadOnly = True
        Me.dgcDetailCode1.Visible = False
        Me.dgcDetailCode1.Width = 130
        '
        'dgcDetail1Title
        '
        Me.dgcDetail1Title.DataPropertyName = "Detail1Title"
        Me.dgcDetail1Title.HeaderText = "عنوان حساب تفصیلی"
        Me.dgcDetail1Title.Name = "dgcDetail1Title"
        Me.dgcDetail1Title.ReadOnly = True
        Me.dgcDetail1Title.Visible = False
        Me.dgcDetail1Title.Width = 300
        '
        'dgcDescription
        '
        Me.dgcDescription.DataPropertyName = "Description"
        Me.dgcDescription.HeaderText = "شرح"
        Me.dgcDescription.Name = "dgcDescription"
        Me.dgcDescription.ReadOnly = True
        Me.dgcDescription.Width = 500
        '
        'dgcDebitMil
        '
        Me.dgcDebitMil.DataPropertyName = "Debit"
        Me.dgcDebitMil.HeaderText = "مبلغ بدهکار (ریال)"
        Me.dgcDebitMil.Name = "dgcDebitMil"
        Me.dgcDebitMil.ReadOnly = True
        '
        'dgcCreditMil
        '
        Me.dgcCreditMil.DataPropertyName = "Credit"
        Me.dgcCreditMil.HeaderText = "مبلغ بستانکار (ریال)"
        Me.dgcCreditMil.Name = "dgcCreditMil"
        Me.dgcCreditMil.ReadOnly = True
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "dsReports"
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlDown
        '
        Me.pnlDown.Controls.Add(Me.Panel)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 449)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.pnlDown.Size = New System.Drawing.Size(768, 185)
        Me.pnlDown.TabIndex = 0
        '
        'Panel
        '
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel.Controls.Add(Me.Label17)
        Me.Panel.Controls.Add(Me.pnlSelectionSum)
        Me.Panel.Controls.Add(Me.pnlBalanced)
        Me.Panel.Controls.Add(Me.pnlKeys)
        Me.Panel.Controls.Add(Me.lblComputing)
        Me.Panel.Controls.Add(Me.txtDescription)
        Me.Panel.Controls.Add(Me.Label14)
        Me.Panel.Controls.Add(Me.pnlSum)
        Me.Panel.Controls.Add(Me.Panel3)
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel.Location = New System.Drawing.Point(3, 1)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(762, 181)
        Me.Panel.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.Panel, "تولید بند های مجازی برای مانده‌های سفارشات بدون بار و ناقصی و تولید سند نشده")
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.IndianRed
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(4, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(252, 40)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "تسویه حساب شد"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSelectionSum
        '
        Me.pnlSelectionSum.BackColor = System.Drawing.Color.Gold
        Me.pnlSelectionSum.Controls.Add(Me.lblSelDebitSum)
        Me.pnlSelectionSum.Controls.Add(Me.btnShowSelected)
        Me.pnlSelectionSum.Controls.Add(Me.btnUnselectAll)
        Me.pnlSelectionSum.Controls.Add(Me.lblSelTotalItem)
        Me.pnlSelectionSum.Controls.Add(Me.lblSelCreditItem)
        Me.pnlSelectionSum.Controls.Add(Me.lblSelDebitItem)
        Me.pnlSelectionSum.Controls.Add(Me.lblSelCreditSum)
        Me.pnlSelectionSum.Controls.Add(Me.BindingNavigator1)
        Me.pnlSelectionSum.Controls.Add(Me.lblSelDebitRem)
        Me.pnlSelectionSum.Controls.Add(Me.lblSelCreditRem)
        Me.pnlSelectionSum.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSelectionSum.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSelectionSum.Location = New System.Drawing.Point(0, 57)
        Me.pnlSelectionSum.Name = "pnlSelectionSum"
        Me.pnlSelectionSum.Size = New System.Drawing.Size(758, 29)
        Me.pnlSelectionSum.TabIndex = 0
        '
        'lblSelDebitSum
        '
        Me.lblSelDebitSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelDebitSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelDebitSum.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSelDebitSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelDebitSum.Location = New System.Drawing.Point(460, 0)
        Me.lblSelDebitSum.Name = "lblSelDebitSum"
        Me.lblSelDebitSum.ReadOnly = True
        Me.lblSelDebitSum.Size = New System.Drawing.Size(160, 29)
        Me.lblSelDebitSum.TabIndex = 17
        Me.lblSelDebitSum.Text = "0"
        Me.lblSelDebitSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSelDebitSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'btnShowSelected
        '
        Me.btnShowSelected.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShowSelected.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowSelected.ForeColor = System.Drawing.Color.Navy
        Me.btnShowSelected.Location = New System.Drawing.Point(323, 0)
        Me.btnShowSelected.Name = "btnShowSelected"
        Me.btnShowSelected.Size = New System.Drawing.Size(125, 29)
        Me.btnShowSelected.TabIndex = 19
        Me.btnShowSelected.Text = "نمایش انتخاب &شده‌ها"
        Me.ToolTip1.SetToolTip(Me.btnShowSelected, "فقط انتخاب شده‌ها / همه را نشان دهد")
        '
        'btnUnselectAll
        '
        Me.btnUnselectAll.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnUnselectAll.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnselectAll.ForeColor = System.Drawing.Color.Navy
        Me.btnUnselectAll.Location = New System.Drawing.Point(448, 0)
        Me.btnUnselectAll.Name = "btnUnselectAll"
        Me.btnUnselectAll.Size = New System.Drawing.Size(100, 29)
        Me.btnUnselectAll.TabIndex = 4
        Me.btnUnselectAll.Text = "&عدم انتخاب همه"
        Me.ToolTip1.SetToolTip(Me.btnUnselectAll, "همه انتخاب شده‌ها از حالت انتخاب خارج شوند")
        '
        'lblSelTotalItem
        '
        Me.lblSelTotalItem.BackColor = System.Drawing.Color.Gold
        Me.lblSelTotalItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelTotalItem.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSelTotalItem.ForeColor = System.Drawing.Color.Black
        Me.lblSelTotalItem.Location = New System.Drawing.Point(548, 0)
        Me.lblSelTotalItem.Name = "lblSelTotalItem"
        Me.lblSelTotalItem.ReadOnly = True
        Me.lblSelTotalItem.Size = New System.Drawing.Size(70, 29)
        Me.lblSelTotalItem.TabIndex = 23
        Me.lblSelTotalItem.Text = "0"
        Me.lblSelTotalItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSelTotalItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelCreditItem
        '
        Me.lblSelCreditItem.BackColor = System.Drawing.Color.Gold
        Me.lblSelCreditItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelCreditItem.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSelCreditItem.ForeColor = System.Drawing.Color.Black
        Me.lblSelCreditItem.Location = New System.Drawing.Point(618, 0)
        Me.lblSelCreditItem.Name = "lblSelCreditItem"
        Me.lblSelCreditItem.ReadOnly = True
        Me.lblSelCreditItem.Size = New System.Drawing.Size(70, 29)
        Me.lblSelCreditItem.TabIndex = 22
        Me.lblSelCreditItem.Text = "0"
        Me.lblSelCreditItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSelCreditItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelDebitItem
        '
        Me.lblSelDebitItem.BackColor = System.Drawing.Color.Gold
        Me.lblSelDebitItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelDebitItem.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSelDebitItem.ForeColor = System.Drawing.Color.Black
        Me.lblSelDebitItem.Location = New System.Drawing.Point(688, 0)
        Me.lblSelDebitItem.Name = "lblSelDebitItem"
        Me.lblSelDebitItem.ReadOnly = True
        Me.lblSelDebitItem.Size = New System.Drawing.Size(70, 29)
        Me.lblSelDebitItem.TabIndex = 21
        Me.lblSelDebitItem.Text = "0"
        Me.lblSelDebitItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSelDebitItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelCreditSum
        '
        Me.lblSelCreditSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelCreditSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelCreditSum.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSelCreditSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelCreditSum.Location = New System.Drawing.Point(300, 0)
        Me.lblSelCreditSum.Name = "lblSelCreditSum"
        Me.lblSelCreditSum.ReadOnly = True
        Me.lblSelCreditSum.Size = New System.Drawing.Size(160, 29)
        Me.lblSelCreditSum.TabIndex = 15
        Me.lblSelCreditSum.Text = "0"
        Me.lblSelCreditSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSelCreditSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.AllowMerge = False
        Me.BindingNavigator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BindingNavigator1.AutoSize = False
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.CountItemFormat = "از {0}"
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.BindingNavigator1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.ImageScalingSize = New System.Drawing.Size(4, 4)
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem})
        Me.BindingNavigator1.Location = New System.Drawing.Point(130, 0)
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.Size = New System.Drawing.Size(192, 32)
        Me.BindingNavigator1.TabIndex = 17
        Me.BindingNavigator1.Text = "حركت در انتخاب شده‌ها"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(45, 29)
        Me.BindingNavigatorCountItem.Text = "از {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "تعداد انتخاب شده‌ها"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = My.Resources.Resources.resultset_first
        Me.BindingNavigatorMoveFirstItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 29)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        Me.BindingNavigatorMoveFirstItem.ToolTipText = "اولین انتخاب شده"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = My.Resources.Resources.resultset_previous
        Me.BindingNavigatorMovePreviousItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 29)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        Me.BindingNavigatorMovePreviousItem.ToolTipText = "انتخاب شده قبلی"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 32)
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 32)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = My.Resources.Resources.resultset_previous
        Me.BindingNavigatorMoveNextItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = False
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 29)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        Me.BindingNavigatorMoveNextItem.ToolTipText = "انتخاب شده بعدی"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = My.Resources.Resources.resultset_first
        Me.BindingNavigatorMoveLastItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 29)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        Me.BindingNavigatorMoveLastItem.ToolTipText = "آخرین انتخاب شده"
        '
        'lblSelDebitRem
        '
        Me.lblSelDebitRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelDebitRem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelDebitRem.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSelDebitRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelDebitRem.Location = New System.Drawing.Point(150, 0)
        Me.lblSelDebitRem.Name = "lblSelDebitRem"
        Me.lblSelDebitRem.ReadOnly = True
        Me.lblSelDebitRem.Size = New System.Drawing.Size(150, 29)
        Me.lblSelDebitRem.TabIndex = 18
        Me.lblSelDebitRem.Text = "0"
        Me.lblSelDebitRem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSelDebitRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelCreditRem
        '
        Me.lblSelCreditRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelCreditRem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelCreditRem.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSelCreditRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelCreditRem.Location = New System.Drawing.Point(0, 0)
        Me.lblSelCreditRem.Name = "lblSelCreditRem"
        Me.lblSelCreditRem.ReadOnly = True
        Me.lblSelCreditRem.Size = New System.Drawing.Size(150, 29)
        Me.lblSelCreditRem.TabIndex = 16
        Me.lblSelCreditRem.Text = "0"
        Me.lblSelCreditRem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSelCreditRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'pnlBalanced
        '
        Me.pnlBalanced.BackColor = System.Drawing.Color.White
        Me.pnlBalanced.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBalanced.Location = New System.Drawing.Point(3, 96)
        Me.pnlBalanced.Name = "pnlBalanced"
        Me.pnlBalanced.Size = New System.Drawing.Size(254, 42)
        Me.pnlBalanced.TabIndex = 19
        Me.pnlBalanced.Visible = False
        '
        'pnlKeys
        '
        Me.pnlKeys.Controls.Add(Me.btnTaxExportCSV)
        Me.pnlKeys.Controls.Add(Me.Label3)
        Me.pnlKeys.Controls.Add(Me.btnPrint)
        Me.pnlKeys.Controls.Add(Me.btnEnd)
        Me.pnlKeys.Controls.Add(Me.btnDailyBenefit)
        Me.pnlKeys.Controls.Add(Me.btnWeightedMean)
        Me.pnlKeys.Controls.Add(Me.btnSelect)
        Me.pnlKeys.Controls.Add(Me.btnShowDoc)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlKeys.Location = New System.Drawing.Point(0, 149)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlKeys.Size = New System.Drawing.Size(758, 28)
        Me.pnlKeys.TabIndex = 37
        '
        'btnTaxExportCSV
        '
        Me.btnTaxExportCSV.AutoSize = True
        Me.btnTaxExportCSV.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnTaxExportCSV.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxExportCSV.Image = My.Resources.Resources.Taxs
        Me.btnTaxExportCSV.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnTaxExportCSV.Location = New System.Drawing.Point(-129, 2)
        Me.btnTaxExportCSV.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTaxExportCSV.Name = "btnTaxExportCSV"
        Me.btnTaxExportCSV.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.btnTaxExportCSV.Size = New System.Drawing.Size(201, 24)
        Me.btnTaxExportCSV.TabIndex = 20
        Me.btnTaxExportCSV.Text = "تولید فایل دفاتر الکترونیکی"
        Me.btnTaxExportCSV.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(72, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(344, 17)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "نوع فایل تولید شده: CVS. جداکننده: UTF-8 comma delimitter"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrint
        '
        Me.btnPrint.AutoSize = True
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(42, 2)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.btnPrint.Size = New System.Drawing.Size(39, 24)
        Me.btnPrint.TabIndex = 17
        Me.btnPrint.Text = "چ&اپ"
        '
        'btnEnd
        '
        Me.btnEnd.AutoSize = True
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEnd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(2, 2)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.btnEnd.Size = New System.Drawing.Size(40, 24)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = "پایا&ن"
        '
        'btnDailyBenefit
        '
        Me.btnDailyBenefit.AutoSize = True
        Me.btnDailyBenefit.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDailyBenefit.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDailyBenefit.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDailyBenefit.Location = New System.Drawing.Point(416, 2)
        Me.btnDailyBenefit.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDailyBenefit.Name = "btnDailyBenefit"
        Me.btnDailyBenefit.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.btnDailyBenefit.Size = New System.Drawing.Size(94, 24)
        Me.btnDailyBenefit.TabIndex = 3
        Me.btnDailyBenefit.Text = "سود روزشمار"
        Me.btnDailyBenefit.Visible = False
        '
        'btnWeightedMean
        '
        Me.btnWeightedMean.AutoSize = True
        Me.btnWeightedMean.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnWeightedMean.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWeightedMean.Location = New System.Drawing.Point(510, 2)
        Me.btnWeightedMean.Margin = New System.Windows.Forms.Padding(0)
        Me.btnWeightedMean.Name = "btnWeightedMean"
        Me.btnWeightedMean.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.btnWeightedMean.Size = New System.Drawing.Size(72, 24)
        Me.btnWeightedMean.TabIndex = 0
        Me.btnWeightedMean.Text = "راس &گیری"
        '
        'btnSelect
        '
        Me.btnSelect.AutoSize = True
        Me.btnSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSelect.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(582, 2)
        Me.btnSelect.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.btnSelect.Size = New System.Drawing.Size(87, 24)
        Me.btnSelect.TabIndex = 1
        Me.btnSelect.Text = "Ins - انتخاب"
        '
        'btnShowDoc
        '
        Me.btnShowDoc.AutoSize = True
        Me.btnShowDoc.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShowDoc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowDoc.Location = New System.Drawing.Point(669, 2)
        Me.btnShowDoc.Margin = New System.Windows.Forms.Padding(0)
        Me.btnShowDoc.Name = "btnShowDoc"
        Me.btnShowDoc.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.btnShowDoc.Size = New System.Drawing.Size(87, 24)
        Me.btnShowDoc.TabIndex = 13
        Me.btnShowDoc.Text = "Enter - سند"
        '
        'lblComputing
        '
        Me.lblComputing.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblComputing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblComputing.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblComputing.ForeColor = System.Drawing.Color.Yellow
        Me.lblComputing.Location = New System.Drawing.Point(384, 92)
        Me.lblComputing.Name = "lblComputing"
        Me.lblComputing.Size = New System.Drawing.Size(440, 46)
        Me.lblComputing.TabIndex = 8
        Me.lblComputing.Text = "در حال محاسبه جمع...."
        Me.lblComputing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblComputing.Visible = False
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LedgerDescription", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDescription.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(263, 89)
        Me.txtDescription.MaxLength = 1000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(414, 53)
        Me.txtDescription.TabIndex = 4
        Me.txtDescription.Text = My.MySettings.Default.LedgerDescription
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(680, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 29)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "توضیحات:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlSum
        '
        Me.pnlSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlSum.Controls.Add(Me.lblDebitSum)
        Me.pnlSum.Controls.Add(Me.lblTotalItem)
        Me.pnlSum.Controls.Add(Me.lblCreditItem)
        Me.pnlSum.Controls.Add(Me.lblDebitItem)
        Me.pnlSum.Controls.Add(Me.lblCreditSum)
        Me.pnlSum.Controls.Add(Me.lblDebitRem)
        Me.pnlSum.Controls.Add(Me.lblCreditRem)
        Me.pnlSum.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSum.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSum.Location = New System.Drawing.Point(0, 29)
        Me.pnlSum.Name = "pnlSum"
        Me.pnlSum.Size = New System.Drawing.Size(758, 28)
        Me.pnlSum.TabIndex = 20
        '
        'lblDebitSum
        '
        Me.lblDebitSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDebitSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDebitSum.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDebitSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitSum.Location = New System.Drawing.Point(460, 0)
        Me.lblDebitSum.Name = "lblDebitSum"
        Me.lblDebitSum.ReadOnly = True
        Me.lblDebitSum.Size = New System.Drawing.Size(160, 29)
        Me.lblDebitSum.TabIndex = 17
        Me.lblDebitSum.Text = "0"
        Me.lblDebitSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDebitSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblTotalItem
        '
        Me.lblTotalItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTotalItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalItem.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblTotalItem.Location = New System.Drawing.Point(468, 0)
        Me.lblTotalItem.Name = "lblTotalItem"
        Me.lblTotalItem.Size = New System.Drawing.Size(150, 28)
        Me.lblTotalItem.TabIndex = 19
        '
        'lblCreditItem
        '
        Me.lblCreditItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCreditItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditItem.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCreditItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditItem.Location = New System.Drawing.Point(618, 0)
        Me.lblCreditItem.Name = "lblCreditItem"
        Me.lblCreditItem.ReadOnly = True
        Me.lblCreditItem.Size = New System.Drawing.Size(70, 29)
        Me.lblCreditItem.TabIndex = 15
        Me.lblCreditItem.Text = "0"
        Me.lblCreditItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblCreditItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblDebitItem
        '
        Me.lblDebitItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDebitItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDebitItem.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblDebitItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitItem.Location = New System.Drawing.Point(688, 0)
        Me.lblDebitItem.Name = "lblDebitItem"
        Me.lblDebitItem.ReadOnly = True
        Me.lblDebitItem.Size = New System.Drawing.Size(70, 29)
        Me.lblDebitItem.TabIndex = 14
        Me.lblDebitItem.Text = "0"
        Me.lblDebitItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDebitItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblCreditSum
        '
        Me.lblCreditSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCreditSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditSum.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblCreditSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditSum.Location = New System.Drawing.Point(300, 0)
        Me.lblCreditSum.Name = "lblCreditSum"
        Me.lblCreditSum.ReadOnly = True
        Me.lblCreditSum.Size = New System.Drawing.Size(160, 29)
        Me.lblCreditSum.TabIndex = 15
        Me.lblCreditSum.Text = "0"
        Me.lblCreditSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblCreditSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblDebitRem
        '
        Me.lblDebitRem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDebitRem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDebitRem.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDebitRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitRem.Location = New System.Drawing.Point(150, 0)
        Me.lblDebitRem.Name = "lblDebitRem"
        Me.lblDebitRem.ReadOnly = True
        Me.lblDebitRem.Size = New System.Drawing.Size(150, 29)
        Me.lblDebitRem.TabIndex = 18
        Me.lblDebitRem.Text = "0"
        Me.lblDebitRem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDebitRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblCreditRem
        '
        Me.lblCreditRem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCreditRem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditRem.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblCreditRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditRem.Location = New System.Drawing.Point(0, 0)
        Me.lblCreditRem.Name = "lblCreditRem"
        Me.lblCreditRem.ReadOnly = True
        Me.lblCreditRem.Size = New System.Drawing.Size(150, 29)
        Me.lblCreditRem.TabIndex = 16
        Me.lblCreditRem.Text = "0"
        Me.lblCreditRem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblCreditRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(758, 29)
        Me.Panel3.TabIndex = 21
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label23.Location = New System.Drawing.Point(460, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(160, 29)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "جمـع بدهکار"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Location = New System.Drawing.Point(468, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 29)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "تعداد کل"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label15.Location = New System.Drawing.Point(618, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 29)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "تعداد بس"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Location = New System.Drawing.Point(688, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 29)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "تعداد بد"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Location = New System.Drawing.Point(300, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(160, 29)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "جمـع بستانکار"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Location = New System.Drawing.Point(150, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(150, 29)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "مانده بدهکار"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label20.Location = New System.Drawing.Point(0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 29)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "مانده بستانکار"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'daDocumentGoods
        '
        Me.daDocumentGoods.SelectCommand = Me.SqlSelectCommand1
        Me.daDocumentGoods.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AccDocumentGoodsPhase2", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Number", "Number"), New System.Data.Common.DataColumnMapping("UserNumber", "UserNumber"), New System.Data.Common.DataColumnMapping("DocDate", "DocDate"), New System.Data.Common.DataColumnMapping("Flags", "Flags"), New System.Data.Common.DataColumnMapping("IsPermanent", "IsPermanent"), New System.Data.Common.DataColumnMapping("ItemID", "ItemID"), New System.Data.Common.DataColumnMapping("TotalID", "TotalID"), New System.Data.Common.DataColumnMapping("ControlID", "ControlID"), New System.Data.Common.DataColumnMapping("DetailID1", "DetailID1"), New System.Data.Common.DataColumnMapping("DetailID2", "DetailID2"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("DocDatePer", "DocDatePer"), New System.Data.Common.DataColumnMapping("TotalCode", "TotalCode"), New System.Data.Common.DataColumnMapping("ControlCode", "ControlCode"), New System.Data.Common.DataColumnMapping("DetailCode1", "DetailCode1"), New System.Data.Common.DataColumnMapping("DetailCode2", "DetailCode2"), New System.Data.Common.DataColumnMapping("AccTitle", "AccTitle"), New System.Data.Common.DataColumnMapping("RelationID", "RelationID"), New System.Data.Common.DataColumnMapping("ShowOrder", "ShowOrder"), New System.Data.Common.DataColumnMapping("CostCenter", "CostCenter"), New System.Data.Common.DataColumnMapping("Project", "Project"), New System.Data.Common.DataColumnMapping("Detail2Title", "Detail2Title"), New System.Data.Common.DataColumnMapping("TempNumber", "TempNumber"), New System.Data.Common.DataColumnMapping("TempDate", "TempDate"), New System.Data.Common.DataColumnMapping("Detail1Title", "Detail1Title"), New System.Data.Common.DataColumnMapping("ControlTitle", "ControlTitle"), New System.Data.Common.DataColumnMapping("TotalTitle", "TotalTitle"), New System.Data.Common.DataColumnMapping("Confirmed", "Confirmed")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=dbserver.example\sql28;Initial Catalog=""Sample Books 2015"";Integrated Security=True"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'cmMain
        '
        Me.cmMain.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmMain.ImageScalingSize = New System.Drawing.Size(4, 4)
        Me.cmMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miShowDoc, Me.miSelect, Me.miShowFull, Me.ToolStripSeparator1, Me.miCreateExcel, Me.miTaxExcelExport, Me.ToolStripSeparator2, Me.miExit})
        Me.cmMain.Name = "ContextMenuStrip1"
        Me.cmMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmMain.Size = New System.Drawing.Size(257, 148)
        '
        'miShowDoc
        '
        Me.miShowDoc.Name = "miShowDoc"
        Me.miShowDoc.ShortcutKeyDisplayString = "Enter"
        Me.miShowDoc.Size = New System.Drawing.Size(256, 22)
        Me.miShowDoc.Text = "نمایش سند"
        '
        'miSelect
        '
        Me.miSelect.Name = "miSelect"
        Me.miSelect.ShortcutKeyDisplayString = "Ins"
        Me.miSelect.Size = New System.Drawing.Size(256, 22)
        Me.miSelect.Text = "انتخاب برای عملیات بعدی"
        '
        'miShowFull
        '
        Me.miShowFull.Name = "miShowFull"
        Me.miShowFull.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.miShowFull.Size = New System.Drawing.Size(256, 22)
        Me.miShowFull.Text = "نمایش تمام صفحه لیست"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(253, 6)
        '
        'miCreateExcel
        '
        Me.miCreateExcel.Name = "miCreateExcel"
        Me.miCreateExcel.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.miCreateExcel.Size = New System.Drawing.Size(256, 22)
        Me.miCreateExcel.Text = "ذخیره در اکسل"
        '
        'miTaxExcelExport
        '
        Me.miTaxExcelExport.Name = "miTaxExcelExport"
        Me.miTaxExcelExport.Size = New System.Drawing.Size(256, 22)
        Me.miTaxExcelExport.Text = "ایجاد فایل اکسل دفاتر الکترونیکی"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(253, 6)
        '
        'miExit
        '
        Me.miExit.Name = "miExit"
        Me.miExit.ShortcutKeyDisplayString = "Esc"
        Me.miExit.Size = New System.Drawing.Size(256, 22)
        Me.miExit.Text = "خروج"
        '
        'RadCollapsiblePanel1
        '
        Me.RadCollapsiblePanel1.AnimationEasingType = Telerik.WinControls.RadEasingType.OutElastic
        Me.RadCollapsiblePanel1.AutoScroll = True
        Me.RadCollapsiblePanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadCollapsiblePanel1.ExpandDirection = Telerik.WinControls.UI.RadDirection.Left
        Me.RadCollapsiblePanel1.HeaderText = "داشبرد روزانه"
        Me.RadCollapsiblePanel1.Location = New System.Drawing.Point(768, 0)
        Me.RadCollapsiblePanel1.Name = "RadCollapsiblePanel1"
        Me.RadCollapsiblePanel1.OwnerBoundsCache = New System.Drawing.Rectangle(969, 0, 150, 314)
        '
        'RadCollapsiblePanel1.PanelContainer
        '
        Me.RadCollapsiblePanel1.PanelContainer.Controls.Add(Me.RadCollapsiblePanel5)
        Me.RadCollapsiblePanel1.PanelContainer.Controls.Add(Me.RadCalculatorDropDown1)
        Me.RadCollapsiblePanel1.PanelContainer.Controls.Add(Me.RadCollapsiblePanel4)
        Me.RadCollapsiblePanel1.PanelContainer.Controls.Add(Me.RadCollapsiblePanel3)
        Me.RadCollapsiblePanel1.PanelContainer.Controls.Add(Me.RadCollapsiblePanel2)
        Me.RadCollapsiblePanel1.PanelContainer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadCollapsiblePanel1.PanelContainer.Size = New System.Drawing.Size(309, 632)
        Me.RadCollapsiblePanel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadCollapsiblePanel1.Size = New System.Drawing.Size(351, 634)
        Me.RadCollapsiblePanel1.TabIndex = 2
        Me.RadCollapsiblePanel1.Visible = False
        '
        'RadCollapsiblePanel5
        '
        Me.RadCollapsiblePanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCollapsiblePanel5.HeaderText = "سفارشات"
        Me.RadCollapsiblePanel5.Location = New System.Drawing.Point(0, 421)
        Me.RadCollapsiblePanel5.Name = "RadCollapsiblePanel5"
        '
        'RadCollapsiblePanel5.PanelContainer
        '
        Me.RadCollapsiblePanel5.PanelContainer.Controls.Add(Me.RadPopupContainer1)
        Me.RadCollapsiblePanel5.PanelContainer.Size = New System.Drawing.Size(307, 120)
        Me.RadCollapsiblePanel5.Size = New System.Drawing.Size(309, 148)
        Me.RadCollapsiblePanel5.TabIndex = 3
        '
        'RadPopupContainer1
        '
        Me.RadPopupContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPopupContainer1.Location = New System.Drawing.Point(0, 0)
        Me.RadPopupContainer1.Name = "RadPopupContainer1"
        '
        'RadPopupContainer1.PanelContainer
        '
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.RadDataLayout1)
        Me.RadPopupContainer1.PanelContainer.Size = New System.Drawing.Size(305, 118)
        Me.RadPopupContainer1.Size = New System.Drawing.Size(307, 120)
        Me.RadPopupContainer1.TabIndex = 0
        '
        'RadDataLayout1
        '
        Me.RadDataLayout1.AutoScroll = True
        Me.RadDataLayout1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadDataLayout1.ItemDefaultHeight = 32
        Me.RadDataLayout1.LayoutControl.AllowResize = True
        Me.RadDataLayout1.LayoutControl.AutoScroll = True
        Me.RadDataLayout1.LayoutControl.Controls.Add(Me.RadLabel10)
        Me.RadDataLayout1.LayoutControl.Controls.Add(Me.RadLabel9)
        Me.RadDataLayout1.LayoutControl.Controls.Add(Me.RadLabel8)
        Me.RadDataLayout1.LayoutControl.Controls.Add(Me.RadLabel7)
        Me.RadDataLayout1.LayoutControl.Controls.Add(Me.RadLabel6)
        Me.RadDataLayout1.LayoutControl.Controls.Add(Me.RadLabel5)
        Me.RadDataLayout1.LayoutControl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadDataLayout1.LayoutControl.DrawBorder = False
        Me.RadDataLayout1.LayoutControl.Items.AddRange(New Telerik.WinControls.RadItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.RadDataLayout1.LayoutControl.Location = New System.Drawing.Point(0, 30)
        Me.RadDataLayout1.LayoutControl.Name = "LayoutControl"
        Me.RadDataLayout1.LayoutControl.Size = New System.Drawing.Size(303, 86)
        Me.RadDataLayout1.LayoutControl.TabIndex = 0
        Me.RadDataLayout1.Location = New System.Drawing.Point(0, 0)
        Me.RadDataLayout1.Name = "RadDataLayout1"
        Me.RadDataLayout1.Size = New System.Drawing.Size(305, 118)
        Me.RadDataLayout1.TabIndex = 1
        '
        'RadLabel10
        '
        Me.RadLabel10.AutoSize = False
        Me.RadLabel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel10.Location = New System.Drawing.Point(255, 3)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(45, 80)
        Me.RadLabel10.TabIndex = 9
        Me.RadLabel10.Text = "تعداد رسید بدون سند:۲"
        '
        'RadLabel9
        '
        Me.RadLabel9.AutoSize = False
        Me.RadLabel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel9.Location = New System.Drawing.Point(205, 3)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(44, 80)
        Me.RadLabel9.TabIndex = 8
        Me.RadLabel9.Text = "تعداد رسید بدون سند:۲"
        '
        'RadLabel8
        '
        Me.RadLabel8.AutoSize = False
        Me.RadLabel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel8.Location = New System.Drawing.Point(53, 3)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(45, 80)
        Me.RadLabel8.TabIndex = 7
        Me.RadLabel8.Text = "تعداد رسید بدون سند:۲"
        '
        'RadLabel7
        '
        Me.RadLabel7.AutoSize = False
        Me.RadLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel7.Location = New System.Drawing.Point(104, 3)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(45, 80)
        Me.RadLabel7.TabIndex = 6
        Me.RadLabel7.Text = "تعداد رسید بدون سند:۲"
        '
        'RadLabel6
        '
        Me.RadLabel6.AutoSize = False
        Me.RadLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel6.Location = New System.Drawing.Point(155, 3)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(44, 80)
        Me.RadLabel6.TabIndex = 5
        Me.RadLabel6.Text = "تعداد رسید بدون سند:۲"
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel5.Location = New System.Drawing.Point(3, 3)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(44, 80)
        Me.RadLabel5.TabIndex = 4
        Me.RadLabel5.Text = "تعداد رسید بدون سند:۲"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.AssociatedControl = Me.RadLabel5
        Me.LayoutControlItem1.Bounds = New System.Drawing.Rectangle(0, 0, 50, 86)
        Me.LayoutControlItem1.ClickMode = Telerik.WinControls.ClickMode.Press
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Text = "تعداد رسید بدون سند:۲"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.AssociatedControl = Me.RadLabel6
        Me.LayoutControlItem2.Bounds = New System.Drawing.Rectangle(152, 0, 50, 86)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Text = "تعداد رسید بدون سند:۲"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.AssociatedControl = Me.RadLabel7
        Me.LayoutControlItem3.Bounds = New System.Drawing.Rectangle(101, 0, 51, 86)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Text = "تعداد رسید بدون سند:۲"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.AssociatedControl = Me.RadLabel8
        Me.LayoutControlItem4.Bounds = New System.Drawing.Rectangle(50, 0, 51, 86)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Text = "تعداد رسید بدون سند:۲"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.AssociatedControl = Me.RadLabel9
        Me.LayoutControlItem5.Bounds = New System.Drawing.Rectangle(202, 0, 50, 86)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Text = "تعداد رسید بدون سند:۲"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.AssociatedControl = Me.RadLabel10
        Me.LayoutControlItem6.Bounds = New System.Drawing.Rectangle(252, 0, 51, 86)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Text = "تعداد رسید بدون سند:۲"
        '
        'RadCalculatorDropDown1
        '
        Me.RadCalculatorDropDown1.Location = New System.Drawing.Point(145, 592)
        Me.RadCalculatorDropDown1.Name = "RadCalculatorDropDown1"
        Me.RadCalculatorDropDown1.Size = New System.Drawing.Size(125, 20)
        Me.RadCalculatorDropDown1.TabIndex = 0
        Me.RadCalculatorDropDown1.TabStop = False
        Me.RadCalculatorDropDown1.Value = "0"
        '
        'RadCollapsiblePanel4
        '
        Me.RadCollapsiblePanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCollapsiblePanel4.HeaderText = "انبار"
        Me.RadCollapsiblePanel4.Location = New System.Drawing.Point(0, 287)
        Me.RadCollapsiblePanel4.Name = "RadCollapsiblePanel4"
        '
        'RadCollapsiblePanel4.PanelContainer
        '
        Me.RadCollapsiblePanel4.PanelContainer.Controls.Add(Me.RadLabel4)
        Me.RadCollapsiblePanel4.PanelContainer.Controls.Add(Me.RadLabel3)
        Me.RadCollapsiblePanel4.PanelContainer.Controls.Add(Me.RadLabel2)
        Me.RadCollapsiblePanel4.PanelContainer.Controls.Add(Me.RadLabel1)
        Me.RadCollapsiblePanel4.PanelContainer.Size = New System.Drawing.Size(307, 106)
        Me.RadCollapsiblePanel4.Size = New System.Drawing.Size(309, 134)
        Me.RadCollapsiblePanel4.TabIndex = 2
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel4.Location = New System.Drawing.Point(0, 75)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(307, 25)
        Me.RadLabel4.TabIndex = 4
        Me.RadLabel4.Text = "تعداد حواله بدون سند: ۳۴۳۲"
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel3.Location = New System.Drawing.Point(0, 50)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(307, 25)
        Me.RadLabel3.TabIndex = 3
        Me.RadLabel3.Text = "تعداد رسید بدون سند:۲"
        '
        'RadLabel2
        '
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel2.Location = New System.Drawing.Point(0, 25)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(307, 25)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "تعداد کالا:۱۲۳۴"
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel1.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(307, 25)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "دارای حواله با فی اشتباه"
        '
        'RadCollapsiblePanel3
        '
        Me.RadCollapsiblePanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCollapsiblePanel3.HeaderText = "خزانه داری"
        Me.RadCollapsiblePanel3.Location = New System.Drawing.Point(0, 134)
        Me.RadCollapsiblePanel3.Name = "RadCollapsiblePanel3"
        '
        'RadCollapsiblePanel3.PanelContainer
        '
        Me.RadCollapsiblePanel3.PanelContainer.Controls.Add(Me.RadListView1)
        Me.RadCollapsiblePanel3.PanelContainer.Size = New System.Drawing.Size(307, 125)
        Me.RadCollapsiblePanel3.Size = New System.Drawing.Size(309, 153)
        Me.RadCollapsiblePanel3.TabIndex = 1
        '
        'RadListView1
        '
        Me.RadListView1.AllowColumnReorder = False
        Me.RadListView1.AllowEdit = False
        ListViewDetailColumn1.HeaderText = "عنوان"
        ListViewDetailColumn2.HeaderText = "تعداد"
        Me.RadListView1.Columns.AddRange(New Telerik.WinControls.UI.ListViewDetailColumn() {ListViewDetailColumn1, ListViewDetailColumn2})
        Me.RadListView1.Dock = System.Windows.Forms.DockStyle.Fill
        ListViewDataItemGroup1.Text = "ListViewGroup 1"
        ListViewDataItemGroup2.Text = "ListViewGroup 2"
        Me.RadListView1.Groups.AddRange(New Telerik.WinControls.UI.ListViewDataItemGroup() {ListViewDataItemGroup1, ListViewDataItemGroup2})
        ListViewDataItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ListViewDataItem1.BackColor2 = System.Drawing.Color.Aqua
        ListViewDataItem1.NumberOfColors = 2
        ListViewDataItem1.Text = "چک‌های دریافتی پاس نشده: 12"
        ListViewDataItem2.Text = "چکهای پرداختنی پاس نشده: 20"
        ListViewDataItem3.Text = "چکهای در جریان وصول:34"
        Me.RadListView1.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {ListViewDataItem1, ListViewDataItem2, ListViewDataItem3})
        Me.RadListView1.Location = New System.Drawing.Point(0, 0)
        Me.RadListView1.Name = "RadListView1"
        Me.RadListView1.ShowGridLines = True
        Me.RadListView1.ShowGroups = True
        Me.RadListView1.Size = New System.Drawing.Size(307, 125)
        Me.RadListView1.TabIndex = 0
        '
        'RadCollapsiblePanel2
        '
        Me.RadCollapsiblePanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCollapsiblePanel2.HeaderText = "حسابداری"
        Me.RadCollapsiblePanel2.Location = New System.Drawing.Point(0, 0)
        Me.RadCollapsiblePanel2.Name = "RadCollapsiblePanel2"
        '
        'RadCollapsiblePanel2.PanelContainer
        '
        Me.RadCollapsiblePanel2.PanelContainer.Controls.Add(Me.RadListControl1)
        Me.RadCollapsiblePanel2.PanelContainer.Size = New System.Drawing.Size(307, 106)
        Me.RadCollapsiblePanel2.Size = New System.Drawing.Size(309, 134)
        Me.RadCollapsiblePanel2.TabIndex = 0
        '
        'RadListControl1
        '
        Me.RadListControl1.BackgroundImage = My.Resources.Resources.Background02
        Me.RadListControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RadListControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadListControl1.EnableAlternatingItemColor = True
        RadListDataItem1.Text = "تعداد اسناد یادداشت : ۴"
        RadListDataItem2.Text = "تعداد حساب کل: ۱۲"
        RadListDataItem3.Text = "تعداد کل حساب‌ها: 32"
        Me.RadListControl1.Items.Add(RadListDataItem1)
        Me.RadListControl1.Items.Add(RadListDataItem2)
        Me.RadListControl1.Items.Add(RadListDataItem3)
        Me.RadListControl1.Location = New System.Drawing.Point(0, 0)
        Me.RadListControl1.Name = "RadListControl1"
        Me.RadListControl1.Size = New System.Drawing.Size(307, 106)
        Me.RadListControl1.TabIndex = 0
        '
        'DocItemTableAdapter1
        '
        Me.DocItemTableAdapter1.ClearBeforeFill = True
        '
        'LedgerElectronic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1119, 634)
        Me.ContextMenuStrip = Me.cmMain
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlUp)
        Me.Controls.Add(Me.pnlDown)
        Me.Controls.Add(Me.RadCollapsiblePanel1)
        Me.MinimumSize = New System.Drawing.Size(800, 50)
        Me.Name = "LedgerElectronic"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "نمایش تراز برای تولید دفاتر الکترونیک"
        Me.pnlUp.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.rbMah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbZemestan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbPaeez, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbTabestan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbBahar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDateFrom.ResumeLayout(False)
        CType(Me.btnReload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.btnTaxExportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMainNoAutoSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDown.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.Panel.PerformLayout()
        Me.pnlSelectionSum.ResumeLayout(False)
        Me.pnlSelectionSum.PerformLayout()
        CType(Me.btnShowSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUnselectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.pnlKeys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKeys.ResumeLayout(False)
        Me.pnlKeys.PerformLayout()
        CType(Me.btnTaxExportCSV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDailyBenefit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWeightedMean, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnShowDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSum.ResumeLayout(False)
        Me.pnlSum.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.cmMain.ResumeLayout(False)
        Me.RadCollapsiblePanel1.PanelContainer.ResumeLayout(False)
        Me.RadCollapsiblePanel1.PanelContainer.PerformLayout()
        CType(Me.RadCollapsiblePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel5.PanelContainer.ResumeLayout(False)
        CType(Me.RadCollapsiblePanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.PanelContainer.ResumeLayout(False)
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.ResumeLayout(False)
        CType(Me.RadDataLayout1.LayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadDataLayout1.LayoutControl.ResumeLayout(False)
        CType(Me.RadDataLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadDataLayout1.ResumeLayout(False)
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCalculatorDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel4.PanelContainer.ResumeLayout(False)
        CType(Me.RadCollapsiblePanel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel3.PanelContainer.ResumeLayout(False)
        CType(Me.RadCollapsiblePanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadListView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadCollapsiblePanel2.PanelContainer.ResumeLayout(False)
        CType(Me.RadCollapsiblePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadListControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
