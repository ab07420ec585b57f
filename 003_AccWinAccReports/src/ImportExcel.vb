' Provides a dialog that copies rows from an Excel worksheet into a caller-supplied DataTable.
' ShowDialog stores the target table, then the user picks a file, and RefreshSheets opens it
' through Excel interop and lists its sheets. Choosing a sheet runs RefreshList, which fills a
' mapping table with one row per non-empty column. On OK, mapped columns of each qualifying
' worksheet row are written into the target table. The Excel application and workbook fields are
' shared by these steps and released by CloseExcel on reopen and on dispose.
Imports System.Reflection
Imports FenletorLib
Imports Microsoft.Office.Interop
Public Class ImportExcel
    Dim dtTo As DataTable

    ''' <summary>
    ''' Hides the base ShowDialog so the target table is known before the form opens; its column
    ''' captions become the choices for the destination column in the mapping grid.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal dt As DataTable) As System.Windows.Forms.DialogResult
        dtTo = dt
        For Each dc As DataColumn In dtTo.Columns
            dgcToColumn.Items.Add(dc.Caption)
        Next
        Return MyBase.ShowDialog()
    End Function

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim od As New OpenFileDialog
        od.CheckFileExists = True
        od.CheckPathExists = True
        od.FileName = "*.xls"
        od.Title = "انتخاب فايل برای دریافت"
        od.DefaultExt = "xls"
        od.Filter = "Excel 2003(*.xls)|*.xls|Excel 2007(*.xlsx)|*.xlsx"
        ' The keyboard layout is switched to Farsi only while the file dialog is open and restored
        ' to English afterwards, even if the user cancels.
        Language.Keyboard = Language.Keyboards.FarsiKB
        Dim dlgResult As System.Windows.Forms.DialogResult = od.ShowDialog()
        Language.Keyboard = Language.Keyboards.EnglishKB
        If dlgResult <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        txtFilePath.Text = od.FileName
        RefreshSheets()
    End Sub

    Dim MyExcelApp As Excel.Application = Nothing
    Dim MyWorkbook As Excel.Workbook = Nothing
    ''' <summary>
    ''' The workbook is closed without saving before Excel quits, and both fields are cleared so a
    ''' later call or reopen does not touch released objects.
    ''' </summary>
    Private Sub CloseExcel()
        If MyWorkbook IsNot Nothing Then
            MyWorkbook.Close(False)
            MyWorkbook = Nothing
        End If
        If MyExcelApp IsNot Nothing Then
            MyExcelApp.Quit()
            MyExcelApp = Nothing
        End If
    End Sub
    Private Sub RefreshSheets()
        If txtFilePath.Text.Trim.Length <= 0 Then
            AzMsgBox.Show("لطفاً فايل را مشخص كنيد")
            Exit Sub
        End If
        WaitMessage.Show("در حال پردازش فايل داده شده...", "")
        CloseExcel()
        ' A previous Excel instance is closed first, so only one application and workbook are held
        ' at a time; the third Open argument opens the file read-only.
        MyExcelApp = New Excel.Application
        MyWorkbook = MyExcelApp.Workbooks.Open(txtFilePath.Text.Trim, Missing.Value, True, Missing.Value, Missing.Value, _
                                               Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value)
        If MyWorkbook.Sheets.Count < 1 Then
            WaitMessage.Hide()
            AzMsgBox.Show("در فایل اکسل انتخاب شده، «شیت» وجود ندارد.")
            Return
        End If
        cbSheets.Items.Clear()
        For Each ws As Excel._Worksheet In MyWorkbook.Sheets
            cbSheets.Items.Add(ws.Name)
        Next
        ' After Clear the index is -1, so selecting 0 raises SelectedIndexChanged and builds the
        ' column list for the first sheet.
        cbSheets.SelectedIndex = 0
        WaitMessage.Hide()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshSheets()
    End Sub

    Private Sub cbSheets_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSheets.SelectedIndexChanged
        ' Excel sheet indexes are 1-based, so combo index 0 maps to sheet 1.
        RefreshList(cbSheets.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Builds one mapping row per used column with its title, type, longest text and Excel column
    ''' number; columns whose scanned cells are all empty are removed.
    ''' </summary>
    Private Sub RefreshList(ByVal Sheet As Integer)
        Dim ws As Excel._Worksheet = MyWorkbook.Sheets(Sheet)
        DsImportExcel.ImportExcel.Clear()

        Dim MyExcelRange As Excel.Range
        Dim TitleRow As Integer = txtTitleRow.Value
        If TitleRow < 1 Then
            TitleRow = 1
        End If
        For I As Integer = 1 To ws.UsedRange.Columns.Count
            MyExcelRange = ws.Cells(TitleRow, I)
            Dim irr As dsImportExcel.ImportExcelRow
            Dim sTitle As String = MyExcelRange.Text
            Dim MLen As Integer = 0

            If sTitle.Trim.Length < 1 Then
                sTitle = "Col" & I.ToString("N0")
            End If
            irr = DsImportExcel.ImportExcel.AddImportExcelRow(True, sTitle, MyExcelRange.Text.ToString, "عدد", 10, "", I)

            ' Scan range example: title row 2 and max rows 10 give rows 2 to 12, capped at the
            ' used row count; the title cell is included, so it also affects type and length.
            Dim rMaxRow As Integer = txtMaxRow.Value + txtTitleRow.Value
            If rMaxRow > ws.UsedRange.Rows.Count Then
                rMaxRow = ws.UsedRange.Rows.Count
            End If

            For R As Integer = TitleRow To rMaxRow
                MyExcelRange = ws.Cells(R, I)
                ' A single non-numeric cell, including the title, switches the column to the
                ' second type label.
                If Not IsNumeric(MyExcelRange.Text) Then
                    irr.Type = "متن"
                End If
                ' FirstValue ends up holding the longest text seen, not the first row's value.
                If MLen < CStr(MyExcelRange.Text).Length Then
                    MLen = CStr(MyExcelRange.Text).Length
                    irr.FirstValue = CStr(MyExcelRange.Text)
                End If
            Next
            If MLen > 0 Then
                irr.MaxLen = MLen
            Else
                DsImportExcel.ImportExcel.RemoveImportExcelRow(irr)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies only rows that are selected and have a destination column, and only for worksheet
    ''' rows whose base column cell is not empty.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If cbSheets.SelectedIndex < 0 Then
            AzMsgBox.Show("شیت تعیین نشده است.", "توجه")
            Return
        End If
        Dim RowCnt As Integer = 0
        For Each irr As dsImportExcel.ImportExcelRow In DsImportExcel.ImportExcel
            If irr.Selected AndAlso irr.ToColumn <> "" Then
                RowCnt += 1
            End If
        Next
        If RowCnt < 1 Then
            AzMsgBox.Show("اطلاعاتی برای دریافت وجود ندارد." & vbCr & _
                          "فقط سطرهایی که انتخاب شده باشند و همزمان در ستون «منتقل شوند به» خالی نباشد، انتقال می‌یابند." & vbCr & _
                          "هیچ سطری این دو شرط را نداشت.", "توجه")
            Return
        End If
        Dim pwm As New ProgressWaitMessage("در حال پردازش نهایی")
        pwm.Maximum = 10
        pwm.Value = 1
        pwm.Show()
        Try
        Dim ws As Excel._Worksheet = MyWorkbook.Sheets(cbSheets.SelectedIndex + 1)
        pwm.Value = 2
        pwm.Value = 3


        ' Setting DialogResult here closes the modal form once this handler returns, after the
        ' copy loop has finished.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' With 100 used rows the maximum is 133 and the value starts at 30, so one step per
        ' scanned row stays within the maximum.
        pwm.Maximum = 3 + ws.UsedRange.Rows.Count * 1.3
        pwm.Value = ws.UsedRange.Rows.Count * 0.3

        For R As Integer = txtTitleRow.Value + 1 To ws.UsedRange.Rows.Count
            pwm.AddOne()
            If CType(ws.Cells(R, txtBaseCol.Value), Excel.Range).Text.ToString.Length >= 1 Then
                Dim dr As DataRow = dtTo.NewRow
                Dim BaseColPass As Boolean = False
                If R > txtTitleRow.Value Then
                    For Each irr As dsImportExcel.ImportExcelRow In DsImportExcel.ImportExcel
                        If irr.Selected = True AndAlso irr.ToColumn <> "" Then
                            Dim value As String = CStr(CType(ws.Cells(R, irr.ExcelCol), Excel.Range).Text)
                            ' Text longer than a limited column is cut, e.g. MaxLength 5 turns
                            ' "abcdefg" into "abcde".
                            If dtTo.Columns(irr.ToColumn).MaxLength > 0 AndAlso value.Length > dtTo.Columns(irr.ToColumn).MaxLength Then
                                value = value.Substring(0, dtTo.Columns(irr.ToColumn).MaxLength)
                            End If


                            dr(irr.ToColumn) = value
                            ' A row is added only if at least one mapped value is longer than one
                            ' character, so rows holding only single-character values are dropped.
                            If value.Length > 1 Then
                                BaseColPass = True
                            End If
                        End If
                    Next
                End If
                If BaseColPass Then
                    dtTo.Rows.Add(dr)
                End If
            End If
        Next
        Finally
            pwm.Dispose()
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub ImportExcel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ImportExcel_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Releases the Excel process held by the form when the form is disposed.
        CloseExcel()
    End Sub
End Class
