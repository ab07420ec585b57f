' Defines a report filter form on top of the shared base form, with two date boxes, person and
' order account pickers, two check boxes, show/print buttons and menu items, and SQL data
' adapters. The constructor builds the controls and then aligns both date boxes with the company's
' configured date mask and IsShamsi setting. Dispose releases the designer container before the
' base form cleans up.
Imports System.Data.SqlClient

Partial Public Class FactorPanel
    Inherits AccWin.AccTools.BaseForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlKeys As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdRegion As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents miShow As System.Windows.Forms.MenuItem
    Friend WithEvents miPrint As System.Windows.Forms.MenuItem
    Private WithEvents cmMain As System.Windows.Forms.ContextMenu
    Friend WithEvents daFactor As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daFactorDetail As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents acPerson As AccWin.AccTools.AccAccountFull
    Friend WithEvents acOrder As AccWin.AccTools.AccAccountFull
    Friend WithEvents cbNaghdi As System.Windows.Forms.CheckBox
    Friend WithEvents cbNonNaghdi As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private _Type As AccTools.AccTypes.FactorReportType
    ''' <summary>
    ''' Each panel creates its own Factor instance when it is constructed.
    ''' </summary>
    Private DataObj As New Factor
    Public UnitName As String
    ''' <summary>
    ''' Handlers must match FactorList's ShowFactorHandler delegate signature.
    ''' </summary>
    Public Event ShowFactor As FactorList.ShowFactorHandler

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Only the To box is compared, and both boxes are updated together. If the To box already
        ' matches, the From box keeps its designer settings.
        If Me.txtDateTo.Mask <> AccTools.SharedData.AppConfig.Company.TarikhMask Then
            Me.txtDateTo.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateTo.Mask = AccTools.SharedData.AppConfig.Company.TarikhMask

            Me.txtDateFrom.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateFrom.Mask = AccTools.SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components field can be Nothing, so the check avoids calling Dispose on a null
        ' reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
