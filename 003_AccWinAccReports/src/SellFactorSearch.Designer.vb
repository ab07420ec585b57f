<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SellFactorSearch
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim pdTo_To As FenletorLib.PersianDate = New FenletorLib.PersianDate
        Dim pdTo_From As FenletorLib.PersianDate = New FenletorLib.PersianDate
        Me.pnlKeys = New System.Windows.Forms.Panel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miClear = New System.Windows.Forms.ToolStripMenuItem
        Me.miSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.miShowAll = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlBySell = New System.Windows.Forms.Panel
        Me.txtSellTo = New FenletorLib.AccCurrency
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSellFrom = New FenletorLib.AccCurrency
        Me.Label9 = New System.Windows.Forms.Label
        Me.cbBySellPrice = New System.Windows.Forms.CheckBox
        Me.cbByBuyPrice = New System.Windows.Forms.CheckBox
        Me.pnlByBuy = New System.Windows.Forms.Panel
        Me.txtBuyTo = New FenletorLib.AccCurrency
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtBuyFrom = New FenletorLib.AccCurrency
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbByDate = New System.Windows.Forms.CheckBox
        Me.cbByNumber = New System.Windows.Forms.CheckBox
        Me.cbOrderFromStart = New System.Windows.Forms.CheckBox
        Me.txtOrder = New System.Windows.Forms.TextBox
        Me.pnlByNumber = New System.Windows.Forms.Panel
        Me.txtNumTo = New FenletorLib.azNumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNumFrom = New FenletorLib.azNumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlByDate = New System.Windows.Forms.Panel
        Me.txtDateTo = New AccWin.AccTools.AccDateFull
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbBuyerFromStart = New System.Windows.Forms.CheckBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cbSellerFromStart = New System.Windows.Forms.CheckBox
        Me.txtSeller = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cbSourceFromStart = New System.Windows.Forms.CheckBox
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cbTrailer = New System.Windows.Forms.CheckBox
        Me.cbA = New System.Windows.Forms.CheckBox
        Me.cbB = New System.Windows.Forms.CheckBox
        Me.cbC = New System.Windows.Forms.CheckBox
        Me.cbD = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.pnlKeys.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pnlBySell.SuspendLayout()
        Me.pnlByBuy.SuspendLayout()
        Me.pnlByNumber.SuspendLayout()
        CType(Me.txtNumTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.Controls.Add(Me.btnShowAll)
        Me.pnlKeys.Controls.Add(Me.btnClear)
        Me.pnlKeys.Controls.Add(Me.btnSearch)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(0, 288)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Size = New System.Drawing.Size(523, 32)
        Me.pnlKeys.TabIndex = 8
        '
        'btnShowAll
        '
        Me.btnShowAll.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnShowAll.BackColor = System.Drawing.SystemColors.Control
        Me.btnShowAll.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnShowAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShowAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShowAll.Location = New System.Drawing.Point(132, 4)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(129, 26)
        Me.btnShowAll.TabIndex = 3
        Me.btnShowAll.Text = "F3 -نمایش &همه"
        Me.btnShowAll.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnClear.BackColor = System.Drawing.SystemColors.Control
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(261, 4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(129, 26)
        Me.btnClear.TabIndex = 1
        Me.btnClear.Text = "F1 - &خالی"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btnSearch.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSearch.Location = New System.Drawing.Point(390, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(129, 26)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "F2 - اعمال ج&ستجو"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(129, 26)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miClear, Me.miSearch, Me.miShowAll})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(159, 70)
        '
        'miClear
        '
        Me.miClear.Name = "miClear"
        Me.miClear.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.miClear.Size = New System.Drawing.Size(158, 22)
        Me.miClear.Text = "خالی"
        '
        'miSearch
        '
        Me.miSearch.Name = "miSearch"
        Me.miSearch.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.miSearch.Size = New System.Drawing.Size(158, 22)
        Me.miSearch.Text = "اعمال جستجو"
        '
        'miShowAll
        '
        Me.miShowAll.Name = "miShowAll"
        Me.miShowAll.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.miShowAll.Size = New System.Drawing.Size(158, 22)
        Me.miShowAll.Text = "نمایش همه"
        '
        'pnlBySell
        '
        Me.pnlBySell.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBySell.Controls.Add(Me.txtSellTo)
        Me.pnlBySell.Controls.Add(Me.Label6)
        Me.pnlBySell.Controls.Add(Me.txtSellFrom)
        Me.pnlBySell.Controls.Add(Me.Label9)
        Me.pnlBySell.Enabled = False
        Me.pnlBySell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.pnlBySell.Location = New System.Drawing.Point(113, 227)
        Me.pnlBySell.Name = "pnlBySell"
        Me.pnlBySell.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlBySell.Size = New System.Drawing.Size(324, 28)
        Me.pnlBySell.TabIndex = 18
        '
        'txtSellTo
        '
        Me.txtSellTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSellTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtSellTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSellTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSellTo.Location = New System.Drawing.Point(8, 0)
        Me.txtSellTo.Name = "txtSellTo"
        Me.txtSellTo.Size = New System.Drawing.Size(122, 27)
        Me.txtSellTo.TabIndex = 1
        Me.txtSellTo.Text = "0"
        Me.txtSellTo.Value = 0
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(130, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 28)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "تا:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSellFrom
        '
        Me.txtSellFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtSellFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtSellFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSellFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSellFrom.Location = New System.Drawing.Point(164, 0)
        Me.txtSellFrom.Name = "txtSellFrom"
        Me.txtSellFrom.Size = New System.Drawing.Size(122, 27)
        Me.txtSellFrom.TabIndex = 3
        Me.txtSellFrom.Text = "0"
        Me.txtSellFrom.Value = 0
        '
        'Label9
        '
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(286, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 28)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "از:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbBySellPrice
        '
        Me.cbBySellPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBySellPrice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbBySellPrice.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbBySellPrice.Location = New System.Drawing.Point(435, 229)
        Me.cbBySellPrice.Name = "cbBySellPrice"
        Me.cbBySellPrice.Size = New System.Drawing.Size(83, 24)
        Me.cbBySellPrice.TabIndex = 17
        Me.cbBySellPrice.Text = "فی فروش:"
        '
        'cbByBuyPrice
        '
        Me.cbByBuyPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbByBuyPrice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbByBuyPrice.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbByBuyPrice.Location = New System.Drawing.Point(435, 197)
        Me.cbByBuyPrice.Name = "cbByBuyPrice"
        Me.cbByBuyPrice.Size = New System.Drawing.Size(83, 24)
        Me.cbByBuyPrice.TabIndex = 15
        Me.cbByBuyPrice.Text = "فی خرید:"
        '
        'pnlByBuy
        '
        Me.pnlByBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByBuy.Controls.Add(Me.txtBuyTo)
        Me.pnlByBuy.Controls.Add(Me.Label7)
        Me.pnlByBuy.Controls.Add(Me.txtBuyFrom)
        Me.pnlByBuy.Controls.Add(Me.Label8)
        Me.pnlByBuy.Enabled = False
        Me.pnlByBuy.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.pnlByBuy.Location = New System.Drawing.Point(113, 195)
        Me.pnlByBuy.Name = "pnlByBuy"
        Me.pnlByBuy.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlByBuy.Size = New System.Drawing.Size(324, 28)
        Me.pnlByBuy.TabIndex = 16
        '
        'txtBuyTo
        '
        Me.txtBuyTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuyTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtBuyTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBuyTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBuyTo.Location = New System.Drawing.Point(8, 0)
        Me.txtBuyTo.Name = "txtBuyTo"
        Me.txtBuyTo.Size = New System.Drawing.Size(122, 27)
        Me.txtBuyTo.TabIndex = 1
        Me.txtBuyTo.Text = "0"
        Me.txtBuyTo.Value = 0
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(130, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 28)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "تا:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuyFrom
        '
        Me.txtBuyFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuyFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtBuyFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBuyFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBuyFrom.Location = New System.Drawing.Point(164, 0)
        Me.txtBuyFrom.Name = "txtBuyFrom"
        Me.txtBuyFrom.Size = New System.Drawing.Size(122, 27)
        Me.txtBuyFrom.TabIndex = 3
        Me.txtBuyFrom.Text = "0"
        Me.txtBuyFrom.Value = 0
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(286, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 28)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "از:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbByDate
        '
        Me.cbByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbByDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbByDate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbByDate.Location = New System.Drawing.Point(458, 37)
        Me.cbByDate.Name = "cbByDate"
        Me.cbByDate.Size = New System.Drawing.Size(61, 24)
        Me.cbByDate.TabIndex = 21
        Me.cbByDate.Text = "تاریخ: "
        '
        'cbByNumber
        '
        Me.cbByNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbByNumber.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbByNumber.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbByNumber.Location = New System.Drawing.Point(458, 3)
        Me.cbByNumber.Name = "cbByNumber"
        Me.cbByNumber.Size = New System.Drawing.Size(61, 24)
        Me.cbByNumber.TabIndex = 19
        Me.cbByNumber.Text = "شماره:"
        '
        'cbOrderFromStart
        '
        Me.cbOrderFromStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbOrderFromStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbOrderFromStart.Location = New System.Drawing.Point(3, 101)
        Me.cbOrderFromStart.Name = "cbOrderFromStart"
        Me.cbOrderFromStart.Size = New System.Drawing.Size(126, 24)
        Me.cbOrderFromStart.TabIndex = 14
        Me.cbOrderFromStart.Text = "جستجو از اول"
        '
        'txtOrder
        '
        Me.txtOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrder.Location = New System.Drawing.Point(135, 100)
        Me.txtOrder.MaxLength = 100
        Me.txtOrder.Name = "txtOrder"
        Me.txtOrder.Size = New System.Drawing.Size(264, 27)
        Me.txtOrder.TabIndex = 13
        '
        'pnlByNumber
        '
        Me.pnlByNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByNumber.Controls.Add(Me.txtNumTo)
        Me.pnlByNumber.Controls.Add(Me.Label3)
        Me.pnlByNumber.Controls.Add(Me.txtNumFrom)
        Me.pnlByNumber.Controls.Add(Me.Label4)
        Me.pnlByNumber.Enabled = False
        Me.pnlByNumber.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.pnlByNumber.Location = New System.Drawing.Point(108, 1)
        Me.pnlByNumber.Name = "pnlByNumber"
        Me.pnlByNumber.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlByNumber.Size = New System.Drawing.Size(329, 28)
        Me.pnlByNumber.TabIndex = 20
        '
        'txtNumTo
        '
        Me.txtNumTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtNumTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtNumTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNumTo.Location = New System.Drawing.Point(13, 0)
        Me.txtNumTo.Name = "txtNumTo"
        Me.txtNumTo.Size = New System.Drawing.Size(122, 27)
        Me.txtNumTo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(135, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 28)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "تا:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumFrom
        '
        Me.txtNumFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtNumFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtNumFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNumFrom.Location = New System.Drawing.Point(169, 0)
        Me.txtNumFrom.Name = "txtNumFrom"
        Me.txtNumFrom.Size = New System.Drawing.Size(122, 27)
        Me.txtNumFrom.TabIndex = 1
        Me.txtNumFrom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(291, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 28)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "از:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlByDate
        '
        Me.pnlByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDate.Controls.Add(Me.txtDateTo)
        Me.pnlByDate.Controls.Add(Me.Label2)
        Me.pnlByDate.Controls.Add(Me.txtDateFrom)
        Me.pnlByDate.Controls.Add(Me.Label1)
        Me.pnlByDate.Enabled = False
        Me.pnlByDate.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.pnlByDate.Location = New System.Drawing.Point(55, 35)
        Me.pnlByDate.Name = "pnlByDate"
        Me.pnlByDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlByDate.Size = New System.Drawing.Size(382, 28)
        Me.pnlByDate.TabIndex = 22
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        pdTo_To.GeorgianValue = New Date(2006, 2, 17, 22, 23, 41, 437)
        Me.txtDateTo.DateValue = pdTo_To
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateTo.Location = New System.Drawing.Point(37, 0)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(135, 28)
        Me.txtDateTo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(172, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 28)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تا:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        pdTo_From.GeorgianValue = New Date(2006, 2, 17, 22, 23, 41, 453)
        Me.txtDateFrom.DateValue = pdTo_From
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateFrom.Location = New System.Drawing.Point(206, 0)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(138, 28)
        Me.txtDateFrom.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(344, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "از:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(399, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(104, 27)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "سفارش حاوی:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbBuyerFromStart
        '
        Me.cbBuyerFromStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBuyerFromStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbBuyerFromStart.Location = New System.Drawing.Point(3, 163)
        Me.cbBuyerFromStart.Name = "cbBuyerFromStart"
        Me.cbBuyerFromStart.Size = New System.Drawing.Size(126, 24)
        Me.cbBuyerFromStart.TabIndex = 25
        Me.cbBuyerFromStart.Text = "جستجو از اول"
        '
        'txtBuyer
        '
        Me.txtBuyer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuyer.Location = New System.Drawing.Point(135, 162)
        Me.txtBuyer.MaxLength = 100
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(264, 27)
        Me.txtBuyer.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(399, 162)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(104, 27)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "خریدار حاوی:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSellerFromStart
        '
        Me.cbSellerFromStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSellerFromStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSellerFromStart.Location = New System.Drawing.Point(3, 70)
        Me.cbSellerFromStart.Name = "cbSellerFromStart"
        Me.cbSellerFromStart.Size = New System.Drawing.Size(126, 24)
        Me.cbSellerFromStart.TabIndex = 28
        Me.cbSellerFromStart.Text = "جستجو از اول"
        '
        'txtSeller
        '
        Me.txtSeller.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSeller.Location = New System.Drawing.Point(135, 69)
        Me.txtSeller.MaxLength = 100
        Me.txtSeller.Name = "txtSeller"
        Me.txtSeller.Size = New System.Drawing.Size(264, 27)
        Me.txtSeller.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.Location = New System.Drawing.Point(399, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(104, 27)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "فروشنده حاوی:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSourceFromStart
        '
        Me.cbSourceFromStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSourceFromStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSourceFromStart.Location = New System.Drawing.Point(3, 132)
        Me.cbSourceFromStart.Name = "cbSourceFromStart"
        Me.cbSourceFromStart.Size = New System.Drawing.Size(126, 24)
        Me.cbSourceFromStart.TabIndex = 31
        Me.cbSourceFromStart.Text = "جستجو از اول"
        '
        'txtSource
        '
        Me.txtSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSource.Location = New System.Drawing.Point(135, 131)
        Me.txtSource.MaxLength = 100
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(264, 27)
        Me.txtSource.TabIndex = 30
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.Location = New System.Drawing.Point(399, 131)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(104, 27)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "مبداء حاوی:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbTrailer
        '
        Me.cbTrailer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTrailer.Checked = True
        Me.cbTrailer.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbTrailer.Location = New System.Drawing.Point(130, 259)
        Me.cbTrailer.Name = "cbTrailer"
        Me.cbTrailer.Size = New System.Drawing.Size(80, 24)
        Me.cbTrailer.TabIndex = 43
        Me.cbTrailer.Text = "تریلـــر"
        Me.cbTrailer.ThreeState = True
        '
        'cbA
        '
        Me.cbA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbA.Checked = True
        Me.cbA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbA.Location = New System.Drawing.Point(351, 259)
        Me.cbA.Name = "cbA"
        Me.cbA.Size = New System.Drawing.Size(48, 24)
        Me.cbA.TabIndex = 39
        Me.cbA.Text = "س"
        Me.cbA.UseVisualStyleBackColor = False
        '
        'cbB
        '
        Me.cbB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbB.Checked = True
        Me.cbB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbB.Location = New System.Drawing.Point(309, 259)
        Me.cbB.Name = "cbB"
        Me.cbB.Size = New System.Drawing.Size(36, 24)
        Me.cbB.TabIndex = 40
        Me.cbB.Text = "ن"
        Me.cbB.UseVisualStyleBackColor = False
        '
        'cbC
        '
        Me.cbC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbC.Checked = True
        Me.cbC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbC.Location = New System.Drawing.Point(261, 259)
        Me.cbC.Name = "cbC"
        Me.cbC.Size = New System.Drawing.Size(36, 24)
        Me.cbC.TabIndex = 41
        Me.cbC.Text = "ت"
        Me.cbC.UseVisualStyleBackColor = False
        '
        'cbD
        '
        Me.cbD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbD.Checked = True
        Me.cbD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbD.Location = New System.Drawing.Point(210, 259)
        Me.cbD.Name = "cbD"
        Me.cbD.Size = New System.Drawing.Size(47, 24)
        Me.cbD.TabIndex = 42
        Me.cbD.Text = "ک"
        Me.cbD.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.Location = New System.Drawing.Point(403, 259)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 23)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "كنترل:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SellFactorSearch
        '
        Me.ClientSize = New System.Drawing.Size(523, 320)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.cbTrailer)
        Me.Controls.Add(Me.cbA)
        Me.Controls.Add(Me.cbB)
        Me.Controls.Add(Me.cbC)
        Me.Controls.Add(Me.cbD)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cbSourceFromStart)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cbSellerFromStart)
        Me.Controls.Add(Me.txtSeller)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cbBuyerFromStart)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pnlBySell)
        Me.Controls.Add(Me.cbBySellPrice)
        Me.Controls.Add(Me.cbByBuyPrice)
        Me.Controls.Add(Me.pnlByBuy)
        Me.Controls.Add(Me.cbByDate)
        Me.Controls.Add(Me.cbByNumber)
        Me.Controls.Add(Me.cbOrderFromStart)
        Me.Controls.Add(Me.txtOrder)
        Me.Controls.Add(Me.pnlByNumber)
        Me.Controls.Add(Me.pnlByDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.pnlKeys)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SellFactorSearch"
        Me.Text = "جستجو در گزارش سفارشات"
        Me.pnlKeys.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pnlBySell.ResumeLayout(False)
        Me.pnlBySell.PerformLayout()
        Me.pnlByBuy.ResumeLayout(False)
        Me.pnlByBuy.PerformLayout()
        Me.pnlByNumber.ResumeLayout(False)
        CType(Me.txtNumTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDate.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miShowAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlBySell As System.Windows.Forms.Panel
    Friend WithEvents txtSellTo As FenletorLib.AccCurrency
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSellFrom As FenletorLib.AccCurrency
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbBySellPrice As System.Windows.Forms.CheckBox
    Friend WithEvents cbByBuyPrice As System.Windows.Forms.CheckBox
    Friend WithEvents pnlByBuy As System.Windows.Forms.Panel
    Friend WithEvents txtBuyTo As FenletorLib.AccCurrency
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBuyFrom As FenletorLib.AccCurrency
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbByDate As System.Windows.Forms.CheckBox
    Friend WithEvents cbByNumber As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrderFromStart As System.Windows.Forms.CheckBox
    Friend WithEvents txtOrder As System.Windows.Forms.TextBox
    Friend WithEvents pnlByNumber As System.Windows.Forms.Panel
    Friend WithEvents txtNumTo As FenletorLib.azNumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNumFrom As FenletorLib.azNumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlByDate As System.Windows.Forms.Panel
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbBuyerFromStart As System.Windows.Forms.CheckBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbSellerFromStart As System.Windows.Forms.CheckBox
    Friend WithEvents txtSeller As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cbSourceFromStart As System.Windows.Forms.CheckBox
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbTrailer As System.Windows.Forms.CheckBox
    Friend WithEvents cbA As System.Windows.Forms.CheckBox
    Friend WithEvents cbB As System.Windows.Forms.CheckBox
    Friend WithEvents cbC As System.Windows.Forms.CheckBox
    Friend WithEvents cbD As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
End Class
