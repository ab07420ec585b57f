#Region "Imports"
Imports FenletorLib
Imports AccWin.AccTools

#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LedgerUsanceBill
    Inherits BaseForm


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
        Dim PersianDate1 As New FenletorLib.PersianDate
        Me.lblResult = New FenletorLib.AccRialLabel
        Me.Label = New System.Windows.Forms.Label
        Me.pnlRateType = New System.Windows.Forms.Panel
        Me.rbRateYear = New System.Windows.Forms.RadioButton
        Me.rbRateMonth = New System.Windows.Forms.RadioButton
        Me.rbRateDay = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtRate = New FenletorLib.azNumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnlLoanType = New System.Windows.Forms.Panel
        Me.rbLoanYearly = New System.Windows.Forms.RadioButton
        Me.rbLoanMonthly = New System.Windows.Forms.RadioButton
        Me.rbLoanDaily = New System.Windows.Forms.RadioButton
        Me.rbLoanSimple = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.pnlResult = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblUsance = New FenletorLib.AccRialLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlKeys = New System.Windows.Forms.Panel
        Me.btnExcel = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnInsertLendger = New System.Windows.Forms.Button
        Me.btnCalc = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grdMain = New AccWin.AccTools.azDataGridViw
        Me.PerDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UsanceBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsTemp = New AccWinData.dsTemp
        Me.pnlPartialType = New System.Windows.Forms.Panel
        Me.rbPartialFull = New System.Windows.Forms.RadioButton
        Me.rbPartialDivide = New System.Windows.Forms.RadioButton
        Me.rbPartialIgnore = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.epMain = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cmMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miCalc = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbInsertLast = New System.Windows.Forms.RadioButton
        Me.rbInsertDetail = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel = New System.Windows.Forms.Panel
        Me.pnlByDate = New System.Windows.Forms.Panel
        Me.rbDateDue = New System.Windows.Forms.RadioButton
        Me.rbDateDoc = New System.Windows.Forms.RadioButton
        Me.txtDateTo = New AccWin.AccTools.AccDateFull
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.pnlRateType.SuspendLayout()
        CType(Me.txtRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoanType.SuspendLayout()
        Me.pnlResult.SuspendLayout()
        Me.pnlKeys.SuspendLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UsanceBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPartialType.SuspendLayout()
        CType(Me.epMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.pnlByDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResult.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblResult.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblResult.Location = New System.Drawing.Point(366, 3)
        Me.lblResult.MaxLength = 0
        Me.lblResult.Name = "lblResult"
        Me.lblResult.ReadOnly = True
        Me.lblResult.Size = New System.Drawing.Size(180, 32)
        Me.lblResult.TabIndex = 1
        Me.lblResult.Text = "0"
        Me.lblResult.Value = 0
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label.Location = New System.Drawing.Point(546, 3)
        Me.Label.Name = "Label"
        Me.Label.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label.Size = New System.Drawing.Size(72, 28)
        Me.Label.TabIndex = 0
        Me.Label.Text = "مانده با سود:"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRateType
        '
        Me.pnlRateType.Controls.Add(Me.rbRateYear)
        Me.pnlRateType.Controls.Add(Me.rbRateMonth)
        Me.pnlRateType.Controls.Add(Me.rbRateDay)
        Me.pnlRateType.Controls.Add(Me.Label9)
        Me.pnlRateType.Controls.Add(Me.txtRate)
        Me.pnlRateType.Controls.Add(Me.Label5)
        Me.pnlRateType.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRateType.Location = New System.Drawing.Point(0, 36)
        Me.pnlRateType.Name = "pnlRateType"
        Me.pnlRateType.Padding = New System.Windows.Forms.Padding(2, 3, 2, 0)
        Me.pnlRateType.Size = New System.Drawing.Size(620, 39)
        Me.pnlRateType.TabIndex = 2
        '
        'rbRateYear
        '
        Me.rbRateYear.AutoSize = True
        Me.rbRateYear.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbRateYear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbRateYear.Location = New System.Drawing.Point(264, 3)
        Me.rbRateYear.Name = "rbRateYear"
        Me.rbRateYear.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.rbRateYear.Size = New System.Drawing.Size(71, 36)
        Me.rbRateYear.TabIndex = 5
        Me.rbRateYear.Text = "سالانه"
        Me.rbRateYear.UseVisualStyleBackColor = True
        '
        'rbRateMonth
        '
        Me.rbRateMonth.AutoSize = True
        Me.rbRateMonth.Checked = True
        Me.rbRateMonth.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbRateMonth.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbRateMonth.Location = New System.Drawing.Point(335, 3)
        Me.rbRateMonth.Name = "rbRateMonth"
        Me.rbRateMonth.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.rbRateMonth.Size = New System.Drawing.Size(75, 36)
        Me.rbRateMonth.TabIndex = 4
        Me.rbRateMonth.TabStop = True
        Me.rbRateMonth.Text = "ماهيانه"
        Me.rbRateMonth.UseVisualStyleBackColor = True
        '
        'rbRateDay
        '
        Me.rbRateDay.AutoSize = True
        Me.rbRateDay.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbRateDay.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbRateDay.Location = New System.Drawing.Point(410, 3)
        Me.rbRateDay.Name = "rbRateDay"
        Me.rbRateDay.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.rbRateDay.Size = New System.Drawing.Size(67, 36)
        Me.rbRateDay.TabIndex = 3
        Me.rbRateDay.Text = "روزانه"
        Me.rbRateDay.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(477, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 29)
        Me.Label9.TabIndex = 0
        '
        'txtRate
        '
        Me.txtRate.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtRate.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRate.Location = New System.Drawing.Point(477, 3)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(91, 32)
        Me.txtRate.TabIndex = 1
        Me.txtRate.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(568, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 36)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "نرخ:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlLoanType
        '
        Me.pnlLoanType.Controls.Add(Me.rbLoanYearly)
        Me.pnlLoanType.Controls.Add(Me.rbLoanMonthly)
        Me.pnlLoanType.Controls.Add(Me.rbLoanDaily)
        Me.pnlLoanType.Controls.Add(Me.rbLoanSimple)
        Me.pnlLoanType.Controls.Add(Me.Label6)
        Me.pnlLoanType.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLoanType.Location = New System.Drawing.Point(0, 75)
        Me.pnlLoanType.Name = "pnlLoanType"
        Me.pnlLoanType.Padding = New System.Windows.Forms.Padding(2, 5, 2, 0)
        Me.pnlLoanType.Size = New System.Drawing.Size(620, 39)
        Me.pnlLoanType.TabIndex = 3
        '
        'rbLoanYearly
        '
        Me.rbLoanYearly.AutoSize = True
        Me.rbLoanYearly.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbLoanYearly.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbLoanYearly.Location = New System.Drawing.Point(100, 5)
        Me.rbLoanYearly.Name = "rbLoanYearly"
        Me.rbLoanYearly.Padding = New System.Windows.Forms.Padding(10, 0, 5, 0)
        Me.rbLoanYearly.Size = New System.Drawing.Size(120, 34)
        Me.rbLoanYearly.TabIndex = 4
        Me.rbLoanYearly.Text = "مركب سالانه"
        Me.rbLoanYearly.UseVisualStyleBackColor = True
        '
        'rbLoanMonthly
        '
        Me.rbLoanMonthly.AutoSize = True
        Me.rbLoanMonthly.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbLoanMonthly.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbLoanMonthly.Location = New System.Drawing.Point(220, 5)
        Me.rbLoanMonthly.Name = "rbLoanMonthly"
        Me.rbLoanMonthly.Padding = New System.Windows.Forms.Padding(10, 0, 5, 0)
        Me.rbLoanMonthly.Size = New System.Drawing.Size(124, 34)
        Me.rbLoanMonthly.TabIndex = 3
        Me.rbLoanMonthly.Text = "مركب ماهيانه"
        Me.rbLoanMonthly.UseVisualStyleBackColor = True
        '
        'rbLoanDaily
        '
        Me.rbLoanDaily.AutoSize = True
        Me.rbLoanDaily.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbLoanDaily.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbLoanDaily.Location = New System.Drawing.Point(344, 5)
        Me.rbLoanDaily.Name = "rbLoanDaily"
        Me.rbLoanDaily.Padding = New System.Windows.Forms.Padding(10, 0, 5, 0)
        Me.rbLoanDaily.Size = New System.Drawing.Size(116, 34)
        Me.rbLoanDaily.TabIndex = 0
        Me.rbLoanDaily.Text = "مرکب روزانه"
        Me.rbLoanDaily.UseVisualStyleBackColor = True
        '
        'rbLoanSimple
        '
        Me.rbLoanSimple.AutoSize = True
        Me.rbLoanSimple.Checked = True
        Me.rbLoanSimple.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbLoanSimple.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbLoanSimple.Location = New System.Drawing.Point(460, 5)
        Me.rbLoanSimple.Name = "rbLoanSimple"
        Me.rbLoanSimple.Padding = New System.Windows.Forms.Padding(10, 0, 5, 0)
        Me.rbLoanSimple.Size = New System.Drawing.Size(74, 34)
        Me.rbLoanSimple.TabIndex = 1
        Me.rbLoanSimple.TabStop = True
        Me.rbLoanSimple.Text = "ساده"
        Me.rbLoanSimple.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(534, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(84, 28)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "محاسبه بصورت:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlResult
        '
        Me.pnlResult.Controls.Add(Me.Label1)
        Me.pnlResult.Controls.Add(Me.lblUsance)
        Me.pnlResult.Controls.Add(Me.Label4)
        Me.pnlResult.Controls.Add(Me.lblResult)
        Me.pnlResult.Controls.Add(Me.Label)
        Me.pnlResult.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResult.Location = New System.Drawing.Point(0, 153)
        Me.pnlResult.Name = "pnlResult"
        Me.pnlResult.Padding = New System.Windows.Forms.Padding(2, 3, 2, 0)
        Me.pnlResult.Size = New System.Drawing.Size(620, 38)
        Me.pnlResult.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(169, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(31, 28)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "ریال"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUsance
        '
        Me.lblUsance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUsance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUsance.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblUsance.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblUsance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblUsance.Location = New System.Drawing.Point(200, 3)
        Me.lblUsance.MaxLength = 0
        Me.lblUsance.Name = "lblUsance"
        Me.lblUsance.ReadOnly = True
        Me.lblUsance.Size = New System.Drawing.Size(166, 32)
        Me.lblUsance.TabIndex = 3
        Me.lblUsance.Text = "0"
        Me.lblUsance.Value = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(366, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(0, 28)
        Me.Label4.TabIndex = 0
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlKeys.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKeys.Controls.Add(Me.btnExcel)
        Me.pnlKeys.Controls.Add(Me.btnPrint)
        Me.pnlKeys.Controls.Add(Me.btnInsertLendger)
        Me.pnlKeys.Controls.Add(Me.btnCalc)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(0, 462)
        Me.pnlKeys.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(30, 2, 30, 2)
        Me.pnlKeys.Size = New System.Drawing.Size(620, 45)
        Me.pnlKeys.TabIndex = 7
        '
        'btnExcel
        '
        Me.btnExcel.BackColor = System.Drawing.SystemColors.Control
        Me.btnExcel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExcel.Image = My.Resources.Resources.MS_Excel
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(150, 2)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(122, 37)
        Me.btnExcel.TabIndex = 6
        Me.btnExcel.Text = "تولید اک&سل"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = My.Resources.Resources.Print
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(272, 2)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(70, 37)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "چ&اپ"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnInsertLendger
        '
        Me.btnInsertLendger.BackColor = System.Drawing.SystemColors.Control
        Me.btnInsertLendger.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnInsertLendger.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnInsertLendger.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnInsertLendger.Image = My.Resources.Resources.table_row_insert
        Me.btnInsertLendger.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertLendger.Location = New System.Drawing.Point(342, 2)
        Me.btnInsertLendger.Name = "btnInsertLendger"
        Me.btnInsertLendger.Size = New System.Drawing.Size(122, 37)
        Me.btnInsertLendger.TabIndex = 4
        Me.btnInsertLendger.Text = "درج در &دفتر"
        Me.btnInsertLendger.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsertLendger.UseVisualStyleBackColor = False
        '
        'btnCalc
        '
        Me.btnCalc.BackColor = System.Drawing.SystemColors.Control
        Me.btnCalc.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCalc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCalc.Image = My.Resources.Resources.calculator
        Me.btnCalc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalc.Location = New System.Drawing.Point(464, 2)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(122, 37)
        Me.btnCalc.TabIndex = 0
        Me.btnCalc.Text = "F2: &محاسبه"
        Me.btnCalc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalc.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Image = My.Resources.Resources.IC_Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(30, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 37)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "پايا&ن"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AllowUserToOrderColumns = True
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdMain.BackgroundColor = System.Drawing.Color.Honeydew
        Me.grdMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PerDate, Me.ValueDataGridViewTextBoxColumn, Me.Usance, Me.SumDataGridViewTextBoxColumn})
        Me.grdMain.CurrentRowIndex = -1
        Me.grdMain.DataSource = Me.UsanceBindingSource
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.EnabledExport = True
        Me.grdMain.HasIDField = True
        Me.grdMain.Location = New System.Drawing.Point(0, 226)
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RowHeadersVisible = False
        Me.grdMain.Size = New System.Drawing.Size(620, 198)
        Me.grdMain.TabIndex = 6
        Me.grdMain.VirtualMode = True
        '
        'PerDate
        '
        Me.PerDate.DataPropertyName = "PerDate"
        Me.PerDate.HeaderText = "تاریخ"
        Me.PerDate.Name = "PerDate"
        Me.PerDate.ReadOnly = True
        Me.PerDate.Width = 69
        '
        'ValueDataGridViewTextBoxColumn
        '
        Me.ValueDataGridViewTextBoxColumn.DataPropertyName = "Value"
        DataGridViewCellStyle1.Format = "#,#;(#,#)"
        Me.ValueDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.ValueDataGridViewTextBoxColumn.HeaderText = "مانده بس(بد)"
        Me.ValueDataGridViewTextBoxColumn.Name = "ValueDataGridViewTextBoxColumn"
        Me.ValueDataGridViewTextBoxColumn.ReadOnly = True
        Me.ValueDataGridViewTextBoxColumn.Width = 133
        '
        'Usance
        '
        Me.Usance.DataPropertyName = "Usance"
        DataGridViewCellStyle2.Format = "#,#;(#,#)"
        Me.Usance.DefaultCellStyle = DataGridViewCellStyle2
        Me.Usance.HeaderText = "سود"
        Me.Usance.Name = "Usance"
        Me.Usance.ReadOnly = True
        Me.Usance.Width = 70
        '
        'SumDataGridViewTextBoxColumn
        '
        Me.SumDataGridViewTextBoxColumn.DataPropertyName = "Sum"
        DataGridViewCellStyle3.Format = "#,#;(#,#)"
        Me.SumDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.SumDataGridViewTextBoxColumn.HeaderText = "جمع"
        Me.SumDataGridViewTextBoxColumn.Name = "SumDataGridViewTextBoxColumn"
        Me.SumDataGridViewTextBoxColumn.ReadOnly = True
        Me.SumDataGridViewTextBoxColumn.Width = 68
        '
        'UsanceBindingSource
        '
        Me.UsanceBindingSource.DataMember = "Usance"
        Me.UsanceBindingSource.DataSource = Me.DsTemp
        '
        'DsTemp
        '
        Me.DsTemp.DataSetName = "dsTemp"
        Me.DsTemp.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlPartialType
        '
        Me.pnlPartialType.Controls.Add(Me.rbPartialFull)
        Me.pnlPartialType.Controls.Add(Me.rbPartialDivide)
        Me.pnlPartialType.Controls.Add(Me.rbPartialIgnore)
        Me.pnlPartialType.Controls.Add(Me.Label8)
        Me.pnlPartialType.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPartialType.Location = New System.Drawing.Point(0, 114)
        Me.pnlPartialType.Name = "pnlPartialType"
        Me.pnlPartialType.Padding = New System.Windows.Forms.Padding(2, 5, 2, 0)
        Me.pnlPartialType.Size = New System.Drawing.Size(620, 39)
        Me.pnlPartialType.TabIndex = 4
        '
        'rbPartialFull
        '
        Me.rbPartialFull.AutoSize = True
        Me.rbPartialFull.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbPartialFull.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbPartialFull.Location = New System.Drawing.Point(207, 5)
        Me.rbPartialFull.Name = "rbPartialFull"
        Me.rbPartialFull.Padding = New System.Windows.Forms.Padding(10, 0, 5, 0)
        Me.rbPartialFull.Size = New System.Drawing.Size(71, 34)
        Me.rbPartialFull.TabIndex = 3
        Me.rbPartialFull.Text = "كامل"
        Me.rbPartialFull.UseVisualStyleBackColor = True
        '
        'rbPartialDivide
        '
        Me.rbPartialDivide.AutoSize = True
        Me.rbPartialDivide.Checked = True
        Me.rbPartialDivide.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbPartialDivide.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbPartialDivide.Location = New System.Drawing.Point(278, 5)
        Me.rbPartialDivide.Name = "rbPartialDivide"
        Me.rbPartialDivide.Padding = New System.Windows.Forms.Padding(10, 0, 5, 0)
        Me.rbPartialDivide.Size = New System.Drawing.Size(95, 34)
        Me.rbPartialDivide.TabIndex = 1
        Me.rbPartialDivide.TabStop = True
        Me.rbPartialDivide.Text = "به نسبت"
        Me.rbPartialDivide.UseVisualStyleBackColor = True
        '
        'rbPartialIgnore
        '
        Me.rbPartialIgnore.AutoSize = True
        Me.rbPartialIgnore.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbPartialIgnore.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbPartialIgnore.Location = New System.Drawing.Point(373, 5)
        Me.rbPartialIgnore.Name = "rbPartialIgnore"
        Me.rbPartialIgnore.Padding = New System.Windows.Forms.Padding(10, 0, 5, 0)
        Me.rbPartialIgnore.Size = New System.Drawing.Size(120, 34)
        Me.rbPartialIgnore.TabIndex = 1
        Me.rbPartialIgnore.Text = "چشم پوشي"
        Me.rbPartialIgnore.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(493, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(125, 28)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "محاسبه سود دوره ناقص:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'epMain
        '
        Me.epMain.ContainerControl = Me
        '
        'cmMain
        '
        Me.cmMain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miCalc})
        Me.cmMain.Name = "cmMain"
        Me.cmMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmMain.Size = New System.Drawing.Size(155, 26)
        Me.cmMain.Text = "محاسبه مجدد"
        '
        'miCalc
        '
        Me.miCalc.Name = "miCalc"
        Me.miCalc.Size = New System.Drawing.Size(154, 22)
        Me.miCalc.Text = "محاسبه مجدد"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbInsertLast)
        Me.Panel1.Controls.Add(Me.rbInsertDetail)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 424)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 0)
        Me.Panel1.Size = New System.Drawing.Size(620, 38)
        Me.Panel1.TabIndex = 8
        '
        'rbInsertLast
        '
        Me.rbInsertLast.AutoSize = True
        Me.rbInsertLast.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbInsertLast.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbInsertLast.Location = New System.Drawing.Point(231, 3)
        Me.rbInsertLast.Name = "rbInsertLast"
        Me.rbInsertLast.Padding = New System.Windows.Forms.Padding(10, 0, 5, 0)
        Me.rbInsertLast.Size = New System.Drawing.Size(109, 35)
        Me.rbInsertLast.TabIndex = 8
        Me.rbInsertLast.Text = "انتهای دفتر"
        Me.rbInsertLast.UseVisualStyleBackColor = True
        '
        'rbInsertDetail
        '
        Me.rbInsertDetail.AutoSize = True
        Me.rbInsertDetail.Checked = True
        Me.rbInsertDetail.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbInsertDetail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbInsertDetail.Location = New System.Drawing.Point(340, 3)
        Me.rbInsertDetail.Name = "rbInsertDetail"
        Me.rbInsertDetail.Padding = New System.Windows.Forms.Padding(10, 0, 5, 0)
        Me.rbInsertDetail.Size = New System.Drawing.Size(197, 35)
        Me.rbInsertDetail.TabIndex = 6
        Me.rbInsertDetail.TabStop = True
        Me.rbInsertDetail.Text = "قبل از هر دریافت/پرداخت"
        Me.rbInsertDetail.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(537, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(81, 28)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "نمایش در دفتر:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.pnlByDate)
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel.Location = New System.Drawing.Point(0, 191)
        Me.Panel.Name = "Panel"
        Me.Panel.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Panel.Size = New System.Drawing.Size(620, 35)
        Me.Panel.TabIndex = 9
        '
        'pnlByDate
        '
        Me.pnlByDate.Controls.Add(Me.rbDateDue)
        Me.pnlByDate.Controls.Add(Me.rbDateDoc)
        Me.pnlByDate.Controls.Add(Me.txtDateTo)
        Me.pnlByDate.Controls.Add(Me.Label10)
        Me.pnlByDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlByDate.Location = New System.Drawing.Point(0, 3)
        Me.pnlByDate.Name = "pnlByDate"
        Me.pnlByDate.Size = New System.Drawing.Size(620, 29)
        Me.pnlByDate.TabIndex = 3
        '
        'rbDateDue
        '
        Me.rbDateDue.AutoSize = True
        Me.rbDateDue.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbDateDue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbDateDue.Location = New System.Drawing.Point(141, 0)
        Me.rbDateDue.Name = "rbDateDue"
        Me.rbDateDue.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.rbDateDue.Size = New System.Drawing.Size(116, 29)
        Me.rbDateDue.TabIndex = 7
        Me.rbDateDue.Text = "تاریخ سررسید"
        Me.rbDateDue.UseVisualStyleBackColor = True
        '
        'rbDateDoc
        '
        Me.rbDateDoc.AutoSize = True
        Me.rbDateDoc.Checked = True
        Me.rbDateDoc.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbDateDoc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbDateDoc.Location = New System.Drawing.Point(257, 0)
        Me.rbDateDoc.Name = "rbDateDoc"
        Me.rbDateDoc.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.rbDateDoc.Size = New System.Drawing.Size(89, 29)
        Me.rbDateDoc.TabIndex = 6
        Me.rbDateDoc.TabStop = True
        Me.rbDateDoc.Text = "تاریخ سند"
        Me.rbDateDoc.UseVisualStyleBackColor = True
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.SystemColors.Control
        Me.txtDateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PersianDate1.GeorgianStr = "2006/02/17"
        PersianDate1.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateTo.DateValue = PersianDate1
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDateTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDateTo.GeorgianStr = "2006/02/17"
        Me.txtDateTo.GeorgianValue = New Date(2006, 2, 17, 0, 0, 0, 0)
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(346, 0)
        Me.txtDateTo.Mask = "00/00/00"
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.ReadOnly = False
        Me.txtDateTo.Size = New System.Drawing.Size(140, 29)
        Me.txtDateTo.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(486, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(134, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "تاریخ انتهای دوره محاسبه:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTitle
        '
        Me.txtTitle.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitle.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTitle.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtTitle.Location = New System.Drawing.Point(0, 0)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(620, 36)
        Me.txtTitle.TabIndex = 10
        Me.txtTitle.Text = "محاسبه سود جناب آقای"
        Me.txtTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LedgerUsanceBill
        '
        Me.AcceptButton = Me.btnCalc
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Honeydew
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(620, 507)
        Me.ContextMenuStrip = Me.cmMain
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.pnlResult)
        Me.Controls.Add(Me.pnlPartialType)
        Me.Controls.Add(Me.pnlLoanType)
        Me.Controls.Add(Me.pnlRateType)
        Me.Controls.Add(Me.txtTitle)
        Me.MaximizeBox = False
        Me.Name = "LedgerUsanceBill"
        Me.Text = "محاسبه سود دریافت پرداخت دفتر"
        Me.pnlRateType.ResumeLayout(False)
        Me.pnlRateType.PerformLayout()
        CType(Me.txtRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoanType.ResumeLayout(False)
        Me.pnlLoanType.PerformLayout()
        Me.pnlResult.ResumeLayout(False)
        Me.pnlResult.PerformLayout()
        Me.pnlKeys.ResumeLayout(False)
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UsanceBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPartialType.ResumeLayout(False)
        Me.pnlPartialType.PerformLayout()
        CType(Me.epMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel.ResumeLayout(False)
        Me.pnlByDate.ResumeLayout(False)
        Me.pnlByDate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblResult As FenletorLib.AccRialLabel
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents pnlRateType As System.Windows.Forms.Panel
    Friend WithEvents rbRateYear As System.Windows.Forms.RadioButton
    Friend WithEvents rbRateMonth As System.Windows.Forms.RadioButton
    Friend WithEvents rbRateDay As System.Windows.Forms.RadioButton
    Friend WithEvents txtRate As FenletorLib.azNumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlLoanType As System.Windows.Forms.Panel
    Friend WithEvents rbLoanYearly As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoanMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoanDaily As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoanSimple As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlResult As System.Windows.Forms.Panel
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents lblUsance As FenletorLib.AccRialLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UsanceBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsTemp As AccWinData.dsTemp
    Friend WithEvents pnlPartialType As System.Windows.Forms.Panel
    Friend WithEvents rbPartialFull As System.Windows.Forms.RadioButton
    Friend WithEvents rbPartialDivide As System.Windows.Forms.RadioButton
    Friend WithEvents rbPartialIgnore As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents epMain As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbInsertLast As System.Windows.Forms.RadioButton
    Friend WithEvents rbInsertDetail As System.Windows.Forms.RadioButton
    Friend WithEvents btnInsertLendger As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PerDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SumDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents pnlByDate As System.Windows.Forms.Panel
    Public WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents rbDateDue As System.Windows.Forms.RadioButton
    Friend WithEvents rbDateDoc As System.Windows.Forms.RadioButton

End Class
