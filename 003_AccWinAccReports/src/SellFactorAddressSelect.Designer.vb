<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SellFactorAddressSelect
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
        Me.dgcCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDestination = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPostalCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFinancialCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDestCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcCity, Me.dgcDestination, Me.dgcAddress, Me.dgcTel, Me.dgcPostalCode, Me.dgcFinancialCode, Me.dgcDestCode})
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.Location = New System.Drawing.Point(0, 0)
        Me.grdMain.MultiSelect = False
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.Size = New System.Drawing.Size(800, 262)
        Me.grdMain.TabIndex = 0
        '
        'dgcCity
        '
        Me.dgcCity.DataPropertyName = "City"
        Me.dgcCity.HeaderText = "شهر"
        Me.dgcCity.Name = "dgcCity"
        Me.dgcCity.Width = 90
        '
        'dgcDestination
        '
        Me.dgcDestination.DataPropertyName = "Destination"
        Me.dgcDestination.HeaderText = "مقصد"
        Me.dgcDestination.Name = "dgcDestination"
        Me.dgcDestination.Width = 140
        '
        'dgcAddress
        '
        Me.dgcAddress.DataPropertyName = "Address"
        Me.dgcAddress.HeaderText = "نشانی"
        Me.dgcAddress.Name = "dgcAddress"
        Me.dgcAddress.Width = 220
        '
        'dgcTel
        '
        Me.dgcTel.DataPropertyName = "Tel"
        Me.dgcTel.HeaderText = "تلفن"
        Me.dgcTel.Name = "dgcTel"
        Me.dgcTel.Width = 90
        '
        'dgcPostalCode
        '
        Me.dgcPostalCode.DataPropertyName = "PostalCode"
        Me.dgcPostalCode.HeaderText = "کد پستی"
        Me.dgcPostalCode.Name = "dgcPostalCode"
        Me.dgcPostalCode.Width = 90
        '
        'dgcFinancialCode
        '
        Me.dgcFinancialCode.DataPropertyName = "FinancialCode"
        Me.dgcFinancialCode.HeaderText = "کد اقتصادی"
        Me.dgcFinancialCode.Name = "dgcFinancialCode"
        Me.dgcFinancialCode.Width = 90
        '
        'dgcDestCode
        '
        Me.dgcDestCode.DataPropertyName = "DestCode"
        Me.dgcDestCode.HeaderText = "کد مقصد"
        Me.dgcDestCode.Name = "dgcDestCode"
        Me.dgcDestCode.Width = 60
        '
        'pnlDown
        '
        Me.pnlDown.Controls.Add(Me.btnOk)
        Me.pnlDown.Controls.Add(Me.btnCancel)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 262)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Size = New System.Drawing.Size(800, 40)
        Me.pnlDown.TabIndex = 1
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(408, 6)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 28)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&تایید"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(302, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'SellFactorAddressSelect
        '
        Me.AcceptButton = Me.btnOk
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(800, 302)
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.pnlDown)
        Me.Name = "SellFactorAddressSelect"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتخاب نشانی"
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDown.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdMain As System.Windows.Forms.DataGridView
    Friend WithEvents dgcCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDestination As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPostalCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFinancialCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDestCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
