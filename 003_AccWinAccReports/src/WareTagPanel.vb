' Builds the data for warehouse stock-count tags and hands it to a report viewer. The print button
' and its menu item both call PrepareData. PrepareData adds one ViwWareCount row for each leaf
' warehouse account under the picked warehouse, or under every warehouse when none is picked. The
' rows then go to WareTagPrint, or a message is shown when no rows were produced.
Imports AccWinData
Imports AccWin.AccTools
Imports System.Windows.Forms

#Region " WareCount Class "

Public Class WareTagPanel
    Inherits AccWin.AccTools.BaseForm

#Region " The Document Reord "

    Private Sub Warehouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dsd As Boolean = Me.DesignMode
    End Sub

#End Region

#Region " Saving The Document "

    Private Function ValidateOk() As Boolean
        Return True
    End Function

#End Region

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim ds As New dsReports2
        PrepareData(ds)
        ' An empty result shows a message instead of opening an empty report.
        If ds.ViwWareCount.Count > 0 Then
            Dim frm As New WareTagPrint
            frm.ShowReport("تگ انبارگردانی", ds.ViwWareCount, MdiParent)
        Else
            FenletorLib.AzMsgBox.Show("انبار انتخاب شده كالا ندارد!")
        End If
    End Sub

    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint.Click
        btnPrint_Click(sender, e)
    End Sub

    Private Sub Warehouse_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If acAccount.Enabled Then
            acAccount.txtTitle.Focus()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Public Sub PrepareData(ByRef ds As dsReports2)
        Dim strTitle As String
        ' The result is Nothing when no warehouse is picked, and that selects the all-warehouses
        ' branch below.
        Dim SelectedAccount As dsAccounts.AccListRow = CType(acAccount.SelectedRow, dsAccounts.AccListRow)
        Dim fltr As String = "Type=4"
        ' With no warehouse picked, every warehouse account is listed, and strTitle carries the scope
        ' label into each row.
        If SelectedAccount Is Nothing Then
            strTitle = "«كلیه انبارها»"
        Else
            ' Quotes are doubled so an apostrophe in a code cannot break the Select filter.
            ' Because Like 'X%' is a prefix match, picking code 12 also takes in 1203, 120345 and
            ' so on.
            fltr &= " AND Code Like '" & SelectedAccount.Code.Replace("'", "''") & "%'"
            strTitle = SelectedAccount.Title
        End If
        Dim LastUnitID As Long
        Dim UnitID As Long
        Dim UnitTitle As String = ""
        Dim dtUnit As dsApplication.SmallListsDataTable = Common.GetSmallList(AccTypes.SmallListTypes.Unit)
        ds.WareCount.Clear()
        LastUnitID = -1
        ' With constraints off, the rows below can be added without key or relation checks being
        ' applied to them.
        ds.EnforceConstraints = False
        For Each dr As dsAccounts.AccListRow In SharedData.dsoAccounts.AccList.Select(fltr)
            If Common.IsAccountLeaf(dr.Code) Then
                Dim WareInfo As dsAccounts.AccWarehouseInfoRow = Common.GetWarehouseInfo(dr)
                If WareInfo IsNot Nothing Then
                    UnitID = WareInfo.Unit
                Else
                    ' An account with no warehouse info gets unit 0, and its unit title is empty
                    ' unless the unit list has an ID 0.
                    UnitID = 0
                End If
                If UnitID <> LastUnitID Then
                    Dim UnitRow As dsApplication.SmallListsRow = dtUnit.FindByID(UnitID)
                    If UnitRow IsNot Nothing Then
                        UnitTitle = UnitRow.Title
                    Else
                        UnitTitle = ""
                    End If
                End If
                Dim code As String = dr.Code
                If SelectedAccount IsNot Nothing Then
                    ' The code is shown relative to the picked warehouse. For example, picked 12
                    ' and leaf 120345 give 45, since the parent code and two more characters are
                    ' dropped.
                    code = code.Substring(SelectedAccount.Code.Length + 2)
                End If
                With dr
                    With ds.ViwWareCount.AddViwWareCountRow(.TotalID, .ControlID, .DetailID1, .DetailID2, UnitID, 0D, 0D, 0D, 1L, 0D, 0D, 0D, .Title, Now, Now, 0L, "", "", code, UnitTitle, 0D, 0D, strTitle, 0D)
                        ' The three counts are added as 0 and then set to null, so they are left
                        ' unset rather than zero.
                        .SetCount1Null()
                        .SetCount2Null()
                        .SetCount3Null()
                    End With
                End With
            End If
        Next
    End Sub

End Class

#End Region
