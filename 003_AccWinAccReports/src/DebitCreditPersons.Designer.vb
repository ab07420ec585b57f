<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebitCreditPersons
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DebitCreditPersons))
        Dim PersianDate1 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim PersianDate2 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlUp = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.acPerson = New AccWin.AccTools.AccAccountFull()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cbShowBrief = New System.Windows.Forms.CheckBox()
        Me.cbShowNonCheques = New System.Windows.Forms.CheckBox()
        Me.cbShowNonOrders = New System.Windows.Forms.CheckBox()
        Me.cbShowCredit = New System.Windows.Forms.CheckBox()
        Me.cbShowDebit = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cbOrderNamoshakhas = New System.Windows.Forms.CheckBox()
        Me.cbOrderHavaleh = New System.Windows.Forms.CheckBox()
        Me.cbOrderVaznPool = New System.Windows.Forms.CheckBox()
        Me.cbOrderVariz = New System.Windows.Forms.CheckBox()
        Me.cbOrderNaghdi = New System.Windows.Forms.CheckBox()
        Me.cbOrderRouz = New System.Windows.Forms.CheckBox()
        Me.cbOrderMah = New System.Windows.Forms.CheckBox()
        Me.cbOrderSell = New System.Windows.Forms.CheckBox()
        Me.cbOrderBuy = New System.Windows.Forms.CheckBox()
        Me.lblOrders = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtSearch = New FenletorLib.SearchBox()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.cbShowTotals = New System.Windows.Forms.CheckBox()
        Me.cbShowControls = New System.Windows.Forms.CheckBox()
        Me.cbShowDetails1 = New System.Windows.Forms.CheckBox()
        Me.cbShowDetails2 = New System.Windows.Forms.CheckBox()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblDebitSum = New FenletorLib.AccRialLabel()
        Me.lblDebitRem = New FenletorLib.AccRialLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblCreditSum = New FenletorLib.AccRialLabel()
        Me.lblCreditRem = New FenletorLib.AccRialLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnShowLedger = New System.Windows.Forms.Button()
        Me.lblTotalItem = New System.Windows.Forms.TextBox()
        Me.lblDebitItem = New System.Windows.Forms.TextBox()
        Me.lblCreditItem = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCreditNowSum = New FenletorLib.AccRialLabel()
        Me.lblCreditNowRem = New FenletorLib.AccRialLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblDebitNowSum = New FenletorLib.AccRialLabel()
        Me.lblDebitNowRem = New FenletorLib.AccRialLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grdMain = New AccWin.AccTools.azDataGridViw()
        Me.Selected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TitleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DebitDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DebitNow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChequeInDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChequeOutDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderSellMah = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderSellRouz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderSellNaghdi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderSellVarizi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderSellVaznPool = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderSellHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderSellNamoshakhas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderBuyMah = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderBuyRouz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderBuyNaghdi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderBuyVarizi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderBuyVaznPool = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderBuyNamoshakhas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderBuyHavaleh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FactorModdatDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DebitCreditPersonsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsoTemp = New AccWinData.dsTemp()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.pnlUp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlDown.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        ' Mono resolves a BindingSource's list only outside BeginInit/EndInit (its Sort and the grids' DataMember need it)
#If False Then
        CType(Me.DebitCreditPersonsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
#End If
        CType(Me.dsoTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlUp
        '
        Me.pnlUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlUp.Controls.Add(Me.Panel1)
        Me.pnlUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUp.Location = New System.Drawing.Point(0, 0)
        Me.pnlUp.Name = "pnlUp"
        Me.pnlUp.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlUp.Size = New System.Drawing.Size(792, 120)
        Me.pnlUp.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(786, 114)
        Me.Panel1.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.acPerson)
        Me.Panel7.Controls.Add(Me.btnRefresh)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 84)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Panel7.Size = New System.Drawing.Size(782, 26)
        Me.Panel7.TabIndex = 31
        '
        'acPerson
        '
        Me.acPerson.AccTotal = Nothing
        Me.acPerson.AccType = CType(23, Byte)
        Me.acPerson.AutohideButtons = False
        Me.acPerson.BackColor = System.Drawing.SystemColors.Control
        Me.acPerson.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acPerson.CodeType = AccWin.AccTools.AccTypes.CodeTypes.None
        Me.acPerson.CommType = AccWin.AccTools.AccTypes.CommitteeType1.None
        Me.acPerson.ControlIDs = Nothing
        Me.acPerson.Detail1IDs = Nothing
        Me.acPerson.Detail2IDs = Nothing
        Me.acPerson.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acPerson.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acPerson.Location = New System.Drawing.Point(87, 0)
        Me.acPerson.Name = "acPerson"
        Me.acPerson.ReadOnly = False
        Me.acPerson.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acPerson.RemaiderLabel = "مانده:"
        Me.acPerson.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acPerson.SelectedRow = Nothing
        Me.acPerson.SelectionLevel = CType(0, Byte)
        Me.acPerson.SelectLeaf = False
        Me.acPerson.SellectType = AccWin.AccTools.AccTypes.AccSellectType.None
        Me.acPerson.ShowList = True
        Me.acPerson.ShowRemainder = False
        Me.acPerson.ShowSellectType = False
        Me.acPerson.Size = New System.Drawing.Size(442, 26)
        Me.acPerson.TabIndex = 5
        Me.acPerson.TotalIDs = Nothing
        '
        'btnRefresh
        '
        Me.btnRefresh.AutoSize = True
        Me.btnRefresh.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(2, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(85, 26)
        Me.btnRefresh.TabIndex = 32
        Me.btnRefresh.Text = "باز&سازی"
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("B Nazanin", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(529, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 2, 2, 2)
        Me.Label3.Size = New System.Drawing.Size(251, 28)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "حساب كل یا معین یا تفصیلی شخص یا اشخاص:"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cbShowBrief)
        Me.Panel4.Controls.Add(Me.cbShowNonCheques)
        Me.Panel4.Controls.Add(Me.cbShowNonOrders)
        Me.Panel4.Controls.Add(Me.cbShowCredit)
        Me.Panel4.Controls.Add(Me.cbShowDebit)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel4.Location = New System.Drawing.Point(0, 54)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(782, 30)
        Me.Panel4.TabIndex = 29
        '
        'cbShowBrief
        '
        Me.cbShowBrief.AutoSize = True
        Me.cbShowBrief.Checked = Global.AccWin.AccReports.My.MySettings.Default.DebitCreditPersonsShowBrief
        Me.cbShowBrief.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DebitCreditPersonsShowBrief", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbShowBrief.Dock = System.Windows.Forms.DockStyle.Left
        Me.cbShowBrief.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbShowBrief.Location = New System.Drawing.Point(0, 0)
        Me.cbShowBrief.Name = "cbShowBrief"
        Me.cbShowBrief.Size = New System.Drawing.Size(106, 30)
        Me.cbShowBrief.TabIndex = 31
        Me.cbShowBrief.Text = "ن&مایش خلاصه"
        Me.cbShowBrief.UseVisualStyleBackColor = True
        '
        'cbShowNonCheques
        '
        Me.cbShowNonCheques.AutoSize = True
        Me.cbShowNonCheques.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCShowNonCheques
        Me.cbShowNonCheques.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowNonCheques.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCShowNonCheques", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbShowNonCheques.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbShowNonCheques.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbShowNonCheques.Location = New System.Drawing.Point(158, 0)
        Me.cbShowNonCheques.Name = "cbShowNonCheques"
        Me.cbShowNonCheques.Size = New System.Drawing.Size(231, 30)
        Me.cbShowNonCheques.TabIndex = 27
        Me.cbShowNonCheques.Text = "افرادی كه چك سررسید نشده ندارند"
        Me.ToolTip1.SetToolTip(Me.cbShowNonCheques, "اگر انتخاب نشود، افرادی كه چك سررسید نشده نداشته باشند، نمایش داده نمیشوند")
        Me.cbShowNonCheques.UseVisualStyleBackColor = True
        '
        'cbShowNonOrders
        '
        Me.cbShowNonOrders.AutoSize = True
        Me.cbShowNonOrders.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCShowNonOrders
        Me.cbShowNonOrders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowNonOrders.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCShowNonOrders", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbShowNonOrders.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbShowNonOrders.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbShowNonOrders.Location = New System.Drawing.Point(389, 0)
        Me.cbShowNonOrders.Name = "cbShowNonOrders"
        Me.cbShowNonOrders.Size = New System.Drawing.Size(177, 30)
        Me.cbShowNonOrders.TabIndex = 26
        Me.cbShowNonOrders.Text = "افرادی كه سفارشات ندارند"
        Me.ToolTip1.SetToolTip(Me.cbShowNonOrders, "در صورتیكه انتخاب نشود، افرادی كه بدهی یا طلب بابت سفارشات ندارند، نمایش داده نمی" & _
        "شوند")
        Me.cbShowNonOrders.UseVisualStyleBackColor = True
        '
        'cbShowCredit
        '
        Me.cbShowCredit.AutoSize = True
        Me.cbShowCredit.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCShowCredit
        Me.cbShowCredit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowCredit.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCShowCredit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbShowCredit.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbShowCredit.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbShowCredit.Location = New System.Drawing.Point(566, 0)
        Me.cbShowCredit.Name = "cbShowCredit"
        Me.cbShowCredit.Size = New System.Drawing.Size(91, 30)
        Me.cbShowCredit.TabIndex = 28
        Me.cbShowCredit.Text = "بستانكاران"
        Me.ToolTip1.SetToolTip(Me.cbShowCredit, "نمایش افراد بستانكار")
        Me.cbShowCredit.UseVisualStyleBackColor = True
        '
        'cbShowDebit
        '
        Me.cbShowDebit.AutoSize = True
        Me.cbShowDebit.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCShowDebit
        Me.cbShowDebit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowDebit.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCShowDebit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbShowDebit.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbShowDebit.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbShowDebit.Location = New System.Drawing.Point(657, 0)
        Me.cbShowDebit.Name = "cbShowDebit"
        Me.cbShowDebit.Size = New System.Drawing.Size(82, 30)
        Me.cbShowDebit.TabIndex = 30
        Me.cbShowDebit.Text = "بدهكاران"
        Me.ToolTip1.SetToolTip(Me.cbShowDebit, "نمایش افراد بدهكار")
        Me.cbShowDebit.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(739, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(43, 23)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "نمایش:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.cbOrderNamoshakhas)
        Me.Panel6.Controls.Add(Me.cbOrderHavaleh)
        Me.Panel6.Controls.Add(Me.cbOrderVaznPool)
        Me.Panel6.Controls.Add(Me.cbOrderVariz)
        Me.Panel6.Controls.Add(Me.cbOrderNaghdi)
        Me.Panel6.Controls.Add(Me.cbOrderRouz)
        Me.Panel6.Controls.Add(Me.cbOrderMah)
        Me.Panel6.Controls.Add(Me.cbOrderSell)
        Me.Panel6.Controls.Add(Me.cbOrderBuy)
        Me.Panel6.Controls.Add(Me.lblOrders)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 27)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(782, 27)
        Me.Panel6.TabIndex = 30
        '
        'cbOrderNamoshakhas
        '
        Me.cbOrderNamoshakhas.AutoSize = True
        Me.cbOrderNamoshakhas.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCOrderNamoshakhas
        Me.cbOrderNamoshakhas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrderNamoshakhas.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCOrderNamoshakhas", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbOrderNamoshakhas.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbOrderNamoshakhas.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbOrderNamoshakhas.Location = New System.Drawing.Point(78, 0)
        Me.cbOrderNamoshakhas.Name = "cbOrderNamoshakhas"
        Me.cbOrderNamoshakhas.Size = New System.Drawing.Size(82, 27)
        Me.cbOrderNamoshakhas.TabIndex = 31
        Me.cbOrderNamoshakhas.Text = "نامشخص"
        Me.cbOrderNamoshakhas.UseVisualStyleBackColor = True
        '
        'cbOrderHavaleh
        '
        Me.cbOrderHavaleh.AutoSize = True
        Me.cbOrderHavaleh.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCOrderHavaleh
        Me.cbOrderHavaleh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrderHavaleh.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCOrderHavaleh", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbOrderHavaleh.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbOrderHavaleh.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbOrderHavaleh.Location = New System.Drawing.Point(160, 0)
        Me.cbOrderHavaleh.Name = "cbOrderHavaleh"
        Me.cbOrderHavaleh.Size = New System.Drawing.Size(61, 27)
        Me.cbOrderHavaleh.TabIndex = 30
        Me.cbOrderHavaleh.Text = "حواله"
        Me.cbOrderHavaleh.UseVisualStyleBackColor = True
        '
        'cbOrderVaznPool
        '
        Me.cbOrderVaznPool.AutoSize = True
        Me.cbOrderVaznPool.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCOrderVaznPool
        Me.cbOrderVaznPool.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrderVaznPool.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCOrderVaznPool", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbOrderVaznPool.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbOrderVaznPool.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbOrderVaznPool.Location = New System.Drawing.Point(221, 0)
        Me.cbOrderVaznPool.Name = "cbOrderVaznPool"
        Me.cbOrderVaznPool.Size = New System.Drawing.Size(76, 27)
        Me.cbOrderVaznPool.TabIndex = 29
        Me.cbOrderVaznPool.Text = "وزن پول"
        Me.cbOrderVaznPool.UseVisualStyleBackColor = True
        '
        'cbOrderVariz
        '
        Me.cbOrderVariz.AutoSize = True
        Me.cbOrderVariz.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCOrderVariz
        Me.cbOrderVariz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrderVariz.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCOrderVariz", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbOrderVariz.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbOrderVariz.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbOrderVariz.Location = New System.Drawing.Point(297, 0)
        Me.cbOrderVariz.Name = "cbOrderVariz"
        Me.cbOrderVariz.Size = New System.Drawing.Size(68, 27)
        Me.cbOrderVariz.TabIndex = 28
        Me.cbOrderVariz.Text = "واریزی"
        Me.cbOrderVariz.UseVisualStyleBackColor = True
        '
        'cbOrderNaghdi
        '
        Me.cbOrderNaghdi.AutoSize = True
        Me.cbOrderNaghdi.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCOrderNaghdi
        Me.cbOrderNaghdi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrderNaghdi.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCOrderNaghdi", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbOrderNaghdi.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbOrderNaghdi.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbOrderNaghdi.Location = New System.Drawing.Point(365, 0)
        Me.cbOrderNaghdi.Name = "cbOrderNaghdi"
        Me.cbOrderNaghdi.Size = New System.Drawing.Size(60, 27)
        Me.cbOrderNaghdi.TabIndex = 27
        Me.cbOrderNaghdi.Text = "نقدی"
        Me.cbOrderNaghdi.UseVisualStyleBackColor = True
        '
        'cbOrderRouz
        '
        Me.cbOrderRouz.AutoSize = True
        Me.cbOrderRouz.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCOrderRouz
        Me.cbOrderRouz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrderRouz.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCOrderRouz", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbOrderRouz.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbOrderRouz.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbOrderRouz.Location = New System.Drawing.Point(425, 0)
        Me.cbOrderRouz.Name = "cbOrderRouz"
        Me.cbOrderRouz.Size = New System.Drawing.Size(82, 27)
        Me.cbOrderRouz.TabIndex = 33
        Me.cbOrderRouz.Text = "چند روزه"
        Me.cbOrderRouz.UseVisualStyleBackColor = True
        '
        'cbOrderMah
        '
        Me.cbOrderMah.AutoSize = True
        Me.cbOrderMah.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCOrderMah
        Me.cbOrderMah.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrderMah.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCOrderMah", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbOrderMah.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbOrderMah.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbOrderMah.Location = New System.Drawing.Point(507, 0)
        Me.cbOrderMah.Name = "cbOrderMah"
        Me.cbOrderMah.Size = New System.Drawing.Size(84, 27)
        Me.cbOrderMah.TabIndex = 32
        Me.cbOrderMah.Text = "چند ماهه"
        Me.cbOrderMah.UseVisualStyleBackColor = True
        '
        'cbOrderSell
        '
        Me.cbOrderSell.AutoSize = True
        Me.cbOrderSell.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCOrderSell
        Me.cbOrderSell.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrderSell.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCOrderSell", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbOrderSell.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbOrderSell.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbOrderSell.Location = New System.Drawing.Point(591, 0)
        Me.cbOrderSell.Name = "cbOrderSell"
        Me.cbOrderSell.Size = New System.Drawing.Size(64, 27)
        Me.cbOrderSell.TabIndex = 35
        Me.cbOrderSell.Text = "فروش"
        Me.cbOrderSell.UseVisualStyleBackColor = True
        '
        'cbOrderBuy
        '
        Me.cbOrderBuy.AutoSize = True
        Me.cbOrderBuy.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCOrderBuy
        Me.cbOrderBuy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrderBuy.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCOrderBuy", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbOrderBuy.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbOrderBuy.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbOrderBuy.Location = New System.Drawing.Point(655, 0)
        Me.cbOrderBuy.Name = "cbOrderBuy"
        Me.cbOrderBuy.Size = New System.Drawing.Size(60, 27)
        Me.cbOrderBuy.TabIndex = 34
        Me.cbOrderBuy.Text = "خرید"
        Me.cbOrderBuy.UseVisualStyleBackColor = True
        '
        'lblOrders
        '
        Me.lblOrders.AutoSize = True
        Me.lblOrders.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblOrders.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblOrders.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOrders.Location = New System.Drawing.Point(715, 0)
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOrders.Size = New System.Drawing.Size(67, 23)
        Me.lblOrders.TabIndex = 22
        Me.lblOrders.Text = "سفارش‌های:"
        Me.lblOrders.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtSearch)
        Me.Panel3.Controls.Add(Me.lblFrom)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.txtDateFrom)
        Me.Panel3.Controls.Add(Me.lblTo)
        Me.Panel3.Controls.Add(Me.txtDateTo)
        Me.Panel3.Controls.Add(Me.cbShowTotals)
        Me.Panel3.Controls.Add(Me.cbShowControls)
        Me.Panel3.Controls.Add(Me.cbShowDetails1)
        Me.Panel3.Controls.Add(Me.cbShowDetails2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(782, 27)
        Me.Panel3.TabIndex = 28
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.Beige
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(599, 0)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(136, 33)
        Me.txtSearch.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtSearch, "متن جستجو در كد حساب، نام، م(انده) بد(هكار) حسابداری و م(انده) بد(هكار) خالص را و" & _
        "ارد نمایید.")
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFrom.Location = New System.Drawing.Point(545, 0)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFrom.Size = New System.Drawing.Size(54, 23)
        Me.lblFrom.TabIndex = 19
        Me.lblFrom.Text = "از تاریخ: "
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(735, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(47, 23)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "جستجو:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        PersianDate1.GeorgianStr = "2007/01/25"
        PersianDate1.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.DateValue = PersianDate1
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtDateFrom.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateFrom.GeorgianStr = "2007/01/25"
        Me.txtDateFrom.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(415, 0)
        Me.txtDateFrom.Mask = "00/00/00"
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(130, 27)
        Me.txtDateFrom.TabIndex = 24
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTo.Location = New System.Drawing.Point(363, 0)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(52, 23)
        Me.lblTo.TabIndex = 17
        Me.lblTo.Text = "تا تاریخ: "
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        PersianDate2.GeorgianStr = "2007/01/25"
        PersianDate2.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateTo.DateValue = PersianDate2
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtDateTo.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateTo.GeorgianStr = "2007/01/25"
        Me.txtDateTo.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(233, 0)
        Me.txtDateTo.Mask = "00/00/00"
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(130, 27)
        Me.txtDateTo.TabIndex = 25
        '
        'cbShowTotals
        '
        Me.cbShowTotals.AutoSize = True
        Me.cbShowTotals.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCShowTotals
        Me.cbShowTotals.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowTotals.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCShowTotals", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbShowTotals.Dock = System.Windows.Forms.DockStyle.Left
        Me.cbShowTotals.Location = New System.Drawing.Point(186, 0)
        Me.cbShowTotals.Name = "cbShowTotals"
        Me.cbShowTotals.Size = New System.Drawing.Size(47, 27)
        Me.cbShowTotals.TabIndex = 35
        Me.cbShowTotals.Text = "كل"
        Me.cbShowTotals.UseVisualStyleBackColor = True
        '
        'cbShowControls
        '
        Me.cbShowControls.AutoSize = True
        Me.cbShowControls.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCShowControl
        Me.cbShowControls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowControls.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCShowControl", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbShowControls.Dock = System.Windows.Forms.DockStyle.Left
        Me.cbShowControls.Location = New System.Drawing.Point(126, 0)
        Me.cbShowControls.Name = "cbShowControls"
        Me.cbShowControls.Size = New System.Drawing.Size(60, 27)
        Me.cbShowControls.TabIndex = 36
        Me.cbShowControls.Text = "معین"
        Me.cbShowControls.UseVisualStyleBackColor = True
        '
        'cbShowDetails1
        '
        Me.cbShowDetails1.AutoSize = True
        Me.cbShowDetails1.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCShowDetails1
        Me.cbShowDetails1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowDetails1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCShowDetails1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbShowDetails1.Dock = System.Windows.Forms.DockStyle.Left
        Me.cbShowDetails1.Location = New System.Drawing.Point(52, 0)
        Me.cbShowDetails1.Name = "cbShowDetails1"
        Me.cbShowDetails1.Size = New System.Drawing.Size(74, 27)
        Me.cbShowDetails1.TabIndex = 37
        Me.cbShowDetails1.Text = "تفصیلی"
        Me.cbShowDetails1.UseVisualStyleBackColor = True
        '
        'cbShowDetails2
        '
        Me.cbShowDetails2.AutoSize = True
        Me.cbShowDetails2.Checked = Global.AccWin.AccReports.My.MySettings.Default.DCShowDetails2
        Me.cbShowDetails2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowDetails2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccWin.AccReports.My.MySettings.Default, "DCShowDetails2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbShowDetails2.Dock = System.Windows.Forms.DockStyle.Left
        Me.cbShowDetails2.Location = New System.Drawing.Point(0, 0)
        Me.cbShowDetails2.Name = "cbShowDetails2"
        Me.cbShowDetails2.Size = New System.Drawing.Size(52, 27)
        Me.cbShowDetails2.TabIndex = 38
        Me.cbShowDetails2.Text = "جزء"
        Me.cbShowDetails2.UseVisualStyleBackColor = True
        '
        'pnlDown
        '
        Me.pnlDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.pnlDown.Controls.Add(Me.Panel2)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 277)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlDown.Size = New System.Drawing.Size(792, 136)
        Me.pnlDown.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.lblTotalItem)
        Me.Panel2.Controls.Add(Me.lblDebitItem)
        Me.Panel2.Controls.Add(Me.lblCreditItem)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(786, 130)
        Me.Panel2.TabIndex = 19
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblDebitSum)
        Me.GroupBox4.Controls.Add(Me.lblDebitRem)
        Me.GroupBox4.Font = New System.Drawing.Font("B Nazanin", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(493, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(162, 85)
        Me.GroupBox4.TabIndex = 21
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "بدهكار كل حسابداری"
        '
        'lblDebitSum
        '
        Me.lblDebitSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDebitSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDebitSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDebitSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebitSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitSum.Location = New System.Drawing.Point(3, 20)
        Me.lblDebitSum.Name = "lblDebitSum"
        Me.lblDebitSum.ReadOnly = True
        Me.lblDebitSum.Size = New System.Drawing.Size(156, 31)
        Me.lblDebitSum.TabIndex = 17
        Me.lblDebitSum.Text = "0"
        Me.lblDebitSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblDebitRem
        '
        Me.lblDebitRem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDebitRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDebitRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDebitRem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebitRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitRem.Location = New System.Drawing.Point(3, 51)
        Me.lblDebitRem.Name = "lblDebitRem"
        Me.lblDebitRem.ReadOnly = True
        Me.lblDebitRem.Size = New System.Drawing.Size(156, 31)
        Me.lblDebitRem.TabIndex = 18
        Me.lblDebitRem.Text = "0"
        Me.lblDebitRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(652, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 27)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "مانده:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.lblCreditSum)
        Me.GroupBox3.Controls.Add(Me.lblCreditRem)
        Me.GroupBox3.Font = New System.Drawing.Font("B Nazanin", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(331, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(162, 85)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "بستانكار كل حسابداری"
        '
        'lblCreditSum
        '
        Me.lblCreditSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCreditSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCreditSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCreditSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCreditSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditSum.Location = New System.Drawing.Point(3, 20)
        Me.lblCreditSum.Name = "lblCreditSum"
        Me.lblCreditSum.ReadOnly = True
        Me.lblCreditSum.Size = New System.Drawing.Size(156, 31)
        Me.lblCreditSum.TabIndex = 15
        Me.lblCreditSum.Text = "0"
        Me.lblCreditSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblCreditRem
        '
        Me.lblCreditRem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCreditRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCreditRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCreditRem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCreditRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditRem.Location = New System.Drawing.Point(3, 51)
        Me.lblCreditRem.Name = "lblCreditRem"
        Me.lblCreditRem.ReadOnly = True
        Me.lblCreditRem.Size = New System.Drawing.Size(156, 31)
        Me.lblCreditRem.TabIndex = 16
        Me.lblCreditRem.Text = "0"
        Me.lblCreditRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(652, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 27)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "جمـع:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.SlateGray
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.btnPrint)
        Me.Panel5.Controls.Add(Me.btnSelect)
        Me.Panel5.Controls.Add(Me.btnEnd)
        Me.Panel5.Controls.Add(Me.btnShowLedger)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 93)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(50, 1, 50, 1)
        Me.Panel5.Size = New System.Drawing.Size(782, 33)
        Me.Panel5.TabIndex = 19
        '
        'btnPrint
        '
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(401, 1)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(67, 27)
        Me.btnPrint.TabIndex = 17
        Me.btnPrint.Text = "چ&اپ"
        '
        'btnSelect
        '
        Me.btnSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(468, 1)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(110, 27)
        Me.btnSelect.TabIndex = 12
        Me.btnSelect.Text = "Ins: انتخاب"
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(50, 1)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(94, 27)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = " پایا&ن"
        '
        'btnShowLedger
        '
        Me.btnShowLedger.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShowLedger.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowLedger.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShowLedger.Location = New System.Drawing.Point(578, 1)
        Me.btnShowLedger.Name = "btnShowLedger"
        Me.btnShowLedger.Size = New System.Drawing.Size(150, 27)
        Me.btnShowLedger.TabIndex = 13
        Me.btnShowLedger.Text = "Enter: نمایش دفتر"
        '
        'lblTotalItem
        '
        Me.lblTotalItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTotalItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTotalItem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTotalItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalItem.Location = New System.Drawing.Point(617, 62)
        Me.lblTotalItem.Name = "lblTotalItem"
        Me.lblTotalItem.ReadOnly = True
        Me.lblTotalItem.Size = New System.Drawing.Size(135, 31)
        Me.lblTotalItem.TabIndex = 16
        Me.lblTotalItem.Text = "0"
        '
        'lblDebitItem
        '
        Me.lblDebitItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDebitItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDebitItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDebitItem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebitItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitItem.Location = New System.Drawing.Point(625, 0)
        Me.lblDebitItem.Name = "lblDebitItem"
        Me.lblDebitItem.ReadOnly = True
        Me.lblDebitItem.Size = New System.Drawing.Size(87, 31)
        Me.lblDebitItem.TabIndex = 14
        Me.lblDebitItem.Text = "0"
        '
        'lblCreditItem
        '
        Me.lblCreditItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreditItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCreditItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCreditItem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCreditItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditItem.Location = New System.Drawing.Point(625, 31)
        Me.lblCreditItem.Name = "lblCreditItem"
        Me.lblCreditItem.ReadOnly = True
        Me.lblCreditItem.Size = New System.Drawing.Size(87, 31)
        Me.lblCreditItem.TabIndex = 15
        Me.lblCreditItem.Text = "0"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblCreditNowSum)
        Me.GroupBox1.Controls.Add(Me.lblCreditNowRem)
        Me.GroupBox1.Font = New System.Drawing.Font("B Nazanin", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 85)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "بستانكار كل خالص"
        '
        'lblCreditNowSum
        '
        Me.lblCreditNowSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCreditNowSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCreditNowSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCreditNowSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCreditNowSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditNowSum.Location = New System.Drawing.Point(3, 20)
        Me.lblCreditNowSum.Name = "lblCreditNowSum"
        Me.lblCreditNowSum.ReadOnly = True
        Me.lblCreditNowSum.Size = New System.Drawing.Size(156, 31)
        Me.lblCreditNowSum.TabIndex = 15
        Me.lblCreditNowSum.Text = "0"
        Me.lblCreditNowSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblCreditNowRem
        '
        Me.lblCreditNowRem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCreditNowRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCreditNowRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCreditNowRem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCreditNowRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditNowRem.Location = New System.Drawing.Point(3, 51)
        Me.lblCreditNowRem.Name = "lblCreditNowRem"
        Me.lblCreditNowRem.ReadOnly = True
        Me.lblCreditNowRem.Size = New System.Drawing.Size(156, 31)
        Me.lblCreditNowRem.TabIndex = 16
        Me.lblCreditNowRem.Text = "0"
        Me.lblCreditNowRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblDebitNowSum)
        Me.GroupBox2.Controls.Add(Me.lblDebitNowRem)
        Me.GroupBox2.Font = New System.Drawing.Font("B Nazanin", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(167, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(162, 85)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "بدهكار كل خالص"
        '
        'lblDebitNowSum
        '
        Me.lblDebitNowSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDebitNowSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDebitNowSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDebitNowSum.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebitNowSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitNowSum.Location = New System.Drawing.Point(3, 20)
        Me.lblDebitNowSum.Name = "lblDebitNowSum"
        Me.lblDebitNowSum.ReadOnly = True
        Me.lblDebitNowSum.Size = New System.Drawing.Size(156, 31)
        Me.lblDebitNowSum.TabIndex = 17
        Me.lblDebitNowSum.Text = "0"
        Me.lblDebitNowSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblDebitNowRem
        '
        Me.lblDebitNowRem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDebitNowRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDebitNowRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDebitNowRem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebitNowRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebitNowRem.Location = New System.Drawing.Point(3, 51)
        Me.lblDebitNowRem.Name = "lblDebitNowRem"
        Me.lblDebitNowRem.ReadOnly = True
        Me.lblDebitNowRem.Size = New System.Drawing.Size(156, 31)
        Me.lblDebitNowRem.TabIndex = 18
        Me.lblDebitNowRem.Text = "0"
        Me.lblDebitNowRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(714, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 27)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "بند بدهكار:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(711, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 27)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "بند بستانكار:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(750, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 27)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "بند:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AllowUserToOrderColumns = True
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Selected, Me.CodeDataGridViewTextBoxColumn, Me.TitleDataGridViewTextBoxColumn, Me.DebitDataGridViewTextBoxColumn, Me.DebitNow, Me.ChequeInDataGridViewTextBoxColumn, Me.ChequeOutDataGridViewTextBoxColumn, Me.OrderSellMah, Me.OrderSellRouz, Me.OrderSellNaghdi, Me.OrderSellVarizi, Me.OrderSellVaznPool, Me.OrderSellHavaleh, Me.OrderSellNamoshakhas, Me.OrderBuyMah, Me.OrderBuyRouz, Me.OrderBuyNaghdi, Me.OrderBuyVarizi, Me.OrderBuyVaznPool, Me.OrderBuyNamoshakhas, Me.OrderBuyHavaleh, Me.FactorModdatDataGridViewTextBoxColumn})
        Me.grdMain.CurrentRowIndex = -1
        Me.grdMain.DataSource = Me.DebitCreditPersonsBindingSource
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.EnabledExport = True
        Me.grdMain.HasIDField = False
        Me.grdMain.Location = New System.Drawing.Point(0, 120)
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RowHeadersVisible = False
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.Size = New System.Drawing.Size(792, 157)
        Me.grdMain.TabIndex = 3
        Me.grdMain.VirtualMode = True
        '
        'Selected
        '
        Me.Selected.DataPropertyName = "Selected"
        Me.Selected.Frozen = True
        Me.Selected.HeaderText = ""
        Me.Selected.MinimumWidth = 30
        Me.Selected.Name = "Selected"
        Me.Selected.ReadOnly = True
        '
        'CodeDataGridViewTextBoxColumn
        '
        Me.CodeDataGridViewTextBoxColumn.DataPropertyName = "Code"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CodeDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.CodeDataGridViewTextBoxColumn.Frozen = True
        Me.CodeDataGridViewTextBoxColumn.HeaderText = "كد حسابداری"
        Me.CodeDataGridViewTextBoxColumn.MinimumWidth = 50
        Me.CodeDataGridViewTextBoxColumn.Name = "CodeDataGridViewTextBoxColumn"
        Me.CodeDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TitleDataGridViewTextBoxColumn
        '
        Me.TitleDataGridViewTextBoxColumn.DataPropertyName = "Title"
        Me.TitleDataGridViewTextBoxColumn.Frozen = True
        Me.TitleDataGridViewTextBoxColumn.HeaderText = "نام"
        Me.TitleDataGridViewTextBoxColumn.MinimumWidth = 50
        Me.TitleDataGridViewTextBoxColumn.Name = "TitleDataGridViewTextBoxColumn"
        Me.TitleDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DebitDataGridViewTextBoxColumn
        '
        Me.DebitDataGridViewTextBoxColumn.DataPropertyName = "Debit"
        DataGridViewCellStyle2.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle2.NullValue = "--"
        Me.DebitDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.DebitDataGridViewTextBoxColumn.Frozen = True
        Me.DebitDataGridViewTextBoxColumn.HeaderText = "م بد (بس) حسابداری"
        Me.DebitDataGridViewTextBoxColumn.MinimumWidth = 50
        Me.DebitDataGridViewTextBoxColumn.Name = "DebitDataGridViewTextBoxColumn"
        Me.DebitDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DebitNow
        '
        Me.DebitNow.DataPropertyName = "DebitNow"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Honeydew
        DataGridViewCellStyle3.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle3.NullValue = "--"
        Me.DebitNow.DefaultCellStyle = DataGridViewCellStyle3
        Me.DebitNow.Frozen = True
        Me.DebitNow.HeaderText = "م بد (بس) خالص"
        Me.DebitNow.MinimumWidth = 50
        Me.DebitNow.Name = "DebitNow"
        Me.DebitNow.ReadOnly = True
        '
        'ChequeInDataGridViewTextBoxColumn
        '
        Me.ChequeInDataGridViewTextBoxColumn.DataPropertyName = "ChequeIn"
        DataGridViewCellStyle4.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle4.NullValue = "--"
        Me.ChequeInDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.ChequeInDataGridViewTextBoxColumn.HeaderText = "بد چك دریافتی سررسید نشده"
        Me.ChequeInDataGridViewTextBoxColumn.MinimumWidth = 50
        Me.ChequeInDataGridViewTextBoxColumn.Name = "ChequeInDataGridViewTextBoxColumn"
        Me.ChequeInDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ChequeOutDataGridViewTextBoxColumn
        '
        Me.ChequeOutDataGridViewTextBoxColumn.DataPropertyName = "ChequeOut"
        DataGridViewCellStyle5.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle5.NullValue = "--"
        Me.ChequeOutDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.ChequeOutDataGridViewTextBoxColumn.HeaderText = "بس چك پرداختی سررسید نشده"
        Me.ChequeOutDataGridViewTextBoxColumn.MinimumWidth = 50
        Me.ChequeOutDataGridViewTextBoxColumn.Name = "ChequeOutDataGridViewTextBoxColumn"
        Me.ChequeOutDataGridViewTextBoxColumn.ReadOnly = True
        '
        'OrderSellMah
        '
        Me.OrderSellMah.DataPropertyName = "OrderSellMah"
        DataGridViewCellStyle6.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle6.NullValue = "--"
        Me.OrderSellMah.DefaultCellStyle = DataGridViewCellStyle6
        Me.OrderSellMah.HeaderText = "فروش مدت دار ماهیانه"
        Me.OrderSellMah.MinimumWidth = 50
        Me.OrderSellMah.Name = "OrderSellMah"
        Me.OrderSellMah.ReadOnly = True
        '
        'OrderSellRouz
        '
        Me.OrderSellRouz.DataPropertyName = "OrderSellRouz"
        DataGridViewCellStyle7.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle7.NullValue = "--"
        Me.OrderSellRouz.DefaultCellStyle = DataGridViewCellStyle7
        Me.OrderSellRouz.HeaderText = "فروش مدت دار به روز"
        Me.OrderSellRouz.MinimumWidth = 50
        Me.OrderSellRouz.Name = "OrderSellRouz"
        Me.OrderSellRouz.ReadOnly = True
        '
        'OrderSellNaghdi
        '
        Me.OrderSellNaghdi.DataPropertyName = "OrderSellNaghdi"
        DataGridViewCellStyle8.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle8.NullValue = "--"
        Me.OrderSellNaghdi.DefaultCellStyle = DataGridViewCellStyle8
        Me.OrderSellNaghdi.HeaderText = "فروش نقدی"
        Me.OrderSellNaghdi.MinimumWidth = 50
        Me.OrderSellNaghdi.Name = "OrderSellNaghdi"
        Me.OrderSellNaghdi.ReadOnly = True
        '
        'OrderSellVarizi
        '
        Me.OrderSellVarizi.DataPropertyName = "OrderSellVarizi"
        DataGridViewCellStyle9.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle9.NullValue = "--"
        Me.OrderSellVarizi.DefaultCellStyle = DataGridViewCellStyle9
        Me.OrderSellVarizi.HeaderText = "فروش واریزی"
        Me.OrderSellVarizi.MinimumWidth = 50
        Me.OrderSellVarizi.Name = "OrderSellVarizi"
        Me.OrderSellVarizi.ReadOnly = True
        '
        'OrderSellVaznPool
        '
        Me.OrderSellVaznPool.DataPropertyName = "OrderSellVaznPool"
        DataGridViewCellStyle10.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle10.NullValue = "--"
        Me.OrderSellVaznPool.DefaultCellStyle = DataGridViewCellStyle10
        Me.OrderSellVaznPool.HeaderText = "فروش وزن پول"
        Me.OrderSellVaznPool.MinimumWidth = 50
        Me.OrderSellVaznPool.Name = "OrderSellVaznPool"
        Me.OrderSellVaznPool.ReadOnly = True
        '
        'OrderSellHavaleh
        '
        Me.OrderSellHavaleh.DataPropertyName = "OrderSellHavaleh"
        DataGridViewCellStyle11.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle11.NullValue = "--"
        Me.OrderSellHavaleh.DefaultCellStyle = DataGridViewCellStyle11
        Me.OrderSellHavaleh.HeaderText = "فروش حواله‌ای"
        Me.OrderSellHavaleh.MinimumWidth = 50
        Me.OrderSellHavaleh.Name = "OrderSellHavaleh"
        Me.OrderSellHavaleh.ReadOnly = True
        '
        'OrderSellNamoshakhas
        '
        Me.OrderSellNamoshakhas.DataPropertyName = "OrderSellNamoshakhas"
        DataGridViewCellStyle12.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle12.NullValue = "--"
        Me.OrderSellNamoshakhas.DefaultCellStyle = DataGridViewCellStyle12
        Me.OrderSellNamoshakhas.HeaderText = "فروش نامشخص"
        Me.OrderSellNamoshakhas.MinimumWidth = 50
        Me.OrderSellNamoshakhas.Name = "OrderSellNamoshakhas"
        Me.OrderSellNamoshakhas.ReadOnly = True
        '
        'OrderBuyMah
        '
        Me.OrderBuyMah.DataPropertyName = "OrderBuyMah"
        DataGridViewCellStyle13.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle13.NullValue = "--"
        Me.OrderBuyMah.DefaultCellStyle = DataGridViewCellStyle13
        Me.OrderBuyMah.HeaderText = "خرید مدت دار به ماه"
        Me.OrderBuyMah.MinimumWidth = 50
        Me.OrderBuyMah.Name = "OrderBuyMah"
        Me.OrderBuyMah.ReadOnly = True
        '
        'OrderBuyRouz
        '
        Me.OrderBuyRouz.DataPropertyName = "OrderBuyRouz"
        DataGridViewCellStyle14.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle14.NullValue = "--"
        Me.OrderBuyRouz.DefaultCellStyle = DataGridViewCellStyle14
        Me.OrderBuyRouz.HeaderText = "خرید مدت دار به روز"
        Me.OrderBuyRouz.MinimumWidth = 50
        Me.OrderBuyRouz.Name = "OrderBuyRouz"
        Me.OrderBuyRouz.ReadOnly = True
        '
        'OrderBuyNaghdi
        '
        Me.OrderBuyNaghdi.DataPropertyName = "OrderBuyNaghdi"
        DataGridViewCellStyle15.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle15.NullValue = "--"
        Me.OrderBuyNaghdi.DefaultCellStyle = DataGridViewCellStyle15
        Me.OrderBuyNaghdi.HeaderText = "خرید نقدی"
        Me.OrderBuyNaghdi.MinimumWidth = 50
        Me.OrderBuyNaghdi.Name = "OrderBuyNaghdi"
        Me.OrderBuyNaghdi.ReadOnly = True
        '
        'OrderBuyVarizi
        '
        Me.OrderBuyVarizi.DataPropertyName = "OrderBuyVarizi"
        DataGridViewCellStyle16.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle16.NullValue = "--"
        Me.OrderBuyVarizi.DefaultCellStyle = DataGridViewCellStyle16
        Me.OrderBuyVarizi.HeaderText = "خرید واریزی"
        Me.OrderBuyVarizi.MinimumWidth = 50
        Me.OrderBuyVarizi.Name = "OrderBuyVarizi"
        Me.OrderBuyVarizi.ReadOnly = True
        '
        'OrderBuyVaznPool
        '
        Me.OrderBuyVaznPool.DataPropertyName = "OrderBuyVaznPool"
        DataGridViewCellStyle17.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle17.NullValue = "--"
        Me.OrderBuyVaznPool.DefaultCellStyle = DataGridViewCellStyle17
        Me.OrderBuyVaznPool.HeaderText = "خرید وزن پول"
        Me.OrderBuyVaznPool.MinimumWidth = 50
        Me.OrderBuyVaznPool.Name = "OrderBuyVaznPool"
        Me.OrderBuyVaznPool.ReadOnly = True
        '
        'OrderBuyNamoshakhas
        '
        Me.OrderBuyNamoshakhas.DataPropertyName = "OrderBuyNamoshakhas"
        DataGridViewCellStyle18.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle18.NullValue = "--"
        Me.OrderBuyNamoshakhas.DefaultCellStyle = DataGridViewCellStyle18
        Me.OrderBuyNamoshakhas.HeaderText = "خرید نامشخص"
        Me.OrderBuyNamoshakhas.MinimumWidth = 50
        Me.OrderBuyNamoshakhas.Name = "OrderBuyNamoshakhas"
        Me.OrderBuyNamoshakhas.ReadOnly = True
        '
        'OrderBuyHavaleh
        '
        Me.OrderBuyHavaleh.DataPropertyName = "OrderBuyHavaleh"
        DataGridViewCellStyle19.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle19.NullValue = "--"
        Me.OrderBuyHavaleh.DefaultCellStyle = DataGridViewCellStyle19
        Me.OrderBuyHavaleh.HeaderText = "خرید حواله‌ای"
        Me.OrderBuyHavaleh.MinimumWidth = 50
        Me.OrderBuyHavaleh.Name = "OrderBuyHavaleh"
        Me.OrderBuyHavaleh.ReadOnly = True
        '
        'FactorModdatDataGridViewTextBoxColumn
        '
        Me.FactorModdatDataGridViewTextBoxColumn.DataPropertyName = "FactorModdat"
        DataGridViewCellStyle20.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle20.NullValue = "--"
        Me.FactorModdatDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle20
        Me.FactorModdatDataGridViewTextBoxColumn.HeaderText = "بد فروش غیر نقدی"
        Me.FactorModdatDataGridViewTextBoxColumn.MinimumWidth = 50
        Me.FactorModdatDataGridViewTextBoxColumn.Name = "FactorModdatDataGridViewTextBoxColumn"
        Me.FactorModdatDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DebitCreditPersonsBindingSource
        '
        Me.DebitCreditPersonsBindingSource.DataMember = "DebitCreditPersons"
        Me.DebitCreditPersonsBindingSource.DataSource = Me.dsoTemp
        Me.DebitCreditPersonsBindingSource.Filter = "DebitNow<>0 or Debit<>0"
        Me.DebitCreditPersonsBindingSource.Sort = "DebitNow DESC"
        '
        'dsoTemp
        '
        Me.dsoTemp.DataSetName = "dsTemp"
        Me.dsoTemp.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "توضیحات:"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Warning
        Me.NotifyIcon1.BalloonTipText = "توجه: چون حسابی  مشخص نكرده‌اید، ممكن است زمان نسبتاً زیادی منتظر باشید."
        Me.NotifyIcon1.BalloonTipTitle = "خلاصه وضعیت اشخاص"
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "كلیك كنید"
        '
        'DebitCreditPersons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(792, 413)
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.pnlDown)
        Me.Controls.Add(Me.pnlUp)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "DebitCreditPersons"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = "خلاصه وضعیت اشخاص "
        Me.pnlUp.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlDown.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
