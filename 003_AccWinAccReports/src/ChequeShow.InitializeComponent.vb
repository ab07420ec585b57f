Partial Class ChequeShow

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlUp = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.Label = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblFromValue = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblToValue = New System.Windows.Forms.Label()
        Me.txtSearch = New FenletorLib.SearchBox()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.grdMain = New AccWin.AccTools.azDataGridViw()
        Me.dgcSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcDocNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCashDocNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcReturnDocNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcChequeDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotalCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotalTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcControlCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcControlTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDetail1Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDetail1Title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDetail2Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDetail2Title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUpdateDatePer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUpdaterName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dsMain = New AccWinData.dsReports()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.btnEnd = New Telerik.WinControls.UI.RadButton()
        Me.btnPrint = New Telerik.WinControls.UI.RadButton()
        Me.btnPrintReceipt = New Telerik.WinControls.UI.RadButton()
        Me.btnSaveList = New Telerik.WinControls.UI.RadButton()
        Me.btnWeightedMean = New Telerik.WinControls.UI.RadButton()
        Me.btnShowSelected = New Telerik.WinControls.UI.RadButton()
        Me.btnUnselectAll = New Telerik.WinControls.UI.RadButton()
        Me.btnSelect = New Telerik.WinControls.UI.RadButton()
        Me.btnShowDoc = New Telerik.WinControls.UI.RadButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblCashed = New FenletorLib.AccRialLabel()
        Me.lblNoCashed = New FenletorLib.AccRialLabel()
        Me.lblTotalItem = New FenletorLib.AccRialLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblValueSumCashed = New FenletorLib.AccRialLabel()
        Me.lblValueSumUnCashed = New FenletorLib.AccRialLabel()
        Me.lblValueSum = New FenletorLib.AccRialLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlSelectionSum = New System.Windows.Forms.Panel()
        Me.btnCloseSum = New Telerik.WinControls.UI.RadButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblSelValueSumCashed = New FenletorLib.AccRialLabel()
        Me.lblSelValueSumUnCashed = New FenletorLib.AccRialLabel()
        Me.lblSelValueSum = New FenletorLib.AccRialLabel()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.lblSelCountCashed = New FenletorLib.AccRialLabel()
        Me.lblSelCountUnCashed = New FenletorLib.AccRialLabel()
        Me.lblSelCount = New FenletorLib.AccRialLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miShowDoc = New System.Windows.Forms.MenuItem()
        Me.miSelect = New System.Windows.Forms.MenuItem()
        Me.daMain = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.pnlUp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlDown.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlSelectionSum.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlUp
        '
        Me.pnlUp.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlUp.Controls.Add(Me.Panel1)
        Me.pnlUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUp.Location = New System.Drawing.Point(0, 0)
        Me.pnlUp.Name = "pnlUp"
        Me.pnlUp.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlUp.Size = New System.Drawing.Size(900, 120)
        Me.pnlUp.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.lblToValue)
        Me.Panel1.Controls.Add(Me.lblTo)
        Me.Panel1.Controls.Add(Me.lblFromValue)
        Me.Panel1.Controls.Add(Me.lblFrom)
        Me.Panel1.Controls.Add(Me.Label)
        Me.Panel1.Controls.Add(Me.lblCode)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblAccount)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(890, 110)
        Me.Panel1.TabIndex = 2
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("B Titr", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(886, 36)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "گزارش اسناد دریافتنی / پرداختنی"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(786, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 28)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "شرح حساب:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccount
        '
        Me.lblAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAccount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccount.ForeColor = System.Drawing.Color.Navy
        Me.lblAccount.Location = New System.Drawing.Point(486, 40)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(300, 28)
        Me.lblAccount.TabIndex = 5
        Me.lblAccount.Text = ""
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(786, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 28)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "كد حساب:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode
        '
        Me.lblCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCode.ForeColor = System.Drawing.Color.Navy
        Me.lblCode.Location = New System.Drawing.Point(486, 70)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(300, 28)
        Me.lblCode.TabIndex = 7
        Me.lblCode.Text = ""
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label
        '
        Me.Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.Location = New System.Drawing.Point(440, 40)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(40, 28)
        Me.Label.TabIndex = 8
        Me.Label.Text = ""
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFrom.Location = New System.Drawing.Point(386, 40)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(90, 28)
        Me.lblFrom.TabIndex = 9
        Me.lblFrom.Text = "از تاریخ:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromValue
        '
        Me.lblFromValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFromValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFromValue.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFromValue.ForeColor = System.Drawing.Color.Navy
        Me.lblFromValue.Location = New System.Drawing.Point(276, 40)
        Me.lblFromValue.Name = "lblFromValue"
        Me.lblFromValue.Size = New System.Drawing.Size(110, 28)
        Me.lblFromValue.TabIndex = 10
        Me.lblFromValue.Text = ""
        Me.lblFromValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTo
        '
        Me.lblTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTo.Location = New System.Drawing.Point(386, 70)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(90, 28)
        Me.lblTo.TabIndex = 11
        Me.lblTo.Text = "تا تاریخ:"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblToValue
        '
        Me.lblToValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblToValue.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblToValue.ForeColor = System.Drawing.Color.Navy
        Me.lblToValue.Location = New System.Drawing.Point(276, 70)
        Me.lblToValue.Name = "lblToValue"
        Me.lblToValue.Size = New System.Drawing.Size(110, 28)
        Me.lblToValue.TabIndex = 12
        Me.lblToValue.Text = ""
        Me.lblToValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(8, 44)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(220, 24)
        Me.txtSearch.TabIndex = 13
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.grdMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 120)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(900, 222)
        Me.pnlMain.TabIndex = 14
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcSelected, Me.dgcDocNumber, Me.dgcCashDocNumber, Me.dgcReturnDocNumber, Me.dgcNumber, Me.dgcChequeDate, Me.dgcDate, Me.dgcDescription, Me.dgcValue, Me.dgcTotalCode, Me.dgcTotalTitle, Me.dgcControlCode, Me.dgcControlTitle, Me.dgcDetail1Code, Me.dgcDetail1Title, Me.dgcDetail2Code, Me.dgcDetail2Title, Me.dgcUpdateDatePer, Me.dgcUpdaterName})
        Me.grdMain.ContextMenu = Me.cmMain
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.Location = New System.Drawing.Point(0, 0)
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.Size = New System.Drawing.Size(900, 222)
        Me.grdMain.TabIndex = 15
        '
        'dgcSelected
        '
        Me.dgcSelected.DataPropertyName = "Selected"
        Me.dgcSelected.HeaderText = ""
        Me.dgcSelected.Name = "dgcSelected"
        Me.dgcSelected.ReadOnly = True
        Me.dgcSelected.Width = 30
        '
        'dgcDocNumber
        '
        Me.dgcDocNumber.DataPropertyName = "DocNumber"
        Me.dgcDocNumber.HeaderText = "سند صدور"
        Me.dgcDocNumber.Name = "dgcDocNumber"
        Me.dgcDocNumber.ReadOnly = True
        Me.dgcDocNumber.Width = 60
        '
        'dgcCashDocNumber
        '
        Me.dgcCashDocNumber.DataPropertyName = "CashDocNumber"
        Me.dgcCashDocNumber.HeaderText = "سند وصول"
        Me.dgcCashDocNumber.Name = "dgcCashDocNumber"
        Me.dgcCashDocNumber.ReadOnly = True
        Me.dgcCashDocNumber.Width = 60
        '
        'dgcReturnDocNumber
        '
        Me.dgcReturnDocNumber.DataPropertyName = "ReturnNumber"
        Me.dgcReturnDocNumber.HeaderText = "سند برگشت"
        Me.dgcReturnDocNumber.Name = "dgcReturnDocNumber"
        Me.dgcReturnDocNumber.ReadOnly = True
        Me.dgcReturnDocNumber.Width = 60
        '
        'dgcNumber
        '
        Me.dgcNumber.DataPropertyName = "ChequeNo"
        Me.dgcNumber.HeaderText = "شماره"
        Me.dgcNumber.Name = "dgcNumber"
        Me.dgcNumber.ReadOnly = True
        Me.dgcNumber.Width = 80
        '
        'dgcChequeDate
        '
        Me.dgcChequeDate.DataPropertyName = "ChequeDate"
        Me.dgcChequeDate.HeaderText = "تاريخ"
        Me.dgcChequeDate.Name = "dgcChequeDate"
        Me.dgcChequeDate.ReadOnly = True
        Me.dgcChequeDate.Width = 80
        '
        'dgcDate
        '
        Me.dgcDate.DataPropertyName = "ChequeDatePer"
        Me.dgcDate.HeaderText = "تاريخ"
        Me.dgcDate.Name = "dgcDate"
        Me.dgcDate.ReadOnly = True
        Me.dgcDate.Width = 80
        '
        'dgcDescription
        '
        Me.dgcDescription.DataPropertyName = "ItemDescription"
        Me.dgcDescription.HeaderText = "شـــــــرح"
        Me.dgcDescription.Name = "dgcDescription"
        Me.dgcDescription.ReadOnly = True
        Me.dgcDescription.Width = 250
        '
        'dgcValue
        '
        Me.dgcValue.DataPropertyName = "ChequeValue"
        DataGridViewCellStyle1.Format = "#,#;(#,#)"
        Me.dgcValue.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcValue.HeaderText = "مبلغ"
        Me.dgcValue.Name = "dgcValue"
        Me.dgcValue.ReadOnly = True
        Me.dgcValue.Width = 120
        '
        'dgcTotalCode
        '
        Me.dgcTotalCode.DataPropertyName = "TotalCode"
        Me.dgcTotalCode.HeaderText = "کد کل"
        Me.dgcTotalCode.Name = "dgcTotalCode"
        Me.dgcTotalCode.ReadOnly = True
        Me.dgcTotalCode.Width = 50
        '
        'dgcTotalTitle
        '
        Me.dgcTotalTitle.DataPropertyName = "TotalTitle"
        Me.dgcTotalTitle.HeaderText = "حساب کل"
        Me.dgcTotalTitle.Name = "dgcTotalTitle"
        Me.dgcTotalTitle.ReadOnly = True
        Me.dgcTotalTitle.Width = 100
        '
        'dgcControlCode
        '
        Me.dgcControlCode.DataPropertyName = "ControlCode"
        Me.dgcControlCode.HeaderText = "کد معین"
        Me.dgcControlCode.Name = "dgcControlCode"
        Me.dgcControlCode.ReadOnly = True
        Me.dgcControlCode.Width = 50
        '
        'dgcControlTitle
        '
        Me.dgcControlTitle.DataPropertyName = "ControlTitle"
        Me.dgcControlTitle.HeaderText = "حساب معین"
        Me.dgcControlTitle.Name = "dgcControlTitle"
        Me.dgcControlTitle.ReadOnly = True
        Me.dgcControlTitle.Width = 100
        '
        'dgcDetail1Code
        '
        Me.dgcDetail1Code.DataPropertyName = "Detail1Code"
        Me.dgcDetail1Code.HeaderText = "کد تفصیلی"
        Me.dgcDetail1Code.Name = "dgcDetail1Code"
        Me.dgcDetail1Code.ReadOnly = True
        Me.dgcDetail1Code.Width = 50
        '
        'dgcDetail1Title
        '
        Me.dgcDetail1Title.DataPropertyName = "Detail1Title"
        Me.dgcDetail1Title.HeaderText = "تفصیلی"
        Me.dgcDetail1Title.Name = "dgcDetail1Title"
        Me.dgcDetail1Title.ReadOnly = True
        Me.dgcDetail1Title.Width = 100
        '
        'dgcDetail2Code
        '
        Me.dgcDetail2Code.DataPropertyName = "Detail2Code"
        Me.dgcDetail2Code.HeaderText = "کد تفصیلی 2"
        Me.dgcDetail2Code.Name = "dgcDetail2Code"
        Me.dgcDetail2Code.ReadOnly = True
        Me.dgcDetail2Code.Width = 50
        '
        'dgcDetail2Title
        '
        Me.dgcDetail2Title.DataPropertyName = "Detail2Title"
        Me.dgcDetail2Title.HeaderText = "تفصیلی 2"
        Me.dgcDetail2Title.Name = "dgcDetail2Title"
        Me.dgcDetail2Title.ReadOnly = True
        Me.dgcDetail2Title.Width = 100
        '
        'dgcUpdateDatePer
        '
        Me.dgcUpdateDatePer.DataPropertyName = "UpdateDatePer"
        Me.dgcUpdateDatePer.HeaderText = "زمان ثبت"
        Me.dgcUpdateDatePer.Name = "dgcUpdateDatePer"
        Me.dgcUpdateDatePer.ReadOnly = True
        Me.dgcUpdateDatePer.Width = 110
        '
        'dgcUpdaterName
        '
        Me.dgcUpdaterName.DataPropertyName = "UpdaterName"
        Me.dgcUpdaterName.HeaderText = "کاربر"
        Me.dgcUpdaterName.Name = "dgcUpdaterName"
        Me.dgcUpdaterName.ReadOnly = True
        Me.dgcUpdaterName.Width = 80
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "dsReports"
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlDown
        '
        Me.pnlDown.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlDown.Controls.Add(Me.Panel)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 342)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlDown.Size = New System.Drawing.Size(900, 128)
        Me.pnlDown.TabIndex = 16
        '
        'Panel
        '
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel.Controls.Add(Me.btnEnd)
        Me.Panel.Controls.Add(Me.btnPrint)
        Me.Panel.Controls.Add(Me.btnPrintReceipt)
        Me.Panel.Controls.Add(Me.btnSaveList)
        Me.Panel.Controls.Add(Me.btnWeightedMean)
        Me.Panel.Controls.Add(Me.btnShowSelected)
        Me.Panel.Controls.Add(Me.btnUnselectAll)
        Me.Panel.Controls.Add(Me.btnSelect)
        Me.Panel.Controls.Add(Me.btnShowDoc)
        Me.Panel.Controls.Add(Me.lblTotalItem)
        Me.Panel.Controls.Add(Me.Label10)
        Me.Panel.Controls.Add(Me.Label11)
        Me.Panel.Controls.Add(Me.Label12)
        Me.Panel.Controls.Add(Me.lblCashed)
        Me.Panel.Controls.Add(Me.lblNoCashed)
        Me.Panel.Controls.Add(Me.GroupBox1)
        Me.Panel.Controls.Add(Me.Label1)
        Me.Panel.Controls.Add(Me.Label6)
        Me.Panel.Controls.Add(Me.Label8)
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel.Location = New System.Drawing.Point(5, 5)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(890, 118)
        Me.Panel.TabIndex = 17
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Location = New System.Drawing.Point(824, 83)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(60, 28)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = "پايا&ن"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPrint.Location = New System.Drawing.Point(762, 83)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(60, 28)
        Me.btnPrint.TabIndex = 19
        Me.btnPrint.Text = "چ&اپ"
        '
        'btnPrintReceipt
        '
        Me.btnPrintReceipt.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPrintReceipt.Location = New System.Drawing.Point(680, 83)
        Me.btnPrintReceipt.Name = "btnPrintReceipt"
        Me.btnPrintReceipt.Size = New System.Drawing.Size(80, 28)
        Me.btnPrintReceipt.TabIndex = 20
        Me.btnPrintReceipt.Text = "چاپ رسید"
        '
        'btnSaveList
        '
        Me.btnSaveList.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSaveList.Location = New System.Drawing.Point(593, 83)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(85, 28)
        Me.btnSaveList.TabIndex = 21
        Me.btnSaveList.Text = "ذخیره لیست"
        '
        'btnWeightedMean
        '
        Me.btnWeightedMean.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnWeightedMean.Location = New System.Drawing.Point(516, 83)
        Me.btnWeightedMean.Name = "btnWeightedMean"
        Me.btnWeightedMean.Size = New System.Drawing.Size(75, 28)
        Me.btnWeightedMean.TabIndex = 22
        Me.btnWeightedMean.Text = "راس گیری"
        '
        'btnShowSelected
        '
        Me.btnShowSelected.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnShowSelected.Location = New System.Drawing.Point(419, 83)
        Me.btnShowSelected.Name = "btnShowSelected"
        Me.btnShowSelected.Size = New System.Drawing.Size(95, 28)
        Me.btnShowSelected.TabIndex = 23
        Me.btnShowSelected.Text = "انتخاب شده‌ها"
        '
        'btnUnselectAll
        '
        Me.btnUnselectAll.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnUnselectAll.Location = New System.Drawing.Point(322, 83)
        Me.btnUnselectAll.Name = "btnUnselectAll"
        Me.btnUnselectAll.Size = New System.Drawing.Size(95, 28)
        Me.btnUnselectAll.TabIndex = 24
        Me.btnUnselectAll.Text = "لغو انتخاب‌ها"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSelect.Location = New System.Drawing.Point(225, 83)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(95, 28)
        Me.btnSelect.TabIndex = 25
        Me.btnSelect.Text = "Ins - انتخاب"
        '
        'btnShowDoc
        '
        Me.btnShowDoc.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnShowDoc.Location = New System.Drawing.Point(128, 83)
        Me.btnShowDoc.Name = "btnShowDoc"
        Me.btnShowDoc.Size = New System.Drawing.Size(95, 28)
        Me.btnShowDoc.TabIndex = 26
        Me.btnShowDoc.Text = "Enter - سند"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(770, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 27)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "وصول شده‌ها:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(770, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 27)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "وصول نشده‌ها:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(770, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 27)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "جمع بندها:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCashed
        '
        Me.lblCashed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCashed.ForeColor = System.Drawing.Color.Yellow
        Me.lblCashed.Location = New System.Drawing.Point(690, 0)
        Me.lblCashed.Name = "lblCashed"
        Me.lblCashed.ReadOnly = True
        Me.lblCashed.Size = New System.Drawing.Size(77, 38)
        Me.lblCashed.TabIndex = 30
        Me.lblCashed.Text = "0"
        Me.lblCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblNoCashed
        '
        Me.lblNoCashed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNoCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNoCashed.ForeColor = System.Drawing.Color.Yellow
        Me.lblNoCashed.Location = New System.Drawing.Point(690, 24)
        Me.lblNoCashed.Name = "lblNoCashed"
        Me.lblNoCashed.ReadOnly = True
        Me.lblNoCashed.Size = New System.Drawing.Size(77, 38)
        Me.lblNoCashed.TabIndex = 31
        Me.lblNoCashed.Text = "0"
        Me.lblNoCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblTotalItem
        '
        Me.lblTotalItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalItem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTotalItem.ForeColor = System.Drawing.Color.Yellow
        Me.lblTotalItem.Location = New System.Drawing.Point(690, 48)
        Me.lblTotalItem.Name = "lblTotalItem"
        Me.lblTotalItem.ReadOnly = True
        Me.lblTotalItem.Size = New System.Drawing.Size(77, 38)
        Me.lblTotalItem.TabIndex = 32
        Me.lblTotalItem.Text = "0"
        Me.lblTotalItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblValueSum)
        Me.GroupBox1.Controls.Add(Me.lblValueSumUnCashed)
        Me.GroupBox1.Controls.Add(Me.lblValueSumCashed)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(178, 96)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'lblValueSumCashed
        '
        Me.lblValueSumCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblValueSumCashed.ForeColor = System.Drawing.Color.Green
        Me.lblValueSumCashed.Location = New System.Drawing.Point(7, 11)
        Me.lblValueSumCashed.Name = "lblValueSumCashed"
        Me.lblValueSumCashed.ReadOnly = True
        Me.lblValueSumCashed.Size = New System.Drawing.Size(165, 38)
        Me.lblValueSumCashed.TabIndex = 34
        Me.lblValueSumCashed.Text = "0"
        Me.lblValueSumCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblValueSumUnCashed
        '
        Me.lblValueSumUnCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblValueSumUnCashed.ForeColor = System.Drawing.Color.Black
        Me.lblValueSumUnCashed.Location = New System.Drawing.Point(7, 38)
        Me.lblValueSumUnCashed.Name = "lblValueSumUnCashed"
        Me.lblValueSumUnCashed.ReadOnly = True
        Me.lblValueSumUnCashed.Size = New System.Drawing.Size(165, 38)
        Me.lblValueSumUnCashed.TabIndex = 35
        Me.lblValueSumUnCashed.Text = "0"
        Me.lblValueSumUnCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblValueSum
        '
        Me.lblValueSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblValueSum.ForeColor = System.Drawing.Color.Yellow
        Me.lblValueSum.Location = New System.Drawing.Point(7, 65)
        Me.lblValueSum.Name = "lblValueSum"
        Me.lblValueSum.ReadOnly = True
        Me.lblValueSum.Size = New System.Drawing.Size(165, 38)
        Me.lblValueSum.TabIndex = 36
        Me.lblValueSum.Text = "0"
        Me.lblValueSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(189, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 27)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "جمــع وصول شده:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(189, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 27)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "جمــع وصول نشده:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(189, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 27)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "جمــع كل:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlSelectionSum
        '
        Me.pnlSelectionSum.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlSelectionSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelectionSum.Controls.Add(Me.Panel3)
        Me.pnlSelectionSum.Controls.Add(Me.Label5)
        Me.pnlSelectionSum.Controls.Add(Me.btnCloseSum)
        Me.pnlSelectionSum.Location = New System.Drawing.Point(300, 200)
        Me.pnlSelectionSum.Name = "pnlSelectionSum"
        Me.pnlSelectionSum.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlSelectionSum.Size = New System.Drawing.Size(360, 124)
        Me.pnlSelectionSum.TabIndex = 40
        Me.pnlSelectionSum.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlSelectionSum.Visible = False
        '
        'btnCloseSum
        '
        Me.btnCloseSum.Image = My.Resources.Resources.Cancel
        Me.btnCloseSum.Location = New System.Drawing.Point(1, 0)
        Me.btnCloseSum.Name = "btnCloseSum"
        Me.btnCloseSum.Size = New System.Drawing.Size(23, 23)
        Me.btnCloseSum.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(2, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(354, 19)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "جمع انتخاب شده‌ها"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gold
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.GroupBox)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(2, 21)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(354, 99)
        Me.Panel3.TabIndex = 43
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSelValueSum)
        Me.GroupBox3.Controls.Add(Me.lblSelValueSumUnCashed)
        Me.GroupBox3.Controls.Add(Me.lblSelValueSumCashed)
        Me.GroupBox3.Location = New System.Drawing.Point(5, -2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(162, 94)
        Me.GroupBox3.TabIndex = 44
        Me.GroupBox3.TabStop = False
        '
        'lblSelValueSumCashed
        '
        Me.lblSelValueSumCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelValueSumCashed.ForeColor = System.Drawing.Color.Black
        Me.lblSelValueSumCashed.Location = New System.Drawing.Point(7, 15)
        Me.lblSelValueSumCashed.Name = "lblSelValueSumCashed"
        Me.lblSelValueSumCashed.ReadOnly = True
        Me.lblSelValueSumCashed.Size = New System.Drawing.Size(153, 38)
        Me.lblSelValueSumCashed.TabIndex = 45
        Me.lblSelValueSumCashed.Text = "0"
        Me.lblSelValueSumCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelValueSumUnCashed
        '
        Me.lblSelValueSumUnCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelValueSumUnCashed.ForeColor = System.Drawing.Color.Black
        Me.lblSelValueSumUnCashed.Location = New System.Drawing.Point(7, 42)
        Me.lblSelValueSumUnCashed.Name = "lblSelValueSumUnCashed"
        Me.lblSelValueSumUnCashed.ReadOnly = True
        Me.lblSelValueSumUnCashed.Size = New System.Drawing.Size(153, 38)
        Me.lblSelValueSumUnCashed.TabIndex = 46
        Me.lblSelValueSumUnCashed.Text = "0"
        Me.lblSelValueSumUnCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelValueSum
        '
        Me.lblSelValueSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelValueSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelValueSum.Location = New System.Drawing.Point(7, 69)
        Me.lblSelValueSum.Name = "lblSelValueSum"
        Me.lblSelValueSum.ReadOnly = True
        Me.lblSelValueSum.Size = New System.Drawing.Size(153, 38)
        Me.lblSelValueSum.TabIndex = 47
        Me.lblSelValueSum.Text = "0"
        Me.lblSelValueSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.lblSelCount)
        Me.GroupBox.Controls.Add(Me.lblSelCountUnCashed)
        Me.GroupBox.Controls.Add(Me.lblSelCountCashed)
        Me.GroupBox.Location = New System.Drawing.Point(170, -2)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(70, 94)
        Me.GroupBox.TabIndex = 48
        Me.GroupBox.TabStop = False
        '
        'lblSelCountCashed
        '
        Me.lblSelCountCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelCountCashed.ForeColor = System.Drawing.Color.Black
        Me.lblSelCountCashed.Location = New System.Drawing.Point(5, 15)
        Me.lblSelCountCashed.Name = "lblSelCountCashed"
        Me.lblSelCountCashed.ReadOnly = True
        Me.lblSelCountCashed.Size = New System.Drawing.Size(60, 38)
        Me.lblSelCountCashed.TabIndex = 49
        Me.lblSelCountCashed.Text = "0"
        Me.lblSelCountCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelCountUnCashed
        '
        Me.lblSelCountUnCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelCountUnCashed.ForeColor = System.Drawing.Color.Black
        Me.lblSelCountUnCashed.Location = New System.Drawing.Point(5, 42)
        Me.lblSelCountUnCashed.Name = "lblSelCountUnCashed"
        Me.lblSelCountUnCashed.ReadOnly = True
        Me.lblSelCountUnCashed.Size = New System.Drawing.Size(60, 38)
        Me.lblSelCountUnCashed.TabIndex = 50
        Me.lblSelCountUnCashed.Text = "0"
        Me.lblSelCountUnCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelCount
        '
        Me.lblSelCount.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelCount.ForeColor = System.Drawing.Color.Black
        Me.lblSelCount.Location = New System.Drawing.Point(5, 69)
        Me.lblSelCount.Name = "lblSelCount"
        Me.lblSelCount.ReadOnly = True
        Me.lblSelCount.Size = New System.Drawing.Size(60, 38)
        Me.lblSelCount.TabIndex = 51
        Me.lblSelCount.Text = "0"
        Me.lblSelCount.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Olive
        Me.Label13.Location = New System.Drawing.Point(246, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 27)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "وصول شده:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Olive
        Me.Label9.Location = New System.Drawing.Point(246, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 27)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "وصول نشده:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Olive
        Me.Label4.Location = New System.Drawing.Point(246, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 27)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "جمــع كل:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miShowDoc, Me.miSelect})
        '
        'miShowDoc
        '
        Me.miShowDoc.Index = 0
        Me.miShowDoc.Text = "نمايش سند                         Enter"
        '
        'miSelect
        '
        Me.miSelect.Index = 1
        Me.miSelect.Text = "انتخاب براي عمليات بعدي   Ins"
        '
        'daMain
        '
        Me.daMain.SelectCommand = Me.SqlSelectCommand1
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'ChequeShow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(9, 20)
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(900, 470)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.pnlSelectionSum)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlUp)
        Me.Controls.Add(Me.pnlDown)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(700, 300)
        Me.Name = "ChequeShow"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "نمايش گزارش اسناد دريافتني / پرداختني"
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUp.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlDown.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlSelectionSum.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
