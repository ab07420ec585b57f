Partial Class DocsShow
    Inherits AccTools.BaseFormKryp

    Friend WithEvents pnlByDateFrom As System.Windows.Forms.Panel
    Public WithEvents txtDateTo As AccTools.AccDateFull
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtDateFrom As AccTools.AccDateFull
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents acControl As AccTools.AccAccountFull
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents acTotal As AccTools.AccAccountFull
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Public WithEvents acDetail2 As AccTools.AccAccountFull
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents acDetail1 As AccTools.AccAccountFull
    Friend WithEvents CodeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents miReload As ToolStripMenuItem
    Friend WithEvents dgcSelected As DataGridViewCheckBoxColumn
    Friend WithEvents dgcDocDatePer As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumber As DataGridViewTextBoxColumn
    Friend WithEvents dgcUserNumber As DataGridViewTextBoxColumn
    Friend WithEvents dgcID As DataGridViewTextBoxColumn
    Friend WithEvents dgcDocType As DataGridViewTextBoxColumn
    Friend WithEvents dgcCode1 As DataGridViewTextBoxColumn
    Friend WithEvents dgcCode2 As DataGridViewTextBoxColumn
    Friend WithEvents dgcgCode As DataGridViewTextBoxColumn
    Friend WithEvents dgcgTitle As DataGridViewTextBoxColumn
    Friend WithEvents dgctCode As DataGridViewTextBoxColumn
    Friend WithEvents dgctTitle As DataGridViewTextBoxColumn
    Friend WithEvents dgccCode As DataGridViewTextBoxColumn
    Friend WithEvents dgccTitle As DataGridViewTextBoxColumn
    Friend WithEvents dgcd1Code As DataGridViewTextBoxColumn
    Friend WithEvents dgcd1Title As DataGridViewTextBoxColumn
    Friend WithEvents dgcd2Code As DataGridViewTextBoxColumn
    Friend WithEvents dgcd2Title As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescription As DataGridViewTextBoxColumn
    Friend WithEvents dgcDebit As DataGridViewTextBoxColumn
    Friend WithEvents dgcCredit As DataGridViewTextBoxColumn
    Friend WithEvents dgcRem As DataGridViewTextBoxColumn
    Friend WithEvents dgcccCode As DataGridViewTextBoxColumn
    Friend WithEvents dgcccTitle As DataGridViewTextBoxColumn
    Friend WithEvents dgcprCode As DataGridViewTextBoxColumn
    Friend WithEvents dgcprTitle As DataGridViewTextBoxColumn
    Friend WithEvents SqlSelectCommand1 As SqlClient.SqlCommand
End Class
