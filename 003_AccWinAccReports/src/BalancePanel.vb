' Prepares a filter form for balance reports by adapting its tabs, date pickers and cost center
' and project controls to the shared application configuration. The constructor must run after
' InitializeComponent, because it removes tab pages, changes date masks, shows or hides panels and
' rewrites captions on controls that the designer creates. It also runs the current-year checkbox
' handler once, so dependent controls start in step with that checkbox. The form exposes a
' ShowDocument event and holds private state for sort order, description and account focus.
Partial Public Class BalancePanel
    Inherits AccWin.AccTools.BaseFormRad

#Region "Controls"
    Friend WithEvents pnlKeys As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents Label1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Label As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Label3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Label4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtDateTo As AccWin.AccTools.AccDateFull
    Friend WithEvents txtDateFrom As AccWin.AccTools.AccDateFull
    Friend WithEvents rbByDocNo As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents rbByDate As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents txtDocTo As FenletorLib.azNumericUpDown
    Friend WithEvents txtDocFrom As FenletorLib.azNumericUpDown
    Friend WithEvents btnPrint As Telerik.WinControls.UI.RadButton
#End Region

    Private _Type As AccWin.AccTools.AccTypes.BookType
    Private DBList As ArrayList
    Private CurYear As Integer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' The unit tab page is taken out entirely, not hidden, when combined reports are turned
        ' off.
        If AccTools.AccToolsSettings.UseCombinedReports = False Then
            tcMain.TabPages.Remove(tpUnit)
        End If

        ' There are four cases. If neither flag is set, the tab is removed. If both are set, the
        ' title joins the two names and strips colons only from the cost center name, so "Center:"
        ' and "Project" give "Center / Project". If only one is set, that name is used as is, with
        ' no colon stripping.
        If AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter = False AndAlso
            AccTools.SharedData.AppConfig.DefDocument.ShowProject = False Then
            tcMain.TabPages.Remove(tpCostCenter)
        ElseIf AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter = True AndAlso
               AccTools.SharedData.AppConfig.DefDocument.ShowProject = True Then
            tpCostCenter.Text = AccTools.SharedData.AppConfig.DefDocument.CostCenter.Replace(":", "") & " / " & _
                               AccTools.SharedData.AppConfig.DefDocument.Project
        ElseIf AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter = True Then
            tpCostCenter.Text = AccTools.SharedData.AppConfig.DefDocument.CostCenter
        ElseIf AccTools.SharedData.AppConfig.DefDocument.ShowProject = True Then
            tpCostCenter.Text = AccTools.SharedData.AppConfig.DefDocument.Project
        End If

        ' Only txtDateTo's mask is compared, so both pickers are assumed to start with the same
        ' mask. When it differs from TarikhMask, both pickers get the company's TarikhShamsi and
        ' TarikhMask.
        If txtDateTo.Mask <> AccTools.SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AccTools.SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AccTools.SharedData.AppConfig.Company.TarikhMask
        End If

        ' The handler is called with Nothing for sender and e, so it must not depend on either
        ' argument.
        cbCurYear_CheckedChanged(Nothing, Nothing)

        ' Visibility follows the flags independently of whether the tab page itself was removed
        ' above.
        pnlCostCenterFrom.Visible = AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter
        pnlCostCenterTo.Visible = AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter
        pnlCostCenterOption.Visible = AccTools.SharedData.AppConfig.DefDocument.ShowCostCenter

        pnlProjectFrom.Visible = AccTools.SharedData.AppConfig.DefDocument.ShowProject
        pnlProjectTo.Visible = AccTools.SharedData.AppConfig.DefDocument.ShowProject
        pnlProjectOption.Visible = AccTools.SharedData.AppConfig.DefDocument.ShowProject


        ' One trailing colon is stripped, so "Center:" becomes "Center". The radio captions are
        ' built from this bare name, and only afterwards are the from/to suffixes appended to the
        ' labels. Reordering these steps would leak the suffixes into the radio captions.
        lblCostCenterFrom.Text = AccTools.SharedData.AppConfig.DefDocument.CostCenter
        If lblCostCenterFrom.Text.EndsWith(":") Then lblCostCenterFrom.Text = lblCostCenterFrom.Text.Substring(0, lblCostCenterFrom.Text.Length - 1)
        lblCostCenterTo.Text = lblCostCenterFrom.Text
        rbCostCenterRange.Text = "محدوده " & lblCostCenterFrom.Text & " مشخص شده"
        rbCostCenterDar.Text = "دارای " & lblCostCenterFrom.Text
        rbCostCenterNaDar.Text = "بدون " & lblCostCenterFrom.Text
        lblCostCenterFrom.Text &= " از:"
        lblCostCenterTo.Text &= " تا:"

        ' The project captions follow the same strip-then-suffix order as the cost center
        ' captions.
        lblProjectFrom.Text = AccTools.SharedData.AppConfig.DefDocument.Project
        If lblProjectFrom.Text.EndsWith(":") Then lblProjectFrom.Text = lblProjectFrom.Text.Substring(0, lblProjectFrom.Text.Length - 1)
        lblProjectTo.Text = lblProjectFrom.Text
        rbProjectRange.Text = "محدوده " & lblProjectFrom.Text & " مشخص شده"
        rbProjectDar.Text = "دارای " & lblProjectFrom.Text
        rbProjectNaDar.Text = "بدون " & lblProjectFrom.Text
        lblProjectFrom.Text &= " از:"
        lblProjectTo.Text &= " تا:"
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When called from finalization (disposing is False), the component container is left
        ' alone and only the base cleanup runs.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private SortOrder As String = ""
    Private Description As Object
    ''' <summary>
    ''' The field starts as True.
    ''' </summary>
    Private FocusAccount As Boolean = True

End Class
