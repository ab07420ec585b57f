' Builds the ledger report panel form. The constructor runs the designer setup, then adapts the
' form to the company configuration. Date controls take the company calendar type and mask.
' Optional tabs are removed when their feature is off. Cost-center and project widgets are shown,
' hidden and labelled from the document defaults, with each dimension's labels derived from a
' single configured caption.
Imports AccWin.AccTools
Partial Public Class LedgerPanel
    Inherits AccTools.BaseForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtDateTo As Global.AccWin.AccTools.AccDateFull
    Public WithEvents txtDateFrom As Global.AccWin.AccTools.AccDateFull
    Public WithEvents txtDocTo As Global.FenletorLib.azNumericUpDown

    Public LastDocDate As Date
    Private _PreSelectItems() As Long
    Dim _Type As AccTools.AccTypes.BookType
    Dim DBList As ArrayList
    Dim CurYear As Integer
    Public DoNext As Boolean = False

    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private UseRow As System.Data.DataRow
    Private FocusAccount As Boolean = True

    Public AccForm As New SelectAccounts

    Public Sub New()
        MyBase.New()
        ' InitializeComponent must run first, because it creates every control touched below.
        Me.InitializeComponent()
        ' Only txtDateTo's mask is compared. When it already matches, none of the five date
        ' controls are reconfigured, so they are expected to share one mask. txtDateNow's text is
        ' cleared only in this branch.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            Me.txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            Me.txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
            Me.txtDateNow.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateNow.Mask = SharedData.AppConfig.Company.TarikhMask
            Me.txtEndDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            Me.txtEndDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
            Me.txtEndDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            Me.txtEndDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            Me.txtDateNow.Text = ""
        End If
        ' Removing the page takes it out of tcMain entirely, so its controls can no longer be
        ' reached through the tab strip.
        If Not AccToolsSettings.UseCombinedReports Then
            Me.tcMain.TabPages.Remove(Me.tpUnit)
        End If

        ' The tab caption depends on which dimensions are enabled, and with neither enabled the
        ' whole tab is dropped. Example: with both on, a cost-center caption "Center:" and a
        ' project caption "Project" give "Center / Project". Replace strips every colon, but only
        ' from the cost-center caption.
        If Not SharedData.AppConfig.DefDocument.ShowCostCenter AndAlso Not SharedData.AppConfig.DefDocument.ShowProject Then
            Me.tcMain.TabPages.Remove(Me.tpCostCenter)
        ElseIf SharedData.AppConfig.DefDocument.ShowCostCenter AndAlso SharedData.AppConfig.DefDocument.ShowProject Then
            Me.tpCostCenter.Text = SharedData.AppConfig.DefDocument.CostCenter.Replace(":", "") & " / " & SharedData.AppConfig.DefDocument.Project
        ElseIf SharedData.AppConfig.DefDocument.ShowCostCenter Then
            Me.tpCostCenter.Text = SharedData.AppConfig.DefDocument.CostCenter
        ElseIf SharedData.AppConfig.DefDocument.ShowProject Then
            Me.tpCostCenter.Text = SharedData.AppConfig.DefDocument.Project
        End If

        ' These panels are toggled separately from the tab, so with one dimension enabled the tab
        ' shows only that dimension's range and option panels.
        Me.pnlCostCenterFrom.Visible = SharedData.AppConfig.DefDocument.ShowCostCenter
        Me.pnlCostCenterTo.Visible = SharedData.AppConfig.DefDocument.ShowCostCenter
        Me.pnlCostCenterOption.Visible = SharedData.AppConfig.DefDocument.ShowCostCenter

        Me.pnlProjectFrom.Visible = SharedData.AppConfig.DefDocument.ShowProject
        Me.pnlProjectTo.Visible = SharedData.AppConfig.DefDocument.ShowProject
        Me.pnlProjectOption.Visible = SharedData.AppConfig.DefDocument.ShowProject

        Me.lblCostCenterFrom.Text = SharedData.AppConfig.DefDocument.CostCenter
        ' One trailing colon is stripped so the bare caption can be embedded in the radio texts.
        ' "Center:" becomes "Center", and the two labels then end as "Center از:" and "Center
        ' تا:".
        If (Me.lblCostCenterFrom.Text.EndsWith(":")) Then
            Me.lblCostCenterFrom.Text = Me.lblCostCenterFrom.Text.Substring(0, Me.lblCostCenterFrom.Text.Length - 1)
        End If
        Me.lblCostCenterTo.Text = Me.lblCostCenterFrom.Text
        ' The three radio captions wrap the bare caption in fixed Persian phrases for a specified
        ' range, having the dimension and lacking it.
        Me.rbCostCenterRange.Text = "محدوده " & Me.lblCostCenterFrom.Text & " مشخص شده"
        Me.rbCostCenterDar.Text = "دارای " & Me.lblCostCenterFrom.Text
        Me.rbCostCenterNaDar.Text = "بدون " & Me.lblCostCenterFrom.Text
        Me.lblCostCenterFrom.Text &= " از:"
        Me.lblCostCenterTo.Text &= " تا:"

        ' The project caption goes through the same derivation as the cost-center caption.
        Me.lblProjectFrom.Text = SharedData.AppConfig.DefDocument.Project
        If (Me.lblProjectFrom.Text.EndsWith(":")) Then
            Me.lblProjectFrom.Text = Me.lblProjectFrom.Text.Substring(0, Me.lblProjectFrom.Text.Length - 1)
        End If
        Me.lblProjectTo.Text = Me.lblProjectFrom.Text
        Me.rbProjectRange.Text = "محدوده " & Me.lblProjectFrom.Text & " مشخص شده"
        Me.rbProjectDar.Text = "دارای " & Me.lblProjectFrom.Text
        Me.rbProjectNaDar.Text = "بدون " & Me.lblProjectFrom.Text
        Me.lblProjectFrom.Text &= " از:"
        Me.lblProjectTo.Text &= " تا:"
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer added no components, so it is checked before
        ' being disposed.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
