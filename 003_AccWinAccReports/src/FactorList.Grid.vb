' Lists the factors of one type in a grid and keeps running totals of their amounts, including
' their tax status. Show stores the type in _Type and sets the titles. FillList builds a WHERE
' clause from the filter checkboxes and loads grouped rows into dsoMain.AccFactor through the
' shared daFactor adapter. It then fills the display columns and puts the cursor back on the row
' it was on. CurrentCellChanged sums the view from its first row down to the selected row.
' daFactor's command text and connection are borrowed for the load and restored afterwards. The
' Enter, double-click and modify paths all go through btnModify_Click.
Imports AccWin.AccTools
Imports Telerik.WinControls.UI
Imports Tools.Tax
Imports AccWinData

Partial Public Class FactorList
    Inherits AccWin.AccTools.BaseFormRad
#Region "Events"
    Private Sub grdMain_EnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        btnModify_Click(sender, e)
    End Sub
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        ' Runs on every repaint. If rows were filtered out and the current index now points past
        ' the end of the view, the cursor moves to the last row. Modify is enabled only when there
        ' is a current row.
        If dsoMain.AccFactor.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' اگر سطر کنونی بزرگتر از تعداد کل گروه گردش خاصه مرجع بود، 
            ' سطر کنونی را برابر با آخرین سطر قرار بده
            If grdMain.CurrentRowIndex >= dsoMain.AccFactor.DefaultView.Count Then
                grdMain.CurrentCell = grdMain.Rows(dsoMain.AccFactor.DefaultView.Count - 1).Cells(grdMain.FirstColumn)
            End If

            btnModify.Enabled = True

        Else
            btnModify.Enabled = False
        End If

    End Sub
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        ' The counter label shows the 1-based position against the view count. For example, index
        ' 4 in a 20-row view gives "5 از 20".
        If dsoMain.AccFactor.DefaultView.Count > 0 AndAlso grdMain.CurrentRow IsNot Nothing AndAlso grdMain.CurrentRowIndex >= 0 Then

            lblTotalItem.Text = grdMain.CurrentRowIndex + 1 & " از " & dsoMain.AccFactor.DefaultView.Count

            If grdMain.CurrentRowIndex > 500 AndAlso Not lblComputing.Visible Then
                lblComputing.Visible = True
            Else
                lblComputing.Visible = False
            End If

            ' The selected row is kept so the loop below can stop at it. The totals therefore
            ' cover only view rows 0 through the current index, in view order (sorted by Number).
            Dim CurrentFactor As dsFactor.AccFactorRow = dsoMain.AccFactor.DefaultView(grdMain.CurrentRowIndex).Row

            lblSumPaied.Value = 0
            lblSumTotal.Value = 0
            lblSumAvarez.Value = 0
            lblSumHaml.Value = 0
            lblSumTakhfif.Value = 0


            ' When cbSumAll is off, the tax status decides the sign. InsModify adds itself and
            ' takes off the row its IrID points to. InsCancel takes off only the IrID row and
            ' never adds itself. InsReturn takes off itself. Any other status adds. FindByID
            ' searches the whole table, so the referenced row is taken off even if it comes after
            ' the selected row. If that row is not loaded, nothing is taken off.
            For Each FactorView As DataRowView In dsoMain.AccFactor.DefaultView
                Dim Factor As dsFactor.AccFactorRow = FactorView.Row
                If cbSumAll.Checked Then
                    lblSumPaied.Value += Factor.PaiedPrice
                    lblSumTotal.Value += Factor.TotalPrice
                    lblSumAvarez.Value += Factor.Avarez
                    lblSumHaml.Value += Factor.Haml
                    lblSumTakhfif.Value += Factor.Discont
                Else
                    Select Case CType(Factor.TaxIns, InsStatus)
                        Case InsStatus.InsModify
                            lblSumPaied.Value += Factor.PaiedPrice
                            lblSumTotal.Value += Factor.TotalPrice
                            lblSumAvarez.Value += Factor.Avarez
                            lblSumHaml.Value += Factor.Haml
                            lblSumTakhfif.Value += Factor.Discont
                            Dim irRow As dsFactor.AccFactorRow = dsoMain.AccFactor.FindByID(Factor.IrID)
                            If irRow IsNot Nothing Then
                                lblSumPaied.Value -= irRow.PaiedPrice
                                lblSumTotal.Value -= irRow.TotalPrice
                                lblSumAvarez.Value -= irRow.Avarez
                                lblSumHaml.Value -= irRow.Haml
                                lblSumTakhfif.Value -= irRow.Discont
                            End If
                        Case InsStatus.InsCancel
                            Dim irRow As dsFactor.AccFactorRow = dsoMain.AccFactor.FindByID(Factor.IrID)
                            If irRow IsNot Nothing Then
                                lblSumPaied.Value -= irRow.PaiedPrice
                                lblSumTotal.Value -= irRow.TotalPrice
                                lblSumAvarez.Value -= irRow.Avarez
                                lblSumHaml.Value -= irRow.Haml
                                lblSumTakhfif.Value -= irRow.Discont
                            End If
                        Case InsStatus.InsReturn
                            lblSumPaied.Value -= Factor.PaiedPrice
                            lblSumTotal.Value -= Factor.TotalPrice
                            lblSumAvarez.Value -= Factor.Avarez
                            lblSumHaml.Value -= Factor.Haml
                            lblSumTakhfif.Value -= Factor.Discont
                        Case Else
                            lblSumPaied.Value += Factor.PaiedPrice
                            lblSumTotal.Value += Factor.TotalPrice
                            lblSumAvarez.Value += Factor.Avarez
                            lblSumHaml.Value += Factor.Haml
                            lblSumTakhfif.Value += Factor.Discont
                    End Select
                End If
                If Factor Is CurrentFactor Then
                    Exit For
                End If

            Next
        End If
        ' The label is hidden again when the method returns, whether or not any row was summed.
        lblComputing.Visible = False
    End Sub
    ''' <summary>
    ''' A double-click on the grid is checked against the mouse position. Only a data cell outside
    ''' the column bound to "selected" (case-insensitive) opens the editor, so clicks on headers or
    ''' that column do nothing. A double-click from any other sender goes straight to modify.
    ''' </summary>
    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            Dim Hit As DataGridView.HitTestInfo
            Hit = grdMain.HitTest(grdMain.PointToClient(System.Windows.Forms.Control.MousePosition).X, grdMain.PointToClient(System.Windows.Forms.Control.MousePosition).Y)
            If Hit.Type = DataGridViewHitTestType.Cell AndAlso grdMain.Columns(Hit.ColumnIndex).DataPropertyName.ToLower <> "selected" Then

                btnModify_Click(sender, e)
            End If
        Else
            btnModify_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Has to be called instead of the plain Show, because _Type set here drives the form titles
    ''' and the Type filter in FillList. Every type keeps the "از حواله" header except ReturnFactor,
    ''' which gets "فاكتور". The last line calls the base parameterless Show.
    ''' </summary>
    Public Overloads Sub Show(ByVal type As AccWin.AccTools.AccTypes.FactorType)
        _Type = type
        Me.Text = "ثبت اطلاعات " + Common.FactorFormName(_Type, 1)

        lblTitle.Text = "لیسـت " & Common.FactorFormName(_Type, 1) & " موجود در محدوده تاریخ مشخص شده"
        Select Case _Type
            Case AccTypes.FactorType.فروش_اقساطی
                dgcFromWarehouse.HeaderText = "از حواله"
            Case AccTypes.FactorType.ReturnFactor
                dgcFromWarehouse.HeaderText = "فاكتور"
            Case AccTypes.FactorType.برگشت_از_فروش_اقساطی
                dgcFromWarehouse.HeaderText = "از حواله"
            Case Else
                dgcFromWarehouse.HeaderText = "از حواله"
        End Select

        Me.Show()
    End Sub
    ''' <summary>
    ''' Focus goes back to the grid on each activation so Enter reaches grdMain_EnterPressed.
    ''' </summary>
    Private Sub FactorList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        grdMain.Focus()
    End Sub
#End Region

#Region "Methodes"
    ''' <summary>
    ''' Reloads the list from the database. The computed-column expressions are set first so
    ''' PaiedPrice, HamlRial, AvarezRial and DiscontRial take effect when the rows are filled.
    ''' </summary>
    Private Sub FillList()
        ' Under the new tax mode, Discont and Avarez are used as stored, and PaiedPrice is
        ' TotalPrice minus Discont plus HamlRial plus Avarez.
        If SharedData.AppConfig.Factor.UseNewTax Then
            dsoMain.AccFactor.AvarezRialColumn.Expression = "Avarez"
            dsoMain.AccFactor.PaiedPriceColumn.Expression = "TotalPrice-Discont+HamlRial+Avarez"
            dsoMain.AccFactor.DiscontRialColumn.Expression = "Discont"
            dsoMain.AccFactor.HamlRialColumn.Expression = "IIf(HamlIsPercent,(TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont)))*Haml/100,Haml)"
        Else
            ' The query below gives Discont in rials (a percentage already applied), as under the
            ' new tax mode; percentage freight is taken on the discounted total.
            dsoMain.AccFactor.DiscontRialColumn.Expression = "Discont"
            dsoMain.AccFactor.HamlRialColumn.Expression = "IIf(HamlIsPercent,(TotalPrice-Discont)*Haml/100,Haml)"
            ' Take TotalPrice 1000, a rial Discont of 100, Avarez 9 percent and Haml 50 rials.
            ' With AvarezAfterDiscont, AvarezRial = 900*9/100 = 81 and PaiedPrice = 900+50+81 =
            ' 1031. Without it, Avarez is taken on the full 1000, giving 90 and a PaiedPrice of
            ' 1040.
            If SharedData.AppConfig.Factor.AvarezAfterDiscont Then
                dsoMain.AccFactor.AvarezRialColumn.Expression = "IIf(AvarezIsPercent, (TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont))) * Avarez / 100, Avarez)"
                dsoMain.AccFactor.PaiedPriceColumn.Expression = "TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont))+IIf(HamlIsPercent,(TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont)))*Haml/100,Haml)+(IIf(AvarezIsPercent,(TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont)))*Avarez/100,Avarez))"
            Else
                dsoMain.AccFactor.AvarezRialColumn.Expression = "IIf(AvarezIsPercent, TotalPrice * Avarez / 100, Avarez)"
                dsoMain.AccFactor.PaiedPriceColumn.Expression = "TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont))+IIf(HamlIsPercent,(TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont)))*Haml/100,Haml)+(IIf(AvarezIsPercent,TotalPrice*Avarez/100,Avarez))"
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The grid is detached before the table is cleared and refilled, and reattached only after
        ' the display columns are computed.
        grdMain.DataSource = Nothing
        dsoMain.AccFactor.DefaultView.Sort = "Number"

        SharedData.daFactor.SelectCommand.Connection = SharedData.MainConnection
        Dim commandText As String = SharedData.daFactor.SelectCommand.CommandText
        Dim TimeoutConnection As SqlClient.SqlConnection = PublicValues.GetConnection(240)

        ' daFactor is shared, so its connection and command text are replaced only for this load.
        ' The Finally block puts both back and closes the extra connection.
        SharedData.SetConnection(SharedData.daFactor, TimeoutConnection)
        TimeoutConnection.Open()

        ' The row index is saved so the cursor can be put back near the same row after the reload.
        Dim i As Integer = grdMain.CurrentRowIndex
        Try
            ' With both type boxes checked and _Type 5, this adds "Type in (5,1005)". With neither
            ' checked, no Type condition is added and every type is listed.
            Dim WhereText As String = " 1=1"
            If cbShowStandard.Checked AndAlso cbShowEbtali.Checked Then
                WhereText &= " AND Type in (" & _Type & "," & _Type + 1000 & ")"
            ElseIf cbShowStandard.Checked Then
                WhereText &= " AND Type = " & _Type
            ElseIf cbShowEbtali.Checked Then
                WhereText &= " AND Type= " & _Type + 1000
            End If

            ' The tax-send filter applies only when at least one of the three boxes is off. If
            ' cbTaxNotSend is off and only one of the other two is on, the Else branch turns both
            ' on and uses the same condition as when both are checked.
            If Not cbTaxSendFailed.Checked OrElse Not cbTaxSendSuccess.Checked OrElse Not cbTaxNotSend.Checked Then

                If cbTaxSendFailed.Checked AndAlso cbTaxSendSuccess.Checked Then
                    WhereText &= " AND TaxUID <> CAST(0x0 AS UNIQUEIDENTIFIER)"
                ElseIf cbTaxNotSend.Checked Then
                    If cbTaxSendFailed.Checked OrElse cbTaxSendSuccess.Checked Then
                        If cbTaxSendSuccess.Checked Then
                            WhereText &= " AND (TaxUID = CAST(0x0 AS UNIQUEIDENTIFIER) OR [UID] IN (select [UID] from TaxResults where [Status]=' SUCCESS' OR ([Status]=' FAILED' AND Type=N'خطا' AND code='0300101')))"
                        Else
                            WhereText &= " AND NOT [UID] IN (select [UID] from TaxResults where [Status]=' SUCCESS' OR ([Status]=' FAILED' AND Type=N'خطا' AND code='0300101'))"
                        End If
                    Else
                        WhereText &= " AND TaxUID = CAST(0x0 AS UNIQUEIDENTIFIER)"
                    End If
                Else
                    cbTaxSendFailed.Checked = True
                    cbTaxSendSuccess.Checked = True
                    WhereText &= " AND TaxUID <> CAST(0x0 AS UNIQUEIDENTIFIER)"
                End If
            End If

            ' 0 is always in the TaxIns list. For example, with boxes 1 and 3 checked the clause
            ' becomes "(TaxIns in (0,1,3)". The "(" opened here, or in "(1=1", is closed only by
            ' the IrID clause below, so the two must change together.
            If Not cbTaxIns1.Checked OrElse Not cbTaxIns2.Checked OrElse Not cbTaxIns3.Checked OrElse Not cbTaxIns4.Checked Then
                Dim TaxInsTxt As String = "0"
                If cbTaxIns1.Checked Then
                    TaxInsTxt &= ",1"
                End If
                If cbTaxIns2.Checked Then
                    TaxInsTxt &= ",2"
                End If
                If cbTaxIns3.Checked Then
                    TaxInsTxt &= ",3"
                End If
                If cbTaxIns4.Checked Then
                    TaxInsTxt &= ",4"
                End If
                WhereText &= " AND (TaxIns in (" & TaxInsTxt & ")"
            Else
                WhereText &= " AND (1=1"
            End If
            ' With cbTaxIrSource off, factors referenced through IrID by TaxIns 2 or 3 rows are
            ' excluded. With it on, they are OR-ed back into the group even if they fail the
            ' TaxIns list.
            If Not cbTaxIrSource.Checked Then
                WhereText &= " AND NOT FactorNo in (Select IrID from AccFactor WITH(NOLOCK) where TaxIns in (2,3)))"
            Else
                WhereText &= " OR FactorNo in (Select IrID from AccFactor WITH(NOLOCK) where TaxIns in (2,3)))"
            End If
            If Not cbShowAll.Checked Then
                ' The upper bound is the day after the To date and is exclusive, so the whole To
                ' day is included. Both dates are written as yyyy/MM/dd with invariant culture to
                ' match SQL Server style 111.
                WhereText &= " AND Date >= Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Date < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
            End If
            ' One row per factor, with detail amounts summed. Discont is the line discounts plus
            ' FactorDiscont, taken as a percentage of the summed TotalPrice when DiscontIsPercent
            ' is 1. Avarez is the summed Avarez and Maliat plus FactorAvarez. Every non-aggregated
            ' column must also be in the GROUP BY list.
            SharedData.daFactor.SelectCommand.CommandText = "SELECT FactorNo as ID, [Type], Number, UserNumber, [Date], SeriallID, PersonTotalID, PersonControlID, " & _
        "PersonDetailID1, PersonDetailID2, PersonAddress, PersonFinancialCode, PersonTel, PersonFax, PersonEmail, " & _
        "PersonWeb, [Description], Sum(Discont)+case DiscontIsPercent WHEN 1 then Sum(TotalPrice)*FactorDiscont/100 else FactorDiscont end as Discont, DiscontIsPercent, PayType, " & _
        "UpdateDate, Updater, DiscontTotalID, DiscontControlID, DiscontDetailID1, DiscontDetailID2, " & _
        "WarehouseID, WareOutID, FromWarehouse, sum(Avarez+Maliat)+FactorAvarez as Avarez, AvarezIsPercent, " & _
        "AvarezTotalID, AvarezControlID, AvarezDetailID1, AvarezDetailID2, Haml, HamlIsPercent, HamlTotalID, HamlControlID, " & _
        "HamlDetailID1, HamlDetailID2, PayTime, Paid, IsPermanent, Sum(TotalPrice) as TotalPrice, PersonCodePosti, " & _
        "PersonSabt, PersonShenase, CostCenter, Project, SellType, FactorDiscont, Taxid, TaxUID, TaxIns, IrID " & _
        " FROM viwAccFactor WITH(NOLOCK) " & _
        " where " & WhereText & _
        " group by FactorNo, [Type], Number, UserNumber, [Date], SeriallID, PersonTotalID, PersonControlID, " & _
         "PersonDetailID1, PersonDetailID2, PersonAddress, PersonFinancialCode, PersonTel, PersonFax, PersonEmail, " & _
         "PersonWeb, [Description], DiscontIsPercent, PayType, " & _
         "UpdateDate, Updater, DiscontTotalID, DiscontControlID, DiscontDetailID1, DiscontDetailID2, " & _
         "WarehouseID, WareOutID, FromWarehouse, AvarezIsPercent, " & _
         "AvarezTotalID, AvarezControlID, AvarezDetailID1, AvarezDetailID2, HamlIsPercent, HamlTotalID, HamlControlID, " & _
         "HamlDetailID1, HamlDetailID2, PayTime, Paid, IsPermanent,FactorDiscont,FactorAvarez,Haml, PersonCodePosti, " & _
         "PersonSabt, PersonShenase, CostCenter, Project, SellType, Taxid, TaxUID, TaxIns, IrID"

            ' Constraints are turned off before Fill, so the rows of the grouped query load
            ' without constraint checks.
            dsoMain.AccFactor.Clear()
            dsoMain.EnforceConstraints = False

            ' After the fill, new tax mode recomputes HamlRial from FactorDiscont rather than the
            ' combined Discont column.
            SharedData.daFactor.Fill(dsoMain.AccFactor)
            If SharedData.AppConfig.Factor.UseNewTax Then
                dsoMain.AccFactor.HamlRialColumn.Expression = "IIf(HamlIsPercent,(TotalPrice-(IIf(DiscontIsPercent,TotalPrice*FactorDiscont/100,FactorDiscont)))*Haml/100,Haml)"
            End If

            ' Finds factors that have at least one detail with a nonzero DocItemID, under the same
            ' filters. The AccFactor table uses ID where the view uses FactorNo, so FactorNo is
            ' renamed in the WHERE text. The rename only matches when FactorNo has a space on both
            ' sides.
            SharedData.daFactor.SelectCommand.CommandText = "SELECT * FROM AccFactor WITH(NOLOCK) " & _
        "Where ID in (select FactorID from AccFactorDetail where DocItemID <> 0) " & _
        "AND" & WhereText.Replace(" FactorNo ", " ID ")

            Dim rowsWithDocgenerated As New dsFactor.AccFactorDataTable()
            SharedData.daFactor.Fill(rowsWithDocgenerated)

            ' Only factors already in the main table are marked DocGenerated; other rows of the
            ' second query are skipped.
            For Each RowWithDocGenerated As dsFactor.AccFactorRow In rowsWithDocgenerated
                If dsoMain.AccFactor.FindByID(RowWithDocGenerated.ID) Is Nothing Then
                    Continue For
                End If
                dsoMain.AccFactor.FindByID(RowWithDocGenerated.ID).DocGenerated = True
            Next
            rowsWithDocgenerated.Dispose()
            rowsWithDocgenerated = Nothing
        Finally
            ' Runs even if a query fails, so daFactor never keeps the temporary command or
            ' connection.
            SharedData.daFactor.SelectCommand.CommandText = commandText
            SharedData.SetConnection(SharedData.daFactor)
            TimeoutConnection.Close()
        End Try

        lblSumPaied.Value = 0
        lblSumTotal.Value = 0
        lblSumAvarez.Value = 0
        lblSumHaml.Value = 0
        lblSumTakhfif.Value = 0


        ' One pass fills the display-only columns and the totals for the whole table. SellTypeName
        ' is built from SellType (1 gives one label, any other value the other), a TaxIns suffix,
        ' and an extra suffix when Type is above 1000. VizitorName and PersonName are set only
        ' when the account lookup finds a row; PersonName also needs a non-null title. DatePer is
        ' the Persian form of _Date.
        Dim Per As New FenletorLib.PersianDate
        ''--------------------------------------------- استرداد مقادیر جاری از پایگاه داده -------------------------
        For Each CurrentFactor As dsFactor.AccFactorRow In dsoMain.AccFactor
            CurrentFactor.SellTypeName = IIf(CurrentFactor.SellType = 1, "فروش داخلی", "صادراتی")

            Select Case CType(CurrentFactor.TaxIns, InsStatus)
                Case InsStatus.InsModify
                    CurrentFactor.SellTypeName += "- اصلاحی"
                Case InsStatus.InsCancel
                    CurrentFactor.SellTypeName += "- ابطالی"
                Case InsStatus.InsReturn
                    CurrentFactor.SellTypeName += "- برگشت از فروش"
            End Select

            If CurrentFactor.Type > 1000 Then
                CurrentFactor.SellTypeName += " (ابطالی)"
            End If

            Dim RowObject As dsAccounts.AccListRow = SharedData.FindAccListRow(CurrentFactor.VizitorTotalID, CurrentFactor.VizitorControlID,
                                                                               CurrentFactor.VizitorDetailID1, CurrentFactor.VizitorDetailID2, True, False)
            If RowObject IsNot Nothing Then
                CurrentFactor.VizitorName = RowObject.Title
            End If

            Per.GeorgianValue = CurrentFactor._Date
            CurrentFactor.DatePer = Per.Value(True, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")

            RowObject = SharedData.FindAccListRow(CurrentFactor.PersonTotalID, CurrentFactor.PersonControlID,
                                                  CurrentFactor.PersonDetailID1, CurrentFactor.PersonDetailID2, True, False)
            If RowObject IsNot Nothing AndAlso Not RowObject.IsTitleNull Then
                CurrentFactor.PersonName = RowObject.Title
            End If


            ' Same sign rules as in CurrentCellChanged. For example, original A has a total of
            ' 1000 and modification B, whose IrID is A, has 1200: the sum is 1000+1200-1000 =
            ' 1200. A cancellation of A gives 1000-1000 = 0. Continue For only skips the
            ' subtraction, because the totals are the last step of each pass.
            If cbSumAll.Checked Then
                lblSumPaied.Value += CurrentFactor.PaiedPrice
                lblSumTotal.Value += CurrentFactor.TotalPrice
                lblSumAvarez.Value += CurrentFactor.Avarez
                lblSumHaml.Value += CurrentFactor.Haml
                lblSumTakhfif.Value += CurrentFactor.Discont
            Else
                Select Case CType(CurrentFactor.TaxIns, InsStatus)

                    Case InsStatus.InsModify
                        lblSumPaied.Value += CurrentFactor.PaiedPrice
                        lblSumTotal.Value += CurrentFactor.TotalPrice
                        lblSumAvarez.Value += CurrentFactor.Avarez
                        lblSumHaml.Value += CurrentFactor.Haml
                        lblSumTakhfif.Value += CurrentFactor.Discont
                        Dim irRow As dsFactor.AccFactorRow = dsoMain.AccFactor.FindByID(CurrentFactor.IrID)
                        If irRow Is Nothing Then Continue For
                        lblSumPaied.Value -= irRow.PaiedPrice
                        lblSumTotal.Value -= irRow.TotalPrice
                        lblSumAvarez.Value -= irRow.Avarez
                        lblSumHaml.Value -= irRow.Haml
                        lblSumTakhfif.Value -= irRow.Discont
                    Case InsStatus.InsCancel
                        Dim irRow As dsFactor.AccFactorRow = dsoMain.AccFactor.FindByID(CurrentFactor.IrID)
                        If irRow Is Nothing Then Continue For
                        lblSumPaied.Value -= irRow.PaiedPrice
                        lblSumTotal.Value -= irRow.TotalPrice
                        lblSumAvarez.Value -= irRow.Avarez
                        lblSumHaml.Value -= irRow.Haml
                        lblSumTakhfif.Value -= irRow.Discont
                    Case InsStatus.InsReturn
                        lblSumPaied.Value -= CurrentFactor.PaiedPrice
                        lblSumTotal.Value -= CurrentFactor.TotalPrice
                        lblSumAvarez.Value -= CurrentFactor.Avarez
                        lblSumHaml.Value -= CurrentFactor.Haml
                        lblSumTakhfif.Value -= CurrentFactor.Discont
                    Case Else
                        lblSumPaied.Value += CurrentFactor.PaiedPrice
                        lblSumTotal.Value += CurrentFactor.TotalPrice
                        lblSumAvarez.Value += CurrentFactor.Avarez
                        lblSumHaml.Value += CurrentFactor.Haml
                        lblSumTakhfif.Value += CurrentFactor.Discont
                End Select
            End If
        Next

        ''------------------------------------------گذاشتن اطلاعات در شبکه -----------------------------
        Me.grdMain.DataSource = dsoMain.AccFactor.DefaultView

        ' If rows exist and the saved index differs from the current one, the cursor goes back to
        ' that row, or to the last row if the list got shorter. Otherwise the change handler is
        ' called directly so the counter and totals still refresh without any cell change.
        Me.Cursor = Cursors.Default

        ' اگر رکوردی وجود داشت ، 
        If dsoMain.AccFactor.Count > 0 AndAlso i <> grdMain.CurrentRowIndex AndAlso i >= 0 Then
            ' اگر سطر کنونی بزرگتر از تعداد کل گروه گردش خاصه مرجع بود، 
            ' سطر کنونی را برابر با آخرین سطر قرار بده
            If i < dsoMain.AccFactor.Count Then
                grdMain.CurrentCell = grdMain.Rows(i).Cells(grdMain.FirstColumn)
            Else
                grdMain.CurrentCell = grdMain.Rows(dsoMain.AccFactor.Count - 1).Cells(grdMain.FirstColumn)
            End If
        Else
            grdMain_CurrentCellChanged(Nothing, Nothing)
        End If
    End Sub
#End Region

End Class
