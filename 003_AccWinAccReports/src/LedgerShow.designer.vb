Partial Class LedgerShow
    Inherits AccWin.AccTools.BaseFormRad

    Public Sub New()
        LastNumber = 0L
        Recalc = False
        _ShowFactorNum = True
        _EndDateFilter = ""
        dsoDoc = New AccWinData.dsDoc()
        BypassKey = True
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents lblDebitItem As FenletorLib.AccRialLabel
    Friend WithEvents dsMain As AccWinData.dsReports
    Friend WithEvents lblDebitRem As FenletorLib.AccRialLabel
    Friend WithEvents lblDebitSum As FenletorLib.AccRialLabel
    Friend WithEvents lblCreditRem As FenletorLib.AccRialLabel
    Friend WithEvents lblCreditSum As FenletorLib.AccRialLabel
    Friend WithEvents btnShowDoc As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSelect As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnGoods As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblCreditItem As FenletorLib.AccRialLabel
    Friend WithEvents daDocumentGoods As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents grdMainNoAutoSize As AccWin.AccTools.azDataGridViw
    Friend WithEvents btnPrint As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblToValue As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFromValue As System.Windows.Forms.Label
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents pnlSelectionSum As System.Windows.Forms.Panel
    Friend WithEvents lblSelDebitRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelDebitSum As FenletorLib.AccRialLabel
    Friend WithEvents lblSelCreditRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelCreditSum As FenletorLib.AccRialLabel
    Friend WithEvents btnEnd As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlBalanced As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnWeightedMean As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnShowSelected As Telerik.WinControls.UI.RadButton
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtSearch As FenletorLib.SearchBox
    Friend WithEvents btnUnselectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents miShowDoc As ToolStripMenuItem
    Friend WithEvents miSelect As ToolStripMenuItem
End Class
