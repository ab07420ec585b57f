Partial Class WarehouseShow
    Inherits AccTools.BaseForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblRequestInItem As FenletorLib.AccRialLabel
    Friend WithEvents dsMain As AccWinData.dsReports2
    Friend WithEvents lblRequestInRem As FenletorLib.AccRialLabel
    Friend WithEvents lblRequestInSum As FenletorLib.AccRialLabel
    Friend WithEvents lblRequestOutRem As FenletorLib.AccRialLabel
    Friend WithEvents lblRequestOutSum As FenletorLib.AccRialLabel
    Friend WithEvents btnShowDoc As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSelect As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblTotalItem As FenletorLib.AccRialLabel
    Friend WithEvents lblRequestOutItem As FenletorLib.AccRialLabel
    Friend WithEvents grdMain As AccTools.azDataGridViw
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents miShowDoc As System.Windows.Forms.MenuItem
    Friend WithEvents miSelect As System.Windows.Forms.MenuItem
    Friend WithEvents miSearch As System.Windows.Forms.MenuItem
    Friend WithEvents btnPrint As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblCoName As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblToValue As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFromValue As System.Windows.Forms.Label
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSelectionSum As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSelRequestInRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelRequestInSum As FenletorLib.AccRialLabel
    Friend WithEvents lblSelRequestOutRem As FenletorLib.AccRialLabel
    Friend WithEvents lblSelRequestOutSum As FenletorLib.AccRialLabel
    Friend WithEvents btnEnd As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents daViwAccWareHouse As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents dgcType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSelCount As FenletorLib.AccRialLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRialRequestOutRem As FenletorLib.AccRialLabel
    Friend WithEvents lblRialRequestOutSum As FenletorLib.AccRialLabel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRialRequestInRem As FenletorLib.AccRialLabel
    Friend WithEvents lblRialRequestInSum As FenletorLib.AccRialLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSelRialRequestInSum As FenletorLib.AccRialLabel
    Friend WithEvents lblSelRialRequestInRem As FenletorLib.AccRialLabel
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSelRialRequestOutSum As FenletorLib.AccRialLabel
    Friend WithEvents lblSelRialRequestOutRem As FenletorLib.AccRialLabel
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents btnShowSelected As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnSaveList As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCloseSum As Telerik.WinControls.UI.RadButton
    Friend WithEvents cbSortOn As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblSortOn As System.Windows.Forms.Label
    Friend WithEvents txtSearch As FenletorLib.SearchBox
    Friend WithEvents btnPrint2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents RadDropDownButton1 As Telerik.WinControls.UI.RadDropDownButton
    Friend WithEvents btnGroupChange As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents btnReload As Telerik.WinControls.UI.RadButton
    Friend WithEvents miShowFactor As System.Windows.Forms.MenuItem
    Friend WithEvents dgcSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcWarehouseName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOtherTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcIn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFactorFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFactorProfit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOrderTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcWarehouse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFactorNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand

    Private LastNumber As Long = 0
    Private _WarehouseForm As WarehousePanel
    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private frmSearch As New WarehouseSearch()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
