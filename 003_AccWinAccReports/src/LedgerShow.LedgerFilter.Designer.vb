Imports Telerik.WinControls

Partial Class LedgerShow
        Inherits AccWin.AccTools.BaseFormRad


    Friend WithEvents dgcDescription As DataGridViewTextBoxColumn
    Friend WithEvents dgcDebitPrev As DataGridViewTextBoxColumn
    Friend WithEvents dgcCreditPrev As DataGridViewTextBoxColumn
    Friend WithEvents dgcDebit As DataGridViewTextBoxColumn
    Friend WithEvents dgcCredit As DataGridViewTextBoxColumn
    Friend WithEvents dgcRemain As DataGridViewTextBoxColumn
    Friend WithEvents dgcCode As DataGridViewTextBoxColumn
    Friend WithEvents dgcAccTitle As DataGridViewTextBoxColumn
    Friend WithEvents dgcTotalCode As DataGridViewTextBoxColumn
    Friend WithEvents dgcControlCode As DataGridViewTextBoxColumn
    Friend WithEvents dgcDetailCode1 As DataGridViewTextBoxColumn
    Friend WithEvents dgcDetailCode2 As DataGridViewTextBoxColumn
    Friend WithEvents dgcTotalTitle As DataGridViewTextBoxColumn
    Friend WithEvents dgcControlTitle As DataGridViewTextBoxColumn
    Friend WithEvents dgcDetail1Title As DataGridViewTextBoxColumn
    Friend WithEvents dgcDetail2Title As DataGridViewTextBoxColumn
    Friend WithEvents dgcDebitMil As DataGridViewTextBoxColumn
    Friend WithEvents dgcCreditMil As DataGridViewTextBoxColumn
    Friend WithEvents btnSelectionColor As Telerik.WinControls.UI.RadButton
    Friend WithEvents ColorSelect As RadColorDialog
    Friend WithEvents RadDropDownButton2 As Telerik.WinControls.UI.RadDropDownButton
    Friend WithEvents btnSelectAll As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnUnselectAll2 As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnSelectRev As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnSaveSelect As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnLoadSelect As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnClearSelect As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents btnSelectDebit As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnSelectCredit As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents RadMenuSeparatorItem2 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand

End Class
