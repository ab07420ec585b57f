<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FactorSummaryReport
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
        Me.pnlUp = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.grdMain = New AccWin.AccTools.azDataGridViw()
        Me.dgcNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDatePer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPersonTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOrderTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFactorCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRequest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcValue2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNetPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDiscont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAvarez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcHaml = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPersonAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.lblCount = New FenletorLib.AccRialLabel()
        Me.lblCountCaption = New System.Windows.Forms.Label()
        Me.lblRequest = New FenletorLib.AccRialLabel()
        Me.lblRequestCaption = New System.Windows.Forms.Label()
        Me.lblTotalPrice = New FenletorLib.AccRialLabel()
        Me.lblTotalPriceCaption = New System.Windows.Forms.Label()
        Me.lblDiscont = New FenletorLib.AccRialLabel()
        Me.lblDiscontCaption = New System.Windows.Forms.Label()
        Me.lblAvarez = New FenletorLib.AccRialLabel()
        Me.lblAvarezCaption = New System.Windows.Forms.Label()
        Me.lblHaml = New FenletorLib.AccRialLabel()
        Me.lblHamlCaption = New System.Windows.Forms.Label()
        Me.lblPaied = New FenletorLib.AccRialLabel()
        Me.lblPaiedCaption = New System.Windows.Forms.Label()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.pnlUp.SuspendLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDown.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlUp
        '
        Me.pnlUp.Controls.Add(Me.lblTitle)
        Me.pnlUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUp.Location = New System.Drawing.Point(0, 0)
        Me.pnlUp.Name = "pnlUp"
        Me.pnlUp.Size = New System.Drawing.Size(984, 44)
        Me.pnlUp.TabIndex = 1
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("B Titr", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "خلاصه گزارش فروش"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AutoGenerateColumns = False
        Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumber, Me.dgcDatePer, Me.dgcPersonTitle, Me.dgcOrderTitle, Me.dgcFactorCount, Me.dgcRequest, Me.dgcValue2, Me.dgcNetPrice, Me.dgcTotalPrice, Me.dgcDiscont, Me.dgcAvarez, Me.dgcHaml, Me.dgcPersonAddress})
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.Location = New System.Drawing.Point(0, 44)
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMain.Size = New System.Drawing.Size(984, 397)
        Me.grdMain.TabIndex = 3
        '
        'dgcNumber
        '
        Me.dgcNumber.DataPropertyName = "Number"
        Me.dgcNumber.HeaderText = "شماره"
        Me.dgcNumber.Name = "dgcNumber"
        Me.dgcNumber.ReadOnly = True
        Me.dgcNumber.Width = 60
        '
        'dgcDatePer
        '
        Me.dgcDatePer.DataPropertyName = "DatePer"
        Me.dgcDatePer.HeaderText = "تاریخ"
        Me.dgcDatePer.Name = "dgcDatePer"
        Me.dgcDatePer.ReadOnly = True
        Me.dgcDatePer.Width = 80
        '
        'dgcPersonTitle
        '
        Me.dgcPersonTitle.DataPropertyName = "PersonTitle"
        Me.dgcPersonTitle.HeaderText = "شخص"
        Me.dgcPersonTitle.Name = "dgcPersonTitle"
        Me.dgcPersonTitle.ReadOnly = True
        Me.dgcPersonTitle.Width = 160
        '
        'dgcOrderTitle
        '
        Me.dgcOrderTitle.DataPropertyName = "OrderTitle"
        Me.dgcOrderTitle.HeaderText = "کالا"
        Me.dgcOrderTitle.Name = "dgcOrderTitle"
        Me.dgcOrderTitle.ReadOnly = True
        Me.dgcOrderTitle.Width = 160
        '
        'dgcFactorCount
        '
        Me.dgcFactorCount.DataPropertyName = "FactorCount"
        Me.dgcFactorCount.HeaderText = "تعداد فاکتور"
        Me.dgcFactorCount.Name = "dgcFactorCount"
        Me.dgcFactorCount.ReadOnly = True
        Me.dgcFactorCount.Width = 70
        '
        'dgcRequest
        '
        Me.dgcRequest.DataPropertyName = "Request"
        Me.dgcRequest.DefaultCellStyle.Format = "#,0.###"
        Me.dgcRequest.HeaderText = "مقدار"
        Me.dgcRequest.Name = "dgcRequest"
        Me.dgcRequest.ReadOnly = True
        Me.dgcRequest.Width = 80
        '
        'dgcValue2
        '
        Me.dgcValue2.DataPropertyName = "Value2"
        Me.dgcValue2.DefaultCellStyle.Format = "#,0.###"
        Me.dgcValue2.HeaderText = "مقدار 2"
        Me.dgcValue2.Name = "dgcValue2"
        Me.dgcValue2.ReadOnly = True
        Me.dgcValue2.Width = 80
        '
        'dgcNetPrice
        '
        Me.dgcNetPrice.DataPropertyName = "NetPrice"
        Me.dgcNetPrice.DefaultCellStyle.Format = "#,#;(#,#)"
        Me.dgcNetPrice.HeaderText = "میانگین فی"
        Me.dgcNetPrice.Name = "dgcNetPrice"
        Me.dgcNetPrice.ReadOnly = True
        Me.dgcNetPrice.Width = 100
        '
        'dgcTotalPrice
        '
        Me.dgcTotalPrice.DataPropertyName = "BaseTotalPrice"
        Me.dgcTotalPrice.DefaultCellStyle.Format = "#,#;(#,#)"
        Me.dgcTotalPrice.HeaderText = "مبلغ کل"
        Me.dgcTotalPrice.Name = "dgcTotalPrice"
        Me.dgcTotalPrice.ReadOnly = True
        Me.dgcTotalPrice.Width = 120
        '
        'dgcDiscont
        '
        Me.dgcDiscont.DataPropertyName = "Discont"
        Me.dgcDiscont.DefaultCellStyle.Format = "#,#;(#,#)"
        Me.dgcDiscont.HeaderText = "تخفیف"
        Me.dgcDiscont.Name = "dgcDiscont"
        Me.dgcDiscont.ReadOnly = True
        Me.dgcDiscont.Width = 100
        '
        'dgcAvarez
        '
        Me.dgcAvarez.DataPropertyName = "Avarez"
        Me.dgcAvarez.DefaultCellStyle.Format = "#,#;(#,#)"
        Me.dgcAvarez.HeaderText = "مالیات و عوارض"
        Me.dgcAvarez.Name = "dgcAvarez"
        Me.dgcAvarez.ReadOnly = True
        Me.dgcAvarez.Width = 100
        '
        'dgcHaml
        '
        Me.dgcHaml.DataPropertyName = "Haml"
        Me.dgcHaml.DefaultCellStyle.Format = "#,#;(#,#)"
        Me.dgcHaml.HeaderText = "حمل"
        Me.dgcHaml.Name = "dgcHaml"
        Me.dgcHaml.ReadOnly = True
        Me.dgcHaml.Width = 90
        '
        'dgcPersonAddress
        '
        Me.dgcPersonAddress.DataPropertyName = "PersonAddress"
        Me.dgcPersonAddress.HeaderText = "نشانی"
        Me.dgcPersonAddress.Name = "dgcPersonAddress"
        Me.dgcPersonAddress.ReadOnly = True
        Me.dgcPersonAddress.Width = 200
        '
        'pnlDown
        '
        Me.pnlDown.Controls.Add(Me.lblCount)
        Me.pnlDown.Controls.Add(Me.lblCountCaption)
        Me.pnlDown.Controls.Add(Me.lblRequest)
        Me.pnlDown.Controls.Add(Me.lblRequestCaption)
        Me.pnlDown.Controls.Add(Me.lblTotalPrice)
        Me.pnlDown.Controls.Add(Me.lblTotalPriceCaption)
        Me.pnlDown.Controls.Add(Me.lblDiscont)
        Me.pnlDown.Controls.Add(Me.lblDiscontCaption)
        Me.pnlDown.Controls.Add(Me.lblAvarez)
        Me.pnlDown.Controls.Add(Me.lblAvarezCaption)
        Me.pnlDown.Controls.Add(Me.lblHaml)
        Me.pnlDown.Controls.Add(Me.lblHamlCaption)
        Me.pnlDown.Controls.Add(Me.lblPaied)
        Me.pnlDown.Controls.Add(Me.lblPaiedCaption)
        Me.pnlDown.Controls.Add(Me.btnEnd)
        Me.pnlDown.Controls.Add(Me.btnPrint)
        Me.pnlDown.Controls.Add(Me.btnExcel)
        Me.pnlDown.Controls.Add(Me.btnModify)
        Me.pnlDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDown.Location = New System.Drawing.Point(0, 441)
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.Size = New System.Drawing.Size(984, 100)
        Me.pnlDown.TabIndex = 4
        '
        'lblCountCaption
        '
        Me.lblCountCaption.Location = New System.Drawing.Point(874, 6)
        Me.lblCountCaption.Name = "lblCountCaption"
        Me.lblCountCaption.Size = New System.Drawing.Size(105, 24)
        Me.lblCountCaption.TabIndex = 5
        Me.lblCountCaption.Text = "تعداد فاکتور:"
        Me.lblCountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(744, 6)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.ReadOnly = True
        Me.lblCount.Size = New System.Drawing.Size(128, 24)
        Me.lblCount.TabIndex = 6
        Me.lblCount.Text = "0"
        '
        'lblRequestCaption
        '
        Me.lblRequestCaption.Location = New System.Drawing.Point(634, 6)
        Me.lblRequestCaption.Name = "lblRequestCaption"
        Me.lblRequestCaption.Size = New System.Drawing.Size(105, 24)
        Me.lblRequestCaption.TabIndex = 7
        Me.lblRequestCaption.Text = "مقدار:"
        Me.lblRequestCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRequest
        '
        Me.lblRequest.Location = New System.Drawing.Point(504, 6)
        Me.lblRequest.Name = "lblRequest"
        Me.lblRequest.ReadOnly = True
        Me.lblRequest.Size = New System.Drawing.Size(128, 24)
        Me.lblRequest.TabIndex = 8
        Me.lblRequest.Text = "0"
        '
        'lblTotalPriceCaption
        '
        Me.lblTotalPriceCaption.Location = New System.Drawing.Point(394, 6)
        Me.lblTotalPriceCaption.Name = "lblTotalPriceCaption"
        Me.lblTotalPriceCaption.Size = New System.Drawing.Size(105, 24)
        Me.lblTotalPriceCaption.TabIndex = 9
        Me.lblTotalPriceCaption.Text = "مبلغ کل:"
        Me.lblTotalPriceCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalPrice
        '
        Me.lblTotalPrice.Location = New System.Drawing.Point(264, 6)
        Me.lblTotalPrice.Name = "lblTotalPrice"
        Me.lblTotalPrice.ReadOnly = True
        Me.lblTotalPrice.Size = New System.Drawing.Size(128, 24)
        Me.lblTotalPrice.TabIndex = 10
        Me.lblTotalPrice.Text = "0"
        '
        'lblDiscontCaption
        '
        Me.lblDiscontCaption.Location = New System.Drawing.Point(154, 6)
        Me.lblDiscontCaption.Name = "lblDiscontCaption"
        Me.lblDiscontCaption.Size = New System.Drawing.Size(105, 24)
        Me.lblDiscontCaption.TabIndex = 11
        Me.lblDiscontCaption.Text = "تخفیف:"
        Me.lblDiscontCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDiscont
        '
        Me.lblDiscont.Location = New System.Drawing.Point(24, 6)
        Me.lblDiscont.Name = "lblDiscont"
        Me.lblDiscont.ReadOnly = True
        Me.lblDiscont.Size = New System.Drawing.Size(128, 24)
        Me.lblDiscont.TabIndex = 12
        Me.lblDiscont.Text = "0"
        '
        'lblAvarezCaption
        '
        Me.lblAvarezCaption.Location = New System.Drawing.Point(874, 36)
        Me.lblAvarezCaption.Name = "lblAvarezCaption"
        Me.lblAvarezCaption.Size = New System.Drawing.Size(105, 24)
        Me.lblAvarezCaption.TabIndex = 13
        Me.lblAvarezCaption.Text = "مالیات و عوارض:"
        Me.lblAvarezCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAvarez
        '
        Me.lblAvarez.Location = New System.Drawing.Point(744, 36)
        Me.lblAvarez.Name = "lblAvarez"
        Me.lblAvarez.ReadOnly = True
        Me.lblAvarez.Size = New System.Drawing.Size(128, 24)
        Me.lblAvarez.TabIndex = 14
        Me.lblAvarez.Text = "0"
        '
        'lblHamlCaption
        '
        Me.lblHamlCaption.Location = New System.Drawing.Point(634, 36)
        Me.lblHamlCaption.Name = "lblHamlCaption"
        Me.lblHamlCaption.Size = New System.Drawing.Size(105, 24)
        Me.lblHamlCaption.TabIndex = 15
        Me.lblHamlCaption.Text = "حمل:"
        Me.lblHamlCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHaml
        '
        Me.lblHaml.Location = New System.Drawing.Point(504, 36)
        Me.lblHaml.Name = "lblHaml"
        Me.lblHaml.ReadOnly = True
        Me.lblHaml.Size = New System.Drawing.Size(128, 24)
        Me.lblHaml.TabIndex = 16
        Me.lblHaml.Text = "0"
        '
        'lblPaiedCaption
        '
        Me.lblPaiedCaption.Location = New System.Drawing.Point(394, 36)
        Me.lblPaiedCaption.Name = "lblPaiedCaption"
        Me.lblPaiedCaption.Size = New System.Drawing.Size(105, 24)
        Me.lblPaiedCaption.TabIndex = 17
        Me.lblPaiedCaption.Text = "خالص:"
        Me.lblPaiedCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaied
        '
        Me.lblPaied.Location = New System.Drawing.Point(264, 36)
        Me.lblPaied.Name = "lblPaied"
        Me.lblPaied.ReadOnly = True
        Me.lblPaied.Size = New System.Drawing.Size(128, 24)
        Me.lblPaied.TabIndex = 18
        Me.lblPaied.Text = "0"
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Location = New System.Drawing.Point(10, 66)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(70, 28)
        Me.btnEnd.TabIndex = 19
        Me.btnEnd.Text = "پایا&ن"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(84, 66)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(70, 28)
        Me.btnPrint.TabIndex = 20
        Me.btnPrint.Text = "چ&اپ"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.Location = New System.Drawing.Point(158, 66)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(70, 28)
        Me.btnExcel.TabIndex = 21
        Me.btnExcel.Text = "اکسل"
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(232, 66)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(110, 28)
        Me.btnModify.TabIndex = 22
        Me.btnModify.Text = "Enter - فاکتور"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'FactorSummaryReport
        '
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(984, 541)
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.pnlUp)
        Me.Controls.Add(Me.pnlDown)
        Me.Name = "FactorSummaryReport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "خلاصه گزارش فروش"
        Me.pnlUp.ResumeLayout(False)
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDown.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents dgcNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDatePer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPersonTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOrderTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFactorCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRequest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcValue2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNetPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDiscont As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAvarez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcHaml As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPersonAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents lblCount As FenletorLib.AccRialLabel
    Friend WithEvents lblCountCaption As System.Windows.Forms.Label
    Friend WithEvents lblRequest As FenletorLib.AccRialLabel
    Friend WithEvents lblRequestCaption As System.Windows.Forms.Label
    Friend WithEvents lblTotalPrice As FenletorLib.AccRialLabel
    Friend WithEvents lblTotalPriceCaption As System.Windows.Forms.Label
    Friend WithEvents lblDiscont As FenletorLib.AccRialLabel
    Friend WithEvents lblDiscontCaption As System.Windows.Forms.Label
    Friend WithEvents lblAvarez As FenletorLib.AccRialLabel
    Friend WithEvents lblAvarezCaption As System.Windows.Forms.Label
    Friend WithEvents lblHaml As FenletorLib.AccRialLabel
    Friend WithEvents lblHamlCaption As System.Windows.Forms.Label
    Friend WithEvents lblPaied As FenletorLib.AccRialLabel
    Friend WithEvents lblPaiedCaption As System.Windows.Forms.Label
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
End Class
