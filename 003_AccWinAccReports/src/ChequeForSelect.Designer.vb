<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChequeForSelect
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdMain = New System.Windows.Forms.DataGridView()
        Me.dgcFormName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcWareNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPersianDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCashValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRemainder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDown.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcFormName, Me.dgcWareNum, Me.dgcPersianDate, Me.dgcTotalPrice, Me.dgcCashValue, Me.dgcRemainder})
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.Location = New System.Drawing.Point(0, 0)
        Me.grdMain.MultiSelect = False
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.Size = New System.Drawing.Size(584, 262)
        Me.grdMain.TabIndex = 0
        '
        'dgcFormName
        '
        Me.dgcFormName.DataPropertyName = "FormName"
        Me.dgcFormName.HeaderText = "نوع"
        Me.dgcFormName.Name = "dgcFormName"
        Me.dgcFormName.Width = 80
        '
        'dgcWareNum
        '
        Me.dgcWareNum.DataPropertyName = "WareNum"
        Me.dgcWareNum.HeaderText = "شماره"
        Me.dgcWareNum.Name = "dgcWareNum"
        Me.dgcWareNum.Width = 70
        '
        'dgcPersianDate
        '
        Me.dgcPersianDate.DataPropertyName = "PersianDate"
        Me.dgcPersianDate.HeaderText = "تاریخ"
        Me.dgcPersianDate.Name = "dgcPersianDate"
        Me.dgcPersianDate.Width = 80
        '
        'dgcTotalPrice
        '
        Me.dgcTotalPrice.DataPropertyName = "TotalPrice"
        Me.dgcTotalPrice.DefaultCellStyle.Format = "#,#;(#,#)"
        Me.dgcTotalPrice.HeaderText = "مبلغ کل"
        Me.dgcTotalPrice.Name = "dgcTotalPrice"
        Me.dgcTotalPrice.Width = 110
        '
        'dgcCashValue
        '
        Me.dgcCashValue.DataPropertyName = "CashValue"
        Me.dgcCashValue.HeaderText = "پرداخت شده"
        Me.dgcCashValue.Name = "dgcCashValue"
        Me.dgcCashValue.Width = 110
        '
        'dgcRemainder
        '
        Me.dgcRemainder.DataPropertyName = "Remainder"
        Me.dgcRemainder.DefaultCellStyle.Format = "#,#;(#,#)"
        Me.dgcRemainder.HeaderText = "مانده"
        Me.dgcRemainder.Name = "dgcRemainder"
        Me.dgcRemainder.Width = 110
        '
        'pnlDown
        '
        Me.pnlDown.Controls.Add(Me.btnOk)
        Me.pnlDown.Controls.Add(Me.btnCancel)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 262)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Size = New System.Drawing.Size(584, 40)
        Me.pnlDown.TabIndex = 1
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(300, 6)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 28)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&تایید"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(194, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ChequeForSelect
        '
        Me.AcceptButton = Me.btnOk
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(584, 302)
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.pnlDown)
        Me.Name = "ChequeForSelect"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتخاب فرم مربوط به چک"
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDown.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdMain As System.Windows.Forms.DataGridView
    Friend WithEvents dgcFormName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcWareNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPersianDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCashValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRemainder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
