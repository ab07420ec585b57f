<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccWarehouseInfo
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents pnlEdit As System.Windows.Forms.Panel
    Friend WithEvents miUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents miEnd As System.Windows.Forms.MenuItem
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As FenletorLib.AccCurrency
    Friend WithEvents cbUnit As System.Windows.Forms.ComboBox
    '‌‌NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtPrice = New FenletorLib.AccCurrency()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.txtWareAddress = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAvarez = New FenletorLib.AccCurrency()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPriceSell = New FenletorLib.AccCurrency()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtStandardCode = New System.Windows.Forms.TextBox()
        Me.txtBarCode = New System.Windows.Forms.TextBox()
        Me.txtIranCode = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtOrderPoint = New FenletorLib.AccCurrency()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMinimumIn = New FenletorLib.AccCurrency()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbUnit = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miUpdate = New System.Windows.Forms.MenuItem()
        Me.miEnd = New System.Windows.Forms.MenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnShowImages = New System.Windows.Forms.Button()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.pnlEdit.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlKeys.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPrice
        '
        Me.txtPrice.AllowNegative = False
        Me.txtPrice.AllowThousands = True
        Me.txtPrice.Location = New System.Drawing.Point(366, 8)
        Me.txtPrice.MaxLength = 12
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPrice.Size = New System.Drawing.Size(156, 27)
        Me.txtPrice.TabIndex = 1
        Me.txtPrice.Text = "0"
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrice.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(522, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label3.Size = New System.Drawing.Size(74, 33)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "فـي انبار:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(13, 305)
        Me.txtDescription.MaxLength = 2000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(509, 56)
        Me.txtDescription.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(522, 305)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label4.Size = New System.Drawing.Size(71, 33)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "توضيحات:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(20, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnUpdate.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(522, 3)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(90, 28)
        Me.btnUpdate.TabIndex = 0
        Me.btnUpdate.Text = "&تاييد"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'pnlEdit
        '
        Me.pnlEdit.BackColor = System.Drawing.SystemColors.Control
        Me.pnlEdit.Controls.Add(Me.txtWareAddress)
        Me.pnlEdit.Controls.Add(Me.Label17)
        Me.pnlEdit.Controls.Add(Me.Label16)
        Me.pnlEdit.Controls.Add(Me.txtAvarez)
        Me.pnlEdit.Controls.Add(Me.Label15)
        Me.pnlEdit.Controls.Add(Me.txtPriceSell)
        Me.pnlEdit.Controls.Add(Me.Label13)
        Me.pnlEdit.Controls.Add(Me.Label14)
        Me.pnlEdit.Controls.Add(Me.txtStandardCode)
        Me.pnlEdit.Controls.Add(Me.txtBarCode)
        Me.pnlEdit.Controls.Add(Me.txtIranCode)
        Me.pnlEdit.Controls.Add(Me.Label12)
        Me.pnlEdit.Controls.Add(Me.Label11)
        Me.pnlEdit.Controls.Add(Me.Label10)
        Me.pnlEdit.Controls.Add(Me.txtOrderPoint)
        Me.pnlEdit.Controls.Add(Me.Label8)
        Me.pnlEdit.Controls.Add(Me.Label9)
        Me.pnlEdit.Controls.Add(Me.txtPrice)
        Me.pnlEdit.Controls.Add(Me.txtMinimumIn)
        Me.pnlEdit.Controls.Add(Me.Label5)
        Me.pnlEdit.Controls.Add(Me.Label7)
        Me.pnlEdit.Controls.Add(Me.cbUnit)
        Me.pnlEdit.Controls.Add(Me.Label2)
        Me.pnlEdit.Controls.Add(Me.Label6)
        Me.pnlEdit.Controls.Add(Me.Label3)
        Me.pnlEdit.Controls.Add(Me.txtDescription)
        Me.pnlEdit.Controls.Add(Me.Label4)
        Me.pnlEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlEdit.Location = New System.Drawing.Point(3, 34)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(636, 407)
        Me.pnlEdit.TabIndex = 1
        '
        'txtWareAddress
        '
        Me.txtWareAddress.Location = New System.Drawing.Point(13, 272)
        Me.txtWareAddress.MaxLength = 500
        Me.txtWareAddress.Name = "txtWareAddress"
        Me.txtWareAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWareAddress.Size = New System.Drawing.Size(509, 27)
        Me.txtWareAddress.TabIndex = 24
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(522, 269)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label17.Size = New System.Drawing.Size(91, 33)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "محل در انبار:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.Location = New System.Drawing.Point(432, 244)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 16)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "%"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAvarez
        '
        Me.txtAvarez.AllowNegative = False
        Me.txtAvarez.AllowThousands = True
        Me.txtAvarez.Location = New System.Drawing.Point(456, 239)
        Me.txtAvarez.MaxLength = 12
        Me.txtAvarez.Name = "txtAvarez"
        Me.txtAvarez.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAvarez.Size = New System.Drawing.Size(66, 27)
        Me.txtAvarez.TabIndex = 21
        Me.txtAvarez.Text = "0"
        Me.txtAvarez.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAvarez.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.Location = New System.Drawing.Point(522, 236)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label15.Size = New System.Drawing.Size(92, 33)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "درصد عوارض"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPriceSell
        '
        Me.txtPriceSell.AllowNegative = False
        Me.txtPriceSell.AllowThousands = True
        Me.txtPriceSell.Location = New System.Drawing.Point(59, 8)
        Me.txtPriceSell.MaxLength = 12
        Me.txtPriceSell.Name = "txtPriceSell"
        Me.txtPriceSell.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPriceSell.Size = New System.Drawing.Size(156, 27)
        Me.txtPriceSell.TabIndex = 4
        Me.txtPriceSell.Text = "0"
        Me.txtPriceSell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPriceSell.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 16)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "(ريال)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.Location = New System.Drawing.Point(215, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label14.Size = New System.Drawing.Size(85, 33)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "فـي فروش:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStandardCode
        '
        Me.txtStandardCode.Location = New System.Drawing.Point(271, 140)
        Me.txtStandardCode.MaxLength = 20
        Me.txtStandardCode.Name = "txtStandardCode"
        Me.txtStandardCode.Size = New System.Drawing.Size(251, 27)
        Me.txtStandardCode.TabIndex = 13
        '
        'txtBarCode
        '
        Me.txtBarCode.Location = New System.Drawing.Point(271, 107)
        Me.txtBarCode.MaxLength = 50
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.Size = New System.Drawing.Size(251, 27)
        Me.txtBarCode.TabIndex = 11
        '
        'txtIranCode
        '
        Me.txtIranCode.Location = New System.Drawing.Point(271, 74)
        Me.txtIranCode.MaxLength = 20
        Me.txtIranCode.Name = "txtIranCode"
        Me.txtIranCode.Size = New System.Drawing.Size(251, 27)
        Me.txtIranCode.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.Location = New System.Drawing.Point(522, 137)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label12.Size = New System.Drawing.Size(78, 33)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "شماره فني:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.Location = New System.Drawing.Point(522, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label11.Size = New System.Drawing.Size(53, 33)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "بار كد:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(522, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label10.Size = New System.Drawing.Size(120, 33)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "شناسه کالا/خدمت:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrderPoint
        '
        Me.txtOrderPoint.AllowNegative = False
        Me.txtOrderPoint.AllowThousands = True
        Me.txtOrderPoint.Location = New System.Drawing.Point(364, 206)
        Me.txtOrderPoint.MaxLength = 12
        Me.txtOrderPoint.Name = "txtOrderPoint"
        Me.txtOrderPoint.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtOrderPoint.Size = New System.Drawing.Size(158, 27)
        Me.txtOrderPoint.TabIndex = 18
        Me.txtOrderPoint.Text = "0"
        Me.txtOrderPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOrderPoint.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(124, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(240, 16)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "(واحد) اگر صفر باشد، كنترل نمي‌شود."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(522, 203)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label9.Size = New System.Drawing.Size(88, 33)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "نقطه سفارش:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMinimumIn
        '
        Me.txtMinimumIn.AllowNegative = False
        Me.txtMinimumIn.AllowThousands = True
        Me.txtMinimumIn.Location = New System.Drawing.Point(366, 173)
        Me.txtMinimumIn.MaxLength = 12
        Me.txtMinimumIn.Name = "txtMinimumIn"
        Me.txtMinimumIn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMinimumIn.Size = New System.Drawing.Size(156, 27)
        Me.txtMinimumIn.TabIndex = 15
        Me.txtMinimumIn.Text = "0"
        Me.txtMinimumIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMinimumIn.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(355, 37)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "(موجودي اعلام خطر) اگر صفر يا بيش از «نقطه سفارش» باشد، كنترل نمي‌شود."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(522, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label7.Size = New System.Drawing.Size(108, 33)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "حداقل موجودي:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbUnit
        '
        Me.cbUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cbUnit.DisplayMember = "Title"
        Me.cbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnit.Location = New System.Drawing.Point(323, 41)
        Me.cbUnit.Name = "cbUnit"
        Me.cbUnit.Size = New System.Drawing.Size(199, 27)
        Me.cbUnit.TabIndex = 7
        Me.cbUnit.ValueMember = "ID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(324, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "(ريال)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(522, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.Label6.Size = New System.Drawing.Size(57, 33)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "واحـد:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miUpdate, Me.miEnd})
        '
        'miUpdate
        '
        Me.miUpdate.Index = 0
        Me.miUpdate.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.miUpdate.Text = "تاييد (ذخيره)  F2"
        '
        'miEnd
        '
        Me.miEnd.Index = 1
        Me.miEnd.Text = "انصراف           Esc"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.lblCode)
        Me.Panel1.Controls.Add(Me.lblAccount)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel1.Size = New System.Drawing.Size(636, 31)
        Me.Panel1.TabIndex = 0
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCode.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCode.Location = New System.Drawing.Point(428, 2)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(68, 28)
        Me.lblCode.TabIndex = 2
        Me.lblCode.Text = "كد حساب"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAccount.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAccount.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccount.Location = New System.Drawing.Point(496, 2)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(67, 28)
        Me.lblAccount.TabIndex = 1
        Me.lblAccount.Text = "نام حساب"
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(563, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "حساب:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnShowImages
        '
        Me.btnShowImages.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnShowImages.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowImages.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnShowImages.Location = New System.Drawing.Point(209, 3)
        Me.btnShowImages.Name = "btnShowImages"
        Me.btnShowImages.Size = New System.Drawing.Size(208, 28)
        Me.btnShowImages.TabIndex = 1
        Me.btnShowImages.Text = "‌ن&مايش فايل‌هاي مرتبط"
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKeys.Controls.Add(Me.btnUpdate)
        Me.pnlKeys.Controls.Add(Me.btnShowImages)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(3, 403)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Padding = New System.Windows.Forms.Padding(20, 3, 20, 3)
        Me.pnlKeys.Size = New System.Drawing.Size(636, 38)
        Me.pnlKeys.TabIndex = 2
        '
        'AccWarehouseInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(9, 20)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(642, 444)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.pnlKeys)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AccWarehouseInfo"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اطلاعات تكميلي حساب - انبار"
        Me.pnlEdit.ResumeLayout(False)
        Me.pnlEdit.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlKeys.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnShowImages As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMinimumIn As FenletorLib.AccCurrency
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOrderPoint As FenletorLib.AccCurrency
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtStandardCode As System.Windows.Forms.TextBox
    Friend WithEvents txtBarCode As System.Windows.Forms.TextBox
    Friend WithEvents txtIranCode As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAvarez As FenletorLib.AccCurrency
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPriceSell As FenletorLib.AccCurrency
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtWareAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
