<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChequePanel
    Inherits AccTools.BaseFormRad

    'Form overrides dispose to clean up the component list.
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
        Dim PersianDate1 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim PersianDate2 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Me.pnlKeys = New Telerik.WinControls.UI.RadPanel()
        Me.btnPrint = New Telerik.WinControls.UI.RadButton()
        Me.btnShow = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.grpRegion = New Telerik.WinControls.UI.RadGroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cbPayaOut = New Telerik.WinControls.UI.RadCheckBox()
        Me.cbPayaIn = New Telerik.WinControls.UI.RadCheckBox()
        Me.cbCashOut = New Telerik.WinControls.UI.RadCheckBox()
        Me.cbCashIn = New Telerik.WinControls.UI.RadCheckBox()
        Me.cbChequeOut = New Telerik.WinControls.UI.RadCheckBox()
        Me.cbChequeIn = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rbShowReturned = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbShowUnCashed = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbShowCashed = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbShowAll = New Telerik.WinControls.UI.RadRadioButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.pnlByDate = New System.Windows.Forms.Panel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtDateTo = New AccTools.AccDateFull()
        Me.Label = New Telerik.WinControls.UI.RadLabel()
        Me.txtDateFrom = New AccTools.AccDateFull()
        Me.Label1 = New Telerik.WinControls.UI.RadLabel()
        Me.rbDateRange = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbDateAll = New Telerik.WinControls.UI.RadRadioButton()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miShow = New System.Windows.Forms.MenuItem()
        Me.miPrint = New System.Windows.Forms.MenuItem()
        Me.acAccount = New AccTools.AccAccountFull()
        Me.Label8 = New Telerik.WinControls.UI.RadLabel()
        Me.acReciver = New AccTools.AccAccountFull()
        Me.lblReciver = New Telerik.WinControls.UI.RadLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ccPanel = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.pnlProjectOption = New System.Windows.Forms.Panel()
        Me.rbProjectNaDar = New System.Windows.Forms.RadioButton()
        Me.rbProjectDar = New System.Windows.Forms.RadioButton()
        Me.rbProjectRange = New System.Windows.Forms.RadioButton()
        Me.pnlCostCenterOption = New System.Windows.Forms.Panel()
        Me.rbCostCenterNaDar = New System.Windows.Forms.RadioButton()
        Me.rbCostCenterDar = New System.Windows.Forms.RadioButton()
        Me.rbCostCenterRange = New System.Windows.Forms.RadioButton()
        Me.pnlProjectTo = New System.Windows.Forms.Panel()
        Me.acProjectTo = New AccTools.AccAccountFull()
        Me.lblProjectTo = New System.Windows.Forms.Label()
        Me.pnlProjectFrom = New System.Windows.Forms.Panel()
        Me.acProjectFrom = New AccTools.AccAccountFull()
        Me.lblProjectFrom = New System.Windows.Forms.Label()
        Me.pnlCostCenterTo = New System.Windows.Forms.Panel()
        Me.acCostCenterTo = New AccTools.AccAccountFull()
        Me.lblCostCenterTo = New System.Windows.Forms.Label()
        Me.pnlCostCenterFrom = New System.Windows.Forms.Panel()
        Me.acCostCenterFrom = New AccTools.AccAccountFull()
        Me.lblCostCenterFrom = New System.Windows.Forms.Label()
        CType(Me.pnlKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKeys.SuspendLayout()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnShow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRegion.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.cbPayaOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPayaIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbCashOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbCashIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbChequeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbChequeIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.rbShowReturned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbShowUnCashed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbShowCashed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbShowAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDate.SuspendLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbDateRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbDateAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReciver, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.ccPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ccPanel.PanelContainer.SuspendLayout()
        Me.pnlProjectOption.SuspendLayout()
        Me.pnlCostCenterOption.SuspendLayout()
        Me.pnlProjectTo.SuspendLayout()
        Me.pnlProjectFrom.SuspendLayout()
        Me.pnlCostCenterTo.SuspendLayout()
        Me.pnlCostCenterFrom.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlKeys.Controls.Add(Me.btnPrint)
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(4, 693)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(30, 5, 30, 5)
        Me.pnlKeys.Size = New System.Drawing.Size(784, 45)
        Me.pnlKeys.TabIndex = 9
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Location = New System.Drawing.Point(547, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(103, 35)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "F11 - چ&اپ"
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.SystemColors.Control
        Me.btnShow.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShow.Location = New System.Drawing.Point(650, 5)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(104, 35)
        Me.btnShow.TabIndex = 0
        Me.btnShow.Text = "F10 - ن&مایش"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(30, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 35)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "ا&نصراف"
        '
        'grpRegion
        '
        Me.grpRegion.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpRegion.Controls.Add(Me.Panel4)
        Me.grpRegion.Controls.Add(Me.Panel3)
        Me.grpRegion.Controls.Add(Me.pnlByDate)
        Me.grpRegion.Controls.Add(Me.rbDateRange)
        Me.grpRegion.Controls.Add(Me.rbDateAll)
        Me.grpRegion.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpRegion.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpRegion.ForeColor = System.Drawing.Color.SteelBlue
        Me.grpRegion.HeaderText = ""
        Me.grpRegion.Location = New System.Drawing.Point(4, 4)
        Me.grpRegion.Name = "grpRegion"
        Me.grpRegion.Padding = New System.Windows.Forms.Padding(2, 5, 5, 3)
        Me.grpRegion.Size = New System.Drawing.Size(784, 200)
        Me.grpRegion.TabIndex = 0
        Me.grpRegion.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cbPayaOut)
        Me.Panel4.Controls.Add(Me.cbPayaIn)
        Me.Panel4.Controls.Add(Me.cbCashOut)
        Me.Panel4.Controls.Add(Me.cbCashIn)
        Me.Panel4.Controls.Add(Me.cbChequeOut)
        Me.Panel4.Controls.Add(Me.cbChequeIn)
        Me.Panel4.Controls.Add(Me.RadLabel3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(2, 153)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Panel4.Size = New System.Drawing.Size(777, 39)
        Me.Panel4.TabIndex = 3
        '
        'cbPayaOut
        '
        Me.cbPayaOut.AutoSize = False
        Me.cbPayaOut.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPayaOut.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbPayaOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbPayaOut.Location = New System.Drawing.Point(17, 3)
        Me.cbPayaOut.Name = "cbPayaOut"
        Me.cbPayaOut.Size = New System.Drawing.Size(120, 33)
        Me.cbPayaOut.TabIndex = 13
        Me.cbPayaOut.Text = "پرداخت اینترنتی"
        '
        'cbPayaIn
        '
        Me.cbPayaIn.AutoSize = False
        Me.cbPayaIn.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPayaIn.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbPayaIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbPayaIn.Location = New System.Drawing.Point(137, 3)
        Me.cbPayaIn.Name = "cbPayaIn"
        Me.cbPayaIn.Size = New System.Drawing.Size(120, 33)
        Me.cbPayaIn.TabIndex = 12
        Me.cbPayaIn.Text = "دریافت اینترنتی"
        '
        'cbCashOut
        '
        Me.cbCashOut.AutoSize = False
        Me.cbCashOut.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbCashOut.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbCashOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbCashOut.Location = New System.Drawing.Point(257, 3)
        Me.cbCashOut.Name = "cbCashOut"
        Me.cbCashOut.Size = New System.Drawing.Size(110, 33)
        Me.cbCashOut.TabIndex = 10
        Me.cbCashOut.Text = "پرداخت نقدی"
        '
        'cbCashIn
        '
        Me.cbCashIn.AutoSize = False
        Me.cbCashIn.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbCashIn.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbCashIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbCashIn.Location = New System.Drawing.Point(367, 3)
        Me.cbCashIn.Name = "cbCashIn"
        Me.cbCashIn.Size = New System.Drawing.Size(110, 33)
        Me.cbCashIn.TabIndex = 9
        Me.cbCashIn.Text = "دریافت نقدی"
        '
        'cbChequeOut
        '
        Me.cbChequeOut.AutoSize = False
        Me.cbChequeOut.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbChequeOut.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbChequeOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbChequeOut.Location = New System.Drawing.Point(477, 3)
        Me.cbChequeOut.Name = "cbChequeOut"
        Me.cbChequeOut.Size = New System.Drawing.Size(110, 33)
        Me.cbChequeOut.TabIndex = 8
        Me.cbChequeOut.Text = "اسناد پرداختنی"
        '
        'cbChequeIn
        '
        Me.cbChequeIn.AutoSize = False
        Me.cbChequeIn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbChequeIn.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbChequeIn.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbChequeIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbChequeIn.Location = New System.Drawing.Point(587, 3)
        Me.cbChequeIn.Name = "cbChequeIn"
        Me.cbChequeIn.Size = New System.Drawing.Size(110, 33)
        Me.cbChequeIn.TabIndex = 7
        Me.cbChequeIn.Text = "اسناد دریافتنی"
        Me.cbChequeIn.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadLabel3.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel3.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadLabel3.Location = New System.Drawing.Point(697, 3)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.RadLabel3.Size = New System.Drawing.Size(80, 33)
        Me.RadLabel3.TabIndex = 11
        Me.RadLabel3.Text = "نـــوع:"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbShowReturned)
        Me.Panel3.Controls.Add(Me.rbShowUnCashed)
        Me.Panel3.Controls.Add(Me.rbShowCashed)
        Me.Panel3.Controls.Add(Me.rbShowAll)
        Me.Panel3.Controls.Add(Me.RadLabel1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(2, 114)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Panel3.Size = New System.Drawing.Size(777, 39)
        Me.Panel3.TabIndex = 2
        '
        'rbShowReturned
        '
        Me.rbShowReturned.AutoSize = False
        Me.rbShowReturned.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbShowReturned.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rbShowReturned.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbShowReturned.Location = New System.Drawing.Point(229, 3)
        Me.rbShowReturned.Name = "rbShowReturned"
        Me.rbShowReturned.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rbShowReturned.Size = New System.Drawing.Size(117, 33)
        Me.rbShowReturned.TabIndex = 3
        Me.rbShowReturned.Text = "عودت/برگشتی"
        '
        'rbShowUnCashed
        '
        Me.rbShowUnCashed.AutoSize = False
        Me.rbShowUnCashed.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbShowUnCashed.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rbShowUnCashed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbShowUnCashed.Location = New System.Drawing.Point(346, 3)
        Me.rbShowUnCashed.Name = "rbShowUnCashed"
        Me.rbShowUnCashed.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rbShowUnCashed.Size = New System.Drawing.Size(117, 33)
        Me.rbShowUnCashed.TabIndex = 0
        Me.rbShowUnCashed.Text = "وصول نشده‌ها"
        '
        'rbShowCashed
        '
        Me.rbShowCashed.AutoSize = False
        Me.rbShowCashed.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbShowCashed.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rbShowCashed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbShowCashed.Location = New System.Drawing.Point(463, 3)
        Me.rbShowCashed.Name = "rbShowCashed"
        Me.rbShowCashed.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rbShowCashed.Size = New System.Drawing.Size(117, 33)
        Me.rbShowCashed.TabIndex = 1
        Me.rbShowCashed.Text = "وصول شده‌ها"
        '
        'rbShowAll
        '
        Me.rbShowAll.AutoSize = False
        Me.rbShowAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbShowAll.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbShowAll.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rbShowAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbShowAll.Location = New System.Drawing.Point(580, 3)
        Me.rbShowAll.Name = "rbShowAll"
        Me.rbShowAll.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.rbShowAll.Size = New System.Drawing.Size(117, 33)
        Me.rbShowAll.TabIndex = 1
        Me.rbShowAll.Text = "هـمـه"
        Me.rbShowAll.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadLabel1.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel1.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadLabel1.Location = New System.Drawing.Point(697, 3)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.RadLabel1.Size = New System.Drawing.Size(80, 33)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "وضعیت:"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlByDate
        '
        Me.pnlByDate.Controls.Add(Me.RadLabel2)
        Me.pnlByDate.Controls.Add(Me.txtDateTo)
        Me.pnlByDate.Controls.Add(Me.Label)
        Me.pnlByDate.Controls.Add(Me.txtDateFrom)
        Me.pnlByDate.Controls.Add(Me.Label1)
        Me.pnlByDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlByDate.Location = New System.Drawing.Point(2, 75)
        Me.pnlByDate.Name = "pnlByDate"
        Me.pnlByDate.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.pnlByDate.Size = New System.Drawing.Size(777, 39)
        Me.pnlByDate.TabIndex = 1
        '
        'RadLabel2
        '
        Me.RadLabel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadLabel2.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel2.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadLabel2.Location = New System.Drawing.Point(232, 3)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.RadLabel2.Size = New System.Drawing.Size(31, 33)
        Me.RadLabel2.TabIndex = 5
        Me.RadLabel2.Text = " "
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        PersianDate1.GeorgianStr = "2006/02/17"
        PersianDate1.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        PersianDate1.Ticks = 632757312000000000L
        Me.txtDateTo.DateValue = PersianDate1
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateTo.GeorgianStr = "2006/02/17"
        Me.txtDateTo.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(263, 3)
        Me.txtDateTo.Mask = "00/00/00"
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(180, 33)
        Me.txtDateTo.TabIndex = 3
        '
        'Label
        '
        Me.Label.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label.Location = New System.Drawing.Point(443, 3)
        Me.Label.Name = "Label"
        Me.Label.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.Label.Size = New System.Drawing.Size(74, 33)
        Me.Label.TabIndex = 0
        Me.Label.Text = "تا تاریخ:"
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        PersianDate2.GeorgianStr = "2006/02/17"
        PersianDate2.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        PersianDate2.Ticks = 632757312000000000L
        Me.txtDateFrom.DateValue = PersianDate2
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateFrom.GeorgianStr = "2006/02/17"
        Me.txtDateFrom.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(517, 3)
        Me.txtDateFrom.Mask = "00/00/00"
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(180, 33)
        Me.txtDateFrom.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(697, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.Label1.Size = New System.Drawing.Size(80, 33)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "از تاریخ: "
        Me.Label1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbDateRange
        '
        Me.rbDateRange.AutoSize = False
        Me.rbDateRange.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbDateRange.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rbDateRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDateRange.Location = New System.Drawing.Point(2, 40)
        Me.rbDateRange.Name = "rbDateRange"
        Me.rbDateRange.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.rbDateRange.Size = New System.Drawing.Size(777, 35)
        Me.rbDateRange.TabIndex = 13
        Me.rbDateRange.TabStop = False
        Me.rbDateRange.Text = "در محدوده تاریخ"
        '
        'rbDateAll
        '
        Me.rbDateAll.AutoSize = False
        Me.rbDateAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbDateAll.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbDateAll.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rbDateAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDateAll.Location = New System.Drawing.Point(2, 5)
        Me.rbDateAll.Name = "rbDateAll"
        Me.rbDateAll.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.rbDateAll.Size = New System.Drawing.Size(777, 35)
        Me.rbDateAll.TabIndex = 12
        Me.rbDateAll.TabStop = False
        Me.rbDateAll.Text = "هـمـه اطلاعات سال"
        Me.rbDateAll.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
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
        Me.acAccount.AccType = -1
        Me.acAccount.AutohideButtons = False
        Me.acAccount.BackColor = System.Drawing.SystemColors.Control
        Me.acAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acAccount.CodeType = AccTools.AccTypes.CodeTypes.AccCode
        Me.acAccount.CommType = AccTools.AccTypes.CommitteeType1.None
        Me.acAccount.ControlIDs = Nothing
        Me.acAccount.Detail1IDs = Nothing
        Me.acAccount.Detail2IDs = Nothing
        Me.acAccount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acAccount.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.acAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.acAccount.Location = New System.Drawing.Point(3, 3)
        Me.acAccount.Name = "acAccount"
        Me.acAccount.ReadOnly = False
        Me.acAccount.Remaider = New Decimal(New Integer() {1345, 0, 0, 0})
        Me.acAccount.RemaiderLabel = "مانده:"
        Me.acAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acAccount.SelectedRow = Nothing
        Me.acAccount.SelectionLevel = 0
        Me.acAccount.SelectLeaf = False
        Me.acAccount.SellectType = AccTools.AccTypes.AccSellectType.Account
        Me.acAccount.ShowList = True
        Me.acAccount.ShowRemainder = False
        Me.acAccount.ShowSellectType = True
        Me.acAccount.Size = New System.Drawing.Size(638, 33)
        Me.acAccount.TabIndex = 5
        Me.acAccount.TotalIDs = Nothing
        '
        'Label8
        '
        Me.Label8.AutoSize = False
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Location = New System.Drawing.Point(641, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(140, 33)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "واریز از/به حساب:"
        Me.Label8.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'acReciver
        '
        Me.acReciver.AccTotal = Nothing
        Me.acReciver.AccType = -1
        Me.acReciver.AutohideButtons = False
        Me.acReciver.BackColor = System.Drawing.SystemColors.Control
        Me.acReciver.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acReciver.CodeType = AccTools.AccTypes.CodeTypes.AccCode
        Me.acReciver.CommType = AccTools.AccTypes.CommitteeType1.None
        Me.acReciver.ControlIDs = Nothing
        Me.acReciver.Detail1IDs = Nothing
        Me.acReciver.Detail2IDs = Nothing
        Me.acReciver.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acReciver.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.acReciver.ForeColor = System.Drawing.SystemColors.ControlText
        Me.acReciver.Location = New System.Drawing.Point(3, 3)
        Me.acReciver.Name = "acReciver"
        Me.acReciver.ReadOnly = False
        Me.acReciver.Remaider = New Decimal(New Integer() {1345, 0, 0, 0})
        Me.acReciver.RemaiderLabel = "مانده:"
        Me.acReciver.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acReciver.SelectedRow = Nothing
        Me.acReciver.SelectionLevel = 0
        Me.acReciver.SelectLeaf = False
        Me.acReciver.SellectType = AccTools.AccTypes.AccSellectType.Account
        Me.acReciver.ShowList = True
        Me.acReciver.ShowRemainder = False
        Me.acReciver.ShowSellectType = True
        Me.acReciver.Size = New System.Drawing.Size(638, 33)
        Me.acReciver.TabIndex = 3
        Me.acReciver.TotalIDs = Nothing
        '
        'lblReciver
        '
        Me.lblReciver.AutoSize = False
        Me.lblReciver.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblReciver.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblReciver.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblReciver.Location = New System.Drawing.Point(641, 3)
        Me.lblReciver.Name = "lblReciver"
        Me.lblReciver.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblReciver.Size = New System.Drawing.Size(140, 33)
        Me.lblReciver.TabIndex = 0
        Me.lblReciver.Text = "دریافت/پرداخت کننده:"
        Me.lblReciver.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.acAccount)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(4, 204)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(784, 39)
        Me.Panel1.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.acReciver)
        Me.Panel2.Controls.Add(Me.lblReciver)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(4, 243)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(784, 39)
        Me.Panel2.TabIndex = 11
        '
        'ccPanel
        '
        Me.ccPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ccPanel.HeaderText = "مرکز هزینه/پروژه"
        Me.ccPanel.Location = New System.Drawing.Point(4, 282)
        Me.ccPanel.Name = "ccPanel"
        '
        'ccPanel.PanelContainer
        '
        Me.ccPanel.PanelContainer.Controls.Add(Me.pnlProjectOption)
        Me.ccPanel.PanelContainer.Controls.Add(Me.pnlCostCenterOption)
        Me.ccPanel.PanelContainer.Controls.Add(Me.pnlProjectTo)
        Me.ccPanel.PanelContainer.Controls.Add(Me.pnlProjectFrom)
        Me.ccPanel.PanelContainer.Controls.Add(Me.pnlCostCenterTo)
        Me.ccPanel.PanelContainer.Controls.Add(Me.pnlCostCenterFrom)
        Me.ccPanel.PanelContainer.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ccPanel.PanelContainer.Size = New System.Drawing.Size(782, 375)
        Me.ccPanel.Size = New System.Drawing.Size(784, 411)
        Me.ccPanel.TabIndex = 12
        '
        'pnlProjectOption
        '
        Me.pnlProjectOption.Controls.Add(Me.rbProjectNaDar)
        Me.pnlProjectOption.Controls.Add(Me.rbProjectDar)
        Me.pnlProjectOption.Controls.Add(Me.rbProjectRange)
        Me.pnlProjectOption.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlProjectOption.Location = New System.Drawing.Point(0, 252)
        Me.pnlProjectOption.Name = "pnlProjectOption"
        Me.pnlProjectOption.Padding = New System.Windows.Forms.Padding(0, 2, 10, 0)
        Me.pnlProjectOption.Size = New System.Drawing.Size(782, 120)
        Me.pnlProjectOption.TabIndex = 11
        '
        'rbProjectNaDar
        '
        Me.rbProjectNaDar.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbProjectNaDar.Location = New System.Drawing.Point(0, 72)
        Me.rbProjectNaDar.Name = "rbProjectNaDar"
        Me.rbProjectNaDar.Size = New System.Drawing.Size(772, 35)
        Me.rbProjectNaDar.TabIndex = 2
        Me.rbProjectNaDar.Text = "بدون پروژه"
        Me.rbProjectNaDar.UseVisualStyleBackColor = True
        '
        'rbProjectDar
        '
        Me.rbProjectDar.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbProjectDar.Location = New System.Drawing.Point(0, 37)
        Me.rbProjectDar.Name = "rbProjectDar"
        Me.rbProjectDar.Size = New System.Drawing.Size(772, 35)
        Me.rbProjectDar.TabIndex = 1
        Me.rbProjectDar.Text = "دارای مرکز پروژه"
        Me.rbProjectDar.UseVisualStyleBackColor = True
        '
        'rbProjectRange
        '
        Me.rbProjectRange.Checked = True
        Me.rbProjectRange.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbProjectRange.Location = New System.Drawing.Point(0, 2)
        Me.rbProjectRange.Name = "rbProjectRange"
        Me.rbProjectRange.Size = New System.Drawing.Size(772, 35)
        Me.rbProjectRange.TabIndex = 0
        Me.rbProjectRange.TabStop = True
        Me.rbProjectRange.Text = "محدوده پروژه مشخص شده"
        Me.rbProjectRange.UseVisualStyleBackColor = True
        '
        'pnlCostCenterOption
        '
        Me.pnlCostCenterOption.Controls.Add(Me.rbCostCenterNaDar)
        Me.pnlCostCenterOption.Controls.Add(Me.rbCostCenterDar)
        Me.pnlCostCenterOption.Controls.Add(Me.rbCostCenterRange)
        Me.pnlCostCenterOption.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCostCenterOption.Location = New System.Drawing.Point(0, 132)
        Me.pnlCostCenterOption.Name = "pnlCostCenterOption"
        Me.pnlCostCenterOption.Padding = New System.Windows.Forms.Padding(0, 2, 10, 0)
        Me.pnlCostCenterOption.Size = New System.Drawing.Size(782, 120)
        Me.pnlCostCenterOption.TabIndex = 10
        '
        'rbCostCenterNaDar
        '
        Me.rbCostCenterNaDar.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbCostCenterNaDar.Location = New System.Drawing.Point(0, 72)
        Me.rbCostCenterNaDar.Name = "rbCostCenterNaDar"
        Me.rbCostCenterNaDar.Size = New System.Drawing.Size(772, 35)
        Me.rbCostCenterNaDar.TabIndex = 2
        Me.rbCostCenterNaDar.Text = "بدون مرکز هزینه"
        Me.rbCostCenterNaDar.UseVisualStyleBackColor = True
        '
        'rbCostCenterDar
        '
        Me.rbCostCenterDar.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbCostCenterDar.Location = New System.Drawing.Point(0, 37)
        Me.rbCostCenterDar.Name = "rbCostCenterDar"
        Me.rbCostCenterDar.Size = New System.Drawing.Size(772, 35)
        Me.rbCostCenterDar.TabIndex = 1
        Me.rbCostCenterDar.Text = "دارای مرکز هزینه"
        Me.rbCostCenterDar.UseVisualStyleBackColor = True
        '
        'rbCostCenterRange
        '
        Me.rbCostCenterRange.Checked = True
        Me.rbCostCenterRange.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbCostCenterRange.Location = New System.Drawing.Point(0, 2)
        Me.rbCostCenterRange.Name = "rbCostCenterRange"
        Me.rbCostCenterRange.Size = New System.Drawing.Size(772, 35)
        Me.rbCostCenterRange.TabIndex = 0
        Me.rbCostCenterRange.TabStop = True
        Me.rbCostCenterRange.Text = "محدوده مرکز هزینه مشخص شده"
        Me.rbCostCenterRange.UseVisualStyleBackColor = True
        '
        'pnlProjectTo
        '
        Me.pnlProjectTo.Controls.Add(Me.acProjectTo)
        Me.pnlProjectTo.Controls.Add(Me.lblProjectTo)
        Me.pnlProjectTo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlProjectTo.Location = New System.Drawing.Point(0, 99)
        Me.pnlProjectTo.Name = "pnlProjectTo"
        Me.pnlProjectTo.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlProjectTo.Size = New System.Drawing.Size(782, 33)
        Me.pnlProjectTo.TabIndex = 9
        '
        'acProjectTo
        '
        Me.acProjectTo.AccTotal = Nothing
        Me.acProjectTo.AccType = 22
        Me.acProjectTo.AutohideButtons = False
        Me.acProjectTo.BackColor = System.Drawing.Color.Transparent
        Me.acProjectTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acProjectTo.CodeType = AccTools.AccTypes.CodeTypes.AccCode
        Me.acProjectTo.CommType = AccTools.AccTypes.CommitteeType1.None
        Me.acProjectTo.ControlIDs = Nothing
        Me.acProjectTo.Detail1IDs = Nothing
        Me.acProjectTo.Detail2IDs = Nothing
        Me.acProjectTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acProjectTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acProjectTo.ForeColor = System.Drawing.Color.Black
        Me.acProjectTo.Location = New System.Drawing.Point(2, 2)
        Me.acProjectTo.Name = "acProjectTo"
        Me.acProjectTo.ReadOnly = False
        Me.acProjectTo.Remaider = New Decimal(New Integer() {1345, 0, 0, 0})
        Me.acProjectTo.RemaiderLabel = "مانده:"
        Me.acProjectTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acProjectTo.SelectedRow = Nothing
        Me.acProjectTo.SelectionLevel = 13
        Me.acProjectTo.SelectLeaf = False
        Me.acProjectTo.SellectType = AccTools.AccTypes.AccSellectType.Account
        Me.acProjectTo.ShowList = True
        Me.acProjectTo.ShowRemainder = False
        Me.acProjectTo.ShowSellectType = False
        Me.acProjectTo.Size = New System.Drawing.Size(722, 29)
        Me.acProjectTo.TabIndex = 1
        Me.acProjectTo.TotalIDs = Nothing
        '
        'lblProjectTo
        '
        Me.lblProjectTo.AutoSize = True
        Me.lblProjectTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblProjectTo.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblProjectTo.Location = New System.Drawing.Point(724, 2)
        Me.lblProjectTo.Name = "lblProjectTo"
        Me.lblProjectTo.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblProjectTo.Size = New System.Drawing.Size(56, 29)
        Me.lblProjectTo.TabIndex = 0
        Me.lblProjectTo.Text = "پروژه تا:"
        Me.lblProjectTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlProjectFrom
        '
        Me.pnlProjectFrom.Controls.Add(Me.acProjectFrom)
        Me.pnlProjectFrom.Controls.Add(Me.lblProjectFrom)
        Me.pnlProjectFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlProjectFrom.Location = New System.Drawing.Point(0, 66)
        Me.pnlProjectFrom.Name = "pnlProjectFrom"
        Me.pnlProjectFrom.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlProjectFrom.Size = New System.Drawing.Size(782, 33)
        Me.pnlProjectFrom.TabIndex = 8
        '
        'acProjectFrom
        '
        Me.acProjectFrom.AccTotal = Nothing
        Me.acProjectFrom.AccType = 22
        Me.acProjectFrom.AutohideButtons = False
        Me.acProjectFrom.BackColor = System.Drawing.Color.Transparent
        Me.acProjectFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acProjectFrom.CodeType = AccTools.AccTypes.CodeTypes.AccCode
        Me.acProjectFrom.CommType = AccTools.AccTypes.CommitteeType1.None
        Me.acProjectFrom.ControlIDs = Nothing
        Me.acProjectFrom.Detail1IDs = Nothing
        Me.acProjectFrom.Detail2IDs = Nothing
        Me.acProjectFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acProjectFrom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acProjectFrom.ForeColor = System.Drawing.Color.Black
        Me.acProjectFrom.Location = New System.Drawing.Point(2, 2)
        Me.acProjectFrom.Name = "acProjectFrom"
        Me.acProjectFrom.ReadOnly = False
        Me.acProjectFrom.Remaider = New Decimal(New Integer() {1345, 0, 0, 0})
        Me.acProjectFrom.RemaiderLabel = "مانده:"
        Me.acProjectFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acProjectFrom.SelectedRow = Nothing
        Me.acProjectFrom.SelectionLevel = 13
        Me.acProjectFrom.SelectLeaf = False
        Me.acProjectFrom.SellectType = AccTools.AccTypes.AccSellectType.Account
        Me.acProjectFrom.ShowList = True
        Me.acProjectFrom.ShowRemainder = False
        Me.acProjectFrom.ShowSellectType = False
        Me.acProjectFrom.Size = New System.Drawing.Size(722, 29)
        Me.acProjectFrom.TabIndex = 1
        Me.acProjectFrom.TotalIDs = Nothing
        '
        'lblProjectFrom
        '
        Me.lblProjectFrom.AutoSize = True
        Me.lblProjectFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblProjectFrom.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblProjectFrom.Location = New System.Drawing.Point(724, 2)
        Me.lblProjectFrom.Name = "lblProjectFrom"
        Me.lblProjectFrom.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblProjectFrom.Size = New System.Drawing.Size(56, 29)
        Me.lblProjectFrom.TabIndex = 0
        Me.lblProjectFrom.Text = "پروژه از:"
        Me.lblProjectFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlCostCenterTo
        '
        Me.pnlCostCenterTo.Controls.Add(Me.acCostCenterTo)
        Me.pnlCostCenterTo.Controls.Add(Me.lblCostCenterTo)
        Me.pnlCostCenterTo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCostCenterTo.Location = New System.Drawing.Point(0, 33)
        Me.pnlCostCenterTo.Name = "pnlCostCenterTo"
        Me.pnlCostCenterTo.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlCostCenterTo.Size = New System.Drawing.Size(782, 33)
        Me.pnlCostCenterTo.TabIndex = 7
        '
        'acCostCenterTo
        '
        Me.acCostCenterTo.AccTotal = Nothing
        Me.acCostCenterTo.AccType = 21
        Me.acCostCenterTo.AutohideButtons = False
        Me.acCostCenterTo.BackColor = System.Drawing.Color.Transparent
        Me.acCostCenterTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acCostCenterTo.CodeType = AccTools.AccTypes.CodeTypes.AccCode
        Me.acCostCenterTo.CommType = AccTools.AccTypes.CommitteeType1.None
        Me.acCostCenterTo.ControlIDs = Nothing
        Me.acCostCenterTo.Detail1IDs = Nothing
        Me.acCostCenterTo.Detail2IDs = Nothing
        Me.acCostCenterTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acCostCenterTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acCostCenterTo.ForeColor = System.Drawing.Color.Black
        Me.acCostCenterTo.Location = New System.Drawing.Point(2, 2)
        Me.acCostCenterTo.Name = "acCostCenterTo"
        Me.acCostCenterTo.ReadOnly = False
        Me.acCostCenterTo.Remaider = New Decimal(New Integer() {1345, 0, 0, 0})
        Me.acCostCenterTo.RemaiderLabel = "مانده:"
        Me.acCostCenterTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acCostCenterTo.SelectedRow = Nothing
        Me.acCostCenterTo.SelectionLevel = 13
        Me.acCostCenterTo.SelectLeaf = False
        Me.acCostCenterTo.SellectType = AccTools.AccTypes.AccSellectType.Account
        Me.acCostCenterTo.ShowList = True
        Me.acCostCenterTo.ShowRemainder = False
        Me.acCostCenterTo.ShowSellectType = False
        Me.acCostCenterTo.Size = New System.Drawing.Size(690, 29)
        Me.acCostCenterTo.TabIndex = 1
        Me.acCostCenterTo.TotalIDs = Nothing
        '
        'lblCostCenterTo
        '
        Me.lblCostCenterTo.AutoSize = True
        Me.lblCostCenterTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCostCenterTo.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCostCenterTo.Location = New System.Drawing.Point(692, 2)
        Me.lblCostCenterTo.Name = "lblCostCenterTo"
        Me.lblCostCenterTo.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblCostCenterTo.Size = New System.Drawing.Size(88, 29)
        Me.lblCostCenterTo.TabIndex = 0
        Me.lblCostCenterTo.Text = "مرکز هزینه تا:"
        Me.lblCostCenterTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlCostCenterFrom
        '
        Me.pnlCostCenterFrom.Controls.Add(Me.acCostCenterFrom)
        Me.pnlCostCenterFrom.Controls.Add(Me.lblCostCenterFrom)
        Me.pnlCostCenterFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCostCenterFrom.Location = New System.Drawing.Point(0, 0)
        Me.pnlCostCenterFrom.Name = "pnlCostCenterFrom"
        Me.pnlCostCenterFrom.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlCostCenterFrom.Size = New System.Drawing.Size(782, 33)
        Me.pnlCostCenterFrom.TabIndex = 6
        '
        'acCostCenterFrom
        '
        Me.acCostCenterFrom.AccTotal = Nothing
        Me.acCostCenterFrom.AccType = 21
        Me.acCostCenterFrom.AutohideButtons = False
        Me.acCostCenterFrom.BackColor = System.Drawing.Color.Transparent
        Me.acCostCenterFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acCostCenterFrom.CodeType = AccTools.AccTypes.CodeTypes.AccCode
        Me.acCostCenterFrom.CommType = AccTools.AccTypes.CommitteeType1.None
        Me.acCostCenterFrom.ControlIDs = Nothing
        Me.acCostCenterFrom.Detail1IDs = Nothing
        Me.acCostCenterFrom.Detail2IDs = Nothing
        Me.acCostCenterFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acCostCenterFrom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acCostCenterFrom.ForeColor = System.Drawing.Color.Black
        Me.acCostCenterFrom.Location = New System.Drawing.Point(2, 2)
        Me.acCostCenterFrom.Name = "acCostCenterFrom"
        Me.acCostCenterFrom.ReadOnly = False
        Me.acCostCenterFrom.Remaider = New Decimal(New Integer() {1345, 0, 0, 0})
        Me.acCostCenterFrom.RemaiderLabel = "مانده:"
        Me.acCostCenterFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acCostCenterFrom.SelectedRow = Nothing
        Me.acCostCenterFrom.SelectionLevel = 13
        Me.acCostCenterFrom.SelectLeaf = False
        Me.acCostCenterFrom.SellectType = AccTools.AccTypes.AccSellectType.Account
        Me.acCostCenterFrom.ShowList = True
        Me.acCostCenterFrom.ShowRemainder = False
        Me.acCostCenterFrom.ShowSellectType = False
        Me.acCostCenterFrom.Size = New System.Drawing.Size(690, 29)
        Me.acCostCenterFrom.TabIndex = 1
        Me.acCostCenterFrom.TotalIDs = Nothing
        '
        'lblCostCenterFrom
        '
        Me.lblCostCenterFrom.AutoSize = True
        Me.lblCostCenterFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCostCenterFrom.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCostCenterFrom.Location = New System.Drawing.Point(692, 2)
        Me.lblCostCenterFrom.Name = "lblCostCenterFrom"
        Me.lblCostCenterFrom.Padding = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.lblCostCenterFrom.Size = New System.Drawing.Size(88, 31)
        Me.lblCostCenterFrom.TabIndex = 0
        Me.lblCostCenterFrom.Text = "مرکز هزینه از:"
        Me.lblCostCenterFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChequePanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(792, 742)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.ccPanel)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.grpRegion)
        Me.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 780)
        Me.MinimizeBox = False
        Me.Name = "ChequePanel"
        Me.Padding = New System.Windows.Forms.Padding(4)
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.RootElement.MaxSize = New System.Drawing.Size(800, 780)
        Me.Text = "تهیه گزارش خزانه‌داری"
        CType(Me.pnlKeys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKeys.ResumeLayout(False)
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnShow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpRegion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRegion.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.cbPayaOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPayaIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbCashOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbCashIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbChequeOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbChequeIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.rbShowReturned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbShowUnCashed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbShowCashed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbShowAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDate.ResumeLayout(False)
        Me.pnlByDate.PerformLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbDateRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbDateAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReciver, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ccPanel.PanelContainer.ResumeLayout(False)
        CType(Me.ccPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProjectOption.ResumeLayout(False)
        Me.pnlCostCenterOption.ResumeLayout(False)
        Me.pnlProjectTo.ResumeLayout(False)
        Me.pnlProjectTo.PerformLayout()
        Me.pnlProjectFrom.ResumeLayout(False)
        Me.pnlProjectFrom.PerformLayout()
        Me.pnlCostCenterTo.ResumeLayout(False)
        Me.pnlCostCenterTo.PerformLayout()
        Me.pnlCostCenterFrom.ResumeLayout(False)
        Me.pnlCostCenterFrom.PerformLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlKeys As Telerik.WinControls.UI.RadPanel
    Public WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents Label1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Label As Telerik.WinControls.UI.RadLabel
    Friend WithEvents grpRegion As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents txtDateTo As AccTools.AccDateFull
    Public WithEvents txtDateFrom As AccTools.AccDateFull
    Public WithEvents btnPrint As Telerik.WinControls.UI.RadButton
    Public WithEvents btnShow As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlByDate As Windows.Forms.Panel
    Friend WithEvents miShow As MenuItem
    Friend WithEvents miPrint As MenuItem
    Private WithEvents cmMain As ContextMenu
    Public WithEvents acAccount As AccTools.AccAccountFull
    Friend WithEvents Label8 As Telerik.WinControls.UI.RadLabel
    Public WithEvents rbShowUnCashed As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents rbShowCashed As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents rbShowReturned As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents acReciver As AccTools.AccAccountFull
    Friend WithEvents lblReciver As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents Panel3 As Windows.Forms.Panel
    Friend WithEvents Panel4 As Windows.Forms.Panel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Public WithEvents cbCashOut As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents cbCashIn As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents cbChequeOut As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents cbChequeIn As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Public WithEvents rbDateAll As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents rbDateRange As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents cbPayaOut As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents cbPayaIn As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ccPanel As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents pnlProjectOption As Windows.Forms.Panel
    Public WithEvents rbProjectNaDar As Windows.Forms.RadioButton
    Public WithEvents rbProjectDar As Windows.Forms.RadioButton
    Public WithEvents rbProjectRange As Windows.Forms.RadioButton
    Friend WithEvents pnlCostCenterOption As Windows.Forms.Panel
    Public WithEvents rbCostCenterNaDar As Windows.Forms.RadioButton
    Public WithEvents rbCostCenterDar As Windows.Forms.RadioButton
    Public WithEvents rbCostCenterRange As Windows.Forms.RadioButton
    Friend WithEvents pnlProjectTo As Windows.Forms.Panel
    Public WithEvents acProjectTo As AccTools.AccAccountFull
    Friend WithEvents lblProjectTo As Windows.Forms.Label
    Friend WithEvents pnlProjectFrom As Windows.Forms.Panel
    Public WithEvents acProjectFrom As AccTools.AccAccountFull
    Friend WithEvents lblProjectFrom As Windows.Forms.Label
    Friend WithEvents pnlCostCenterTo As Windows.Forms.Panel
    Public WithEvents acCostCenterTo As AccTools.AccAccountFull
    Friend WithEvents lblCostCenterTo As Windows.Forms.Label
    Friend WithEvents pnlCostCenterFrom As Windows.Forms.Panel
    Public WithEvents acCostCenterFrom As AccTools.AccAccountFull
    Friend WithEvents lblCostCenterFrom As Windows.Forms.Label
    Public WithEvents rbShowAll As Telerik.WinControls.UI.RadRadioButton
End Class
