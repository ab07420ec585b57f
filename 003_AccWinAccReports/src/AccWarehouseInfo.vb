' A modal dialog for viewing and editing the single warehouse-info row linked to an account, held
' in the shared AccWarehouseInfo table. A caller picks one of two Show overloads, which store the
' account reference and a type code, set editability through InitScreen, then open the form.
' ShowDialog raises Load, which runs LoadData to find or create the matching row and FillDataEntry
' to copy it into the controls. Update, or its menu item, writes the controls back through
' SaveDataEntry and returns OK. Cancel leaves control edits unsaved, but a row added or defaulted
' during load stays in the table.
Imports AccWin.AccTools
Imports AccWin.AccTools.AccTypes
Imports AccWinData.dsAccounts
Imports FenletorLib
Public Class AccWarehouseInfo
    ''' <summary>
    ''' The row being edited; set by LoadData, then read by FillDataEntry, SaveDataEntry and
    ''' btnShowImages.
    ''' </summary>
    Private ActiveRow As AccWinData.dsAccounts.AccWarehouseInfoRow
    ''' <summary>
    ''' Holds an AccListRow when _AccType is -1; otherwise a boxed Long ID or a DataRow that has an
    ''' ID column.
    ''' </summary>
    Private _AccRow As Object
    ''' <summary>
    ''' -1 selects the AccListRow lookup in LoadData; any other value becomes the Type in the
    ''' filter, and 0, 1 or 2 picks the account table in btnShowImages.
    ''' </summary>
    Private _AccType As Short

    ''' <summary>
    ''' List-row entry point; the -1 type makes LoadData match on the four ID parts instead of an
    ''' AccID.
    ''' </summary>
    Public Overloads Function Show(ByVal Row As AccListRow, ByVal Enabled As Boolean) As DialogResult
        lblAccount.Text = Row.Title
        lblCode.Text = Row.Code

        _AccRow = Row
        _AccType = -1
        ' InitScreen runs before ShowDialog, so the unit list is already filled when Load calls
        ' FillDataEntry and sets SelectedValue.
        InitScreen(Enabled)
        Show = ShowDialog()
    End Function

    ''' <summary>
    ''' Row may be a Long ID or a DataRow; LoadData handles both.
    ''' </summary>
    Public Overloads Function Show(ByVal Row As Object, ByVal AccType As Short, ByVal AccTitle As String, ByVal AccCode As String, ByVal Enabled As Boolean) As DialogResult
        lblAccount.Text = AccTitle
        lblCode.Text = AccCode

        _AccRow = Row
        _AccType = AccType
        InitScreen(Enabled)
        Show = ShowDialog()
    End Function

    Private Sub InitScreen(ByVal Enabled As Boolean)
        cbUnit.Enabled = Enabled
        txtPrice.ReadOnly = Not Enabled
        txtDescription.ReadOnly = Not Enabled
        txtMinimumIn.ReadOnly = Not Enabled
        txtAvarez.ReadOnly = Not Enabled
        txtBarCode.ReadOnly = Not Enabled
        txtIranCode.ReadOnly = Not Enabled
        txtOrderPoint.ReadOnly = Not Enabled
        txtPriceSell.ReadOnly = Not Enabled
        txtStandardCode.ReadOnly = Not Enabled
        txtWareAddress.ReadOnly = Not Enabled

        btnUpdate.Enabled = Enabled

        ' Fills the unit choices here, before ShowDialog, because FillDataEntry selects from this
        ' list during Load.
        Common.SetSmallListComboBox(cbUnit, SmallListTypes.Unit)
    End Sub

    Private Sub AccWarehouseInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips all SharedData access while the form is opened in the designer.
        If Not Me.DesignMode Then
            Cursor = Cursors.WaitCursor

            'Price unit labels
            Label13.Text = "(" + SharedData.AppConfig.Company.PriceUnit + ")"
            Label2.Text = "(" + SharedData.AppConfig.Company.PriceUnit + ")"

            Me.Location = SharedData.AppConfig.AccWarehouseInfo.Location
            ' LoadData must run before FillDataEntry, which does nothing while ActiveRow is still
            ' Nothing.
            LoadData()
            FillDataEntry()
            txtPrice.Focus()

            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub AccWarehouseInfo_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        ' Position is saved only once a control is active and the window is in Normal state, so
        ' minimized or maximized positions are not stored.
        If Me.ActiveControl IsNot Nothing AndAlso Me.WindowState = FormWindowState.Normal Then
            SharedData.AppConfig.AccWarehouseInfo.Location = Me.Location
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LoadData()
        If _AccType = -1 Then
            Dim row As AccListRow
            row = _AccRow
            ' For TotalID 3, ControlID 5 and both detail IDs 0, the filter becomes "(Type=255 OR
            ' Type=-1) AND TotalID=3 AND ControlID=5 AND DetailID1=0 AND DetailID2=0". The filter
            ' stays on the shared DefaultView after this dialog closes.
            SharedData.dsoAccounts.AccWarehouseInfo.DefaultView.RowFilter = "(Type=255 OR Type=-1) AND TotalID=" & CStr(row.TotalID) & " AND ControlID=" & CStr(row.ControlID) & " AND DetailID1=" & CStr(row.DetailID1) & " AND DetailID2=" & CStr(row.DetailID2)
            If SharedData.dsoAccounts.AccWarehouseInfo.DefaultView.Count = 0 Then
                ' With no match, a new row of type -1 is added, filled with defaults from the
                ' warehouse and global config.
                ActiveRow = SharedData.dsoAccounts.AccWarehouseInfo.AddAccWarehouseInfoRow(_AccType, 0, 0, SharedData.AppConfig.Global.DefaultUnit, "", 0, Now, PublicValues.CurUser.ID, 0, row.TotalID, row.ControlID, row.DetailID1, row.DetailID2, 0, "", "", "", 0, "", SharedData.AppConfig.Warehouse.Oft, SharedData.AppConfig.Warehouse.RotubatPayeh, SharedData.AppConfig.Warehouse.RotubatFasli, SharedData.AppConfig.Warehouse.MohasebehStandard.Value, False, "", "", 0, 0, 0, 0, 0, 0, 0, 0, 0)
            Else
                ' When several rows match, the last one in view order is edited.
                ActiveRow = SharedData.dsoAccounts.AccWarehouseInfo.DefaultView(SharedData.dsoAccounts.AccWarehouseInfo.DefaultView.Count - 1).Row
            End If
        Else
            Dim AccID As Long
            ' A boxed Long is used as the ID directly; anything else is cast to DataRow and its ID
            ' column is read.
            If _AccRow.GetType Is GetType(Long) Then
                AccID = _AccRow
            Else
                AccID = CType(_AccRow, DataRow)("ID")
            End If
            SharedData.dsoAccounts.AccWarehouseInfo.DefaultView.RowFilter = " (Type=" & _AccType & ") AND (AccID=" & AccID & ")"
            If SharedData.dsoAccounts.AccWarehouseInfo.DefaultView.Count = 0 Then
                SharedData.dsoAccounts.AccWarehouseInfo.AddAccWarehouseInfoRow(_AccType, AccID, 0, SharedData.AppConfig.Global.DefaultUnit, "", 0, Now, PublicValues.CurUser.ID, 0, 0, 0, 0, 0, 0, "", "", "", 0, "", SharedData.AppConfig.Warehouse.Oft, SharedData.AppConfig.Warehouse.RotubatPayeh, SharedData.AppConfig.Warehouse.RotubatFasli, SharedData.AppConfig.Warehouse.MohasebehStandard.Value, False, "", "", 0, 0, 0, 0, 0, 0, 0, 0, 0)
                ' The new row has the same Type and AccID as the filter, so it appears in the view
                ' and is read back at index 0.
                ActiveRow = SharedData.dsoAccounts.AccWarehouseInfo.DefaultView(0).Row
            Else
                ActiveRow = SharedData.dsoAccounts.AccWarehouseInfo.DefaultView(SharedData.dsoAccounts.AccWarehouseInfo.DefaultView.Count - 1).Row
            End If
        End If
    End Sub

    Private Sub SaveDataEntry()
        ' With no active row, nothing is written.
        If ActiveRow IsNot Nothing Then
            With ActiveRow
                .Price = txtPrice.Value

                .Unit = cbUnit.SelectedValue

                .MinimumIn = txtMinimumIn.Value
                .OrderPoint = txtOrderPoint.Value
                .Avarez = txtAvarez.Value
                .BarCode = txtBarCode.Text.Trim
                .IranCode = txtIranCode.Text.Trim
                .PriceSell = txtPriceSell.Value
                .StandardCode = txtStandardCode.Text.Trim
                .WareAddress = txtWareAddress.Text.Trim

                ' A blank description is stored as DBNull, not as an empty string; other text is
                ' normalized through Language.StandardText using the digit-shape setting.
                If txtDescription.Text.Trim = String.Empty Then
                    .SetDescriptionNull()
                Else
                    .Description = Language.StandardText(txtDescription.Text, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
            End With
        End If
    End Sub

    Private Sub FillDataEntry()
        If ActiveRow IsNot Nothing Then
            With ActiveRow
                ' For these five fields, nulls are shown as 0, the default unit or empty text, and
                ' the row itself is left null.
                If .IsPriceNull Then
                    txtPrice.Value = 0
                Else
                    txtPrice.Value = .Price
                End If
                If .IsUnitNull Then
                    cbUnit.SelectedValue = SharedData.AppConfig.Global.DefaultUnit
                Else
                    cbUnit.SelectedValue = .Unit
                End If
                If .IsDescriptionNull Then
                    txtDescription.Text = String.Empty
                Else
                    txtDescription.Text = .Description.Trim
                End If
                If .IsMinimumInNull Then
                    txtMinimumIn.Value = 0
                Else
                    txtMinimumIn.Value = .MinimumIn
                End If
                If .IsOrderPointNull Then
                    txtOrderPoint.Value = 0
                Else
                    txtOrderPoint.Value = .OrderPoint
                End If

                ' For the remaining fields, nulls are written into the row as 0 or "" before
                ' display, so opening the dialog can change the row even if the user cancels.
                If .IsAvarezNull Then
                    .Avarez = 0
                End If
                If .IsBarCodeNull Then
                    .BarCode = ""
                End If
                If .IsIranCodeNull Then
                    .IranCode = ""
                End If
                If .IsPriceSellNull Then
                    .PriceSell = 0
                End If
                If .IsStandardCodeNull Then
                    .StandardCode = ""
                End If
                If .IsWareAddressNull Then
                    .WareAddress = ""
                End If

                txtAvarez.Value = .Avarez
                txtBarCode.Text = .BarCode.Trim
                txtIranCode.Text = .IranCode.Trim
                txtPriceSell.Value = .PriceSell
                txtStandardCode.Text = .StandardCode.Trim
                txtWareAddress.Text = .WareAddress.Trim
            End With
        End If
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        SaveDataEntry()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnShowImages_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShowImages.Click
        Dim Row As DataRow = Nothing

        ' Types 0, 1 and 2 look up the account in the total, control and detail tables. For -1 or
        ' any other value, Row stays Nothing and the button does nothing.
        Select Case _AccType
            Case 0
                Row = SharedData.dsoAccounts.AccTotal.FindByID(ActiveRow.AccID)
            Case 1
                Row = SharedData.dsoAccounts.AccControl.FindByID(ActiveRow.AccID)
            Case 2
                Row = SharedData.dsoAccounts.AccDetail.FindByID(ActiveRow.AccID)
        End Select

        If Row IsNot Nothing Then
            ' A missing or blank AttachPath shows a notice instead of opening the image viewer.
            If Row.IsNull("AttachPath") OrElse CStr(Row("AttachPath")).Trim = "" Then
                AzMsgBox.Show("براي اين حساب «محل فايل‌هاي مرتبط» تعريف نشده است.", "توجه")
            Else
                ' The viewer is owned by this form, shown modally and disposed when it closes.
                Dim f As New AccTools.ShowDirectoryImage With {.Owner = Me.FindForm, .InitialPath = CStr(Row("AttachPath"))}
                f.ShowDialog()
                f.Dispose()
            End If
        End If

    End Sub

    Private Sub miUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUpdate.Click
        ' Follows the read-only mode set in InitScreen, so the menu cannot save when the button is
        ' disabled.
        If btnUpdate.Enabled Then
            btnUpdate_Click(sender, e)
        End If
    End Sub

    Private Sub miEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEnd.Click
        ' The menu's End item behaves exactly like Cancel.
        btnCancel_Click(sender, e)
    End Sub

End Class
