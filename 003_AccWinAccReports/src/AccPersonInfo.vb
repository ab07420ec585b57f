Imports AccWin.AccTools
Imports FenletorLib
''' <summary>
''' The person information of an account (its row of SharedData.dsoAccounts.AccPersonInfo, kept by
''' the account's level (Type) and ID): shown, and with Enabled edited and saved.
''' </summary>
Public Class AccPersonInfo
    ''' <summary>
    ''' Each name is both a column of the person-info table and, with "txt" put in front, a text box
    ''' in tlpFields. A name missing from either side makes the lookups below return Nothing and
    ''' fail.
    ''' </summary>
    Private Shared ReadOnly Fields() As String = {"Name", "FinancialCode", "Tel1", "Tel2", "Mobile", "Fax", "Address", "Description"}
    ''' <summary>
    ''' Stays Nothing until LoadData finds a matching row. btnUpdate_Click then either edits that
    ''' row or creates and adds a new one.
    ''' </summary>
    Private ActiveRow As DataRow
    Private _AccID As Long
    Private _AccType As Short

    ''' <summary>Row is the account's ID (a Long) or a row with an "ID" column; AccType is its level.</summary>
    Public Overloads Function Show(ByVal Row As Object, ByVal AccType As Short, ByVal AccTitle As String, ByVal AccCode As String, ByVal Enabled As Boolean) As DialogResult
        lblAccount.Text = AccTitle
        lblCode.Text = AccCode
        ' A DataRow gives its "ID" column. Any other object must convert to Long.
        If TypeOf Row Is DataRow Then _AccID = CLng(CType(Row, DataRow)("ID")) Else _AccID = CLng(Row)
        _AccType = AccType
        ' With Enabled false, every field is read-only and saving is disabled, so the dialog only
        ' displays.
        For Each f As String In Fields
            CType(tlpFields.Controls("txt" & f), TextBox).ReadOnly = Not Enabled
        Next
        btnUpdate.Enabled = Enabled
        ' Must run after _AccID and _AccType are set, because LoadData matches rows against them.
        LoadData()
        Return ShowDialog()
    End Function

    Private Sub LoadData()
        ActiveRow = Nothing
        Dim Table As DataTable = SharedData.dsoAccounts.AccPersonInfo
        ' The whole table is scanned. Deleted rows are skipped because their values cannot be
        ' read, and if several rows match, the last one wins.
        For Each r As DataRow In Table.Rows
            If r.RowState <> DataRowState.Deleted AndAlso CInt(r("Type")) = _AccType AndAlso CLng(r("AccID")) = _AccID Then ActiveRow = r
        Next
        For Each f As String In Fields
            ' No matching row and a null column both show an empty box.
            If ActiveRow Is Nothing OrElse ActiveRow.IsNull(f) Then
                tlpFields.Controls("txt" & f).Text = ""
            Else
                tlpFields.Controls("txt" & f).Text = CStr(ActiveRow(f)).Trim
            End If
        Next
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdate.Click
        Try
            Dim Table As DataTable = SharedData.dsoAccounts.AccPersonInfo
            ' On the first save a new row keyed by type and ID is added. ActiveRow then holds it,
            ' so a second save edits that row instead of adding another.
            If ActiveRow Is Nothing Then
                ActiveRow = Table.NewRow
                ActiveRow("Type") = _AccType
                ActiveRow("AccID") = _AccID
                Table.Rows.Add(ActiveRow)
            End If
            For Each f As String In Fields
                Dim Text As String = tlpFields.Controls("txt" & f).Text.Trim
                ' Blank or whitespace-only text is stored as null, which LoadData shows as empty
                ' again.
                If Text = "" Then
                    ActiveRow(f) = DBNull.Value
                Else
                    ActiveRow(f) = Language.StandardText(Text, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
            Next
            ' Update writes every pending change of the shared table, not only this row.
            SharedData.daPersonInfo.Update(Table)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            azExceptionShow.Show(ex)
        End Try
    End Sub
End Class
