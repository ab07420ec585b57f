' Declares the controls and per-form state of the POS form, creates the controls in the
' constructor through InitializeComponent, and releases the designer's component container when
' the form is disposed.
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorTools
Imports FenletorLib

Partial Public Class POSForm
    Inherits AccWin.AccTools.BaseForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnGoList As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnUser As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblCount As FenletorLib.AccRialLabel

    ''' <summary>
    ''' Two POSMainRow references held side by side; neither is assigned in this file, so both start
    ''' as Nothing.
    ''' </summary>
    Private ActiveRow As dsPOS.POSMainRow
    Private OldRow As dsPOS.POSMainRow
    Private IsNew As Boolean
    ''' <summary>
    ''' Starts at -1, while the Boolean flags below start False and the object fields start as
    ''' Nothing.
    ''' </summary>
    Private InitialID As Long = -1
    Private DataObj As POSData
    Private ShowingData As Boolean = False
    Private FormName As String
    Private BypassKey As Boolean = False
    Private DetailRow As dsPOS.ViwPOSDetailRow
    Private IChangingSum As Boolean = False

    ''' <summary>
    ''' Each control field stays Nothing until InitializeComponent runs, so no control can be used
    ''' before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing, and on a finalizer pass (disposing False) managed objects are
        ' left untouched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case so the base form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
