Imports System.ComponentModel

''' <summary>
''' A voucher line (AccDocItem) as the voucher shows it: the account (code and title), the
''' description, the debit and credit amounts, and the cost center and project when the company
''' uses them. ActiveRow sets the line shown.
''' </summary>
Public Class ucDocItems
    Inherits UserControl

    Private ReadOnly lblAccount As New Label
    Private ReadOnly txtDescription As New TextBox
    Private ReadOnly lblAmounts As New Label
    Private ReadOnly lblCenters As New Label
    Private _Row As DataRow

    Public Sub New()
        MyBase.New()
        lblAccount.Dock = DockStyle.Top
        lblAccount.Height = 26
        lblAccount.TextAlign = ContentAlignment.MiddleRight
        lblAmounts.Dock = DockStyle.Bottom
        lblAmounts.Height = 24
        lblAmounts.TextAlign = ContentAlignment.MiddleRight
        lblCenters.Dock = DockStyle.Bottom
        lblCenters.Height = 22
        lblCenters.TextAlign = ContentAlignment.MiddleRight
        txtDescription.Dock = DockStyle.Fill
        txtDescription.BorderStyle = BorderStyle.None
        txtDescription.ReadOnly = True
        ' Adding the Fill box first and the account label last matters here: WinForms docks the
        ' most recently added control first, so lblAccount takes the top strip, lblAmounts the
        ' very bottom, lblCenters sits just above it, and txtDescription fills whatever is left.
        Controls.Add(txtDescription)
        Controls.Add(lblCenters)
        Controls.Add(lblAmounts)
        Controls.Add(lblAccount)
        ' Set on the user control itself, so the child controls, which leave RightToLeft unset,
        ' inherit right-to-left reading along with their right-aligned text.
        RightToLeft = RightToLeft.Yes
    End Sub

    ''' <summary>The caption of the cost center and of the project.</summary>
    Public Property CostCenterName As String = "مرکز هزینه:"
    Public Property ProjectName As String = "پروژه:"
    ''' <summary>The height of the line when it is not the active line of a voucher.</summary>
    <DefaultValue(80)> Public Property DeactiveHeight As Integer = 80
    <DefaultValue(False)> Public Property IsSelected As Boolean
    ''' <summary>
    ''' ActiveRow's setter overwrites IsEditing with its Editing argument on every assignment, so a
    ''' value set here directly lasts only until the next row is shown.
    ''' </summary>
    <DefaultValue(False)> Public Property IsEditing As Boolean
    ''' <summary>
    ''' Applied to the description box at the end of ShowRow, so new colours take effect on the next
    ''' row assignment, not at once.
    ''' </summary>
    Public Property ItemBackColor As Color = SystemColors.Window
    Public Property ItemForeColor As Color = SystemColors.WindowText
    ''' <summary>The group (RelationID) of the line.</summary>
    <DefaultValue(0)> Public Property RelationNum As Long
    Public Property SelectedCostCenter As Long
    Public Property SelectedProject As Long
    ''' <summary>The AccList row of the line's account.</summary>
    <Browsable(False)> Public Property SelectedRow As DataRow
    Public Property TagDebit As Object
    Public Property TagCredit As Object
    ''' <summary>
    ''' Filled by ShowRow from the Debit and Credit columns, keeping any fraction that the N0
    ''' caption rounds away.
    ''' </summary>
    Public Property ValueDebit As Decimal
    Public Property ValueCredit As Decimal

    ''' <summary>
    ''' ReadOnly, Multiline, ScrollBars and WordWrap hold no state of their own; they pass straight
    ''' through to the description box, whose ReadOnly the constructor already sets to True.
    ''' </summary>
    <DefaultValue(True)>
    Public Property [ReadOnly] As Boolean
        Get
            Return txtDescription.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            txtDescription.ReadOnly = value
        End Set
    End Property

    <DefaultValue(False)>
    Public Property Multiline As Boolean
        Get
            Return txtDescription.Multiline
        End Get
        Set(ByVal value As Boolean)
            txtDescription.Multiline = value
        End Set
    End Property

    Public Property ScrollBars As ScrollBars
        Get
            Return txtDescription.ScrollBars
        End Get
        Set(ByVal value As ScrollBars)
            txtDescription.ScrollBars = value
        End Set
    End Property

    <DefaultValue(True)>
    Public Property WordWrap As Boolean
        Get
            Return txtDescription.WordWrap
        End Get
        Set(ByVal value As Boolean)
            txtDescription.WordWrap = value
        End Set
    End Property

    ''' <summary>The voucher line shown (an AccDocItem row); Editing makes it the line being edited.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ActiveRow(Optional ByVal Editing As Boolean = False) As DataRow
        Get
            ' The getter ignores Editing; only the setter uses it, as in ActiveRow(True) = row,
            ' and any assignment redraws even when the same row is given again.
            Return _Row
        End Get
        Set(ByVal value As DataRow)
            _Row = value
            IsEditing = Editing
            ShowRow()
        End Set
    End Property

    ''' <summary>
    ''' Missing columns and DBNull both read as 0, so rows from tables lacking CostCenter or Project
    ''' still display; any other value goes through CDec and must be numeric.
    ''' </summary>
    Private Shared Function Num(ByVal r As DataRow, ByVal Column As String) As Decimal
        If Not r.Table.Columns.Contains(Column) OrElse r.IsNull(Column) Then Return 0
        Return CDec(r(Column))
    End Function

    Private Sub ShowRow()
        If _Row Is Nothing Then
            ' A Nothing row clears every caption and returns before any lookup, leaving the stored
            ' values from the previous row as they were.
            lblAccount.Text = "" : txtDescription.Text = "" : lblAmounts.Text = "" : lblCenters.Text = ""
            Return
        End If
        ' Each account level missing or null on the line becomes ID 0 in the lookup.
        SelectedRow = SharedData.FindAccListRow(CLng(Num(_Row, "TotalID")), CLng(Num(_Row, "ControlID")), CLng(Num(_Row, "DetailID1")), CLng(Num(_Row, "DetailID2")))
        If SelectedRow IsNot Nothing Then
            ' The caption is the joinable code, two spaces, then the trimmed title.
            lblAccount.Text = Common.MakeCodeJoinable(CStr(SelectedRow("Code"))) & "  " & CStr(SelectedRow("Title")).Trim
        Else
            lblAccount.Text = ""
        End If
        txtDescription.Text = If(_Row.Table.Columns.Contains("Description") AndAlso Not _Row.IsNull("Description"), CStr(_Row("Description")), "")
        ValueDebit = Num(_Row, "Debit")
        ValueCredit = Num(_Row, "Credit")
        RelationNum = CLng(Num(_Row, "RelationID"))
        SelectedCostCenter = CLng(Num(_Row, "CostCenter"))
        SelectedProject = CLng(Num(_Row, "Project"))
        ' N0 uses the current culture's group separator and no decimals, so a debit of 1234567
        ' shows as 1,234,567 under an English culture.
        lblAmounts.Text = "بدهکار: " & ValueDebit.ToString("N0") & "    بستانکار: " & ValueCredit.ToString("N0")
        Dim Centers As New List(Of String)
        ' A piece is added only when the company setting is on and the ID is non-zero: CostCenter
        ' 5 with Project 0 yields only the cost-center name from FindCostCenter, while a project
        ' always shows as its raw number.
        If SharedData.AppConfig.DefDocument.ShowCostCenter AndAlso SelectedCostCenter <> 0 Then Centers.Add(CostCenterName & " " & SharedData.FindCostCenter(SelectedCostCenter))
        If SharedData.AppConfig.DefDocument.ShowProject AndAlso SelectedProject <> 0 Then Centers.Add(ProjectName & " " & SelectedProject)
        lblCenters.Text = String.Join("    ", Centers)
        ' Hiding the label when both pieces are absent frees its 22 pixels for the Fill
        ' description box.
        lblCenters.Visible = Centers.Count > 0
        txtDescription.BackColor = ItemBackColor
        txtDescription.ForeColor = ItemForeColor
    End Sub
End Class
