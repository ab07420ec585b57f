' Declares part of a form that lists factor records, holding its designer-built panels, buttons,
' grid, total label and typed datasets. The constructor builds the controls first and then matches
' both date-range inputs to the company's configured date mask and calendar setting.
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorTools
Imports FenletorLib
Imports AccWin.AccTools.AccTypes
Imports AccWin.MainNS

Partial Public Class FactorList
    Inherits AccWin.AccTools.BaseFormRad

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit dispose, not when the finalizer path
        ' passes False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dsMain As AccWinData.dsFactor
    Friend WithEvents btnModify As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnNew As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblTotalItem As FenletorLib.AccRialLabel
    Friend WithEvents grdMain As AccWin.AccTools.azDataGridViw
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnEnd As Telerik.WinControls.UI.RadButton

    Dim LastNumber As Long = 0
    Dim DataObj As New Factor
    ''' <summary>
    ''' A separate public dataset instance, distinct from the designer-bound dsMain.
    ''' </summary>
    Public dsoMain As New AccWinData.dsFactor
    ''' <summary>
    ''' Factor type defaults to Sell until changed.
    ''' </summary>
    Private _Type As AccTypes.FactorType = FactorType.Sell

    Public Event ShowForm As ShowFactorHandler

    Public Sub New()
        InitializeComponent()
        ' InitializeComponent must run before this check, since it reads the date inputs. Only
        ' txtDateTo's mask is compared, yet both inputs are updated together, so they are expected
        ' to share one mask.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub
End Class
