' Builds and prints a warehouse stock-count list. The print button and its menu item show printer
' options limited to A4 and A5 portrait, and only on OK does PrepareData fill a new report dataset
' and hand it to the report under the MDI parent. PrepareData reads the shared account list,
' optionally narrowed to the account picked in the selector, and adds one report row per leaf
' account with its unit title and empty count columns.
Imports AccWinData
Imports AccWin.AccTools

Public Class WareCountPanel
    Inherits AccWin.AccTools.BaseForm

    Private Sub Warehouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
    End Sub

    Private Function ValidateOk() As Boolean
        Return True
    End Function


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim opt As New PrinterOptions()
        opt.SetEnablePaper(PrinterOptions.PaperType.A4Portrait, True)
        opt.SetEnablePaper(PrinterOptions.PaperType.A5Portrait, True)
        opt.cbUseAlternate.Enabled = True
        opt.cbMultiLine.Enabled = True
        opt.rbA4Portrait.IsChecked = True
        If opt.ShowDialog() = DialogResult.OK Then
            Dim Report As New WareCountPrint
            Dim ds As New dsReports2
            PrepareData(ds)
            ' The dataset is filled by PrepareData just above, so the report always gets rows
            ' built at the moment of printing.
            Report.ShowReport("لیست شمارش انبارگردانی", ds.ViwWareCount, opt, Me.MdiParent)
        End If
    End Sub

    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint.Click
        ' The menu item reuses the button handler so both paths show the same dialog and data.
        btnPrint_Click(sender, e)
    End Sub

    Private Sub Warehouse_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The focus call is skipped when the account selector is disabled.
        If Me.acAccount.Enabled Then Me.acAccount.txtTitle.Focus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

#Region " Preview - Print Functiones "
    Public Sub PrepareData(ByRef ds As dsReports2)

        Dim SelectedAccount As dsAccounts.AccListRow = Me.acAccount.SelectedRow
        Dim strFilter As String = "Type=4"
        Dim strTitle As String
        If SelectedAccount Is Nothing Then
            strTitle = "«كلیه انبارها»"
        Else
            ' Single quotes are doubled for the filter syntax, and the trailing wildcard keeps the
            ' selected account and every account whose code starts with it.
            strFilter &= " AND Code Like '" & SelectedAccount.Code.Replace("'", "''") & "%'"
            strTitle = SelectedAccount.Title
            Dim wareCode As String = SelectedAccount.Code
        End If
        Dim UnitID As Long
        Dim LastUnitID As Long
        Dim UnitTitle As String = ""
        Dim dtUnit As dsApplication.SmallListsDataTable = Common.GetSmallList(AccTypes.SmallListTypes.Unit)

        ds.WareCount.Clear()

        LastUnitID = -1
        ' Constraint checking is turned off before rows are added, so rows with null columns can
        ' be inserted without failing.
        ds.EnforceConstraints = False

        Dim f() = SharedData.dsoAccounts.AccList.Select(strFilter)
        For Each j As dsAccounts.AccListRow In f
            If Common.IsAccountLeaf(j.Code) Then
                Dim acinfo As dsAccounts.AccWarehouseInfoRow = Common.GetWarehouseInfo(j)
                ' Accounts without warehouse info fall back to the global default unit.
                If acinfo IsNot Nothing Then UnitID = acinfo.Unit Else UnitID = SharedData.AppConfig.Global.DefaultUnit
                ' Consecutive rows with the same unit reuse the previous title; LastUnitID starts at -1 so
                ' the first row always does the lookup.
                If UnitID <> LastUnitID Then
                    Dim UnitRow = dtUnit.FindByID(UnitID)
                    If UnitRow IsNot Nothing Then UnitTitle = UnitRow.Title Else UnitTitle = ""
                End If
                Dim code As String = j.Code
                ' Leaf codes longer than the selection lose the selected prefix plus two more
                ' characters; for example, a 3-character selection and a 7-character leaf keep the
                ' last 2.
                If SelectedAccount IsNot Nothing AndAlso code.Length > SelectedAccount.Code.Length Then code = code.Substring(SelectedAccount.Code.Length + 2)
                With j
                    Dim row As dsReports2.ViwWareCountRow = ds.ViwWareCount.AddViwWareCountRow(.TotalID, .ControlID, .DetailID1, .DetailID2, UnitID, 0, 0, 0, 1, 0, 0, 0, .Title,
                                                                             Now(), Now(), 0, "", "", code, UnitTitle, 0, 0, strTitle, 0)
                    ' The three count columns are set to null rather than zero, so the printed
                    ' list shows them blank.
                    row.SetCount1Null()
                    row.SetCount2Null()
                    row.SetCount3Null()
                End With

                LastUnitID = UnitID
            End If
        Next
    End Sub

#End Region


End Class
