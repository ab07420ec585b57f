' Handles user actions on the DocsShow list of accounting documents, and defines the event data
' used to ask for a document to be opened. The navigator buttons move the grid selection, the
' search box rewrites the RowFilter of the AccDocs view, and menu items forward to the matching
' button handlers. The search and the selection-sum panel share that one RowFilter, so hiding the
' panel clears whatever filter is set. Column widths are saved to My.Settings when the form
' closes. ShowDocEvent carries either a header/item pair or an item with a related-object
' reference.
Imports AccWin.Account
Imports FenletorLib
Imports FenletorLib.Language
Imports AccWin.AccTools.Common

Partial Public Class DocsShow
        Inherits AccTools.BaseFormKryp

#Region " Events "
    Private Sub BindingNavigatorMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        grdMainNoAutoSize.MovePrevSelected()
    End Sub
    Private Sub BindingNavigatorMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveNextItem.Click
        grdMainNoAutoSize.MoveNextSelected()
    End Sub
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim <> "" Then
            ' Single quotes are doubled so the text stays inside the quoted literals of the
            ' RowFilter expression, and EscapeLike brackets * % [ ] so they match as typed. ts and
            ' ws are two StandardText forms of the input, and each text column is tested against
            ' both.
            Dim ts As String = EscapeLike(StandardText(txtSearch.Text.Trim, True, False))
            Dim ws As String = EscapeLike(StandardText(txtSearch.Text.Trim, True, True))
            ' st keeps the trimmed text with only its quotes doubled. It is compared with =
            ' against Number, where LIKE wildcards have no meaning.
            Dim st As String = Replace(txtSearch.Text.Trim, "'", "''")
            ' lst skips StandardText, so the numeric and date columns are matched against the text
            ' exactly as typed.
            Dim lst As String = EscapeLike(txtSearch.Text.Trim)
            ' Text columns use a contains match (%x%), Debit, Credit and Rem use a prefix match on
            ' their string form, Number needs an exact match, and DocDatePer is tried both as
            ' typed and after StrRevBySeparator on "/". Example: typing 12 keeps a row whose Debit
            ' is 1250, through the prefix '12%', but matches Number only when it is exactly 12.
            dsMain.AccDocs.DefaultView.RowFilter = " (Description like '%" & ts & "%' OR Description like '%" & ws & "%' OR gTitle like '%" & ts & "%' OR gTitle like '%" & ws & "%' OR tTitle like '%" & ts & "%' OR tTitle like '%" & ws & "%' OR cTitle like '%" & ts & "%' OR cTitle like '%" & ws & "%' OR d1Title like '%" & ts & "%' OR d1Title like '%" & ws & "%' OR d2Title like '%" & ts & "%' OR d2Title like '%" & ws & "%' OR Convert(Debit, 'System.String') like '" & lst & "%'  OR Convert(Credit, 'System.String') like '" & lst & "%'  OR Convert(Rem, 'System.String') like '" & lst & "%'  OR Convert(Number, 'System.String') = '" & st & "'  OR DocDatePer like '%" & lst & "%' OR DocDatePer like '%" & EscapeLike(StrRevBySeparator(txtSearch.Text.Trim, "/")) & "%')"
        Else
            ' Blank or whitespace-only input removes the filter, so every loaded row shows again.
            dsMain.AccDocs.DefaultView.RowFilter = ""
        End If
    End Sub
    Private Sub btnUnselectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles btnUnselectAll.Click
        grdMainNoAutoSize.UnSelectAll()
    End Sub
    Private Sub miShowDoc_Click(sender As Object, e As EventArgs) Handles miShowDoc.Click
        ' Menu items pass their own sender to the button handlers, so those handlers must not rely
        ' on sender being a button.
        btnShowDoc_Click(sender, e)
    End Sub
    Private Sub miSelect_Click(sender As Object, e As EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub
    Private Sub miExit_Click(sender As Object, e As EventArgs) Handles miExit.Click
        btnEnd_Click(sender, e)
    End Sub
    Private Sub DocsShow_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Shown
        ' The RowSelected handler runs once after the colours are applied, to refresh whatever
        ' depends on the current selection. Because it receives Nothing for both sender and e, it
        ' must accept null arguments.
        grdMainNoAutoSize.SetSelectRowsColor()
        grdMainNoAutoSize_RowSelected(Nothing, Nothing)
    End Sub
    Private Sub DocsShow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles MyBase.FormClosing
        ' The settings names differ from the column names: the Debit column's width is stored as
        ' NumberColumnWidth.
        My.Settings.NumberColumnWidth = dgcDebit.Width
        My.Settings.DateColumnWidth = dgcDocDatePer.Width
        My.Settings.DocNoColumnWidth = dgcNumber.Width
        My.Settings.Save()
    End Sub
    Private Sub btnCloseSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub
    Private Sub miShowFull_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShowFull.Click
        ' Both panels flip together, and the caption then follows pnlUp alone. This works only
        ' while the two panels start with the same visibility.
        pnlUp.Visible = Not pnlUp.Visible
        pnlDown.Visible = Not pnlDown.Visible
        miShowFull.Text = IIf(pnlUp.Visible, "نمایش تمام صفحه لیست", "نمایش عادی لیست")
    End Sub
    Private Sub miCreateExcel_Click(sender As Object, e As EventArgs) Handles miCreateExcel.Click
        btnExcel_Click(sender, e)
    End Sub
    Private Sub pnlSelectionSum_VisibleChanged(sender As Object, e As EventArgs) Handles pnlSelectionSum.VisibleChanged
        If pnlSelectionSum.Visible = False Then
            ' Hiding the panel also removes a filter set by the search box. The guard avoids
            ' reassigning an already empty filter.
            If dsMain.AccDocs.DefaultView.RowFilter <> "" Then dsMain.AccDocs.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        Else
            ' The panel is placed at fixed offsets from the form's bottom-right corner. The
            ' position is worked out again each time the panel is shown, so it follows a resized
            ' form.
            pnlSelectionSum.Top = (Me.Height - pnlSelectionSum.Height - 70)
            pnlSelectionSum.Left = (Me.Width - pnlSelectionSum.Width - 190)
        End If
    End Sub
    Private Sub btnChangeAccount_Click(sender As Object, e As EventArgs)
        ' The block applies only to administrators, and only when the form has an MDI parent with
        ' more than two child forms open.
        If My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) AndAlso Me.ParentForm IsNot Nothing AndAlso Me.ParentForm.MdiChildren.Length > 2 Then
            AzMsgBox.Show("برای استفاده از این امکان باید سایر فرم‌ها بسته شده باشند.", "توجه")
            Return
        End If
    End Sub
    Private Sub btnRepeat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReload.Click
        ' Focus goes back to the grid after the reload so keyboard navigation can continue. The
        ' reload menu item also ends up here.
        LoadReport()
        grdMainNoAutoSize.Focus()
    End Sub
    Private Sub miRefresh_Click(sender As Object, e As EventArgs) Handles miReload.Click
        btnRepeat_Click(sender, e)
    End Sub
