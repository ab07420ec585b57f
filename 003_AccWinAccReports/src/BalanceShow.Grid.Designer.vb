Imports System.Data.SqlClient
Imports FenletorLib
Imports AccWinData
Imports AccWin.AccTools
Imports FenletorTools

Partial Class BalanceShow
    Inherits AccWin.AccTools.BaseFormRad

    Friend WithEvents daBalanceReportInitial As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommandInitial As System.Data.SqlClient.SqlCommand
    Friend WithEvents btnSaveList As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblComputing As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents txtDescrition As System.Windows.Forms.RichTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnCloseSum As Telerik.WinControls.UI.RadButton
    Friend WithEvents miShowFull As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSaveExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAccCodeLabel As System.Windows.Forms.Label
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtSearch2 As FenletorLib.SearchBox
    Friend WithEvents btnReload As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnReload2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents lvShowSellfactor As System.Windows.Forms.ListView
    Friend WithEvents btnShowSellfactor As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblShowSellfactorFlags As System.Windows.Forms.Label
    Friend WithEvents cbShowSellfactor As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFirstDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFirstCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRemDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRemCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblShift As System.Windows.Forms.Label
    Friend WithEvents RadDropDownButton2 As Telerik.WinControls.UI.RadDropDownButton
    Friend WithEvents btnSelectAll As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnUnselectAll2 As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnSelectRev As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnSaveSelect As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnLoadSelect As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnClearSelect As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
End Class
