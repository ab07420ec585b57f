<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarehousePanel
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
        Me.components = New System.ComponentModel.Container()
        Dim PersianDate5 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim PersianDate6 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grdRegion = New System.Windows.Forms.GroupBox()
        Me.cbWarehouse = New FenletorLib.AzCombobox()
        Me.pnlByDoc = New System.Windows.Forms.Panel()
        Me.txtDocTo = New FenletorLib.azNumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDocFrom = New FenletorLib.azNumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rbByDoc = New System.Windows.Forms.RadioButton()
        Me.cbUseUnit2 = New System.Windows.Forms.CheckBox()
        Me.txtWarehouse = New System.Windows.Forms.TextBox()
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
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miShow = New System.Windows.Forms.MenuItem()
        Me.acAccount = New AccWin.AccTools.AccAccountFull()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.gbFormType = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbMoveFrom = New System.Windows.Forms.CheckBox()
        Me.cbInitial = New System.Windows.Forms.CheckBox()
        Me.cbMoveTo = New System.Windows.Forms.CheckBox()
        Me.cbInTolidReturn = New System.Windows.Forms.CheckBox()
        Me.cbAmaniOurReturn = New System.Windows.Forms.CheckBox()
        Me.cbSellReturn = New System.Windows.Forms.CheckBox()
        Me.cbInTolid = New System.Windows.Forms.CheckBox()
        Me.cbAmaniOur = New System.Windows.Forms.CheckBox()
        Me.cbSellOut = New System.Windows.Forms.CheckBox()
        Me.cbAmaniOtherReturn = New System.Windows.Forms.CheckBox()
        Me.cbOutReturn = New System.Windows.Forms.CheckBox()
        Me.cbOutput = New System.Windows.Forms.CheckBox()
        Me.cbAmaniOther = New System.Windows.Forms.CheckBox()
        Me.cbInReturn = New System.Windows.Forms.CheckBox()
        Me.cbInput = New System.Windows.Forms.CheckBox()
        Me.cbShowNote = New System.Windows.Forms.CheckBox()
        Me.acPerson = New AccWin.AccTools.AccAccountFull()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbCountOnly = New System.Windows.Forms.CheckBox()
        Me.cbIncludeSellAndBuy = New System.Windows.Forms.CheckBox()
        Me.pnlKeys.SuspendLayout()
        Me.grdRegion.SuspendLayout()
        Me.pnlByDoc.SuspendLayout()
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByNum.SuspendLayout()
        CType(Me.txtNumTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDate.SuspendLayout()
        Me.gbFormType.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(5, 548)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Size = New System.Drawing.Size(647, 40)
        Me.pnlKeys.TabIndex = 2
        '
        'btnShow
        '
        Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShow.BackColor = System.Drawing.SystemColors.Control
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShow.Location = New System.Drawing.Point(540, 4)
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
        Me.grdRegion.Controls.Add(Me.cbIncludeSellAndBuy)
        Me.grdRegion.Controls.Add(Me.cbWarehouse)
        Me.grdRegion.Controls.Add(Me.pnlByDoc)
        Me.grdRegion.Controls.Add(Me.rbByDoc)
        Me.grdRegion.Controls.Add(Me.cbUseUnit2)
        Me.grdRegion.Controls.Add(Me.txtWarehouse)
        Me.grdRegion.Controls.Add(Me.Label6)
        Me.grdRegion.Controls.Add(Me.pnlByNum)
        Me.grdRegion.Controls.Add(Me.pnlByDate)
        Me.grdRegion.Controls.Add(Me.rbByNum)
        Me.grdRegion.Controls.Add(Me.rbByDate)
        Me.grdRegion.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdRegion.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdRegion.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grdRegion.Location = New System.Drawing.Point(5, 0)
        Me.grdRegion.Name = "grdRegion"
        Me.grdRegion.Size = New System.Drawing.Size(647, 213)
        Me.grdRegion.TabIndex = 3
        Me.grdRegion.TabStop = False
        Me.grdRegion.Text = "محدوده گزارش‌گیری"
        '
        'cbWarehouse
        '
        Me.cbWarehouse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbWarehouse.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbWarehouse.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbWarehouse.BackColor = System.Drawing.SystemColors.Window
        Me.cbWarehouse.DisplayMember = "Title"
        Me.cbWarehouse.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbWarehouse.Location = New System.Drawing.Point(303, 177)
        Me.cbWarehouse.Name = "cbWarehouse"
        Me.cbWarehouse.Searchable = False
        Me.cbWarehouse.Size = New System.Drawing.Size(293, 27)
        Me.cbWarehouse.TabIndex = 15
        Me.cbWarehouse.ValueMember = "ID"
        '
        'pnlByDoc
        '
        Me.pnlByDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDoc.Controls.Add(Me.txtDocTo)
        Me.pnlByDoc.Controls.Add(Me.Label5)
        Me.pnlByDoc.Controls.Add(Me.txtDocFrom)
        Me.pnlByDoc.Controls.Add(Me.Label9)
        Me.pnlByDoc.Location = New System.Drawing.Point(1, 101)
        Me.pnlByDoc.Name = "pnlByDoc"
        Me.pnlByDoc.Size = New System.Drawing.Size(463, 36)
        Me.pnlByDoc.TabIndex = 14
        '
        'txtDocTo
        '
        Me.txtDocTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDocTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDocTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocTo.Location = New System.Drawing.Point(-1, 0)
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(160, 27)
        Me.txtDocTo.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(159, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 36)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "تا سـند:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDocFrom
        '
        Me.txtDocFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDocFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDocFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocFrom.Location = New System.Drawing.Point(231, 0)
        Me.txtDocFrom.Name = "txtDocFrom"
        Me.txtDocFrom.Size = New System.Drawing.Size(160, 27)
        Me.txtDocFrom.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(391, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 36)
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
        Me.rbByDoc.Location = New System.Drawing.Point(463, 105)
        Me.rbByDoc.Name = "rbByDoc"
        Me.rbByDoc.Size = New System.Drawing.Size(176, 27)
        Me.rbByDoc.TabIndex = 13
        Me.rbByDoc.Text = "بر اساس سند حسابداری:"
        '
        'cbUseUnit2
        '
        Me.cbUseUnit2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbUseUnit2.AutoSize = True
        Me.cbUseUnit2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbUseUnit2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbUseUnit2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbUseUnit2.Location = New System.Drawing.Point(445, 139)
        Me.cbUseUnit2.Name = "cbUseUnit2"
        Me.cbUseUnit2.Size = New System.Drawing.Size(194, 34)
        Me.cbUseUnit2.TabIndex = 11
        Me.cbUseUnit2.Text = "از واحد دوم استفاده شود."
        Me.cbUseUnit2.UseVisualStyleBackColor = True
        '
        'txtWarehouse
        '
        Me.txtWarehouse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarehouse.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.txtWarehouse.Location = New System.Drawing.Point(6, 177)
        Me.txtWarehouse.Name = "txtWarehouse"
        Me.txtWarehouse.Size = New System.Drawing.Size(290, 27)
        Me.txtWarehouse.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(598, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 29)
        Me.Label6.TabIndex = 6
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
        Me.pnlByNum.Location = New System.Drawing.Point(0, 63)
        Me.pnlByNum.Name = "pnlByNum"
        Me.pnlByNum.Size = New System.Drawing.Size(464, 36)
        Me.pnlByNum.TabIndex = 3
        '
        'txtNumTo
        '
        Me.txtNumTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtNumTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtNumTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNumTo.Location = New System.Drawing.Point(0, 0)
        Me.txtNumTo.Name = "txtNumTo"
        Me.txtNumTo.Size = New System.Drawing.Size(160, 27)
        Me.txtNumTo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(160, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 36)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "تا شماره:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumFrom
        '
        Me.txtNumFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtNumFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtNumFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNumFrom.Location = New System.Drawing.Point(232, 0)
        Me.txtNumFrom.Name = "txtNumFrom"
        Me.txtNumFrom.Size = New System.Drawing.Size(160, 27)
        Me.txtNumFrom.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(392, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 36)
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
        Me.pnlByDate.Location = New System.Drawing.Point(0, 27)
        Me.pnlByDate.Name = "pnlByDate"
        Me.pnlByDate.Size = New System.Drawing.Size(464, 36)
        Me.pnlByDate.TabIndex = 1
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        PersianDate5.GeorgianStr = "2007/01/25"
        PersianDate5.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateTo.DateValue = PersianDate5
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtDateTo.GeorgianStr = "2007/01/25"
        Me.txtDateTo.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(0, 0)
        Me.txtDateTo.Mask = "00/00/00"
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(160, 36)
        Me.txtDateTo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(160, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 36)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تا تاریخ: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        PersianDate6.GeorgianStr = "2007/01/25"
        PersianDate6.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.DateValue = PersianDate6
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtDateFrom.GeorgianStr = "2007/01/25"
        Me.txtDateFrom.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(232, 0)
        Me.txtDateFrom.Mask = "00/00/00"
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(160, 36)
        Me.txtDateFrom.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(392, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 36)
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
        Me.rbByNum.Location = New System.Drawing.Point(463, 68)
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
        Me.rbByDate.Location = New System.Drawing.Point(463, 32)
        Me.rbByDate.Name = "rbByDate"
        Me.rbByDate.Size = New System.Drawing.Size(176, 27)
        Me.rbByDate.TabIndex = 0
        Me.rbByDate.TabStop = True
        Me.rbByDate.Text = "بر اساس تاریــخ فرم:"
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miShow})
        '
        'miShow
        '
        Me.miShow.Index = 0
        Me.miShow.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.miShow.Text = "نمایش"
        '
        'acAccount
        '
        Me.acAccount.AccTotal = Nothing
        Me.acAccount.AccType = 4
        Me.acAccount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.acAccount.AutohideButtons = False
        Me.acAccount.BackColor = System.Drawing.SystemColors.Control
        Me.acAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acAccount.CodeType = Nothing
        Me.acAccount.CommType = Nothing
        Me.acAccount.ControlIDs = Nothing
        Me.acAccount.Detail1IDs = Nothing
        Me.acAccount.Detail2IDs = Nothing
        Me.acAccount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acAccount.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.acAccount.Location = New System.Drawing.Point(6, 219)
        Me.acAccount.Name = "acAccount"
        Me.acAccount.ReadOnly = False
        Me.acAccount.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acAccount.RemaiderLabel = "مانده:"
        Me.acAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acAccount.SelectedRow = Nothing
        Me.acAccount.SelectionLevel = 0
        Me.acAccount.SelectLeaf = False
        Me.acAccount.SellectType = Nothing
        Me.acAccount.ShowList = True
        Me.acAccount.ShowRemainder = False
        Me.acAccount.ShowSellectType = False
        Me.acAccount.Size = New System.Drawing.Size(590, 27)
        Me.acAccount.TabIndex = 1
        Me.acAccount.TotalIDs = Nothing
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(594, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 27)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "نام كالا:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbFormType
        '
        Me.gbFormType.Controls.Add(Me.Label7)
        Me.gbFormType.Controls.Add(Me.cbMoveFrom)
        Me.gbFormType.Controls.Add(Me.cbInitial)
        Me.gbFormType.Controls.Add(Me.cbMoveTo)
        Me.gbFormType.Controls.Add(Me.cbInTolidReturn)
        Me.gbFormType.Controls.Add(Me.cbAmaniOurReturn)
        Me.gbFormType.Controls.Add(Me.cbSellReturn)
        Me.gbFormType.Controls.Add(Me.cbInTolid)
        Me.gbFormType.Controls.Add(Me.cbAmaniOur)
        Me.gbFormType.Controls.Add(Me.cbSellOut)
        Me.gbFormType.Controls.Add(Me.cbAmaniOtherReturn)
        Me.gbFormType.Controls.Add(Me.cbOutReturn)
        Me.gbFormType.Controls.Add(Me.cbOutput)
        Me.gbFormType.Controls.Add(Me.cbAmaniOther)
        Me.gbFormType.Controls.Add(Me.cbInReturn)
        Me.gbFormType.Controls.Add(Me.cbInput)
        Me.gbFormType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbFormType.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.gbFormType.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFormType.Location = New System.Drawing.Point(5, 353)
        Me.gbFormType.Name = "gbFormType"
        Me.gbFormType.Size = New System.Drawing.Size(647, 195)
        Me.gbFormType.TabIndex = 14
        Me.gbFormType.TabStop = False
        Me.gbFormType.Text = "انتخاب انواع فرم"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Info
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label7.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label7.Location = New System.Drawing.Point(3, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(641, 22)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "راهنما: برای انتخاب تنها یك مورد، پس از انتخاب، كلید Ctrl را بزنید"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbMoveFrom
        '
        Me.cbMoveFrom.Checked = True
        Me.cbMoveFrom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbMoveFrom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbMoveFrom.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbMoveFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbMoveFrom.Location = New System.Drawing.Point(6, 115)
        Me.cbMoveFrom.Name = "cbMoveFrom"
        Me.cbMoveFrom.Size = New System.Drawing.Size(184, 30)
        Me.cbMoveFrom.TabIndex = 13
        Me.cbMoveFrom.Text = "حواله انتقال از انبار"
        Me.cbMoveFrom.UseVisualStyleBackColor = True
        '
        'cbInitial
        '
        Me.cbInitial.Checked = True
        Me.cbInitial.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbInitial.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbInitial.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbInitial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbInitial.Location = New System.Drawing.Point(6, 141)
        Me.cbInitial.Name = "cbInitial"
        Me.cbInitial.Size = New System.Drawing.Size(184, 30)
        Me.cbInitial.TabIndex = 14
        Me.cbInitial.Text = "موجودی اول دوره"
        Me.cbInitial.UseVisualStyleBackColor = True
        '
        'cbMoveTo
        '
        Me.cbMoveTo.Checked = True
        Me.cbMoveTo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbMoveTo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbMoveTo.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbMoveTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbMoveTo.Location = New System.Drawing.Point(6, 85)
        Me.cbMoveTo.Name = "cbMoveTo"
        Me.cbMoveTo.Size = New System.Drawing.Size(184, 30)
        Me.cbMoveTo.TabIndex = 12
        Me.cbMoveTo.Text = "حواله انتقال به انبار"
        Me.cbMoveTo.UseVisualStyleBackColor = True
        '
        'cbInTolidReturn
        '
        Me.cbInTolidReturn.Checked = True
        Me.cbInTolidReturn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbInTolidReturn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbInTolidReturn.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbInTolidReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbInTolidReturn.Location = New System.Drawing.Point(6, 55)
        Me.cbInTolidReturn.Name = "cbInTolidReturn"
        Me.cbInTolidReturn.Size = New System.Drawing.Size(184, 30)
        Me.cbInTolidReturn.TabIndex = 11
        Me.cbInTolidReturn.Text = "برگشت به تولید"
        Me.cbInTolidReturn.UseVisualStyleBackColor = True
        '
        'cbAmaniOurReturn
        '
        Me.cbAmaniOurReturn.Checked = True
        Me.cbAmaniOurReturn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAmaniOurReturn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbAmaniOurReturn.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbAmaniOurReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbAmaniOurReturn.Location = New System.Drawing.Point(203, 85)
        Me.cbAmaniOurReturn.Name = "cbAmaniOurReturn"
        Me.cbAmaniOurReturn.Size = New System.Drawing.Size(184, 30)
        Me.cbAmaniOurReturn.TabIndex = 7
        Me.cbAmaniOurReturn.Text = "برگشت از امانی ما نزد دیگران"
        Me.cbAmaniOurReturn.UseVisualStyleBackColor = True
        '
        'cbSellReturn
        '
        Me.cbSellReturn.Checked = True
        Me.cbSellReturn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSellReturn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSellReturn.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbSellReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbSellReturn.Location = New System.Drawing.Point(395, 115)
        Me.cbSellReturn.Name = "cbSellReturn"
        Me.cbSellReturn.Size = New System.Drawing.Size(184, 30)
        Me.cbSellReturn.TabIndex = 3
        Me.cbSellReturn.Text = "برگشت از فروش"
        Me.cbSellReturn.UseVisualStyleBackColor = True
        '
        'cbInTolid
        '
        Me.cbInTolid.Checked = True
        Me.cbInTolid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbInTolid.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbInTolid.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbInTolid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbInTolid.Location = New System.Drawing.Point(6, 25)
        Me.cbInTolid.Name = "cbInTolid"
        Me.cbInTolid.Size = New System.Drawing.Size(184, 30)
        Me.cbInTolid.TabIndex = 10
        Me.cbInTolid.Text = "دریافت از تولید"
        Me.cbInTolid.UseVisualStyleBackColor = True
        '
        'cbAmaniOur
        '
        Me.cbAmaniOur.Checked = True
        Me.cbAmaniOur.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAmaniOur.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbAmaniOur.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbAmaniOur.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbAmaniOur.Location = New System.Drawing.Point(203, 55)
        Me.cbAmaniOur.Name = "cbAmaniOur"
        Me.cbAmaniOur.Size = New System.Drawing.Size(184, 30)
        Me.cbAmaniOur.TabIndex = 6
        Me.cbAmaniOur.Text = "امانی ما نزد دیگران"
        Me.cbAmaniOur.UseVisualStyleBackColor = True
        '
        'cbSellOut
        '
        Me.cbSellOut.Checked = True
        Me.cbSellOut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSellOut.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSellOut.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbSellOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbSellOut.Location = New System.Drawing.Point(395, 85)
        Me.cbSellOut.Name = "cbSellOut"
        Me.cbSellOut.Size = New System.Drawing.Size(184, 30)
        Me.cbSellOut.TabIndex = 2
        Me.cbSellOut.Text = "حواله فروش"
        Me.cbSellOut.UseVisualStyleBackColor = True
        '
        'cbAmaniOtherReturn
        '
        Me.cbAmaniOtherReturn.Checked = True
        Me.cbAmaniOtherReturn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAmaniOtherReturn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbAmaniOtherReturn.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbAmaniOtherReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbAmaniOtherReturn.Location = New System.Drawing.Point(203, 142)
        Me.cbAmaniOtherReturn.Name = "cbAmaniOtherReturn"
        Me.cbAmaniOtherReturn.Size = New System.Drawing.Size(184, 30)
        Me.cbAmaniOtherReturn.TabIndex = 9
        Me.cbAmaniOtherReturn.Text = "برگشت از امانی دیگران نزد ما"
        Me.cbAmaniOtherReturn.UseVisualStyleBackColor = True
        '
        'cbOutReturn
        '
        Me.cbOutReturn.Checked = True
        Me.cbOutReturn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOutReturn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbOutReturn.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbOutReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbOutReturn.Location = New System.Drawing.Point(203, 25)
        Me.cbOutReturn.Name = "cbOutReturn"
        Me.cbOutReturn.Size = New System.Drawing.Size(184, 30)
        Me.cbOutReturn.TabIndex = 5
        Me.cbOutReturn.Text = "برگشت از مصرف"
        Me.cbOutReturn.UseVisualStyleBackColor = True
        '
        'cbOutput
        '
        Me.cbOutput.Checked = True
        Me.cbOutput.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOutput.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbOutput.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbOutput.Location = New System.Drawing.Point(396, 55)
        Me.cbOutput.Name = "cbOutput"
        Me.cbOutput.Size = New System.Drawing.Size(184, 30)
        Me.cbOutput.TabIndex = 1
        Me.cbOutput.Text = "حواله انبار"
        Me.cbOutput.UseVisualStyleBackColor = True
        '
        'cbAmaniOther
        '
        Me.cbAmaniOther.Checked = True
        Me.cbAmaniOther.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAmaniOther.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbAmaniOther.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbAmaniOther.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbAmaniOther.Location = New System.Drawing.Point(203, 115)
        Me.cbAmaniOther.Name = "cbAmaniOther"
        Me.cbAmaniOther.Size = New System.Drawing.Size(184, 30)
        Me.cbAmaniOther.TabIndex = 8
        Me.cbAmaniOther.Text = "امانی دیگران نزد ما"
        Me.cbAmaniOther.UseVisualStyleBackColor = True
        '
        'cbInReturn
        '
        Me.cbInReturn.Checked = True
        Me.cbInReturn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbInReturn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbInReturn.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbInReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbInReturn.Location = New System.Drawing.Point(395, 142)
        Me.cbInReturn.Name = "cbInReturn"
        Me.cbInReturn.Size = New System.Drawing.Size(184, 30)
        Me.cbInReturn.TabIndex = 4
        Me.cbInReturn.Text = "برگشت از خرید"
        Me.cbInReturn.UseVisualStyleBackColor = True
        '
        'cbInput
        '
        Me.cbInput.Checked = True
        Me.cbInput.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbInput.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbInput.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbInput.Location = New System.Drawing.Point(396, 25)
        Me.cbInput.Name = "cbInput"
        Me.cbInput.Size = New System.Drawing.Size(184, 30)
        Me.cbInput.TabIndex = 0
        Me.cbInput.Text = "رسید انبار"
        Me.cbInput.UseVisualStyleBackColor = True
        '
        'cbShowNote
        '
        Me.cbShowNote.AutoSize = True
        Me.cbShowNote.Checked = True
        Me.cbShowNote.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbShowNote.Location = New System.Drawing.Point(7, 290)
        Me.cbShowNote.Name = "cbShowNote"
        Me.cbShowNote.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.cbShowNote.Size = New System.Drawing.Size(248, 23)
        Me.cbShowNote.TabIndex = 38
        Me.cbShowNote.Text = "همه (با/بدون تیک یاددا&شت)"
        Me.cbShowNote.ThreeState = True
        Me.cbShowNote.UseVisualStyleBackColor = False
        '
        'acPerson
        '
        Me.acPerson.AccTotal = Nothing
        Me.acPerson.AccType = -1
        Me.acPerson.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.acPerson.AutohideButtons = False
        Me.acPerson.BackColor = System.Drawing.SystemColors.Control
        Me.acPerson.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acPerson.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acPerson.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.acPerson.Location = New System.Drawing.Point(6, 252)
        Me.acPerson.Name = "acPerson"
        Me.acPerson.ReadOnly = False
        Me.acPerson.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acPerson.SelectedRow = Nothing
        Me.acPerson.SelectLeaf = False
        Me.acPerson.ShowList = True
        Me.acPerson.ShowRemainder = False
        Me.acPerson.Size = New System.Drawing.Size(590, 27)
        Me.acPerson.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(594, 252)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 27)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "طرف حساب:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCountOnly
        '
        Me.cbCountOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCountOnly.AutoSize = True
        Me.cbCountOnly.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbCountOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbCountOnly.Location = New System.Drawing.Point(396, 287)
        Me.cbCountOnly.Name = "cbCountOnly"
        Me.cbCountOnly.Size = New System.Drawing.Size(250, 33)
        Me.cbCountOnly.TabIndex = 3
        Me.cbCountOnly.Text = "تعدادی (مبالغ نمایش داده نشود)"
        Me.cbCountOnly.UseVisualStyleBackColor = True
        '
        'cbIncludeSellAndBuy
        '
        Me.cbIncludeSellAndBuy.AutoSize = True
        Me.cbIncludeSellAndBuy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbIncludeSellAndBuy.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbIncludeSellAndBuy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbIncludeSellAndBuy.Location = New System.Drawing.Point(6, 139)
        Me.cbIncludeSellAndBuy.Name = "cbIncludeSellAndBuy"
        Me.cbIncludeSellAndBuy.Size = New System.Drawing.Size(433, 34)
        Me.cbIncludeSellAndBuy.TabIndex = 16
        Me.cbIncludeSellAndBuy.Text = "اطلاعات فرم‌های خرید و فروش منظور شوند (فرم F9 در سند)"
        Me.cbIncludeSellAndBuy.UseVisualStyleBackColor = True
        '
        'WarehousePanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(657, 590)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.cbCountOnly)
        Me.Controls.Add(Me.acPerson)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cbShowNote)
        Me.Controls.Add(Me.gbFormType)
        Me.Controls.Add(Me.acAccount)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.grdRegion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WarehousePanel"
        Me.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.Text = "دفتر كالا"
        Me.pnlKeys.ResumeLayout(False)
        Me.grdRegion.ResumeLayout(False)
        Me.grdRegion.PerformLayout()
        Me.pnlByDoc.ResumeLayout(False)
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByNum.ResumeLayout(False)
        CType(Me.txtNumTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDate.ResumeLayout(False)
        Me.gbFormType.ResumeLayout(False)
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
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents pnlByNum As System.Windows.Forms.Panel
    Friend WithEvents pnlByDate As System.Windows.Forms.Panel
    Friend WithEvents miShow As System.Windows.Forms.MenuItem
    Private WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents acAccount As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents cbUseUnit2 As System.Windows.Forms.CheckBox
    Friend WithEvents gbFormType As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbMoveFrom As System.Windows.Forms.CheckBox
    Friend WithEvents cbInitial As System.Windows.Forms.CheckBox
    Friend WithEvents cbMoveTo As System.Windows.Forms.CheckBox
    Friend WithEvents cbInTolidReturn As System.Windows.Forms.CheckBox
    Friend WithEvents cbAmaniOurReturn As System.Windows.Forms.CheckBox
    Friend WithEvents cbSellReturn As System.Windows.Forms.CheckBox
    Friend WithEvents cbInTolid As System.Windows.Forms.CheckBox
    Friend WithEvents cbAmaniOur As System.Windows.Forms.CheckBox
    Friend WithEvents cbSellOut As System.Windows.Forms.CheckBox
    Friend WithEvents cbAmaniOtherReturn As System.Windows.Forms.CheckBox
    Friend WithEvents cbOutReturn As System.Windows.Forms.CheckBox
    Friend WithEvents cbOutput As System.Windows.Forms.CheckBox
    Friend WithEvents cbAmaniOther As System.Windows.Forms.CheckBox
    Friend WithEvents cbInReturn As System.Windows.Forms.CheckBox
    Friend WithEvents cbInput As System.Windows.Forms.CheckBox
    Friend WithEvents rbByDoc As System.Windows.Forms.RadioButton
    Friend WithEvents pnlByDoc As System.Windows.Forms.Panel
    Friend WithEvents txtDocTo As FenletorLib.azNumericUpDown
    Friend WithEvents txtDocFrom As FenletorLib.azNumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbWarehouse As FenletorLib.AzCombobox
    Friend WithEvents cbShowNote As System.Windows.Forms.CheckBox
    Friend WithEvents acPerson As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbCountOnly As System.Windows.Forms.CheckBox
    Friend WithEvents cbIncludeSellAndBuy As System.Windows.Forms.CheckBox
End Class
