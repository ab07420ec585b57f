<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarehouseBalanceShow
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlUp = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSearch = New FenletorLib.SearchBox()
        Me.lblAccCode = New System.Windows.Forms.Label()
        Me.lblAccCodeLabel = New System.Windows.Forms.Label()
        Me.lblAccType = New System.Windows.Forms.Label()
        Me.lblAccTitle = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblFromValue = New System.Windows.Forms.Label()
        Me.lblToValue = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblCoName = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.btnSaveList = New System.Windows.Forms.Button()
        Me.grdMain = New AccWin.AccTools.azDataGridViw()
        Me.dgcSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcWarehouseName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRialRemRequest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcMean = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOrderPoint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRemOrderPoint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcWarehouseAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcWarehouseNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dsMain = New AccWinData.dsReports2()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cbShowWarehouseAddress = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblRequestOutSum = New FenletorLib.AccRialLabel()
        Me.lblRequestOutRem = New FenletorLib.AccRialLabel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblRequestInSum = New FenletorLib.AccRialLabel()
        Me.lblRequestInRem = New FenletorLib.AccRialLabel()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnGoods = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnShowDoc = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblRequestOutRemSum = New FenletorLib.AccRialLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblRequestInRemSum = New FenletorLib.AccRialLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlSelectionSum = New System.Windows.Forms.Panel()
        Me.btnShowSelected = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblSelCount = New FenletorLib.AccRialLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblSelRequestInSum = New FenletorLib.AccRialLabel()
        Me.lblSelRequestInRem = New FenletorLib.AccRialLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblSelRequestOutSum = New FenletorLib.AccRialLabel()
        Me.lblSelRequestOutRem = New FenletorLib.AccRialLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miShowDoc = New System.Windows.Forms.MenuItem()
        Me.miSelect = New System.Windows.Forms.MenuItem()
        Me.miSearch = New System.Windows.Forms.MenuItem()
        Me.miGoods = New System.Windows.Forms.MenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgcInternalCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlUp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDown.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlSelectionSum.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlUp
        '
        Me.pnlUp.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlUp.Controls.Add(Me.Panel1)
        Me.pnlUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUp.Location = New System.Drawing.Point(0, 0)
        Me.pnlUp.Name = "pnlUp"
        Me.pnlUp.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlUp.Size = New System.Drawing.Size(769, 112)
        Me.pnlUp.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.lblAccCode)
        Me.Panel1.Controls.Add(Me.lblAccCodeLabel)
        Me.Panel1.Controls.Add(Me.lblAccType)
        Me.Panel1.Controls.Add(Me.lblAccTitle)
        Me.Panel1.Controls.Add(Me.lblFrom)
        Me.Panel1.Controls.Add(Me.lblFromValue)
        Me.Panel1.Controls.Add(Me.lblToValue)
        Me.Panel1.Controls.Add(Me.lblTo)
        Me.Panel1.Controls.Add(Me.lblCoName)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(759, 102)
        Me.Panel1.TabIndex = 1
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.Beige
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(1, 1)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(170, 27)
        Me.txtSearch.TabIndex = 26
        '
        'lblAccCode
        '
        Me.lblAccCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccCode.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblAccCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAccCode.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAccCode.Location = New System.Drawing.Point(557, 48)
        Me.lblAccCode.Name = "lblAccCode"
        Me.lblAccCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAccCode.Size = New System.Drawing.Size(86, 27)
        Me.lblAccCode.TabIndex = 24
        Me.lblAccCode.Text = "84/12/22"
        Me.lblAccCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccCodeLabel
        '
        Me.lblAccCodeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccCodeLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAccCodeLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccCodeLabel.ForeColor = System.Drawing.SystemColors.Window
        Me.lblAccCodeLabel.Location = New System.Drawing.Point(647, 48)
        Me.lblAccCodeLabel.Name = "lblAccCodeLabel"
        Me.lblAccCodeLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAccCodeLabel.Size = New System.Drawing.Size(99, 27)
        Me.lblAccCodeLabel.TabIndex = 23
        Me.lblAccCodeLabel.Text = "كــد حساب:"
        Me.lblAccCodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccType
        '
        Me.lblAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAccType.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccType.ForeColor = System.Drawing.SystemColors.Window
        Me.lblAccType.Location = New System.Drawing.Point(645, 72)
        Me.lblAccType.Name = "lblAccType"
        Me.lblAccType.Size = New System.Drawing.Size(117, 27)
        Me.lblAccType.TabIndex = 21
        Me.lblAccType.Text = "حساب تفصیلی:"
        Me.lblAccType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccTitle
        '
        Me.lblAccTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccTitle.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblAccTitle.Font = New System.Drawing.Font("B Nazanin", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAccTitle.Location = New System.Drawing.Point(189, 69)
        Me.lblAccTitle.Name = "lblAccTitle"
        Me.lblAccTitle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAccTitle.Size = New System.Drawing.Size(456, 32)
        Me.lblAccTitle.TabIndex = 20
        Me.lblAccTitle.Text = "حساب..."
        Me.lblAccTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFrom
        '
        Me.lblFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.Window
        Me.lblFrom.Location = New System.Drawing.Point(102, 48)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFrom.Size = New System.Drawing.Size(68, 27)
        Me.lblFrom.TabIndex = 19
        Me.lblFrom.Text = "از تاریخ: "
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromValue
        '
        Me.lblFromValue.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblFromValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFromValue.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFromValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromValue.Location = New System.Drawing.Point(0, 48)
        Me.lblFromValue.Name = "lblFromValue"
        Me.lblFromValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFromValue.Size = New System.Drawing.Size(100, 27)
        Me.lblFromValue.TabIndex = 15
        Me.lblFromValue.Text = "9999/99/99"
        Me.lblFromValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblToValue
        '
        Me.lblToValue.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblToValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblToValue.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblToValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToValue.Location = New System.Drawing.Point(0, 72)
        Me.lblToValue.Name = "lblToValue"
        Me.lblToValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblToValue.Size = New System.Drawing.Size(100, 27)
        Me.lblToValue.TabIndex = 18
        Me.lblToValue.Text = "9999/99/99"
        Me.lblToValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTo
        '
        Me.lblTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTo.ForeColor = System.Drawing.SystemColors.Window
        Me.lblTo.Location = New System.Drawing.Point(102, 72)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(68, 27)
        Me.lblTo.TabIndex = 17
        Me.lblTo.Text = "تا تاریخ: "
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCoName
        '
        Me.lblCoName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCoName.Font = New System.Drawing.Font("B Nazanin", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCoName.ForeColor = System.Drawing.Color.Yellow
        Me.lblCoName.Location = New System.Drawing.Point(0, 40)
        Me.lblCoName.Name = "lblCoName"
        Me.lblCoName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCoName.Size = New System.Drawing.Size(755, 32)
        Me.lblCoName.TabIndex = 13
        Me.lblCoName.Text = "شركت ....."
        Me.lblCoName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("B Titr", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(755, 40)
        Me.lblTitle.TabIndex = 12
        Me.lblTitle.Text = "گردش و موجودی انبار"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.btnSaveList)
        Me.pnlMain.Controls.Add(Me.grdMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 112)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(769, 142)
        Me.pnlMain.TabIndex = 0
        '
        'btnSaveList
        '
        Me.btnSaveList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSaveList.Image = My.Resources.MS_Excel
        Me.btnSaveList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveList.Location = New System.Drawing.Point(21, 2)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(24, 23)
        Me.btnSaveList.TabIndex = 20
        Me.btnSaveList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveList.UseVisualStyleBackColor = True
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AllowUserToOrderColumns = True
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdMain.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcSelected, Me.dgcWarehouseName, Me.dgcCode, Me.dgcTitle, Me.dgcIn, Me.dgcOut, Me.dgcRem, Me.dgcRialRemRequest, Me.dgcMean, Me.dgcOrderPoint, Me.dgcRemOrderPoint, Me.dgcWarehouseAddress, Me.dgcWarehouseNo})
        Me.grdMain.CurrentRowIndex = -1
        Me.grdMain.DataMember = "AccWarehouseBalance"
        Me.grdMain.DataSource = Me.dsMain
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.EnabledExport = True
        Me.grdMain.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.grdMain.HasIDField = False
        Me.grdMain.Location = New System.Drawing.Point(0, 0)
        Me.grdMain.MultiSelect = False
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RowHeadersVisible = False
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.ShowCellToolTips = False
        Me.grdMain.Size = New System.Drawing.Size(769, 142)
        Me.grdMain.TabIndex = 0
        Me.grdMain.VirtualMode = True
        '
        'dgcSelected
        '
        Me.dgcSelected.DataPropertyName = "Selected"
        Me.dgcSelected.HeaderText = ""
        Me.dgcSelected.Name = "dgcSelected"
        Me.dgcSelected.ReadOnly = True
        Me.dgcSelected.Width = 30
        '
        'dgcWarehouseName
        '
        Me.dgcWarehouseName.DataPropertyName = "WarehouseName"
        Me.dgcWarehouseName.HeaderText = "انبار"
        Me.dgcWarehouseName.Name = "dgcWarehouseName"
        Me.dgcWarehouseName.ReadOnly = True
        '
        'dgcCode
        '
        Me.dgcCode.DataPropertyName = "AccCode"
        Me.dgcCode.HeaderText = "كد كــالا"
        Me.dgcCode.Name = "dgcCode"
        Me.dgcCode.ReadOnly = True
        Me.dgcCode.Width = 101
        '
        'dgcTitle
        '
        Me.dgcTitle.DataPropertyName = "Title"
        Me.dgcTitle.HeaderText = "نــــام كــالا"
        Me.dgcTitle.Name = "dgcTitle"
        Me.dgcTitle.ReadOnly = True
        Me.dgcTitle.Width = 190
        '
        'dgcIn
        '
        Me.dgcIn.DataPropertyName = "RequestIn"
        DataGridViewCellStyle2.Format = "#,#.##;(#,#.##);0"
        Me.dgcIn.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcIn.HeaderText = "وارده"
        Me.dgcIn.Name = "dgcIn"
        Me.dgcIn.ReadOnly = True
        Me.dgcIn.Width = 101
        '
        'dgcOut
        '
        Me.dgcOut.DataPropertyName = "RequestOut"
        DataGridViewCellStyle3.Format = "#,#.##;(#,#.##);0"
        Me.dgcOut.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcOut.HeaderText = "صادره"
        Me.dgcOut.Name = "dgcOut"
        Me.dgcOut.ReadOnly = True
        Me.dgcOut.Width = 101
        '
        'dgcRem
        '
        Me.dgcRem.DataPropertyName = "RemRequest"
        DataGridViewCellStyle4.Format = "#,#.##;(#,#.##);0"
        Me.dgcRem.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcRem.HeaderText = "مانده"
        Me.dgcRem.Name = "dgcRem"
        Me.dgcRem.ReadOnly = True
        Me.dgcRem.Width = 101
        '
        'dgcRialRemRequest
        '
        Me.dgcRialRemRequest.DataPropertyName = "RialRemRequest"
        DataGridViewCellStyle5.Format = "#,#.##;(#,#.##);0"
        Me.dgcRialRemRequest.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcRialRemRequest.HeaderText = "موجودی ریالی"
        Me.dgcRialRemRequest.Name = "dgcRialRemRequest"
        Me.dgcRialRemRequest.ReadOnly = True
        Me.dgcRialRemRequest.Width = 142
        '
        'dgcMean
        '
        Me.dgcMean.DataPropertyName = "Mean"
        DataGridViewCellStyle6.Format = "#,#.##;(#,#.##);0"
        Me.dgcMean.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcMean.HeaderText = "میانگین"
        Me.dgcMean.Name = "dgcMean"
        Me.dgcMean.ReadOnly = True
        Me.dgcMean.Width = 110
        '
        'dgcOrderPoint
        '
        Me.dgcOrderPoint.DataPropertyName = "OrderPoint"
        DataGridViewCellStyle7.Format = "#,#.##;(#,#.##);0"
        Me.dgcOrderPoint.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcOrderPoint.HeaderText = "نقطه سفارش"
        Me.dgcOrderPoint.Name = "dgcOrderPoint"
        Me.dgcOrderPoint.ReadOnly = True
        '
        'dgcRemOrderPoint
        '
        Me.dgcRemOrderPoint.DataPropertyName = "RemOrderPoint"
        DataGridViewCellStyle8.Format = "#,#.##;(#,#.##);0"
        Me.dgcRemOrderPoint.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcRemOrderPoint.HeaderText = "مانده به نقطه سفارش"
        Me.dgcRemOrderPoint.Name = "dgcRemOrderPoint"
        Me.dgcRemOrderPoint.ReadOnly = True
        '
        'dgcWarehouseAddress
        '
        Me.dgcWarehouseAddress.DataPropertyName = "WarehouseAddress"
        Me.dgcWarehouseAddress.HeaderText = "محل در انبار"
        Me.dgcWarehouseAddress.Name = "dgcWarehouseAddress"
        Me.dgcWarehouseAddress.ReadOnly = True
        Me.dgcWarehouseAddress.Visible = False
        '
        'dgcWarehouseNo
        '
        Me.dgcWarehouseNo.DataPropertyName = "WarehouseNo"
        Me.dgcWarehouseNo.HeaderText = "ش انبار"
        Me.dgcWarehouseNo.Name = "dgcWarehouseNo"
        Me.dgcWarehouseNo.ReadOnly = True
        Me.dgcWarehouseNo.Width = 50
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "dsReports2"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlDown
        '
        Me.pnlDown.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlDown.Controls.Add(Me.pnlMsg)
        Me.pnlDown.Controls.Add(Me.Panel2)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 254)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlDown.Size = New System.Drawing.Size(769, 128)
        Me.pnlDown.TabIndex = 0
        '
        'pnlMsg
        '
        Me.pnlMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMsg.Controls.Add(Me.lblMsg)
        Me.pnlMsg.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMsg.Location = New System.Drawing.Point(5, 5)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlMsg.Size = New System.Drawing.Size(759, 38)
        Me.pnlMsg.TabIndex = 28
        Me.pnlMsg.Visible = False
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Pink
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMsg.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Navy
        Me.lblMsg.Location = New System.Drawing.Point(1, 1)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(755, 34)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.Text = "سیتبا نستیبال تاسیلب اتسیلب اتسیل بتالسیاتب سلیاتبل اتسیب سیب سیبhjjhgj"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cbShowWarehouseAddress)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.GroupBox6)
        Me.Panel2.Controls.Add(Me.btnEnd)
        Me.Panel2.Controls.Add(Me.btnPrint)
        Me.Panel2.Controls.Add(Me.btnGoods)
        Me.Panel2.Controls.Add(Me.btnSearch)
        Me.Panel2.Controls.Add(Me.btnSelect)
        Me.Panel2.Controls.Add(Me.btnShowDoc)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.lblItem)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(5, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(759, 118)
        Me.Panel2.TabIndex = 19
        '
        'cbShowWarehouseAddress
        '
        Me.cbShowWarehouseAddress.AutoSize = True
        Me.cbShowWarehouseAddress.Location = New System.Drawing.Point(122, 49)
        Me.cbShowWarehouseAddress.Name = "cbShowWarehouseAddress"
        Me.cbShowWarehouseAddress.Size = New System.Drawing.Size(170, 23)
        Me.cbShowWarehouseAddress.TabIndex = 27
        Me.cbShowWarehouseAddress.Text = "نمایش محل در انبار"
        Me.cbShowWarehouseAddress.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Location = New System.Drawing.Point(551, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 27)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "مانده:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblRequestOutSum)
        Me.GroupBox5.Controls.Add(Me.lblRequestOutRem)
        Me.GroupBox5.Location = New System.Drawing.Point(299, -5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(122, 80)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = False
        '
        'lblRequestOutSum
        '
        Me.lblRequestOutSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestOutSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestOutSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestOutSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestOutSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestOutSum.Location = New System.Drawing.Point(3, 15)
        Me.lblRequestOutSum.Name = "lblRequestOutSum"
        Me.lblRequestOutSum.ReadOnly = True
        Me.lblRequestOutSum.Size = New System.Drawing.Size(116, 31)
        Me.lblRequestOutSum.TabIndex = 15
        Me.lblRequestOutSum.Text = "0"
        Me.lblRequestOutSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblRequestOutRem
        '
        Me.lblRequestOutRem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestOutRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestOutRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestOutRem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestOutRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestOutRem.Location = New System.Drawing.Point(3, 46)
        Me.lblRequestOutRem.Name = "lblRequestOutRem"
        Me.lblRequestOutRem.ReadOnly = True
        Me.lblRequestOutRem.Size = New System.Drawing.Size(116, 31)
        Me.lblRequestOutRem.TabIndex = 16
        Me.lblRequestOutRem.Text = "0"
        Me.lblRequestOutRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblRequestInSum)
        Me.GroupBox6.Controls.Add(Me.lblRequestInRem)
        Me.GroupBox6.Location = New System.Drawing.Point(425, -5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(122, 80)
        Me.GroupBox6.TabIndex = 24
        Me.GroupBox6.TabStop = False
        '
        'lblRequestInSum
        '
        Me.lblRequestInSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestInSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestInSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestInSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestInSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestInSum.Location = New System.Drawing.Point(3, 15)
        Me.lblRequestInSum.Name = "lblRequestInSum"
        Me.lblRequestInSum.ReadOnly = True
        Me.lblRequestInSum.Size = New System.Drawing.Size(116, 31)
        Me.lblRequestInSum.TabIndex = 17
        Me.lblRequestInSum.Text = "0"
        Me.lblRequestInSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblRequestInRem
        '
        Me.lblRequestInRem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestInRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestInRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestInRem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestInRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestInRem.Location = New System.Drawing.Point(3, 46)
        Me.lblRequestInRem.Name = "lblRequestInRem"
        Me.lblRequestInRem.ReadOnly = True
        Me.lblRequestInRem.Size = New System.Drawing.Size(116, 31)
        Me.lblRequestInRem.TabIndex = 18
        Me.lblRequestInRem.Text = "0"
        Me.lblRequestInRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Location = New System.Drawing.Point(5, 84)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(59, 28)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = "پایا&ن"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(66, 84)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(58, 28)
        Me.btnPrint.TabIndex = 17
        Me.btnPrint.Text = "چ&اپ"
        '
        'btnGoods
        '
        Me.btnGoods.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnGoods.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGoods.Location = New System.Drawing.Point(213, 84)
        Me.btnGoods.Name = "btnGoods"
        Me.btnGoods.Size = New System.Drawing.Size(135, 28)
        Me.btnGoods.TabIndex = 10
        Me.btnGoods.Text = "F1 - حساب مواد"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(348, 84)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(135, 28)
        Me.btnSearch.TabIndex = 11
        Me.btnSearch.Text = "F2 - جستجو"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Location = New System.Drawing.Point(483, 84)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(135, 28)
        Me.btnSelect.TabIndex = 12
        Me.btnSelect.Text = "Ins - انتخاب"
        '
        'btnShowDoc
        '
        Me.btnShowDoc.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnShowDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowDoc.Location = New System.Drawing.Point(618, 84)
        Me.btnShowDoc.Name = "btnShowDoc"
        Me.btnShowDoc.Size = New System.Drawing.Size(135, 28)
        Me.btnShowDoc.TabIndex = 13
        Me.btnShowDoc.Text = "Enter - سند"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Location = New System.Drawing.Point(699, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 27)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "بند:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblItem
        '
        Me.lblItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblItem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblItem.Location = New System.Drawing.Point(607, 16)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(92, 27)
        Me.lblItem.TabIndex = 14
        Me.lblItem.Text = "0"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblRequestOutRemSum)
        Me.GroupBox1.Location = New System.Drawing.Point(9, -5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblRequestOutRemSum
        '
        Me.lblRequestOutRemSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestOutRemSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestOutRemSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestOutRemSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestOutRemSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestOutRemSum.Location = New System.Drawing.Point(3, 14)
        Me.lblRequestOutRemSum.Name = "lblRequestOutRemSum"
        Me.lblRequestOutRemSum.ReadOnly = True
        Me.lblRequestOutRemSum.Size = New System.Drawing.Size(156, 31)
        Me.lblRequestOutRemSum.TabIndex = 15
        Me.lblRequestOutRemSum.Text = "0"
        Me.lblRequestOutRemSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblRequestInRemSum)
        Me.GroupBox2.Location = New System.Drawing.Point(175, -5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(120, 48)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'lblRequestInRemSum
        '
        Me.lblRequestInRemSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestInRemSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestInRemSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestInRemSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestInRemSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestInRemSum.Location = New System.Drawing.Point(3, 14)
        Me.lblRequestInRemSum.Name = "lblRequestInRemSum"
        Me.lblRequestInRemSum.ReadOnly = True
        Me.lblRequestInRemSum.Size = New System.Drawing.Size(114, 31)
        Me.lblRequestInRemSum.TabIndex = 17
        Me.lblRequestInRemSum.Text = "0"
        Me.lblRequestInRemSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Location = New System.Drawing.Point(551, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 27)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "جمـع:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlSelectionSum
        '
        Me.pnlSelectionSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSelectionSum.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlSelectionSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelectionSum.Controls.Add(Me.btnShowSelected)
        Me.pnlSelectionSum.Controls.Add(Me.Panel3)
        Me.pnlSelectionSum.Controls.Add(Me.Label5)
        Me.pnlSelectionSum.Location = New System.Drawing.Point(355, 4)
        Me.pnlSelectionSum.Name = "pnlSelectionSum"
        Me.pnlSelectionSum.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlSelectionSum.Size = New System.Drawing.Size(410, 124)
        Me.pnlSelectionSum.TabIndex = 18
        Me.pnlSelectionSum.Visible = False
        '
        'btnShowSelected
        '
        Me.btnShowSelected.BackColor = System.Drawing.Color.Gold
        Me.btnShowSelected.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnShowSelected.ForeColor = System.Drawing.Color.Navy
        Me.btnShowSelected.Location = New System.Drawing.Point(314, 2)
        Me.btnShowSelected.Name = "btnShowSelected"
        Me.btnShowSelected.Size = New System.Drawing.Size(93, 29)
        Me.btnShowSelected.TabIndex = 19
        Me.btnShowSelected.Text = "انتخاب شده‌ها"
        Me.btnShowSelected.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gold
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.lblSelCount)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(2, 21)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(404, 99)
        Me.Panel3.TabIndex = 0
        '
        'lblSelCount
        '
        Me.lblSelCount.BackColor = System.Drawing.Color.Gold
        Me.lblSelCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelCount.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelCount.ForeColor = System.Drawing.Color.Black
        Me.lblSelCount.Location = New System.Drawing.Point(338, 4)
        Me.lblSelCount.Name = "lblSelCount"
        Me.lblSelCount.ReadOnly = True
        Me.lblSelCount.Size = New System.Drawing.Size(60, 31)
        Me.lblSelCount.TabIndex = 18
        Me.lblSelCount.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblSelCount, "تعداد انتخاب شده")
        Me.lblSelCount.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Olive
        Me.Label2.Location = New System.Drawing.Point(229, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 29)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "وارده"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Olive
        Me.Label4.Location = New System.Drawing.Point(61, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 29)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "صادره"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Olive
        Me.Label6.Location = New System.Drawing.Point(338, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 27)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "مانده:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Olive
        Me.Label13.Location = New System.Drawing.Point(337, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 27)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "جمـع:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblSelRequestInSum)
        Me.GroupBox4.Controls.Add(Me.lblSelRequestInRem)
        Me.GroupBox4.Location = New System.Drawing.Point(171, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(162, 80)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        '
        'lblSelRequestInSum
        '
        Me.lblSelRequestInSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelRequestInSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRequestInSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRequestInSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelRequestInSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelRequestInSum.Location = New System.Drawing.Point(3, 15)
        Me.lblSelRequestInSum.Name = "lblSelRequestInSum"
        Me.lblSelRequestInSum.ReadOnly = True
        Me.lblSelRequestInSum.Size = New System.Drawing.Size(156, 31)
        Me.lblSelRequestInSum.TabIndex = 17
        Me.lblSelRequestInSum.Text = "0"
        Me.lblSelRequestInSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelRequestInRem
        '
        Me.lblSelRequestInRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelRequestInRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRequestInRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRequestInRem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelRequestInRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelRequestInRem.Location = New System.Drawing.Point(3, 46)
        Me.lblSelRequestInRem.Name = "lblSelRequestInRem"
        Me.lblSelRequestInRem.ReadOnly = True
        Me.lblSelRequestInRem.Size = New System.Drawing.Size(156, 31)
        Me.lblSelRequestInRem.TabIndex = 18
        Me.lblSelRequestInRem.Text = "0"
        Me.lblSelRequestInRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSelRequestOutSum)
        Me.GroupBox3.Controls.Add(Me.lblSelRequestOutRem)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(162, 80)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        '
        'lblSelRequestOutSum
        '
        Me.lblSelRequestOutSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelRequestOutSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRequestOutSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRequestOutSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelRequestOutSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelRequestOutSum.Location = New System.Drawing.Point(3, 15)
        Me.lblSelRequestOutSum.Name = "lblSelRequestOutSum"
        Me.lblSelRequestOutSum.ReadOnly = True
        Me.lblSelRequestOutSum.Size = New System.Drawing.Size(156, 31)
        Me.lblSelRequestOutSum.TabIndex = 15
        Me.lblSelRequestOutSum.Text = "0"
        Me.lblSelRequestOutSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelRequestOutRem
        '
        Me.lblSelRequestOutRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelRequestOutRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRequestOutRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRequestOutRem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelRequestOutRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelRequestOutRem.Location = New System.Drawing.Point(3, 46)
        Me.lblSelRequestOutRem.Name = "lblSelRequestOutRem"
        Me.lblSelRequestOutRem.ReadOnly = True
        Me.lblSelRequestOutRem.Size = New System.Drawing.Size(156, 31)
        Me.lblSelRequestOutRem.TabIndex = 16
        Me.lblSelRequestOutRem.Text = "0"
        Me.lblSelRequestOutRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(2, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(404, 19)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "جمع حساب‌های انتخاب شده"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miShowDoc, Me.miSelect, Me.miSearch, Me.miGoods})
        '
        'miShowDoc
        '
        Me.miShowDoc.Index = 0
        Me.miShowDoc.Text = "نمایش سند"
        '
        'miSelect
        '
        Me.miSelect.Index = 1
        Me.miSelect.Text = "انتخاب برای عملیات بعدی"
        '
        'miSearch
        '
        Me.miSearch.Index = 2
        Me.miSearch.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.miSearch.Text = "جستجو"
        '
        'miGoods
        '
        Me.miGoods.Index = 3
        Me.miGoods.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miGoods.Text = "حساب مواد"
        '
        'dgcInternalCode
        '
        Me.dgcInternalCode.DataPropertyName = "AccID"
        Me.dgcInternalCode.HeaderText = ""
        Me.dgcInternalCode.Name = "dgcInternalCode"
        Me.dgcInternalCode.Visible = False
        Me.dgcInternalCode.Width = 5
        '
        'WarehouseBalanceShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(769, 382)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.pnlSelectionSum)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlUp)
        Me.Controls.Add(Me.pnlDown)
        Me.MinimumSize = New System.Drawing.Size(700, 300)
        Me.Name = "WarehouseBalanceShow"
        Me.Text = "نمایش گردش و موجودی انبار"
        Me.pnlUp.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDown.ResumeLayout(False)
        Me.pnlMsg.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlSelectionSum.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dsMain As AccWinData.dsReports2
    Friend WithEvents btnShowDoc As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnGoods As System.Windows.Forms.Button
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents miShowDoc As System.Windows.Forms.MenuItem
    Friend WithEvents miSelect As System.Windows.Forms.MenuItem
    Friend WithEvents miSearch As System.Windows.Forms.MenuItem
    Friend WithEvents miGoods As System.Windows.Forms.MenuItem
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblCoName As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblToValue As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFromValue As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSelectionSum As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSelRequestInRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelRequestInSum As FenletorLib.AccRialLabel
    Friend WithEvents lblSelRequestOutRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelRequestOutSum As FenletorLib.AccRialLabel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRequestOutSum As FenletorLib.AccRialLabel
    Friend WithEvents lblRequestInSum As FenletorLib.AccRialLabel
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents lblAccTitle As System.Windows.Forms.Label
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents lblAccCode As System.Windows.Forms.Label
    Friend WithEvents lblAccCodeLabel As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblRequestOutRemSum As FenletorLib.AccRialLabel
    Friend WithEvents lblRequestInRemSum As FenletorLib.AccRialLabel
    Friend WithEvents lblRequestOutRem As FenletorLib.AccRialLabel
    Friend WithEvents lblRequestInRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelCount As FenletorLib.AccRialLabel
    Friend WithEvents btnShowSelected As System.Windows.Forms.Button
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents dgcInternalCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtSearch As FenletorLib.SearchBox
    Friend WithEvents btnSaveList As System.Windows.Forms.Button
    Friend WithEvents cbShowWarehouseAddress As System.Windows.Forms.CheckBox
    Friend WithEvents dgcSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcWarehouseName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcIn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRialRemRequest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcMean As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOrderPoint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRemOrderPoint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcWarehouseAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcWarehouseNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
