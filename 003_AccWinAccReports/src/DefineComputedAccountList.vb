' Keeps a list of computed accounts, stored as type-10 rows of the shared SmallLists table, each
' Description holding up to 50 terms of the form
' coefficient(TotalID,ControlID,DetailID1,DetailID2[,Type]). LoadData copies every such row into
' an in-memory title/value table bound to the grid, with the value worked out by ComputeValues.
' Selecting a grid row pairs ActiveMainRow with ActiveRow by matching titles. New, Modify and
' Delete act on that pair through the reused DefineComputedAccount dialog: LoadItems turns a
' Description into dialog rows, and SaveItems turns them back and recomputes the value. Changes
' are then written through daSmallLists.
Option Explicit On
Imports AccWinData
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools
Imports FenletorTools
Imports FenletorLib
Imports AccWin.AccTools.ErrMsgs

Public Class DefineComputedAccountList

    ''' <summary>
    ''' SmallLists row the edit and delete actions work on; Nothing after loading an empty list.
    ''' </summary>
    Private ActiveRow As dsApplication.SmallListsRow
    ''' <summary>
    ''' Display row in dtMain that belongs with ActiveRow; SaveItems copies the title and recomputed
    ''' value into it.
    ''' </summary>
    Private ActiveMainRow As dsApplication.TitleVaueRow
    ''' <summary>
    ''' Type-10 rows sorted by Title; its Table is also searched when a grid row is matched back to
    ''' its SmallLists row.
    ''' </summary>
    Private dtGrid As DataView ' data view for datagrid 
    ''' <summary>
    ''' Display-only table of Title, OrderBy and computed Value; it is never written back.
    ''' </summary>
    Private dtMain As New dsApplication.TitleVaueDataTable
    ''' <summary>
    ''' One dialog instance shared by New and Modify, rebuilt only once it has been disposed.
    ''' </summary>
    Private frm As New DefineComputedAccount

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub DefineComputedAccountList_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    End Sub

    Private Sub DefineComputedAccountList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles  _
                MyBase.SizeChanged, MyBase.Shown
        ' Title column takes the grid width left after the value column and a 10-pixel margin.
        dgcTitle.Width = grdMain.Width - dgcValue.Width - 10
    End Sub

    Private Sub DefineComputedAccountList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips data loading when the form is opened in the designer.
        If Me.DesignMode Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        LoadData()
        Me.Cursor = Cursors.Default
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LoadData()
        dtGrid = New DataView(dsoApp.SmallLists, "Type=10", "Title", DataViewRowState.CurrentRows)
        For Each row As DataRowView In dtGrid
            ActiveRow = CType(row.Row, dsApplication.SmallListsRow)
            ' Each value is computed once here, so one bad Description shows its error during
            ' loading and contributes zero.
            dtMain.AddTitleVaueRow(ActiveRow.Title, ActiveRow.OrderBy, _
                   ComputeValues(ActiveRow.Description))
        Next
        ' The grid index is resolved through DefaultView, so this OrderBy sort decides which row
        ' an index means.
        dtMain.DefaultView.Sort = "OrderBy"
        grdMain.DataSource = dtMain
        If dtGrid.Count > 0 Then
            ' Runs the selection handler so that the first row becomes active.
            grdMain_CurrentCellChanged(Nothing, Nothing)
        Else
            ActiveMainRow = Nothing
            ActiveRow = Nothing
        End If
    End Sub

    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        Dim Rows() As dsApplication.SmallListsRow
        ' Guards against no current row or an index past the end of the display table.
        If grdMain.CurrentRowIndex < 0 OrElse dtMain.Count <= grdMain.CurrentRowIndex Then Exit Sub
        ActiveMainRow = CType(dtMain.DefaultView.Item(grdMain.CurrentRowIndex).Row, dsApplication.TitleVaueRow)
        ' Title is the only link between a grid row and its SmallLists row, so the first type-10 row
        ' with the same title is used. Quotes are doubled so the title stays one literal in the Select
        ' expression.
        Rows = CType(dtGrid.Table.Select("Type=10 AND Title='" & ActiveMainRow.Title.Replace("'", "''") & "'"), dsApplication.SmallListsRow())
        If Rows.Length > 0 Then
            ActiveRow = Rows(0)
        Else
            ' When no stored row has this title, the display row is dropped and ActiveRow keeps
            ' its previous value.
            dtMain.RemoveTitleVaueRow(ActiveMainRow)
        End If
    End Sub

    Private Sub SaveItems()
        Dim frRow As dsDoc.AccChequeAccountsRow
        If ActiveRow Is Nothing OrElse ActiveRow.RowState = DataRowState.Detached _
                OrElse ActiveRow.RowState = DataRowState.Deleted Then Exit Sub

        ' The title is normalised by Language.StandardText, including digit shapes when the global
        ' setting asks for it.
        ActiveRow.Title = Language.StandardText(frm.txtTitle.Text.Trim, False, AppConfig.Global.ChangeDigitShapes)
        ActiveMainRow.Title = ActiveRow.Title
        ActiveRow.Description = ""
        For Each frRow In frm.dtAccounts
            ' Each dialog row adds one term; for example, 12.5 with IDs 1,2,3,4 and type 1 gives
            ' 12.50(1,2,3,4,1).
            ActiveRow.Description &=
            frRow.ChequeValue.ToString("N2") & "(" & frRow.TotalID & "," & _
             frRow.ControlID & "," & _
             frRow.DetailID1 & "," & _
             frRow.DetailID2 & "," & _
             frRow.Type & ")"
        Next
        ' The value is computed from the full text before the 3000-character cut below.
        ActiveMainRow.Value = ComputeValues(ActiveRow.Description)
        If ActiveRow.Description.Length > 3000 Then
            ActiveRow.Description = ActiveRow.Description.Substring(0, 3000)
        End If
    End Sub

    ''' <summary>
    ''' Returns False when there is no usable ActiveRow or the text fails to parse. Returns True
    ''' after a full parse or when the Description is empty.
    ''' </summary>
    Private Function LoadItems() As Boolean
        Dim ss As Integer
        Dim pos As Integer = 0
        Dim str As String
        If ActiveRow Is Nothing OrElse ActiveRow.RowState = DataRowState.Detached _
                OrElse ActiveRow.RowState = DataRowState.Deleted Then Exit Function
        frm.txtTitle.Text = ActiveRow.Title.Trim
        frm.dtAccounts.Clear()
        ' An empty Description opens the dialog with its title filled and no account rows.
        If ActiveRow.Description.Trim.Length = 0 Then Return True

        str = ActiveRow.Description


        Try
            Dim frRow As dsDoc.AccChequeAccountsRow
            ' Reads terms from left to right with pos at the start of each term; at most 50 terms
            ' are read.
            For i As Integer = 1 To 50
                frRow = frm.dtAccounts.NewAccChequeAccountsRow
                frRow.Type = 0
                ss = str.IndexOf("(", pos)
                frRow.ChequeValue = Decimal.Parse(str.Substring(pos, ss - pos))

                pos = ss + 1
                ss = str.IndexOf(",", pos)
                frRow.TotalID = Long.Parse(str.Substring(pos, ss - pos))

                pos = ss + 1
                ss = str.IndexOf(",", pos)
                frRow.ControlID = Long.Parse(str.Substring(pos, ss - pos))

                pos = ss + 1
                ss = str.IndexOf(",", pos)
                frRow.DetailID1 = Long.Parse(str.Substring(pos, ss - pos))

                pos = ss + 1
                ss = str.IndexOf(",", pos)
                ' If the next comma is missing or lies after this term's closing parenthesis, the
                ' term has only four IDs and Type stays 0. In 5(1,2,3,4)7(…, the first comma after
                ' pos falls inside the next term, so 4 is read up to ")".
                If ss < 0 OrElse ss > str.IndexOf(")", pos) Then
                    ss = str.IndexOf(")", pos)
                Else
                    frRow.Type = -1
                End If
                frRow.DetailID2 = Long.Parse(str.Substring(pos, ss - pos))

                pos = ss + 1
                ' Five-field term: the Type is read up to the closing parenthesis.
                If frRow.Type = -1 Then 'جدید
                    ss = str.IndexOf(")", pos)
                    If ss > 0 Then
                        frRow.Type = Integer.Parse(str.Substring(pos, ss - pos))
                        pos = ss + 1
                    Else
                        frRow.Type = 0
                    End If
                End If

                ' Dialog rows get IDs 1, 2, 3 … in parse order.
                frRow.ID = i
                frm.dtAccounts.AddAccChequeAccountsRow(frRow)
                ' Stops once the closing parenthesis of the last term has been consumed.
                If pos >= str.Length Then Exit For
            Next
            Return True
        Catch ex As Exception
            ' The error message shows the whole raw text so the broken term can be found.
            azExceptionShow.Show(ex, "", "خطا در پردازش مقادیر" & vbCrLf & str)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Parses the same format as LoadItems and sums a percentage of account amounts for each term.
    ''' An empty string gives 0. On a parse error it shows a message and returns Nothing, which is 0
    ''' for Decimal.
    ''' </summary>
    Public Shared Function ComputeValues(ByVal s As String) As Decimal
        Dim ss As Integer
        Dim pos As Integer = 0
        Dim bed As Decimal, bes As Decimal
        Dim an As Decimal = 0
        If s.Trim.Length = 0 Then Return an

        Try
            Dim fr As Long, fi As Long, par As Long, det As Long, pr As Integer
            Dim zarib As Decimal
            For i As Integer = 1 To 50
                pr = 0
                ss = s.IndexOf("(", pos)
                zarib = Decimal.Parse(s.Substring(pos, ss - pos))

                pos = ss + 1
                ss = s.IndexOf(",", pos)
                fr = Long.Parse(s.Substring(pos, ss - pos))

                pos = ss + 1
                ss = s.IndexOf(",", pos)
                fi = Long.Parse(s.Substring(pos, ss - pos))

                pos = ss + 1
                ss = s.IndexOf(",", pos)
                par = Long.Parse(s.Substring(pos, ss - pos))

                pos = ss + 1
                ss = s.IndexOf(",", pos)
                If ss < 0 OrElse ss > s.IndexOf(")", pos) Then
                    ss = s.IndexOf(")", pos)
                Else
                    pr = -1
                End If
                det = Long.Parse(s.Substring(pos, ss - pos))

                pos = ss + 1
                If pr = -1 Then 'جدید
                    ss = s.IndexOf(")", pos)
                    If ss > 0 Then
                        pr = Integer.Parse(s.Substring(pos, ss - pos))
                        pos = ss + 1
                    Else
                        pr = 0
                    End If
                End If

                ' The four parsed IDs are passed to FindValues, and the amounts it leaves in bes
                ' and bed are used below.
                FindValues(Nothing, fr, fi, par, det, bes, bed, False)
                ' Type 1 takes bes, type 2 takes bed, and any other type takes bed − bes, each
                ' scaled by zarib percent. With zarib 50, bed 1000, bes 400 and type 0, the term
                ' adds (1000 − 400) × 50 / 100 = 300.
                If pr = 1 Then
                    an += bes * zarib / 100
                ElseIf pr = 2 Then
                    an += bed * zarib / 100
                Else
                    an += (bed - bes) * zarib / 100
                End If
                If pos >= s.Length Then Exit For
            Next
            Return an
        Catch ex As Exception
            azExceptionShow.Show(ex, "", "خطا در پردازش مقادیر" & vbCrLf & s)
            Return Nothing
        End Try
    End Function

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Both rows are created before the dialog opens so that SaveItems has a stored row and a
        ' display row to fill; OrderBy is the current row count.
        ActiveRow = dsoApp.SmallLists.AddSmallListsRow(10, "", dtMain.Count, "")
        ActiveMainRow = dtMain.AddTitleVaueRow("", dtMain.Count, 0)
        If frm Is Nothing OrElse frm.IsDisposed Then
            frm = New DefineComputedAccount
        End If
        frm.Owner = Me
        frm.dtAccounts.Clear()
        frm.txtTitle.Text = ""

        ' Only OK copies the dialog contents into the new rows and writes SmallLists.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveItems()
            daSmallLists.Update(dsoApp.SmallLists)
        End If
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Dim r As dsApplication.SmallListsRow
        If ActiveRow Is Nothing OrElse ActiveRow.RowState = DataRowState.Detached _
                OrElse ActiveRow.RowState = DataRowState.Deleted Then
            Exit Sub
        End If
        If frm Is Nothing OrElse frm.IsDisposed Then
            frm = New DefineComputedAccount
        End If
        frm.Owner = Me
        ' Short-circuit: the dialog is shown only if the Description parsed.
        If LoadItems() AndAlso frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveItems()

            Try

                daSmallLists.Update(dsoApp.SmallLists)
                ' Re-matches the current grid row after the write, because the title may have
                ' changed.
                grdMain_CurrentCellChanged(sender, e)
            Finally

                ' Runs even when the update throws, clearing row errors left on any SmallLists
                ' row.
                For Each r In dsoApp.SmallLists.Rows
                    If r.HasErrors Then r.ClearErrors()
                Next
            End Try
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If ActiveRow Is Nothing OrElse ActiveRow.RowState = DataRowState.Detached _
                OrElse ActiveRow.RowState = DataRowState.Deleted Then Exit Sub
        ' No is the default button, so pressing Enter keeps the row.
        If AzMsgBox.Show("آیا می‌خواهید ردیف «" & ActiveRow.Title & "» را حذف نمایید؟", "حذف", _
                  Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ' Removes the stored row, drops its display row, then writes the deletion.
            Common.DeleteRow(ActiveRow)
            dtMain.RemoveTitleVaueRow(ActiveMainRow)
            daSmallLists.Update(dsoApp.SmallLists)
        End If
    End Sub

    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            Dim ht As DataGridView.HitTestInfo
            ht = grdMain.HitTest(grdMain.PointToClient(MousePosition).X, grdMain.PointToClient(MousePosition).Y)
            ' Double-clicks outside a cell or on a column bound to "selected" are ignored.
            If ht.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(ht.ColumnIndex).DataPropertyName.ToLower = "selected" Then
                Exit Sub
            End If

        End If
        ' Refreshes the active pair from the current grid row before editing it.
        grdMain_CurrentCellChanged(sender, e)
        btnModify_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each menu item forwards to the button handler with the same action.
    ''' </summary>
    Private Sub miUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUpdate.Click
        btnModify_Click(sender, e)
    End Sub

    Private Sub miNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miNew.Click
        btnNew_Click(sender, e)
    End Sub

    Private Sub miDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDelete.Click
        btnDelete_Click(sender, e)
    End Sub

    Private Sub miEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEnd.Click
        btnEnd_Click(sender, e)
    End Sub

End Class
