Imports FenletorLib
Imports AccWin.AccTools

Partial Class DocsShow
    Inherits AccTools.BaseFormKryp

    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents lblCreditRem As FenletorLib.AccRialLabel
    Friend WithEvents lblCreditSum As FenletorLib.AccRialLabel
    Friend WithEvents btnShowDoc As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents lblTotalItem As System.Windows.Forms.TextBox
    Friend WithEvents lblCreditItem As FenletorLib.AccRialLabel
    Friend WithEvents daDocumentGoods As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents grdMainNoAutoSize As AccTools.azDataGridViw
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents pnlSelectionSum As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSelDebitRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelDebitSum As FenletorLib.AccRialLabel
    Friend WithEvents lblSelCreditRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelCreditSum As FenletorLib.AccRialLabel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents pnlBalanced As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnShowSelected As System.Windows.Forms.Button
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtSearch As FenletorLib.SearchBox
    Friend WithEvents btnUnselectAll As System.Windows.Forms.Button
    Friend WithEvents miShowDoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblComputing As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnCloseSum As System.Windows.Forms.Button
    Friend WithEvents miShowFull As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miCreateExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReload As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlByDocNoFrom As System.Windows.Forms.Panel
    Public WithEvents txtDocTo As FenletorLib.azNumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtDocFrom As FenletorLib.azNumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
