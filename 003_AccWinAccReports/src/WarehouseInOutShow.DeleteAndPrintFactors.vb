' Lets an administrator permanently delete the warehouse in/out forms ticked in the grid, and
' sends both print-factor buttons to an under-construction notice. Deletion checks the Windows
' Administrator role first, then the grid selection, then a Yes/No warning, and only then deletes
' each selected row through one shared Warehouse instance before reloading the list.
Imports AccWinData
Imports FenletorLib
Partial Public Class WarehouseInOutShow
    Inherits AccWin.AccTools.BaseFormKryp

    Private Sub btnDeleteSelected_Click(sender As Object, e As EventArgs) Handles btnDeleteSelected.Click
        ' The check uses the current Windows principal's built-in Administrator role, and it runs
        ' before the selection or the confirmation are looked at.
        If Not My.User.IsInRole(Microsoft.VisualBasic.ApplicationServices.BuiltInRole.Administrator) Then
            AzMsgBox.Show("این امکان فقط برای کاربران با دسترسی «مدیر» است.")
        ElseIf grdMain.IsAnySelected Then
            If AzMsgBox.Show("آیا می‌خواهید تعداد «" & grdMain.SelectedCount.ToString & "» فرم انتخاب شده " & vbCrLf &
                                    " <RED><B>به صورت کامل و به همراه اسناد و فاکتورهای مربوط (در صورت وجود) حذف شوند؟</B></RED>" & vbCrLf &
                                    vbCrLf &
                                    "<RED>در صورت تایید امکان برگرداندن رسید/حواله‌ها وجود ندارد.</RED>" & vbCrLf &
                                    vbCrLf &
                                    "<GRN>توجه: قبل از ادامه، کاربران دیگر از سیستم خارج شوند.</GRN>" & vbCrLf,
                                    "دقت نمایید", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Using _deleteAccess As New Warehouse
                    ' The filter expression "Selected" returns the dataset rows whose Selected
                    ' column is true, so the rows come from the bound table rather than from grid
                    ' cells.
                    Dim dv() = CType(dsMain.ViwAccWarehouse, Global.System.Data.DataTable).Select("Selected")
                    For i = 0 To dv.Length - 1
                        Dim item As dsReports2.ViwAccWarehouseRow = CType(dv(i), dsReports2.ViwAccWarehouseRow)
                        ' The wait message is refreshed for each row with its in/out kind and
                        ' number.
                        WaitMessage.Show("در حال حذف " & item.InOrOut & " شماره " & CStr(item.Number) & "...", "")
                        _deleteAccess.DeleteFull(item.WarehouseID, False)
                    Next i
                End Using
                ' The wait message is hidden only after the Using block has disposed the Warehouse
                ' instance. The list is then reloaded so that the deleted forms disappear.
                WaitMessage.Hide()
                RefreshList()
            End If
        Else
            AzMsgBox.Show("برای حذف، موارد مورد نظر را انتخاب کنید.")
        End If
    End Sub

    Private Sub btnPrintFactor_Click(sender As Object, e As EventArgs) Handles btnPrintFactors.Click, btnPrintFactorsPreview.Click
        ' Both the print and preview buttons share this handler.
        Call AzMsgBox.ShowUnderConstruction()
    End Sub
End Class
