<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountInfo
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

    Public WithEvents acAccount As AccWin.AccTools.AccAccountFull
    Friend WithEvents grdGoods As System.Windows.Forms.DataGridView
    Friend WithEvents dsGoods As System.Data.DataSet
    Friend WithEvents dtGoods As System.Data.DataTable
    Friend WithEvents dcKey As System.Data.DataColumn
    Friend WithEvents dcCode As System.Data.DataColumn
    Friend WithEvents dgcCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dcTitle As System.Data.DataColumn
    Friend WithEvents dgcTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dcInCount As System.Data.DataColumn
    Friend WithEvents dgcInCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dcOutCount As System.Data.DataColumn
    Friend WithEvents dgcOutCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dcRemCount As System.Data.DataColumn
    Friend WithEvents dgcRemCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dcInValue As System.Data.DataColumn
    Friend WithEvents dgcInValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dcOutValue As System.Data.DataColumn
    Friend WithEvents dgcOutValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.acAccount = New AccWin.AccTools.AccAccountFull()
        Me.grdGoods = New System.Windows.Forms.DataGridView()
        Me.dsGoods = New System.Data.DataSet()
        Me.dtGoods = New System.Data.DataTable()
        Me.dcKey = New System.Data.DataColumn()
        Me.dcCode = New System.Data.DataColumn()
        Me.dgcCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dcTitle = New System.Data.DataColumn()
        Me.dgcTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dcInCount = New System.Data.DataColumn()
        Me.dgcInCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dcOutCount = New System.Data.DataColumn()
        Me.dgcOutCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dcRemCount = New System.Data.DataColumn()
        Me.dgcRemCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dcInValue = New System.Data.DataColumn()
        Me.dgcInValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dcOutValue = New System.Data.DataColumn()
        Me.dgcOutValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.grdGoods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsGoods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtGoods, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsGoods
        '
        Me.dsGoods.DataSetName = "dsGoods"
        Me.dsGoods.Tables.AddRange(New System.Data.DataTable() {Me.dtGoods})
        '
        'dtGoods
        '
        Me.dcKey.ColumnName = "Key"
        Me.dcKey.DataType = GetType(System.String)
        Me.dcCode.ColumnName = "Code"
        Me.dcCode.DataType = GetType(System.String)
        Me.dcTitle.ColumnName = "Title"
        Me.dcTitle.DataType = GetType(System.String)
        Me.dcInCount.ColumnName = "InCount"
        Me.dcInCount.DataType = GetType(System.Decimal)
        Me.dcOutCount.ColumnName = "OutCount"
        Me.dcOutCount.DataType = GetType(System.Decimal)
        Me.dcRemCount.ColumnName = "RemCount"
        Me.dcRemCount.DataType = GetType(System.Decimal)
        Me.dcInValue.ColumnName = "InValue"
        Me.dcInValue.DataType = GetType(System.Decimal)
        Me.dcOutValue.ColumnName = "OutValue"
        Me.dcOutValue.DataType = GetType(System.Decimal)
        Me.dtGoods.Columns.AddRange(New System.Data.DataColumn() {Me.dcKey, Me.dcCode, Me.dcTitle, Me.dcInCount, Me.dcOutCount, Me.dcRemCount, Me.dcInValue, Me.dcOutValue})
        Me.dtGoods.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"Key"}, True)})
        Me.dtGoods.PrimaryKey = New System.Data.DataColumn() {Me.dcKey}
        Me.dtGoods.TableName = "Goods"
        '
        'acAccount
        '
        Me.acAccount.Dock = System.Windows.Forms.DockStyle.Top
        Me.acAccount.Name = "acAccount"
        Me.acAccount.ReadOnly = True
        Me.acAccount.Size = New System.Drawing.Size(700, 26)
        Me.acAccount.TabIndex = 0
        '
        'dgcCode
        '
        Me.dgcCode.DataPropertyName = "Code"
        Me.dgcCode.HeaderText = "کد کالا"
        Me.dgcCode.Name = "dgcCode"
        Me.dgcCode.ReadOnly = True
        Me.dgcCode.Width = 90
        '
        'dgcTitle
        '
        Me.dgcTitle.DataPropertyName = "Title"
        Me.dgcTitle.HeaderText = "نام کالا"
        Me.dgcTitle.Name = "dgcTitle"
        Me.dgcTitle.ReadOnly = True
        Me.dgcTitle.Width = 200
        '
        'dgcInCount
        '
        Me.dgcInCount.DataPropertyName = "InCount"
        Me.dgcInCount.HeaderText = "مقدار وارده"
        Me.dgcInCount.Name = "dgcInCount"
        Me.dgcInCount.ReadOnly = True
        Me.dgcInCount.Width = 90
        Me.dgcInCount.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.Format = "#,##0.###", .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft}
        '
        'dgcOutCount
        '
        Me.dgcOutCount.DataPropertyName = "OutCount"
        Me.dgcOutCount.HeaderText = "مقدار صادره"
        Me.dgcOutCount.Name = "dgcOutCount"
        Me.dgcOutCount.ReadOnly = True
        Me.dgcOutCount.Width = 90
        Me.dgcOutCount.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.Format = "#,##0.###", .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft}
        '
        'dgcRemCount
        '
        Me.dgcRemCount.DataPropertyName = "RemCount"
        Me.dgcRemCount.HeaderText = "مانده مقدار"
        Me.dgcRemCount.Name = "dgcRemCount"
        Me.dgcRemCount.ReadOnly = True
        Me.dgcRemCount.Width = 90
        Me.dgcRemCount.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.Format = "#,##0.###", .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft}
        '
        'dgcInValue
        '
        Me.dgcInValue.DataPropertyName = "InValue"
        Me.dgcInValue.HeaderText = "مبلغ وارده"
        Me.dgcInValue.Name = "dgcInValue"
        Me.dgcInValue.ReadOnly = True
        Me.dgcInValue.Width = 110
        Me.dgcInValue.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.Format = "#,##0.###", .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft}
        '
        'dgcOutValue
        '
        Me.dgcOutValue.DataPropertyName = "OutValue"
        Me.dgcOutValue.HeaderText = "مبلغ صادره"
        Me.dgcOutValue.Name = "dgcOutValue"
        Me.dgcOutValue.ReadOnly = True
        Me.dgcOutValue.Width = 110
        Me.dgcOutValue.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.Format = "#,##0.###", .Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft}
        '
        'grdGoods
        '
        Me.grdGoods.AllowUserToAddRows = False
        Me.grdGoods.AllowUserToDeleteRows = False
        Me.grdGoods.AutoGenerateColumns = False
        Me.grdGoods.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcCode, Me.dgcTitle, Me.dgcInCount, Me.dgcOutCount, Me.dgcRemCount, Me.dgcInValue, Me.dgcOutValue})
        Me.grdGoods.DataMember = "Goods"
        Me.grdGoods.DataSource = Me.dsGoods
        Me.grdGoods.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdGoods.Name = "grdGoods"
        Me.grdGoods.ReadOnly = True
        Me.grdGoods.RowHeadersVisible = False
        Me.grdGoods.Size = New System.Drawing.Size(700, 300)
        Me.grdGoods.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(700, 30)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&بستن"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'AccountInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(700, 356)
        Me.Controls.Add(Me.grdGoods)
        Me.Controls.Add(Me.acAccount)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "AccountInfo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "حساب مواد"
        CType(Me.grdGoods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsGoods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtGoods, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
