' Partial form class for a balance report screen: it holds the panels, buttons, report dataset,
' scratch balance tables and running decimal totals. The constructor builds the designer controls,
' then subscribes to the ledger panel's ShowDocument event. Dispose releases designer components
' before the base form.
Imports AccountingClass
Imports AccTools
Imports AccWinData
Partial Public Class BalanceShow
    Inherits AccTools.BaseFormRad

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dsMain As AccWinData.dsReports
    Friend WithEvents btnShowDoc As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSelect As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton

    Dim _BalanceForm As BalancePanel

    ''' <summary>
    ''' A second dsReports instance, separate from the designer-bound dsMain.
    ''' </summary>
    Dim dsMainInitial As New AccWinData.dsReports
    ''' <summary>
    ''' Four empty AccBalanceReport tables, created with each form instance.
    ''' </summary>
    Dim dtTemp As New AccWinData.dsReports.AccBalanceReportDataTable
    Dim dtTemp2 As New AccWinData.dsReports.AccBalanceReportDataTable
    Dim dtTemp3 As New AccWinData.dsReports.AccBalanceReportDataTable
    Dim dtTemp4 As New AccWinData.dsReports.AccBalanceReportDataTable

    ''' <summary>
    ''' Created once per form, so the handler attached in New listens to this same panel.
    ''' </summary>
    Dim frmLedgerPanel As New LedgerPanel
    Dim frmSearch As New BalanceSearch
    ''' <summary>
    ''' These totals start at zero until assigned.
    ''' </summary>
    Private LastCreditSum As Decimal
    Private LastDebitSum As Decimal
    Private LastRemDebitSum As Decimal
    Private LastRemCreditSum As Decimal

    Private LastFirstCreditSum As Decimal
    Private LastFirstDebitSum As Decimal

    Public Sub New()
        InitializeComponent()
        ' Field initializers have already created frmLedgerPanel when this line runs, so the
        ' subscription targets a live instance.
        AddHandler frmLedgerPanel.ShowDocument, AddressOf frmBalanceShow_ShowDocument
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing when the designer added no components, and this check avoids a
        ' null reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the inherited form always gets to release its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
