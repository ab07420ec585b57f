' Sets up a report window built on BaseFormKryp, holding panels, rial-amount labels and a reports
' dataset. The constructor builds the designer controls first, then aligns the two date range
' boxes with the company's date format and calendar setting. Dispose releases the designer's
' component container before passing control to the base form's cleanup.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWinData
Partial Public Class DocsShow
    Inherits BaseFormKryp

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDebitItem As FenletorLib.AccRialLabel
    Friend WithEvents dsMain As AccWinData.dsReports2
    Friend WithEvents lblDebitRem As FenletorLib.AccRialLabel
    Friend WithEvents lblDebitSum As FenletorLib.AccRialLabel

    Private LastRowIndex As Long = 0
    Private Recalc As Boolean = False
    Private _DocNumber As Long = 0

    Private _SaveExcel As Boolean = False

    Private DocIDs As String
    ''' <summary>
    ''' The field initializer creates a separate document dataset for each instance of the form.
    ''' </summary>
    Private dsoDoc As New AccWinData.dsDoc()
    Public LastDocDate As Date
    'Report
    Sub New()
        ' Initialisation : design window
        InitializeComponent()

        ' Initialisation : default


        If Not txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask Then


            ' Both date boxes are reconfigured together, but the check reads only txtDateTo's
            ' mask, so txtDateFrom is updated only when txtDateTo differs from the company mask.
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask

        End If


    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' If components is Nothing, nothing is disposed here, but the base Dispose still runs on
        ' every call, whether disposing is True or False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private BypassKey As Boolean = True

    'ShowDocument
    Public Event ShowDocument As ShowDocHandler

End Class
