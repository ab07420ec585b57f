' Prepares this print form for one invoice row or for a batch of rows, then shows it modally. Both
' ShowDialog overloads follow the same steps: reset the page selector, choose DefineTypeAdd from
' Number, set MainRow, strip <<...>> markup from its Description, and reload SmallLists entries of
' types 20 to 29 into dsDefinition. They may then overwrite each detail row's OrderCode with the
' configured code kind, and finally record DefineType and DefineFactor before calling the base
' ShowDialog. Closing the form replaces the shared configuration object and saves it.
Imports AccWinData
Imports AccWinData.dsFactor.AccFactorDataTable
Imports AccWinData.dsFactor.AccFactorDetailDataTable
Imports AccWinData.dsFactor.ViwAccFactorDetailDataTable
Imports AccWin.AccTools
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

Partial Public Class FactorPrint
    Inherits AccTools.BaseFormRad

    Private WithEvents pnlPaper As System.Windows.Forms.Panel

#Region "Variable Definition"

#End Region
    ''' <summary>
    ''' Shows one invoice. When FactorRow is Nothing and IsDefine is True, it loads the first stored
    ''' invoice of Type as a sample. It returns Cancel when no such invoice exists, or when
    ''' FactorRow is Nothing and IsDefine is False.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal FactorRow As dsFactor.AccFactorRow, ByVal IsDefine As Boolean, Optional ByVal Type As AccTools.AccTypes.FactorType = AccTools.AccTypes.FactorType.Sell, Optional ByVal AutoPrint As Boolean = False, Optional ByVal Number As Integer = 1) As DialogResult
        IsAutoPrint = AutoPrint
        Me.cbPageNumber.Items.Clear()
        Me.cbPageNumber.Items.Add("صفحه 1")
        Me.cbPageNumber.SelectedIndex = 0

        ' Only Number = 2 selects 26; any other value, for example 1 or 3, gives 20.
        If Number = 2 Then
            DefineTypeAdd = 26
        Else
            DefineTypeAdd = 20
        End If


        If FactorRow Is Nothing Then
            If IsDefine Then
                Dim id As Long = 0
                Using frm As New Factor
                    ' A returned id of 0 means nothing of this Type is stored. Types without a
                    ' message branch below still return Cancel, just silently.
                    id = frm.GetFirstID(Type)
                    If id = 0 Then
                        If Type = AccTools.AccTypes.FactorType.Sell Then
                            FenletorLib.AzMsgBox.Show("جهت نمایش نمونه فاكتور فروش، از اولین فاكتور موجود استفاده می‌شود." & vbNewLine & "لذا باید حداقل یك «فاكتور» ذخیره كرده باشید. ", "عدم وجود اطلاعات كافی")
                        ElseIf Type = AccTools.AccTypes.FactorType.سایر_فروش Then
                            FenletorLib.AzMsgBox.Show("جهت نمایش نمونه فاكتور فروش، از اولین فاكتور سایر فروش‌ها موجود استفاده می‌شود." & vbNewLine & "لذا باید حداقل یك «فاكتور» ذخیره كرده باشید. ", "عدم وجود اطلاعات كافی")
                        ElseIf Type = AccTools.AccTypes.FactorType.ReturnFactor Then
                            FenletorLib.AzMsgBox.Show("جهت نمایش نمونه برگشت از فروش، از اولین برگشت از فروش موجود استفاده می‌شود." & vbNewLine & "لذا باید حداقل یك «برگشت از فروش» ذخیره كرده باشید. ", "عدم وجود اطلاعات كافی")
                        ElseIf Type = AccTools.AccTypes.FactorType.Pish Then
                            FenletorLib.AzMsgBox.Show("جهت نمایش نمونه پیش فاكتور، از اولین پیش فاكتور موجود استفاده می‌شود." & vbNewLine & "لذا باید حداقل یك «پیش فاكتور» ذخیره كرده باشید. ", "عدم وجود اطلاعات كافی")
                        ElseIf Type = AccTools.AccTypes.FactorType.Buy Then
                            FenletorLib.AzMsgBox.Show("جهت نمایش نمونه پیش فاكتور، از اولین فاكتور خرید موجود استفاده می‌شود." & vbNewLine & "لذا باید حداقل یك «پیش فاكتور» ذخیره كرده باشید. ", "عدم وجود اطلاعات كافی")
                        End If
                        Return DialogResult.Cancel
                    End If
                    ' FillByID puts the invoice into dsMain. The row filter then limits the detail
                    ' view to this invoice, and FindByID relies on that fill having added the row.
                    frm.FillByID(id, dsMain, False, False)
                End Using
                dsMain.ViwAccFactorDetail.DefaultView.RowFilter = "FactorID=" & id
                MainRow = dsMain.AccFactor.FindByID(id)
                ' If the account lookup returns Nothing, reading Title throws, the exception is
                ' swallowed, and PersonName keeps its previous value.
                Try
                    MainRow.PersonName = AccTools.SharedData.FindAccListRow(MainRow.PersonTotalID, MainRow.PersonControlID, MainRow.PersonDetailID1, MainRow.PersonDetailID2, False, False).Title
                Catch ex As Exception

                End Try
            Else
                Return DialogResult.Cancel
            End If
        Else
            MainRow = FactorRow
        End If
        ' Both patterns are greedy and do not cross line breaks. For example, "a<<x>>b<<y>>c"
        ' becomes "ac", so the text between two markers on the same line is removed too. Markers
        ' on different lines are left in place.
        If MainRow.Description.Contains("<<<") Then
            MainRow.Description = Regex.Replace(MainRow.Description, "<<<.*>>>", "")
        End If
        If MainRow.Description.Contains("<<") Then
            MainRow.Description = Regex.Replace(MainRow.Description, "<<.*>>", "")
        End If
        ' Only a supplied row with a stored Type overrides the Type argument. In the sample path
        ' the argument is kept.
        If Not FactorRow Is Nothing AndAlso Not FactorRow.IsTypeNull Then Type = DirectCast(FactorRow.Type, AccTools.AccTypes.FactorType)

        ' The shared adapter's query is swapped temporarily. Finally restores it even when Fill
        ' fails, so other callers of daSmallLists keep their own query. After an error the dialog
        ' still opens, with dsDefinition left cleared.
        Dim cmdText As String = SharedData.daSmallLists.SelectCommand.CommandText
        Try
            SharedData.daSmallLists.SelectCommand.CommandText = "Select * from SmallLists with(nolock) where Type>=20 and Type <30"
            dsDefinition.Clear()
            SharedData.daSmallLists.Fill(dsDefinition)
        Catch ex As Exception
            FenletorLib.azExceptionShow.Show(ex, "خطا", "امكان خواندن اطلاعات وجود ندارد. با تهیه كننده سیستم تماس بگیرید.")
            AccTools.Common.ReportErrors(ex, "", True)
        Finally
            SharedData.daSmallLists.SelectCommand.CommandText = cmdText
        End Try
        ' With the Default print code setting, the OrderCode rewrite is skipped entirely.
        If SharedData.AppConfig.Factor.PrintAccCode = AccTools.AccConfigurationValues.FactorPrintCodeType.Default Then GoTo J
        For Each row As dsFactor.ViwAccFactorDetailRow In MainRow.GetViwAccFactorDetailRows
            ' Detail rows without a matching account or warehouse record keep their existing
            ' OrderCode.
            Dim at As dsAccounts.AccListRow = SharedData.FindAccListRow(row.OrderTotalID, row.OrderControlID, row.OrderDetailID1, row.OrderDetailID2, True, False)
            If at Is Nothing Then Continue For
            Dim wh As dsAccounts.AccWarehouseInfoRow = AccTools.Common.GetWarehouseInfo(at)
            If wh Is Nothing Then Continue For
            ' Each case copies one code kind into OrderCode. A null source value or an unlisted
            ' code kind leaves that row unchanged.
            Select Case SharedData.AppConfig.Factor.PrintCodeType
                Case AccTools.AccConfigurationValues.PrintCodeTypeStruct.Code
                    If at Is Nothing Then Continue For
                    row.OrderCode = at.Code
                Case AccTools.AccConfigurationValues.PrintCodeTypeStruct.BarCode
                    If wh.IsBarCodeNull Then
                        Continue For
                    Else
                        row.OrderCode = wh.BarCode
                    End If
                Case AccTools.AccConfigurationValues.PrintCodeTypeStruct.IranCode
                    If wh.IsIranCodeNull Then
                        Continue For
                    Else
                        row.OrderCode = wh.IranCode
                    End If
                Case AccTools.AccConfigurationValues.PrintCodeTypeStruct.StandardCode
                    If wh.IsStandardCodeNull Then
                        Continue For
                    Else
                        row.OrderCode = wh.StandardCode
                    End If
                Case Else
                    Continue For
            End Select
        Next
