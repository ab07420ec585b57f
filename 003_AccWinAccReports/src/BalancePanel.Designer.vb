Imports AccWin.AccTools
Imports Telerik.WinControls.UI

Partial Class BalancePanel
    Inherits AccTools.BaseFormRad

    Friend WithEvents btnShow As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlByDocNo As System.Windows.Forms.Panel
    Friend WithEvents pnlByDate As System.Windows.Forms.Panel
    Friend WithEvents miShow As System.Windows.Forms.MenuItem
    Friend WithEvents miPrint As System.Windows.Forms.MenuItem
    Private WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents daBalanceReport As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daBalanceReportInitial As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommandInitial As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents cbShowAll As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents cbInitial As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents cbTerminator As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents cbPermanent As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents GroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents acAccount As AccTools.AccAccountFull
    Friend WithEvents cbShowSum As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents btnPrintContinues As Telerik.WinControls.UI.RadButton
    Friend WithEvents cbNote As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnlList As System.Windows.Forms.Panel
    Friend WithEvents Label9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cbCurYear As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents cb6Col As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents rbByAll As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents tcMain As TabControl
    Friend WithEvents tpMain As TabPage
    Friend WithEvents tpUnit As TabPage
    Friend WithEvents Panel1 As Panel
    Friend WithEvents tpCostCenter As TabPage
    Friend WithEvents pnlCostCenterTo As Panel
    Friend WithEvents lblCostCenterTo As RadLabel
    Friend WithEvents pnlCostCenterFrom As Panel
    Friend WithEvents lblCostCenterFrom As RadLabel
    Friend WithEvents pnlProjectTo As Panel
    Friend WithEvents lblProjectTo As RadLabel
    Friend WithEvents pnlProjectFrom As Panel
    Friend WithEvents lblProjectFrom As RadLabel
    Public WithEvents acCostCenterFrom As AccTools.AccAccountFull
    Public WithEvents acProjectFrom As AccTools.AccAccountFull
    Public WithEvents acProjectTo As AccTools.AccAccountFull
    Public WithEvents acCostCenterTo As AccTools.AccAccountFull
    Friend WithEvents pnlCostCenterOption As Panel
    Friend WithEvents rbCostCenterNaDar As RadRadioButton
    Friend WithEvents rbCostCenterDar As RadRadioButton
    Friend WithEvents rbProjectNaDar As RadRadioButton
    Friend WithEvents rbProjectDar As RadRadioButton
    Friend WithEvents pnlProjectOption As Panel
    Friend WithEvents rbCostCenterRange As RadRadioButton
    Friend WithEvents rbProjectRange As RadRadioButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents Label8 As Telerik.WinControls.UI.RadLabel
End Class
