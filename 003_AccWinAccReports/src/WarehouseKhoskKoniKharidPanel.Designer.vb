<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarehouseKhoskKoniKharidPanel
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

    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grdRegion As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents rbByDocNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbByDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtDocTo As FenletorLib.azNumericUpDown
    Friend WithEvents txtDocFrom As FenletorLib.azNumericUpDown
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents pnlByDocNo As System.Windows.Forms.Panel
    Friend WithEvents pnlByDate As System.Windows.Forms.Panel
    Friend WithEvents miShow As System.Windows.Forms.MenuItem
    Friend WithEvents miPrint As System.Windows.Forms.MenuItem
    Private WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents acAccount As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents daViwAccWareHouse As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Private WithEvents daViwSellAndBuyForm1Document As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cbUseUnit2 As System.Windows.Forms.CheckBox
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents acPerson As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbShowOrderTitle As System.Windows.Forms.CheckBox
    Public WithEvents cbShowOrderCode As System.Windows.Forms.CheckBox
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim PersianDate1 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Dim PersianDate2 As FenletorLib.PersianDate = New FenletorLib.PersianDate()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grdRegion = New System.Windows.Forms.GroupBox()
        Me.txtWarehouse = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlByDocNo = New System.Windows.Forms.Panel()
        Me.txtDocTo = New FenletorLib.azNumericUpDown()
        Me.txtDocFrom = New FenletorLib.azNumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlByDate = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbByDocNo = New System.Windows.Forms.RadioButton()
        Me.rbByDate = New System.Windows.Forms.RadioButton()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miShow = New System.Windows.Forms.MenuItem()
        Me.miPrint = New System.Windows.Forms.MenuItem()
        Me.acAccount = New AccWin.AccTools.AccAccountFull()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.daViwAccWareHouse = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daViwSellAndBuyForm1Document = New System.Data.SqlClient.SqlDataAdapter()
        Me.acPerson = New AccWin.AccTools.AccAccountFull()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbShowOrderTitle = New System.Windows.Forms.CheckBox()
        Me.cbShowOrderCode = New System.Windows.Forms.CheckBox()
        Me.cbUseUnit2 = New System.Windows.Forms.CheckBox()
        Me.pnlKeys.SuspendLayout()
        Me.grdRegion.SuspendLayout()
        Me.pnlByDocNo.SuspendLayout()
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKeys.Controls.Add(Me.btnPrint)
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(5, 248)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(30, 1, 30, 2)
        Me.pnlKeys.Size = New System.Drawing.Size(669, 38)
        Me.pnlKeys.TabIndex = 2
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Location = New System.Drawing.Point(428, 1)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(103, 31)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "F11 - چ&اپ"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.SystemColors.Control
        Me.btnShow.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShow.Location = New System.Drawing.Point(531, 1)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(104, 31)
        Me.btnShow.TabIndex = 0
        Me.btnShow.Text = "F10 - ن&مایش"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(30, 1)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 31)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'grdRegion
        '
        Me.grdRegion.BackColor = System.Drawing.SystemColors.Control
        Me.grdRegion.Controls.Add(Me.txtWarehouse)
        Me.grdRegion.Controls.Add(Me.Label15)
        Me.grdRegion.Controls.Add(Me.Label6)
        Me.grdRegion.Controls.Add(Me.pnlByDocNo)
        Me.grdRegion.Controls.Add(Me.pnlByDate)
        Me.grdRegion.Controls.Add(Me.rbByDocNo)
        Me.grdRegion.Controls.Add(Me.rbByDate)
        Me.grdRegion.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdRegion.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdRegion.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grdRegion.Location = New System.Drawing.Point(5, 0)
        Me.grdRegion.Name = "grdRegion"
        Me.grdRegion.Size = New System.Drawing.Size(669, 134)
        Me.grdRegion.TabIndex = 3
        Me.grdRegion.TabStop = False
        Me.grdRegion.Text = "محدوده گزارش‌گیری"
        '
        'txtWarehouse
        '
        Me.txtWarehouse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarehouse.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.txtWarehouse.Location = New System.Drawing.Point(254, 102)
        Me.txtWarehouse.Name = "txtWarehouse"
        Me.txtWarehouse.Size = New System.Drawing.Size(359, 27)
        Me.txtWarehouse.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 102)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(254, 27)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "(با «و» جدا شوند - برای همه، خالی باشد)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(610, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 29)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "انبار&ها:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlByDocNo
        '
        Me.pnlByDocNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDocNo.Controls.Add(Me.txtDocTo)
        Me.pnlByDocNo.Controls.Add(Me.txtDocFrom)
        Me.pnlByDocNo.Controls.Add(Me.Label3)
        Me.pnlByDocNo.Controls.Add(Me.Label4)
        Me.pnlByDocNo.Location = New System.Drawing.Point(100, 63)
        Me.pnlByDocNo.Name = "pnlByDocNo"
        Me.pnlByDocNo.Size = New System.Drawing.Size(441, 36)
        Me.pnlByDocNo.TabIndex = 6
        '
        'txtDocTo
        '
        Me.txtDocTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDocTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocTo.Location = New System.Drawing.Point(9, 6)
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(135, 27)
        Me.txtDocTo.TabIndex = 3
        '
        'txtDocFrom
        '
        Me.txtDocFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDocFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocFrom.Location = New System.Drawing.Point(230, 6)
        Me.txtDocFrom.Name = "txtDocFrom"
        Me.txtDocFrom.Size = New System.Drawing.Size(134, 27)
        Me.txtDocFrom.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(144, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 27)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "تا سـند:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(364, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 27)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "از سـند:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlByDate
        '
        Me.pnlByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlByDate.Controls.Add(Me.Label1)
        Me.pnlByDate.Controls.Add(Me.txtDateTo)
        Me.pnlByDate.Controls.Add(Me.txtDateFrom)
        Me.pnlByDate.Controls.Add(Me.Label2)
        Me.pnlByDate.Location = New System.Drawing.Point(100, 27)
        Me.pnlByDate.Name = "pnlByDate"
        Me.pnlByDate.Size = New System.Drawing.Size(441, 36)
        Me.pnlByDate.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(364, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "از تاریخ: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateTo
        '
        Me.txtDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        PersianDate1.GeorgianValue = New Date(2006, 2, 17, 22, 24, 4, 406)
        Me.txtDateTo.DateValue = PersianDate1
        Me.txtDateTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateTo.GeorgianStr = "2006/02/17"
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(9, 4)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(139, 27)
        Me.txtDateTo.TabIndex = 3
        '
        'txtDateFrom
        '
        Me.txtDateFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        PersianDate2.GeorgianValue = New Date(2006, 2, 17, 22, 24, 4, 421)
        Me.txtDateFrom.DateValue = PersianDate2
        Me.txtDateFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateFrom.GeorgianStr = "2006/02/17"
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(225, 4)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(139, 27)
        Me.txtDateFrom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(146, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 27)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تا تاریخ: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbByDocNo
        '
        Me.rbByDocNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByDocNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByDocNo.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbByDocNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByDocNo.Location = New System.Drawing.Point(536, 68)
        Me.rbByDocNo.Name = "rbByDocNo"
        Me.rbByDocNo.Size = New System.Drawing.Size(125, 27)
        Me.rbByDocNo.TabIndex = 4
        Me.rbByDocNo.Text = "بر اساس &سند:"
        '
        'rbByDate
        '
        Me.rbByDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbByDate.Checked = True
        Me.rbByDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByDate.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbByDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByDate.Location = New System.Drawing.Point(536, 32)
        Me.rbByDate.Name = "rbByDate"
        Me.rbByDate.Size = New System.Drawing.Size(125, 27)
        Me.rbByDate.TabIndex = 3
        Me.rbByDate.TabStop = True
        Me.rbByDate.Text = "بر اساس تاری&خ:"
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
        Me.acAccount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.acAccount.BackColor = System.Drawing.SystemColors.Control
        Me.acAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acAccount.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acAccount.CommType = AccWin.AccTools.AccTypes.CommitteeType1.[Public]
        Me.acAccount.ControlIDs = Nothing
        Me.acAccount.Detail1IDs = Nothing
        Me.acAccount.Detail2IDs = Nothing
        Me.acAccount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acAccount.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.acAccount.Location = New System.Drawing.Point(4, 175)
        Me.acAccount.Name = "acAccount"
        Me.acAccount.ReadOnly = False
        Me.acAccount.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acAccount.RemaiderLabel = "مانده:"
        Me.acAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acAccount.SelectedRow = Nothing
        Me.acAccount.SelectionLevel = 0
        Me.acAccount.SelectLeaf = False
        Me.acAccount.ShowList = True
        Me.acAccount.ShowRemainder = False
        Me.acAccount.Size = New System.Drawing.Size(601, 27)
        Me.acAccount.TabIndex = 1
        Me.acAccount.TotalIDs = Nothing
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(606, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 27)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "نام &كالا:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'daViwAccWareHouse
        '
        Me.daViwAccWareHouse.SelectCommand = Me.SqlCommand1
        Me.daViwAccWareHouse.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ViwAccWareHouse", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("InOrOut", "InOrOut"), New System.Data.Common.DataColumnMapping("Number", "Number"), New System.Data.Common.DataColumnMapping("UserNumber", "UserNumber"), New System.Data.Common.DataColumnMapping("Date", "Date"), New System.Data.Common.DataColumnMapping("DatePer", "DatePer"), New System.Data.Common.DataColumnMapping("WarehouseNo", "WarehouseNo"), New System.Data.Common.DataColumnMapping("PersonTotalID", "PersonTotalID"), New System.Data.Common.DataColumnMapping("PersonControlID", "PersonControlID"), New System.Data.Common.DataColumnMapping("PersonDetailID1", "PersonDetailID1"), New System.Data.Common.DataColumnMapping("PersonDetailID2", "PersonDetailID2"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("UpdateDate", "UpdateDate"), New System.Data.Common.DataColumnMapping("Updater", "Updater"), New System.Data.Common.DataColumnMapping("PersonTitle", "PersonTitle"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("WarehouseID", "WarehouseID"), New System.Data.Common.DataColumnMapping("Request", "Request"), New System.Data.Common.DataColumnMapping("NetPrice", "NetPrice"), New System.Data.Common.DataColumnMapping("TotalPrice", "TotalPrice"), New System.Data.Common.DataColumnMapping("RequestUnit", "RequestUnit"), New System.Data.Common.DataColumnMapping("UnitName", "UnitName"), New System.Data.Common.DataColumnMapping("OrderTitle", "OrderTitle"), New System.Data.Common.DataColumnMapping("OrderTotalID", "OrderTotalID"), New System.Data.Common.DataColumnMapping("OrderControlID", "OrderControlID"), New System.Data.Common.DataColumnMapping("OrderDetailID1", "OrderDetailID1"), New System.Data.Common.DataColumnMapping("OrderDetailID2", "OrderDetailID2"), New System.Data.Common.DataColumnMapping("RequestIn", "RequestIn"), New System.Data.Common.DataColumnMapping("RequestOut", "RequestOut"), New System.Data.Common.DataColumnMapping("DocItemID", "DocItemID"), New System.Data.Common.DataColumnMapping("DocHeaderID", "DocHeaderID"), New System.Data.Common.DataColumnMapping("Status", "Status"), New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("Unit2", "Unit2"), New System.Data.Common.DataColumnMapping("Value2", "Value2"), New System.Data.Common.DataColumnMapping("Unit2Name", "Unit2Name"), New System.Data.Common.DataColumnMapping("RequestIn2", "RequestIn2"), New System.Data.Common.DataColumnMapping("RequestOut2", "RequestOut2"), New System.Data.Common.DataColumnMapping("UsedDocNumber", "UsedDocNumber"), New System.Data.Common.DataColumnMapping("DocNumber", "DocNumber"), New System.Data.Common.DataColumnMapping("OtherTotalID", "OtherTotalID"), New System.Data.Common.DataColumnMapping("OtherControlID", "OtherControlID"), New System.Data.Common.DataColumnMapping("OtherDetailID1", "OtherDetailID1"), New System.Data.Common.DataColumnMapping("OtherDetailID2", "OtherDetailID2"), New System.Data.Common.DataColumnMapping("OtherTitle", "OtherTitle"), New System.Data.Common.DataColumnMapping("WarehouseIDTo", "WarehouseIDTo"), New System.Data.Common.DataColumnMapping("FactorID", "FactorID"), New System.Data.Common.DataColumnMapping("FromFactor", "FromFactor")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = "SELECT * FROM ViwAccWareHouse with(NoLock)"
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=.;Initial Catalog=""Accounting 1386"";Integrated Security=True"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand2
        '
        Me.SqlCommand2.CommandText = "SELECT     *" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         ViwSellAndBuyForm1Document With(NoLock)"
        Me.SqlCommand2.Connection = Me.SqlConnection1
        '
        'daViwSellAndBuyForm1Document
        '
        Me.daViwSellAndBuyForm1Document.SelectCommand = Me.SqlCommand2
        Me.daViwSellAndBuyForm1Document.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ViwSellAndBuyForm1Document", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("TotalID", "TotalID"), New System.Data.Common.DataColumnMapping("ControlID", "ControlID"), New System.Data.Common.DataColumnMapping("DetailID1", "DetailID1"), New System.Data.Common.DataColumnMapping("DetailID2", "DetailID2"), New System.Data.Common.DataColumnMapping("Value", "Value"), New System.Data.Common.DataColumnMapping("Unit", "Unit"), New System.Data.Common.DataColumnMapping("Price", "Price"), New System.Data.Common.DataColumnMapping("TimeType", "TimeType"), New System.Data.Common.DataColumnMapping("Time", "Time"), New System.Data.Common.DataColumnMapping("TruckNo", "TruckNo"), New System.Data.Common.DataColumnMapping("Address", "Address"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("IsAdvanced", "IsAdvanced"), New System.Data.Common.DataColumnMapping("DocItemID", "DocItemID"), New System.Data.Common.DataColumnMapping("UpdateDate", "UpdateDate"), New System.Data.Common.DataColumnMapping("Updater", "Updater"), New System.Data.Common.DataColumnMapping("FactorNo", "FactorNo"), New System.Data.Common.DataColumnMapping("DocHeaderID", "DocHeaderID"), New System.Data.Common.DataColumnMapping("DocTotalID", "DocTotalID"), New System.Data.Common.DataColumnMapping("DocControlID", "DocControlID"), New System.Data.Common.DataColumnMapping("DocDetailID1", "DocDetailID1"), New System.Data.Common.DataColumnMapping("DocDetailID2", "DocDetailID2"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("DocDescription", "DocDescription"), New System.Data.Common.DataColumnMapping("Number", "Number"), New System.Data.Common.DataColumnMapping("DocDate", "DocDate"), New System.Data.Common.DataColumnMapping("ShowOrder", "ShowOrder"), New System.Data.Common.DataColumnMapping("UnitName", "UnitName"), New System.Data.Common.DataColumnMapping("Value2", "Value2"), New System.Data.Common.DataColumnMapping("Unit2", "Unit2"), New System.Data.Common.DataColumnMapping("UnitName2", "UnitName2")})})
        '
        'acPerson
        '
        Me.acPerson.AccTotal = Nothing
        Me.acPerson.AccType = -1
        Me.acPerson.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.acPerson.BackColor = System.Drawing.SystemColors.Control
        Me.acPerson.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acPerson.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acPerson.CommType = AccWin.AccTools.AccTypes.CommitteeType1.[Public]
        Me.acPerson.ControlIDs = Nothing
        Me.acPerson.Detail1IDs = Nothing
        Me.acPerson.Detail2IDs = Nothing
        Me.acPerson.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acPerson.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.acPerson.Location = New System.Drawing.Point(4, 205)
        Me.acPerson.Name = "acPerson"
        Me.acPerson.ReadOnly = False
        Me.acPerson.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acPerson.RemaiderLabel = "مانده:"
        Me.acPerson.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acPerson.SelectedRow = Nothing
        Me.acPerson.SelectionLevel = 0
        Me.acPerson.SelectLeaf = False
        Me.acPerson.ShowList = True
        Me.acPerson.ShowRemainder = False
        Me.acPerson.Size = New System.Drawing.Size(601, 27)
        Me.acPerson.TabIndex = 5
        Me.acPerson.TotalIDs = Nothing
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(606, 205)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 27)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "نام &شخص:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbShowOrderTitle
        '
        Me.cbShowOrderTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbShowOrderTitle.AutoSize = True
        Me.cbShowOrderTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowOrderTitle.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbShowOrderTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbShowOrderTitle.Location = New System.Drawing.Point(300, 139)
        Me.cbShowOrderTitle.Name = "cbShowOrderTitle"
        Me.cbShowOrderTitle.Size = New System.Drawing.Size(167, 34)
        Me.cbShowOrderTitle.TabIndex = 11
        Me.cbShowOrderTitle.Text = "«شرح» نام كالا باشد."
        Me.cbShowOrderTitle.UseVisualStyleBackColor = True
        '
        'cbShowOrderCode
        '
        Me.cbShowOrderCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbShowOrderCode.AutoSize = True
        Me.cbShowOrderCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowOrderCode.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbShowOrderCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbShowOrderCode.Location = New System.Drawing.Point(100, 139)
        Me.cbShowOrderCode.Name = "cbShowOrderCode"
        Me.cbShowOrderCode.Size = New System.Drawing.Size(192, 34)
        Me.cbShowOrderCode.TabIndex = 12
        Me.cbShowOrderCode.Text = "كد كالا نمایش داده شود."
        Me.cbShowOrderCode.UseVisualStyleBackColor = True
        '
        'cbUseUnit2
        '
        Me.cbUseUnit2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbUseUnit2.AutoSize = True
        Me.cbUseUnit2.Checked = My.MySettings.Default.WareReportUseUnit2
        Me.cbUseUnit2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "WareReportUseUnit2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbUseUnit2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbUseUnit2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbUseUnit2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbUseUnit2.Location = New System.Drawing.Point(475, 139)
        Me.cbUseUnit2.Name = "cbUseUnit2"
        Me.cbUseUnit2.Size = New System.Drawing.Size(194, 34)
        Me.cbUseUnit2.TabIndex = 9
        Me.cbUseUnit2.Text = "از واحد &دوم استفاده شود."
        Me.cbUseUnit2.UseVisualStyleBackColor = True
        '
        'WarehouseKhoskKoniKharidPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(679, 288)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.cbShowOrderTitle)
        Me.Controls.Add(Me.cbShowOrderCode)
        Me.Controls.Add(Me.cbUseUnit2)
        Me.Controls.Add(Me.acPerson)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.acAccount)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.grdRegion)
        Me.Controls.Add(Me.pnlKeys)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(700, 400)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(608, 310)
        Me.Name = "WarehouseKhoskKoniKharidPanel"
        Me.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.Text = "گزارش فروش خشك كنی"
        Me.pnlKeys.ResumeLayout(False)
        Me.grdRegion.ResumeLayout(False)
        Me.grdRegion.PerformLayout()
        Me.pnlByDocNo.ResumeLayout(False)
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDate.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
