<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BalanceUpPanel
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
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.rbTypeControlTotal = New System.Windows.Forms.RadioButton()
        Me.rbTypeDetailControl = New System.Windows.Forms.RadioButton()
        Me.rbTypeDetailTotal = New System.Windows.Forms.RadioButton()
        Me.rbTypeDeepDetail = New System.Windows.Forms.RadioButton()
        Me.rbTypeDeepControl = New System.Windows.Forms.RadioButton()
        Me.rbTypeDeepTotal = New System.Windows.Forms.RadioButton()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.acAccount = New AccWin.AccTools.AccAccountFull()
        Me.gbRange = New System.Windows.Forms.GroupBox()
        Me.rbByDate = New System.Windows.Forms.RadioButton()
        Me.txtDateFrom = New AccWin.AccTools.AccDateFull()
        Me.txtDateTo = New AccWin.AccTools.AccDateFull()
        Me.rbByDocNo = New System.Windows.Forms.RadioButton()
        Me.txtDocFrom = New FenletorLib.azNumericUpDown()
        Me.txtDocTo = New FenletorLib.azNumericUpDown()
        Me.rbByAll = New System.Windows.Forms.RadioButton()
        Me.gbDocs = New System.Windows.Forms.GroupBox()
        Me.cbInitial = New System.Windows.Forms.CheckBox()
        Me.cbTerminator = New System.Windows.Forms.CheckBox()
        Me.cbPermanent = New System.Windows.Forms.CheckBox()
        Me.cbNote = New System.Windows.Forms.CheckBox()
        Me.cbShowSum = New System.Windows.Forms.CheckBox()
        Me.cb6Col = New System.Windows.Forms.CheckBox()
        Me.gbCostCenter = New System.Windows.Forms.GroupBox()
        Me.gbProject = New System.Windows.Forms.GroupBox()
        Me.rbCostCenterRange = New System.Windows.Forms.RadioButton()
        Me.acCostCenterFrom = New AccWin.AccTools.AccAccountFull()
        Me.acCostCenterTo = New AccWin.AccTools.AccAccountFull()
        Me.rbCostCenterDar = New System.Windows.Forms.RadioButton()
        Me.rbCostCenterNaDar = New System.Windows.Forms.RadioButton()
        Me.rbProjectRange = New System.Windows.Forms.RadioButton()
        Me.acProjectFrom = New AccWin.AccTools.AccAccountFull()
        Me.acProjectTo = New AccWin.AccTools.AccAccountFull()
        Me.rbProjectDar = New System.Windows.Forms.RadioButton()
        Me.rbProjectNaDar = New System.Windows.Forms.RadioButton()
        Me.pnlKeys = New System.Windows.Forms.Panel()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbType.SuspendLayout()
        Me.gbRange.SuspendLayout()
        Me.gbDocs.SuspendLayout()
        Me.gbCostCenter.SuspendLayout()
        Me.gbProject.SuspendLayout()
        Me.pnlKeys.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.rbTypeControlTotal)
        Me.gbType.Controls.Add(Me.rbTypeDetailControl)
        Me.gbType.Controls.Add(Me.rbTypeDetailTotal)
        Me.gbType.Controls.Add(Me.rbTypeDeepDetail)
        Me.gbType.Controls.Add(Me.rbTypeDeepControl)
        Me.gbType.Controls.Add(Me.rbTypeDeepTotal)
        Me.gbType.Location = New System.Drawing.Point(12, 8)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(576, 110)
        Me.gbType.Text = "نوع تراز"
        Me.gbType.TabIndex = 0
        '
        'rbTypeControlTotal
        '
        Me.rbTypeControlTotal.Checked = True
        Me.rbTypeControlTotal.Location = New System.Drawing.Point(386, 22)
        Me.rbTypeControlTotal.Name = "rbTypeControlTotal"
        Me.rbTypeControlTotal.Size = New System.Drawing.Size(170, 24)
        Me.rbTypeControlTotal.AutoSize = False
        Me.rbTypeControlTotal.Text = "کل از معین"
        Me.rbTypeControlTotal.UseVisualStyleBackColor = True
        Me.rbTypeControlTotal.TabIndex = 1
        '
        'rbTypeDetailControl
        '
        Me.rbTypeDetailControl.Location = New System.Drawing.Point(386, 50)
        Me.rbTypeDetailControl.Name = "rbTypeDetailControl"
        Me.rbTypeDetailControl.Size = New System.Drawing.Size(170, 24)
        Me.rbTypeDetailControl.AutoSize = False
        Me.rbTypeDetailControl.Text = "معین از تفصیلی"
        Me.rbTypeDetailControl.UseVisualStyleBackColor = True
        Me.rbTypeDetailControl.TabIndex = 2
        '
        'rbTypeDetailTotal
        '
        Me.rbTypeDetailTotal.Location = New System.Drawing.Point(386, 78)
        Me.rbTypeDetailTotal.Name = "rbTypeDetailTotal"
        Me.rbTypeDetailTotal.Size = New System.Drawing.Size(170, 24)
        Me.rbTypeDetailTotal.AutoSize = False
        Me.rbTypeDetailTotal.Text = "کل از تفصیلی"
        Me.rbTypeDetailTotal.UseVisualStyleBackColor = True
        Me.rbTypeDetailTotal.TabIndex = 3
        '
        'rbTypeDeepDetail
        '
        Me.rbTypeDeepDetail.Location = New System.Drawing.Point(186, 22)
        Me.rbTypeDeepDetail.Name = "rbTypeDeepDetail"
        Me.rbTypeDeepDetail.Size = New System.Drawing.Size(170, 24)
        Me.rbTypeDeepDetail.AutoSize = False
        Me.rbTypeDeepDetail.Text = "تفصیلی از جزء"
        Me.rbTypeDeepDetail.UseVisualStyleBackColor = True
        Me.rbTypeDeepDetail.TabIndex = 4
        '
        'rbTypeDeepControl
        '
        Me.rbTypeDeepControl.Location = New System.Drawing.Point(186, 50)
        Me.rbTypeDeepControl.Name = "rbTypeDeepControl"
        Me.rbTypeDeepControl.Size = New System.Drawing.Size(170, 24)
        Me.rbTypeDeepControl.AutoSize = False
        Me.rbTypeDeepControl.Text = "معین از جزء"
        Me.rbTypeDeepControl.UseVisualStyleBackColor = True
        Me.rbTypeDeepControl.TabIndex = 5
        '
        'rbTypeDeepTotal
        '
        Me.rbTypeDeepTotal.Location = New System.Drawing.Point(186, 78)
        Me.rbTypeDeepTotal.Name = "rbTypeDeepTotal"
        Me.rbTypeDeepTotal.Size = New System.Drawing.Size(170, 24)
        Me.rbTypeDeepTotal.AutoSize = False
        Me.rbTypeDeepTotal.Text = "کل از جزء"
        Me.rbTypeDeepTotal.UseVisualStyleBackColor = True
        Me.rbTypeDeepTotal.TabIndex = 6
        '
        'lblAccount
        '
        Me.lblAccount.Location = New System.Drawing.Point(498, 128)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(90, 24)
        Me.lblAccount.Text = "حساب:"
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAccount.TabIndex = 7
        '
        'acAccount
        '
        Me.acAccount.AccType = -1
        Me.acAccount.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acAccount.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
        Me.acAccount.Location = New System.Drawing.Point(12, 126)
        Me.acAccount.Name = "acAccount"
        Me.acAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acAccount.SelectionLevel = 0
        Me.acAccount.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
        Me.acAccount.ShowList = True
        Me.acAccount.ShowRemainder = False
        Me.acAccount.Size = New System.Drawing.Size(476, 29)
        Me.acAccount.TabIndex = 8
        '
        'gbRange
        '
        Me.gbRange.Controls.Add(Me.rbByDate)
        Me.gbRange.Controls.Add(Me.txtDateFrom)
        Me.gbRange.Controls.Add(Me.txtDateTo)
        Me.gbRange.Controls.Add(Me.rbByDocNo)
        Me.gbRange.Controls.Add(Me.txtDocFrom)
        Me.gbRange.Controls.Add(Me.txtDocTo)
        Me.gbRange.Controls.Add(Me.rbByAll)
        Me.gbRange.Location = New System.Drawing.Point(12, 164)
        Me.gbRange.Name = "gbRange"
        Me.gbRange.Size = New System.Drawing.Size(576, 110)
        Me.gbRange.Text = "محدوده"
        Me.gbRange.TabIndex = 9
        '
        'rbByDate
        '
        Me.rbByDate.Checked = True
        Me.rbByDate.Location = New System.Drawing.Point(426, 22)
        Me.rbByDate.Name = "rbByDate"
        Me.rbByDate.Size = New System.Drawing.Size(140, 24)
        Me.rbByDate.AutoSize = False
        Me.rbByDate.Text = "بر اساس تاریخ: "
        Me.rbByDate.UseVisualStyleBackColor = True
        Me.rbByDate.TabIndex = 10
        '
        'txtDateFrom
        '
        Me.txtDateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateFrom.IsShamsi = True
        Me.txtDateFrom.Location = New System.Drawing.Point(276, 20)
        Me.txtDateFrom.Mask = "00/00/00"
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.Size = New System.Drawing.Size(130, 29)
        Me.txtDateFrom.TabIndex = 11
        '
        'txtDateTo
        '
        Me.txtDateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateTo.IsShamsi = True
        Me.txtDateTo.Location = New System.Drawing.Point(136, 20)
        Me.txtDateTo.Mask = "00/00/00"
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(130, 29)
        Me.txtDateTo.TabIndex = 12
        '
        'rbByDocNo
        '
        Me.rbByDocNo.Location = New System.Drawing.Point(426, 52)
        Me.rbByDocNo.Name = "rbByDocNo"
        Me.rbByDocNo.Size = New System.Drawing.Size(140, 24)
        Me.rbByDocNo.AutoSize = False
        Me.rbByDocNo.Text = "بر اساس سند"
        Me.rbByDocNo.UseVisualStyleBackColor = True
        Me.rbByDocNo.TabIndex = 13
        '
        'txtDocFrom
        '
        Me.txtDocFrom.Location = New System.Drawing.Point(276, 50)
        Me.txtDocFrom.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtDocFrom.Name = "txtDocFrom"
        Me.txtDocFrom.Size = New System.Drawing.Size(130, 29)
        Me.txtDocFrom.TabIndex = 14
        '
        'txtDocTo
        '
        Me.txtDocTo.Location = New System.Drawing.Point(136, 50)
        Me.txtDocTo.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(130, 29)
        Me.txtDocTo.TabIndex = 15
        '
        'rbByAll
        '
        Me.rbByAll.Location = New System.Drawing.Point(426, 80)
        Me.rbByAll.Name = "rbByAll"
        Me.rbByAll.Size = New System.Drawing.Size(140, 24)
        Me.rbByAll.AutoSize = False
        Me.rbByAll.Text = "ه&مه"
        Me.rbByAll.UseVisualStyleBackColor = True
        Me.rbByAll.TabIndex = 16
        '
        'gbDocs
        '
        Me.gbDocs.Controls.Add(Me.cbInitial)
        Me.gbDocs.Controls.Add(Me.cbTerminator)
        Me.gbDocs.Controls.Add(Me.cbPermanent)
        Me.gbDocs.Controls.Add(Me.cbNote)
        Me.gbDocs.Controls.Add(Me.cbShowSum)
        Me.gbDocs.Controls.Add(Me.cb6Col)
        Me.gbDocs.Location = New System.Drawing.Point(12, 280)
        Me.gbDocs.Name = "gbDocs"
        Me.gbDocs.Size = New System.Drawing.Size(576, 84)
        Me.gbDocs.Text = "اسناد و نمایش"
        Me.gbDocs.TabIndex = 17
        '
        'cbInitial
        '
        Me.cbInitial.Checked = True
        Me.cbInitial.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbInitial.Location = New System.Drawing.Point(446, 20)
        Me.cbInitial.Name = "cbInitial"
        Me.cbInitial.Size = New System.Drawing.Size(120, 24)
        Me.cbInitial.Text = "افتتاحیه"
        Me.cbInitial.UseVisualStyleBackColor = True
        Me.cbInitial.TabIndex = 18
        '
        'cbTerminator
        '
        Me.cbTerminator.Checked = True
        Me.cbTerminator.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbTerminator.Location = New System.Drawing.Point(316, 20)
        Me.cbTerminator.Name = "cbTerminator"
        Me.cbTerminator.Size = New System.Drawing.Size(120, 24)
        Me.cbTerminator.Text = "اختتامیه"
        Me.cbTerminator.UseVisualStyleBackColor = True
        Me.cbTerminator.TabIndex = 19
        '
        'cbPermanent
        '
        Me.cbPermanent.Location = New System.Drawing.Point(186, 20)
        Me.cbPermanent.Name = "cbPermanent"
        Me.cbPermanent.Size = New System.Drawing.Size(120, 24)
        Me.cbPermanent.Text = "قطعی شده"
        Me.cbPermanent.UseVisualStyleBackColor = True
        Me.cbPermanent.TabIndex = 20
        '
        'cbNote
        '
        Me.cbNote.Location = New System.Drawing.Point(56, 20)
        Me.cbNote.Name = "cbNote"
        Me.cbNote.Size = New System.Drawing.Size(120, 24)
        Me.cbNote.Text = "یادداشت"
        Me.cbNote.UseVisualStyleBackColor = True
        Me.cbNote.TabIndex = 21
        '
        'cbShowSum
        '
        Me.cbShowSum.Checked = True
        Me.cbShowSum.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowSum.Location = New System.Drawing.Point(446, 50)
        Me.cbShowSum.Name = "cbShowSum"
        Me.cbShowSum.Size = New System.Drawing.Size(120, 24)
        Me.cbShowSum.Text = "نقل به صفحه بعد"
        Me.cbShowSum.UseVisualStyleBackColor = True
        Me.cbShowSum.TabIndex = 22
        '
        'cb6Col
        '
        Me.cb6Col.Location = New System.Drawing.Point(316, 50)
        Me.cb6Col.Name = "cb6Col"
        Me.cb6Col.Size = New System.Drawing.Size(120, 24)
        Me.cb6Col.Text = "شش ستونی"
        Me.cb6Col.UseVisualStyleBackColor = True
        Me.cb6Col.TabIndex = 23
        '
        'gbCostCenter
        '
        Me.gbCostCenter.Controls.Add(Me.rbCostCenterRange)
        Me.gbCostCenter.Controls.Add(Me.acCostCenterFrom)
        Me.gbCostCenter.Controls.Add(Me.acCostCenterTo)
        Me.gbCostCenter.Controls.Add(Me.rbCostCenterDar)
        Me.gbCostCenter.Controls.Add(Me.rbCostCenterNaDar)
        Me.gbCostCenter.Location = New System.Drawing.Point(12, 370)
        Me.gbCostCenter.Name = "gbCostCenter"
        Me.gbCostCenter.Size = New System.Drawing.Size(285, 150)
        Me.gbCostCenter.Text = "مرکز هزینه"
        Me.gbCostCenter.TabIndex = 24
        '
        'gbProject
        '
        Me.gbProject.Controls.Add(Me.rbProjectRange)
        Me.gbProject.Controls.Add(Me.acProjectFrom)
        Me.gbProject.Controls.Add(Me.acProjectTo)
        Me.gbProject.Controls.Add(Me.rbProjectDar)
        Me.gbProject.Controls.Add(Me.rbProjectNaDar)
        Me.gbProject.Location = New System.Drawing.Point(303, 370)
        Me.gbProject.Name = "gbProject"
        Me.gbProject.Size = New System.Drawing.Size(285, 150)
        Me.gbProject.Text = "پروژه"
        Me.gbProject.TabIndex = 25
        '
        'rbCostCenterRange
        '
        Me.rbCostCenterRange.Checked = True
        Me.rbCostCenterRange.Location = New System.Drawing.Point(8, 18)
        Me.rbCostCenterRange.Name = "rbCostCenterRange"
        Me.rbCostCenterRange.Size = New System.Drawing.Size(269, 24)
        Me.rbCostCenterRange.AutoSize = False
        Me.rbCostCenterRange.Text = "محدوده مرکز هزینه"
        Me.rbCostCenterRange.UseVisualStyleBackColor = True
        Me.rbCostCenterRange.TabIndex = 26
        '
        'acCostCenterFrom
        '
        Me.acCostCenterFrom.AccType = 21
        Me.acCostCenterFrom.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acCostCenterFrom.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
        Me.acCostCenterFrom.Location = New System.Drawing.Point(8, 44)
        Me.acCostCenterFrom.Name = "acCostCenterFrom"
        Me.acCostCenterFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acCostCenterFrom.SelectionLevel = 13
        Me.acCostCenterFrom.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
        Me.acCostCenterFrom.ShowList = True
        Me.acCostCenterFrom.ShowRemainder = False
        Me.acCostCenterFrom.Size = New System.Drawing.Size(269, 29)
        Me.acCostCenterFrom.TabIndex = 27
        '
        'acCostCenterTo
        '
        Me.acCostCenterTo.AccType = 21
        Me.acCostCenterTo.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acCostCenterTo.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
        Me.acCostCenterTo.Location = New System.Drawing.Point(8, 76)
        Me.acCostCenterTo.Name = "acCostCenterTo"
        Me.acCostCenterTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acCostCenterTo.SelectionLevel = 13
        Me.acCostCenterTo.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
        Me.acCostCenterTo.ShowList = True
        Me.acCostCenterTo.ShowRemainder = False
        Me.acCostCenterTo.Size = New System.Drawing.Size(269, 29)
        Me.acCostCenterTo.TabIndex = 28
        '
        'rbCostCenterDar
        '
        Me.rbCostCenterDar.Location = New System.Drawing.Point(142, 110)
        Me.rbCostCenterDar.Name = "rbCostCenterDar"
        Me.rbCostCenterDar.Size = New System.Drawing.Size(134, 24)
        Me.rbCostCenterDar.AutoSize = False
        Me.rbCostCenterDar.Text = "دارای مرکز هزینه"
        Me.rbCostCenterDar.UseVisualStyleBackColor = True
        Me.rbCostCenterDar.TabIndex = 29
        '
        'rbCostCenterNaDar
        '
        Me.rbCostCenterNaDar.Location = New System.Drawing.Point(8, 110)
        Me.rbCostCenterNaDar.Name = "rbCostCenterNaDar"
        Me.rbCostCenterNaDar.Size = New System.Drawing.Size(134, 24)
        Me.rbCostCenterNaDar.AutoSize = False
        Me.rbCostCenterNaDar.Text = "بدون مرکز هزینه"
        Me.rbCostCenterNaDar.UseVisualStyleBackColor = True
        Me.rbCostCenterNaDar.TabIndex = 30
        '
        'rbProjectRange
        '
        Me.rbProjectRange.Checked = True
        Me.rbProjectRange.Location = New System.Drawing.Point(8, 18)
        Me.rbProjectRange.Name = "rbProjectRange"
        Me.rbProjectRange.Size = New System.Drawing.Size(269, 24)
        Me.rbProjectRange.AutoSize = False
        Me.rbProjectRange.Text = "محدوده پروژه"
        Me.rbProjectRange.UseVisualStyleBackColor = True
        Me.rbProjectRange.TabIndex = 31
        '
        'acProjectFrom
        '
        Me.acProjectFrom.AccType = 22
        Me.acProjectFrom.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acProjectFrom.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
        Me.acProjectFrom.Location = New System.Drawing.Point(8, 44)
        Me.acProjectFrom.Name = "acProjectFrom"
        Me.acProjectFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acProjectFrom.SelectionLevel = 13
        Me.acProjectFrom.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
        Me.acProjectFrom.ShowList = True
        Me.acProjectFrom.ShowRemainder = False
        Me.acProjectFrom.Size = New System.Drawing.Size(269, 29)
        Me.acProjectFrom.TabIndex = 32
        '
        'acProjectTo
        '
        Me.acProjectTo.AccType = 22
        Me.acProjectTo.CodeType = AccWin.AccTools.AccTypes.CodeTypes.AccCode
        Me.acProjectTo.CommType = AccWin.AccTools.AccTypes.CommitteeType1.Both
        Me.acProjectTo.Location = New System.Drawing.Point(8, 76)
        Me.acProjectTo.Name = "acProjectTo"
        Me.acProjectTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.acProjectTo.SelectionLevel = 13
        Me.acProjectTo.SellectType = AccWin.AccTools.AccTypes.AccSellectType.Both
        Me.acProjectTo.ShowList = True
        Me.acProjectTo.ShowRemainder = False
        Me.acProjectTo.Size = New System.Drawing.Size(269, 29)
        Me.acProjectTo.TabIndex = 33
        '
        'rbProjectDar
        '
        Me.rbProjectDar.Location = New System.Drawing.Point(142, 110)
        Me.rbProjectDar.Name = "rbProjectDar"
        Me.rbProjectDar.Size = New System.Drawing.Size(134, 24)
        Me.rbProjectDar.AutoSize = False
        Me.rbProjectDar.Text = "دارای پروژه"
        Me.rbProjectDar.UseVisualStyleBackColor = True
        Me.rbProjectDar.TabIndex = 34
        '
        'rbProjectNaDar
        '
        Me.rbProjectNaDar.Location = New System.Drawing.Point(8, 110)
        Me.rbProjectNaDar.Name = "rbProjectNaDar"
        Me.rbProjectNaDar.Size = New System.Drawing.Size(134, 24)
        Me.rbProjectNaDar.AutoSize = False
        Me.rbProjectNaDar.Text = "بدون پروژه"
        Me.rbProjectNaDar.UseVisualStyleBackColor = True
        Me.rbProjectNaDar.TabIndex = 35
        '
        'pnlKeys
        '
        Me.pnlKeys.Controls.Add(Me.btnShow)
        Me.pnlKeys.Controls.Add(Me.btnCancel)
        Me.pnlKeys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlKeys.Location = New System.Drawing.Point(0, 528)
        Me.pnlKeys.Name = "pnlKeys"
        Me.pnlKeys.Size = New System.Drawing.Size(600, 44)
        Me.pnlKeys.TabIndex = 36
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(460, 8)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(120, 28)
        Me.btnShow.Text = "F10 - ن&مایش"
        Me.btnShow.UseVisualStyleBackColor = True
        Me.btnShow.TabIndex = 37
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(20, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 28)
        Me.btnCancel.Text = "ا&نصراف"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.TabIndex = 38
        '
        'BalanceUpPanel
        '
        Me.AcceptButton = Me.btnShow
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(600, 572)
        Me.Controls.Add(Me.gbType)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.acAccount)
        Me.Controls.Add(Me.gbRange)
        Me.Controls.Add(Me.gbDocs)
        Me.Controls.Add(Me.gbCostCenter)
        Me.Controls.Add(Me.gbProject)
        Me.Controls.Add(Me.pnlKeys)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.KeyPreview = True
        Me.Name = "BalanceUpPanel"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تراز از سطح پایین‌تر"
        Me.gbType.ResumeLayout(False)
        Me.gbRange.ResumeLayout(False)
        Me.gbDocs.ResumeLayout(False)
        Me.gbCostCenter.ResumeLayout(False)
        Me.gbProject.ResumeLayout(False)
        Me.pnlKeys.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    Friend WithEvents rbTypeControlTotal As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeDetailControl As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeDetailTotal As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeDeepDetail As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeDeepControl As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeDeepTotal As System.Windows.Forms.RadioButton
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents acAccount As AccWin.AccTools.AccAccountFull
    Friend WithEvents gbRange As System.Windows.Forms.GroupBox
    Friend WithEvents rbByDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents rbByDocNo As System.Windows.Forms.RadioButton
    Friend WithEvents txtDocFrom As FenletorLib.azNumericUpDown
    Friend WithEvents txtDocTo As FenletorLib.azNumericUpDown
    Friend WithEvents rbByAll As System.Windows.Forms.RadioButton
    Friend WithEvents gbDocs As System.Windows.Forms.GroupBox
    Friend WithEvents cbInitial As System.Windows.Forms.CheckBox
    Friend WithEvents cbTerminator As System.Windows.Forms.CheckBox
    Friend WithEvents cbPermanent As System.Windows.Forms.CheckBox
    Friend WithEvents cbNote As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowSum As System.Windows.Forms.CheckBox
    Friend WithEvents cb6Col As System.Windows.Forms.CheckBox
    Friend WithEvents gbCostCenter As System.Windows.Forms.GroupBox
    Friend WithEvents gbProject As System.Windows.Forms.GroupBox
    Friend WithEvents rbCostCenterRange As System.Windows.Forms.RadioButton
    Friend WithEvents acCostCenterFrom As AccWin.AccTools.AccAccountFull
    Friend WithEvents acCostCenterTo As AccWin.AccTools.AccAccountFull
    Friend WithEvents rbCostCenterDar As System.Windows.Forms.RadioButton
    Friend WithEvents rbCostCenterNaDar As System.Windows.Forms.RadioButton
    Friend WithEvents rbProjectRange As System.Windows.Forms.RadioButton
    Friend WithEvents acProjectFrom As AccWin.AccTools.AccAccountFull
    Friend WithEvents acProjectTo As AccWin.AccTools.AccAccountFull
    Friend WithEvents rbProjectDar As System.Windows.Forms.RadioButton
    Friend WithEvents rbProjectNaDar As System.Windows.Forms.RadioButton
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
