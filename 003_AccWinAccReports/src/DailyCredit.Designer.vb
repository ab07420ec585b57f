<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DailyCredit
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
        Me.pnlUp = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cbShowEmpty = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tbDays = New System.Windows.Forms.TrackBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnGraph = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.lblTotalItem = New System.Windows.Forms.TextBox()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.grdMain = New AccWin.AccTools.azDataGridViw()
        Me.Selected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgPerDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgCash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgBank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgChequeIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgChequeInCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgChequeCash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgChequeCashCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgSales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgPishDaryaft = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgOtherIncoms = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgIncoms = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgChequeOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgChequeOutCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgBuys = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgPishPardakht = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgOtherOutcoms = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgOutcoms = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgRemainder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgRemainderSum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DailyCreditBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsoTemp = New AccWinData.dsTemp()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.epMain = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnlUp.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.Panel3.SuspendLayout
        CType(Me.tbDays,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel6.SuspendLayout
        Me.pnlDown.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.Panel5.SuspendLayout
        CType(Me.grdMain,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.DailyCreditBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.dsoTemp,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.epMain,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'pnlUp
        '
        Me.pnlUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.pnlUp.Controls.Add(Me.Panel4)
        Me.pnlUp.Controls.Add(Me.Panel1)
        Me.pnlUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUp.Location = New System.Drawing.Point(0, 0)
        Me.pnlUp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlUp.Name = "pnlUp"
        Me.pnlUp.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlUp.Size = New System.Drawing.Size(1230, 80)
        Me.pnlUp.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.cbShowEmpty)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 44)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1224, 32)
        Me.Panel4.TabIndex = 2
        '
        'cbShowEmpty
        '
        Me.cbShowEmpty.AutoSize = true
        Me.cbShowEmpty.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbShowEmpty.Location = New System.Drawing.Point(1018, 0)
        Me.cbShowEmpty.Name = "cbShowEmpty"
        Me.cbShowEmpty.Size = New System.Drawing.Size(202, 28)
        Me.cbShowEmpty.TabIndex = 0
        Me.cbShowEmpty.Text = "سطرهای خالی نمایش داده شود"
        Me.cbShowEmpty.UseVisualStyleBackColor = true
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1224, 40)
        Me.Panel1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.tbDays)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.lblDays)
        Me.Panel3.Controls.Add(Me.btnRefresh)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1220, 36)
        Me.Panel3.TabIndex = 0
        '
        'tbDays
        '
        Me.tbDays.BackColor = System.Drawing.SystemColors.Control
        Me.tbDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbDays.LargeChange = 7
        Me.tbDays.Location = New System.Drawing.Point(172, 0)
        Me.tbDays.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbDays.Maximum = 35
        Me.tbDays.Minimum = 1
        Me.tbDays.Name = "tbDays"
        Me.tbDays.RightToLeftLayout = true
        Me.tbDays.Size = New System.Drawing.Size(542, 36)
        Me.tbDays.TabIndex = 5
        Me.tbDays.TickFrequency = 7
        Me.tbDays.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbDays.Value = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(714, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(59, 32)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "به مدت:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtDateTo)
        Me.Panel6.Controls.Add(Me.lblTo)
        Me.Panel6.Controls.Add(Me.txtDateFrom)
        Me.Panel6.Controls.Add(Me.lblFrom)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(773, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(447, 36)
        Me.Panel6.TabIndex = 8
        '
        'txtDateTo
        '
        Me.txtDateTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        PersianDate1.GeorgianStr = "2007/01/25"
        PersianDate1.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateTo.DateValue = PersianDate1
        Me.txtDateTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateTo.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.txtDateTo.GeorgianStr = "2007/01/25"
        Me.txtDateTo.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateTo.IsShamsi = true
        Me.txtDateTo.Location = New System.Drawing.Point(37, 0)
        Me.txtDateTo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDateTo.Mask = "00/00/00"
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDateTo.ReadOnly = false
        Me.txtDateTo.Size = New System.Drawing.Size(140, 36)
        Me.txtDateTo.TabIndex = 3
        '
        'lblTo
        '
        Me.lblTo.AutoSize = true
        Me.lblTo.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTo.Font = New System.Drawing.Font("Segoe UI", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.lblTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTo.Location = New System.Drawing.Point(177, 0)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblTo.Size = New System.Drawing.Size(64, 32)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Text = "تا تاریخ: "
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        PersianDate2.GeorgianStr = "2007/01/25"
        PersianDate2.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.DateValue = PersianDate2
        Me.txtDateFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDateFrom.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.txtDateFrom.GeorgianStr = "2007/01/25"
        Me.txtDateFrom.GeorgianValue = New Date(2007, 1, 25, 0, 0, 0, 0)
        Me.txtDateFrom.IsShamsi = true
        Me.txtDateFrom.Location = New System.Drawing.Point(241, 0)
        Me.txtDateFrom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDateFrom.Mask = "00/00/00"
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDateFrom.ReadOnly = false
        Me.txtDateFrom.Size = New System.Drawing.Size(140, 36)
        Me.txtDateFrom.TabIndex = 1
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = true
        Me.lblFrom.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFrom.Location = New System.Drawing.Point(381, 0)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFrom.Size = New System.Drawing.Size(66, 32)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "از تاریخ: "
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDays
        '
        Me.lblDays.AutoSize = true
        Me.lblDays.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDays.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDays.Font = New System.Drawing.Font("Segoe UI", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.lblDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDays.Location = New System.Drawing.Point(119, 0)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblDays.Size = New System.Drawing.Size(53, 32)
        Me.lblDays.TabIndex = 6
        Me.lblDays.Text = " 7 روز "
        Me.lblDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(0, 0)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(119, 36)
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.Text = "بازسازی لیست"
        '
        'pnlDown
        '
        Me.pnlDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(166,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(233,Byte),Integer))
        Me.pnlDown.Controls.Add(Me.Panel2)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 448)
        Me.pnlDown.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlDown.Size = New System.Drawing.Size(1230, 53)
        Me.pnlDown.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 4)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1224, 45)
        Me.Panel2.TabIndex = 19
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.SlateGray
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.btnExcel)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.btnGraph)
        Me.Panel5.Controls.Add(Me.btnPrint)
        Me.Panel5.Controls.Add(Me.btnSelect)
        Me.Panel5.Controls.Add(Me.lblTotalItem)
        Me.Panel5.Controls.Add(Me.btnEnd)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(55, 1, 55, 1)
        Me.Panel5.Size = New System.Drawing.Size(1220, 41)
        Me.Panel5.TabIndex = 0
        '
        'btnExcel
        '
        Me.btnExcel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnExcel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnExcel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.btnExcel.Image = My.Resources.Resources.MS_Excel
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(590, 1)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(124, 35)
        Me.btnExcel.TabIndex = 3
        Me.btnExcel.Text = "انتقال به اكسل"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = false
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(266, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 35)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "بند:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGraph
        '
        Me.btnGraph.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnGraph.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnGraph.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.btnGraph.Image = My.Resources.Resources.gtStackedColumn
        Me.btnGraph.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGraph.Location = New System.Drawing.Point(714, 1)
        Me.btnGraph.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnGraph.Name = "btnGraph"
        Me.btnGraph.Size = New System.Drawing.Size(108, 35)
        Me.btnGraph.TabIndex = 2
        Me.btnGraph.Text = "نمایش نمودار"
        Me.btnGraph.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGraph.UseVisualStyleBackColor = false
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.btnPrint.Image = My.Resources.Resources.print2
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(822, 1)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(89, 35)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "چ&اپ"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = false
        '
        'btnSelect
        '
        Me.btnSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.btnSelect.Location = New System.Drawing.Point(911, 1)
        Me.btnSelect.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(121, 35)
        Me.btnSelect.TabIndex = 0
        Me.btnSelect.Text = "Ins: انتخاب"
        '
        'lblTotalItem
        '
        Me.lblTotalItem.BackColor = System.Drawing.Color.SlateGray
        Me.lblTotalItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTotalItem.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTotalItem.Font = New System.Drawing.Font("B Nazanin", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.lblTotalItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalItem.Location = New System.Drawing.Point(158, 1)
        Me.lblTotalItem.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTotalItem.Name = "lblTotalItem"
        Me.lblTotalItem.ReadOnly = true
        Me.lblTotalItem.Size = New System.Drawing.Size(108, 31)
        Me.lblTotalItem.TabIndex = 5
        Me.lblTotalItem.Text = "0"
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.btnEnd.Location = New System.Drawing.Point(55, 1)
        Me.btnEnd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(103, 35)
        Me.btnEnd.TabIndex = 6
        Me.btnEnd.Text = " پایا&ن"
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Button1.Location = New System.Drawing.Point(1032, 1)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 35)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Enter:جزئیات"
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = false
        Me.grdMain.AllowUserToDeleteRows = false
        Me.grdMain.AllowUserToOrderColumns = true
        Me.grdMain.AutoGenerateColumns = false
        Me.grdMain.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("B Nazanin", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMain.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Selected, Me.dgPerDate, Me.dgCash, Me.dgBank, Me.dgChequeIn, Me.dgChequeInCount, Me.dgChequeCash, Me.dgChequeCashCount, Me.dgSales, Me.dgPishDaryaft, Me.dgOtherIncoms, Me.dgIncoms, Me.dgChequeOut, Me.dgChequeOutCount, Me.dgBuys, Me.dgPishPardakht, Me.dgOtherOutcoms, Me.dgOutcoms, Me.dgRemainder, Me.dgRemainderSum, Me.Column1, Me.Column2, Me.Column3})
        Me.grdMain.CurrentRowIndex = -1
        Me.grdMain.DataSource = Me.DailyCreditBindingSource
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.EnabledExport = true
        Me.grdMain.HasIDField = false
        Me.grdMain.Location = New System.Drawing.Point(0, 80)
        Me.grdMain.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdMain.Name = "grdMain"
        Me.grdMain.RowHeadersVisible = false
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdMain.Size = New System.Drawing.Size(1230, 368)
        Me.grdMain.TabIndex = 1
        Me.grdMain.VirtualMode = true
        '
        'Selected
        '
        Me.Selected.DataPropertyName = "Selected"
        Me.Selected.Frozen = true
        Me.Selected.HeaderText = ""
        Me.Selected.MinimumWidth = 30
        Me.Selected.Name = "Selected"
        Me.Selected.Width = 30
        '
        'dgPerDate
        '
        Me.dgPerDate.DataPropertyName = "PerDate"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Honeydew
        DataGridViewCellStyle2.NullValue = "--"
        Me.dgPerDate.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgPerDate.Frozen = true
        Me.dgPerDate.HeaderText = "تاریخ"
        Me.dgPerDate.MinimumWidth = 50
        Me.dgPerDate.Name = "dgPerDate"
        Me.dgPerDate.ReadOnly = true
        '
        'dgCash
        '
        Me.dgCash.DataPropertyName = "Cash"
        DataGridViewCellStyle3.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle3.NullValue = "--"
        Me.dgCash.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgCash.HeaderText = "مانده نقدی‌ها"
        Me.dgCash.MaxInputLength = 20
        Me.dgCash.MinimumWidth = 50
        Me.dgCash.Name = "dgCash"
        '
        'dgBank
        '
        Me.dgBank.DataPropertyName = "Bank"
        DataGridViewCellStyle4.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle4.NullValue = "--"
        Me.dgBank.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgBank.HeaderText = "مانده بانك‌ها"
        Me.dgBank.MaxInputLength = 20
        Me.dgBank.MinimumWidth = 50
        Me.dgBank.Name = "dgBank"
        '
        'dgChequeIn
        '
        Me.dgChequeIn.DataPropertyName = "ChequeIn"
        DataGridViewCellStyle5.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle5.NullValue = "--"
        Me.dgChequeIn.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgChequeIn.HeaderText = "چك‌های در جریان وصول سررسید شده"
        Me.dgChequeIn.MaxInputLength = 20
        Me.dgChequeIn.MinimumWidth = 50
        Me.dgChequeIn.Name = "dgChequeIn"
        '
        'dgChequeInCount
        '
        Me.dgChequeInCount.DataPropertyName = "ChequeInCount"
        Me.dgChequeInCount.HeaderText = "تعداد"
        Me.dgChequeInCount.Name = "dgChequeInCount"
        '
        'dgChequeCash
        '
        Me.dgChequeCash.DataPropertyName = "ChequeCash"
        DataGridViewCellStyle6.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle6.NullValue = "--"
        Me.dgChequeCash.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgChequeCash.HeaderText = "چك‌های نزد صندوق سررسید شده"
        Me.dgChequeCash.MaxInputLength = 20
        Me.dgChequeCash.MinimumWidth = 50
        Me.dgChequeCash.Name = "dgChequeCash"
        Me.dgChequeCash.ReadOnly = true
        '
        'dgChequeCashCount
        '
        Me.dgChequeCashCount.DataPropertyName = "ChequeCashCount"
        Me.dgChequeCashCount.HeaderText = "تعداد"
        Me.dgChequeCashCount.Name = "dgChequeCashCount"
        '
        'dgSales
        '
        Me.dgSales.DataPropertyName = "Sales"
        DataGridViewCellStyle7.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle7.NullValue = "--"
        Me.dgSales.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgSales.HeaderText = "بدهی سررسید شده"
        Me.dgSales.MaxInputLength = 20
        Me.dgSales.MinimumWidth = 50
        Me.dgSales.Name = "dgSales"
        Me.dgSales.ReadOnly = true
        '
        'dgPishDaryaft
        '
        Me.dgPishDaryaft.DataPropertyName = "PishDaryaft"
        Me.dgPishDaryaft.HeaderText = "پیش دریافت‌ها"
        Me.dgPishDaryaft.Name = "dgPishDaryaft"
        '
        'dgOtherIncoms
        '
        Me.dgOtherIncoms.DataPropertyName = "OtherIncoms"
        DataGridViewCellStyle8.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle8.NullValue = "--"
        Me.dgOtherIncoms.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgOtherIncoms.HeaderText = "دیگر دریافتی‌ها"
        Me.dgOtherIncoms.MaxInputLength = 20
        Me.dgOtherIncoms.MinimumWidth = 50
        Me.dgOtherIncoms.Name = "dgOtherIncoms"
        '
        'dgIncoms
        '
        Me.dgIncoms.DataPropertyName = "Incoms"
        DataGridViewCellStyle9.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle9.NullValue = "--"
        Me.dgIncoms.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgIncoms.HeaderText = "جمع كل دریافت‌ها"
        Me.dgIncoms.MaxInputLength = 20
        Me.dgIncoms.MinimumWidth = 50
        Me.dgIncoms.Name = "dgIncoms"
        Me.dgIncoms.ReadOnly = true
        '
        'dgChequeOut
        '
        Me.dgChequeOut.DataPropertyName = "ChequeOut"
        DataGridViewCellStyle10.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle10.NullValue = "--"
        Me.dgChequeOut.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgChequeOut.HeaderText = "اسناد پرداختنی سررسید شده"
        Me.dgChequeOut.MaxInputLength = 20
        Me.dgChequeOut.MinimumWidth = 50
        Me.dgChequeOut.Name = "dgChequeOut"
        Me.dgChequeOut.ReadOnly = true
        '
        'dgChequeOutCount
        '
        Me.dgChequeOutCount.DataPropertyName = "ChequeOutCount"
        Me.dgChequeOutCount.HeaderText = "تعداد"
        Me.dgChequeOutCount.Name = "dgChequeOutCount"
        '
        'dgBuys
        '
        Me.dgBuys.DataPropertyName = "Buys"
        DataGridViewCellStyle11.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle11.NullValue = "--"
        Me.dgBuys.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgBuys.HeaderText = "بستانكار سررسید شده"
        Me.dgBuys.MaxInputLength = 20
        Me.dgBuys.MinimumWidth = 50
        Me.dgBuys.Name = "dgBuys"
        Me.dgBuys.ReadOnly = true
        '
        'dgPishPardakht
        '
        Me.dgPishPardakht.DataPropertyName = "PishPardakht"
        Me.dgPishPardakht.HeaderText = "پیش پرداخت"
        Me.dgPishPardakht.Name = "dgPishPardakht"
        '
        'dgOtherOutcoms
        '
        Me.dgOtherOutcoms.DataPropertyName = "OtherOutcoms"
        DataGridViewCellStyle12.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle12.NullValue = "--"
        Me.dgOtherOutcoms.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgOtherOutcoms.HeaderText = "دیگر پرداختی‌ها"
        Me.dgOtherOutcoms.MaxInputLength = 20
        Me.dgOtherOutcoms.MinimumWidth = 50
        Me.dgOtherOutcoms.Name = "dgOtherOutcoms"
        '
        'dgOutcoms
        '
        Me.dgOutcoms.DataPropertyName = "Outcoms"
        DataGridViewCellStyle13.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle13.NullValue = "--"
        Me.dgOutcoms.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgOutcoms.HeaderText = "جمع كل پرداخت‌ها"
        Me.dgOutcoms.MaxInputLength = 20
        Me.dgOutcoms.MinimumWidth = 50
        Me.dgOutcoms.Name = "dgOutcoms"
        Me.dgOutcoms.ReadOnly = true
        '
        'dgRemainder
        '
        Me.dgRemainder.DataPropertyName = "Remainder"
        DataGridViewCellStyle14.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle14.NullValue = "--"
        Me.dgRemainder.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgRemainder.HeaderText = "مانده روز"
        Me.dgRemainder.MinimumWidth = 50
        Me.dgRemainder.Name = "dgRemainder"
        Me.dgRemainder.ReadOnly = true
        '
        'dgRemainderSum
        '
        Me.dgRemainderSum.DataPropertyName = "RemainderSum"
        DataGridViewCellStyle15.Format = "#,#; (#,#) ;0"
        DataGridViewCellStyle15.NullValue = "--"
        Me.dgRemainderSum.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgRemainderSum.HeaderText = "مانده كل"
        Me.dgRemainderSum.MinimumWidth = 50
        Me.dgRemainderSum.Name = "dgRemainderSum"
        Me.dgRemainderSum.ReadOnly = true
        '
        'Column1
        '
        Me.Column1.FillWeight = 1!
        Me.Column1.HeaderText = ""
        Me.Column1.MinimumWidth = 3
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = true
        Me.Column1.Width = 3
        '
        'Column2
        '
        Me.Column2.FillWeight = 1!
        Me.Column2.HeaderText = ""
        Me.Column2.MinimumWidth = 2
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = true
        Me.Column2.Width = 2
        '
        'Column3
        '
        Me.Column3.FillWeight = 1!
        Me.Column3.HeaderText = ""
        Me.Column3.MinimumWidth = 2
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = true
        Me.Column3.Width = 2
        '
        'DailyCreditBindingSource
        '
        Me.DailyCreditBindingSource.DataMember = "DailyCredit"
        Me.DailyCreditBindingSource.DataSource = Me.dsoTemp
        '
        'dsoTemp
        '
        Me.dsoTemp.DataSetName = "dsTemp"
        Me.dsoTemp.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = true
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "توضیحات:"
        '
        'epMain
        '
        Me.epMain.ContainerControl = Me
        '
        'DailyCredit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11!, 26!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(1230, 501)
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.pnlDown)
        Me.Controls.Add(Me.pnlUp)
        Me.DoubleBuffered = true
        Me.Font = New System.Drawing.Font("B Nazanin", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DailyCredit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = "گزارش نقدینگی روزانه "
        Me.pnlUp.ResumeLayout(false)
        Me.Panel4.ResumeLayout(false)
        Me.Panel4.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        CType(Me.tbDays,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel6.ResumeLayout(false)
        Me.Panel6.PerformLayout
        Me.pnlDown.ResumeLayout(false)
        Me.Panel2.ResumeLayout(false)
        Me.Panel5.ResumeLayout(false)
        Me.Panel5.PerformLayout
        CType(Me.grdMain,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DailyCreditBindingSource,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dsoTemp,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.epMain,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DailyCreditBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsoTemp As AccWinData.dsTemp
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CodeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FactorModdatDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbDays As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents epMain As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnGraph As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents lblTotalItem As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cbShowEmpty As System.Windows.Forms.CheckBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Selected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgPerDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgCash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgBank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgChequeIn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgChequeInCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgChequeCash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgChequeCashCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgSales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgPishDaryaft As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgOtherIncoms As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgIncoms As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgChequeOut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgChequeOutCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgBuys As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgPishPardakht As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgOtherOutcoms As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgOutcoms As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgRemainder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgRemainderSum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
End Class
