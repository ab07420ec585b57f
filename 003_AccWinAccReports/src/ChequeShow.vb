' Holds the control fields and private state of a form derived from BaseFormKryp, and handles its
' construction and disposal. The constructor calls InitializeComponent, and Dispose releases the
' components container before handing off to the base class.
Imports AccTools.NumericTools
Imports AccWinData
Imports AccTools
Imports FenletorTools
Imports AccWin.AccTools
Imports FenletorLib
Partial Public Class ChequeShow
    Inherits AccWin.AccTools.BaseFormKryp

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These WithEvents fields are declared without New, so each stays Nothing until assigned. Any
    ''' Handles clause follows whatever instance is assigned later.
    ''' </summary>
    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCashed As FenletorLib.AccRialLabel
    Friend WithEvents lblValueSumCashed As FenletorLib.AccRialLabel
    Friend WithEvents btnShowDoc As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSelect As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblTotalItem As FenletorLib.AccRialLabel
    Friend WithEvents lblNoCashed As FenletorLib.AccRialLabel
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents miShowDoc As System.Windows.Forms.MenuItem
    Friend WithEvents miSelect As System.Windows.Forms.MenuItem
    Friend WithEvents btnPrint As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblToValue As System.Windows.Forms.Label

    Private _ChequeForm As ChequePanel
    Private BypassKey As Boolean = False
    Public Event ShowDocument As ShowDocHandler
    ''' <summary>
    ''' The field initializer runs before the constructor body, so one ChequeSelectDoc is built with
    ''' each ChequeShow and kept for the form's lifetime.
    ''' </summary>
    Private frmChequeSelectDoc As New ChequeSelectDoc

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components check guards against a NullReferenceException. Skipping this block when
        ' disposing is False keeps the finalizer path from touching managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in both cases, so base-class resources are released even when
        ' components is Nothing.
        MyBase.Dispose(disposing)
    End Sub
End Class
