<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportExcel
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
        Me.Panel1 = New AccWin.AccTools.RTLPanel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBaseCol = New FenletorLib.azNumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTitleRow = New FenletorLib.azNumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMaxRow = New FenletorLib.azNumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cbSheets = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdMainAutoResize = New AccWin.AccTools.azDataGridViw()
        Me.dgcSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcExcelCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFirstValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgcMaxLen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcToColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ImportExcelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsImportExcel = New AccWin.AccReports.dsImportExcel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.txtBaseCol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitleRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxRow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.grdMainAutoResize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportExcelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsImportExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Moccasin
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnOk)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(2, 240)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(55, 3, 55, 3)
        Me.Panel1.Size = New System.Drawing.Size(780, 42)
        Me.Panel1.TabIndex = 4
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnOk.Location = New System.Drawing.Point(593, 3)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(128, 32)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&تاييد"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(55, 3)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 32)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtBaseCol)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txtTitleRow)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txtMaxRow)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(2, 2)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel2.Size = New System.Drawing.Size(780, 40)
        Me.Panel2.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Sienna
        Me.Label5.Location = New System.Drawing.Point(-10, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(312, 38)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "1=A  2=B  3=C  4=D  5=E   6=F  ..."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBaseCol
        '
        Me.txtBaseCol.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtBaseCol.Location = New System.Drawing.Point(302, 1)
        Me.txtBaseCol.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtBaseCol.Name = "txtBaseCol"
        Me.txtBaseCol.Size = New System.Drawing.Size(48, 35)
        Me.txtBaseCol.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtBaseCol, "ستونی از اکسل که اگر مقدار نداشته باشد، کل سطر منظور نشود.")
        Me.txtBaseCol.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(350, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(64, 35)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "ستون مبنا:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label4, "تعداد زیاد باعث کندی می‌شود")
        '
        'txtTitleRow
        '
        Me.txtTitleRow.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtTitleRow.Location = New System.Drawing.Point(414, 1)
        Me.txtTitleRow.Name = "txtTitleRow"
        Me.txtTitleRow.Size = New System.Drawing.Size(48, 35)
        Me.txtTitleRow.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtTitleRow, "شماره سط حاوی عناوین ستون‌ها")
        Me.txtTitleRow.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label6.Location = New System.Drawing.Point(462, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(111, 35)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "سطر حاوی عناوین:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMaxRow
        '
        Me.txtMaxRow.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtMaxRow.Location = New System.Drawing.Point(573, 1)
        Me.txtMaxRow.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtMaxRow.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtMaxRow.Name = "txtMaxRow"
        Me.txtMaxRow.Size = New System.Drawing.Size(48, 35)
        Me.txtMaxRow.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtMaxRow, "تعداد زیاد باعث کندی می‌شود")
        Me.txtMaxRow.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(621, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(158, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "تعداد سطرها برای پردازش:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnRefresh
        '
        Me.btnRefresh.AutoSize = True
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(2, 2)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(227, 36)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "بازسازي (نمايش محتواي فايل)"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtFilePath)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.btnBrowse)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(2, 42)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel3.Size = New System.Drawing.Size(780, 40)
        Me.Panel3.TabIndex = 1
        '
        'txtFilePath
        '
        Me.txtFilePath.BackColor = System.Drawing.Color.Linen
        Me.txtFilePath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFilePath.Location = New System.Drawing.Point(92, 2)
        Me.txtFilePath.Margin = New System.Windows.Forms.Padding(33, 4, 3, 4)
        Me.txtFilePath.MaxLength = 2000
        Me.txtFilePath.Multiline = True
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFilePath.Size = New System.Drawing.Size(615, 36)
        Me.txtFilePath.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(707, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(71, 35)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "تعیین فایل:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBrowse
        '
        Me.btnBrowse.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnBrowse.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(2, 2)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 36)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "انت&خاب..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnRefresh)
        Me.Panel4.Controls.Add(Me.cbSheets)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(2, 82)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel4.Size = New System.Drawing.Size(780, 40)
        Me.Panel4.TabIndex = 2
        '
        'cbSheets
        '
        Me.cbSheets.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbSheets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSheets.FormattingEnabled = True
        Me.cbSheets.Location = New System.Drawing.Point(412, 2)
        Me.cbSheets.Name = "cbSheets"
        Me.cbSheets.Size = New System.Drawing.Size(292, 36)
        Me.cbSheets.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Location = New System.Drawing.Point(704, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(74, 35)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "تعیین شیت:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdMainAutoResize
        '
        Me.grdMainAutoResize.AllowUserToAddRows = False
        Me.grdMainAutoResize.AllowUserToDeleteRows = False
        Me.grdMainAutoResize.AllowUserToOrderColumns = True
        Me.grdMainAutoResize.AutoGenerateColumns = False
        Me.grdMainAutoResize.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdMainAutoResize.BackgroundColor = System.Drawing.Color.AntiqueWhite
        Me.grdMainAutoResize.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMainAutoResize.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcSelected, Me.dgcExcelCol, Me.dgcTitle, Me.dgcFirstValue, Me.dgcType, Me.dgcMaxLen, Me.dgcToColumn})
        Me.grdMainAutoResize.CurrentRowIndex = -1
        Me.grdMainAutoResize.DataSource = Me.ImportExcelBindingSource
        Me.grdMainAutoResize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMainAutoResize.EnabledExport = True
        Me.grdMainAutoResize.HasIDField = False
        Me.grdMainAutoResize.Location = New System.Drawing.Point(2, 122)
        Me.grdMainAutoResize.MultiSelect = False
        Me.grdMainAutoResize.Name = "grdMainAutoResize"
        Me.grdMainAutoResize.RowHeadersVisible = False
        Me.grdMainAutoResize.Size = New System.Drawing.Size(780, 118)
        Me.grdMainAutoResize.TabIndex = 3
        '
        'dgcSelected
        '
        Me.dgcSelected.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgcSelected.DataPropertyName = "Selected"
        Me.dgcSelected.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.dgcSelected.Frozen = True
        Me.dgcSelected.HeaderText = ""
        Me.dgcSelected.Name = "dgcSelected"
        Me.dgcSelected.ReadOnly = True
        Me.dgcSelected.ToolTipText = "اگر انتخاب شود، دريافت مي‌شود"
        Me.dgcSelected.Width = 35
        '
        'dgcExcelCol
        '
        Me.dgcExcelCol.DataPropertyName = "ExcelCol"
        Me.dgcExcelCol.HeaderText = "ستون"
        Me.dgcExcelCol.Name = "dgcExcelCol"
        Me.dgcExcelCol.Width = 66
        '
        'dgcTitle
        '
        Me.dgcTitle.DataPropertyName = "Title"
        Me.dgcTitle.HeaderText = "نام"
        Me.dgcTitle.Name = "dgcTitle"
        Me.dgcTitle.Width = 51
        '
        'dgcFirstValue
        '
        Me.dgcFirstValue.DataPropertyName = "FirstValue"
        Me.dgcFirstValue.HeaderText = "مقدار اولین سطر"
        Me.dgcFirstValue.Name = "dgcFirstValue"
        Me.dgcFirstValue.Width = 122
        '
        'dgcType
        '
        Me.dgcType.DataPropertyName = "Type"
        Me.dgcType.HeaderText = "نوع"
        Me.dgcType.Items.AddRange(New Object() {"متن", "ارقام", "عدد", "تاریخ"})
        Me.dgcType.Name = "dgcType"
        Me.dgcType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgcType.Width = 55
        '
        'dgcMaxLen
        '
        Me.dgcMaxLen.DataPropertyName = "MaxLen"
        Me.dgcMaxLen.HeaderText = "حداکثر طول"
        Me.dgcMaxLen.Name = "dgcMaxLen"
        Me.dgcMaxLen.Width = 101
        '
        'dgcToColumn
        '
        Me.dgcToColumn.DataPropertyName = "ToColumn"
        Me.dgcToColumn.HeaderText = "منتقل شود به"
        Me.dgcToColumn.Name = "dgcToColumn"
        Me.dgcToColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcToColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgcToColumn.Width = 104
        '
        'ImportExcelBindingSource
        '
        Me.ImportExcelBindingSource.DataMember = "ImportExcel"
        Me.ImportExcelBindingSource.DataSource = Me.DsImportExcel
        '
        'DsImportExcel
        '
        Me.DsImportExcel.DataSetName = "dsImportExcel"
        Me.DsImportExcel.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ImportExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 28.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AntiqueWhite
        Me.ClientSize = New System.Drawing.Size(784, 284)
        Me.Controls.Add(Me.grdMainAutoResize)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("B Koodak", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "ImportExcel"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.Text = "دریافت اطلاعات از فایل اکسل"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.txtBaseCol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitleRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxRow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.grdMainAutoResize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportExcelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsImportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As AccWin.AccTools.RTLPanel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbSheets As System.Windows.Forms.ComboBox
    Friend WithEvents grdMainAutoResize As AccWin.AccTools.azDataGridViw
    Friend WithEvents ImportExcelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsImportExcel As AccWin.AccReports.dsImportExcel
    Friend WithEvents txtMaxRow As FenletorLib.azNumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBaseCol As FenletorLib.azNumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTitleRow As FenletorLib.azNumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dgcSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcExcelCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFirstValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgcMaxLen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcToColumn As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
