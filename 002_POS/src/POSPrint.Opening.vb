' Prepares one point-of-sale record for printing, then either opens the print form or prints
' without showing it. The ShowDialog overload chooses the sale row. It uses the caller's row, or
' in define mode with no row it loads the first stored sale into dsMain. It then fills
' dsDefinition with the type-50 small lists and rewrites each detail line's printed code according
' to the configured code type. Last, it stores the define and direct-print flags in form fields
' and either runs the load handler and clicks Print, or opens the modal dialog.
Imports System.Drawing.Printing
Imports FenletorLib
Imports AccData
Imports AccWin.AccTools
Imports AccWinData
Imports AccWinData.dsReportTitleTableAdapters
Imports AccWin.AccTools.Common

Partial Public Class POSPrint
    Inherits AccWin.AccTools.BaseForm

    Public Overloads Function ShowDialog(ByVal POSRow As dsPOS.POSMainRow, ByVal IsDefine As Boolean, Optional ByVal DirectPrint As Boolean = False) As Windows.Forms.DialogResult
        ' In define mode without a row, the first saved sale serves as a sample. A null row
        ' outside define mode cancels instead.
        If POSRow Is Nothing AndAlso IsDefine Then

            Dim mainID As Long = 0
            Using POSDA As New POSData
                mainID = POSDA.GetFirstID()

                ' A first ID of 0 is taken to mean no sale is stored, so the user is asked to make
                ' one first.
                If mainID = 0 Then
                    AzMsgBox.Show("جهت نمايش نمونه، يك فروش انجام دهيد." & vbCrLf & _
                                  "براي نمايش نمونه از اولين فروش استفاده مي‌شود. ", "عدم وجود اطلاعات كافي")
                    Return Windows.Forms.DialogResult.Cancel
                End If

                POSDA.FillByID(mainID, Me.dsMain, False, False)
            End Using

            ' Limits the detail view to the lines of the loaded sample sale.
            Me.dsMain.ViwPOSDetail.DefaultView.RowFilter = "MainID=" & mainID
            Me.MainRow = Me.dsMain.POSMain.FindByID(mainID)
            ' Any failure while looking up the customer is swallowed so the sample still opens. An
            ' account that is not found gets a placeholder name.
            Try
                Dim accRow As dsAccounts.AccListRow = SharedData.FindAccListRow(Me.MainRow.PersonTotalID, Me.MainRow.PersonControlID, Me.MainRow.PersonDetailID1, Me.MainRow.PersonDetailID2, False, False)
                If accRow IsNot Nothing Then
                    Me.MainRow.PersonName = accRow.Title

                Else
                    Me.MainRow.PersonName = "«نامشخص»"

                End If
            Catch ex As Exception

            End Try
        ElseIf POSRow Is Nothing Then
            Return Windows.Forms.DialogResult.Cancel
        Else
            Me.MainRow = POSRow
        End If
        ' The shared adapter's query is saved here and restored in Finally. Other users of
        ' daSmallLists then keep their query, even if the fill throws.
        Dim SelectCommand As String = SharedData.daSmallLists.SelectCommand.CommandText
        Try
            SharedData.daSmallLists.SelectCommand.CommandText = "Select * from SmallLists with(nolock) where Type=50"
            Me.dsDefinition.Clear()
            SharedData.daSmallLists.Fill(Me.dsDefinition)
        Catch ex As Exception
            azExceptionShow.Show(ex, "", "")
            ReportErrors(ex, "", True)
        Finally
            SharedData.daSmallLists.SelectCommand.CommandText = SelectCommand


        End Try

        ' With a code type set, a line keeps its current code unless its product has a non-null
        ' code of that type. Lines with no account or warehouse info are left unchanged.
        If SharedData.AppConfig.POS.PrintCodeType <> AccTypes.CodeTypes.None Then
            For Each row As dsPOS.ViwPOSDetailRow In Me.MainRow.GetViwPOSDetailRows
                Dim SelRow As dsAccounts.AccListRow = SharedData.FindAccListRow(row.OrderTotalID, row.OrderControlID, row.OrderDetailID1, row.OrderDetailID2, True, False)
                If SelRow Is Nothing Then
                    Continue For
                End If
                Dim prdRow As dsAccounts.AccWarehouseInfoRow = GetWarehouseInfo(SelRow)
                If prdRow Is Nothing Then
                    Continue For
                End If
                Select Case SharedData.AppConfig.POS.PrintCodeType
                    Case AccTypes.CodeTypes.BarCode
                        If prdRow.IsBarCodeNull = False Then
                            row.OrderCode = prdRow.BarCode
                        End If
                    Case AccTypes.CodeTypes.IranCode
                        If prdRow.IsIranCodeNull = False Then
                            row.OrderCode = prdRow.IranCode
                        End If
                    Case AccTypes.CodeTypes.StandardCode
                        If prdRow.IsStandardCodeNull = False Then
                            row.OrderCode = prdRow.StandardCode
                        End If
                End Select
            Next
        Else
            For Each row As dsPOS.ViwPOSDetailRow In Me.MainRow.GetViwPOSDetailRows
                Dim SelRow As dsAccounts.AccListRow = SharedData.FindAccListRow(row.OrderTotalID, row.OrderControlID, row.OrderDetailID1, row.OrderDetailID2, True, False)
                If SelRow Is Nothing Then
                    row.OrderTitle = ""
                    row.OrderCode = ""
                Else
                    row.OrderTitle = SelRow.Title
                    row.OrderTitle = SelRow.Title
                    ' Removes the Unicode left-to-right and right-to-left embedding marks from the
                    ' account code.
                    row.OrderCode = SelRow.Code.Replace(ChrW(&H202A), "")
                    row.OrderCode = row.OrderCode.Replace(ChrW(&H202B), "")

                    ' Keeps only the last CodeLen characters. For example, "1-02-0345" with
                    ' CodeLen 7 becomes "02-0345", and its dashes are then replaced with the
                    ' common separator.
                    If row.OrderCode.Length > SharedData.AppConfig.POS.CodeLen Then
                        row.OrderCode = row.OrderCode.Substring(row.OrderCode.Length - SharedData.AppConfig.POS.CodeLen)
                    End If
                    row.OrderCode = row.OrderCode.Replace("-", Common.CodeSeparator)
                End If
            Next
        End If

        ' These flags are set before the load handler and Print run, so both see the values from
        ' this call.
        DefinePOS = IsDefine
        _DirectPrint = DirectPrint

        If DirectPrint Then
            ' The form is never shown on this path, so its load handler is called by hand with
            ' null arguments before Print is clicked. No explicit result is returned here.
            POSPrint_Load(Nothing, Nothing)
            btnPrint.PerformClick()
        Else
            Return ShowDialog()
        End If


    End Function

    ''' <summary>
    ''' Closing the form ends the modal ShowDialog opened above.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
