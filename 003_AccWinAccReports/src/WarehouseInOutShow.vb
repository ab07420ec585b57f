' Holds the control declarations and lifetime code for a warehouse in/out display form, including
' its panels, grid, labels, buttons and context menu items. The controls are declared WithEvents
' so that handlers can attach to them with Handles clauses. The constructor builds the controls,
' and Dispose releases the designer's component container before the base form cleans up.
Imports AccTools
Imports AccData.AccConstants
Imports AccWinData
Imports Telerik.WinControls.UI
Imports AccData

Partial Public Class WarehouseInOutShow
    Inherits AccWin.AccTools.BaseFormKryp

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dsMain As AccWinData.dsReports2
    Friend WithEvents lblSum As FenletorLib.AccRialLabel
    Friend WithEvents btnShowDoc As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSelect As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblTotalItem As FenletorLib.AccRialLabel
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents miShowDoc As System.Windows.Forms.MenuItem
    Friend WithEvents miSelect As System.Windows.Forms.MenuItem
    Friend WithEvents miSearch As System.Windows.Forms.MenuItem
    Friend WithEvents btnPrint As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblCoName As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblToValue As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFromValue As System.Windows.Forms.Label

    ''' <summary>
    ''' Each form instance starts this counter at zero.
    ''' </summary>
    Dim LastNumber As Long = 0

    Dim _WarehouseForm As WarehouseInOutPanel
    ''' <summary>
    ''' Any subscriber must match the LedgerShow.ShowDocHandler delegate signature.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler
    ''' <summary>
    ''' As a field initializer, this search form is created before the constructor body runs
    ''' InitializeComponent.
    ''' </summary>
    Dim frmSearch As New WarehouseSearch

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing, and it is only disposed on explicit disposal, not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form always gets to release its own resources, whatever the branch above did.
        MyBase.Dispose(disposing)
    End Sub

End Class