#If False Then
        CType(Me.DebitCreditPersonsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
#End If
        CType(Me.dsoTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSearch As FenletorLib.SearchBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTotalItem As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblDebitItem As System.Windows.Forms.TextBox
    Friend WithEvents lblCreditItem As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCreditNowRem As FenletorLib.AccRialLabel
    Friend WithEvents lblCreditNowSum As FenletorLib.AccRialLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDebitNowRem As FenletorLib.AccRialLabel
    Friend WithEvents lblDebitNowSum As FenletorLib.AccRialLabel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnShowLedger As System.Windows.Forms.Button
    Friend WithEvents cbShowNonOrders As System.Windows.Forms.CheckBox
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents cbShowNonCheques As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblOrders As System.Windows.Forms.Label
    Friend WithEvents cbOrderVaznPool As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrderVariz As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrderNaghdi As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrderNamoshakhas As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrderHavaleh As System.Windows.Forms.CheckBox
    Friend WithEvents DebitCreditPersonsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsoTemp As AccWinData.dsTemp
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCreditSum As FenletorLib.AccRialLabel
    Friend WithEvents lblCreditRem As FenletorLib.AccRialLabel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDebitSum As FenletorLib.AccRialLabel
    Friend WithEvents lblDebitRem As FenletorLib.AccRialLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbShowCredit As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowDebit As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrderRouz As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrderMah As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrderSell As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrderBuy As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowTotals As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowControls As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowDetails1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowDetails2 As System.Windows.Forms.CheckBox
    Friend WithEvents Selected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitNow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChequeInDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChequeOutDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderSellMah As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderSellRouz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderSellNaghdi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderSellVarizi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderSellVaznPool As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderSellHavaleh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderSellNamoshakhas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderBuyMah As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderBuyRouz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderBuyNaghdi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderBuyVarizi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderBuyVaznPool As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderBuyNamoshakhas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderBuyHavaleh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FactorModdatDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents acPerson As AccTools.AccAccountFull
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents cbShowBrief As System.Windows.Forms.CheckBox

End Class
