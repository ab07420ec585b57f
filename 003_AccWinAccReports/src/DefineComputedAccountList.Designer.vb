Partial Class DefineComputedAccountList
    Inherits AccWin.AccTools.BaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents dsMain As AccWinData.dsApplication
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents miUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents miNew As System.Windows.Forms.MenuItem
    Friend WithEvents miDelete As System.Windows.Forms.MenuItem
    Friend WithEvents miEnd As System.Windows.Forms.MenuItem
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents txtgrdMainCaption As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.cmMain = New System.Windows.Forms.ContextMenu()
        Me.miUpdate = New System.Windows.Forms.MenuItem()
        Me.miNew = New System.Windows.Forms.MenuItem()
        Me.miDelete = New System.Windows.Forms.MenuItem()
        Me.miEnd = New System.Windows.Forms.MenuItem()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.grdMain = New AccWin.AccTools.azDataGridViw()
        Me.dsMain = New AccWinData.dsApplication()
        Me.txtgrdMainCaption = New System.Windows.Forms.Label()
        Me.dgcID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlKeys.SuspendLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(348, 1)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 32)
        Me.btnDelete.TabIndex = 23
        Me.btnDelete.Text = "ح&ذف"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnModify
        '
        Me.btnModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModify.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnModify.Location = New System.Drawing.Point(420, 1)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(63, 32)
        Me.btnModify.TabIndex = 22
        Me.btnModify.Text = "&اصلاح"
        Me.btnModify.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNew.Location = New System.Drawing.Point(483, 1)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(63, 32)
        Me.btnNew.TabIndex = 21
        Me.btnNew.Text = "ج&دید"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Location = New System.Drawing.Point(10, 1)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(63, 32)
        Me.btnEnd.TabIndex = 28
        Me.btnEnd.Text = "پایان"
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'cmMain
        '
        Me.cmMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miUpdate, Me.miNew, Me.miDelete, Me.miEnd})
        '
        'miUpdate
        '
        Me.miUpdate.Index = 0
        Me.miUpdate.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.miUpdate.Text = "اصلاح   F2"
        '
        'miNew
        '
        Me.miNew.Index = 1
        Me.miNew.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.miNew.Text = "جدید               F3"
        '
        'miDelete
        '
        Me.miDelete.Index = 2
        Me.miDelete.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.miDelete.Text = "حذف               F5"
        '
        'miEnd
        '
        Me.miEnd.Index = 3
        Me.miEnd.Text = "پایان                Esc"
        '
        'pnlKeys
        '
        Me.pnlKeys.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKeys.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKeys.Controls.Add(Me.btnNew)
        Me.pnlKeys.Controls.Add(Me.btnEnd)
        Me.pnlKeys.Controls.Add(Me.btnDelete)
        Me.pnlKeys.Controls.Add(Me.btnModify)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(3, 348)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Size = New System.Drawing.Size(559, 40)
        Me.pnlKeys.TabIndex = 30
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AllowUserToOrderColumns = True
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdMain.BackgroundColor = System.Drawing.Color.Black
        Me.grdMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcID, Me.dgcTitle, Me.dgcValue})
        Me.grdMain.CurrentRowIndex = -1
        Me.grdMain.DataMember = "TitleVaue"
        Me.grdMain.DataSource = Me.dsMain
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.EnableHeadersVisualStyles = False
        Me.grdMain.Location = New System.Drawing.Point(3, 23)
        Me.grdMain.MultiSelect = False
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RowHeadersVisible = False
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.ShowCellToolTips = False
        Me.grdMain.Size = New System.Drawing.Size(559, 345)
        Me.grdMain.TabIndex = 1
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "dsApplication"
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtgrdMainCaption
        '
        Me.txtgrdMainCaption.Location = New System.Drawing.Point(0, 0)
        Me.txtgrdMainCaption.Name = "txtgrdMainCaption"
        Me.txtgrdMainCaption.Size = New System.Drawing.Size(100, 23)
        Me.txtgrdMainCaption.TabIndex = 0
        Me.txtgrdMainCaption.Text = "لیست حساب‌های كل تعریف شده:"
        '
        'dgcID
        '
        Me.dgcID.DataPropertyName = "ID"
        Me.dgcID.HeaderText = "شماره یكتا"
        Me.dgcID.Name = "dgcID"
        Me.dgcID.ReadOnly = True
        Me.dgcID.Visible = False
        Me.dgcID.Width = 5
        '
        'dgcTitle
        '
        Me.dgcTitle.DataPropertyName = "Title"
        Me.dgcTitle.HeaderText = "عنوان"
        Me.dgcTitle.Name = "dgcTitle"
        Me.dgcTitle.ReadOnly = True
        Me.dgcTitle.Width = 360
        '
        'dgcValue
        '
        Me.dgcValue.DataPropertyName = "Value"
        DataGridViewCellStyle1.Format = "#,#;(#,#)"
        Me.dgcValue.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcValue.HeaderText = "مقدار"
        Me.dgcValue.Name = "dgcValue"
        Me.dgcValue.ReadOnly = True
        Me.dgcValue.Width = 180
        '
        'DefineComputedAccountList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(9, 20)
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(565, 391)
        Me.ContextMenu = Me.cmMain
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.pnlKeys)
        Me.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Name = "DefineComputedAccountList"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعریف/مشاهده مانده‌های خاص"
        Me.pnlKeys.ResumeLayout(False)
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgcID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
End Class
