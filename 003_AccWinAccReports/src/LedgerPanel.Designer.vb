Partial Class LedgerPanel
    Inherits AccTools.BaseForm

    Friend WithEvents lblCostCenterFrom As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pnlByEnddate As Panel
    Friend WithEvents Label19 As Label
    Public WithEvents rbByEndDate As RadioButton
    Public WithEvents rbByDocNo As RadioButton
    Public WithEvents rbByDate As RadioButton
    Public WithEvents rbByAll As RadioButton
    Friend WithEvents pnlKeys As Panel
    Friend WithEvents btnPrint As Button
    Public WithEvents btnShow As Button
    Friend WithEvents btnCancel As Button
    Public WithEvents acCostCenterFrom As AccTools.AccAccountFull
    Public WithEvents acCostCenterTo As AccTools.AccAccountFull
    Public WithEvents acProjectFrom As AccTools.AccAccountFull
    Public WithEvents acProjectTo As AccTools.AccAccountFull
    Friend WithEvents pnlProjectOption As Panel
    Public WithEvents rbProjectNaDar As RadioButton
    Public WithEvents rbProjectDar As RadioButton
    Public WithEvents rbProjectRange As RadioButton
    Friend WithEvents pnlCostCenterOption As Panel
    Public WithEvents rbCostCenterNaDar As RadioButton
    Public WithEvents rbCostCenterDar As RadioButton
    Public WithEvents rbCostCenterRange As RadioButton
    Friend WithEvents cbStandardBooks As CheckBox
    Friend WithEvents pnlBriefByDate As Panel
    Friend WithEvents Label2 As Label
    Public WithEvents txtBriefByDateDays As FenletorLib.azNumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents pnlBy As Panel
    Friend WithEvents pnlByAll As Panel
    Friend WithEvents pnlTop As Panel
    Friend WithEvents cbFullAccount As CheckBox
    Friend WithEvents daDocumentGoods As System.Data.SqlClient.SqlDataAdapter

End Class
