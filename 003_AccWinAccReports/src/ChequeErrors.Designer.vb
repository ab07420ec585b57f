Partial Class ChequeErrors
    Inherits AccTools.BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlUp = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.grdMain = New AccWin.AccTools.azDataGridViw
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dgcDocNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcCashDocNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dsMain = New AccWinData.dsReports
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.pnlDown = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnShowDoc = New System.Windows.Forms.Button
        Me.lblTotalItem = New FenletorLib.AccRialLabel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblCashed = New FenletorLib.AccRialLabel
        Me.lblNoCashed = New FenletorLib.AccRialLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblValueSum = New FenletorLib.AccRialLabel
        Me.lblValueSumUnCashed = New FenletorLib.AccRialLabel
        Me.lblValueSumCashed = New FenletorLib.AccRialLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.pnlSelectionSum = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblSelValueSum = New FenletorLib.AccRialLabel
        Me.lblSelValueSumUnCashed = New FenletorLib.AccRialLabel
        Me.lblSelValueSumCashed = New FenletorLib.AccRialLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmMain = New System.Windows.Forms.ContextMenu
        Me.miShowDoc = New System.Windows.Forms.MenuItem
        Me.miSelect = New System.Windows.Forms.MenuItem
        Me.miSearch = New System.Windows.Forms.MenuItem
        Me.daMain = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.btnCloseSum = New System.Windows.Forms.Button
        Me.pnlUp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDown.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlSelectionSum.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.pnlUp.Size = New System.Drawing.Size(778, 146)
        Me.pnlUp.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(768, 136)
        Me.Panel1.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.Location = New System.Drawing.Point(0, 40)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(764, 92)
        Me.TextBox2.TabIndex = 21
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("B Titr", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(764, 40)
        Me.lblTitle.TabIndex = 12
        Me.lblTitle.Text = "ليست چك‌هاي خطادار"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(674, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(90, 32)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "شرح حساب:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(674, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(94, 32)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "كد حساب:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.grdMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 146)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(778, 92)
        Me.pnlMain.TabIndex = 0
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridTextBoxColumn1, Me.dgcSelected, Me.dgcDocNumber, Me.dgcCashDocNumber, Me.dgcNumber, Me.dgcDate, Me.dgcDescription, Me.dgcValue})
        Me.grdMain.CurrentRowIndex = -1
        Me.grdMain.DataMember = "AccChequeReport"
        Me.grdMain.DataSource = Me.dsMain
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.EnabledExport = True
        Me.grdMain.EnableHeadersVisualStyles = False
        Me.grdMain.HasIDField = False
        Me.grdMain.Location = New System.Drawing.Point(0, 0)
        Me.grdMain.MultiSelect = False
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RowHeadersVisible = False
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.ShowCellToolTips = False
        Me.grdMain.Size = New System.Drawing.Size(778, 92)
        Me.grdMain.TabIndex = 0
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridTextBoxColumn1.HeaderText = ""
        Me.DataGridTextBoxColumn1.Name = "DataGridTextBoxColumn1"
        Me.DataGridTextBoxColumn1.ReadOnly = True
        Me.DataGridTextBoxColumn1.Visible = False
        Me.DataGridTextBoxColumn1.Width = 5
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
        Me.dgcDocNumber.HeaderText = "صدور"
        Me.dgcDocNumber.Name = "dgcDocNumber"
        Me.dgcDocNumber.ReadOnly = True
        Me.dgcDocNumber.Width = 70
        '
        'dgcCashDocNumber
        '
        Me.dgcCashDocNumber.DataPropertyName = "CashDocNumber"
        Me.dgcCashDocNumber.HeaderText = "وصول"
        Me.dgcCashDocNumber.Name = "dgcCashDocNumber"
        Me.dgcCashDocNumber.ReadOnly = True
        Me.dgcCashDocNumber.Width = 70
        '
        'dgcNumber
        '
        Me.dgcNumber.DataPropertyName = "ChequeNo"
        Me.dgcNumber.HeaderText = "شماره"
        Me.dgcNumber.Name = "dgcNumber"
        Me.dgcNumber.ReadOnly = True
        Me.dgcNumber.Width = 75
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
        Me.dgcDescription.Width = 220
        '
        'dgcValue
        '
        Me.dgcValue.DataPropertyName = "ChequeValue"
        DataGridViewCellStyle2.Format = "#,#;(#,#)"
        Me.dgcValue.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcValue.HeaderText = "مبلغ چـك"
        Me.dgcValue.Name = "dgcValue"
        Me.dgcValue.ReadOnly = True
        Me.dgcValue.Width = 142
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "dsReports"
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Nothing
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        '
        'pnlDown
        '
        Me.pnlDown.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlDown.Controls.Add(Me.Panel2)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 238)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlDown.Size = New System.Drawing.Size(778, 128)
        Me.pnlDown.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.btnEnd)
        Me.Panel2.Controls.Add(Me.btnPrint)
        Me.Panel2.Controls.Add(Me.btnSearch)
        Me.Panel2.Controls.Add(Me.btnSelect)
        Me.Panel2.Controls.Add(Me.btnShowDoc)
        Me.Panel2.Controls.Add(Me.lblTotalItem)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.lblCashed)
        Me.Panel2.Controls.Add(Me.lblNoCashed)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(5, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(768, 118)
        Me.Panel2.TabIndex = 19
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Location = New System.Drawing.Point(231, 83)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(58, 28)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = "پايا&ن"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(289, 83)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(59, 28)
        Me.btnPrint.TabIndex = 17
        Me.btnPrint.Text = "چ&اپ"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(349, 83)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(135, 28)
        Me.btnSearch.TabIndex = 11
        Me.btnSearch.Text = "F2 - جستجو"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Location = New System.Drawing.Point(484, 83)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(135, 28)
        Me.btnSelect.TabIndex = 12
        Me.btnSelect.Text = "Ins - انتخاب"
        '
        'btnShowDoc
        '
        Me.btnShowDoc.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnShowDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowDoc.Location = New System.Drawing.Point(619, 83)
        Me.btnShowDoc.Name = "btnShowDoc"
        Me.btnShowDoc.Size = New System.Drawing.Size(135, 28)
        Me.btnShowDoc.TabIndex = 13
        Me.btnShowDoc.Text = "Enter - سند"
        '
        'lblTotalItem
        '
        Me.lblTotalItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalItem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTotalItem.ForeColor = System.Drawing.Color.Yellow
        Me.lblTotalItem.Location = New System.Drawing.Point(570, 48)
        Me.lblTotalItem.Name = "lblTotalItem"
        Me.lblTotalItem.ReadOnly = True
        Me.lblTotalItem.Size = New System.Drawing.Size(77, 38)
        Me.lblTotalItem.TabIndex = 16
        Me.lblTotalItem.Text = "0"
        Me.lblTotalItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(651, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 27)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "جمع بندها:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(651, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 27)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "وصول نشده‌ها:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(651, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 27)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "وصول شده‌ها:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCashed
        '
        Me.lblCashed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCashed.ForeColor = System.Drawing.Color.Yellow
        Me.lblCashed.Location = New System.Drawing.Point(570, 0)
        Me.lblCashed.Name = "lblCashed"
        Me.lblCashed.ReadOnly = True
        Me.lblCashed.Size = New System.Drawing.Size(77, 38)
        Me.lblCashed.TabIndex = 14
        Me.lblCashed.Text = "0"
        Me.lblCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblNoCashed
        '
        Me.lblNoCashed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNoCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNoCashed.ForeColor = System.Drawing.Color.Yellow
        Me.lblNoCashed.Location = New System.Drawing.Point(570, 24)
        Me.lblNoCashed.Name = "lblNoCashed"
        Me.lblNoCashed.ReadOnly = True
        Me.lblNoCashed.Size = New System.Drawing.Size(77, 38)
        Me.lblNoCashed.TabIndex = 15
        Me.lblNoCashed.Text = "0"
        Me.lblNoCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblValueSum)
        Me.GroupBox1.Controls.Add(Me.lblValueSumUnCashed)
        Me.GroupBox1.Controls.Add(Me.lblValueSumCashed)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(178, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblValueSum
        '
        Me.lblValueSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblValueSum.ForeColor = System.Drawing.Color.Yellow
        Me.lblValueSum.Location = New System.Drawing.Point(7, 65)
        Me.lblValueSum.Name = "lblValueSum"
        Me.lblValueSum.ReadOnly = True
        Me.lblValueSum.Size = New System.Drawing.Size(165, 38)
        Me.lblValueSum.TabIndex = 17
        Me.lblValueSum.Text = "0"
        Me.lblValueSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblValueSumUnCashed
        '
        Me.lblValueSumUnCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblValueSumUnCashed.ForeColor = System.Drawing.Color.Black
        Me.lblValueSumUnCashed.Location = New System.Drawing.Point(7, 38)
        Me.lblValueSumUnCashed.Name = "lblValueSumUnCashed"
        Me.lblValueSumUnCashed.ReadOnly = True
        Me.lblValueSumUnCashed.Size = New System.Drawing.Size(165, 38)
        Me.lblValueSumUnCashed.TabIndex = 16
        Me.lblValueSumUnCashed.Text = "0"
        Me.lblValueSumUnCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblValueSumCashed
        '
        Me.lblValueSumCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblValueSumCashed.ForeColor = System.Drawing.Color.Green
        Me.lblValueSumCashed.Location = New System.Drawing.Point(7, 11)
        Me.lblValueSumCashed.Name = "lblValueSumCashed"
        Me.lblValueSumCashed.ReadOnly = True
        Me.lblValueSumCashed.Size = New System.Drawing.Size(165, 38)
        Me.lblValueSumCashed.TabIndex = 15
        Me.lblValueSumCashed.Text = "0"
        Me.lblValueSumCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(774, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 23)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Label1"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(189, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 27)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "جمــع كل:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(189, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(159, 27)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "جمــع وصول نشده:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(189, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 27)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "جمــع وصول شده:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlSelectionSum
        '
        Me.pnlSelectionSum.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlSelectionSum.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlSelectionSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelectionSum.Controls.Add(Me.btnCloseSum)
        Me.pnlSelectionSum.Controls.Add(Me.Panel3)
        Me.pnlSelectionSum.Controls.Add(Me.Label5)
        Me.pnlSelectionSum.Location = New System.Drawing.Point(306, 232)
        Me.pnlSelectionSum.Name = "pnlSelectionSum"
        Me.pnlSelectionSum.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlSelectionSum.Size = New System.Drawing.Size(265, 124)
        Me.pnlSelectionSum.TabIndex = 18
        Me.pnlSelectionSum.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gold
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(2, 21)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(259, 99)
        Me.Panel3.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSelValueSum)
        Me.GroupBox3.Controls.Add(Me.lblSelValueSumUnCashed)
        Me.GroupBox3.Controls.Add(Me.lblSelValueSumCashed)
        Me.GroupBox3.Location = New System.Drawing.Point(5, -2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(162, 94)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        '
        'lblSelValueSum
        '
        Me.lblSelValueSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelValueSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelValueSum.Location = New System.Drawing.Point(7, 69)
        Me.lblSelValueSum.Name = "lblSelValueSum"
        Me.lblSelValueSum.ReadOnly = True
        Me.lblSelValueSum.Size = New System.Drawing.Size(153, 38)
        Me.lblSelValueSum.TabIndex = 17
        Me.lblSelValueSum.Text = "0"
        Me.lblSelValueSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelValueSumUnCashed
        '
        Me.lblSelValueSumUnCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelValueSumUnCashed.ForeColor = System.Drawing.Color.Black
        Me.lblSelValueSumUnCashed.Location = New System.Drawing.Point(7, 42)
        Me.lblSelValueSumUnCashed.Name = "lblSelValueSumUnCashed"
        Me.lblSelValueSumUnCashed.ReadOnly = True
        Me.lblSelValueSumUnCashed.Size = New System.Drawing.Size(153, 38)
        Me.lblSelValueSumUnCashed.TabIndex = 16
        Me.lblSelValueSumUnCashed.Text = "0"
        Me.lblSelValueSumUnCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelValueSumCashed
        '
        Me.lblSelValueSumCashed.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSelValueSumCashed.ForeColor = System.Drawing.Color.Black
        Me.lblSelValueSumCashed.Location = New System.Drawing.Point(7, 15)
        Me.lblSelValueSumCashed.Name = "lblSelValueSumCashed"
        Me.lblSelValueSumCashed.ReadOnly = True
        Me.lblSelValueSumCashed.Size = New System.Drawing.Size(153, 38)
        Me.lblSelValueSumCashed.TabIndex = 15
        Me.lblSelValueSumCashed.Text = "0"
        Me.lblSelValueSumCashed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Olive
        Me.Label4.Location = New System.Drawing.Point(166, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 27)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "جمــع كل:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Olive
        Me.Label9.Location = New System.Drawing.Point(166, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 27)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "وصول نشده:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Olive
        Me.Label13.Location = New System.Drawing.Point(166, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 27)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "وصول شده:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Label5.Size = New System.Drawing.Size(259, 19)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "جمع انتخاب شده‌ها"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miShowDoc, Me.miSelect, Me.miSearch})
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
        'miSearch
        '
        Me.miSearch.Index = 2
        Me.miSearch.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.miSearch.Text = "جستجو                               F2"
        '
        'daMain
        '
        Me.daMain.SelectCommand = Me.SqlSelectCommand1
        Me.daMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ViewChequeInReport", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("DebitTotalID", "DebitTotalID"), New System.Data.Common.DataColumnMapping("DebitControlID", "DebitControlID"), New System.Data.Common.DataColumnMapping("DebitDetailID1", "DebitDetailID1"), New System.Data.Common.DataColumnMapping("DebitDetailID2", "DebitDetailID2"), New System.Data.Common.DataColumnMapping("CreditTotalID", "CreditTotalID"), New System.Data.Common.DataColumnMapping("CreditControlID", "CreditControlID"), New System.Data.Common.DataColumnMapping("CreditDetailID1", "CreditDetailID1"), New System.Data.Common.DataColumnMapping("CreditDetailID2", "CreditDetailID2"), New System.Data.Common.DataColumnMapping("DocNumber", "DocNumber"), New System.Data.Common.DataColumnMapping("DocItemRelationID", "DocItemRelationID"), New System.Data.Common.DataColumnMapping("BankName", "BankName"), New System.Data.Common.DataColumnMapping("BankBranch", "BankBranch"), New System.Data.Common.DataColumnMapping("ChequeNo", "ChequeNo"), New System.Data.Common.DataColumnMapping("ChequeDate", "ChequeDate"), New System.Data.Common.DataColumnMapping("ChequeValue", "ChequeValue"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("Cashed", "Cashed"), New System.Data.Common.DataColumnMapping("CashDate", "CashDate"), New System.Data.Common.DataColumnMapping("CashDocNumber", "CashDocNumber"), New System.Data.Common.DataColumnMapping("CashItemRelationID", "CashItemRelationID"), New System.Data.Common.DataColumnMapping("UpdateDate", "UpdateDate"), New System.Data.Common.DataColumnMapping("Updater", "Updater"), New System.Data.Common.DataColumnMapping("ChequeDatePer", "ChequeDatePer"), New System.Data.Common.DataColumnMapping("Selected", "Selected")})})
        '
        'btnCloseSum
        '
        Me.btnCloseSum.ForeColor = System.Drawing.Color.White
        Me.btnCloseSum.Image = My.Resources.Resources.Cancel
        Me.btnCloseSum.Location = New System.Drawing.Point(1, 0)
        Me.btnCloseSum.Name = "btnCloseSum"
        Me.btnCloseSum.Size = New System.Drawing.Size(23, 23)
        Me.btnCloseSum.TabIndex = 31
        Me.btnCloseSum.UseVisualStyleBackColor = True
        '
        'ChequeErrors
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(9, 20)
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(778, 366)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.pnlSelectionSum)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlUp)
        Me.Controls.Add(Me.pnlDown)
        Me.MinimumSize = New System.Drawing.Size(700, 300)
        Me.Name = "ChequeErrors"
        Me.Text = "نمايش گزارش اسناد دريافتني / پرداختني"
        Me.pnlUp.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDown.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlSelectionSum.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblCashed As FenletorLib.AccRialLabel
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents lblValueSumCashed As FenletorLib.AccRialLabel
    Friend WithEvents btnShowDoc As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblTotalItem As FenletorLib.AccRialLabel
    Friend WithEvents lblNoCashed As FenletorLib.AccRialLabel
    Friend WithEvents grdMain As AccTools.azDataGridViw
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents miShowDoc As System.Windows.Forms.MenuItem
    Friend WithEvents miSelect As System.Windows.Forms.MenuItem
    Friend WithEvents miSearch As System.Windows.Forms.MenuItem
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSelectionSum As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSelValueSumCashed As FenletorLib.AccRialLabel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dsMain As AccWinData.dsReports
    Friend WithEvents daMain As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents lblValueSumUnCashed As FenletorLib.AccRialLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSelValueSum As FenletorLib.AccRialLabel
    Friend WithEvents lblSelValueSumUnCashed As FenletorLib.AccRialLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcDocNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCashDocNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnCloseSum As System.Windows.Forms.Button
    Dim lblValueSum As FenletorLib.AccRialLabel
End Class
