Partial Class WarehouseShow
    Inherits AccTools.BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.pnlUp = New System.Windows.Forms.Panel()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnReload = New Telerik.WinControls.UI.RadButton()
        Me.lblFromValue = New System.Windows.Forms.Label()
        Me.txtSearch = New FenletorLib.SearchBox()
        Me.lblSortOn = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cbSortOn = New System.Windows.Forms.ComboBox()
        Me.lblCoName = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblToValue = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.btnSaveList = New Telerik.WinControls.UI.RadButton()
        Me.grdMain = New AccWin.AccTools.azDataGridViw()
        Me.dsMain = New AccWinData.dsReports2()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RadDropDownButton1 = New Telerik.WinControls.UI.RadDropDownButton()
        Me.btnGroupChange = New Telerik.WinControls.UI.RadMenuButtonItem()
        Me.btnSearch = New Telerik.WinControls.UI.RadButton()
        Me.btnPrint2 = New Telerik.WinControls.UI.RadButton()
        Me.btnPrint = New Telerik.WinControls.UI.RadButton()
        Me.btnSelect = New Telerik.WinControls.UI.RadButton()
        Me.btnShowDoc = New Telerik.WinControls.UI.RadButton()
        Me.btnEnd = New Telerik.WinControls.UI.RadButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblRialRequestOutSum = New FenletorLib.AccRialLabel()
        Me.lblRialRequestOutRem = New FenletorLib.AccRialLabel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblRialRequestInSum = New FenletorLib.AccRialLabel()
        Me.lblRialRequestInRem = New FenletorLib.AccRialLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTotalItem = New FenletorLib.AccRialLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblRequestInItem = New FenletorLib.AccRialLabel()
        Me.lblRequestOutItem = New FenletorLib.AccRialLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblRequestOutSum = New FenletorLib.AccRialLabel()
        Me.lblRequestOutRem = New FenletorLib.AccRialLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblRequestInSum = New FenletorLib.AccRialLabel()
        Me.lblRequestInRem = New FenletorLib.AccRialLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlSelectionSum = New System.Windows.Forms.Panel()
        Me.btnCloseSum = New Telerik.WinControls.UI.RadButton()
        Me.btnShowSelected = New Telerik.WinControls.UI.RadButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblSelCount = New FenletorLib.AccRialLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lblSelRialRequestInSum = New FenletorLib.AccRialLabel()
        Me.lblSelRialRequestInRem = New FenletorLib.AccRialLabel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.lblSelRialRequestOutSum = New FenletorLib.AccRialLabel()
        Me.lblSelRialRequestOutRem = New FenletorLib.AccRialLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblSelRequestOutSum = New FenletorLib.AccRialLabel()
        Me.lblSelRequestOutRem = New FenletorLib.AccRialLabel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblSelRequestInSum = New FenletorLib.AccRialLabel()
        Me.lblSelRequestInRem = New FenletorLib.AccRialLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.daViwAccWareHouse = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miShowDoc = New System.Windows.Forms.MenuItem()
        Me.miSelect = New System.Windows.Forms.MenuItem()
        Me.miSearch = New System.Windows.Forms.MenuItem()
        Me.miShowFactor = New System.Windows.Forms.MenuItem()
        Me.dgcType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcWarehouseName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOtherTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFactorFee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFactorProfit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOrderTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcWarehouse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFactorNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter()
        Me.pnlUp.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.btnReload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.btnSaveList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDown.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.RadDropDownButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrint2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnShowDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlSelectionSum.SuspendLayout()
        CType(Me.btnCloseSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnShowSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'SqlDataAdapter1
        '
        SqlDataAdapter1.SelectCommand = Me.SqlCommand1
        SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ViwSellAndBuyForm1Document", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("TotalID", "TotalID"), New System.Data.Common.DataColumnMapping("ControlID", "ControlID"), New System.Data.Common.DataColumnMapping("DetailID1", "DetailID1"), New System.Data.Common.DataColumnMapping("DetailID2", "DetailID2"), New System.Data.Common.DataColumnMapping("Value", "Value"), New System.Data.Common.DataColumnMapping("Unit", "Unit"), New System.Data.Common.DataColumnMapping("Price", "Price"), New System.Data.Common.DataColumnMapping("TimeType", "TimeType"), New System.Data.Common.DataColumnMapping("Time", "Time"), New System.Data.Common.DataColumnMapping("TruckNo", "TruckNo"), New System.Data.Common.DataColumnMapping("Address", "Address"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("IsAdvanced", "IsAdvanced"), New System.Data.Common.DataColumnMapping("DocItemID", "DocItemID"), New System.Data.Common.DataColumnMapping("UpdateDate", "UpdateDate"), New System.Data.Common.DataColumnMapping("Updater", "Updater"), New System.Data.Common.DataColumnMapping("FactorNo", "FactorNo"), New System.Data.Common.DataColumnMapping("DocHeaderID", "DocHeaderID"), New System.Data.Common.DataColumnMapping("DocTotalID", "DocTotalID"), New System.Data.Common.DataColumnMapping("DocControlID", "DocControlID"), New System.Data.Common.DataColumnMapping("DocDetailID1", "DocDetailID1"), New System.Data.Common.DataColumnMapping("DocDetailID2", "DocDetailID2"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("DocDescription", "DocDescription"), New System.Data.Common.DataColumnMapping("Number", "Number"), New System.Data.Common.DataColumnMapping("DocDate", "DocDate"), New System.Data.Common.DataColumnMapping("ShowOrder", "ShowOrder"), New System.Data.Common.DataColumnMapping("UnitName", "UnitName"), New System.Data.Common.DataColumnMapping("Value2", "Value2"), New System.Data.Common.DataColumnMapping("Unit2", "Unit2"), New System.Data.Common.DataColumnMapping("UnitName2", "UnitName2")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = "SELECT     ViwSellAndBuyForm1Document.*" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         ViwSellAndBuyForm1Document With(NoLock)"
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=.;Initial Catalog=""SampleCompany 1386"";Integrated Security=True"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'pnlUp
        '
        Me.pnlUp.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlUp.Controls.Add(Me.pnlMsg)
        Me.pnlUp.Controls.Add(Me.Panel1)
        Me.pnlUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUp.Location = New System.Drawing.Point(0, 0)
        Me.pnlUp.Name = "pnlUp"
        Me.pnlUp.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlUp.Size = New System.Drawing.Size(884, 133)
        Me.pnlUp.TabIndex = 0
        '
        'pnlMsg
        '
        Me.pnlMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMsg.Controls.Add(Me.lblMsg)
        Me.pnlMsg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMsg.Location = New System.Drawing.Point(3, 97)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlMsg.Size = New System.Drawing.Size(878, 33)
        Me.pnlMsg.TabIndex = 27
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
        Me.lblMsg.Size = New System.Drawing.Size(874, 29)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.Text = "سیتبا نستیبال تاسیلب اتسیلب اتسیل بتالسیاتب سلیاتبل اتسیب سیب سیبhjjhgj"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnReload)
        Me.Panel1.Controls.Add(Me.lblFromValue)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.lblSortOn)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.cbSortOn)
        Me.Panel1.Controls.Add(Me.lblCoName)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.lblAccount)
        Me.Panel1.Controls.Add(Me.lblCode)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblFrom)
        Me.Panel1.Controls.Add(Me.lblToValue)
        Me.Panel1.Controls.Add(Me.lblTo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(878, 127)
        Me.Panel1.TabIndex = 1
        '
        'btnReload
        '
        Me.btnReload.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReload.Image = My.Resources.Resources.action_refresh_blue
        Me.btnReload.Location = New System.Drawing.Point(5, 43)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.btnReload.Size = New System.Drawing.Size(90, 24)
        Me.btnReload.TabIndex = 28
        Me.btnReload.Text = "بازسازی"
        Me.btnReload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'lblFromValue
        '
        Me.lblFromValue.BackColor = System.Drawing.Color.SlateGray
        Me.lblFromValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFromValue.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFromValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromValue.Location = New System.Drawing.Point(157, 80)
        Me.lblFromValue.Name = "lblFromValue"
        Me.lblFromValue.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFromValue.Size = New System.Drawing.Size(100, 27)
        Me.lblFromValue.TabIndex = 15
        Me.lblFromValue.Text = "9999/99/99"
        Me.lblFromValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.Beige
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(5, 5)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(170, 29)
        Me.txtSearch.TabIndex = 27
        '
        'lblSortOn
        '
        Me.lblSortOn.AutoSize = True
        Me.lblSortOn.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "WareSortOn", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblSortOn.ForeColor = System.Drawing.Color.Navy
        Me.lblSortOn.Location = New System.Drawing.Point(9, 58)
        Me.lblSortOn.Name = "lblSortOn"
        Me.lblSortOn.Size = New System.Drawing.Size(19, 21)
        Me.lblSortOn.TabIndex = 24
        Me.lblSortOn.Text = "3"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label19.Location = New System.Drawing.Point(761, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 23)
        Me.Label19.TabIndex = 23
        Me.Label19.Text = "مرتب سازی بر اساس:"
        '
        'cbSortOn
        '
        Me.cbSortOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSortOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSortOn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSortOn.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbSortOn.FormattingEnabled = True
        Me.cbSortOn.Items.AddRange(New Object() {"پیش فرض", "تاریخ، شماره، ایجاد زودتر", "تاریخ، نوع فرم، شماره، ایجاد زودتر", "تاریخ، ایجاد زودتر", "تاریخ،  نوع فرم، ایجاد زودتر", "ایجاد زودتر"})
        Me.cbSortOn.Location = New System.Drawing.Point(611, 28)
        Me.cbSortOn.Name = "cbSortOn"
        Me.cbSortOn.Size = New System.Drawing.Size(260, 26)
        Me.cbSortOn.TabIndex = 22
        '
        'lblCoName
        '
        Me.lblCoName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCoName.Font = New System.Drawing.Font("B Nazanin", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCoName.ForeColor = System.Drawing.Color.Yellow
        Me.lblCoName.Location = New System.Drawing.Point(0, 40)
        Me.lblCoName.Name = "lblCoName"
        Me.lblCoName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCoName.Size = New System.Drawing.Size(874, 32)
        Me.lblCoName.TabIndex = 13
        Me.lblCoName.Text = "شركت ..."
        Me.lblCoName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("B Titr", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(874, 40)
        Me.lblTitle.TabIndex = 12
        Me.lblTitle.Text = "دفتــــــــر كـــــــالا"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(784, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(90, 35)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "شرح حساب:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccount
        '
        Me.lblAccount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccount.BackColor = System.Drawing.Color.SlateGray
        Me.lblAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAccount.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAccount.Location = New System.Drawing.Point(319, 69)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAccount.Size = New System.Drawing.Size(463, 27)
        Me.lblAccount.TabIndex = 16
        Me.lblAccount.Text = "حساب"
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCode
        '
        Me.lblCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCode.BackColor = System.Drawing.Color.SlateGray
        Me.lblCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCode.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCode.Location = New System.Drawing.Point(319, 96)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCode.Size = New System.Drawing.Size(463, 27)
        Me.lblCode.TabIndex = 21
        Me.lblCode.Text = "حساب"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(784, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(95, 35)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "كد حساب:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFrom.ForeColor = System.Drawing.Color.White
        Me.lblFrom.Location = New System.Drawing.Point(252, 80)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFrom.Size = New System.Drawing.Size(68, 27)
        Me.lblFrom.TabIndex = 19
        Me.lblFrom.Text = "از تاریخ: "
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblToValue
        '
        Me.lblToValue.BackColor = System.Drawing.Color.SlateGray
        Me.lblToValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblToValue.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblToValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToValue.Location = New System.Drawing.Point(0, 80)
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
        Me.lblTo.ForeColor = System.Drawing.Color.White
        Me.lblTo.Location = New System.Drawing.Point(95, 80)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(68, 27)
        Me.lblTo.TabIndex = 17
        Me.lblTo.Text = "تا تاریخ: "
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.btnSaveList)
        Me.pnlMain.Controls.Add(Me.grdMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 133)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(884, 137)
        Me.pnlMain.TabIndex = 0
        '
        'btnSaveList
        '
        Me.btnSaveList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSaveList.Image = My.Resources.Resources.MS_Excel
        Me.btnSaveList.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveList.Location = New System.Drawing.Point(23, 1)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSaveList.Size = New System.Drawing.Size(24, 23)
        Me.btnSaveList.TabIndex = 20
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdMain.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcSelected, Me.Column1, Me.dgcWarehouseName, Me.dgcNumber, Me.dgcDate, Me.dgcCode, Me.dgcDescription, Me.dgcOtherTitle, Me.dgcIn, Me.dgcOut, Me.dgcPrice, Me.dgcFactorFee, Me.dgcTotalPrice, Me.dgcFactorProfit, Me.dgcRem, Me.dgcOrderTitle, Me.DetailDescription, Me.Description, Me.dgcWarehouse, Me.dgcFactorNum})
        Me.grdMain.CurrentRowIndex = -1
        Me.grdMain.DataMember = "ViwAccWarehouse"
        Me.grdMain.DataSource = Me.dsMain
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.EnabledExport = True
        Me.grdMain.HasIDField = False
        Me.grdMain.Location = New System.Drawing.Point(0, 0)
        Me.grdMain.MultiSelect = False
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RowHeadersVisible = False
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.ShowCellToolTips = False
        Me.grdMain.Size = New System.Drawing.Size(884, 137)
        Me.grdMain.TabIndex = 0
        Me.grdMain.VirtualMode = True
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
        Me.pnlDown.Controls.Add(Me.Panel2)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 270)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlDown.Size = New System.Drawing.Size(884, 120)
        Me.pnlDown.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.GroupBox6)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lblTotalItem)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.lblRequestInItem)
        Me.Panel2.Controls.Add(Me.lblRequestOutItem)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(878, 114)
        Me.Panel2.TabIndex = 19
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RadDropDownButton1)
        Me.Panel4.Controls.Add(Me.btnSearch)
        Me.Panel4.Controls.Add(Me.btnPrint2)
        Me.Panel4.Controls.Add(Me.btnPrint)
        Me.Panel4.Controls.Add(Me.btnSelect)
        Me.Panel4.Controls.Add(Me.btnShowDoc)
        Me.Panel4.Controls.Add(Me.btnEnd)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel4.Location = New System.Drawing.Point(0, 78)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me.Panel4.Size = New System.Drawing.Size(874, 32)
        Me.Panel4.TabIndex = 26
        '
        'RadDropDownButton1
        '
        Me.RadDropDownButton1.AutoSize = True
        Me.RadDropDownButton1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadDropDownButton1.DropDownDirection = Telerik.WinControls.UI.RadDirection.Up
        Me.RadDropDownButton1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadDropDownButton1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.btnGroupChange})
        Me.RadDropDownButton1.Location = New System.Drawing.Point(288, 3)
        Me.RadDropDownButton1.Name = "RadDropDownButton1"
        Me.RadDropDownButton1.Padding = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.RadDropDownButton1.Size = New System.Drawing.Size(116, 26)
        Me.RadDropDownButton1.SvgImageXml = Nothing
        Me.RadDropDownButton1.TabIndex = 27
        Me.RadDropDownButton1.Text = "عملیات گروهی"
        '
        'btnGroupChange
        '
        Me.btnGroupChange.AutoSize = True
        Me.btnGroupChange.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnGroupChange.Name = "btnGroupChange"
        Me.btnGroupChange.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnGroupChange.Text = "تغییر گروهی مقادیر رسید/حواله" & Global.Microsoft.VisualBasic.ChrW(8204) & "های انتخاب شده"
        Me.btnGroupChange.UseCompatibleTextRendering = False
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSearch.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(95, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(135, 26)
        Me.btnSearch.TabIndex = 11
        Me.btnSearch.Text = "F2 - جستجو"
        '
        'btnPrint2
        '
        Me.btnPrint2.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint2.Location = New System.Drawing.Point(404, 3)
        Me.btnPrint2.Name = "btnPrint2"
        Me.btnPrint2.Size = New System.Drawing.Size(85, 26)
        Me.btnPrint2.TabIndex = 25
        Me.btnPrint2.Text = "چاپ &2"
        '
        'btnPrint
        '
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(489, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(85, 26)
        Me.btnPrint.TabIndex = 17
        Me.btnPrint.Text = "چ&اپ 1"
        '
        'btnSelect
        '
        Me.btnSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSelect.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(574, 3)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(135, 26)
        Me.btnSelect.TabIndex = 12
        Me.btnSelect.Text = "Ins - انتخاب"
        '
        'btnShowDoc
        '
        Me.btnShowDoc.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShowDoc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShowDoc.Location = New System.Drawing.Point(709, 3)
        Me.btnShowDoc.Name = "btnShowDoc"
        Me.btnShowDoc.Size = New System.Drawing.Size(135, 26)
        Me.btnShowDoc.TabIndex = 13
        Me.btnShowDoc.Text = "Enter - سند"
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEnd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(30, 3)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(65, 26)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = "پایا&ن"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(47, -3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 17)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "مبلغ صادره"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(212, -3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 17)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "مبلغ وارده"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblRialRequestOutSum)
        Me.GroupBox5.Controls.Add(Me.lblRialRequestOutRem)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 65)
        Me.GroupBox5.TabIndex = 21
        Me.GroupBox5.TabStop = False
        '
        'lblRialRequestOutSum
        '
        Me.lblRialRequestOutSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRialRequestOutSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRialRequestOutSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRialRequestOutSum.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRialRequestOutSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRialRequestOutSum.Location = New System.Drawing.Point(3, 18)
        Me.lblRialRequestOutSum.Name = "lblRialRequestOutSum"
        Me.lblRialRequestOutSum.ReadOnly = True
        Me.lblRialRequestOutSum.Size = New System.Drawing.Size(154, 22)
        Me.lblRialRequestOutSum.TabIndex = 15
        Me.lblRialRequestOutSum.Text = "0"
        Me.lblRialRequestOutSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblRialRequestOutRem
        '
        Me.lblRialRequestOutRem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRialRequestOutRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRialRequestOutRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRialRequestOutRem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRialRequestOutRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRialRequestOutRem.Location = New System.Drawing.Point(3, 40)
        Me.lblRialRequestOutRem.Name = "lblRialRequestOutRem"
        Me.lblRialRequestOutRem.ReadOnly = True
        Me.lblRialRequestOutRem.Size = New System.Drawing.Size(154, 22)
        Me.lblRialRequestOutRem.TabIndex = 16
        Me.lblRialRequestOutRem.Text = "0"
        Me.lblRialRequestOutRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblRialRequestInSum)
        Me.GroupBox6.Controls.Add(Me.lblRialRequestInRem)
        Me.GroupBox6.Location = New System.Drawing.Point(169, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(160, 65)
        Me.GroupBox6.TabIndex = 22
        Me.GroupBox6.TabStop = False
        '
        'lblRialRequestInSum
        '
        Me.lblRialRequestInSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRialRequestInSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRialRequestInSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRialRequestInSum.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRialRequestInSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRialRequestInSum.Location = New System.Drawing.Point(3, 18)
        Me.lblRialRequestInSum.Name = "lblRialRequestInSum"
        Me.lblRialRequestInSum.ReadOnly = True
        Me.lblRialRequestInSum.Size = New System.Drawing.Size(154, 22)
        Me.lblRialRequestInSum.TabIndex = 17
        Me.lblRialRequestInSum.Text = "0"
        Me.lblRialRequestInSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblRialRequestInRem
        '
        Me.lblRialRequestInRem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRialRequestInRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRialRequestInRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRialRequestInRem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRialRequestInRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRialRequestInRem.Location = New System.Drawing.Point(3, 40)
        Me.lblRialRequestInRem.Name = "lblRialRequestInRem"
        Me.lblRialRequestInRem.ReadOnly = True
        Me.lblRialRequestInRem.Size = New System.Drawing.Size(154, 22)
        Me.lblRialRequestInRem.TabIndex = 18
        Me.lblRialRequestInRem.Text = "0"
        Me.lblRialRequestInRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(367, -3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 17)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "صادره"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(490, -3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 17)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "وارده"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalItem
        '
        Me.lblTotalItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalItem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblTotalItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTotalItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalItem.Location = New System.Drawing.Point(687, 57)
        Me.lblTotalItem.Name = "lblTotalItem"
        Me.lblTotalItem.ReadOnly = True
        Me.lblTotalItem.Size = New System.Drawing.Size(102, 22)
        Me.lblTotalItem.TabIndex = 16
        Me.lblTotalItem.Text = "0"
        Me.lblTotalItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(794, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 27)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "جمع بندها:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(794, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 27)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "بند صادره:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(794, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 27)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "بند وارده:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRequestInItem
        '
        Me.lblRequestInItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRequestInItem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestInItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestInItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestInItem.Location = New System.Drawing.Point(687, 4)
        Me.lblRequestInItem.Name = "lblRequestInItem"
        Me.lblRequestInItem.ReadOnly = True
        Me.lblRequestInItem.Size = New System.Drawing.Size(102, 22)
        Me.lblRequestInItem.TabIndex = 14
        Me.lblRequestInItem.Text = "0"
        Me.lblRequestInItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblRequestOutItem
        '
        Me.lblRequestOutItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRequestOutItem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestOutItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestOutItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestOutItem.Location = New System.Drawing.Point(687, 30)
        Me.lblRequestOutItem.Name = "lblRequestOutItem"
        Me.lblRequestOutItem.ReadOnly = True
        Me.lblRequestOutItem.Size = New System.Drawing.Size(102, 22)
        Me.lblRequestOutItem.TabIndex = 15
        Me.lblRequestOutItem.Text = "0"
        Me.lblRequestOutItem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(575, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 27)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "مانده:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblRequestOutSum)
        Me.GroupBox1.Controls.Add(Me.lblRequestOutRem)
        Me.GroupBox1.Location = New System.Drawing.Point(332, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(120, 65)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblRequestOutSum
        '
        Me.lblRequestOutSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestOutSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestOutSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestOutSum.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestOutSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestOutSum.Location = New System.Drawing.Point(3, 18)
        Me.lblRequestOutSum.Name = "lblRequestOutSum"
        Me.lblRequestOutSum.ReadOnly = True
        Me.lblRequestOutSum.Size = New System.Drawing.Size(114, 22)
        Me.lblRequestOutSum.TabIndex = 15
        Me.lblRequestOutSum.Text = "0"
        Me.lblRequestOutSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblRequestOutRem
        '
        Me.lblRequestOutRem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestOutRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestOutRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestOutRem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestOutRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestOutRem.Location = New System.Drawing.Point(3, 40)
        Me.lblRequestOutRem.Name = "lblRequestOutRem"
        Me.lblRequestOutRem.ReadOnly = True
        Me.lblRequestOutRem.Size = New System.Drawing.Size(114, 22)
        Me.lblRequestOutRem.TabIndex = 16
        Me.lblRequestOutRem.Text = "0"
        Me.lblRequestOutRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblRequestInSum)
        Me.GroupBox2.Controls.Add(Me.lblRequestInRem)
        Me.GroupBox2.Location = New System.Drawing.Point(455, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(120, 65)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'lblRequestInSum
        '
        Me.lblRequestInSum.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestInSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestInSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestInSum.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestInSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestInSum.Location = New System.Drawing.Point(3, 18)
        Me.lblRequestInSum.Name = "lblRequestInSum"
        Me.lblRequestInSum.ReadOnly = True
        Me.lblRequestInSum.Size = New System.Drawing.Size(114, 22)
        Me.lblRequestInSum.TabIndex = 17
        Me.lblRequestInSum.Text = "0"
        Me.lblRequestInSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblRequestInRem
        '
        Me.lblRequestInRem.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblRequestInRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRequestInRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRequestInRem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRequestInRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRequestInRem.Location = New System.Drawing.Point(3, 40)
        Me.lblRequestInRem.Name = "lblRequestInRem"
        Me.lblRequestInRem.ReadOnly = True
        Me.lblRequestInRem.Size = New System.Drawing.Size(114, 22)
        Me.lblRequestInRem.TabIndex = 18
        Me.lblRequestInRem.Text = "0"
        Me.lblRequestInRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(575, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 27)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "جمـع:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlSelectionSum
        '
        Me.pnlSelectionSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSelectionSum.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlSelectionSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelectionSum.Controls.Add(Me.btnCloseSum)
        Me.pnlSelectionSum.Controls.Add(Me.btnShowSelected)
        Me.pnlSelectionSum.Controls.Add(Me.Panel3)
        Me.pnlSelectionSum.Controls.Add(Me.Label5)
        Me.pnlSelectionSum.Location = New System.Drawing.Point(234, 264)
        Me.pnlSelectionSum.Name = "pnlSelectionSum"
        Me.pnlSelectionSum.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlSelectionSum.Size = New System.Drawing.Size(636, 100)
        Me.pnlSelectionSum.TabIndex = 18
        Me.pnlSelectionSum.Visible = False
        '
        'btnCloseSum
        '
        Me.btnCloseSum.ForeColor = System.Drawing.Color.White
        Me.btnCloseSum.Image = My.Resources.Resources.Cancel
        Me.btnCloseSum.Location = New System.Drawing.Point(1, -1)
        Me.btnCloseSum.Name = "btnCloseSum"
        Me.btnCloseSum.Size = New System.Drawing.Size(23, 23)
        Me.btnCloseSum.TabIndex = 32
        '
        'btnShowSelected
        '
        Me.btnShowSelected.BackColor = System.Drawing.Color.Gold
        Me.btnShowSelected.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowSelected.ForeColor = System.Drawing.Color.Navy
        Me.btnShowSelected.Location = New System.Drawing.Point(523, -1)
        Me.btnShowSelected.Name = "btnShowSelected"
        Me.btnShowSelected.Size = New System.Drawing.Size(110, 25)
        Me.btnShowSelected.TabIndex = 19
        Me.btnShowSelected.Text = "انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(8204) & "ها"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gold
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.lblSelCount)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.GroupBox7)
        Me.Panel3.Controls.Add(Me.GroupBox8)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(2, 21)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(630, 75)
        Me.Panel3.TabIndex = 0
        '
        'lblSelCount
        '
        Me.lblSelCount.BackColor = System.Drawing.Color.Gold
        Me.lblSelCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelCount.ForeColor = System.Drawing.Color.Black
        Me.lblSelCount.Location = New System.Drawing.Point(569, 3)
        Me.lblSelCount.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSelCount.Name = "lblSelCount"
        Me.lblSelCount.ReadOnly = True
        Me.lblSelCount.Size = New System.Drawing.Size(60, 22)
        Me.lblSelCount.TabIndex = 19
        Me.lblSelCount.Text = "0"
        Me.lblSelCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSelCount.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Olive
        Me.Label17.Location = New System.Drawing.Point(207, -1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 17)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "مبلغ وارده"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Olive
        Me.Label18.Location = New System.Drawing.Point(43, -1)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 17)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "مبلغ صادره"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Gold
        Me.GroupBox7.Controls.Add(Me.lblSelRialRequestInSum)
        Me.GroupBox7.Controls.Add(Me.lblSelRialRequestInRem)
        Me.GroupBox7.Location = New System.Drawing.Point(165, 9)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(160, 62)
        Me.GroupBox7.TabIndex = 23
        Me.GroupBox7.TabStop = False
        '
        'lblSelRialRequestInSum
        '
        Me.lblSelRialRequestInSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelRialRequestInSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRialRequestInSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRialRequestInSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelRialRequestInSum.Location = New System.Drawing.Point(3, 15)
        Me.lblSelRialRequestInSum.Name = "lblSelRialRequestInSum"
        Me.lblSelRialRequestInSum.ReadOnly = True
        Me.lblSelRialRequestInSum.Size = New System.Drawing.Size(154, 22)
        Me.lblSelRialRequestInSum.TabIndex = 17
        Me.lblSelRialRequestInSum.Text = "0"
        Me.lblSelRialRequestInSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelRialRequestInRem
        '
        Me.lblSelRialRequestInRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelRialRequestInRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRialRequestInRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRialRequestInRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelRialRequestInRem.Location = New System.Drawing.Point(3, 37)
        Me.lblSelRialRequestInRem.Name = "lblSelRialRequestInRem"
        Me.lblSelRialRequestInRem.ReadOnly = True
        Me.lblSelRialRequestInRem.Size = New System.Drawing.Size(154, 22)
        Me.lblSelRialRequestInRem.TabIndex = 18
        Me.lblSelRialRequestInRem.Text = "0"
        Me.lblSelRialRequestInRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Gold
        Me.GroupBox8.Controls.Add(Me.lblSelRialRequestOutSum)
        Me.GroupBox8.Controls.Add(Me.lblSelRialRequestOutRem)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 9)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(160, 62)
        Me.GroupBox8.TabIndex = 22
        Me.GroupBox8.TabStop = False
        '
        'lblSelRialRequestOutSum
        '
        Me.lblSelRialRequestOutSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelRialRequestOutSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRialRequestOutSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRialRequestOutSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelRialRequestOutSum.Location = New System.Drawing.Point(3, 15)
        Me.lblSelRialRequestOutSum.Name = "lblSelRialRequestOutSum"
        Me.lblSelRialRequestOutSum.ReadOnly = True
        Me.lblSelRialRequestOutSum.Size = New System.Drawing.Size(154, 22)
        Me.lblSelRialRequestOutSum.TabIndex = 15
        Me.lblSelRialRequestOutSum.Text = "0"
        Me.lblSelRialRequestOutSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelRialRequestOutRem
        '
        Me.lblSelRialRequestOutRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelRialRequestOutRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRialRequestOutRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRialRequestOutRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelRialRequestOutRem.Location = New System.Drawing.Point(3, 37)
        Me.lblSelRialRequestOutRem.Name = "lblSelRialRequestOutRem"
        Me.lblSelRialRequestOutRem.ReadOnly = True
        Me.lblSelRialRequestOutRem.Size = New System.Drawing.Size(154, 22)
        Me.lblSelRialRequestOutRem.TabIndex = 16
        Me.lblSelRialRequestOutRem.Text = "0"
        Me.lblSelRialRequestOutRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Olive
        Me.Label2.Location = New System.Drawing.Point(486, -1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "وارده"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Olive
        Me.Label4.Location = New System.Drawing.Point(361, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 17)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "صادره"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Olive
        Me.Label6.Location = New System.Drawing.Point(571, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 17)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "مانده:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Olive
        Me.Label13.Location = New System.Drawing.Point(571, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 17)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "جمـع:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gold
        Me.GroupBox3.Controls.Add(Me.lblSelRequestOutSum)
        Me.GroupBox3.Controls.Add(Me.lblSelRequestOutRem)
        Me.GroupBox3.Location = New System.Drawing.Point(327, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(120, 62)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        '
        'lblSelRequestOutSum
        '
        Me.lblSelRequestOutSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelRequestOutSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRequestOutSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRequestOutSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelRequestOutSum.Location = New System.Drawing.Point(3, 15)
        Me.lblSelRequestOutSum.Name = "lblSelRequestOutSum"
        Me.lblSelRequestOutSum.ReadOnly = True
        Me.lblSelRequestOutSum.Size = New System.Drawing.Size(114, 22)
        Me.lblSelRequestOutSum.TabIndex = 15
        Me.lblSelRequestOutSum.Text = "0"
        Me.lblSelRequestOutSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelRequestOutRem
        '
        Me.lblSelRequestOutRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelRequestOutRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRequestOutRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRequestOutRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelRequestOutRem.Location = New System.Drawing.Point(3, 37)
        Me.lblSelRequestOutRem.Name = "lblSelRequestOutRem"
        Me.lblSelRequestOutRem.ReadOnly = True
        Me.lblSelRequestOutRem.Size = New System.Drawing.Size(114, 22)
        Me.lblSelRequestOutRem.TabIndex = 16
        Me.lblSelRequestOutRem.Text = "0"
        Me.lblSelRequestOutRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gold
        Me.GroupBox4.Controls.Add(Me.lblSelRequestInSum)
        Me.GroupBox4.Controls.Add(Me.lblSelRequestInRem)
        Me.GroupBox4.Location = New System.Drawing.Point(450, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(120, 62)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        '
        'lblSelRequestInSum
        '
        Me.lblSelRequestInSum.BackColor = System.Drawing.Color.Gold
        Me.lblSelRequestInSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRequestInSum.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRequestInSum.ForeColor = System.Drawing.Color.Black
        Me.lblSelRequestInSum.Location = New System.Drawing.Point(3, 15)
        Me.lblSelRequestInSum.Name = "lblSelRequestInSum"
        Me.lblSelRequestInSum.ReadOnly = True
        Me.lblSelRequestInSum.Size = New System.Drawing.Size(114, 22)
        Me.lblSelRequestInSum.TabIndex = 17
        Me.lblSelRequestInSum.Text = "0"
        Me.lblSelRequestInSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblSelRequestInRem
        '
        Me.lblSelRequestInRem.BackColor = System.Drawing.Color.Gold
        Me.lblSelRequestInRem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSelRequestInRem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelRequestInRem.ForeColor = System.Drawing.Color.Black
        Me.lblSelRequestInRem.Location = New System.Drawing.Point(3, 37)
        Me.lblSelRequestInRem.Name = "lblSelRequestInRem"
        Me.lblSelRequestInRem.ReadOnly = True
        Me.lblSelRequestInRem.Size = New System.Drawing.Size(114, 22)
        Me.lblSelRequestInRem.TabIndex = 18
        Me.lblSelRequestInRem.Text = "0"
        Me.lblSelRequestInRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(2, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(630, 19)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "جمع انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(8204) & "ها"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'daViwAccWareHouse
        '
        Me.daViwAccWareHouse.SelectCommand = Me.SqlSelectCommand1
        Me.daViwAccWareHouse.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ViwAccWareHouse", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("InOrOut", "InOrOut"), New System.Data.Common.DataColumnMapping("Number", "Number"), New System.Data.Common.DataColumnMapping("UserNumber", "UserNumber"), New System.Data.Common.DataColumnMapping("Date", "Date"), New System.Data.Common.DataColumnMapping("DatePer", "DatePer"), New System.Data.Common.DataColumnMapping("WarehouseNo", "WarehouseNo"), New System.Data.Common.DataColumnMapping("PersonTotalID", "PersonTotalID"), New System.Data.Common.DataColumnMapping("PersonControlID", "PersonControlID"), New System.Data.Common.DataColumnMapping("PersonDetailID1", "PersonDetailID1"), New System.Data.Common.DataColumnMapping("PersonDetailID2", "PersonDetailID2"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("UpdateDate", "UpdateDate"), New System.Data.Common.DataColumnMapping("Updater", "Updater"), New System.Data.Common.DataColumnMapping("PersonTitle", "PersonTitle"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("WarehouseID", "WarehouseID"), New System.Data.Common.DataColumnMapping("Request", "Request"), New System.Data.Common.DataColumnMapping("NetPrice", "NetPrice"), New System.Data.Common.DataColumnMapping("TotalPrice", "TotalPrice"), New System.Data.Common.DataColumnMapping("RequestUnit", "RequestUnit"), New System.Data.Common.DataColumnMapping("UnitName", "UnitName"), New System.Data.Common.DataColumnMapping("5", "OrderTitle"), New System.Data.Common.DataColumnMapping("OrderTotalID", "OrderTotalID"), New System.Data.Common.DataColumnMapping("OrderControlID", "OrderControlID"), New System.Data.Common.DataColumnMapping("OrderDetailID1", "OrderDetailID1"), New System.Data.Common.DataColumnMapping("OrderDetailID2", "OrderDetailID2"), New System.Data.Common.DataColumnMapping("RequestIn", "RequestIn"), New System.Data.Common.DataColumnMapping("RequestOut", "RequestOut"), New System.Data.Common.DataColumnMapping("DocItemID", "DocItemID"), New System.Data.Common.DataColumnMapping("DocHeaderID", "DocHeaderID"), New System.Data.Common.DataColumnMapping("Status", "Status"), New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("Unit2", "Unit2"), New System.Data.Common.DataColumnMapping("Value2", "Value2"), New System.Data.Common.DataColumnMapping("Unit2Name", "Unit2Name"), New System.Data.Common.DataColumnMapping("RequestIn2", "RequestIn2"), New System.Data.Common.DataColumnMapping("RequestOut2", "RequestOut2")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT * FROM ViwAccWareHouse With(NoLock)"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miShowDoc, Me.miSelect, Me.miSearch, Me.miShowFactor})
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
        'miShowFactor
        '
        Me.miShowFactor.Index = 3
        Me.miShowFactor.Text = "نمایش فاکتور"
        '
        'dgcType
        '
        Me.dgcType.DataPropertyName = "Type"
        Me.dgcType.HeaderText = "نوع"
        Me.dgcType.Name = "dgcType"
        Me.dgcType.ReadOnly = True
        Me.dgcType.Width = 5
        '
        'dgcSelected
        '
        Me.dgcSelected.DataPropertyName = "Selected"
        Me.dgcSelected.HeaderText = ""
        Me.dgcSelected.Name = "dgcSelected"
        Me.dgcSelected.ReadOnly = True
        Me.dgcSelected.Width = 30
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "InOrOut"
        Me.Column1.HeaderText = "نوع"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'dgcWarehouseName
        '
        Me.dgcWarehouseName.DataPropertyName = "WarehouseName"
        Me.dgcWarehouseName.HeaderText = "انبار"
        Me.dgcWarehouseName.Name = "dgcWarehouseName"
        Me.dgcWarehouseName.ReadOnly = True
        '
        'dgcNumber
        '
        Me.dgcNumber.DataPropertyName = "Number"
        Me.dgcNumber.HeaderText = "شماره"
        Me.dgcNumber.Name = "dgcNumber"
        Me.dgcNumber.ReadOnly = True
        Me.dgcNumber.Width = 70
        '
        'dgcDate
        '
        Me.dgcDate.DataPropertyName = "DatePer"
        Me.dgcDate.HeaderText = "تاریخ"
        Me.dgcDate.Name = "dgcDate"
        Me.dgcDate.ReadOnly = True
        Me.dgcDate.Width = 80
        '
        'dgcCode
        '
        Me.dgcCode.DataPropertyName = "Code"
        Me.dgcCode.HeaderText = "كـد"
        Me.dgcCode.Name = "dgcCode"
        Me.dgcCode.ReadOnly = True
        Me.dgcCode.Width = 80
        '
        'dgcDescription
        '
        Me.dgcDescription.DataPropertyName = "PersonTitle"
        Me.dgcDescription.HeaderText = "شـــــــرح"
        Me.dgcDescription.Name = "dgcDescription"
        Me.dgcDescription.ReadOnly = True
        Me.dgcDescription.Width = 180
        '
        'dgcOtherTitle
        '
        Me.dgcOtherTitle.DataPropertyName = "OtherTitle"
        Me.dgcOtherTitle.HeaderText = "مركزهزینه"
        Me.dgcOtherTitle.Name = "dgcOtherTitle"
        Me.dgcOtherTitle.ReadOnly = True
        Me.dgcOtherTitle.Width = 75
        '
        'dgcIn
        '
        Me.dgcIn.DataPropertyName = "RequestIn"
        DataGridViewCellStyle7.Format = "#,#.##;(#,#.##);0"
        Me.dgcIn.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcIn.HeaderText = "وارده"
        Me.dgcIn.Name = "dgcIn"
        Me.dgcIn.ReadOnly = True
        Me.dgcIn.Width = 101
        '
        'dgcOut
        '
        Me.dgcOut.DataPropertyName = "RequestOut"
        DataGridViewCellStyle8.Format = "#,#.##;(#,#.##);0"
        Me.dgcOut.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcOut.HeaderText = "صادره"
        Me.dgcOut.Name = "dgcOut"
        Me.dgcOut.ReadOnly = True
        Me.dgcOut.Width = 101
        '
        'dgcPrice
        '
        Me.dgcPrice.DataPropertyName = "NetPrice"
        DataGridViewCellStyle9.Format = "#,#.##;(#,#.##);0"
        Me.dgcPrice.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcPrice.HeaderText = "فی"
        Me.dgcPrice.Name = "dgcPrice"
        Me.dgcPrice.ReadOnly = True
        Me.dgcPrice.Width = 101
        '
        'dgcFactorFee
        '
        Me.dgcFactorFee.DataPropertyName = "FactorFee"
        Me.dgcFactorFee.HeaderText = "فی فروش"
        Me.dgcFactorFee.Name = "dgcFactorFee"
        Me.dgcFactorFee.ReadOnly = True
        Me.dgcFactorFee.Visible = False
        '
        'dgcTotalPrice
        '
        Me.dgcTotalPrice.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle10.Format = "#,#;(#,#)"
        Me.dgcTotalPrice.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcTotalPrice.HeaderText = "مبلغ كل"
        Me.dgcTotalPrice.Name = "dgcTotalPrice"
        Me.dgcTotalPrice.ReadOnly = True
        Me.dgcTotalPrice.Width = 140
        '
        'dgcFactorProfit
        '
        Me.dgcFactorProfit.DataPropertyName = "FactorProfit"
        Me.dgcFactorProfit.HeaderText = "سود فروش"
        Me.dgcFactorProfit.Name = "dgcFactorProfit"
        Me.dgcFactorProfit.ReadOnly = True
        Me.dgcFactorProfit.Visible = False
        '
        'dgcRem
        '
        Me.dgcRem.DataPropertyName = "RequestRem"
        DataGridViewCellStyle11.Format = "#,#;(#,#)"
        Me.dgcRem.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcRem.HeaderText = "مانده"
        Me.dgcRem.Name = "dgcRem"
        Me.dgcRem.ReadOnly = True
        Me.dgcRem.Width = 75
        '
        'dgcOrderTitle
        '
        Me.dgcOrderTitle.DataPropertyName = "OrderTitle"
        Me.dgcOrderTitle.HeaderText = "کالا"
        Me.dgcOrderTitle.Name = "dgcOrderTitle"
        Me.dgcOrderTitle.ReadOnly = True
        Me.dgcOrderTitle.Width = 120
        '
        'DetailDescription
        '
        Me.DetailDescription.DataPropertyName = "DetailDescription"
        Me.DetailDescription.HeaderText = "توضیحات کالا"
        Me.DetailDescription.Name = "DetailDescription"
        Me.DetailDescription.ReadOnly = True
        Me.DetailDescription.Width = 120
        '
        'Description
        '
        Me.Description.DataPropertyName = "Description"
        Me.Description.HeaderText = "توضیحات فرم"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Width = 120
        '
        'dgcWarehouse
        '
        Me.dgcWarehouse.DataPropertyName = "WarehouseNo"
        Me.dgcWarehouse.HeaderText = "ش انبار"
        Me.dgcWarehouse.Name = "dgcWarehouse"
        Me.dgcWarehouse.ReadOnly = True
        Me.dgcWarehouse.Width = 65
        '
        'dgcFactorNum
        '
        Me.dgcFactorNum.DataPropertyName = "FactorNum"
        Me.dgcFactorNum.HeaderText = "فاکتور"
        Me.dgcFactorNum.Name = "dgcFactorNum"
        Me.dgcFactorNum.ReadOnly = True
        '
        'WarehouseShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(884, 390)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.pnlSelectionSum)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlUp)
        Me.Controls.Add(Me.pnlDown)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MinimumSize = New System.Drawing.Size(700, 300)
        Me.Name = "WarehouseShow"
        Me.Text = "نمایش دفتر كالا"
        Me.pnlUp.ResumeLayout(False)
        Me.pnlMsg.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.btnReload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.btnSaveList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDown.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.RadDropDownButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrint2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnShowDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlSelectionSum.ResumeLayout(False)
        CType(Me.btnCloseSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnShowSelected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
