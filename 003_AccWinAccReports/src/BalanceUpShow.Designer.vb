<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BalanceUpShow
    Inherits AccWin.AccTools.BaseFormRad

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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dsMain As AccWinData.dsReports
    Friend WithEvents btnShowDoc As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents daBalanceUpReport As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents grdMainNoAutoSize As AccWin.AccTools.azDataGridViw
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miShowDoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblCoName As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblToValue As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFromValue As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents pnlSelectionSum As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSelDebitRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelDebitSum As FenletorLib.AccRialLabel
    Friend WithEvents lblSelCreditRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelCreditSum As FenletorLib.AccRialLabel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCreditSum As FenletorLib.AccRialLabel
    Friend WithEvents lblDebitSum As FenletorLib.AccRialLabel
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents lblAccTitle As System.Windows.Forms.Label
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents lblAccCode As System.Windows.Forms.Label
    Friend WithEvents lblAccCodeLabel As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCreditRemSum As FenletorLib.AccRialLabel
    Friend WithEvents lblDebitRemSum As FenletorLib.AccRialLabel
    Friend WithEvents lblCreditRem As FenletorLib.AccRialLabel
    Friend WithEvents lblDebitRem As FenletorLib.AccRialLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnShowSelected As System.Windows.Forms.Button
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents btnUnselectAll As System.Windows.Forms.Button
    Friend WithEvents txtSearch As FenletorLib.SearchBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents daBalanceUpReportInitial As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommandInitial As System.Data.SqlClient.SqlCommand
    Friend WithEvents btnSaveList As System.Windows.Forms.Button
    Friend WithEvents lblComputing As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents txtDescrition As System.Windows.Forms.RichTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnCloseSum As System.Windows.Forms.Button
    Friend WithEvents miShowFull As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSaveExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.grdMainNoAutoSize = New AccWin.AccTools.azDataGridViw()
        Me.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFirstDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFirstCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRemDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRemCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dsMain = New AccWinData.dsReports()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.txtDescrition = New System.Windows.Forms.RichTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblDebitRem = New FenletorLib.AccRialLabel()
        Me.lblDebitSum = New FenletorLib.AccRialLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCreditRemSum = New FenletorLib.AccRialLabel()
        Me.lblComputing = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblCreditRem = New FenletorLib.AccRialLabel()
        Me.lblCreditSum = New FenletorLib.AccRialLabel()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnShowDoc = New System.Windows.Forms.Button()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.lblDebitRemSum = New FenletorLib.AccRialLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.pnlSelectionSum = New System.Windows.Forms.Panel()
        Me.btnCloseSum = New System.Windows.Forms.Button()
        Me.btnUnselectAll = New System.Windows.Forms.Button()
        Me.btnShowSelected = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblSelDebitSum = New FenletorLib.AccRialLabel()
        Me.Label = New System.Windows.Forms.Label()
        Me.lblSelDebitRem = New FenletorLib.AccRialLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblSelCreditSum = New FenletorLib.AccRialLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSelCreditRem = New FenletorLib.AccRialLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.daBalanceUpReport = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.cmMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miShowDoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.miShowFull = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSaveExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSaveList = New System.Windows.Forms.Button()
        Me.daBalanceUpReportInitial = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommandInitial = New System.Data.SqlClient.SqlCommand()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlUp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        CType(Me.grdMainNoAutoSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDown.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.pnlSelectionSum.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.cmMain.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlUp.Size = New System.Drawing.Size(747, 112)
        Me.pnlUp.TabIndex = 0
        '
        'Panel1
        '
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
        Me.Panel1.Size = New System.Drawing.Size(737, 102)
        Me.Panel1.TabIndex = 1
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.Beige
        Me.txtSearch.Location = New System.Drawing.Point(-1, -4)
        Me.txtSearch.MaxLength = 100
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(190, 20)
        Me.txtSearch.TabIndex = 8
        '
        'lblAccCode
        '
        Me.lblAccCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccCode.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblAccCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAccCode.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAccCode.Location = New System.Drawing.Point(537, 36)
        Me.lblAccCode.Name = "lblAccCode"
        Me.lblAccCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAccCode.Size = New System.Drawing.Size(122, 27)
        Me.lblAccCode.TabIndex = 4
        Me.lblAccCode.Text = "13"
        Me.lblAccCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccCodeLabel
        '
        Me.lblAccCodeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccCodeLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAccCodeLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccCodeLabel.ForeColor = System.Drawing.SystemColors.Window
        Me.lblAccCodeLabel.Location = New System.Drawing.Point(657, 36)
        Me.lblAccCodeLabel.Name = "lblAccCodeLabel"
        Me.lblAccCodeLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAccCodeLabel.Size = New System.Drawing.Size(99, 27)
        Me.lblAccCodeLabel.TabIndex = 3
        Me.lblAccCodeLabel.Text = "كــد حساب:"
        Me.lblAccCodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccType
        '
        Me.lblAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAccType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccType.ForeColor = System.Drawing.SystemColors.Window
        Me.lblAccType.Location = New System.Drawing.Point(657, 68)
        Me.lblAccType.Name = "lblAccType"
        Me.lblAccType.Size = New System.Drawing.Size(99, 27)
        Me.lblAccType.TabIndex = 1
        Me.lblAccType.Text = "حساب تفصیلی:"
        Me.lblAccType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccTitle
        '
        Me.lblAccTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccTitle.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblAccTitle.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAccTitle.Location = New System.Drawing.Point(359, 70)
        Me.lblAccTitle.Name = "lblAccTitle"
        Me.lblAccTitle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAccTitle.Size = New System.Drawing.Size(300, 23)
        Me.lblAccTitle.TabIndex = 0
        Me.lblAccTitle.Text = "حساب"
        Me.lblAccTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFrom
        '
        Me.lblFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.Window
        Me.lblFrom.Location = New System.Drawing.Point(90, 36)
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
        Me.lblFromValue.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFromValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromValue.Location = New System.Drawing.Point(4, 36)
        Me.lblFromValue.Name = "lblFromValue"
        Me.lblFromValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFromValue.Size = New System.Drawing.Size(87, 27)
        Me.lblFromValue.TabIndex = 15
        Me.lblFromValue.Text = "84/1/22"
        Me.lblFromValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblToValue
        '
        Me.lblToValue.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblToValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblToValue.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblToValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToValue.Location = New System.Drawing.Point(4, 68)
        Me.lblToValue.Name = "lblToValue"
        Me.lblToValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblToValue.Size = New System.Drawing.Size(87, 27)
        Me.lblToValue.TabIndex = 18
        Me.lblToValue.Text = "84/1/84"
        Me.lblToValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTo
        '
        Me.lblTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTo.ForeColor = System.Drawing.SystemColors.Window
        Me.lblTo.Location = New System.Drawing.Point(90, 68)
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
        Me.lblCoName.Location = New System.Drawing.Point(0, 29)
        Me.lblCoName.Name = "lblCoName"
        Me.lblCoName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCoName.Size = New System.Drawing.Size(737, 39)
        Me.lblCoName.TabIndex = 13
        Me.lblCoName.Text = "شركت ....."
        Me.lblCoName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(737, 29)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "تـــراز دفتـــر كـــــــــل"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.grdMainNoAutoSize)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 112)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(747, 255)
        Me.pnlMain.TabIndex = 0
        '
        'grdMainNoAutoSize
        '
        Me.grdMainNoAutoSize.AllowUserToAddRows = False
        Me.grdMainNoAutoSize.AllowUserToDeleteRows = False
        Me.grdMainNoAutoSize.AllowUserToOrderColumns = True
        Me.grdMainNoAutoSize.AutoGenerateColumns = False
        Me.grdMainNoAutoSize.AutoSaveSelected = False
        Me.grdMainNoAutoSize.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdMainNoAutoSize.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMainNoAutoSize.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn, Me.dgcSelected, Me.dgcCode, Me.dgcTitle, Me.dgcFirstDebit, Me.dgcFirstCredit, Me.dgcDebit, Me.dgcCredit, Me.dgcRemDebit, Me.dgcRemCredit})
        Me.grdMainNoAutoSize.CurrentRowIndex = -1
        Me.grdMainNoAutoSize.DataMember = "AccBalanceReport"
        Me.grdMainNoAutoSize.DataSource = Me.dsMain
        Me.grdMainNoAutoSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMainNoAutoSize.DoSaveSetting = True
        Me.grdMainNoAutoSize.EnabledExport = True
        Me.grdMainNoAutoSize.GenRowSelectedEvent = True
        Me.grdMainNoAutoSize.HasIDField = False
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
        Me.grdMainNoAutoSize.Size = New System.Drawing.Size(747, 255)
        Me.grdMainNoAutoSize.TabIndex = 0
        Me.grdMainNoAutoSize.VirtualMode = True
        '
        'DataGridViewTextBoxColumn
        '
        Me.DataGridViewTextBoxColumn.DataPropertyName = "AccID"
        Me.DataGridViewTextBoxColumn.Frozen = True
        Me.DataGridViewTextBoxColumn.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn.Name = "DataGridViewTextBoxColumn"
        Me.DataGridViewTextBoxColumn.ReadOnly = True
        Me.DataGridViewTextBoxColumn.Visible = False
        Me.DataGridViewTextBoxColumn.Width = 5
        '
        'dgcSelected
        '
        Me.dgcSelected.DataPropertyName = "Selected"
        Me.dgcSelected.Frozen = True
        Me.dgcSelected.HeaderText = ""
        Me.dgcSelected.Name = "dgcSelected"
        Me.dgcSelected.ReadOnly = True
        Me.dgcSelected.Width = 30
        '
        'dgcCode
        '
        Me.dgcCode.DataPropertyName = "AccCode"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcCode.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcCode.Frozen = True
        Me.dgcCode.HeaderText = "كد حساب"
        Me.dgcCode.Name = "dgcCode"
        Me.dgcCode.ReadOnly = True
        Me.dgcCode.Width = 101
        '
        'dgcTitle
        '
        Me.dgcTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgcTitle.DataPropertyName = "Title"
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcTitle.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcTitle.HeaderText = "نــــام حســـــاب"
        Me.dgcTitle.MinimumWidth = 150
        Me.dgcTitle.Name = "dgcTitle"
        Me.dgcTitle.ReadOnly = True
        Me.dgcTitle.Width = 300
        '
        'dgcFirstDebit
        '
        Me.dgcFirstDebit.DataPropertyName = "FirstDebit"
        DataGridViewCellStyle7.Format = "#,#;(#,#)"
        DataGridViewCellStyle7.NullValue = "--"
        Me.dgcFirstDebit.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcFirstDebit.HeaderText = "بدهكار اول دوره"
        Me.dgcFirstDebit.Name = "dgcFirstDebit"
        Me.dgcFirstDebit.ReadOnly = True
        Me.dgcFirstDebit.Width = 150
        '
        'dgcFirstCredit
        '
        Me.dgcFirstCredit.DataPropertyName = "FirstCredit"
        DataGridViewCellStyle9.Format = "#,#;(#,#)"
        DataGridViewCellStyle9.NullValue = "--"
        Me.dgcFirstCredit.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcFirstCredit.HeaderText = "بستانكار اول دوره"
        Me.dgcFirstCredit.Name = "dgcFirstCredit"
        Me.dgcFirstCredit.ReadOnly = True
        Me.dgcFirstCredit.Width = 150
        '
        'dgcDebit
        '
        Me.dgcDebit.DataPropertyName = "Debit"
        DataGridViewCellStyle10.Format = "#,#;(#,#)"
        DataGridViewCellStyle10.NullValue = "--"
        Me.dgcDebit.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcDebit.HeaderText = "بدهكــار"
        Me.dgcDebit.Name = "dgcDebit"
        Me.dgcDebit.ReadOnly = True
        Me.dgcDebit.Width = 150
        '
        'dgcCredit
        '
        Me.dgcCredit.DataPropertyName = "Credit"
        DataGridViewCellStyle11.Format = "#,#;(#,#)"
        DataGridViewCellStyle11.NullValue = "--"
        Me.dgcCredit.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcCredit.HeaderText = "بستانكــار"
        Me.dgcCredit.Name = "dgcCredit"
        Me.dgcCredit.ReadOnly = True
        Me.dgcCredit.Width = 150
        '
        'dgcRemDebit
        '
        Me.dgcRemDebit.DataPropertyName = "RemDebit"
        DataGridViewCellStyle12.Format = "#,#;(#,#)"
        DataGridViewCellStyle12.NullValue = "--"
        Me.dgcRemDebit.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgcRemDebit.HeaderText = "مانده بدهكار"
        Me.dgcRemDebit.Name = "dgcRemDebit"
        Me.dgcRemDebit.ReadOnly = True
        Me.dgcRemDebit.Width = 150
        '
        'dgcRemCredit
        '
        Me.dgcRemCredit.DataPropertyName = "RemCredit"
        DataGridViewCellStyle13.Format = "#,#;(#,#)"
        DataGridViewCellStyle13.NullValue = "--"
        Me.dgcRemCredit.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgcRemCredit.HeaderText = "مانده بستانكار"
        Me.dgcRemCredit.Name = "dgcRemCredit"
        Me.dgcRemCredit.ReadOnly = True
        Me.dgcRemCredit.Width = 150
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "dsReports"
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlDown
        '
        Me.pnlDown.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlDown.Controls.Add(Me.Panel)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 371)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlDown.Size = New System.Drawing.Size(747, 153)
        Me.pnlDown.TabIndex = 0
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.txtDescrition)
        Me.Panel.Controls.Add(Me.Label14)
        Me.Panel.Controls.Add(Me.GroupBox6)
        Me.Panel.Controls.Add(Me.GroupBox1)
        Me.Panel.Controls.Add(Me.lblComputing)
        Me.Panel.Controls.Add(Me.Label9)
        Me.Panel.Controls.Add(Me.GroupBox5)
        Me.Panel.Controls.Add(Me.btnEnd)
        Me.Panel.Controls.Add(Me.btnPrint)
        Me.Panel.Controls.Add(Me.btnSelect)
        Me.Panel.Controls.Add(Me.btnShowDoc)
        Me.Panel.Controls.Add(Me.GroupBox)
        Me.Panel.Controls.Add(Me.Label8)
        Me.Panel.Controls.Add(Me.Label10)
        Me.Panel.Controls.Add(Me.lblItem)
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel.Location = New System.Drawing.Point(5, 5)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(737, 143)
        Me.Panel.TabIndex = 19
        '
        'txtDescrition
        '
        Me.txtDescrition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrition.BulletIndent = 150
        Me.txtDescrition.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BalanceDescription", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDescrition.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDescrition.Location = New System.Drawing.Point(7, 0)
        Me.txtDescrition.Name = "txtDescrition"
        Me.txtDescrition.Size = New System.Drawing.Size(646, 34)
        Me.txtDescrition.TabIndex = 33
        Me.txtDescrition.Text = My.MySettings.Default.BalanceDescription
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.Window
        Me.Label14.Location = New System.Drawing.Point(656, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 27)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "توضیحات:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.lblDebitRem)
        Me.GroupBox6.Controls.Add(Me.lblDebitSum)
        Me.GroupBox6.Location = New System.Drawing.Point(498, 29)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(162, 80)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        '
        'lblDebitRem
        '
        Me.lblDebitRem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblDebitRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDebitRem.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebitRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitRem.Location = New System.Drawing.Point(5, 46)
        Me.lblDebitRem.Name = "lblDebitRem"
        Me.lblDebitRem.ReadOnly = True
        Me.lblDebitRem.Size = New System.Drawing.Size(153, 18)
        Me.lblDebitRem.TabIndex = 18
        Me.lblDebitRem.Text = "0"
        Me.lblDebitRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblDebitSum
        '
        Me.lblDebitSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblDebitSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDebitSum.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebitSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitSum.Location = New System.Drawing.Point(5, 14)
        Me.lblDebitSum.Name = "lblDebitSum"
        Me.lblDebitSum.ReadOnly = True
        Me.lblDebitSum.Size = New System.Drawing.Size(153, 18)
        Me.lblDebitSum.TabIndex = 17
        Me.lblDebitSum.Text = "0"
        Me.lblDebitSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblCreditRemSum)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 50)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblCreditRemSum
        '
        Me.lblCreditRemSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblCreditRemSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCreditRemSum.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCreditRemSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditRemSum.Location = New System.Drawing.Point(5, 14)
        Me.lblCreditRemSum.Name = "lblCreditRemSum"
        Me.lblCreditRemSum.ReadOnly = True
        Me.lblCreditRemSum.Size = New System.Drawing.Size(153, 18)
        Me.lblCreditRemSum.TabIndex = 15
        Me.lblCreditRemSum.Text = "0"
        Me.lblCreditRemSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblComputing
        '
        Me.lblComputing.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblComputing.BackColor = System.Drawing.Color.Green
        Me.lblComputing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblComputing.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblComputing.ForeColor = System.Drawing.Color.Gold
        Me.lblComputing.Location = New System.Drawing.Point(7, 79)
        Me.lblComputing.Name = "lblComputing"
        Me.lblComputing.Size = New System.Drawing.Size(325, 38)
        Me.lblComputing.TabIndex = 7
        Me.lblComputing.Text = "در حال محاسبه جمع...."
        Me.lblComputing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblComputing.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Location = New System.Drawing.Point(656, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 26)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "مانده:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.lblCreditRem)
        Me.GroupBox5.Controls.Add(Me.lblCreditSum)
        Me.GroupBox5.Location = New System.Drawing.Point(334, 29)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(162, 80)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        '
        'lblCreditRem
        '
        Me.lblCreditRem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblCreditRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCreditRem.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCreditRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditRem.Location = New System.Drawing.Point(5, 46)
        Me.lblCreditRem.Name = "lblCreditRem"
        Me.lblCreditRem.ReadOnly = True
        Me.lblCreditRem.Size = New System.Drawing.Size(153, 18)
        Me.lblCreditRem.TabIndex = 16
        Me.lblCreditRem.Text = "0"
        Me.lblCreditRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblCreditSum
        '
        Me.lblCreditSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblCreditSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCreditSum.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCreditSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditSum.Location = New System.Drawing.Point(5, 14)
        Me.lblCreditSum.Name = "lblCreditSum"
        Me.lblCreditSum.ReadOnly = True
        Me.lblCreditSum.Size = New System.Drawing.Size(153, 18)
        Me.lblCreditSum.TabIndex = 15
        Me.lblCreditSum.Text = "0"
        Me.lblCreditSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Location = New System.Drawing.Point(18, 113)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(59, 28)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = "پایا&ن"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(388, 113)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(59, 28)
        Me.btnPrint.TabIndex = 17
        Me.btnPrint.Text = "چ&اپ"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Location = New System.Drawing.Point(453, 113)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(112, 28)
        Me.btnSelect.TabIndex = 1
        Me.btnSelect.Text = "Ins: انتخاب"
        '
        'btnShowDoc
        '
        Me.btnShowDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowDoc.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnShowDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowDoc.Location = New System.Drawing.Point(570, 113)
        Me.btnShowDoc.Name = "btnShowDoc"
        Me.btnShowDoc.Size = New System.Drawing.Size(149, 28)
        Me.btnShowDoc.TabIndex = 13
        Me.btnShowDoc.Text = "Enter: جزئیات"
        Me.btnShowDoc.Visible = False
        '
        'GroupBox
        '
        Me.GroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox.Controls.Add(Me.lblDebitRemSum)
        Me.GroupBox.Location = New System.Drawing.Point(170, 29)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(162, 50)
        Me.GroupBox.TabIndex = 1
        Me.GroupBox.TabStop = False
        '
        'lblDebitRemSum
        '
        Me.lblDebitRemSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblDebitRemSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDebitRemSum.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebitRemSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitRemSum.Location = New System.Drawing.Point(5, 14)
        Me.lblDebitRemSum.Name = "lblDebitRemSum"
        Me.lblDebitRemSum.ReadOnly = True
        Me.lblDebitRemSum.Size = New System.Drawing.Size(153, 18)
        Me.lblDebitRemSum.TabIndex = 17
        Me.lblDebitRemSum.Text = "0"
        Me.lblDebitRemSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Location = New System.Drawing.Point(656, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 27)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "جمـع:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Location = New System.Drawing.Point(701, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 27)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "بند:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblItem
        '
        Me.lblItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblItem.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblItem.Location = New System.Drawing.Point(537, 34)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(166, 27)
        Me.lblItem.TabIndex = 14
        Me.lblItem.Text = "0"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSelectionSum
        '
        Me.pnlSelectionSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSelectionSum.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlSelectionSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelectionSum.Controls.Add(Me.btnCloseSum)
        Me.pnlSelectionSum.Controls.Add(Me.btnUnselectAll)
        Me.pnlSelectionSum.Controls.Add(Me.btnShowSelected)
        Me.pnlSelectionSum.Controls.Add(Me.Panel3)
        Me.pnlSelectionSum.Controls.Add(Me.Label5)
        Me.pnlSelectionSum.Location = New System.Drawing.Point(250, -2)
        Me.pnlSelectionSum.Name = "pnlSelectionSum"
        Me.pnlSelectionSum.Size = New System.Drawing.Size(410, 122)
        Me.pnlSelectionSum.TabIndex = 18
        Me.pnlSelectionSum.Visible = False
        '
        'btnCloseSum
        '
        Me.btnCloseSum.ForeColor = System.Drawing.Color.White
        Me.btnCloseSum.Image = My.Resources.Resources.Cancel
        Me.btnCloseSum.Location = New System.Drawing.Point(2, 0)
        Me.btnCloseSum.Name = "btnCloseSum"
        Me.btnCloseSum.Size = New System.Drawing.Size(23, 23)
        Me.btnCloseSum.TabIndex = 31
        Me.btnCloseSum.UseVisualStyleBackColor = True
        '
        'btnUnselectAll
        '
        Me.btnUnselectAll.BackColor = System.Drawing.Color.Gold
        Me.btnUnselectAll.Font = New System.Drawing.Font("B Nazanin", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnUnselectAll.ForeColor = System.Drawing.Color.Navy
        Me.btnUnselectAll.Location = New System.Drawing.Point(25, -1)
        Me.btnUnselectAll.Name = "btnUnselectAll"
        Me.btnUnselectAll.Size = New System.Drawing.Size(85, 25)
        Me.btnUnselectAll.TabIndex = 0
        Me.btnUnselectAll.Text = "عدم انتخاب"
        Me.ToolTip1.SetToolTip(Me.btnUnselectAll, "همه انتخاب شده‌ها از حالت انتخاب خارج شوند")
        Me.btnUnselectAll.UseVisualStyleBackColor = False
        '
        'btnShowSelected
        '
        Me.btnShowSelected.BackColor = System.Drawing.Color.Gold
        Me.btnShowSelected.Font = New System.Drawing.Font("B Nazanin", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShowSelected.ForeColor = System.Drawing.Color.Navy
        Me.btnShowSelected.Location = New System.Drawing.Point(301, -2)
        Me.btnShowSelected.Name = "btnShowSelected"
        Me.btnShowSelected.Size = New System.Drawing.Size(85, 25)
        Me.btnShowSelected.TabIndex = 19
        Me.btnShowSelected.Text = "انتخاب شده‌ها"
        Me.ToolTip1.SetToolTip(Me.btnShowSelected, "فقط انتخاب شده‌ها / همه را نشان دهد")
        Me.btnShowSelected.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gold
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.BindingNavigator1)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 19)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(408, 101)
        Me.Panel3.TabIndex = 0
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.AllowMerge = False
        Me.BindingNavigator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.CountItemFormat = "از {0}"
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.BindingNavigator1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator1.ImageScalingSize = New System.Drawing.Size(4, 4)
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem})
        Me.BindingNavigator1.Location = New System.Drawing.Point(2, 74)
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.Size = New System.Drawing.Size(148, 25)
        Me.BindingNavigator1.TabIndex = 1
        Me.BindingNavigator1.Text = "حركت در انتخاب شده‌ها"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(41, 22)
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
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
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
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        Me.BindingNavigatorMovePreviousItem.ToolTipText = "انتخاب شده قبلی"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = My.Resources.Resources.resultset_previous
        Me.BindingNavigatorMoveNextItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        Me.BindingNavigatorMoveNextItem.ToolTipText = "انتخاب شده بعدی"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = My.Resources.Resources.resultset_first
        Me.BindingNavigatorMoveLastItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        Me.BindingNavigatorMoveLastItem.ToolTipText = "آخرین انتخاب شده"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Olive
        Me.Label6.Location = New System.Drawing.Point(338, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 27)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "مانده:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Olive
        Me.Label13.Location = New System.Drawing.Point(338, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 27)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "جمـع:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblSelDebitSum)
        Me.GroupBox4.Controls.Add(Me.Label)
        Me.GroupBox4.Controls.Add(Me.lblSelDebitRem)
        Me.GroupBox4.Location = New System.Drawing.Point(171, 1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(162, 80)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        '
        'lblSelDebitSum
        '
        Me.lblSelDebitSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelDebitSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelDebitSum.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSelDebitSum.Font = New System.Drawing.Font("B Yekan", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelDebitSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelDebitSum.Location = New System.Drawing.Point(3, 48)
        Me.lblSelDebitSum.Name = "lblSelDebitSum"
        Me.lblSelDebitSum.ReadOnly = True
        Me.lblSelDebitSum.Size = New System.Drawing.Size(156, 23)
        Me.lblSelDebitSum.TabIndex = 17
        Me.lblSelDebitSum.Text = "0"
        Me.lblSelDebitSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.BackColor = System.Drawing.Color.Transparent
        Me.Label.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label.ForeColor = System.Drawing.Color.Olive
        Me.Label.Location = New System.Drawing.Point(53, -4)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(51, 19)
        Me.Label.TabIndex = 0
        Me.Label.Text = " بدهكار"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelDebitRem
        '
        Me.lblSelDebitRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelDebitRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelDebitRem.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSelDebitRem.Font = New System.Drawing.Font("B Yekan", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelDebitRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelDebitRem.Location = New System.Drawing.Point(3, 25)
        Me.lblSelDebitRem.Name = "lblSelDebitRem"
        Me.lblSelDebitRem.ReadOnly = True
        Me.lblSelDebitRem.Size = New System.Drawing.Size(156, 23)
        Me.lblSelDebitRem.TabIndex = 18
        Me.lblSelDebitRem.Text = "0"
        Me.lblSelDebitRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSelCreditSum)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.lblSelCreditRem)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(162, 80)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        '
        'lblSelCreditSum
        '
        Me.lblSelCreditSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelCreditSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelCreditSum.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSelCreditSum.Font = New System.Drawing.Font("B Yekan", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelCreditSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelCreditSum.Location = New System.Drawing.Point(3, 48)
        Me.lblSelCreditSum.Name = "lblSelCreditSum"
        Me.lblSelCreditSum.ReadOnly = True
        Me.lblSelCreditSum.Size = New System.Drawing.Size(156, 23)
        Me.lblSelCreditSum.TabIndex = 15
        Me.lblSelCreditSum.Text = "0"
        Me.lblSelCreditSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Olive
        Me.Label4.Location = New System.Drawing.Point(50, -5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 19)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "بستانکار"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelCreditRem
        '
        Me.lblSelCreditRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelCreditRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelCreditRem.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSelCreditRem.Font = New System.Drawing.Font("B Yekan", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelCreditRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelCreditRem.Location = New System.Drawing.Point(3, 25)
        Me.lblSelCreditRem.Name = "lblSelCreditRem"
        Me.lblSelCreditRem.ReadOnly = True
        Me.lblSelCreditRem.Size = New System.Drawing.Size(156, 23)
        Me.lblSelCreditRem.TabIndex = 16
        Me.lblSelCreditRem.Text = "0"
        Me.lblSelCreditRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(408, 19)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "جمع حساب‌های انتخاب شده"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'daBalanceUpReport
        '
        Me.daBalanceUpReport.SelectCommand = Me.SqlSelectCommand1
        Me.daBalanceUpReport.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AccBalanceReport", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("RemDebit", "RemDebit"), New System.Data.Common.DataColumnMapping("RemCredit", "RemCredit"), New System.Data.Common.DataColumnMapping("AccID", "AccID"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("Title", "Title")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "dbo.AccBalanceUpReport"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@UseInitial", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@UseFinal", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@UsePermanent", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@UseNote", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@ByDate", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@StartNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@EndNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@GroupBy", System.Data.SqlDbType.NChar, 10), New System.Data.SqlClient.SqlParameter("@ControlID", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@DetailID1", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@DetailID2", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@CostCenterFilter", System.Data.SqlDbType.NVarChar, 1000), New System.Data.SqlClient.SqlParameter("@ProjectFilter", System.Data.SqlDbType.NVarChar, 1000)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=.;Initial Catalog=""SampleCompany 015"";Integrated Security=True"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'cmMain
        '
        Me.cmMain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miShowDoc, Me.miSelect, Me.miShowFull, Me.miSaveExcel})
        Me.cmMain.Name = "cmMain"
        Me.cmMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmMain.Size = New System.Drawing.Size(239, 92)
        '
        'miShowDoc
        '
        Me.miShowDoc.Name = "miShowDoc"
        Me.miShowDoc.Size = New System.Drawing.Size(238, 22)
        Me.miShowDoc.Text = "نمایش سند"
        '
        'miSelect
        '
        Me.miSelect.Name = "miSelect"
        Me.miSelect.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.miSelect.Size = New System.Drawing.Size(238, 22)
        Me.miSelect.Text = "انتخاب برای عملیات بعدی"
        '
        'miShowFull
        '
        Me.miShowFull.Name = "miShowFull"
        Me.miShowFull.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.miShowFull.Size = New System.Drawing.Size(238, 22)
        Me.miShowFull.Text = "نمایش تمام صفحه لیست"
        '
        'miSaveExcel
        '
        Me.miSaveExcel.Name = "miSaveExcel"
        Me.miSaveExcel.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.miSaveExcel.Size = New System.Drawing.Size(238, 22)
        Me.miSaveExcel.Text = "ذخیره در کسل"
        '
        'btnSaveList
        '
        Me.btnSaveList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSaveList.Image = My.Resources.Resources.MS_Excel
        Me.btnSaveList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveList.Location = New System.Drawing.Point(17, 113)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(24, 23)
        Me.btnSaveList.TabIndex = 19
        Me.btnSaveList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSaveList, "Ctrl+Shift+S")
        Me.btnSaveList.UseVisualStyleBackColor = True
        '
        'daBalanceUpReportInitial
        '
        Me.daBalanceUpReportInitial.SelectCommand = Me.SqlCommand1
        Me.daBalanceUpReportInitial.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AccBalanceReportInitial", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("RemDebit", "RemDebit"), New System.Data.Common.DataColumnMapping("RemCredit", "RemCredit"), New System.Data.Common.DataColumnMapping("AccID", "AccID"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("Title", "Title")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = "dbo.AccBalanceUpReportInitial"
        Me.SqlCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.SqlCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@UsePermanent", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@ByDate", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@StartNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@EndNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@GroupBy", System.Data.SqlDbType.NChar, 10), New System.Data.SqlClient.SqlParameter("@ControlID", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@DetailID1", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@DetailID2", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@CostCenterFilter", System.Data.SqlDbType.NVarChar, 1000), New System.Data.SqlClient.SqlParameter("@ProjectFilter", System.Data.SqlDbType.NVarChar, 1000)})
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 367)
        Me.Splitter1.MinExtra = 154
        Me.Splitter1.MinSize = 154
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(747, 4)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'BalanceUpShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(747, 524)
        Me.ContextMenuStrip = Me.cmMain
        Me.Controls.Add(Me.btnSaveList)
        Me.Controls.Add(Me.pnlSelectionSum)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pnlUp)
        Me.Controls.Add(Me.pnlDown)
        Me.MinimumSize = New System.Drawing.Size(700, 300)
        Me.Name = "BalanceUpShow"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "نمایش تراز"
        Me.pnlUp.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.grdMainNoAutoSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDown.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.pnlSelectionSum.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.cmMain.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFirstDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFirstCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRemDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRemCredit As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
