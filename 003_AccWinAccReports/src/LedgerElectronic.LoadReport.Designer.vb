Partial Class LedgerElectronic
    Inherits AccWin.AccTools.BaseFormRad

    Friend WithEvents LayoutControlItem5 As Telerik.WinControls.UI.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As Telerik.WinControls.UI.LayoutControlItem
    Friend WithEvents dgcNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTotalCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTotalTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcControlCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcControlTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDetailCode1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDetail1Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDebitMil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCreditMil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand

End Class
