Partial Class POSOptions
    Inherits AccWin.AccTools.BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtAvarezPercent = New FenletorLib.azNumericUpDown()
        Me.Panel1 = New AccWin.AccTools.RTLPanel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.acCash = New AccWin.AccTools.AccAccountFull()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.acDiscont = New AccWin.AccTools.AccAccountFull()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.acSell = New AccWin.AccTools.AccAccountFull()
        Me.acBankPOS = New AccWin.AccTools.AccAccountFull()
        Me.acBank = New AccWin.AccTools.AccAccountFull()
        Me.acMissed = New AccWin.AccTools.AccAccountFull()
        Me.acAdd = New AccWin.AccTools.AccAccountFull()
        Me.acOut = New AccWin.AccTools.AccAccountFull()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpOther = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtLogoFile = New System.Windows.Forms.TextBox()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.txtSellerName = New System.Windows.Forms.TextBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.acAvarez = New AccWin.AccTools.AccAccountFull()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.lblDebit = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.pnlSellAcc = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.cbDocGenerationType = New System.Windows.Forms.ComboBox()
        Me.tpDataEntry = New System.Windows.Forms.TabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.pnlFiexedDecimal = New System.Windows.Forms.Panel()
        Me.txtFixedLen = New FenletorLib.azNumericUpDown()
        Me.txtValueLen = New FenletorLib.azNumericUpDown()
        Me.cbFixedDecimal = New System.Windows.Forms.CheckBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtCodeLen = New FenletorLib.azNumericUpDown()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtHundred = New FenletorLib.azNumericUpDown()
        Me.rbHundredRound = New System.Windows.Forms.RadioButton()
        Me.rbHundredDiscont = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.rbShowPayLetterAsToman = New System.Windows.Forms.RadioButton()
        Me.rbShowPayLetterAsRial = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.rbShowPayAsToman = New System.Windows.Forms.RadioButton()
        Me.rbShowPayAsRial = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rbBarCode = New System.Windows.Forms.RadioButton()
        Me.rbStandardCode = New System.Windows.Forms.RadioButton()
        Me.rbIranCode = New System.Windows.Forms.RadioButton()
        Me.rbAccCode = New System.Windows.Forms.RadioButton()
        Me.txtPOSDiscont = New FenletorLib.azNumericUpDown()
        Me.txtPOSDescription = New System.Windows.Forms.TextBox()
        Me.tpPrint = New System.Windows.Forms.TabPage()
        Me.cbPrintPayableInAlphabetRectangle = New System.Windows.Forms.CheckBox()
        Me.cbPrintPayableInRectangle = New System.Windows.Forms.CheckBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.cbPrintPayLetterAsType = New System.Windows.Forms.CheckBox()
        Me.rbPrintPayLetterAsToman = New System.Windows.Forms.RadioButton()
        Me.rbPrintPayLetterAsRial = New System.Windows.Forms.RadioButton()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.cbPrintPayAsType = New System.Windows.Forms.CheckBox()
        Me.rbPrintPayAsToman = New System.Windows.Forms.RadioButton()
        Me.rbPrintPayAsRial = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.cbPrintUnit = New System.Windows.Forms.CheckBox()
        Me.cbPrintTotalPrice = New System.Windows.Forms.CheckBox()
        Me.cbPrintRequest = New System.Windows.Forms.CheckBox()
        Me.cbPrintNetPrice = New System.Windows.Forms.CheckBox()
        Me.cbPrintTitle = New System.Windows.Forms.CheckBox()
        Me.cbPrintCode = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbUseBarCode = New System.Windows.Forms.RadioButton()
        Me.rbUseStandardCode = New System.Windows.Forms.RadioButton()
        Me.rbUseIranCode = New System.Windows.Forms.RadioButton()
        Me.rbUseAccCode = New System.Windows.Forms.RadioButton()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.txtNoteEnd = New System.Windows.Forms.TextBox()
        Me.txtNote3 = New System.Windows.Forms.TextBox()
        Me.txtNote2 = New System.Windows.Forms.TextBox()
        Me.txtNote1 = New System.Windows.Forms.TextBox()
        Dim Label1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label3 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label42 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label13 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label18 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label19 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label20 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label9 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label10 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label12 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label11 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label17 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label21 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label5 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label22 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label14 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label16 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label4 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label6 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label8 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label7 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label29 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        CType(Me.txtAvarezPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tpOther.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.pnlSellAcc.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.tpDataEntry.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.pnlFiexedDecimal.SuspendLayout()
        CType(Me.txtFixedLen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValueLen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.txtCodeLen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.txtHundred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.txtPOSDiscont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpPrint.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Dock = System.Windows.Forms.DockStyle.Top
        Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label1.Location = New System.Drawing.Point(3, 3)
        Label1.Margin = New System.Windows.Forms.Padding(3)
        Label1.Name = "Label1"
        Label1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Label1.Size = New System.Drawing.Size(619, 30)
        Label1.TabIndex = 0
        Label1.Text = "توضيحات ثابت فروش" & ChrW(8204) & "ها:"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Dock = System.Windows.Forms.DockStyle.Top
        Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label3.Location = New System.Drawing.Point(0, 0)
        Label3.Margin = New System.Windows.Forms.Padding(3)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(624, 35)
        Label3.TabIndex = 3
        Label3.Text = "متن" & ChrW(8204) & "هاي پايين رسيد مشتري:"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Label42.Dock = System.Windows.Forms.DockStyle.Top
        Label42.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label42.Location = New System.Drawing.Point(3, 63)
        Label42.Margin = New System.Windows.Forms.Padding(3)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(619, 30)
        Label42.TabIndex = 2
        Label42.Text = "درصد تخفيف در فروش:                       %"
        Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.Dock = System.Windows.Forms.DockStyle.Top
        Label13.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label13.Location = New System.Drawing.Point(3, 93)
        Label13.Margin = New System.Windows.Forms.Padding(3)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(619, 30)
        Label13.TabIndex = 4
        Label13.Text = "درصد پيش" & ChrW(8204) & "فرض عوارض و ماليات:                       %"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.Dock = System.Windows.Forms.DockStyle.Top
        Label18.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label18.Location = New System.Drawing.Point(0, 148)
        Label18.Margin = New System.Windows.Forms.Padding(3)
        Label18.Name = "Label18"
        Label18.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Label18.Size = New System.Drawing.Size(624, 32)
        Label18.TabIndex = 7
        Label18.Text = "كد حساب با كد مشخص شده در زير جايگزين شود:"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.Dock = System.Windows.Forms.DockStyle.Top
        Label19.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label19.ForeColor = System.Drawing.Color.Navy
        Label19.Location = New System.Drawing.Point(0, 210)
        Label19.Margin = New System.Windows.Forms.Padding(3)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(624, 65)
        Label19.TabIndex = 0
        Label19.Text = "توجه: انتخاب گزينه فوق، در صورتي مفيد است كه در تعريف حساب كالا، در قسمت «اطلاعات تكميلي»، مشخصات مورد نظر وارد شده باشد. در غير اينصورت از «كد حسابداري» استفاده خواهد شد."
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.Dock = System.Windows.Forms.DockStyle.Top
        Label20.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label20.Location = New System.Drawing.Point(3, 123)
        Label20.Margin = New System.Windows.Forms.Padding(0)
        Label20.Name = "Label20"
        Label20.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Label20.Size = New System.Drawing.Size(619, 30)
        Label20.TabIndex = 6
        Label20.Text = "براي تعيين كالا از كد زير استفاده شود:"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Dock = System.Windows.Forms.DockStyle.Top
        Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label9.Location = New System.Drawing.Point(120, 0)
        Label9.Margin = New System.Windows.Forms.Padding(3)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(499, 32)
        Label9.TabIndex = 0
        Label9.Text = "محل تصوير آرم (Logo) شركت جهت چاپ در رسيد مشتري"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Label10.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label10.ForeColor = System.Drawing.Color.Maroon
        Label10.Location = New System.Drawing.Point(208, 66)
        Label10.Margin = New System.Windows.Forms.Padding(3)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(406, 38)
        Label10.TabIndex = 2
        Label10.Text = "توجه: فايل فوق نبايد از محل مشخص شده حذف شود."
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Dock = System.Windows.Forms.DockStyle.Right
        Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label12.Location = New System.Drawing.Point(399, 4)
        Label12.Margin = New System.Windows.Forms.Padding(3)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(216, 29)
        Label12.TabIndex = 0
        Label12.Text = "قابل پرداخت به حروف در نمايش به:"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Dock = System.Windows.Forms.DockStyle.Right
        Label11.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label11.Location = New System.Drawing.Point(415, 4)
        Label11.Margin = New System.Windows.Forms.Padding(3)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(200, 29)
        Label11.TabIndex = 0
        Label11.Text = "قابل پرداخت به رقم در نمايش به:"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Dock = System.Windows.Forms.DockStyle.Right
        Label17.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label17.Location = New System.Drawing.Point(414, 4)
        Label17.Margin = New System.Windows.Forms.Padding(3)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(206, 29)
        Label17.TabIndex = 0
        Label17.Text = "قابل پرداخت به حروف در چاپ به:"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Dock = System.Windows.Forms.DockStyle.Right
        Label21.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label21.Location = New System.Drawing.Point(430, 4)
        Label21.Margin = New System.Windows.Forms.Padding(3)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(190, 29)
        Label21.TabIndex = 0
        Label21.Text = "قابل پرداخت به رقم در چاپ به:"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Dock = System.Windows.Forms.DockStyle.Right
        Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label2.Location = New System.Drawing.Point(530, 0)
        Label2.Margin = New System.Windows.Forms.Padding(3)
        Label2.Name = "Label2"
        Label2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Label2.Size = New System.Drawing.Size(94, 31)
        Label2.TabIndex = 9
        Label2.Text = "ستونهاي چاپ:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Dock = System.Windows.Forms.DockStyle.Right
        Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label5.Location = New System.Drawing.Point(429, 2)
        Label5.Margin = New System.Windows.Forms.Padding(3)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(188, 28)
        Label5.TabIndex = 7
        Label5.Text = "      نام فروشگاه:"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Label22.Dock = System.Windows.Forms.DockStyle.Top
        Label22.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label22.Location = New System.Drawing.Point(3, 3)
        Label22.Margin = New System.Windows.Forms.Padding(3)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(613, 30)
        Label22.TabIndex = 7
        Label22.Text = "      نام فروشگاه:"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Dock = System.Windows.Forms.DockStyle.Right
        Label14.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label14.Location = New System.Drawing.Point(203, 4)
        Label14.Margin = New System.Windows.Forms.Padding(3)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(193, 29)
        Label14.TabIndex = 0
        Label14.Text = "              طول بخش صحيح مقدار:"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Dock = System.Windows.Forms.DockStyle.Right
        Label16.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label16.Location = New System.Drawing.Point(444, 4)
        Label16.Margin = New System.Windows.Forms.Padding(3)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(127, 29)
        Label16.TabIndex = 6
        Label16.Text = "حداكثر طول  مقدار:"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Dock = System.Windows.Forms.DockStyle.Right
        Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label4.Location = New System.Drawing.Point(354, 4)
        Label4.Margin = New System.Windows.Forms.Padding(3)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(101, 29)
        Label4.TabIndex = 2
        Label4.Text = "نام اين صندوق:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Dock = System.Windows.Forms.DockStyle.Right
        Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label6.Location = New System.Drawing.Point(503, 4)
        Label6.Margin = New System.Windows.Forms.Padding(3)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(112, 29)
        Label6.TabIndex = 0
        Label6.Text = "طول كدهاي كالا:"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.Dock = System.Windows.Forms.DockStyle.Right
        Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label8.Location = New System.Drawing.Point(90, 4)
        Label8.Margin = New System.Windows.Forms.Padding(3)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(206, 31)
        Label8.TabIndex = 4
        Label8.Text = "رقم سمت راست محاسبه شود."
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Dock = System.Windows.Forms.DockStyle.Right
        Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label7.Location = New System.Drawing.Point(511, 4)
        Label7.Margin = New System.Windows.Forms.Padding(3)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(104, 29)
        Label7.TabIndex = 0
        Label7.Text = "قابل پرداخت با:"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Label29.Dock = System.Windows.Forms.DockStyle.Right
        Label29.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label29.Location = New System.Drawing.Point(503, 2)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(114, 28)
        Label29.TabIndex = 2
        Label29.Text = "شيوه توليد &سند:"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAvarezPercent
        '
        Me.txtAvarezPercent.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.txtAvarezPercent.Location = New System.Drawing.Point(361, 95)
        Me.txtAvarezPercent.Name = "txtAvarezPercent"
        Me.txtAvarezPercent.Size = New System.Drawing.Size(56, 27)
        Me.txtAvarezPercent.TabIndex = 5
        Me.txtAvarezPercent.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Moccasin
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnOk)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(2, 511)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(70, 2, 70, 2)
        Me.Panel1.Size = New System.Drawing.Size(637, 35)
        Me.Panel1.TabIndex = 1
        '
        'btnOk
        '
        Me.btnOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(483, 2)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 27)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&تاييد"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(70, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 27)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(218, 35)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(289, 23)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "مانده حساب" & ChrW(8204) & "هاي كل محاسبه شود"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, ChrW(13) & ChrW(10) & "اگر انتخاب شود، در ليست حساب" & ChrW(8204) & "ها (F10) جمع مانده حساب" & ChrW(8204) & "هاي كل و معين (اگر تفصيلي داشته باشند) نيز محاسبه و نمايش داده مي" & ChrW(8204) & "شود")
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'acCash
        '
        Me.acCash.AccTotal = Nothing
        Me.acCash.AccType = -1
        Me.acCash.AutohideButtons = False
        Me.acCash.BackColor = System.Drawing.SystemColors.Control
        Me.acCash.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acCash.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acCash.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acCash.ControlIDs = Nothing
        Me.acCash.Detail1IDs = Nothing
        Me.acCash.Detail2IDs = Nothing
        Me.acCash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acCash.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acCash.Location = New System.Drawing.Point(2, 2)
        Me.acCash.Name = "acCash"
        Me.acCash.ReadOnly = False
        Me.acCash.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acCash.RemaiderLabel = "مانده:"
        Me.acCash.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acCash.SelectedRow = Nothing
        Me.acCash.SelectionLevel = 0
        Me.acCash.SelectLeaf = True
        Me.acCash.SellectType = CType(0, AccWin.AccTools.AccTypes.AccSellectType)
        Me.acCash.ShowList = True
        Me.acCash.ShowRemainder = False
        Me.acCash.ShowSellectType = False
        Me.acCash.Size = New System.Drawing.Size(427, 28)
        Me.acCash.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.acCash, "طرف حساب شخص خريدار هنگام توليد سند.")
        Me.acCash.TotalIDs = Nothing
        '
        'btnSelect
        '
        Me.btnSelect.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(130, 76)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(72, 28)
        Me.btnSelect.TabIndex = 3
        Me.btnSelect.Text = "انت&خاب..."
        Me.ToolTip1.SetToolTip(Me.btnSelect, "انتخاب محل تصوير آرم.")
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'acDiscont
        '
        Me.acDiscont.AccTotal = Nothing
        Me.acDiscont.AccType = -1
        Me.acDiscont.AutohideButtons = False
        Me.acDiscont.BackColor = System.Drawing.SystemColors.Control
        Me.acDiscont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acDiscont.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acDiscont.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acDiscont.ControlIDs = Nothing
        Me.acDiscont.Detail1IDs = Nothing
        Me.acDiscont.Detail2IDs = Nothing
        Me.acDiscont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acDiscont.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acDiscont.Location = New System.Drawing.Point(2, 2)
        Me.acDiscont.Name = "acDiscont"
        Me.acDiscont.ReadOnly = False
        Me.acDiscont.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acDiscont.RemaiderLabel = "مانده:"
        Me.acDiscont.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acDiscont.SelectedRow = Nothing
        Me.acDiscont.SelectionLevel = 0
        Me.acDiscont.SelectLeaf = True
        Me.acDiscont.SellectType = CType(0, AccWin.AccTools.AccTypes.AccSellectType)
        Me.acDiscont.ShowList = True
        Me.acDiscont.ShowRemainder = False
        Me.acDiscont.ShowSellectType = False
        Me.acDiscont.Size = New System.Drawing.Size(427, 28)
        Me.acDiscont.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.acDiscont, "حسابي كه هنگام توليد سند مبالغ تخفيف در آن قرا مي" & ChrW(8204) & "گيرند.")
        Me.acDiscont.TotalIDs = Nothing
        '
        'Label240
        '
        Me.Label240.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label240.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label240.Location = New System.Drawing.Point(429, 2)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(188, 28)
        Me.Label240.TabIndex = 4
        Me.Label240.Text = "   حساب تخفيف:"
        Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label240, "حسابي كه هنگام توليد سند مبلغ تخفيف در آن قرار ميگيرد.")
        '
        'Label15
        '
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.Location = New System.Drawing.Point(429, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(188, 28)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "  حساب عوارض:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label15, "حسابي كه هنگام توليد سند مبلغ تخفيف در آن قرار ميگيرد.")
        '
        'acSell
        '
        Me.acSell.AccTotal = Nothing
        Me.acSell.AccType = -1
        Me.acSell.AutohideButtons = False
        Me.acSell.BackColor = System.Drawing.SystemColors.Control
        Me.acSell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acSell.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acSell.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acSell.ControlIDs = Nothing
        Me.acSell.Detail1IDs = Nothing
        Me.acSell.Detail2IDs = Nothing
        Me.acSell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acSell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acSell.Location = New System.Drawing.Point(2, 2)
        Me.acSell.Name = "acSell"
        Me.acSell.ReadOnly = False
        Me.acSell.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acSell.RemaiderLabel = "مانده:"
        Me.acSell.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acSell.SelectedRow = Nothing
        Me.acSell.SelectionLevel = 0
        Me.acSell.SelectLeaf = True
        Me.acSell.SellectType = CType(0, AccWin.AccTools.AccTypes.AccSellectType)
        Me.acSell.ShowList = True
        Me.acSell.ShowRemainder = False
        Me.acSell.ShowSellectType = False
        Me.acSell.Size = New System.Drawing.Size(427, 28)
        Me.acSell.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.acSell, "طرف حساب شخص خريدار هنگام توليد سند.")
        Me.acSell.TotalIDs = Nothing
        '
        'acBankPOS
        '
        Me.acBankPOS.AccTotal = Nothing
        Me.acBankPOS.AccType = -1
        Me.acBankPOS.AutohideButtons = False
        Me.acBankPOS.BackColor = System.Drawing.SystemColors.Control
        Me.acBankPOS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acBankPOS.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acBankPOS.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acBankPOS.ControlIDs = Nothing
        Me.acBankPOS.Detail1IDs = Nothing
        Me.acBankPOS.Detail2IDs = Nothing
        Me.acBankPOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acBankPOS.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acBankPOS.Location = New System.Drawing.Point(2, 2)
        Me.acBankPOS.Name = "acBankPOS"
        Me.acBankPOS.ReadOnly = False
        Me.acBankPOS.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acBankPOS.RemaiderLabel = "مانده:"
        Me.acBankPOS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acBankPOS.SelectedRow = Nothing
        Me.acBankPOS.SelectionLevel = 0
        Me.acBankPOS.SelectLeaf = True
        Me.acBankPOS.SellectType = CType(0, AccWin.AccTools.AccTypes.AccSellectType)
        Me.acBankPOS.ShowList = True
        Me.acBankPOS.ShowRemainder = False
        Me.acBankPOS.ShowSellectType = False
        Me.acBankPOS.Size = New System.Drawing.Size(427, 28)
        Me.acBankPOS.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.acBankPOS, "طرف حساب شخص خريدار هنگام توليد سند.")
        Me.acBankPOS.TotalIDs = Nothing
        '
        'acBank
        '
        Me.acBank.AccTotal = Nothing
        Me.acBank.AccType = -1
        Me.acBank.AutohideButtons = False
        Me.acBank.BackColor = System.Drawing.SystemColors.Control
        Me.acBank.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acBank.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acBank.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acBank.ControlIDs = Nothing
        Me.acBank.Detail1IDs = Nothing
        Me.acBank.Detail2IDs = Nothing
        Me.acBank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acBank.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acBank.Location = New System.Drawing.Point(2, 2)
        Me.acBank.Name = "acBank"
        Me.acBank.ReadOnly = False
        Me.acBank.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acBank.RemaiderLabel = "مانده:"
        Me.acBank.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acBank.SelectedRow = Nothing
        Me.acBank.SelectionLevel = 0
        Me.acBank.SelectLeaf = True
        Me.acBank.SellectType = CType(0, AccWin.AccTools.AccTypes.AccSellectType)
        Me.acBank.ShowList = True
        Me.acBank.ShowRemainder = False
        Me.acBank.ShowSellectType = False
        Me.acBank.Size = New System.Drawing.Size(427, 28)
        Me.acBank.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.acBank, "طرف حساب شخص خريدار هنگام توليد سند.")
        Me.acBank.TotalIDs = Nothing
        '
        'acMissed
        '
        Me.acMissed.AccTotal = Nothing
        Me.acMissed.AccType = -1
        Me.acMissed.AutohideButtons = False
        Me.acMissed.BackColor = System.Drawing.SystemColors.Control
        Me.acMissed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acMissed.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acMissed.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acMissed.ControlIDs = Nothing
        Me.acMissed.Detail1IDs = Nothing
        Me.acMissed.Detail2IDs = Nothing
        Me.acMissed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acMissed.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acMissed.Location = New System.Drawing.Point(2, 2)
        Me.acMissed.Name = "acMissed"
        Me.acMissed.ReadOnly = False
        Me.acMissed.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acMissed.RemaiderLabel = "مانده:"
        Me.acMissed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acMissed.SelectedRow = Nothing
        Me.acMissed.SelectionLevel = 0
        Me.acMissed.SelectLeaf = True
        Me.acMissed.SellectType = CType(0, AccWin.AccTools.AccTypes.AccSellectType)
        Me.acMissed.ShowList = True
        Me.acMissed.ShowRemainder = False
        Me.acMissed.ShowSellectType = False
        Me.acMissed.Size = New System.Drawing.Size(427, 28)
        Me.acMissed.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.acMissed, "طرف حساب شخص خريدار هنگام توليد سند.")
        Me.acMissed.TotalIDs = Nothing
        '
        'acAdd
        '
        Me.acAdd.AccTotal = Nothing
        Me.acAdd.AccType = -1
        Me.acAdd.AutohideButtons = False
        Me.acAdd.BackColor = System.Drawing.SystemColors.Control
        Me.acAdd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acAdd.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acAdd.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acAdd.ControlIDs = Nothing
        Me.acAdd.Detail1IDs = Nothing
        Me.acAdd.Detail2IDs = Nothing
        Me.acAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acAdd.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acAdd.Location = New System.Drawing.Point(2, 2)
        Me.acAdd.Name = "acAdd"
        Me.acAdd.ReadOnly = False
        Me.acAdd.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acAdd.RemaiderLabel = "مانده:"
        Me.acAdd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acAdd.SelectedRow = Nothing
        Me.acAdd.SelectionLevel = 0
        Me.acAdd.SelectLeaf = True
        Me.acAdd.SellectType = CType(0, AccWin.AccTools.AccTypes.AccSellectType)
        Me.acAdd.ShowList = True
        Me.acAdd.ShowRemainder = False
        Me.acAdd.ShowSellectType = False
        Me.acAdd.Size = New System.Drawing.Size(427, 28)
        Me.acAdd.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.acAdd, "طرف حساب شخص خريدار هنگام توليد سند.")
        Me.acAdd.TotalIDs = Nothing
        '
        'acOut
        '
        Me.acOut.AccTotal = Nothing
        Me.acOut.AccType = -1
        Me.acOut.AutohideButtons = False
        Me.acOut.BackColor = System.Drawing.SystemColors.Control
        Me.acOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acOut.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acOut.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acOut.ControlIDs = Nothing
        Me.acOut.Detail1IDs = Nothing
        Me.acOut.Detail2IDs = Nothing
        Me.acOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.acOut.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acOut.Location = New System.Drawing.Point(2, 2)
        Me.acOut.Name = "acOut"
        Me.acOut.ReadOnly = False
        Me.acOut.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acOut.RemaiderLabel = "مانده:"
        Me.acOut.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acOut.SelectedRow = Nothing
        Me.acOut.SelectionLevel = 0
        Me.acOut.SelectLeaf = True
        Me.acOut.SellectType = CType(0, AccWin.AccTools.AccTypes.AccSellectType)
        Me.acOut.ShowList = True
        Me.acOut.ShowRemainder = False
        Me.acOut.ShowSellectType = False
        Me.acOut.Size = New System.Drawing.Size(427, 28)
        Me.acOut.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.acOut, "طرف حساب شخص خريدار هنگام توليد سند.")
        Me.acOut.TotalIDs = Nothing
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(401, 27)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(105, 23)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.Text = "آورده شود"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(256, 27)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(106, 23)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "لازم نيست"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(111, 27)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(111, 23)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.Text = "سوال شود"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"«فاصله»", ".", "؟", ":", "!", "$", "&"})
        Me.ComboBox1.Location = New System.Drawing.Point(239, 64)
        Me.ComboBox1.MaxDropDownItems = 12
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(94, 37)
        Me.ComboBox1.TabIndex = 9
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(333, 68)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(174, 29)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "جداكننده جستجوي هوشمند:"
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tpOther)
        Me.tcMain.Controls.Add(Me.tpDataEntry)
        Me.tcMain.Controls.Add(Me.tpPrint)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.HotTrack = True
        Me.tcMain.Location = New System.Drawing.Point(2, 2)
        Me.tcMain.Multiline = True
        Me.tcMain.Name = "tcMain"
        Me.tcMain.Padding = New System.Drawing.Point(3, 3)
        Me.tcMain.RightToLeftLayout = True
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(637, 509)
        Me.tcMain.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tcMain.TabIndex = 0
        '
        'tpOther
        '
        Me.tpOther.BackColor = System.Drawing.Color.Cornsilk
        Me.tpOther.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpOther.Controls.Add(Me.Panel5)
        Me.tpOther.Controls.Add(Me.Panel18)
        Me.tpOther.Controls.Add(Me.Panel17)
        Me.tpOther.Controls.Add(Me.Panel16)
        Me.tpOther.Controls.Add(Me.Panel15)
        Me.tpOther.Controls.Add(Me.Panel24)
        Me.tpOther.Controls.Add(Me.Panel23)
        Me.tpOther.Controls.Add(Me.Panel22)
        Me.tpOther.Controls.Add(Me.Panel21)
        Me.tpOther.Controls.Add(Me.Panel20)
        Me.tpOther.Controls.Add(Me.pnlSellAcc)
        Me.tpOther.Controls.Add(Me.Panel25)
        Me.tpOther.Location = New System.Drawing.Point(4, 28)
        Me.tpOther.Name = "tpOther"
        Me.tpOther.Padding = New System.Windows.Forms.Padding(3)
        Me.tpOther.Size = New System.Drawing.Size(629, 477)
        Me.tpOther.TabIndex = 3
        Me.tpOther.Text = " كليات"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtLogoFile)
        Me.Panel5.Controls.Add(Label9)
        Me.Panel5.Controls.Add(Me.btnSelect)
        Me.Panel5.Controls.Add(Label10)
        Me.Panel5.Controls.Add(Me.picPreview)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 355)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(619, 118)
        Me.Panel5.TabIndex = 8
        '
        'txtLogoFile
        '
        Me.txtLogoFile.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtLogoFile.Location = New System.Drawing.Point(132, 38)
        Me.txtLogoFile.MaxLength = 1000
        Me.txtLogoFile.Name = "txtLogoFile"
        Me.txtLogoFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLogoFile.Size = New System.Drawing.Size(438, 27)
        Me.txtLogoFile.TabIndex = 1
        '
        'picPreview
        '
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Dock = System.Windows.Forms.DockStyle.Left
        Me.picPreview.Location = New System.Drawing.Point(0, 0)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(120, 118)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPreview.TabIndex = 23
        Me.picPreview.TabStop = False
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.txtSellerName)
        Me.Panel18.Controls.Add(Label5)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel18.Location = New System.Drawing.Point(3, 323)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel18.Size = New System.Drawing.Size(619, 32)
        Me.Panel18.TabIndex = 15
        '
        'txtSellerName
        '
        Me.txtSellerName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSellerName.Location = New System.Drawing.Point(2, 2)
        Me.txtSellerName.MaxLength = 100
        Me.txtSellerName.Name = "txtSellerName"
        Me.txtSellerName.Size = New System.Drawing.Size(427, 27)
        Me.txtSellerName.TabIndex = 8
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.acAvarez)
        Me.Panel17.Controls.Add(Me.Label15)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel17.Location = New System.Drawing.Point(3, 291)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel17.Size = New System.Drawing.Size(619, 32)
        Me.Panel17.TabIndex = 14
        '
        'acAvarez
        '
        Me.acAvarez.AccTotal = Nothing
        Me.acAvarez.AccType = -1
        Me.acAvarez.AutohideButtons = False
        Me.acAvarez.BackColor = System.Drawing.SystemColors.Control
        Me.acAvarez.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.acAvarez.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acAvarez.CommType = CType(0, AccWin.AccTools.AccTypes.CommitteeType1)
        Me.acAvarez.ControlIDs = Nothing
        Me.acAvarez.Detail1IDs = Nothing
        Me.acAvarez.Detail2IDs = Nothing
        Me.acAvarez.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAvarez.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.acAvarez.Location = New System.Drawing.Point(2, 2)
        Me.acAvarez.Name = "acAvarez"
        Me.acAvarez.ReadOnly = False
        Me.acAvarez.Remaider = New Decimal(New Integer() {12345, 0, 0, 0})
        Me.acAvarez.RemaiderLabel = "مانده:"
        Me.acAvarez.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acAvarez.SelectedRow = Nothing
        Me.acAvarez.SelectionLevel = 0
        Me.acAvarez.SelectLeaf = True
        Me.acAvarez.SellectType = CType(0, AccWin.AccTools.AccTypes.AccSellectType)
        Me.acAvarez.ShowList = True
        Me.acAvarez.ShowRemainder = False
        Me.acAvarez.ShowSellectType = False
        Me.acAvarez.Size = New System.Drawing.Size(427, 27)
        Me.acAvarez.TabIndex = 6
        Me.acAvarez.TotalIDs = Nothing
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.acDiscont)
        Me.Panel16.Controls.Add(Me.Label240)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel16.Location = New System.Drawing.Point(3, 259)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel16.Size = New System.Drawing.Size(619, 32)
        Me.Panel16.TabIndex = 13
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.acCash)
        Me.Panel15.Controls.Add(Me.lblDebit)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel15.Location = New System.Drawing.Point(3, 227)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel15.Size = New System.Drawing.Size(619, 32)
        Me.Panel15.TabIndex = 12
        '
        'lblDebit
        '
        Me.lblDebit.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblDebit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebit.Location = New System.Drawing.Point(429, 2)
        Me.lblDebit.Name = "lblDebit"
        Me.lblDebit.Size = New System.Drawing.Size(188, 28)
        Me.lblDebit.TabIndex = 2
        Me.lblDebit.Text = "حساب صندوق:"
        Me.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.acOut)
        Me.Panel24.Controls.Add(Me.Label28)
        Me.Panel24.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel24.Location = New System.Drawing.Point(3, 195)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel24.Size = New System.Drawing.Size(619, 32)
        Me.Panel24.TabIndex = 21
        '
        'Label28
        '
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label28.Location = New System.Drawing.Point(429, 2)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(188, 28)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "حساب برداشت از صندوق:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.acAdd)
        Me.Panel23.Controls.Add(Me.Label27)
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel23.Location = New System.Drawing.Point(3, 163)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel23.Size = New System.Drawing.Size(619, 32)
        Me.Panel23.TabIndex = 20
        '
        'Label27
        '
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label27.Location = New System.Drawing.Point(429, 2)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(188, 28)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "حساب واريز به صندوق:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.acMissed)
        Me.Panel22.Controls.Add(Me.Label26)
        Me.Panel22.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel22.Location = New System.Drawing.Point(3, 131)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel22.Size = New System.Drawing.Size(619, 32)
        Me.Panel22.TabIndex = 19
        '
        'Label26
        '
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label26.Location = New System.Drawing.Point(429, 2)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(188, 28)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "حساب كسور صندوق:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.acBank)
        Me.Panel21.Controls.Add(Me.Label25)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel21.Location = New System.Drawing.Point(3, 99)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel21.Size = New System.Drawing.Size(619, 32)
        Me.Panel21.TabIndex = 18
        '
        'Label25
        '
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label25.Location = New System.Drawing.Point(429, 2)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(188, 28)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "حساب فروش اعتباري (بانك):"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.acBankPOS)
        Me.Panel20.Controls.Add(Me.Label24)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel20.Location = New System.Drawing.Point(3, 67)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel20.Size = New System.Drawing.Size(619, 32)
        Me.Panel20.TabIndex = 17
        '
        'Label24
        '
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label24.Location = New System.Drawing.Point(429, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(188, 28)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "حساب كارت بانكي:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlSellAcc
        '
        Me.pnlSellAcc.Controls.Add(Me.acSell)
        Me.pnlSellAcc.Controls.Add(Me.Label23)
        Me.pnlSellAcc.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSellAcc.Location = New System.Drawing.Point(3, 35)
        Me.pnlSellAcc.Name = "pnlSellAcc"
        Me.pnlSellAcc.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlSellAcc.Size = New System.Drawing.Size(619, 32)
        Me.pnlSellAcc.TabIndex = 16
        '
        'Label23
        '
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label23.Location = New System.Drawing.Point(429, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(188, 28)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "حساب فروش:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.cbDocGenerationType)
        Me.Panel25.Controls.Add(Label29)
        Me.Panel25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel25.Location = New System.Drawing.Point(3, 3)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel25.Size = New System.Drawing.Size(619, 32)
        Me.Panel25.TabIndex = 22
        '
        'cbDocGenerationType
        '
        Me.cbDocGenerationType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbDocGenerationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDocGenerationType.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbDocGenerationType.Items.AddRange(New Object() {"تفصيلي (يك بند به ازاء هر قلم كالا و بند صندوق)", "تجمعي بر حسب كالاها", "كلي (دو بند با ازاء فروش هر شيفت)"})
        Me.cbDocGenerationType.Location = New System.Drawing.Point(2, 2)
        Me.cbDocGenerationType.Name = "cbDocGenerationType"
        Me.cbDocGenerationType.Size = New System.Drawing.Size(501, 27)
        Me.cbDocGenerationType.TabIndex = 3
        '
        'tpDataEntry
        '
        Me.tpDataEntry.BackColor = System.Drawing.Color.Cornsilk
        Me.tpDataEntry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpDataEntry.Controls.Add(Me.Panel11)
        Me.tpDataEntry.Controls.Add(Me.Panel10)
        Me.tpDataEntry.Controls.Add(Me.Panel6)
        Me.tpDataEntry.Controls.Add(Me.Panel8)
        Me.tpDataEntry.Controls.Add(Me.Panel7)
        Me.tpDataEntry.Controls.Add(Me.txtAvarezPercent)
        Me.tpDataEntry.Controls.Add(Me.Panel3)
        Me.tpDataEntry.Controls.Add(Label20)
        Me.tpDataEntry.Controls.Add(Me.txtPOSDiscont)
        Me.tpDataEntry.Controls.Add(Label13)
        Me.tpDataEntry.Controls.Add(Label42)
        Me.tpDataEntry.Controls.Add(Me.txtPOSDescription)
        Me.tpDataEntry.Controls.Add(Label1)
        Me.tpDataEntry.Location = New System.Drawing.Point(4, 28)
        Me.tpDataEntry.Name = "tpDataEntry"
        Me.tpDataEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDataEntry.Size = New System.Drawing.Size(629, 477)
        Me.tpDataEntry.TabIndex = 4
        Me.tpDataEntry.Text = " ورود اطلاعات "
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.pnlFiexedDecimal)
        Me.Panel11.Controls.Add(Me.cbFixedDecimal)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(3, 344)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel11.Size = New System.Drawing.Size(619, 65)
        Me.Panel11.TabIndex = 12
        '
        'pnlFiexedDecimal
        '
        Me.pnlFiexedDecimal.Controls.Add(Me.txtFixedLen)
        Me.pnlFiexedDecimal.Controls.Add(Label14)
        Me.pnlFiexedDecimal.Controls.Add(Me.txtValueLen)
        Me.pnlFiexedDecimal.Controls.Add(Label16)
        Me.pnlFiexedDecimal.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiexedDecimal.Location = New System.Drawing.Point(4, 27)
        Me.pnlFiexedDecimal.Name = "pnlFiexedDecimal"
        Me.pnlFiexedDecimal.Padding = New System.Windows.Forms.Padding(4, 4, 40, 4)
        Me.pnlFiexedDecimal.Size = New System.Drawing.Size(611, 35)
        Me.pnlFiexedDecimal.TabIndex = 1
        '
        'txtFixedLen
        '
        Me.txtFixedLen.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtFixedLen.Location = New System.Drawing.Point(155, 4)
        Me.txtFixedLen.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.txtFixedLen.Name = "txtFixedLen"
        Me.txtFixedLen.Size = New System.Drawing.Size(48, 27)
        Me.txtFixedLen.TabIndex = 1
        Me.txtFixedLen.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'txtValueLen
        '
        Me.txtValueLen.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtValueLen.Location = New System.Drawing.Point(396, 4)
        Me.txtValueLen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtValueLen.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtValueLen.Name = "txtValueLen"
        Me.txtValueLen.Size = New System.Drawing.Size(48, 27)
        Me.txtValueLen.TabIndex = 7
        Me.txtValueLen.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'cbFixedDecimal
        '
        Me.cbFixedDecimal.AutoSize = True
        Me.cbFixedDecimal.Checked = True
        Me.cbFixedDecimal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFixedDecimal.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbFixedDecimal.Location = New System.Drawing.Point(4, 4)
        Me.cbFixedDecimal.Name = "cbFixedDecimal"
        Me.cbFixedDecimal.Size = New System.Drawing.Size(611, 23)
        Me.cbFixedDecimal.TabIndex = 0
        Me.cbFixedDecimal.Text = "در ادامه كد كالا، مقدار بدون علامت اعشار و با محل اعشار ثابت ظاهر مي" & ChrW(8204) & "شود."
        Me.cbFixedDecimal.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.TextBox1)
        Me.Panel10.Controls.Add(Label4)
        Me.Panel10.Controls.Add(Me.txtCodeLen)
        Me.Panel10.Controls.Add(Label6)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(3, 305)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel10.Size = New System.Drawing.Size(619, 39)
        Me.Panel10.TabIndex = 14
        '
        'TextBox1
        '
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "CashName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TextBox1.Location = New System.Drawing.Point(286, 4)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(68, 27)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = My.MySettings.Default.CashName
        '
        'txtCodeLen
        '
        Me.txtCodeLen.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCodeLen.Location = New System.Drawing.Point(455, 4)
        Me.txtCodeLen.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.txtCodeLen.Name = "txtCodeLen"
        Me.txtCodeLen.Size = New System.Drawing.Size(48, 27)
        Me.txtCodeLen.TabIndex = 1
        Me.txtCodeLen.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Label8)
        Me.Panel6.Controls.Add(Me.txtHundred)
        Me.Panel6.Controls.Add(Me.rbHundredRound)
        Me.Panel6.Controls.Add(Me.rbHundredDiscont)
        Me.Panel6.Controls.Add(Label7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 266)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel6.Size = New System.Drawing.Size(619, 39)
        Me.Panel6.TabIndex = 13
        '
        'txtHundred
        '
        Me.txtHundred.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtHundred.Location = New System.Drawing.Point(296, 4)
        Me.txtHundred.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtHundred.Name = "txtHundred"
        Me.txtHundred.Size = New System.Drawing.Size(43, 27)
        Me.txtHundred.TabIndex = 3
        '
        'rbHundredRound
        '
        Me.rbHundredRound.AutoSize = True
        Me.rbHundredRound.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbHundredRound.Location = New System.Drawing.Point(339, 4)
        Me.rbHundredRound.Name = "rbHundredRound"
        Me.rbHundredRound.Size = New System.Drawing.Size(96, 31)
        Me.rbHundredRound.TabIndex = 2
        Me.rbHundredRound.TabStop = True
        Me.rbHundredRound.Text = "گرد كردن"
        Me.rbHundredRound.UseVisualStyleBackColor = True
        '
        'rbHundredDiscont
        '
        Me.rbHundredDiscont.AutoSize = True
        Me.rbHundredDiscont.Checked = True
        Me.rbHundredDiscont.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbHundredDiscont.Location = New System.Drawing.Point(435, 4)
        Me.rbHundredDiscont.Name = "rbHundredDiscont"
        Me.rbHundredDiscont.Size = New System.Drawing.Size(76, 31)
        Me.rbHundredDiscont.TabIndex = 1
        Me.rbHundredDiscont.TabStop = True
        Me.rbHundredDiscont.Text = "تخفيف"
        Me.rbHundredDiscont.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.rbShowPayLetterAsToman)
        Me.Panel8.Controls.Add(Me.rbShowPayLetterAsRial)
        Me.Panel8.Controls.Add(Label12)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(3, 227)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel8.Size = New System.Drawing.Size(619, 39)
        Me.Panel8.TabIndex = 9
        '
        'rbShowPayLetterAsToman
        '
        Me.rbShowPayLetterAsToman.AutoSize = True
        Me.rbShowPayLetterAsToman.Checked = True
        Me.rbShowPayLetterAsToman.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbShowPayLetterAsToman.Location = New System.Drawing.Point(278, 4)
        Me.rbShowPayLetterAsToman.Name = "rbShowPayLetterAsToman"
        Me.rbShowPayLetterAsToman.Size = New System.Drawing.Size(68, 31)
        Me.rbShowPayLetterAsToman.TabIndex = 2
        Me.rbShowPayLetterAsToman.TabStop = True
        Me.rbShowPayLetterAsToman.Text = "تومان"
        Me.rbShowPayLetterAsToman.UseVisualStyleBackColor = True
        '
        'rbShowPayLetterAsRial
        '
        Me.rbShowPayLetterAsRial.AutoSize = True
        Me.rbShowPayLetterAsRial.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbShowPayLetterAsRial.Location = New System.Drawing.Point(346, 4)
        Me.rbShowPayLetterAsRial.Name = "rbShowPayLetterAsRial"
        Me.rbShowPayLetterAsRial.Size = New System.Drawing.Size(53, 31)
        Me.rbShowPayLetterAsRial.TabIndex = 1
        Me.rbShowPayLetterAsRial.Text = "ريال"
        Me.rbShowPayLetterAsRial.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.rbShowPayAsToman)
        Me.Panel7.Controls.Add(Me.rbShowPayAsRial)
        Me.Panel7.Controls.Add(Label11)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(3, 188)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel7.Size = New System.Drawing.Size(619, 39)
        Me.Panel7.TabIndex = 8
        '
        'rbShowPayAsToman
        '
        Me.rbShowPayAsToman.AutoSize = True
        Me.rbShowPayAsToman.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbShowPayAsToman.Location = New System.Drawing.Point(294, 4)
        Me.rbShowPayAsToman.Name = "rbShowPayAsToman"
        Me.rbShowPayAsToman.Size = New System.Drawing.Size(68, 31)
        Me.rbShowPayAsToman.TabIndex = 2
        Me.rbShowPayAsToman.Text = "تومان"
        Me.rbShowPayAsToman.UseVisualStyleBackColor = True
        '
        'rbShowPayAsRial
        '
        Me.rbShowPayAsRial.AutoSize = True
        Me.rbShowPayAsRial.Checked = True
        Me.rbShowPayAsRial.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbShowPayAsRial.Location = New System.Drawing.Point(362, 4)
        Me.rbShowPayAsRial.Name = "rbShowPayAsRial"
        Me.rbShowPayAsRial.Size = New System.Drawing.Size(53, 31)
        Me.rbShowPayAsRial.TabIndex = 1
        Me.rbShowPayAsRial.TabStop = True
        Me.rbShowPayAsRial.Text = "ريال"
        Me.rbShowPayAsRial.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbBarCode)
        Me.Panel3.Controls.Add(Me.rbStandardCode)
        Me.Panel3.Controls.Add(Me.rbIranCode)
        Me.Panel3.Controls.Add(Me.rbAccCode)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 153)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.Panel3.Size = New System.Drawing.Size(619, 35)
        Me.Panel3.TabIndex = 7
        '
        'rbBarCode
        '
        Me.rbBarCode.AutoSize = True
        Me.rbBarCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbBarCode.Location = New System.Drawing.Point(45, 0)
        Me.rbBarCode.Name = "rbBarCode"
        Me.rbBarCode.Size = New System.Drawing.Size(87, 35)
        Me.rbBarCode.TabIndex = 3
        Me.rbBarCode.Text = "باركد     "
        Me.rbBarCode.UseVisualStyleBackColor = True
        '
        'rbStandardCode
        '
        Me.rbStandardCode.AutoSize = True
        Me.rbStandardCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbStandardCode.Location = New System.Drawing.Point(132, 0)
        Me.rbStandardCode.Name = "rbStandardCode"
        Me.rbStandardCode.Size = New System.Drawing.Size(115, 35)
        Me.rbStandardCode.TabIndex = 2
        Me.rbStandardCode.Text = "شماره فني"
        Me.rbStandardCode.UseVisualStyleBackColor = True
        '
        'rbIranCode
        '
        Me.rbIranCode.AutoSize = True
        Me.rbIranCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbIranCode.Location = New System.Drawing.Point(247, 0)
        Me.rbIranCode.Name = "rbIranCode"
        Me.rbIranCode.Size = New System.Drawing.Size(176, 35)
        Me.rbIranCode.TabIndex = 1
        Me.rbIranCode.Text = "شناسه کالا/خدمت "
        Me.rbIranCode.UseVisualStyleBackColor = True
        '
        'rbAccCode
        '
        Me.rbAccCode.AutoSize = True
        Me.rbAccCode.Checked = True
        Me.rbAccCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbAccCode.Location = New System.Drawing.Point(423, 0)
        Me.rbAccCode.Name = "rbAccCode"
        Me.rbAccCode.Size = New System.Drawing.Size(146, 35)
        Me.rbAccCode.TabIndex = 0
        Me.rbAccCode.TabStop = True
        Me.rbAccCode.Text = "كد حسابداري    "
        Me.rbAccCode.UseVisualStyleBackColor = True
        '
        'txtPOSDiscont
        '
        Me.txtPOSDiscont.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.txtPOSDiscont.Location = New System.Drawing.Point(414, 65)
        Me.txtPOSDiscont.Name = "txtPOSDiscont"
        Me.txtPOSDiscont.Size = New System.Drawing.Size(59, 27)
        Me.txtPOSDiscont.TabIndex = 3
        '
        'txtPOSDescription
        '
        Me.txtPOSDescription.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtPOSDescription.Location = New System.Drawing.Point(3, 33)
        Me.txtPOSDescription.MaximumSize = New System.Drawing.Size(570, 71)
        Me.txtPOSDescription.MaxLength = 355
        Me.txtPOSDescription.Multiline = True
        Me.txtPOSDescription.Name = "txtPOSDescription"
        Me.txtPOSDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPOSDescription.Size = New System.Drawing.Size(570, 30)
        Me.txtPOSDescription.TabIndex = 1
        '
        'tpPrint
        '
        Me.tpPrint.BackColor = System.Drawing.Color.Cornsilk
        Me.tpPrint.Controls.Add(Me.cbPrintPayableInAlphabetRectangle)
        Me.tpPrint.Controls.Add(Me.cbPrintPayableInRectangle)
        Me.tpPrint.Controls.Add(Me.Panel12)
        Me.tpPrint.Controls.Add(Me.Panel13)
        Me.tpPrint.Controls.Add(Me.Panel4)
        Me.tpPrint.Controls.Add(Label19)
        Me.tpPrint.Controls.Add(Me.Panel2)
        Me.tpPrint.Controls.Add(Label18)
        Me.tpPrint.Controls.Add(Me.Panel14)
        Me.tpPrint.Controls.Add(Label3)
        Me.tpPrint.Location = New System.Drawing.Point(4, 28)
        Me.tpPrint.Name = "tpPrint"
        Me.tpPrint.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.tpPrint.Size = New System.Drawing.Size(629, 477)
        Me.tpPrint.TabIndex = 14
        Me.tpPrint.Text = "چاپ"
        '
        'cbPrintPayableInAlphabetRectangle
        '
        Me.cbPrintPayableInAlphabetRectangle.AutoSize = True
        Me.cbPrintPayableInAlphabetRectangle.Checked = True
        Me.cbPrintPayableInAlphabetRectangle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrintPayableInAlphabetRectangle.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbPrintPayableInAlphabetRectangle.Location = New System.Drawing.Point(0, 394)
        Me.cbPrintPayableInAlphabetRectangle.Name = "cbPrintPayableInAlphabetRectangle"
        Me.cbPrintPayableInAlphabetRectangle.Size = New System.Drawing.Size(624, 23)
        Me.cbPrintPayableInAlphabetRectangle.TabIndex = 15
        Me.cbPrintPayableInAlphabetRectangle.Text = "قابل پرداخت به حروف در كادر چاپ شود."
        Me.cbPrintPayableInAlphabetRectangle.UseVisualStyleBackColor = True
        '
        'cbPrintPayableInRectangle
        '
        Me.cbPrintPayableInRectangle.AutoSize = True
        Me.cbPrintPayableInRectangle.Checked = True
        Me.cbPrintPayableInRectangle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrintPayableInRectangle.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbPrintPayableInRectangle.Location = New System.Drawing.Point(0, 371)
        Me.cbPrintPayableInRectangle.Name = "cbPrintPayableInRectangle"
        Me.cbPrintPayableInRectangle.Size = New System.Drawing.Size(624, 23)
        Me.cbPrintPayableInRectangle.TabIndex = 14
        Me.cbPrintPayableInRectangle.Text = "قابل پرداخت به رقم در كادر چاپ شود."
        Me.cbPrintPayableInRectangle.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.cbPrintPayLetterAsType)
        Me.Panel12.Controls.Add(Me.rbPrintPayLetterAsToman)
        Me.Panel12.Controls.Add(Me.rbPrintPayLetterAsRial)
        Me.Panel12.Controls.Add(Label17)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 339)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel12.Size = New System.Drawing.Size(624, 32)
        Me.Panel12.TabIndex = 13
        '
        'cbPrintPayLetterAsType
        '
        Me.cbPrintPayLetterAsType.AutoSize = True
        Me.cbPrintPayLetterAsType.Checked = True
        Me.cbPrintPayLetterAsType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrintPayLetterAsType.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPrintPayLetterAsType.Location = New System.Drawing.Point(14, 4)
        Me.cbPrintPayLetterAsType.Name = "cbPrintPayLetterAsType"
        Me.cbPrintPayLetterAsType.Size = New System.Drawing.Size(279, 24)
        Me.cbPrintPayLetterAsType.TabIndex = 3
        Me.cbPrintPayLetterAsType.Text = "كلمه «ريال» يا «تومان» چاپ شود"
        Me.cbPrintPayLetterAsType.UseVisualStyleBackColor = True
        '
        'rbPrintPayLetterAsToman
        '
        Me.rbPrintPayLetterAsToman.AutoSize = True
        Me.rbPrintPayLetterAsToman.Checked = True
        Me.rbPrintPayLetterAsToman.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbPrintPayLetterAsToman.Location = New System.Drawing.Point(293, 4)
        Me.rbPrintPayLetterAsToman.Name = "rbPrintPayLetterAsToman"
        Me.rbPrintPayLetterAsToman.Size = New System.Drawing.Size(68, 24)
        Me.rbPrintPayLetterAsToman.TabIndex = 2
        Me.rbPrintPayLetterAsToman.TabStop = True
        Me.rbPrintPayLetterAsToman.Text = "تومان"
        Me.rbPrintPayLetterAsToman.UseVisualStyleBackColor = True
        '
        'rbPrintPayLetterAsRial
        '
        Me.rbPrintPayLetterAsRial.AutoSize = True
        Me.rbPrintPayLetterAsRial.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbPrintPayLetterAsRial.Location = New System.Drawing.Point(361, 4)
        Me.rbPrintPayLetterAsRial.Name = "rbPrintPayLetterAsRial"
        Me.rbPrintPayLetterAsRial.Size = New System.Drawing.Size(53, 24)
        Me.rbPrintPayLetterAsRial.TabIndex = 1
        Me.rbPrintPayLetterAsRial.Text = "ريال"
        Me.rbPrintPayLetterAsRial.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.cbPrintPayAsType)
        Me.Panel13.Controls.Add(Me.rbPrintPayAsToman)
        Me.Panel13.Controls.Add(Me.rbPrintPayAsRial)
        Me.Panel13.Controls.Add(Label21)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 307)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel13.Size = New System.Drawing.Size(624, 32)
        Me.Panel13.TabIndex = 12
        '
        'cbPrintPayAsType
        '
        Me.cbPrintPayAsType.AutoSize = True
        Me.cbPrintPayAsType.Checked = True
        Me.cbPrintPayAsType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrintPayAsType.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPrintPayAsType.Location = New System.Drawing.Point(30, 4)
        Me.cbPrintPayAsType.Name = "cbPrintPayAsType"
        Me.cbPrintPayAsType.Size = New System.Drawing.Size(279, 24)
        Me.cbPrintPayAsType.TabIndex = 3
        Me.cbPrintPayAsType.Text = "كلمه «ريال» يا «تومان» چاپ شود"
        Me.cbPrintPayAsType.UseVisualStyleBackColor = True
        '
        'rbPrintPayAsToman
        '
        Me.rbPrintPayAsToman.AutoSize = True
        Me.rbPrintPayAsToman.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbPrintPayAsToman.Location = New System.Drawing.Point(309, 4)
        Me.rbPrintPayAsToman.Name = "rbPrintPayAsToman"
        Me.rbPrintPayAsToman.Size = New System.Drawing.Size(68, 24)
        Me.rbPrintPayAsToman.TabIndex = 2
        Me.rbPrintPayAsToman.Text = "تومان"
        Me.rbPrintPayAsToman.UseVisualStyleBackColor = True
        '
        'rbPrintPayAsRial
        '
        Me.rbPrintPayAsRial.AutoSize = True
        Me.rbPrintPayAsRial.Checked = True
        Me.rbPrintPayAsRial.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbPrintPayAsRial.Location = New System.Drawing.Point(377, 4)
        Me.rbPrintPayAsRial.Name = "rbPrintPayAsRial"
        Me.rbPrintPayAsRial.Size = New System.Drawing.Size(53, 24)
        Me.rbPrintPayAsRial.TabIndex = 1
        Me.rbPrintPayAsRial.TabStop = True
        Me.rbPrintPayAsRial.Text = "ريال"
        Me.rbPrintPayAsRial.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 275)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(624, 32)
        Me.Panel4.TabIndex = 9
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.cbPrintUnit)
        Me.Panel9.Controls.Add(Me.cbPrintTotalPrice)
        Me.Panel9.Controls.Add(Me.cbPrintRequest)
        Me.Panel9.Controls.Add(Me.cbPrintNetPrice)
        Me.Panel9.Controls.Add(Me.cbPrintTitle)
        Me.Panel9.Controls.Add(Me.cbPrintCode)
        Me.Panel9.Controls.Add(Label2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(624, 32)
        Me.Panel9.TabIndex = 9
        '
        'cbPrintUnit
        '
        Me.cbPrintUnit.AutoSize = True
        Me.cbPrintUnit.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPrintUnit.Location = New System.Drawing.Point(79, 0)
        Me.cbPrintUnit.Name = "cbPrintUnit"
        Me.cbPrintUnit.Size = New System.Drawing.Size(61, 32)
        Me.cbPrintUnit.TabIndex = 5
        Me.cbPrintUnit.Text = "واحد"
        Me.cbPrintUnit.UseVisualStyleBackColor = True
        '
        'cbPrintTotalPrice
        '
        Me.cbPrintTotalPrice.AutoSize = True
        Me.cbPrintTotalPrice.Checked = True
        Me.cbPrintTotalPrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrintTotalPrice.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPrintTotalPrice.Location = New System.Drawing.Point(140, 0)
        Me.cbPrintTotalPrice.Name = "cbPrintTotalPrice"
        Me.cbPrintTotalPrice.Size = New System.Drawing.Size(97, 32)
        Me.cbPrintTotalPrice.TabIndex = 4
        Me.cbPrintTotalPrice.Text = "قيمت كل"
        Me.cbPrintTotalPrice.UseVisualStyleBackColor = True
        '
        'cbPrintRequest
        '
        Me.cbPrintRequest.AutoSize = True
        Me.cbPrintRequest.Checked = True
        Me.cbPrintRequest.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrintRequest.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPrintRequest.Location = New System.Drawing.Point(237, 0)
        Me.cbPrintRequest.Name = "cbPrintRequest"
        Me.cbPrintRequest.Size = New System.Drawing.Size(67, 32)
        Me.cbPrintRequest.TabIndex = 3
        Me.cbPrintRequest.Text = "مقدار"
        Me.cbPrintRequest.UseVisualStyleBackColor = True
        '
        'cbPrintNetPrice
        '
        Me.cbPrintNetPrice.AutoSize = True
        Me.cbPrintNetPrice.Checked = True
        Me.cbPrintNetPrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrintNetPrice.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPrintNetPrice.Location = New System.Drawing.Point(304, 0)
        Me.cbPrintNetPrice.Name = "cbPrintNetPrice"
        Me.cbPrintNetPrice.Size = New System.Drawing.Size(55, 32)
        Me.cbPrintNetPrice.TabIndex = 2
        Me.cbPrintNetPrice.Text = "في"
        Me.cbPrintNetPrice.UseVisualStyleBackColor = True
        '
        'cbPrintTitle
        '
        Me.cbPrintTitle.AutoSize = True
        Me.cbPrintTitle.Checked = True
        Me.cbPrintTitle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrintTitle.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPrintTitle.Location = New System.Drawing.Point(359, 0)
        Me.cbPrintTitle.Name = "cbPrintTitle"
        Me.cbPrintTitle.Size = New System.Drawing.Size(95, 32)
        Me.cbPrintTitle.TabIndex = 1
        Me.cbPrintTitle.Text = "شرح كالا"
        Me.cbPrintTitle.UseVisualStyleBackColor = True
        '
        'cbPrintCode
        '
        Me.cbPrintCode.AutoSize = True
        Me.cbPrintCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbPrintCode.Location = New System.Drawing.Point(454, 0)
        Me.cbPrintCode.Name = "cbPrintCode"
        Me.cbPrintCode.Size = New System.Drawing.Size(76, 32)
        Me.cbPrintCode.TabIndex = 0
        Me.cbPrintCode.Text = "كد كالا"
        Me.cbPrintCode.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbUseBarCode)
        Me.Panel2.Controls.Add(Me.rbUseStandardCode)
        Me.Panel2.Controls.Add(Me.rbUseIranCode)
        Me.Panel2.Controls.Add(Me.rbUseAccCode)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 180)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.Panel2.Size = New System.Drawing.Size(624, 30)
        Me.Panel2.TabIndex = 8
        '
        'rbUseBarCode
        '
        Me.rbUseBarCode.AutoSize = True
        Me.rbUseBarCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbUseBarCode.Location = New System.Drawing.Point(50, 0)
        Me.rbUseBarCode.Name = "rbUseBarCode"
        Me.rbUseBarCode.Size = New System.Drawing.Size(87, 30)
        Me.rbUseBarCode.TabIndex = 3
        Me.rbUseBarCode.Text = "باركد     "
        Me.rbUseBarCode.UseVisualStyleBackColor = True
        '
        'rbUseStandardCode
        '
        Me.rbUseStandardCode.AutoSize = True
        Me.rbUseStandardCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbUseStandardCode.Location = New System.Drawing.Point(137, 0)
        Me.rbUseStandardCode.Name = "rbUseStandardCode"
        Me.rbUseStandardCode.Size = New System.Drawing.Size(115, 30)
        Me.rbUseStandardCode.TabIndex = 2
        Me.rbUseStandardCode.Text = "شماره فني"
        Me.rbUseStandardCode.UseVisualStyleBackColor = True
        '
        'rbUseIranCode
        '
        Me.rbUseIranCode.AutoSize = True
        Me.rbUseIranCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbUseIranCode.Location = New System.Drawing.Point(252, 0)
        Me.rbUseIranCode.Name = "rbUseIranCode"
        Me.rbUseIranCode.Size = New System.Drawing.Size(176, 30)
        Me.rbUseIranCode.TabIndex = 1
        Me.rbUseIranCode.Text = "شناسه کالا/خدمت "
        Me.rbUseIranCode.UseVisualStyleBackColor = True
        '
        'rbUseAccCode
        '
        Me.rbUseAccCode.AutoSize = True
        Me.rbUseAccCode.Checked = True
        Me.rbUseAccCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbUseAccCode.Location = New System.Drawing.Point(428, 0)
        Me.rbUseAccCode.Name = "rbUseAccCode"
        Me.rbUseAccCode.Size = New System.Drawing.Size(146, 30)
        Me.rbUseAccCode.TabIndex = 0
        Me.rbUseAccCode.TabStop = True
        Me.rbUseAccCode.Text = "كد حسابداري    "
        Me.rbUseAccCode.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.txtNoteEnd)
        Me.Panel14.Controls.Add(Me.txtNote3)
        Me.Panel14.Controls.Add(Me.txtNote2)
        Me.Panel14.Controls.Add(Me.txtNote1)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(0, 35)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Padding = New System.Windows.Forms.Padding(2, 2, 60, 2)
        Me.Panel14.Size = New System.Drawing.Size(624, 113)
        Me.Panel14.TabIndex = 16
        '
        'txtNoteEnd
        '
        Me.txtNoteEnd.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtNoteEnd.Location = New System.Drawing.Point(2, 83)
        Me.txtNoteEnd.Margin = New System.Windows.Forms.Padding(3, 3, 6, 3)
        Me.txtNoteEnd.MaxLength = 100
        Me.txtNoteEnd.Name = "txtNoteEnd"
        Me.txtNoteEnd.Size = New System.Drawing.Size(562, 27)
        Me.txtNoteEnd.TabIndex = 14
        Me.txtNoteEnd.Text = ".................................................................."
        Me.txtNoteEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNote3
        '
        Me.txtNote3.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtNote3.Location = New System.Drawing.Point(2, 56)
        Me.txtNote3.MaxLength = 100
        Me.txtNote3.Name = "txtNote3"
        Me.txtNote3.Size = New System.Drawing.Size(562, 27)
        Me.txtNote3.TabIndex = 13
        Me.txtNote3.Text = "تلفن: "
        Me.txtNote3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNote2
        '
        Me.txtNote2.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtNote2.Location = New System.Drawing.Point(2, 29)
        Me.txtNote2.MaxLength = 100
        Me.txtNote2.Name = "txtNote2"
        Me.txtNote2.Size = New System.Drawing.Size(562, 27)
        Me.txtNote2.TabIndex = 12
        Me.txtNote2.Text = "خيابان نمونه، پلاك ۱۰"
        Me.txtNote2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNote1
        '
        Me.txtNote1.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtNote1.Location = New System.Drawing.Point(2, 2)
        Me.txtNote1.MaxLength = 100
        Me.txtNote1.Name = "txtNote1"
        Me.txtNote1.Size = New System.Drawing.Size(562, 27)
        Me.txtNote1.TabIndex = 11
        Me.txtNote1.Text = "از خريد شما متشكريم"
        Me.txtNote1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'POSOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.Gold
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(641, 548)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "POSOptions"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.Text = "تنظيمات سيستم فروش فروشگاهي"
        CType(Me.txtAvarezPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.tpOther.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.pnlSellAcc.ResumeLayout(False)
        Me.Panel25.ResumeLayout(False)
        Me.tpDataEntry.ResumeLayout(False)
        Me.tpDataEntry.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.pnlFiexedDecimal.ResumeLayout(False)
        Me.pnlFiexedDecimal.PerformLayout()
        CType(Me.txtFixedLen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValueLen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.txtCodeLen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.txtHundred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.txtPOSDiscont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpPrint.ResumeLayout(False)
        Me.tpPrint.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As AccWin.AccTools.RTLPanel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tpOther As System.Windows.Forms.TabPage
    Friend WithEvents tpDataEntry As System.Windows.Forms.TabPage
    Friend WithEvents tpPrint As System.Windows.Forms.TabPage
    Friend WithEvents txtPOSDescription As System.Windows.Forms.TextBox
    Friend WithEvents acCash As AccWin.AccTools.AccAccountFull
    Friend WithEvents txtPOSDiscont As FenletorLib.azNumericUpDown
    Friend WithEvents txtAvarezPercent As FenletorLib.azNumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbUseBarCode As System.Windows.Forms.RadioButton
    Friend WithEvents rbUseStandardCode As System.Windows.Forms.RadioButton
    Friend WithEvents rbUseIranCode As System.Windows.Forms.RadioButton
    Friend WithEvents rbUseAccCode As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rbBarCode As System.Windows.Forms.RadioButton
    Friend WithEvents rbStandardCode As System.Windows.Forms.RadioButton
    Friend WithEvents rbIranCode As System.Windows.Forms.RadioButton
    Friend WithEvents rbAccCode As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtLogoFile As System.Windows.Forms.TextBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents rbShowPayLetterAsToman As System.Windows.Forms.RadioButton
    Friend WithEvents rbShowPayLetterAsRial As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents rbShowPayAsToman As System.Windows.Forms.RadioButton
    Friend WithEvents rbShowPayAsRial As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents cbPrintUnit As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrintTotalPrice As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrintRequest As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrintNetPrice As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrintTitle As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrintCode As System.Windows.Forms.CheckBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents rbPrintPayLetterAsToman As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrintPayLetterAsRial As System.Windows.Forms.RadioButton
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents rbPrintPayAsToman As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrintPayAsRial As System.Windows.Forms.RadioButton
    Friend WithEvents cbPrintPayLetterAsType As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrintPayAsType As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrintPayableInAlphabetRectangle As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrintPayableInRectangle As System.Windows.Forms.CheckBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtNoteEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtNote3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlSellAcc As Panel
    Friend WithEvents Panel18 As Panel
    Friend WithEvents Panel17 As Panel
    Friend WithEvents Label15 As Label
    Friend WithEvents Panel16 As Panel
    Friend WithEvents acDiscont As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label240 As Label
    Friend WithEvents Panel15 As Panel
    Friend WithEvents lblDebit As Label
    Friend WithEvents txtSellerName As TextBox
    Friend WithEvents acAvarez As AccWin.AccTools.AccAccountFull
    Friend WithEvents acSell As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label23 As Label
    Friend WithEvents Panel20 As Panel
    Friend WithEvents acBankPOS As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label24 As Label
    Friend WithEvents Panel11 As Panel
    Friend WithEvents pnlFiexedDecimal As Panel
    Friend WithEvents txtFixedLen As FenletorLib.azNumericUpDown
    Friend WithEvents txtValueLen As FenletorLib.azNumericUpDown
    Friend WithEvents cbFixedDecimal As CheckBox
    Friend WithEvents Panel10 As Panel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents txtCodeLen As FenletorLib.azNumericUpDown
    Friend WithEvents Panel6 As Panel
    Friend WithEvents txtHundred As FenletorLib.azNumericUpDown
    Friend WithEvents rbHundredRound As RadioButton
    Friend WithEvents rbHundredDiscont As RadioButton
    Friend WithEvents Panel21 As Panel
    Friend WithEvents acBank As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label25 As Label
    Friend WithEvents Panel22 As Panel
    Friend WithEvents acMissed As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label26 As Label
    Friend WithEvents Panel23 As Panel
    Friend WithEvents acAdd As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label27 As Label
    Friend WithEvents Panel24 As Panel
    Friend WithEvents acOut As AccWin.AccTools.AccAccountFull
    Friend WithEvents Label28 As Label
    Friend WithEvents Panel25 As Panel
    Friend WithEvents cbDocGenerationType As ComboBox
    Friend WithEvents Label31 As Label
End Class
