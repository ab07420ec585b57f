<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class POSReportShow
    Inherits AccWin.AccTools.BaseForm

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlUp = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtSearch = New FenletorLib.SearchBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.pnlDown = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.grdMainAutoResize = New AccWin.AccTools.azDataGridViw
        Me.DsPOSBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsoPOS = New POS.dsPOS
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCounter = New System.Windows.Forms.Label
        Me.lblCreditSum = New FenletorLib.AccRialLabel
        Me.AccRialLabel1 = New FenletorLib.AccRialLabel
        Me.AccRialLabel2 = New FenletorLib.AccRialLabel
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnShowDoc = New System.Windows.Forms.Button
        Me.grdMain = New AccWin.AccTools.azDataGridViw
        Me.Selected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.NumberDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpdaterName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PerUpdateDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiscontDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PayPOSDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PayCashDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CashNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PersonNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.OrderCodeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OrderTitleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NetPriceDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RequestDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalPriceDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnReturn = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.pnlUp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlDown.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grdMainAutoResize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPOSBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsoPOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlUp
        '
        Me.pnlUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlUp.Controls.Add(Me.Panel1)
        Me.pnlUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUp.Location = New System.Drawing.Point(0, 0)
        Me.pnlUp.Name = "pnlUp"
        Me.pnlUp.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlUp.Size = New System.Drawing.Size(742, 45)
        Me.pnlUp.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblFrom)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 39)
        Me.Panel1.TabIndex = 1
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(7, 4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(247, 27)
        Me.txtSearch.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(251, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(59, 27)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "جستجو:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFrom.ForeColor = System.Drawing.Color.Black
        Me.lblFrom.Location = New System.Drawing.Point(335, 4)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFrom.Size = New System.Drawing.Size(396, 27)
        Me.lblFrom.TabIndex = 19
        Me.lblFrom.Text = "محدوده"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDown
        '
        Me.pnlDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlDown.Controls.Add(Me.Panel2)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 170)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlDown.Size = New System.Drawing.Size(742, 155)
        Me.pnlDown.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.grdMainAutoResize)
        Me.Panel2.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel2.Size = New System.Drawing.Size(736, 149)
        Me.Panel2.TabIndex = 19
        '
        'grdMainAutoResize
        '
        Me.grdMainAutoResize.AllowUserToAddRows = False
        Me.grdMainAutoResize.AllowUserToDeleteRows = False
        Me.grdMainAutoResize.AllowUserToOrderColumns = True
        Me.grdMainAutoResize.AutoGenerateColumns = False
        Me.grdMainAutoResize.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdMainAutoResize.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdMainAutoResize.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdMainAutoResize.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMainAutoResize.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.OrderCodeDataGridViewTextBoxColumn, Me.OrderTitleDataGridViewTextBoxColumn, Me.NetPriceDataGridViewTextBoxColumn, Me.RequestDataGridViewTextBoxColumn, Me.TotalPriceDataGridViewTextBoxColumn, Me.UnitNameDataGridViewTextBoxColumn})
        Me.grdMainAutoResize.CurrentRowIndex = -1
        Me.grdMainAutoResize.DataMember = "ViwPOSDetail"
        Me.grdMainAutoResize.DataSource = Me.DsPOSBindingSource
        Me.grdMainAutoResize.Dock = System.Windows.Forms.DockStyle.Right
        Me.grdMainAutoResize.HasIDField = True
        Me.grdMainAutoResize.Location = New System.Drawing.Point(545, 2)
        Me.grdMainAutoResize.MultiSelect = False
        Me.grdMainAutoResize.Name = "grdMainAutoResize"
        Me.grdMainAutoResize.ReadOnly = True
        Me.grdMainAutoResize.RowHeadersVisible = False
        Me.grdMainAutoResize.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMainAutoResize.Size = New System.Drawing.Size(185, 141)
        Me.grdMainAutoResize.TabIndex = 20
        '
        'DsPOSBindingSource
        '
        Me.DsPOSBindingSource.DataSource = Me.dsoPOS
        Me.DsPOSBindingSource.Position = 0
        '
        'dsoPOS
        '
        Me.dsoPOS.DataSetName = "dsPOS"
        Me.dsoPOS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblCounter)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblCreditSum)
        Me.FlowLayoutPanel1.Controls.Add(Me.AccRialLabel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.AccRialLabel2)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(1, 2)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(540, 68)
        Me.FlowLayoutPanel1.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(408, 0)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 27)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "رديف"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(304, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 27)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "جمع تخفيف"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(157, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 27)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "جمع پرداخت با كارت"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 27)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "جمع فروش نقدي"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCounter
        '
        Me.lblCounter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCounter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCounter.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCounter.ForeColor = System.Drawing.Color.Black
        Me.lblCounter.Location = New System.Drawing.Point(408, 29)
        Me.lblCounter.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.lblCounter.Name = "lblCounter"
        Me.lblCounter.Size = New System.Drawing.Size(130, 38)
        Me.lblCounter.TabIndex = 20
        Me.lblCounter.Text = "1234 از 345678"
        Me.lblCounter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCreditSum
        '
        Me.lblCreditSum.BackColor = System.Drawing.Color.PaleGreen
        Me.lblCreditSum.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCreditSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditSum.Location = New System.Drawing.Point(304, 29)
        Me.lblCreditSum.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.lblCreditSum.Name = "lblCreditSum"
        Me.lblCreditSum.ReadOnly = True
        Me.lblCreditSum.Size = New System.Drawing.Size(100, 30)
        Me.lblCreditSum.TabIndex = 16
        Me.lblCreditSum.Text = "0"
        Me.lblCreditSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'AccRialLabel1
        '
        Me.AccRialLabel1.BackColor = System.Drawing.Color.PaleGreen
        Me.AccRialLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccRialLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccRialLabel1.Location = New System.Drawing.Point(157, 29)
        Me.AccRialLabel1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.AccRialLabel1.Name = "AccRialLabel1"
        Me.AccRialLabel1.ReadOnly = True
        Me.AccRialLabel1.Size = New System.Drawing.Size(143, 30)
        Me.AccRialLabel1.TabIndex = 17
        Me.AccRialLabel1.Text = "0"
        Me.AccRialLabel1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'AccRialLabel2
        '
        Me.AccRialLabel2.BackColor = System.Drawing.Color.PaleGreen
        Me.AccRialLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccRialLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccRialLabel2.Location = New System.Drawing.Point(5, 29)
        Me.AccRialLabel2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.AccRialLabel2.Name = "AccRialLabel2"
        Me.AccRialLabel2.ReadOnly = True
        Me.AccRialLabel2.Size = New System.Drawing.Size(148, 30)
        Me.AccRialLabel2.TabIndex = 18
        Me.AccRialLabel2.Text = "0"
        Me.AccRialLabel2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(0, 0)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(59, 35)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = "پايا&ن"
        '
        'btnPrint
        '
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(62, 0)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(110, 35)
        Me.btnPrint.TabIndex = 17
        Me.btnPrint.Text = "چ&اپ"
        '
        'btnSelect
        '
        Me.btnSelect.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(282, 0)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(110, 35)
        Me.btnSelect.TabIndex = 12
        Me.btnSelect.Text = "Ins - انتخاب"
        '
        'btnShowDoc
        '
        Me.btnShowDoc.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShowDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowDoc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShowDoc.Location = New System.Drawing.Point(392, 0)
        Me.btnShowDoc.Name = "btnShowDoc"
        Me.btnShowDoc.Size = New System.Drawing.Size(147, 35)
        Me.btnShowDoc.TabIndex = 13
        Me.btnShowDoc.Text = "Enter - فرم فروش"
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AllowUserToOrderColumns = True
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdMain.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdMain.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Selected, Me.NumberDataGridViewTextBoxColumn, Me.UpdaterName, Me.PerUpdateDate, Me.DiscontDataGridViewTextBoxColumn, Me.PayPOSDataGridViewTextBoxColumn, Me.PayCashDataGridViewTextBoxColumn, Me.CashNameDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn, Me.PersonNameDataGridViewTextBoxColumn})
        Me.grdMain.CurrentRowIndex = -1
        Me.grdMain.DataMember = "POSMain"
        Me.grdMain.DataSource = Me.DsPOSBindingSource
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.HasIDField = True
        Me.grdMain.Location = New System.Drawing.Point(0, 45)
        Me.grdMain.MultiSelect = False
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RowHeadersVisible = False
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.Size = New System.Drawing.Size(742, 125)
        Me.grdMain.TabIndex = 3
        '
        'Selected
        '
        Me.Selected.DataPropertyName = "Selected"
        Me.Selected.Frozen = True
        Me.Selected.HeaderText = ""
        Me.Selected.MinimumWidth = 35
        Me.Selected.Name = "Selected"
        Me.Selected.ReadOnly = True
        Me.Selected.Width = 35
        '
        'NumberDataGridViewTextBoxColumn
        '
        Me.NumberDataGridViewTextBoxColumn.DataPropertyName = "Number"
        Me.NumberDataGridViewTextBoxColumn.HeaderText = "شماره"
        Me.NumberDataGridViewTextBoxColumn.Name = "NumberDataGridViewTextBoxColumn"
        Me.NumberDataGridViewTextBoxColumn.ReadOnly = True
        '
        'UpdaterName
        '
        Me.UpdaterName.DataPropertyName = "UpdaterName"
        Me.UpdaterName.HeaderText = "مسئول"
        Me.UpdaterName.Name = "UpdaterName"
        Me.UpdaterName.ReadOnly = True
        '
        'PerUpdateDate
        '
        Me.PerUpdateDate.DataPropertyName = "PerUpdateDate"
        Me.PerUpdateDate.HeaderText = "تاريخ"
        Me.PerUpdateDate.Name = "PerUpdateDate"
        Me.PerUpdateDate.ReadOnly = True
        '
        'DiscontDataGridViewTextBoxColumn
        '
        Me.DiscontDataGridViewTextBoxColumn.DataPropertyName = "Discont"
        DataGridViewCellStyle1.Format = "#,#0.##;(#,#0.##)"
        Me.DiscontDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.DiscontDataGridViewTextBoxColumn.HeaderText = "تخفيف"
        Me.DiscontDataGridViewTextBoxColumn.Name = "DiscontDataGridViewTextBoxColumn"
        Me.DiscontDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PayPOSDataGridViewTextBoxColumn
        '
        Me.PayPOSDataGridViewTextBoxColumn.DataPropertyName = "PayPOS"
        DataGridViewCellStyle2.Format = "#,#0.##;(#,#0.##)"
        Me.PayPOSDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.PayPOSDataGridViewTextBoxColumn.HeaderText = "پرداخت با كارت"
        Me.PayPOSDataGridViewTextBoxColumn.Name = "PayPOSDataGridViewTextBoxColumn"
        Me.PayPOSDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PayCashDataGridViewTextBoxColumn
        '
        Me.PayCashDataGridViewTextBoxColumn.DataPropertyName = "PayCash"
        DataGridViewCellStyle3.Format = "#,#0.##;(#,#0.##)"
        Me.PayCashDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.PayCashDataGridViewTextBoxColumn.HeaderText = "فروش نقدي"
        Me.PayCashDataGridViewTextBoxColumn.Name = "PayCashDataGridViewTextBoxColumn"
        Me.PayCashDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CashNameDataGridViewTextBoxColumn
        '
        Me.CashNameDataGridViewTextBoxColumn.DataPropertyName = "CashName"
        Me.CashNameDataGridViewTextBoxColumn.HeaderText = "نام صندوق"
        Me.CashNameDataGridViewTextBoxColumn.Name = "CashNameDataGridViewTextBoxColumn"
        Me.CashNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "توضيحات"
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        Me.DescriptionDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PersonNameDataGridViewTextBoxColumn
        '
        Me.PersonNameDataGridViewTextBoxColumn.DataPropertyName = "PersonName"
        Me.PersonNameDataGridViewTextBoxColumn.HeaderText = "خريدار"
        Me.PersonNameDataGridViewTextBoxColumn.Name = "PersonNameDataGridViewTextBoxColumn"
        Me.PersonNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Selected"
        Me.DataGridViewCheckBoxColumn1.Frozen = True
        Me.DataGridViewCheckBoxColumn1.HeaderText = ""
        Me.DataGridViewCheckBoxColumn1.MinimumWidth = 35
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Width = 35
        '
        'OrderCodeDataGridViewTextBoxColumn
        '
        Me.OrderCodeDataGridViewTextBoxColumn.DataPropertyName = "OrderCode"
        Me.OrderCodeDataGridViewTextBoxColumn.HeaderText = "كد كالا"
        Me.OrderCodeDataGridViewTextBoxColumn.Name = "OrderCodeDataGridViewTextBoxColumn"
        Me.OrderCodeDataGridViewTextBoxColumn.ReadOnly = True
        Me.OrderCodeDataGridViewTextBoxColumn.Width = 70
        '
        'OrderTitleDataGridViewTextBoxColumn
        '
        Me.OrderTitleDataGridViewTextBoxColumn.DataPropertyName = "OrderTitle"
        Me.OrderTitleDataGridViewTextBoxColumn.HeaderText = "شرح كالا"
        Me.OrderTitleDataGridViewTextBoxColumn.Name = "OrderTitleDataGridViewTextBoxColumn"
        Me.OrderTitleDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NetPriceDataGridViewTextBoxColumn
        '
        Me.NetPriceDataGridViewTextBoxColumn.DataPropertyName = "NetPrice"
        DataGridViewCellStyle4.Format = "#,#0.##;(#,#0.##)"
        Me.NetPriceDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.NetPriceDataGridViewTextBoxColumn.HeaderText = "في"
        Me.NetPriceDataGridViewTextBoxColumn.Name = "NetPriceDataGridViewTextBoxColumn"
        Me.NetPriceDataGridViewTextBoxColumn.ReadOnly = True
        Me.NetPriceDataGridViewTextBoxColumn.Width = 60
        '
        'RequestDataGridViewTextBoxColumn
        '
        Me.RequestDataGridViewTextBoxColumn.DataPropertyName = "Request"
        DataGridViewCellStyle5.Format = "#,#0.###;(#,#0.###);0"
        Me.RequestDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.RequestDataGridViewTextBoxColumn.HeaderText = "مقدار"
        Me.RequestDataGridViewTextBoxColumn.Name = "RequestDataGridViewTextBoxColumn"
        Me.RequestDataGridViewTextBoxColumn.ReadOnly = True
        Me.RequestDataGridViewTextBoxColumn.Width = 50
        '
        'TotalPriceDataGridViewTextBoxColumn
        '
        Me.TotalPriceDataGridViewTextBoxColumn.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle6.Format = "#,#0.##;(#,#0.##)"
        Me.TotalPriceDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotalPriceDataGridViewTextBoxColumn.HeaderText = "قيمت كل"
        Me.TotalPriceDataGridViewTextBoxColumn.Name = "TotalPriceDataGridViewTextBoxColumn"
        Me.TotalPriceDataGridViewTextBoxColumn.ReadOnly = True
        '
        'UnitNameDataGridViewTextBoxColumn
        '
        Me.UnitNameDataGridViewTextBoxColumn.DataPropertyName = "UnitName"
        Me.UnitNameDataGridViewTextBoxColumn.HeaderText = "واحد"
        Me.UnitNameDataGridViewTextBoxColumn.Name = "UnitNameDataGridViewTextBoxColumn"
        Me.UnitNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'btnReturn
        '
        Me.btnReturn.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnReturn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReturn.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnReturn.Location = New System.Drawing.Point(172, 0)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(110, 35)
        Me.btnReturn.TabIndex = 21
        Me.btnReturn.Text = "عودت"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.MintCream
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.btnPrint)
        Me.Panel3.Controls.Add(Me.btnReturn)
        Me.Panel3.Controls.Add(Me.btnSelect)
        Me.Panel3.Controls.Add(Me.btnEnd)
        Me.Panel3.Controls.Add(Me.btnShowDoc)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(2, 104)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(543, 39)
        Me.Panel3.TabIndex = 22
        '
        'POSReportShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(742, 325)
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.pnlDown)
        Me.Controls.Add(Me.pnlUp)
        Me.Name = "POSReportShow"
        Me.Text = "گزارش تفصيلي فروش"
        Me.pnlUp.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlDown.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.grdMainAutoResize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPOSBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsoPOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSearch As FenletorLib.SearchBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnShowDoc As System.Windows.Forms.Button
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents DsPOSBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsoPOS As POS.dsPOS
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCreditSum As FenletorLib.AccRialLabel
    Friend WithEvents AccRialLabel1 As FenletorLib.AccRialLabel
    Friend WithEvents AccRialLabel2 As FenletorLib.AccRialLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblCounter As System.Windows.Forms.Label
    Friend WithEvents grdMainAutoResize As AccWin.AccTools.azDataGridViw
    Friend WithEvents Selected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NumberDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UpdaterName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PerUpdateDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscontDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayPOSDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayCashDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CashNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PersonNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents OrderCodeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderTitleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetPriceDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RequestDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPriceDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnReturn As System.Windows.Forms.Button
End Class
