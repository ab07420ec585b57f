<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BalanceCostCenterPanel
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
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.rbByAll = New System.Windows.Forms.RadioButton()
        Me.pnlByDocNoFrom = New System.Windows.Forms.Panel()
        Me.txtDocFrom = New FenletorLib.azNumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDocTo = New FenletorLib.azNumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlByDateFrom = New System.Windows.Forms.Panel()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.Label = New System.Windows.Forms.Label()
        Me.rbByDocNo = New System.Windows.Forms.RadioButton()
        Me.rbByDate = New System.Windows.Forms.RadioButton()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miShow = New System.Windows.Forms.MenuItem()
        Me.miPrint = New System.Windows.Forms.MenuItem()
        Me.daBalanceCostCenterReport = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daBalanceCostCenterReportInitial = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommandInitial = New System.Data.SqlClient.SqlCommand()
        Me.cbShowAll = New System.Windows.Forms.CheckBox()
        Me.cbInitial = New System.Windows.Forms.CheckBox()
        Me.cbTerminator = New System.Windows.Forms.CheckBox()
        Me.cbPermanent = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbNote = New System.Windows.Forms.CheckBox()
        Me.acAccount = New AccWin.AccTools.AccAccountFull()
        Me.cbShowSum = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cb6Col = New System.Windows.Forms.CheckBox()
        Me.pnlList = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbCurYear = New System.Windows.Forms.CheckBox()
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpMain = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tpUnit = New System.Windows.Forms.TabPage()
        Me.pnlKeys.SuspendLayout()
        Me.pnlByDocNoFrom.SuspendLayout()
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlByDateFrom.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tpMain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tpUnit.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.pnlKeys.Controls.Add(Me.btnPrint)
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(2, 369)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(40, 4, 40, 4)
        Me.pnlKeys.Size = New System.Drawing.Size(588, 40)
        Me.pnlKeys.TabIndex = 1
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnPrint.FlatAppearance.BorderSize = 2
        Me.btnPrint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.btnPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Location = New System.Drawing.Point(342, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(103, 32)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "F11 - چ&اپ"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnShow.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShow.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnShow.FlatAppearance.BorderSize = 2
        Me.btnShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.btnShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShow.Location = New System.Drawing.Point(445, 4)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(103, 32)
        Me.btnShow.TabIndex = 0
        Me.btnShow.Text = "F10 - ن&مایش"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnCancel.FlatAppearance.BorderSize = 2
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(40, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(103, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'rbByAll
        '
        Me.rbByAll.AutoSize = True
        Me.rbByAll.Checked = True
        Me.rbByAll.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbByAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByAll.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbByAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByAll.Location = New System.Drawing.Point(5, 5)
        Me.rbByAll.Name = "rbByAll"
        Me.rbByAll.Padding = New System.Windows.Forms.Padding(3)
        Me.rbByAll.Size = New System.Drawing.Size(570, 26)
        Me.rbByAll.TabIndex = 0
        Me.rbByAll.TabStop = True
        Me.rbByAll.Text = "ه&مه"
        '
        'pnlByDocNoFrom
        '
        Me.pnlByDocNoFrom.Controls.Add(Me.txtDocFrom)
        Me.pnlByDocNoFrom.Controls.Add(Me.Label4)
        Me.pnlByDocNoFrom.Controls.Add(Me.txtDocTo)
        Me.pnlByDocNoFrom.Controls.Add(Me.Label3)
        Me.pnlByDocNoFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlByDocNoFrom.Location = New System.Drawing.Point(5, 118)
        Me.pnlByDocNoFrom.Name = "pnlByDocNoFrom"
        Me.pnlByDocNoFrom.Padding = New System.Windows.Forms.Padding(3, 3, 50, 3)
        Me.pnlByDocNoFrom.Size = New System.Drawing.Size(570, 35)
        Me.pnlByDocNoFrom.TabIndex = 2
        '
        'txtDocFrom
        '
        Me.txtDocFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDocFrom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocFrom.Location = New System.Drawing.Point(86, 3)
        Me.txtDocFrom.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtDocFrom.Name = "txtDocFrom"
        Me.txtDocFrom.Size = New System.Drawing.Size(145, 29)
        Me.txtDocFrom.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(231, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 29)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "از سـند:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDocTo
        '
        Me.txtDocTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDocTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDocTo.Location = New System.Drawing.Point(303, 3)
        Me.txtDocTo.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(145, 29)
        Me.txtDocTo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(448, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 29)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "تا سـند:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlByDateFrom
        '
        Me.pnlByDateFrom.Controls.Add(Me.txtDateFrom)
        Me.pnlByDateFrom.Controls.Add(Me.Label1)
        Me.pnlByDateFrom.Controls.Add(Me.txtDateTo)
        Me.pnlByDateFrom.Controls.Add(Me.Label)
        Me.pnlByDateFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlByDateFrom.Location = New System.Drawing.Point(5, 57)
        Me.pnlByDateFrom.Name = "pnlByDateFrom"
        Me.pnlByDateFrom.Padding = New System.Windows.Forms.Padding(3, 3, 50, 3)
        Me.pnlByDateFrom.Size = New System.Drawing.Size(570, 35)
        Me.pnlByDateFrom.TabIndex = 0
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.SystemColors.Control
        Me.txtDateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PersianDate1.GeorgianStr = "2006/02/17"
        PersianDate1.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        PersianDate1.Ticks = CType(632757312000000000, Long)
        Me.txtDateFrom.DateValue = PersianDate1
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateFrom.GeorgianStr = "2006/02/17"
        Me.txtDateFrom.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(86, 3)
        Me.txtDateFrom.Mask = "00/00/00"
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.ReadOnly = False
        Me.txtDateFrom.Size = New System.Drawing.Size(145, 29)
        Me.txtDateFrom.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(231, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 29)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "از تاریخ: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        Me.txtDateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PersianDate2.GeorgianStr = "2006/02/17"
        PersianDate2.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        PersianDate2.Ticks = CType(632757312000000000, Long)
        Me.txtDateTo.DateValue = PersianDate2
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateTo.GeorgianStr = "2006/02/17"
        Me.txtDateTo.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(303, 3)
        Me.txtDateTo.Mask = "00/00/00"
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(145, 29)
        Me.txtDateTo.TabIndex = 2
        '
        'Label
        '
        Me.Label.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.Label.Location = New System.Drawing.Point(448, 3)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(72, 29)
        Me.Label.TabIndex = 1
        Me.Label.Text = "تا تاریخ: "
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbByDocNo
        '
        Me.rbByDocNo.AutoSize = True
        Me.rbByDocNo.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbByDocNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByDocNo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbByDocNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByDocNo.Location = New System.Drawing.Point(5, 92)
        Me.rbByDocNo.Name = "rbByDocNo"
        Me.rbByDocNo.Size = New System.Drawing.Size(570, 26)
        Me.rbByDocNo.TabIndex = 0
        Me.rbByDocNo.Text = "بر اساس سند"
        '
        'rbByDate
        '
        Me.rbByDate.AutoSize = True
        Me.rbByDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbByDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbByDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbByDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbByDate.Location = New System.Drawing.Point(5, 31)
        Me.rbByDate.Name = "rbByDate"
        Me.rbByDate.Padding = New System.Windows.Forms.Padding(3)
        Me.rbByDate.Size = New System.Drawing.Size(570, 26)
        Me.rbByDate.TabIndex = 1
        Me.rbByDate.Text = "بر اساس تاریخ: "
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
        'daBalanceCostCenterReport
        '
        Me.daBalanceCostCenterReport.SelectCommand = Me.SqlSelectCommand1
        Me.daBalanceCostCenterReport.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AccBalanceReport", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("RemDebit", "RemDebit"), New System.Data.Common.DataColumnMapping("RemCredit", "RemCredit"), New System.Data.Common.DataColumnMapping("AccID", "AccID"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("Title", "Title")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "dbo.AccBalanceCostCenterReport"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@UseInitial", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@UseFinal", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@UsePermanent", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@UseNote", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@ByDate", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@StartNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@EndNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@ByProject", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@WhereStr", System.Data.SqlDbType.NVarChar, 1000)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=.;Initial Catalog=""SampleCompany 2015"";Integrated Security=True"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'daBalanceCostCenterReportInitial
        '
        Me.daBalanceCostCenterReportInitial.SelectCommand = Me.SqlSelectCommandInitial
        Me.daBalanceCostCenterReportInitial.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AccBalanceReportInitial", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Selected", "Selected"), New System.Data.Common.DataColumnMapping("Debit", "Debit"), New System.Data.Common.DataColumnMapping("Credit", "Credit"), New System.Data.Common.DataColumnMapping("RemDebit", "RemDebit"), New System.Data.Common.DataColumnMapping("RemCredit", "RemCredit"), New System.Data.Common.DataColumnMapping("AccID", "AccID"), New System.Data.Common.DataColumnMapping("AccCode", "AccCode"), New System.Data.Common.DataColumnMapping("Title", "Title")})})
        '
        'SqlSelectCommandInitial
        '
        Me.SqlSelectCommandInitial.CommandText = "dbo.AccBalanceCostCenterReportInitial"
        Me.SqlSelectCommandInitial.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommandInitial.Connection = Me.SqlConnection1
        Me.SqlSelectCommandInitial.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@UsePermanent", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@ByDate", System.Data.SqlDbType.Bit, 1), New System.Data.SqlClient.SqlParameter("@StartNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@EndNum", System.Data.SqlDbType.BigInt, 8), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@ByProject", System.Data.SqlDbType.Bit, 1)})
        '
        'cbShowAll
        '
        Me.cbShowAll.AutoSize = True
        Me.cbShowAll.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbShowAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowAll.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbShowAll.Location = New System.Drawing.Point(331, 3)
        Me.cbShowAll.Name = "cbShowAll"
        Me.cbShowAll.Padding = New System.Windows.Forms.Padding(3)
        Me.cbShowAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbShowAll.Size = New System.Drawing.Size(236, 33)
        Me.cbShowAll.TabIndex = 0
        Me.cbShowAll.Text = "نمایش حساب‌های بدون گردش"
        Me.cbShowAll.Visible = False
        '
        'cbInitial
        '
        Me.cbInitial.AutoSize = True
        Me.cbInitial.Checked = True
        Me.cbInitial.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbInitial.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbInitial.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbInitial.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbInitial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbInitial.Location = New System.Drawing.Point(478, 25)
        Me.cbInitial.Name = "cbInitial"
        Me.cbInitial.Padding = New System.Windows.Forms.Padding(3)
        Me.cbInitial.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbInitial.Size = New System.Drawing.Size(89, 42)
        Me.cbInitial.TabIndex = 0
        Me.cbInitial.Text = "افتتاحیه"
        '
        'cbTerminator
        '
        Me.cbTerminator.AutoSize = True
        Me.cbTerminator.Checked = True
        Me.cbTerminator.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbTerminator.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbTerminator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbTerminator.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTerminator.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbTerminator.Location = New System.Drawing.Point(388, 25)
        Me.cbTerminator.Name = "cbTerminator"
        Me.cbTerminator.Padding = New System.Windows.Forms.Padding(3)
        Me.cbTerminator.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbTerminator.Size = New System.Drawing.Size(90, 42)
        Me.cbTerminator.TabIndex = 1
        Me.cbTerminator.Text = "اختتامیه"
        '
        'cbPermanent
        '
        Me.cbPermanent.AutoSize = True
        Me.cbPermanent.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPermanent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbPermanent.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPermanent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbPermanent.Location = New System.Drawing.Point(271, 25)
        Me.cbPermanent.Name = "cbPermanent"
        Me.cbPermanent.Padding = New System.Windows.Forms.Padding(3)
        Me.cbPermanent.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbPermanent.Size = New System.Drawing.Size(117, 42)
        Me.cbPermanent.TabIndex = 0
        Me.cbPermanent.Text = "قطعی شده"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbNote)
        Me.GroupBox3.Controls.Add(Me.cbPermanent)
        Me.GroupBox3.Controls.Add(Me.cbTerminator)
        Me.GroupBox3.Controls.Add(Me.cbInitial)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 153)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(570, 70)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "استفاده از اسناد"
        '
        'cbNote
        '
        Me.cbNote.AutoSize = True
        Me.cbNote.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbNote.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbNote.Location = New System.Drawing.Point(173, 25)
        Me.cbNote.Name = "cbNote"
        Me.cbNote.Padding = New System.Windows.Forms.Padding(3)
        Me.cbNote.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbNote.Size = New System.Drawing.Size(98, 42)
        Me.cbNote.TabIndex = 3
        Me.cbNote.Text = "یادداشت"
        '
        'acAccount
        '
        Me.acAccount.AccTotal = Nothing
        Me.acAccount.AccType = -1
        Me.acAccount.AutohideButtons = False
        Me.acAccount.BackColor = System.Drawing.SystemColors.Control
        Me.acAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.acAccount.CodeType = AccWin.AccTools.AccTypes.CodeTypes.None
        Me.acAccount.CommType = AccWin.AccTools.AccTypes.CommitteeType1.[Public]
        Me.acAccount.ControlIDs = Nothing
        Me.acAccount.Detail1IDs = Nothing
        Me.acAccount.Detail2IDs = Nothing
        Me.acAccount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acAccount.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acAccount.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.acAccount.Location = New System.Drawing.Point(3, 3)
        Me.acAccount.Name = "acAccount"
        Me.acAccount.ReadOnly = False
        Me.acAccount.Remaider = New Decimal(New Integer() {1345, 0, 0, 0})
        Me.acAccount.RemaiderLabel = "مانده:"
        Me.acAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acAccount.SelectedRow = Nothing
        Me.acAccount.SelectionLevel = 0
        Me.acAccount.SelectLeaf = False
        Me.acAccount.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
        Me.acAccount.ShowList = True
        Me.acAccount.ShowRemainder = False
        Me.acAccount.ShowSellectType = False
        Me.acAccount.Size = New System.Drawing.Size(473, 29)
        Me.acAccount.TabIndex = 1
        Me.acAccount.TotalIDs = Nothing
        '
        'cbShowSum
        '
        Me.cbShowSum.AutoSize = True
        Me.cbShowSum.Checked = True
        Me.cbShowSum.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowSum.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbShowSum.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowSum.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbShowSum.Location = New System.Drawing.Point(178, 3)
        Me.cbShowSum.Name = "cbShowSum"
        Me.cbShowSum.Padding = New System.Windows.Forms.Padding(3)
        Me.cbShowSum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbShowSum.Size = New System.Drawing.Size(153, 33)
        Me.cbShowSum.TabIndex = 3
        Me.cbShowSum.Text = "نقل به صفحه بعد"
        Me.cbShowSum.Visible = False
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(476, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(91, 29)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "حساب:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'cb6Col
        '
        Me.cb6Col.AutoSize = True
        Me.cb6Col.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb6Col.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb6Col.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb6Col.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb6Col.Location = New System.Drawing.Point(57, 3)
        Me.cb6Col.Name = "cb6Col"
        Me.cb6Col.Padding = New System.Windows.Forms.Padding(3)
        Me.cb6Col.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cb6Col.Size = New System.Drawing.Size(121, 33)
        Me.cb6Col.TabIndex = 4
        Me.cb6Col.Text = "شش ستونی"
        '
        'pnlList
        '
        Me.pnlList.AutoScroll = True
        Me.pnlList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlList.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.pnlList.Location = New System.Drawing.Point(5, 40)
        Me.pnlList.Name = "pnlList"
        Me.pnlList.Padding = New System.Windows.Forms.Padding(3, 3, 5, 23)
        Me.pnlList.Size = New System.Drawing.Size(574, 272)
        Me.pnlList.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(574, 35)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "شركت/واحدهای موجود:"
        '
        'cbCurYear
        '
        Me.cbCurYear.AutoSize = True
        Me.cbCurYear.Checked = True
        Me.cbCurYear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCurYear.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cbCurYear.Location = New System.Drawing.Point(5, 312)
        Me.cbCurYear.Name = "cbCurYear"
        Me.cbCurYear.Size = New System.Drawing.Size(574, 25)
        Me.cbCurYear.TabIndex = 3
        Me.cbCurYear.Text = "فقط سال 85"
        Me.cbCurYear.UseVisualStyleBackColor = True
        '
        'tcMain
        '
        Me.tcMain.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tcMain.Controls.Add(Me.tpMain)
        Me.tcMain.Controls.Add(Me.tpUnit)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.HotTrack = True
        Me.tcMain.Location = New System.Drawing.Point(2, 2)
        Me.tcMain.Margin = New System.Windows.Forms.Padding(5)
        Me.tcMain.Multiline = True
        Me.tcMain.Name = "tcMain"
        Me.tcMain.RightToLeftLayout = True
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(588, 367)
        Me.tcMain.TabIndex = 0
        '
        'tpMain
        '
        Me.tpMain.AutoScroll = True
        Me.tpMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpMain.Controls.Add(Me.Panel2)
        Me.tpMain.Controls.Add(Me.Panel1)
        Me.tpMain.Controls.Add(Me.GroupBox3)
        Me.tpMain.Controls.Add(Me.pnlByDocNoFrom)
        Me.tpMain.Controls.Add(Me.rbByDocNo)
        Me.tpMain.Controls.Add(Me.pnlByDateFrom)
        Me.tpMain.Controls.Add(Me.rbByDate)
        Me.tpMain.Controls.Add(Me.rbByAll)
        Me.tpMain.Location = New System.Drawing.Point(4, 25)
        Me.tpMain.Name = "tpMain"
        Me.tpMain.Padding = New System.Windows.Forms.Padding(5)
        Me.tpMain.Size = New System.Drawing.Size(580, 338)
        Me.tpMain.TabIndex = 0
        Me.tpMain.Text = "اصلی"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb6Col)
        Me.Panel2.Controls.Add(Me.cbShowSum)
        Me.Panel2.Controls.Add(Me.cbShowAll)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(5, 258)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(570, 39)
        Me.Panel2.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.acAccount)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 223)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(570, 35)
        Me.Panel1.TabIndex = 0
        '
        'tpUnit
        '
        Me.tpUnit.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpUnit.Controls.Add(Me.pnlList)
        Me.tpUnit.Controls.Add(Me.cbCurYear)
        Me.tpUnit.Controls.Add(Me.Label9)
        Me.tpUnit.Location = New System.Drawing.Point(4, 25)
        Me.tpUnit.Name = "tpUnit"
        Me.tpUnit.Padding = New System.Windows.Forms.Padding(5)
        Me.tpUnit.Size = New System.Drawing.Size(584, 342)
        Me.tpUnit.TabIndex = 1
        Me.tpUnit.Text = "انتخاب شرکت/واحد حسابداری"
        '
        'BalanceCostCenterPanel
        '
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(592, 411)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.pnlKeys)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(700, 600)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 410)
        Me.Name = "BalanceCostCenterPanel"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.RootElement.ApplyShapeToControl = True
        Me.RootElement.MaxSize = New System.Drawing.Size(700, 600)
        Me.Text = "تراز به تفکیک مرکز هزینه"
        Me.pnlKeys.ResumeLayout(False)
        Me.pnlByDocNoFrom.ResumeLayout(False)
        CType(Me.txtDocFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlByDateFrom.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tcMain.ResumeLayout(False)
        Me.tpMain.ResumeLayout(False)
        Me.tpMain.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.tpUnit.ResumeLayout(False)
        Me.tpUnit.PerformLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents rbByDocNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbByDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtDocTo As FenletorLib.azNumericUpDown
    Friend WithEvents txtDocFrom As FenletorLib.azNumericUpDown
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents pnlByDocNoFrom As System.Windows.Forms.Panel
    Friend WithEvents pnlByDateFrom As System.Windows.Forms.Panel
    Friend WithEvents miShow As System.Windows.Forms.MenuItem
    Friend WithEvents miPrint As System.Windows.Forms.MenuItem
    Private WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents daBalanceCostCenterReport As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daBalanceCostCenterReportInitial As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommandInitial As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents cbShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents cbInitial As System.Windows.Forms.CheckBox
    Friend WithEvents cbTerminator As System.Windows.Forms.CheckBox
    Friend WithEvents cbPermanent As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents acAccount As AccWin.AccTools.AccAccountFull
    Friend WithEvents cbShowSum As System.Windows.Forms.CheckBox
    Friend WithEvents cbNote As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnlList As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbCurYear As System.Windows.Forms.CheckBox
    Friend WithEvents cb6Col As System.Windows.Forms.CheckBox
    Friend WithEvents rbByAll As System.Windows.Forms.RadioButton
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tpMain As System.Windows.Forms.TabPage
    Friend WithEvents tpUnit As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
