Imports AccWin.AccTools.SharedFunctions
Imports FenletorTools.SharedFunctions
Imports AccWin.AccTools
Imports FenletorLib
Imports FenletorTools
Imports AccWin.AccTools.SharedData
Imports AccWinData
Imports AccData.SharedData
Imports AccWin.AccTools.AccReports
Imports AccWinData.dsReportsTableAdapters
Imports Microsoft.Office.Interop
Imports Telerik.WinControls.UI
Imports AccTax
Imports FenletorLib.ToastNotifications
Imports AccWin

Partial Public Class LedgerElectronic
    Inherits AccWin.AccTools.BaseFormRad

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run before the date boxes are touched below, because until then
    ''' txtDateTo and txtDateFrom are Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The company date format is applied only when the designer mask differs from the company
        ' mask. When the masks already match, IsShamsi keeps its designer value and is not re-read
        ' from AppConfig.
        If txtDateTo.Mask <> AppConfig.Company.TarikhMask Then
            ' Both date boxes get the same calendar flag and mask, so a from/to range is always
            ' entered in one format.
            txtDateTo.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AppConfig.Company.TarikhMask
        End If

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose. On the finalizer path
        ' (disposing False), other managed objects may already be gone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on both paths, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

#End Region
    ''' <summary>
    ''' This field starts at 0 for every new form.
    ''' </summary>
    Dim LastNumber As Long = 0
    ''' <summary>
    ''' This field starts False for every new form.
    ''' </summary>
    Dim Recalc As Boolean = False
    Dim _TableName As String
    Dim _Filter As String
    Dim _EndDateFilter As String = ""
    ''' <summary>
    ''' These previous-period sums are Decimal, so money amounts add up without binary
    ''' floating-point rounding. Both start at 0 until assigned.
    ''' </summary>
    Private SumCreditPrev As Decimal, SumDebitPrev As Decimal
    Private DocIDs As String
    ''' <summary>
    ''' Each form instance owns its own dsDoc, created with the form and not shared with other
    ''' ledger windows.
    ''' </summary>
    Private dsoDoc As New AccWinData.dsDoc
    Dim UseRow As DataRow
    ''' <summary>
    ''' Each form instance also creates its own Document object, at the same time as the form.
    ''' </summary>
    Dim docObj As New Document
    ''' <summary>
    ''' BypassKey starts True, unlike Recalc, so any check on it passes until the flag is cleared.
    ''' </summary>
    Dim BypassKey As Boolean = True

    ''' <summary>
    ''' This field stays Nothing until it is assigned, so any use of it needs a Nothing check first.
    ''' </summary>
    Dim frmSellFactorStatusShow As SellFactorStatusShow

End Class
