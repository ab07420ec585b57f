<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class WarehouseBalancePanel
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
        Dim PersianDate1 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim PersianDate2 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grdRegion = New System.Windows.Forms.GroupBox()
        Me.txtWarehouse = New FenletorLib.azNumericUpDown()
        Me.cbShowZeroRem = New System.Windows.Forms.CheckBox()
        Me.cbWarehouse = New FenletorLib.AzCombobox()
        Me.cbOrderPointOnly = New System.Windows.Forms.CheckBox()
        Me.pnlByDoc = New System.Windows.Forms.Panel()
        Me.txtDocTo = New FenletorLib.azNumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDocFrom = New FenletorLib.azNumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rbByDoc = New System.Windows.Forms.RadioButton()
        Me.cbGroupByWarehouse = New System.Windows.Forms.CheckBox()
        Me.cbMultilevel = New System.Windows.Forms.CheckBox()
        Me.cbShowOrderPoint = New System.Windows.Forms.CheckBox()
        Me.cbUseUnit2 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlByNum = New System.Windows.Forms.Panel()
        Me.txtNumTo = New FenletorLib.azNumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNumFrom = New FenletorLib.azNumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlByDate = New System.Windows.Forms.Panel()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbByNum = New System.Windows.Forms.RadioButton()
        Me.rbByDate = New System.Windows.Forms.RadioButton()
        Me.cbIncludeSellAndBuy = New System.Windows.Forms.CheckBox()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miShow = New System.Windows.Forms.MenuItem()
        Me.miPrint = New System.Windows.Forms.MenuItem()
        Me.acAccount = New AccWin.AccTools.AccAccountFull()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.daAccWarehouseBalance = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daAccWarehouseSumAccount = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.daViwSellAndBuyForm1Document = New System.Data.SqlClient.SqlDataAdapter()
        Me.cbCountOnly = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlMeanType = New System.Windows.Forms.Panel()
        Me.rbRialBySellPrice = New System.Windows.Forms.RadioButton()
        Me.rbRialByWarePrice = New System.Windows.Forms.RadioButton()
        Me.rbRialByOutputMean = New System.Windows.Forms.RadioButton()
        Me.rbRialByOutput = New System.Windows.Forms.RadioButton()
        Me.rbRialByMean = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.cbShowNote = New System.Windows.Forms.CheckBox()
        Me.pnlKeys.SuspendLayout()
        Me.grdRegion.SuspendLayout()
        CType(Me.txtWarehouse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDoc.SuspendLayout()
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByNum.SuspendLayout()
        CType(Me.txtNumTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDate.SuspendLayout()
        Me.pnlMeanType.SuspendLayout()
        Me.SuspendLayout()
        '
        'SqlCommand2
        '
        Me.SqlCommand2.CommandText = "SELECT     ViwSellAndBuyForm1Document.*" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         ViwSellAndBuyForm1Document  With(NoLock)"
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.Controls.Add(Me.btnPrint)
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(5, 362)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Size = New System.Drawing.Size(662, 40)
        Me.pnlKeys.TabIndex = 4
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Location = New System.Drawing.Point(446, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(103, 32)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "F11 - چ&اپ"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnShow
        '
        Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShow.BackColor = System.Drawing.SystemColors.Control
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShow.Location = New System.Drawing.Point(554, 4)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(103, 32)
        Me.btnShow.TabIndex = 0
        Me.btnShow.Text = "F10 - ن&مایش"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(9, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'grdRegion
        '
        Me.grdRegion.BackColor = System.Drawing.SystemColors.Control
        Me.grdRegion.Controls.Add(Me.txtWarehouse)
        Me.grdRegion.Controls.Add(Me.cbShowZeroRem)
        Me.grdRegion.Controls.Add(Me.cbWarehouse)
        Me.grdRegion.Controls.Add(Me.cbOrderPointOnly)
        Me.grdRegion.Controls.Add(Me.pnlByDoc)
        Me.grdRegion.Controls.Add(Me.rbByDoc)
        Me.grdRegion.Controls.Add(Me.cbGroupByWarehouse)
        Me.grdRegion.Controls.Add(Me.cbMultilevel)
        Me.grdRegion.Controls.Add(Me.cbShowOrderPoint)
        Me.grdRegion.Controls.Add(Me.cbUseUnit2)
        Me.grdRegion.Controls.Add(Me.Label6)
        Me.grdRegion.Controls.Add(Me.pnlByNum)
        Me.grdRegion.Controls.Add(Me.pnlByDate)
        Me.grdRegion.Controls.Add(Me.rbByNum)
        Me.grdRegion.Controls.Add(Me.rbByDate)
        Me.grdRegion.Controls.Add(Me.cbIncludeSellAndBuy)
        Me.grdRegion.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdRegion.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdRegion.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grdRegion.Location = New System.Drawing.Point(5, 0)
        Me.grdRegion.Name = "grdRegion"
        Me.grdRegion.Size = New System.Drawing.Size(662, 254)
        Me.grdRegion.TabIndex = 2
        Me.grdRegion.TabStop = False
        Me.grdRegion.Text = "محدوده گزارش‌گیری"
        '
        'txtWarehouse
        '
        Me.txtWarehouse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarehouse.Enabled = False
        Me.txtWarehouse.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.txtWarehouse.Location = New System.Drawing.Point(5, 141)
        Me.txtWarehouse.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtWarehouse.Name = "txtWarehouse"
        Me.txtWarehouse.Size = New System.Drawing.Size(75, 27)
        Me.txtWarehouse.TabIndex = 10
        Me.txtWarehouse.Visible = False
        '
        'cbShowZeroRem
        '
        Me.cbShowZeroRem.AutoSize = True
        Me.cbShowZeroRem.Checked = True
        Me.cbShowZeroRem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowZeroRem.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbShowZeroRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbShowZeroRem.Location = New System.Drawing.Point(77, 140)
        Me.cbShowZeroRem.Name = "cbShowZeroRem"
        Me.cbShowZeroRem.Size = New System.Drawing.Size(159, 33)
        Me.cbShowZeroRem.TabIndex = 15
        Me.cbShowZeroRem.Text = "نمایش مانده صفرها"
        Me.cbShowZeroRem.UseVisualStyleBackColor = True
        '
        'cbWarehouse
        '
        Me.cbWarehouse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbWarehouse.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbWarehouse.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbWarehouse.BackColor = System.Drawing.SystemColors.Window
        Me.cbWarehouse.DisplayMember = "Title"
        Me.cbWarehouse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWarehouse.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbWarehouse.Location = New System.Drawing.Point(447, 218)
        Me.cbWarehouse.Name = "cbWarehouse"
        Me.cbWarehouse.Searchable = True
        Me.cbWarehouse.Size = New System.Drawing.Size(176, 31)
        Me.cbWarehouse.TabIndex = 10
        Me.cbWarehouse.ValueMember = "ID"
        '
        'cbOrderPointOnly
        '
        Me.cbOrderPointOnly.AutoSize = True
        Me.cbOrderPointOnly.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbOrderPointOnly.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbOrderPointOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbOrderPointOnly.Location = New System.Drawing.Point(13, 179)
        Me.cbOrderPointOnly.Name = "cbOrderPointOnly"
        Me.cbOrderPointOnly.Size = New System.Drawing.Size(223, 33)
        Me.cbOrderPointOnly.TabIndex = 14
        Me.cbOrderPointOnly.Text = "فقط به نقطه سفارش رسیده‌ها"
        Me.cbOrderPointOnly.UseVisualStyleBackColor = True
        '
        'pnlByDoc
        '
        Me.pnlByDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDoc.Controls.Add(Me.txtDocTo)
        Me.pnlByDoc.Controls.Add(Me.Label7)
        Me.pnlByDoc.Controls.Add(Me.txtDocFrom)
        Me.pnlByDoc.Controls.Add(Me.Label9)
        Me.pnlByDoc.Location = New System.Drawing.Point(9, 99)
        Me.pnlByDoc.Margin = New System.Windows.Forms.Padding(5)
        Me.pnlByDoc.Name = "pnlByDoc"
        Me.pnlByDoc.Padding = New System.Windows.Forms.Padding(3, 5, 3, 4)
        Me.pnlByDoc.Size = New System.Drawing.Size(462, 36)
        Me.pnlByDoc.TabIndex = 5
        '
        'txtDocTo
        '
        Me.txtDocTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDocTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDocTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocTo.Location = New System.Drawing.Point(9, 5)
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(160, 27)
        Me.txtDocTo.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(169, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 27)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "تا سـند:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDocFrom
        '
        Me.txtDocFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDocFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDocFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocFrom.Location = New System.Drawing.Point(234, 5)
        Me.txtDocFrom.Name = "txtDocFrom"
        Me.txtDocFrom.Size = New System.Drawing.Size(160, 27)
        Me.txtDocFrom.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(394, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 27)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "از سـند:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbByDoc
        '
        Me.rbByDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByDoc.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbByDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByDoc.Location = New System.Drawing.Point(477, 104)
        Me.rbByDoc.Name = "rbByDoc"
        Me.rbByDoc.Size = New System.Drawing.Size(176, 27)
        Me.rbByDoc.TabIndex = 4
        Me.rbByDoc.Text = "بر اساس سند حسابداری:"
        '
        'cbGroupByWarehouse
        '
        Me.cbGroupByWarehouse.AutoSize = True
        Me.cbGroupByWarehouse.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbGroupByWarehouse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbGroupByWarehouse.Location = New System.Drawing.Point(316, 217)
        Me.cbGroupByWarehouse.Name = "cbGroupByWarehouse"
        Me.cbGroupByWarehouse.Size = New System.Drawing.Size(116, 33)
        Me.cbGroupByWarehouse.TabIndex = 12
        Me.cbGroupByWarehouse.Text = "به تفکیک انبار"
        Me.cbGroupByWarehouse.UseVisualStyleBackColor = True
        '
        'cbMultilevel
        '
        Me.cbMultilevel.AutoSize = True
        Me.cbMultilevel.Checked = My.MySettings.Default.WareBalanceMultilevel
        Me.cbMultilevel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbMultilevel.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "WareBalanceMultilevel", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbMultilevel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbMultilevel.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbMultilevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbMultilevel.Location = New System.Drawing.Point(-10, 216)
        Me.cbMultilevel.Name = "cbMultilevel"
        Me.cbMultilevel.Size = New System.Drawing.Size(318, 34)
        Me.cbMultilevel.TabIndex = 13
        Me.cbMultilevel.Text = "همه كالاها به صورت یكجا گزارش‌گیری شوند."
        Me.cbMultilevel.UseVisualStyleBackColor = True
        '
        'cbShowOrderPoint
        '
        Me.cbShowOrderPoint.AutoSize = True
        Me.cbShowOrderPoint.Checked = True
        Me.cbShowOrderPoint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowOrderPoint.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbShowOrderPoint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbShowOrderPoint.Location = New System.Drawing.Point(255, 181)
        Me.cbShowOrderPoint.Name = "cbShowOrderPoint"
        Me.cbShowOrderPoint.Size = New System.Drawing.Size(161, 33)
        Me.cbShowOrderPoint.TabIndex = 8
        Me.cbShowOrderPoint.Text = "نمایش نقطه سفارش"
        Me.cbShowOrderPoint.UseVisualStyleBackColor = True
        '
        'cbUseUnit2
        '
        Me.cbUseUnit2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbUseUnit2.AutoSize = True
        Me.cbUseUnit2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbUseUnit2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbUseUnit2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbUseUnit2.Location = New System.Drawing.Point(459, 179)
        Me.cbUseUnit2.Name = "cbUseUnit2"
        Me.cbUseUnit2.Size = New System.Drawing.Size(194, 34)
        Me.cbUseUnit2.TabIndex = 7
        Me.cbUseUnit2.Text = "از واحد دوم استفاده شود."
        Me.cbUseUnit2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(620, 222)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 23)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "انبار:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlByNum
        '
        Me.pnlByNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByNum.Controls.Add(Me.txtNumTo)
        Me.pnlByNum.Controls.Add(Me.Label3)
        Me.pnlByNum.Controls.Add(Me.txtNumFrom)
        Me.pnlByNum.Controls.Add(Me.Label4)
        Me.pnlByNum.Location = New System.Drawing.Point(9, 63)
        Me.pnlByNum.Margin = New System.Windows.Forms.Padding(5)
        Me.pnlByNum.Name = "pnlByNum"
        Me.pnlByNum.Padding = New System.Windows.Forms.Padding(3, 5, 3, 4)
        Me.pnlByNum.Size = New System.Drawing.Size(462, 36)
        Me.pnlByNum.TabIndex = 3
        '
        'txtNumTo
        '
        Me.txtNumTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtNumTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtNumTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNumTo.Location = New System.Drawing.Point(9, 5)
        Me.txtNumTo.Name = "txtNumTo"
        Me.txtNumTo.Size = New System.Drawing.Size(160, 27)
        Me.txtNumTo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(169, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 27)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "تا شماره:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumFrom
        '
        Me.txtNumFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtNumFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtNumFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNumFrom.Location = New System.Drawing.Point(234, 5)
        Me.txtNumFrom.Name = "txtNumFrom"
        Me.txtNumFrom.Size = New System.Drawing.Size(160, 27)
        Me.txtNumFrom.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(394, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 27)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "از شماره:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlByDate
        '
        Me.pnlByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDate.Controls.Add(Me.txtDateTo)
        Me.pnlByDate.Controls.Add(Me.Label2)
        Me.pnlByDate.Controls.Add(Me.txtDateFrom)
        Me.pnlByDate.Controls.Add(Me.Label1)
        Me.pnlByDate.Location = New System.Drawing.Point(9, 27)
        Me.pnlByDate.Margin = New System.Windows.Forms.Padding(5)
        Me.pnlByDate.Name = "pnlByDate"
        Me.pnlByDate.Padding = New System.Windows.Forms.Padding(3, 5, 3, 4)
        Me.pnlByDate.Size = New System.Drawing.Size(462, 36)
        Me.pnlByDate.TabIndex = 1
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        PersianDate1.GeorgianStr = "2007/01/25"
        PersianDate1.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateTo.DateValue = PersianDate1
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateTo.GeorgianStr = "2007/01/25"
        Me.txtDateTo.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(9, 5)
        Me.txtDateTo.Mask = "00/00/00"
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(160, 27)
        Me.txtDateTo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(169, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 27)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تا تاریخ: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        PersianDate2.GeorgianStr = "2007/01/25"
        PersianDate2.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.DateValue = PersianDate2
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateFrom.GeorgianStr = "2007/01/25"
        Me.txtDateFrom.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(234, 5)
        Me.txtDateFrom.Mask = "00/00/00"
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(160, 27)
        Me.txtDateFrom.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(394, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "از تاریخ: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbByNum
        '
        Me.rbByNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByNum.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByNum.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbByNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByNum.Location = New System.Drawing.Point(477, 68)
        Me.rbByNum.Name = "rbByNum"
        Me.rbByNum.Size = New System.Drawing.Size(176, 27)
        Me.rbByNum.TabIndex = 2
        Me.rbByNum.Text = "بر اساس شـماره فرم:"
        '
        'rbByDate
        '
        Me.rbByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByDate.Checked = True
        Me.rbByDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByDate.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbByDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByDate.Location = New System.Drawing.Point(477, 32)
        Me.rbByDate.Name = "rbByDate"
        Me.rbByDate.Size = New System.Drawing.Size(176, 27)
        Me.rbByDate.TabIndex = 0
        Me.rbByDate.TabStop = True
        Me.rbByDate.Text = "بر اساس تاریــخ فرم:"
        '
        'cbIncludeSellAndBuy
        '
        Me.cbIncludeSellAndBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbIncludeSellAndBuy.AutoSize = True
        Me.cbIncludeSellAndBuy.Checked = My.MySettings.Default.WareShowF9Checked
        Me.cbIncludeSellAndBuy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIncludeSellAndBuy.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "WareShowF9Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbIncludeSellAndBuy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbIncludeSellAndBuy.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbIncludeSellAndBuy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbIncludeSellAndBuy.Location = New System.Drawing.Point(226, 139)
        Me.cbIncludeSellAndBuy.Name = "cbIncludeSellAndBuy"
        Me.cbIncludeSellAndBuy.Size = New System.Drawing.Size(427, 34)
        Me.cbIncludeSellAndBuy.TabIndex = 6
        Me.cbIncludeSellAndBuy.Text = "اطلاعات فرم‌های خرید و فروش منظور شوند (فرم F9 در سند)"
        Me.cbIncludeSellAndBuy.UseVisualStyleBackColor = True
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miShow, Me.miPrint})
        '
        'miShow
        '
        Me.miShow.Index = 0
        Me.miShow.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.miShow.Text = "نمایش"
        '
        'miPrint
        '
        Me.miPrint.Index = 1
        Me.miPrint.Shortcut = System.Windows.Forms.Shortcut.F11
        Me.miPrint.Text = "چ&اپ"
        '
        'acAccount
        '
        Me.acAccount.AccTotal = Nothing
        Me.acAccount.AccType = AccWin.AccTools.AccTypes.CodeTypes.InventoryCode
        Me.acAccount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.acAccount.AutohideButtons = False
        Me.acAccount.BackColor = System.Drawing.SystemColors.Control
        Me.acAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acAccount.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acAccount.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acAccount.ControlIDs = Nothing
        Me.acAccount.Detail1IDs = Nothing
        Me.acAccount.Detail2IDs = Nothing
        Me.acAccount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.acAccount.Location = New System.Drawing.Point(6, 260)
        Me.acAccount.Name = "acAccount"
        Me.acAccount.ReadOnly = False
        Me.acAccount.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acAccount.RemaiderLabel = "مانده:"
        Me.acAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acAccount.SelectedRow = Nothing
        Me.acAccount.SelectionLevel = 0
        Me.acAccount.SelectLeaf = False
        Me.acAccount.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Deleted
        Me.acAccount.ShowList = True
        Me.acAccount.ShowRemainder = False
        Me.acAccount.ShowSellectType = False
        Me.acAccount.Size = New System.Drawing.Size(605, 27)
        Me.acAccount.TabIndex = 1
        Me.acAccount.TotalIDs = Nothing
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(609, 260)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 27)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "نام كالا:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'daAccWarehouseBalance
        '
        Me.daAccWarehouseBalance.SelectCommand = Me.SqlSelectCommand
        Me.daAccWarehouseBalance.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AccWarehouseBalance", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("RequestIn", "RequestIn"), New System.Data.Common.DataColumnMapping("RequestOut", "RequestOut"), New System.Data.Common.DataColumnMapping("RemRequest", "RemRequest"), New System.Data.Common.DataColumnMapping("RequestIn2", "RequestIn2"), New System.Data.Common.DataColumnMapping("RequestOut2", "RequestOut2"), New System.Data.Common.DataColumnMapping("RemRequest2", "RemRequest2"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("AccID", "AccID"), New System.Data.Common.DataColumnMapping("OrderTotalID", "OrderTotalID"), New System.Data.Common.DataColumnMapping("OrderControlID", "OrderControlID"), New System.Data.Common.DataColumnMapping("OrderDetailID1", "OrderDetailID1"), New System.Data.Common.DataColumnMapping("OrderDetailID2", "OrderDetailID2")}), New System.Data.Common.DataTableMapping("Table1", "Table1", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("RequestIn", "RequestIn"), New System.Data.Common.DataColumnMapping("RequestOut", "RequestOut"), New System.Data.Common.DataColumnMapping("RemRequest", "RemRequest"), New System.Data.Common.DataColumnMapping("RequestIn2", "RequestIn2"), New System.Data.Common.DataColumnMapping("RequestOut2", "RequestOut2"), New System.Data.Common.DataColumnMapping("RemRequest2", "RemRequest2"), New System.Data.Common.DataColumnMapping("AccID", "AccID"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("Title", "Title")}), New System.Data.Common.DataTableMapping("Table2", "Table2", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("RequestIn", "RequestIn"), New System.Data.Common.DataColumnMapping("RequestOut", "RequestOut"), New System.Data.Common.DataColumnMapping("RemRequest", "RemRequest"), New System.Data.Common.DataColumnMapping("RequestIn2", "RequestIn2"), New System.Data.Common.DataColumnMapping("RequestOut2", "RequestOut2"), New System.Data.Common.DataColumnMapping("RemRequest2", "RemRequest2"), New System.Data.Common.DataColumnMapping("AccID", "AccID"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("Title", "Title")}), New System.Data.Common.DataTableMapping("Table3", "Table3", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("RequestIn", "RequestIn"), New System.Data.Common.DataColumnMapping("RequestOut", "RequestOut"), New System.Data.Common.DataColumnMapping("RemRequest", "RemRequest"), New System.Data.Common.DataColumnMapping("RequestIn2", "RequestIn2"), New System.Data.Common.DataColumnMapping("RequestOut2", "RequestOut2"), New System.Data.Common.DataColumnMapping("RemRequest2", "RemRequest2"), New System.Data.Common.DataColumnMapping("AccID", "AccID"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("Title", "Title")}), New System.Data.Common.DataTableMapping("Table4", "Table4", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("RequestIn", "RequestIn"), New System.Data.Common.DataColumnMapping("RequestOut", "RequestOut"), New System.Data.Common.DataColumnMapping("RemRequest", "RemRequest"), New System.Data.Common.DataColumnMapping("RequestIn2", "RequestIn2"), New System.Data.Common.DataColumnMapping("RequestOut2", "RequestOut2"), New System.Data.Common.DataColumnMapping("RemRequest2", "RemRequest2"), New System.Data.Common.DataColumnMapping("AccID", "AccID"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("Title", "Title")})})
        '
        'SqlSelectCommand
        '
        Me.SqlSelectCommand.CommandText = "dbo.AccWarehouseBalance"
        Me.SqlSelectCommand.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand.Connection = Me.SqlConnection1
        Me.SqlSelectCommand.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@ByDate", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@StartNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@EndNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@TotalID", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@ControlID", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@DetailID", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@ParentCode", System.Data.SqlDbType.NVarChar, 30), New System.Data.SqlClient.SqlParameter("@WarehouseNo", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@WarehouseNums", System.Data.SqlDbType.NVarChar, 250), New System.Data.SqlClient.SqlParameter("@Flags", System.Data.SqlDbType.Int, 4)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=dbserver.example\sql28;Initial Catalog=""SampleCompany 2015"";Integrated Security=True"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'daAccWarehouseSumAccount
        '
        Me.daAccWarehouseSumAccount.SelectCommand = Me.SqlCommand3
        Me.daAccWarehouseSumAccount.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ViwAccWarehouseSumAccount", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TotalID", "TotalID"), New System.Data.Common.DataColumnMapping("ControlID", "ControlID"), New System.Data.Common.DataColumnMapping("DetailID1", "DetailID1"), New System.Data.Common.DataColumnMapping("DetailID2", "DetailID2"), New System.Data.Common.DataColumnMapping("Price", "Price"), New System.Data.Common.DataColumnMapping("Request", "Request"), New System.Data.Common.DataColumnMapping("MeanPrice", "MeanPrice"), New System.Data.Common.DataColumnMapping("AccTitle", "AccTitle"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("Request2", "Request2"), New System.Data.Common.DataColumnMapping("MeanPrice2", "MeanPrice2")})})
        '
        'SqlCommand3
        '
        Me.SqlCommand3.CommandText = "SELECT     ViwAccWarehouseSumAccount.*" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         ViwAccWarehouseSumAccount  With(NoLock)"
        '
        'daViwSellAndBuyForm1Document
        '
        Me.daViwSellAndBuyForm1Document.SelectCommand = Me.SqlCommand2
        Me.daViwSellAndBuyForm1Document.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ViwSellAndBuyForm1Document", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("TotalID", "TotalID"), New System.Data.Common.DataColumnMapping("ControlID", "ControlID"), New System.Data.Common.DataColumnMapping("DetailID1", "DetailID1"), New System.Data.Common.DataColumnMapping("DetailID2", "DetailID2"), New System.Data.Common.DataColumnMapping("Value", "Value"), New System.Data.Common.DataColumnMapping("Unit", "Unit"), New System.Data.Common.DataColumnMapping("Price", "Price"), New System.Data.Common.DataColumnMapping("TimeType", "TimeType"), New System.Data.Common.DataColumnMapping("Time", "Time"), New System.Data.Common.DataColumnMapping("TruckNo", "TruckNo"), New System.Data.Common.DataColumnMapping("Address", "Address"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("IsAdvanced", "IsAdvanced"), New System.Data.Common.DataColumnMapping("DocItemID", "DocItemID"), New System.Data.Common.DataColumnMapping("UpdateDate", "UpdateDate"), New System.Data.Common.DataColumnMapping("Updater", "Updater"), New System.Data.Common.DataColumnMapping("FactorNo", "FactorNo"), New System.Data.Common.DataColumnMapping("DocHeaderID", "DocHeaderID"), New System.Data.Common.DataColumnMapping("DocTotalID", "DocTotalID"), New System.Data.Common.DataColumnMapping("DocControlID", "DocControlID"), New System.Data.Common.DataColumnMapping("DocDetailID1", "DocDetailID1"), New System.Data.Common.DataColumnMapping("DocDetailID2", "DocDetailID2"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("DocDescription", "DocDescription"), New System.Data.Common.DataColumnMapping("Number", "Number"), New System.Data.Common.DataColumnMapping("DocDate", "DocDate"), New System.Data.Common.DataColumnMapping("ShowOrder", "ShowOrder"), New System.Data.Common.DataColumnMapping("UnitName", "UnitName"), New System.Data.Common.DataColumnMapping("Value2", "Value2"), New System.Data.Common.DataColumnMapping("Unit2", "Unit2"), New System.Data.Common.DataColumnMapping("UnitName2", "UnitName2")})})
        '
        'cbCountOnly
        '
        Me.cbCountOnly.AutoSize = True
        Me.cbCountOnly.Checked = True
        Me.cbCountOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCountOnly.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbCountOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbCountOnly.Location = New System.Drawing.Point(396, 295)
        Me.cbCountOnly.Name = "cbCountOnly"
        Me.cbCountOnly.Size = New System.Drawing.Size(263, 33)
        Me.cbCountOnly.TabIndex = 3
        Me.cbCountOnly.Text = "تعدادی(موجودی ریالی محاسبه نشود)"
        Me.cbCountOnly.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(580, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 33)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ریالی:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlMeanType
        '
        Me.pnlMeanType.Controls.Add(Me.rbRialBySellPrice)
        Me.pnlMeanType.Controls.Add(Me.rbRialByWarePrice)
        Me.pnlMeanType.Controls.Add(Me.rbRialByOutputMean)
        Me.pnlMeanType.Controls.Add(Me.rbRialByOutput)
        Me.pnlMeanType.Controls.Add(Me.rbRialByMean)
        Me.pnlMeanType.Controls.Add(Me.Label5)
        Me.pnlMeanType.Enabled = False
        Me.pnlMeanType.Location = New System.Drawing.Point(4, 324)
        Me.pnlMeanType.Name = "pnlMeanType"
        Me.pnlMeanType.Size = New System.Drawing.Size(633, 33)
        Me.pnlMeanType.TabIndex = 4
        '
        'rbRialBySellPrice
        '
        Me.rbRialBySellPrice.AutoSize = True
        Me.rbRialBySellPrice.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbRialBySellPrice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbRialBySellPrice.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbRialBySellPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRialBySellPrice.Location = New System.Drawing.Point(37, 0)
        Me.rbRialBySellPrice.Name = "rbRialBySellPrice"
        Me.rbRialBySellPrice.Size = New System.Drawing.Size(100, 33)
        Me.rbRialBySellPrice.TabIndex = 5
        Me.rbRialBySellPrice.TabStop = True
        Me.rbRialBySellPrice.Text = "فی فروش"
        '
        'rbRialByWarePrice
        '
        Me.rbRialByWarePrice.AutoSize = True
        Me.rbRialByWarePrice.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbRialByWarePrice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbRialByWarePrice.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbRialByWarePrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRialByWarePrice.Location = New System.Drawing.Point(137, 0)
        Me.rbRialByWarePrice.Name = "rbRialByWarePrice"
        Me.rbRialByWarePrice.Size = New System.Drawing.Size(82, 33)
        Me.rbRialByWarePrice.TabIndex = 4
        Me.rbRialByWarePrice.TabStop = True
        Me.rbRialByWarePrice.Text = "فی انبار"
        '
        'rbRialByOutputMean
        '
        Me.rbRialByOutputMean.AutoSize = True
        Me.rbRialByOutputMean.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbRialByOutputMean.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbRialByOutputMean.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbRialByOutputMean.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRialByOutputMean.Location = New System.Drawing.Point(219, 0)
        Me.rbRialByOutputMean.Name = "rbRialByOutputMean"
        Me.rbRialByOutputMean.Size = New System.Drawing.Size(194, 33)
        Me.rbRialByOutputMean.TabIndex = 3
        Me.rbRialByOutputMean.TabStop = True
        Me.rbRialByOutputMean.Text = "موجودی با میانگین صادره"
        '
        'rbRialByOutput
        '
        Me.rbRialByOutput.AutoSize = True
        Me.rbRialByOutput.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbRialByOutput.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbRialByOutput.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbRialByOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRialByOutput.Location = New System.Drawing.Point(413, 0)
        Me.rbRialByOutput.Name = "rbRialByOutput"
        Me.rbRialByOutput.Size = New System.Drawing.Size(78, 33)
        Me.rbRialByOutput.TabIndex = 2
        Me.rbRialByOutput.TabStop = True
        Me.rbRialByOutput.Text = "صادره"
        '
        'rbRialByMean
        '
        Me.rbRialByMean.AutoSize = True
        Me.rbRialByMean.Checked = True
        Me.rbRialByMean.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbRialByMean.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbRialByMean.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbRialByMean.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRialByMean.Location = New System.Drawing.Point(491, 0)
        Me.rbRialByMean.Name = "rbRialByMean"
        Me.rbRialByMean.Size = New System.Drawing.Size(89, 33)
        Me.rbRialByMean.TabIndex = 1
        Me.rbRialByMean.TabStop = True
        Me.rbRialByMean.Text = "موجودی"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton1.Location = New System.Drawing.Point(250, 0)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(89, 33)
        Me.RadioButton1.TabIndex = 14
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "موجودی"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton2.Location = New System.Drawing.Point(172, 0)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(78, 33)
        Me.RadioButton2.TabIndex = 15
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "صادره"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadioButton3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton3.Location = New System.Drawing.Point(-22, 0)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(194, 33)
        Me.RadioButton3.TabIndex = 16
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "موجودی با میانگین صادره"
        '
        'cbShowNote
        '
        Me.cbShowNote.AutoSize = True
        Me.cbShowNote.Checked = True
        Me.cbShowNote.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbShowNote.Location = New System.Drawing.Point(4, 295)
        Me.cbShowNote.Name = "cbShowNote"
        Me.cbShowNote.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.cbShowNote.Size = New System.Drawing.Size(248, 23)
        Me.cbShowNote.TabIndex = 37
        Me.cbShowNote.Text = "همه (با/بدون تیک یاددا&شت)"
        Me.cbShowNote.ThreeState = True
        Me.cbShowNote.UseVisualStyleBackColor = False
        '
        'WarehouseBalancePanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(672, 404)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.cbShowNote)
        Me.Controls.Add(Me.cbCountOnly)
        Me.Controls.Add(Me.pnlMeanType)
        Me.Controls.Add(Me.acAccount)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.grdRegion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WarehouseBalancePanel"
        Me.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.Text = "گردش و موجودی انبار"
        Me.pnlKeys.ResumeLayout(False)
        Me.grdRegion.ResumeLayout(False)
        Me.grdRegion.PerformLayout()
        CType(Me.txtWarehouse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDoc.ResumeLayout(False)
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByNum.ResumeLayout(False)
        CType(Me.txtNumTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDate.ResumeLayout(False)
        Me.pnlMeanType.ResumeLayout(False)
        Me.pnlMeanType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grdRegion As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents rbByNum As System.Windows.Forms.RadioButton
    Friend WithEvents rbByDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtNumTo As FenletorLib.azNumericUpDown
    Friend WithEvents txtNumFrom As FenletorLib.azNumericUpDown
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents pnlByNum As System.Windows.Forms.Panel
    Friend WithEvents pnlByDate As System.Windows.Forms.Panel
    Friend WithEvents miShow As System.Windows.Forms.MenuItem
    Friend WithEvents miPrint As System.Windows.Forms.MenuItem
    Private WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents acAccount As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbIncludeSellAndBuy As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents daAccWarehouseBalance As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daAccWarehouseSumAccount As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cbUseUnit2 As System.Windows.Forms.CheckBox
    Friend WithEvents SqlSelectCommand As System.Data.SqlClient.SqlCommand
    Friend WithEvents cbCountOnly As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlMeanType As System.Windows.Forms.Panel
    Friend WithEvents rbRialByOutputMean As System.Windows.Forms.RadioButton
    Friend WithEvents rbRialByOutput As System.Windows.Forms.RadioButton
    Friend WithEvents rbRialByMean As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents cbShowOrderPoint As System.Windows.Forms.CheckBox
    Friend WithEvents cbMultilevel As System.Windows.Forms.CheckBox
    Friend WithEvents cbGroupByWarehouse As System.Windows.Forms.CheckBox
    Friend WithEvents pnlByDoc As System.Windows.Forms.Panel
    Friend WithEvents txtDocTo As FenletorLib.azNumericUpDown
    Friend WithEvents txtDocFrom As FenletorLib.azNumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rbByDoc As System.Windows.Forms.RadioButton
    Friend WithEvents cbOrderPointOnly As System.Windows.Forms.CheckBox
    Friend WithEvents txtWarehouse As FenletorLib.azNumericUpDown
    Friend WithEvents cbWarehouse As FenletorLib.AzCombobox
    Friend WithEvents cbShowZeroRem As System.Windows.Forms.CheckBox
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents rbRialBySellPrice As System.Windows.Forms.RadioButton
    Friend WithEvents rbRialByWarePrice As System.Windows.Forms.RadioButton
    Friend WithEvents cbShowNote As System.Windows.Forms.CheckBox
    Private daViwSellAndBuyForm1Document As System.Data.SqlClient.SqlDataAdapter
End Class