' These values record how the form was opened, as sample definition or real invoice, and which
' invoice type.
J:      DefineType = Type
        DefineFactor = IsDefine
        Return MyBase.ShowDialog()
    End Function
    ''' <summary>
    ''' Batch form. It needs at least two rows: Nothing, an empty array or a single row returns
    ''' Cancel. The array is kept in MultiFactorRows, display starts at index 0, and DefineFactor is
    ''' always False.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal FactorRows() As dsFactor.AccFactorRow, Optional ByVal Type As AccTools.AccTypes.FactorType = AccTools.AccTypes.FactorType.Sell, Optional ByVal AutoPrint As Boolean = False, Optional ByVal Number As Integer = 1) As DialogResult
        If FactorRows Is Nothing Then Return DialogResult.Cancel
        If FactorRows.Length <= 1 Then Return DialogResult.Cancel

        MultiFactorRows = FactorRows
        IsAutoPrint = AutoPrint
        Me.cbPageNumber.Items.Clear()
        Me.cbPageNumber.Items.Add("صفحه 1")
        Me.cbPageNumber.SelectedIndex = 0

        If Number = 2 Then
            DefineTypeAdd = 26
        Else
            DefineTypeAdd = 20
        End If

        MultiFactorIndex = 0
        MainRow = FactorRows(MultiFactorIndex)
        ' Only the first row's Description is cleaned here, using the same greedy removal as the
        ' single-row overload.
        If MainRow.Description.Contains("<<<") Then
            MainRow.Description = Regex.Replace(MainRow.Description, "<<<.*>>>", "")
        End If
        If MainRow.Description.Contains("<<") Then
            MainRow.Description = Regex.Replace(MainRow.Description, "<<.*>>", "")
        End If
        ' The Type argument is replaced only by the first row's stored Type; the other rows' types
        ' are not checked.
        If Not MainRow.IsTypeNull Then Type = DirectCast(MainRow.Type, AccTools.AccTypes.FactorType)

        ' Same temporary query swap as the single-row overload, restored in Finally whether or not
        ' Fill succeeds.
        Dim cmdText As String = SharedData.daSmallLists.SelectCommand.CommandText
        Try
            SharedData.daSmallLists.SelectCommand.CommandText = "Select * from SmallLists with(nolock) where Type>=20 and Type <30"
            dsDefinition.Clear()
            SharedData.daSmallLists.Fill(dsDefinition)
        Catch ex As Exception
            FenletorLib.azExceptionShow.Show(ex, "خطا", "امكان خواندن اطلاعات وجود ندارد. با تهیه كننده سیستم تماس بگیرید.")
            AccTools.Common.ReportErrors(ex, "", True)
        Finally
            SharedData.daSmallLists.SelectCommand.CommandText = cmdText
        End Try


        If SharedData.AppConfig.Factor.PrintAccCode = AccTools.AccConfigurationValues.FactorPrintCodeType.Default Then GoTo J
        ' In this overload the code rewrite covers only the first row's detail rows.
        For Each row As dsFactor.ViwAccFactorDetailRow In MainRow.GetViwAccFactorDetailRows
            Dim at As dsAccounts.AccListRow = SharedData.FindAccListRow(row.OrderTotalID, row.OrderControlID, row.OrderDetailID1, row.OrderDetailID2, True, False)
            If at Is Nothing Then Continue For
            Dim wh As dsAccounts.AccWarehouseInfoRow = AccTools.Common.GetWarehouseInfo(at)
            If wh Is Nothing Then Continue For
            Select Case SharedData.AppConfig.Factor.PrintCodeType
                Case AccTools.AccConfigurationValues.PrintCodeTypeStruct.Code
                    If at Is Nothing Then Continue For
                    row.OrderCode = at.Code
                Case AccTools.AccConfigurationValues.PrintCodeTypeStruct.BarCode
                    If wh.IsBarCodeNull Then
                        Continue For
                    Else
                        row.OrderCode = wh.BarCode
                    End If
                Case AccTools.AccConfigurationValues.PrintCodeTypeStruct.IranCode
                    If wh.IsIranCodeNull Then
                        Continue For
                    Else
                        row.OrderCode = wh.IranCode
                    End If
                Case AccTools.AccConfigurationValues.PrintCodeTypeStruct.StandardCode
                    If wh.IsStandardCodeNull Then
                        Continue For
                    Else
                        row.OrderCode = wh.StandardCode
                    End If
                Case Else
                    Continue For
            End Select
        Next
' This is the label the Default setting jumps to, so DefineType and DefineFactor are set on every
' path that reaches the base ShowDialog.
J:      DefineType = Type
        DefineFactor = False

        Return MyBase.ShowDialog()
    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Public Sub SetTexts()
    End Sub

    Private Sub FactorPrint_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Private Sub FactorPrint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the help text shown in the status strip when the form closes.
        tspHelp.Text = ""
        ' A new AccConfigurationValues instance replaces the shared one. The empty With block sets
        ' nothing, so Save(0) stores that instance as constructed. Later ShowDialog calls then
        ' read PrintAccCode and PrintCodeType from this new object.
        SharedData.AppConfig = New AccTools.AccConfigurationValues
        With SharedData.AppConfig.Factor
        End With
        SharedData.AppConfig.Save(0)
    End Sub
End Class