#End Region

    ''' <summary>
    ''' Type is 0 when built from a header ID and an item ID, and 1 when built from an item and a
    ''' related object. Fields that the chosen constructor does not set keep their defaults; for
    ''' example, HeaderID stays 0 with the relation constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class ShowDocEvent
        Inherits EventArgs
        Private _Type As Integer = 0
        Private _HeaderID As Long
        Private _ItemID As Long
        Private _RelationTable As Document.RelatedObjectType
        Private _RelationTableID As Long
        Private _FormType As FormType

        Public Sub New(ByVal HeaderID As Long, ByVal ItemID As Long)
            _HeaderID = HeaderID
            _ItemID = ItemID
            _FormType = FormType.Documnet
        End Sub
        Public Sub New(ByVal HeaderID As Long, ByVal ItemID As Long, ByVal FormType As FormType)
            _HeaderID = HeaderID
            _ItemID = ItemID
            _FormType = FormType
        End Sub
        Public Sub New(ByVal ItemID As Long, ByVal RelationTable As Document.RelatedObjectType, ByVal RelationTableID As Long)
            _Type = 1
            _ItemID = ItemID
            _RelationTable = RelationTable
            _RelationTableID = RelationTableID
            _FormType = FormType.Documnet
        End Sub
        Public ReadOnly Property TypeOfForm() As FormType
            Get
                Return _FormType
            End Get
        End Property
        Public ReadOnly Property HeaderID() As Long
            Get
                Return _HeaderID
            End Get
        End Property
        Public ReadOnly Property ItemID() As Long
            Get
                Return _ItemID
            End Get
        End Property
        Public ReadOnly Property Type() As Integer
            Get
                Return _Type
            End Get
        End Property
        Public ReadOnly Property RelationTable() As Document.RelatedObjectType
            Get
                Return _RelationTable
            End Get
        End Property
        Public ReadOnly Property RelationTableID() As Long
            Get
                Return _RelationTableID
            End Get
        End Property
        ''' <summary>
        ''' Declaration order gives Documnet the value 0, which is also what _FormType holds until a
        ''' constructor assigns it.
        ''' </summary>
        Public Enum FormType
            Documnet
            SellFactor
        End Enum
    End Class
    Public Delegate Sub ShowDocHandler(ByVal sender As Object, ByVal e As ShowDocEvent)

End Class
