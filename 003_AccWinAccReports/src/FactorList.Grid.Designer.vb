Partial Class FactorList
    Inherits AccWin.AccTools.BaseFormRad

    Friend WithEvents cbTaxSendFailed As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents dgcSelected As DataGridViewCheckBoxColumn
    Friend WithEvents dgcID As DataGridViewTextBoxColumn
    Friend WithEvents dgcDate As DataGridViewTextBoxColumn
    Friend WithEvents dgcPerson As DataGridViewTextBoxColumn
    Friend WithEvents dgcPayType As DataGridViewCheckBoxColumn
    Friend WithEvents dgcWareOuted As DataGridViewCheckBoxColumn
    Friend WithEvents dgcFromWarehouse As DataGridViewCheckBoxColumn
    Friend WithEvents DocGenerated As DataGridViewCheckBoxColumn
    Friend WithEvents Paid As DataGridViewCheckBoxColumn
    Friend WithEvents IsPermanent As DataGridViewCheckBoxColumn
    Friend WithEvents dgcTotalPrice As DataGridViewTextBoxColumn
    Friend WithEvents dgcHaml As DataGridViewTextBoxColumn
    Friend WithEvents dgcAvarez As DataGridViewTextBoxColumn
    Friend WithEvents dgcDiscont As DataGridViewTextBoxColumn
    Friend WithEvents dgcPaiedPrice As DataGridViewTextBoxColumn
    Friend WithEvents dgcSellTypeName As DataGridViewTextBoxColumn
    Friend WithEvents dgcTaxid As DataGridViewTextBoxColumn
    Friend WithEvents dgcVizitorName As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescription As DataGridViewTextBoxColumn
    Friend WithEvents dgcUserNumber As DataGridViewTextBoxColumn
    Friend WithEvents miRefresh As ToolStripMenuItem
    Friend WithEvents btnExportExcel As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents RadSeparator1 As Telerik.WinControls.UI.RadSeparator
    Friend WithEvents RadSeparator2 As Telerik.WinControls.UI.RadSeparator
    Friend WithEvents cbSumAll As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents cbShowAll As Telerik.WinControls.UI.RadCheckBox
End Class
