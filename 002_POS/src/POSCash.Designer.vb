<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class POSCash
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
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRefreshTime = New FenletorLib.azNumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDateTime = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCashInitial = New FenletorLib.AccNumber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCashPay = New FenletorLib.AccNumber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCashMissed = New FenletorLib.AccNumber()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCashAdd = New FenletorLib.AccNumber()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCashOut = New FenletorLib.AccNumber()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCashSum = New FenletorLib.AccNumber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCashList = New System.Windows.Forms.Button()
        Me.btnCashSave = New System.Windows.Forms.Button()
        Me.btnPrintCash = New System.Windows.Forms.Button()
        Me.pnlIncome = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtPayCash = New FenletorLib.AccNumber()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPayPOS = New FenletorLib.AccNumber()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtPayCredit = New FenletorLib.AccNumber()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPaySum = New FenletorLib.AccNumber()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtPayDiscont = New FenletorLib.AccNumber()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnEndShift = New System.Windows.Forms.Button()
        Me.btnSellList = New System.Windows.Forms.Button()
        Me.btnPrintList = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miEndShift = New System.Windows.Forms.ToolStripMenuItem()
        Me.miPrintList = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSellList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.miCashSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.miPrintCash = New System.Windows.Forms.ToolStripMenuItem()
        Me.miCashList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.miEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cbCashNames = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.pnlDoc = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblDocNum = New System.Windows.Forms.Label()
        Me.NumDocNumber = New FenletorLib.azNumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.pnlKeys.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtRefreshTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.pnlIncome.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlDoc.SuspendLayout()
        CType(Me.NumDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.Color.PaleGreen
        Me.pnlKeys.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKeys.Controls.Add(Me.btnEnd)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(0, 480)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(200, 2, 200, 2)
        Me.pnlKeys.Size = New System.Drawing.Size(676, 36)
        Me.pnlKeys.TabIndex = 4
        '
        'btnEnd
        '
        Me.btnEnd.AutoSize = True
        Me.btnEnd.BackColor = System.Drawing.Color.Transparent
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(200, 2)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(272, 28)
        Me.btnEnd.TabIndex = 0
        Me.btnEnd.Text = "Esc: پايا&ن"
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtRefreshTime)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.lblDateTime)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 87)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(676, 37)
        Me.Panel1.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(122, 3)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0, 2, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 29)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "دقيقه"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRefreshTime
        '
        Me.txtRefreshTime.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "POSCashRefreshTime", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtRefreshTime.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtRefreshTime.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtRefreshTime.Location = New System.Drawing.Point(165, 3)
        Me.txtRefreshTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRefreshTime.Name = "txtRefreshTime"
        Me.txtRefreshTime.Size = New System.Drawing.Size(50, 27)
        Me.txtRefreshTime.TabIndex = 23
        Me.txtRefreshTime.Value = My.MySettings.Default.POSCashRefreshTime
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(215, 3)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0, 2, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 29)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "بازسازي خودكار هر "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateTime
        '
        Me.lblDateTime.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTime.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblDateTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDateTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateTime.Location = New System.Drawing.Point(343, 3)
        Me.lblDateTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(280, 31)
        Me.lblDateTime.TabIndex = 1
        Me.lblDateTime.Text = "يكشنبه 12 ارديبهشت 88 ساعت 11:07"
        Me.lblDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(623, 3)
        Me.Label32.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 31)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "تاريخ:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.Label7)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtCashInitial)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label6)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtCashPay)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label15)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtCashMissed)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label11)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtCashAdd)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label10)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtCashOut)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label14)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label5)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtCashSum)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnCashList)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnCashSave)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnPrintCash)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 124)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(350, 320)
        Me.FlowLayoutPanel2.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(204, 5)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 29)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "موجودي اوليه &صندوق:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCashInitial
        '
        Me.txtCashInitial.AllowNegative = False
        Me.txtCashInitial.AllowThousands = True
        Me.txtCashInitial.BackColor = System.Drawing.Color.White
        Me.txtCashInitial.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCashInitial.ForeColor = System.Drawing.Color.Black
        Me.txtCashInitial.Location = New System.Drawing.Point(34, 5)
        Me.txtCashInitial.Margin = New System.Windows.Forms.Padding(0, 5, 0, 2)
        Me.txtCashInitial.Name = "txtCashInitial"
        Me.txtCashInitial.ReadOnly = True
        Me.txtCashInitial.Size = New System.Drawing.Size(170, 27)
        Me.txtCashInitial.TabIndex = 1
        Me.txtCashInitial.Text = "0"
        Me.txtCashInitial.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 5)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 29)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "+"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(204, 36)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(146, 29)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "فروش نق&دي:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCashPay
        '
        Me.txtCashPay.AllowNegative = False
        Me.txtCashPay.AllowThousands = True
        Me.txtCashPay.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCashPay.Location = New System.Drawing.Point(34, 38)
        Me.txtCashPay.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.txtCashPay.Name = "txtCashPay"
        Me.txtCashPay.ReadOnly = True
        Me.txtCashPay.Size = New System.Drawing.Size(170, 27)
        Me.txtCashPay.TabIndex = 4
        Me.txtCashPay.Text = "0"
        Me.txtCashPay.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 38)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 29)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "+"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(204, 69)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(146, 29)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "ك&سور از صندوق:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCashMissed
        '
        Me.txtCashMissed.AllowNegative = False
        Me.txtCashMissed.AllowThousands = True
        Me.txtCashMissed.BackColor = System.Drawing.Color.LightSalmon
        Me.txtCashMissed.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCashMissed.Location = New System.Drawing.Point(34, 71)
        Me.txtCashMissed.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.txtCashMissed.Name = "txtCashMissed"
        Me.txtCashMissed.Size = New System.Drawing.Size(170, 27)
        Me.txtCashMissed.TabIndex = 7
        Me.txtCashMissed.Text = "0"
        Me.txtCashMissed.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("B Sina", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 71)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 29)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "-"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(204, 102)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 29)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "و&اريز به صندوق:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCashAdd
        '
        Me.txtCashAdd.AllowNegative = False
        Me.txtCashAdd.AllowThousands = True
        Me.txtCashAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCashAdd.Location = New System.Drawing.Point(34, 104)
        Me.txtCashAdd.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.txtCashAdd.Name = "txtCashAdd"
        Me.txtCashAdd.Size = New System.Drawing.Size(170, 27)
        Me.txtCashAdd.TabIndex = 10
        Me.txtCashAdd.Text = "0"
        Me.txtCashAdd.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 104)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 29)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "+"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(204, 135)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(146, 29)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "بردا&شت از صندوق:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCashOut
        '
        Me.txtCashOut.AllowNegative = False
        Me.txtCashOut.AllowThousands = True
        Me.txtCashOut.BackColor = System.Drawing.Color.LightSalmon
        Me.txtCashOut.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCashOut.Location = New System.Drawing.Point(34, 137)
        Me.txtCashOut.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.txtCashOut.Name = "txtCashOut"
        Me.txtCashOut.Size = New System.Drawing.Size(170, 27)
        Me.txtCashOut.TabIndex = 13
        Me.txtCashOut.Text = "0"
        Me.txtCashOut.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("B Sina", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 137)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 29)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(204, 168)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(146, 29)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "&موجودي صندوق:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCashSum
        '
        Me.txtCashSum.AllowNegative = False
        Me.txtCashSum.AllowThousands = True
        Me.txtCashSum.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCashSum.Location = New System.Drawing.Point(34, 170)
        Me.txtCashSum.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.txtCashSum.Name = "txtCashSum"
        Me.txtCashSum.ReadOnly = True
        Me.txtCashSum.Size = New System.Drawing.Size(170, 27)
        Me.txtCashSum.TabIndex = 16
        Me.txtCashSum.Text = "0"
        Me.txtCashSum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 170)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 29)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "="
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCashList
        '
        Me.btnCashList.BackColor = System.Drawing.Color.Transparent
        Me.btnCashList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCashList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCashList.Location = New System.Drawing.Point(87, 206)
        Me.btnCashList.Margin = New System.Windows.Forms.Padding(70, 5, 20, 0)
        Me.btnCashList.Name = "btnCashList"
        Me.btnCashList.Size = New System.Drawing.Size(193, 33)
        Me.btnCashList.TabIndex = 19
        Me.btnCashList.Text = "F10: گزارش صندوق"
        Me.btnCashList.UseVisualStyleBackColor = True
        '
        'btnCashSave
        '
        Me.btnCashSave.BackColor = System.Drawing.Color.Transparent
        Me.btnCashSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCashSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCashSave.Location = New System.Drawing.Point(87, 244)
        Me.btnCashSave.Margin = New System.Windows.Forms.Padding(70, 5, 20, 0)
        Me.btnCashSave.Name = "btnCashSave"
        Me.btnCashSave.Size = New System.Drawing.Size(193, 33)
        Me.btnCashSave.TabIndex = 18
        Me.btnCashSave.Text = "F4: تاييد عمليات صندوق"
        Me.btnCashSave.UseVisualStyleBackColor = True
        '
        'btnPrintCash
        '
        Me.btnPrintCash.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintCash.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintCash.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrintCash.Location = New System.Drawing.Point(87, 282)
        Me.btnPrintCash.Margin = New System.Windows.Forms.Padding(70, 5, 20, 0)
        Me.btnPrintCash.Name = "btnPrintCash"
        Me.btnPrintCash.Size = New System.Drawing.Size(193, 33)
        Me.btnPrintCash.TabIndex = 20
        Me.btnPrintCash.Text = "F9: چاپ موجودي صندوق"
        Me.btnPrintCash.UseVisualStyleBackColor = True
        '
        'pnlIncome
        '
        Me.pnlIncome.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlIncome.Controls.Add(Me.Label24)
        Me.pnlIncome.Controls.Add(Me.txtPayCash)
        Me.pnlIncome.Controls.Add(Me.Label18)
        Me.pnlIncome.Controls.Add(Me.Label21)
        Me.pnlIncome.Controls.Add(Me.txtPayPOS)
        Me.pnlIncome.Controls.Add(Me.Label19)
        Me.pnlIncome.Controls.Add(Me.Label28)
        Me.pnlIncome.Controls.Add(Me.txtPayCredit)
        Me.pnlIncome.Controls.Add(Me.Label25)
        Me.pnlIncome.Controls.Add(Me.Label22)
        Me.pnlIncome.Controls.Add(Me.txtPaySum)
        Me.pnlIncome.Controls.Add(Me.Label17)
        Me.pnlIncome.Controls.Add(Me.Label20)
        Me.pnlIncome.Controls.Add(Me.txtPayDiscont)
        Me.pnlIncome.Controls.Add(Me.btnRefresh)
        Me.pnlIncome.Controls.Add(Me.btnEndShift)
        Me.pnlIncome.Controls.Add(Me.btnSellList)
        Me.pnlIncome.Controls.Add(Me.btnPrintList)
        Me.pnlIncome.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlIncome.Location = New System.Drawing.Point(346, 124)
        Me.pnlIncome.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlIncome.Name = "pnlIncome"
        Me.pnlIncome.Size = New System.Drawing.Size(330, 320)
        Me.pnlIncome.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(213, 5)
        Me.Label24.Margin = New System.Windows.Forms.Padding(0, 5, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 27)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "فروش &نقدي:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayCash
        '
        Me.txtPayCash.AllowNegative = False
        Me.txtPayCash.AllowThousands = True
        Me.txtPayCash.BackColor = System.Drawing.Color.White
        Me.txtPayCash.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtPayCash.ForeColor = System.Drawing.Color.Black
        Me.txtPayCash.Location = New System.Drawing.Point(41, 5)
        Me.txtPayCash.Margin = New System.Windows.Forms.Padding(0, 5, 0, 2)
        Me.txtPayCash.Name = "txtPayCash"
        Me.txtPayCash.ReadOnly = True
        Me.txtPayCash.Size = New System.Drawing.Size(170, 27)
        Me.txtPayCash.TabIndex = 1
        Me.txtPayCash.Text = "0"
        Me.txtPayCash.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 4)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 4, 2, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 29)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "+"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(213, 35)
        Me.Label21.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(117, 27)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "پرداخت با &كارت:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayPOS
        '
        Me.txtPayPOS.AllowNegative = False
        Me.txtPayPOS.AllowThousands = True
        Me.txtPayPOS.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtPayPOS.Location = New System.Drawing.Point(41, 37)
        Me.txtPayPOS.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.txtPayPOS.Name = "txtPayPOS"
        Me.txtPayPOS.ReadOnly = True
        Me.txtPayPOS.Size = New System.Drawing.Size(170, 27)
        Me.txtPayPOS.TabIndex = 4
        Me.txtPayPOS.Text = "0"
        Me.txtPayPOS.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 37)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 29)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "+"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label28.Location = New System.Drawing.Point(213, 68)
        Me.Label28.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(117, 27)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "فروش ا&عتباري:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayCredit
        '
        Me.txtPayCredit.AllowNegative = False
        Me.txtPayCredit.AllowThousands = True
        Me.txtPayCredit.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtPayCredit.Location = New System.Drawing.Point(41, 70)
        Me.txtPayCredit.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.txtPayCredit.Name = "txtPayCredit"
        Me.txtPayCredit.Size = New System.Drawing.Size(170, 27)
        Me.txtPayCredit.TabIndex = 7
        Me.txtPayCredit.Text = "0"
        Me.txtPayCredit.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label25.Location = New System.Drawing.Point(9, 70)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(30, 29)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "+"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(213, 103)
        Me.Label22.Margin = New System.Windows.Forms.Padding(0, 2, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(117, 27)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "مبلغ كل &فروش:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaySum
        '
        Me.txtPaySum.AllowNegative = False
        Me.txtPaySum.AllowThousands = True
        Me.txtPaySum.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtPaySum.Location = New System.Drawing.Point(41, 103)
        Me.txtPaySum.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.txtPaySum.Name = "txtPaySum"
        Me.txtPaySum.ReadOnly = True
        Me.txtPaySum.Size = New System.Drawing.Size(170, 27)
        Me.txtPaySum.TabIndex = 10
        Me.txtPaySum.Text = "0"
        Me.txtPaySum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 103)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 29)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "="
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(213, 136)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0, 2, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(117, 27)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "مبلغ كل تخفيف:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayDiscont
        '
        Me.txtPayDiscont.AllowNegative = False
        Me.txtPayDiscont.AllowThousands = True
        Me.txtPayDiscont.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtPayDiscont.Location = New System.Drawing.Point(41, 136)
        Me.txtPayDiscont.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.txtPayDiscont.Name = "txtPayDiscont"
        Me.txtPayDiscont.ReadOnly = True
        Me.txtPayDiscont.Size = New System.Drawing.Size(170, 27)
        Me.txtPayDiscont.TabIndex = 16
        Me.txtPayDiscont.Text = "0"
        Me.txtPayDiscont.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(42, 168)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(148, 5, 0, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(140, 33)
        Me.btnRefresh.TabIndex = 14
        Me.btnRefresh.Text = "F5: بازسازي"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'btnEndShift
        '
        Me.btnEndShift.BackColor = System.Drawing.Color.Transparent
        Me.btnEndShift.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEndShift.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEndShift.Location = New System.Drawing.Point(67, 206)
        Me.btnEndShift.Margin = New System.Windows.Forms.Padding(70, 5, 10, 0)
        Me.btnEndShift.Name = "btnEndShift"
        Me.btnEndShift.Size = New System.Drawing.Size(193, 33)
        Me.btnEndShift.TabIndex = 12
        Me.btnEndShift.Text = "F2: پايان نوبت كاري"
        Me.btnEndShift.UseVisualStyleBackColor = True
        '
        'btnSellList
        '
        Me.btnSellList.BackColor = System.Drawing.Color.Transparent
        Me.btnSellList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSellList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSellList.Location = New System.Drawing.Point(67, 244)
        Me.btnSellList.Margin = New System.Windows.Forms.Padding(70, 5, 20, 0)
        Me.btnSellList.Name = "btnSellList"
        Me.btnSellList.Size = New System.Drawing.Size(193, 33)
        Me.btnSellList.TabIndex = 13
        Me.btnSellList.Text = "F12: گزارش فروش"
        Me.btnSellList.UseVisualStyleBackColor = True
        '
        'btnPrintList
        '
        Me.btnPrintList.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnPrintList.Location = New System.Drawing.Point(67, 282)
        Me.btnPrintList.Margin = New System.Windows.Forms.Padding(70, 5, 20, 0)
        Me.btnPrintList.Name = "btnPrintList"
        Me.btnPrintList.Size = New System.Drawing.Size(193, 33)
        Me.btnPrintList.TabIndex = 17
        Me.btnPrintList.Text = "F11: چاپ خلاصه ليست"
        Me.btnPrintList.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel2.Size = New System.Drawing.Size(676, 50)
        Me.Panel2.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("B Titr", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.LightCyan
        Me.Label8.Location = New System.Drawing.Point(2, 2)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(668, 42)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "عمليات مديريت صـــنــــدوق"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miEndShift, Me.miPrintList, Me.miSellList, Me.ToolStripSeparator2, Me.miCashSave, Me.miPrintCash, Me.miCashList, Me.ToolStripSeparator1, Me.miRefresh, Me.miEnd})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(188, 192)
        '
        'miEndShift
        '
        Me.miEndShift.Name = "miEndShift"
        Me.miEndShift.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.miEndShift.Size = New System.Drawing.Size(187, 22)
        Me.miEndShift.Text = "پايان نوبت كاري"
        '
        'miPrintList
        '
        Me.miPrintList.Name = "miPrintList"
        Me.miPrintList.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.miPrintList.Size = New System.Drawing.Size(187, 22)
        Me.miPrintList.Text = "چاپ خلاصه ليست"
        '
        'miSellList
        '
        Me.miSellList.Name = "miSellList"
        Me.miSellList.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.miSellList.Size = New System.Drawing.Size(187, 22)
        Me.miSellList.Text = "گزارش فروش"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(184, 6)
        '
        'miCashSave
        '
        Me.miCashSave.Name = "miCashSave"
        Me.miCashSave.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.miCashSave.Size = New System.Drawing.Size(187, 22)
        Me.miCashSave.Text = "تاييد عمليات صندوق"
        '
        'miPrintCash
        '
        Me.miPrintCash.Name = "miPrintCash"
        Me.miPrintCash.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.miPrintCash.Size = New System.Drawing.Size(187, 22)
        Me.miPrintCash.Text = "چاپ موجودي صندوق"
        '
        'miCashList
        '
        Me.miCashList.Name = "miCashList"
        Me.miCashList.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.miCashList.Size = New System.Drawing.Size(187, 22)
        Me.miCashList.Text = "گزارش صندوق"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(184, 6)
        '
        'miRefresh
        '
        Me.miRefresh.Name = "miRefresh"
        Me.miRefresh.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.miRefresh.Size = New System.Drawing.Size(187, 22)
        Me.miRefresh.Text = "بازسازي"
        '
        'miEnd
        '
        Me.miEnd.Name = "miEnd"
        Me.miEnd.ShortcutKeyDisplayString = "Esc"
        Me.miEnd.Size = New System.Drawing.Size(187, 22)
        Me.miEnd.Text = "پايان"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel3.Controls.Add(Me.lblUser)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.cbCashNames)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 50)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel3.Size = New System.Drawing.Size(676, 37)
        Me.Panel3.TabIndex = 5
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUser.Location = New System.Drawing.Point(13, 3)
        Me.lblUser.Margin = New System.Windows.Forms.Padding(0)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(280, 31)
        Me.lblUser.TabIndex = 5
        Me.lblUser.Text = "مدير سيستم"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(293, 3)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 31)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "كاربر:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCashNames
        '
        Me.cbCashNames.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbCashNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCashNames.Enabled = False
        Me.cbCashNames.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbCashNames.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbCashNames.FormattingEnabled = True
        Me.cbCashNames.Items.AddRange(New Object() {"يك", "دو"})
        Me.cbCashNames.Location = New System.Drawing.Point(343, 3)
        Me.cbCashNames.Name = "cbCashNames"
        Me.cbCashNames.Size = New System.Drawing.Size(246, 31)
        Me.cbCashNames.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(589, 3)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(84, 31)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "نام صندوق:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlDoc
        '
        Me.pnlDoc.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.pnlDoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDoc.Controls.Add(Me.Label26)
        Me.pnlDoc.Controls.Add(Me.lblDocNum)
        Me.pnlDoc.Controls.Add(Me.NumDocNumber)
        Me.pnlDoc.Controls.Add(Me.Label27)
        Me.pnlDoc.Controls.Add(Me.CheckBox2)
        Me.pnlDoc.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDoc.Location = New System.Drawing.Point(0, 444)
        Me.pnlDoc.Name = "pnlDoc"
        Me.pnlDoc.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlDoc.Size = New System.Drawing.Size(676, 36)
        Me.pnlDoc.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label26.Location = New System.Drawing.Point(73, 2)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(31, 29)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "بند"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblDocNum
        '
        Me.lblDocNum.BackColor = System.Drawing.Color.Transparent
        Me.lblDocNum.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblDocNum.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDocNum.Location = New System.Drawing.Point(104, 2)
        Me.lblDocNum.Name = "lblDocNum"
        Me.lblDocNum.Size = New System.Drawing.Size(54, 28)
        Me.lblDocNum.TabIndex = 19
        Me.lblDocNum.Text = "0"
        Me.lblDocNum.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'NumDocNumber
        '
        Me.NumDocNumber.Dock = System.Windows.Forms.DockStyle.Right
        Me.NumDocNumber.Location = New System.Drawing.Point(158, 2)
        Me.NumDocNumber.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.NumDocNumber.Name = "NumDocNumber"
        Me.NumDocNumber.Size = New System.Drawing.Size(66, 27)
        Me.NumDocNumber.TabIndex = 18
        Me.NumDocNumber.TabStop = False
        Me.NumDocNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label27.Location = New System.Drawing.Point(224, 2)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 29)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "&شماره سند:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.CheckBox2.Location = New System.Drawing.Point(301, 2)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(369, 28)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "توليد اسناد حسابداري همزمان با انجام عمليات"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'POSCash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Honeydew
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(676, 516)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.pnlIncome)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlDoc)
        Me.Controls.Add(Me.pnlKeys)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "POSCash"
        Me.Text = "مديريت صندوق"
        Me.pnlKeys.ResumeLayout(False)
        Me.pnlKeys.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtRefreshTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.pnlIncome.ResumeLayout(False)
        Me.pnlIncome.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlDoc.ResumeLayout(False)
        Me.pnlDoc.PerformLayout()
        CType(Me.NumDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents txtCashSum As FenletorLib.AccNumber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCashInitial As FenletorLib.AccNumber
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCashPay As FenletorLib.AccNumber
    Friend WithEvents txtCashMissed As FenletorLib.AccNumber
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCashOut As FenletorLib.AccNumber
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCashAdd As FenletorLib.AccNumber
    Friend WithEvents pnlIncome As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents txtPaySum As FenletorLib.AccNumber
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPayCash As FenletorLib.AccNumber
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPayPOS As FenletorLib.AccNumber
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPayCredit As FenletorLib.AccNumber
    Friend WithEvents btnEndShift As System.Windows.Forms.Button
    Friend WithEvents btnCashSave As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnCashList As System.Windows.Forms.Button
    Friend WithEvents btnSellList As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblDateTime As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPayDiscont As FenletorLib.AccNumber
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miEndShift As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSellList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miCashSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miCashList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cbCashNames As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRefreshTime As FenletorLib.azNumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents miRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrintCash As System.Windows.Forms.Button
    Friend WithEvents btnPrintList As System.Windows.Forms.Button
    Friend WithEvents miPrintList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miPrintCash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlDoc As System.Windows.Forms.Panel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblDocNum As System.Windows.Forms.Label
    Friend WithEvents NumDocNumber As FenletorLib.azNumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
End Class
