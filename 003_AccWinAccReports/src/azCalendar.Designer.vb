<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class azCalendar
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"26"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"27"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"28"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"29"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"30"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"31"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1"}, -1, System.Drawing.Color.Red, System.Drawing.SystemColors.Window, Nothing)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("2")
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("3")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("5")
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"6"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Lime, Nothing)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("7")
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"8"}, -1, System.Drawing.Color.Red, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("9")
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"10"}, -1, System.Drawing.SystemColors.ActiveCaptionText, System.Drawing.SystemColors.ActiveCaption, Nothing)
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"11"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("12")
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("13")
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("14")
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"15"}, -1, System.Drawing.Color.Red, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("16")
        Dim ListViewItem23 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("17")
        Dim ListViewItem24 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"18"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem25 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("19")
        Dim ListViewItem26 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("20")
        Dim ListViewItem27 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("21")
        Dim ListViewItem28 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"22"}, -1, System.Drawing.Color.Red, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem29 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("23")
        Dim ListViewItem30 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("24")
        Dim ListViewItem31 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"25"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem32 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("26")
        Dim ListViewItem33 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("27")
        Dim ListViewItem34 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("28")
        Dim ListViewItem35 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"29"}, -1, System.Drawing.Color.Red, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem36 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("30")
        Dim ListViewItem37 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("31")
        Dim ListViewItem38 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem39 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem40 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem41 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem42 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"5"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem43 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"6"}, -1, System.Drawing.SystemColors.InactiveBorder, System.Drawing.Color.Empty, Nothing)
        Me.txtShanbeh = New System.Windows.Forms.Label
        Me.Textbox2 = New System.Windows.Forms.Label
        Me.Textbox3 = New System.Windows.Forms.Label
        Me.Textbox4 = New System.Windows.Forms.Label
        Me.Textbox5 = New System.Windows.Forms.Label
        Me.Textbox6 = New System.Windows.Forms.Label
        Me.Textbox7 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbMonth = New System.Windows.Forms.ComboBox
        Me.numYear = New FenletorLib.azNumericUpDown
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lvDays = New System.Windows.Forms.ListView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnToday = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnNote = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtShanbeh
        '
        Me.txtShanbeh.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtShanbeh.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtShanbeh.Font = New System.Drawing.Font("B Koodak", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtShanbeh.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtShanbeh.Location = New System.Drawing.Point(198, 0)
        Me.txtShanbeh.Name = "txtShanbeh"
        Me.txtShanbeh.Size = New System.Drawing.Size(33, 28)
        Me.txtShanbeh.TabIndex = 0
        Me.txtShanbeh.Text = "ش"
        Me.txtShanbeh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.txtShanbeh, "شنبه")
        '
        'Textbox2
        '
        Me.Textbox2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Textbox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Textbox2.Font = New System.Drawing.Font("B Koodak", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Textbox2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Textbox2.Location = New System.Drawing.Point(165, 0)
        Me.Textbox2.Name = "Textbox2"
        Me.Textbox2.Size = New System.Drawing.Size(33, 28)
        Me.Textbox2.TabIndex = 1
        Me.Textbox2.Text = "ی"
        Me.Textbox2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Textbox2, "يكشنبه")
        '
        'Textbox3
        '
        Me.Textbox3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Textbox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Textbox3.Font = New System.Drawing.Font("B Koodak", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Textbox3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Textbox3.Location = New System.Drawing.Point(132, 0)
        Me.Textbox3.Name = "Textbox3"
        Me.Textbox3.Size = New System.Drawing.Size(33, 28)
        Me.Textbox3.TabIndex = 2
        Me.Textbox3.Text = "د"
        Me.Textbox3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Textbox3, "دوشنبه")
        '
        'Textbox4
        '
        Me.Textbox4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Textbox4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Textbox4.Font = New System.Drawing.Font("B Koodak", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Textbox4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Textbox4.Location = New System.Drawing.Point(99, 0)
        Me.Textbox4.Name = "Textbox4"
        Me.Textbox4.Size = New System.Drawing.Size(33, 28)
        Me.Textbox4.TabIndex = 3
        Me.Textbox4.Text = "س"
        Me.Textbox4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Textbox4, "سه شنبه")
        '
        'Textbox5
        '
        Me.Textbox5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Textbox5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Textbox5.Font = New System.Drawing.Font("B Koodak", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Textbox5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Textbox5.Location = New System.Drawing.Point(66, 0)
        Me.Textbox5.Name = "Textbox5"
        Me.Textbox5.Size = New System.Drawing.Size(33, 28)
        Me.Textbox5.TabIndex = 4
        Me.Textbox5.Text = "چ"
        Me.Textbox5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Textbox5, "چهار شنبه")
        '
        'Textbox6
        '
        Me.Textbox6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Textbox6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Textbox6.Font = New System.Drawing.Font("B Koodak", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Textbox6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Textbox6.Location = New System.Drawing.Point(33, 0)
        Me.Textbox6.Name = "Textbox6"
        Me.Textbox6.Size = New System.Drawing.Size(33, 28)
        Me.Textbox6.TabIndex = 5
        Me.Textbox6.Text = "پ"
        Me.Textbox6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Textbox6, "پنج شنبه")
        '
        'Textbox7
        '
        Me.Textbox7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Textbox7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Textbox7.Font = New System.Drawing.Font("B Koodak", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Textbox7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Textbox7.Location = New System.Drawing.Point(0, 0)
        Me.Textbox7.Name = "Textbox7"
        Me.Textbox7.Size = New System.Drawing.Size(33, 28)
        Me.Textbox7.TabIndex = 6
        Me.Textbox7.Text = "ج"
        Me.Textbox7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Textbox7, "جمعه")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 1
        '
        'cbMonth
        '
        Me.cbMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMonth.DropDownHeight = 290
        Me.cbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbMonth.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbMonth.FormattingEnabled = True
        Me.cbMonth.IntegralHeight = False
        Me.cbMonth.Items.AddRange(New Object() {"فروردين", "ارديبهشت", "خرداد", "تير", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
        Me.cbMonth.Location = New System.Drawing.Point(144, 2)
        Me.cbMonth.MaxDropDownItems = 12
        Me.cbMonth.Name = "cbMonth"
        Me.cbMonth.Size = New System.Drawing.Size(97, 32)
        Me.cbMonth.TabIndex = 51
        '
        'numYear
        '
        Me.numYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numYear.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.numYear.Location = New System.Drawing.Point(58, 2)
        Me.numYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.numYear.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(76, 32)
        Me.numYear.TabIndex = 50
        Me.numYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numYear.Value = New Decimal(New Integer() {1385, 0, 0, 0})
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Gold
        Me.Panel1.Controls.Add(Me.lvDays)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel1.Location = New System.Drawing.Point(4, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 23)
        Me.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel1.Size = New System.Drawing.Size(237, 177)
        Me.Panel1.TabIndex = 44
        '
        'lvDays
        '
        Me.lvDays.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvDays.AutoArrange = False
        Me.lvDays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDays.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lvDays.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvDays.HideSelection = False
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.StateImageIndex = 0
        ListViewItem7.Checked = True
        ListViewItem7.StateImageIndex = 1
        ListViewItem8.Checked = True
        ListViewItem8.StateImageIndex = 1
        ListViewItem9.StateImageIndex = 0
        ListViewItem10.StateImageIndex = 0
        ListViewItem11.StateImageIndex = 0
        ListViewItem12.IndentCount = 20
        ListViewItem12.StateImageIndex = 0
        ListViewItem13.StateImageIndex = 0
        ListViewItem14.StateImageIndex = 0
        ListViewItem15.StateImageIndex = 0
        ListViewItem16.StateImageIndex = 0
        ListViewItem17.StateImageIndex = 0
        ListViewItem18.StateImageIndex = 0
        ListViewItem19.StateImageIndex = 0
        Me.lvDays.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21, ListViewItem22, ListViewItem23, ListViewItem24, ListViewItem25, ListViewItem26, ListViewItem27, ListViewItem28, ListViewItem29, ListViewItem30, ListViewItem31, ListViewItem32, ListViewItem33, ListViewItem34, ListViewItem35, ListViewItem36, ListViewItem37, ListViewItem38, ListViewItem39, ListViewItem40, ListViewItem41, ListViewItem42, ListViewItem43})
        Me.lvDays.LabelWrap = False
        Me.lvDays.Location = New System.Drawing.Point(3, 31)
        Me.lvDays.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lvDays.MultiSelect = False
        Me.lvDays.Name = "lvDays"
        Me.lvDays.RightToLeftLayout = True
        Me.lvDays.Scrollable = False
        Me.lvDays.ShowGroups = False
        Me.lvDays.ShowItemToolTips = True
        Me.lvDays.Size = New System.Drawing.Size(231, 143)
        Me.lvDays.TabIndex = 55
        Me.lvDays.TileSize = New System.Drawing.Size(32, 24)
        Me.lvDays.UseCompatibleStateImageBehavior = False
        Me.lvDays.View = System.Windows.Forms.View.Tile
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Textbox7)
        Me.Panel2.Controls.Add(Me.Textbox6)
        Me.Panel2.Controls.Add(Me.Textbox5)
        Me.Panel2.Controls.Add(Me.Textbox4)
        Me.Panel2.Controls.Add(Me.Textbox3)
        Me.Panel2.Controls.Add(Me.Textbox2)
        Me.Panel2.Controls.Add(Me.txtShanbeh)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 23)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(231, 28)
        Me.Panel2.TabIndex = 56
        '
        'btnToday
        '
        Me.btnToday.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnToday.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnToday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnToday.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnToday.Location = New System.Drawing.Point(6, 5)
        Me.btnToday.Margin = New System.Windows.Forms.Padding(0)
        Me.btnToday.Name = "btnToday"
        Me.btnToday.Size = New System.Drawing.Size(46, 27)
        Me.btnToday.TabIndex = 49
        Me.btnToday.Text = "&امروز"
        Me.btnToday.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnToday.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(20, 13)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(12, 10)
        Me.btnCancel.TabIndex = 52
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnNote
        '
        Me.btnNote.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNote.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnNote.Location = New System.Drawing.Point(4, 214)
        Me.btnNote.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNote.Name = "btnNote"
        Me.btnNote.Size = New System.Drawing.Size(110, 27)
        Me.btnNote.TabIndex = 53
        Me.btnNote.Text = "يــا&دداشـت"
        Me.btnNote.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnView.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnView.Location = New System.Drawing.Point(128, 214)
        Me.btnView.Margin = New System.Windows.Forms.Padding(0)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(110, 27)
        Me.btnView.TabIndex = 54
        Me.btnView.Text = "&مشاهده"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'azCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(245, 244)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnNote)
        Me.Controls.Add(Me.btnToday)
        Me.Controls.Add(Me.numYear)
        Me.Controls.Add(Me.cbMonth)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "azCalendar"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 3, 23)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "                        تقويم شمسي"
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtShanbeh As System.Windows.Forms.Label
    Friend WithEvents Textbox2 As System.Windows.Forms.Label
    Friend WithEvents Textbox3 As System.Windows.Forms.Label
    Friend WithEvents Textbox4 As System.Windows.Forms.Label
    Friend WithEvents Textbox5 As System.Windows.Forms.Label
    Friend WithEvents Textbox6 As System.Windows.Forms.Label
    Friend WithEvents Textbox7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents numYear As FenletorLib.azNumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnToday As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNote As System.Windows.Forms.Button
    Friend WithEvents lvDays As System.Windows.Forms.ListView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnView As System.Windows.Forms.Button
End Class
