Partial Class POSForm
    Inherits AccWin.AccTools.BaseForm

    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents miPrint As ToolStripMenuItem
    Friend WithEvents miDeletePOS As ToolStripMenuItem
    Friend WithEvents miNewCustomer As ToolStripMenuItem
    Friend WithEvents miReturn As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents miEnd As ToolStripMenuItem
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lblReturn As FenletorLib.AccRialLabel
    Friend WithEvents Label30 As Label
    Friend WithEvents txtPayed As FenletorLib.AccNumber
    Friend WithEvents Label32 As Label
    Friend WithEvents txtNetPrice As FenletorLib.AccNumber
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cbUnit As ComboBox
    Friend WithEvents miActivatePayed As ToolStripMenuItem
    Friend WithEvents Label18 As Label
    Friend WithEvents lblDateTime As Label
    Friend WithEvents miShowPrev As ToolStripMenuItem
    Friend WithEvents IDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MainIDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents OrderTotalIDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents OrderControlIDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents OrderDetailID1DataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents OrderDetailID2DataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents StatusDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ForeColorDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BackColorDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SelectedDataGridViewCheckBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents OrderCodeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents OrderTitleDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents NetPriceDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents RequestDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TotalPriceDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents UnitNameDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents cbShowReturned As CheckBox
    Friend WithEvents lblPayable As FenletorLib.AccRialLabel
End Class
