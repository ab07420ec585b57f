Partial Class FactorPrint
    Inherits AccTools.BaseFormRad

    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tspHelp As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents miMargins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miInitialState As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoom As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents miZoom30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoom50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoom75 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoom100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoom150 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoom200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtZoom As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents miFonts As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents miFontTitle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontLable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontVerticalTitle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontSellerName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontBuyerName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontSummaryText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontSummaryDigit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontPayableText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontPayableDigit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontPayableAlphabet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontDescriptionlbl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontDescription As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miFontDetailTitle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontDetailText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFontDetailDigit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPagePrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents cbPageNumber As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblPageCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnPageNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripContainer2 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents tspInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents miFullPage As System.Windows.Forms.ToolStripMenuItem

End Class
