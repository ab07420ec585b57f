' Builds SQL Server queries from the invoice report panel's filter controls and loads typed
' invoice tables from the view ViwAccFactorFactorDetail. MakeFilter turns the panel's checkboxes,
' number ranges, account pickers and text boxes into one WHERE body, and both fill methods append
' it to their own SELECT text. FillSummaryDataTable writes a grouped, aggregated query into the
' shared adapter daFactor, whose columns depend on the grouping radio buttons, then adds order
' codes from SharedData. FillDataTable loads every matching detail row, puts the adapter's earlier
' query text back, and completes each row in memory.
Imports System.Data.SqlClient

Imports Telerik.WinControls.UI
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.AccTools.SharedData
Imports AccWinData

Partial Public Class FactorPanel
    Inherits AccTools.BaseForm


    ''' <summary>
    ''' Returns the condition text without the WHERE keyword: it always starts with the date range,
    ''' and each later condition begins with AND. Values are concatenated into the text, so number
    ''' lists pass through SafeNumberList and the description has its quotes doubled. Calling it
    ''' also rewrites txtDescription.
    ''' </summary>
    Public Function MakeFilter() As String

        Dim strWhere As String

        ' Both days are included: From is compared with >=, and To is moved one day forward and
        ' compared with <, so rows at any time on the To day still match. Formatting as yyyy/MM/dd
        ' with the invariant culture matches CONVERT style 111, whatever the UI culture.
        strWhere = " Date >=  Convert(datetime,'" & Me.txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Date < Convert(datetime,'" & Me.txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"

        ' cbByUserNumber chooses the number column. A typed list is added on top of the range, so
        ' a number must satisfy both.
        If Me.cbByUserNumber.Checked Then
            strWhere &= " AND UserNumber >= " & Me.txtDocFrom.Value & " AND UserNumber <=" & Me.txtDocTo.Value
            If Me.txtNumbers.Text.Trim <> String.Empty Then
                ' A و typed between numbers becomes a comma, so 12و15 ends up as 12,15 in the IN
                ' list.
                strWhere &= " AND UserNumber in (" & SafeNumberList(Me.txtNumbers.Text.Trim.Replace("و", ",")) & ")"
            End If
        Else
            strWhere &= " AND Number >= " & Me.txtDocFrom.Value & " AND Number <=" & Me.txtDocTo.Value
            If Me.txtNumbers.Text.Trim <> String.Empty Then
                strWhere &= " AND Number in (" & SafeNumberList(Me.txtNumbers.Text.Trim.Replace("و", ",")) & ")"
            End If
        End If

        If Not (Me.cbUseFactors.Checked AndAlso Me.cbUsePishes.Checked AndAlso Me.cbUseReturns.Checked AndAlso Me.cbUseGheirRasmi.Checked AndAlso Me.cbUseKharid.Checked) Then
            ' The leading -1 gives the IN list a first element, so each checked type can be
            ' appended after a comma and the list is never empty.
            strWhere &= " AND FD.Type in (-1"
            If Me.cbUsePishes.Checked Then
                strWhere &= "," & AccTypes.FactorType.Pish
            End If
            If Me.cbUseFactors.Checked Then
                strWhere &= "," & AccTypes.FactorType.Sell
            End If
            If Me.cbUseReturns.Checked Then
                strWhere &= "," & AccTypes.FactorType.ReturnFactor
            End If
            If Me.cbUseGheirRasmi.Checked Then
                strWhere &= "," & AccTypes.FactorType.FakeFactor
            End If
            If Me.cbUseKharid.Checked Then
                strWhere &= "," & AccTypes.FactorType.Buy
            End If
            strWhere &= ")"
        End If

        ' Each checkbox pair below follows one pattern: one box checked alone adds its condition.
        ' With both checked, or with neither, nothing is added, because with neither the inner
        ' tests both fail.
        If Not (Me.cbDocumented.Checked AndAlso Me.cbUnDocumented.Checked) Then
            If Me.cbDocumented.Checked Then
                ' A NULL DocItemID fails both this comparison and the one below, so such rows are
                ' dropped whichever box is checked alone.
                strWhere &= " AND DocItemID > 0 "
            End If
            If Me.cbUnDocumented.Checked Then
                strWhere &= " AND DocItemID <= 0 "
            End If
        End If

        If Not (Me.cbWarehoused.Checked AndAlso Me.cbUnWarehoused.Checked) Then
            If Me.cbWarehoused.Checked Then
                strWhere &= " AND WareOutID > 0 "
            End If
            If Me.cbUnWarehoused.Checked Then
                strWhere &= " AND WareOutID <= 0 "
            End If
        End If

        If Not (Me.cbIran.Checked AndAlso Me.cbExport.Checked) Then
            If Me.cbIran.Checked Then
                strWhere &= " AND SellType=1 "
            End If
            If Me.cbExport.Checked Then
                strWhere &= " AND SellType<>1 "
            End If
        End If

        If Not (Me.cbNaghdi.Checked AndAlso Me.cbNonNaghdi.Checked) Then
            If Me.cbNaghdi.Checked Then
                strWhere &= " AND PayType=1 "
            End If
            If Me.cbNonNaghdi.Checked Then
                strWhere &= " AND PayType=0 "
            End If
        End If

        If Not (Me.cbPaid.Checked AndAlso Me.cbNoPaid.Checked) Then
            If Me.cbPaid.Checked Then
                strWhere &= " AND Paid<>0 "
            End If
            ' The unpaid side also accepts NULL, which Paid<>0 never matches, so every row falls
            ' on one side of this pair.
            If Me.cbNoPaid.Checked Then
                strWhere &= " AND (Paid is null or Paid=0) "
            End If
        End If

        If Not (Me.cbIsPermanent.Checked AndAlso Me.cbNotIsPermanent.Checked) Then
            If Me.cbIsPermanent.Checked Then
                strWhere &= " AND IsPermanent<>0 "
            End If
            If Me.cbNotIsPermanent.Checked Then
                strWhere &= " AND (IsPermanent is null or IsPermanent=0) "
            End If
        End If

        ' An unchecked charge box drops rows where that charge is set; NULL counts as not set.
        If Not Me.cbUseAvarez.Checked Then
            strWhere &= " AND (Avarez is NULL OR Avarez=0)"
        End If
        If Not Me.cbUseHaml.Checked Then
            strWhere &= " AND (Haml is NULL OR Haml=0)"
        End If
        If Not Me.cbUseDiscont.Checked Then
            strWhere &= " AND (Discont is NULL OR Discont=0)"
        End If

        ' This keeps only rows with at least one positive charge, so together with the boxes above
        ' only charges still allowed can qualify a row.
        If Not Me.cbUseOther.Checked Then
            strWhere &= " AND (Avarez>0 OR Haml>0 OR Discont>0)"
        End If

        ' TotalID is always fixed, but the lower levels are constrained only when positive.
        ' Example: a picked account with TotalID 5 and ControlID 0 matches every row with
        ' OrderTotalID 5, whatever its OrderControlID.
        If Me.acOrder.SelectedRow IsNot Nothing Then
            strWhere &= " AND OrderTotalID=" & Me.acOrder.SelectedRow("TotalID")
            If Me.acOrder.SelectedRow("ControlID") > 0 Then
                strWhere &= " AND OrderControlID=" & Me.acOrder.SelectedRow("ControlID")
            End If
            If Me.acOrder.SelectedRow("DetailID1") > 0 Then
                strWhere &= " AND OrderDetailID1=" & Me.acOrder.SelectedRow("DetailID1")
            End If
            If Me.acOrder.SelectedRow("DetailID2") > 0 Then
                strWhere &= " AND OrderDetailID2=" & Me.acOrder.SelectedRow("DetailID2")
            End If
        Else
            ' With no order account picked, rows with NULL in any of the four order ID columns are
            ' still excluded.
            strWhere &= " AND not OrderTotalID is NULL AND not OrderControlID is NULL AND not OrderDetailID1 is NULL AND not OrderDetailID2 is NULL"
        End If

        If Me.acPerson.SelectedRow IsNot Nothing Then
            strWhere &= " AND PersonTotalID=" & Me.acPerson.SelectedRow("TotalID")
            If Me.acPerson.SelectedRow("ControlID") > 0 Then
                strWhere &= " AND PersonControlID=" & Me.acPerson.SelectedRow("ControlID")
            End If
            If Me.acPerson.SelectedRow("DetailID1") > 0 Then
                strWhere &= " AND PersonDetailID1=" & Me.acPerson.SelectedRow("DetailID1")
            End If
            If Me.acPerson.SelectedRow("DetailID2") > 0 Then
                strWhere &= " AND PersonDetailID2=" & Me.acPerson.SelectedRow("DetailID2")
            End If
        Else
            strWhere &= " AND not PersonTotalID IS NULL AND not PersonControlID is NULL AND not PersonDetailID1 is NULL AND NOT PersonDetailID2 is NULL"
        End If

        If Not (Me.cbVizitorNull.Checked AndAlso Me.cbVizitorNotNull.Checked) Then
            If Me.cbVizitorNull.Checked Then
                strWhere &= " AND (VizitorTotalID is null or VizitorTotalID=0) "
            End If
            If Me.cbVizitorNotNull.Checked Then
                strWhere &= " AND VizitorTotalID>0 "
            End If
        End If

        If Me.acVizitor.SelectedRow IsNot Nothing Then
            strWhere &= " AND VizitorTotalID=" & Me.acVizitor.SelectedRow("TotalID")
            If Me.acVizitor.SelectedRow("ControlID") > 0 Then
                strWhere &= " AND VizitorControlID=" & Me.acVizitor.SelectedRow("ControlID")
            End If
            If Me.acVizitor.SelectedRow("DetailID1") > 0 Then
                strWhere &= " AND VizitorDetailID1=" & Me.acVizitor.SelectedRow("DetailID1")
            End If
            If Me.acVizitor.SelectedRow("DetailID2") > 0 Then
                strWhere &= " AND VizitorDetailID2=" & Me.acVizitor.SelectedRow("DetailID2")
            End If
        ElseIf Me.cbVizitorNotNull.Checked AndAlso Not Me.cbVizitorNull.Checked Then
            ' Only with 'has visitor' alone: an invoice without a visitor may hold NULL in these.
            strWhere &= " AND not VizitorTotalID IS NULL AND not VizitorControlID is NULL AND not VizitorDetailID1 is NULL AND NOT VizitorDetailID2 is NULL"
        End If

        If Me.txtDescription.Text.Trim <> String.Empty Then
            ' The normalized text is written back into the box, which afterwards shows what was
            ' searched for. The N prefix keeps the pattern Unicode.
            Me.txtDescription.Text = Language.StandardText(Me.txtDescription.Text.Trim, False, AppConfig.[Global].ChangeDigitShapes)
            strWhere &= " AND FD.Description like N'%" & Me.txtDescription.Text.Replace("'", "''") & "%'"
        End If

        If Me.txtWarehouse.Text.Length > 0 Then
            strWhere &= " AND FD.WarehouseNo in (" & SafeNumberList(Me.txtWarehouse.Text.Replace("و", ",")) & ")"
        End If


        ' Cost center and project filters apply only when the settings show those fields. A picked
        ' item and the tri-state box combine with AND: Checked needs a positive value, Unchecked
        ' needs 0, and the indeterminate state adds nothing.
        If AppConfig.DefDocument.ShowCostCenter Then
            If Me.acCostCenter.SelectedRow IsNot Nothing Then
                strWhere &= " AND CostCenter = " & Me.acCostCenter.SelectedRow("ID")
            End If
            If Me.cbCostCenter.CheckState = CheckState.Checked Then
                strWhere &= " AND CostCenter > 0 "
            ElseIf Me.cbCostCenter.CheckState = CheckState.Unchecked Then
                strWhere &= " AND CostCenter = 0 "
            End If
        End If

        If AppConfig.DefDocument.ShowProject Then
            If Me.acProject.SelectedRow IsNot Nothing Then
                strWhere &= " AND Project = " & Me.acProject.SelectedRow("ID")
            End If
            If Me.cbProject.CheckState = CheckState.Checked Then
                strWhere &= " AND Project > 0 "
            ElseIf Me.cbProject.CheckState = CheckState.Unchecked Then
                strWhere &= " AND Project = 0 "
            End If
        End If

        Return strWhere
    End Function

    ''' <summary>
    ''' Keeps digits, commas and spaces and drops every other character. Example: "3a, 4;5" becomes
    ''' "3, 45", since the dropped semicolon joins 4 and 5. Char.IsDigit also accepts other Unicode
    ''' decimal digits, so Persian digits pass through. Text with none of these characters returns
    ''' an empty string.
    ''' </summary>
    Private Function SafeNumberList(ByVal text As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each ch As Char In text
            If Char.IsDigit(ch) OrElse ch = ","c OrElse ch = " "c Then
                sb.Append(ch)
            End If
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Produces one total per invoice type and per grouped account, optionally split further by
    ''' invoice or detail row. The account columns are built only under tests that are repeated when
    ''' GROUP BY is built, which keeps every non-aggregate column grouped. Each pair of tests must
    ''' change together. The adapter's command text is replaced and not restored.
    ''' </summary>
    Public Sub FillSummaryDataTable(ByRef dtTable As dsFactor.ViwAccFactorSummaryDataTable)

        Me.daFactor.SelectCommand.Connection = MainConnection

        dtTable.Clear()
        Me.daFactor.SelectCommand.CommandText = "SELECT FD.Type"

        If Me.cbGroupBy.Visible AndAlso Me.cbGroupBy.SelectedIndex > 0 Then
            Me.daFactor.SelectCommand.CommandText &= ", FD.Number, FD.Date, FD.DatePer"
        End If

        ' Order columns are real when grouping by person and order, or by anything other than
        ' person alone. Otherwise an empty constant keeps the column in the typed table.
        If rbGroupByPersonOrder.Checked OrElse Not Me.rbGroupByPerson.Checked Then
            Me.daFactor.SelectCommand.CommandText &= ", COALESCE (OrdDetail.Title, OrdDetail1.Title, OrdControl.Title, OrdTotal.Title) AS OrderTitle"
        Else
            Me.daFactor.SelectCommand.CommandText &= ", N'' AS OrderTitle"
        End If

        If rbGroupByPersonOrder.Checked OrElse Not Me.rbGroupByOrder.Checked Then
            Me.daFactor.SelectCommand.CommandText &= ", COALESCE (PersDetail.Title, PersDetail1.Title, PersControl.Title, PersTotal.Title) AS PersonTitle, PersonAddress "
        Else
            Me.daFactor.SelectCommand.CommandText &= ", N'' AS PersonTitle, N'' as PersonAddress"
        End If

        ' Both branches negate rows of ReturnFactor type, so returns subtract from sales;
        ' BaseTotalPrice is summed as stored. NetPrice is 0 when the signed Request sum is 0,
        ' which avoids a division by zero. Here a percentage Avarez applies to the price after
        ' discount: TotalPrice 1000 with a 10 percent discount and 9 percent Avarez gives
        ' (1000-100)*9/100 = 81.
        If AppConfig.Factor.AvarezAfterDiscont Then
            Me.daFactor.SelectCommand.CommandText &= ", Sum(FD.TotalPrice) as BaseTotalPrice, SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -FD.Request ELSE FD.Request END) AS Request, count(DISTINCT FD.FactorID) as FactorCount, MIN(FD.FactorID) as FactorID,CASE SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -FD.Request ELSE FD.Request END) WHEN 0 THEN 0 ELSE Sum(FD.TotalPrice)/SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -FD.Request ELSE FD.Request END) END AS NetPrice,SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -(case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END) ELSE (case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END) END+FD.DetailDiscont) AS Discont, SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -(CASE FD.AvarezIsPercent WHEN 1 THEN (FD.TotalPrice-(case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END))*FD.Avarez/100 ELSE FD.Avarez END) ELSE (CASE FD.AvarezIsPercent WHEN 1 THEN (FD.TotalPrice-(case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END))*FD.Avarez/100 ELSE FD.Avarez END) END+FD.DetailAvarez+FD.DetailMaliat) AS Avarez, SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -(CASE FD.HamlIsPercent WHEN 1 THEN (FD.TotalPrice-(case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END))*FD.Haml/100 ELSE FD.Haml END) ELSE (CASE FD.HamlIsPercent WHEN 1 THEN (FD.TotalPrice-(case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END))*FD.Haml/100 ELSE FD.Haml END) END) AS Haml, SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -FD.Value2 ELSE FD.Value2 END) AS Value2"
        Else

            ' Here a percentage Avarez applies to the whole TotalPrice, so the same example gives
            ' 1000*9/100 = 90. Haml is taken after discount in both branches.
            Me.daFactor.SelectCommand.CommandText &= ", Sum(FD.TotalPrice) as BaseTotalPrice, SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -FD.Request ELSE FD.Request END) AS Request, count(DISTINCT FD.FactorID) as FactorCount, MIN(FD.FactorID) as FactorID,CASE SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -FD.Request ELSE FD.Request END) WHEN 0 THEN 0 ELSE Sum(FD.TotalPrice)/SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -FD.Request ELSE FD.Request END) END AS NetPrice,SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -(case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END) ELSE (case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END) END+FD.DetailDiscont)  AS Discont, SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -(CASE FD.AvarezIsPercent WHEN 1 THEN (FD.TotalPrice)*FD.Avarez/100 ELSE FD.Avarez END) ELSE (CASE FD.AvarezIsPercent WHEN 1 THEN (FD.TotalPrice)*FD.Avarez/100 ELSE FD.Avarez END) END+FD.DetailAvarez+FD.DetailMaliat) AS Avarez, SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -(CASE FD.HamlIsPercent WHEN 1 THEN (FD.TotalPrice-(case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END))*FD.Haml/100 ELSE FD.Haml END) ELSE (CASE FD.HamlIsPercent WHEN 1 THEN (FD.TotalPrice-(case FD.DiscontIsPercent WHEN 1 THEN FD.TotalPrice*FD.Discont/100 ELSE FD.DetailDiscontDivided END))*FD.Haml/100 ELSE FD.Haml END) END) AS Haml, SUM(CASE FD.Type WHEN " & AccTypes.FactorType.ReturnFactor & " THEN -FD.Value2 ELSE FD.Value2 END) AS Value2"
        End If

        If rbGroupByPersonOrder.Checked OrElse Not Me.rbGroupByOrder.Checked Then
            Me.daFactor.SelectCommand.CommandText &= ", FD.PersonTotalID, FD.PersonControlID, FD.PersonDetailID1, FD.PersonDetailID2 "
            Me.daFactor.SelectCommand.CommandText &= ", FD.PersonCodePosti, FD.PersonShenase, FD.PersonFinancialCode, FD.PersonSabt, FD.PersonTel, FD.PersonWeb"
        Else
            Me.daFactor.SelectCommand.CommandText &= ", 0 AS PersonTotalID, 0 AS PersonControlID, 0 AS PersonDetailID1, 0 AS PersonDetailID2 "
        End If

        If rbGroupByPersonOrder.Checked OrElse Not Me.rbGroupByPerson.Checked Then
            Me.daFactor.SelectCommand.CommandText &= ", FD.OrderTotalID, FD.OrderControlID, FD.OrderDetailID1, FD.OrderDetailID2"
        Else
            Me.daFactor.SelectCommand.CommandText &= ", 0 AS OrderTotalID, 0 AS OrderControlID, 0 AS OrderDetailID1, 0 AS OrderDetailID2"
        End If

        ' with(nolock) reads without shared locks. The LEFT JOINs keep rows where some account
        ' levels are missing, and the COALESCEs above pick the title of the deepest level found,
        ' from DetailID2 up to TotalID.
        Me.daFactor.SelectCommand.CommandText &= " FROM ViwAccFactorFactorDetail as FD with(nolock) LEFT OUTER JOIN dbo.AccDetail AS OrdDetail with(nolock) ON FD.OrderDetailID2 = OrdDetail.ID LEFT OUTER JOIN dbo.AccDetail AS OrdDetail1 with(nolock) ON FD.OrderDetailID1 = OrdDetail1.ID LEFT OUTER JOIN dbo.AccControl AS OrdControl with(nolock) ON FD.OrderControlID = OrdControl.ID LEFT OUTER JOIN dbo.AccTotal AS OrdTotal with(nolock) ON FD.OrderTotalID = OrdTotal.ID LEFT OUTER JOIN dbo.AccDetail AS PersDetail with(nolock) ON FD.PersonDetailID2 = PersDetail.ID LEFT OUTER JOIN dbo.AccDetail AS PersDetail1 with(nolock) ON FD.PersonDetailID1 = PersDetail1.ID LEFT OUTER JOIN dbo.AccControl AS PersControl with(nolock) ON FD.PersonControlID = PersControl.ID LEFT OUTER JOIN dbo.AccTotal AS PersTotal with(nolock) ON FD.PersonTotalID = PersTotal.ID  Where " & MakeFilter() & " GROUP BY FD.Type "

        ' Index 1 groups per invoice number and date, matching the extra SELECT columns. Index 2
        ' and above also groups by FD.ID, which is not selected, so rows sharing number and date
        ' can split.
        If Me.cbGroupBy.Visible AndAlso Me.cbGroupBy.SelectedIndex > 0 Then
            Me.daFactor.SelectCommand.CommandText &= ", FD.Number, FD.Date, FD.DatePer"
            If Me.cbGroupBy.SelectedIndex > 1 Then
                Me.daFactor.SelectCommand.CommandText &= ", FD.ID "
            End If
        End If

        ' MakeFilter already ran inside the FROM text above, so this trimming only affects later
        ' calls.
        Me.txtWarehouse.Text = txtWarehouse.Text.Trim
        If rbGroupByPersonOrder.Checked OrElse Not Me.rbGroupByOrder.Checked Then
            Me.daFactor.SelectCommand.CommandText &= ", FD.PersonTotalID, FD.PersonControlID, FD.PersonDetailID1, FD.PersonDetailID2, FD.PersonAddress, PersTotal.Title, PersControl.Title, PersDetail1.Title, PersDetail.Title"
            Me.daFactor.SelectCommand.CommandText &= ", FD.PersonCodePosti, FD.PersonShenase, FD.PersonFinancialCode, FD.PersonSabt, FD.PersonTel, FD.PersonWeb"
        End If
        If rbGroupByPersonOrder.Checked OrElse Not Me.rbGroupByPerson.Checked Then
            Me.daFactor.SelectCommand.CommandText &= ", FD.OrderTotalID, FD.OrderControlID, FD.OrderDetailID1, FD.OrderDetailID2, OrdDetail.Title, OrdDetail1.Title, OrdControl.Title, OrdTotal.Title"
        End If

        daFactor.Fill(dtTable)
        Dim acRow As dsAccounts.AccListRow
        ' Codes come from SharedData's in-memory account list, not from the query. A row whose
        ' account is not found keeps whatever the fill left in OrderCode.
        If rbGroupByPersonOrder.Checked OrElse Not Me.rbGroupByPerson.Checked Then
            For Each drSummary As dsFactor.ViwAccFactorSummaryRow In dtTable
                acRow = SharedData.FindAccListRow(drSummary.OrderTotalID, drSummary.OrderControlID, drSummary.OrderDetailID1, drSummary.OrderDetailID2, True, False)
                If acRow Is Nothing = False Then
                    drSummary.OrderCode = acRow.Code
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The adapter's earlier command text is put back in Finally even when Fill throws, so a query
    ''' prepared elsewhere on daFactor survives this call. Each loaded row is then completed in
    ''' memory.
    ''' </summary>
    Public Sub FillDataTable(ByRef dtTable As dsFactor.ViwAccFactorFactorDetailDataTable)
        Dim tmpDate As New PersianDate
        Me.daFactor.SelectCommand.Connection = MainConnection

        Dim strOldQuery As String = daFactor.SelectCommand.CommandText
        Try

            dtTable.Clear()
            Me.daFactor.SelectCommand.CommandText = "SELECT * FROM ViwAccFactorFactorDetail as FD WITH(NOLOCK) Where " & MakeFilter()
            Me.daFactor.Fill(dtTable)
        Finally
            Me.daFactor.SelectCommand.CommandText = strOldQuery
        End Try

        Dim acRow As dsAccounts.AccListRow
        Dim lsRow As dsApplication.SmallListsRow
        Dim CommonUnit As Integer = 0

        For Each drRow As dsFactor.ViwAccFactorFactorDetailRow In dtTable

            ' AccRem starts at 0 on every row. When cbShowAccRem is checked it takes Credit minus
            ' Debit of the person account if grouping by order or by person and order, or of the
            ' order account if grouping by person. Example: Credit 500 and Debit 200 give 300. An
            ' account that is not found gets the fixed placeholder name.
            acRow = SharedData.FindAccListRow(drRow.PersonTotalID, drRow.PersonControlID, drRow.PersonDetailID1, drRow.PersonDetailID2, True, False)
            drRow.AccRem = 0
            If acRow Is Nothing Then
                drRow.PersonName = "نامشخص"
            Else
                drRow.PersonName = acRow.Title
                If Me.cbShowAccRem.Checked AndAlso (Me.rbGroupByOrder.Checked Or Me.rbGroupByPersonOrder.Checked) Then
                    drRow.AccRem = acRow.Credit - acRow.Debit
                End If
            End If

            acRow = SharedData.FindAccListRow(drRow.OrderTotalID, drRow.OrderControlID, drRow.OrderDetailID1, drRow.OrderDetailID2, True, False)
            If acRow Is Nothing Then
                drRow.OrderName = "نامشخص"
            Else
                drRow.OrderName = acRow.Title
                drRow.OrderCode = acRow.Code
                If Me.cbShowAccRem.Checked AndAlso Me.rbGroupByPerson.Checked Then
                    drRow.AccRem = acRow.Credit - acRow.Debit
                End If
            End If

            ' Unit titles are looked up by ID in SmallLists, and an unknown ID gets the same
            ' placeholder name.
            lsRow = SharedData.dsoApp.SmallLists.FindByID(drRow.RequestUnit)
            If lsRow Is Nothing Then
                drRow.UnitName = "نامشخص"
            Else
                drRow.UnitName = lsRow.Title
            End If
            lsRow = SharedData.dsoApp.SmallLists.FindByID(drRow.Unit2)
            If lsRow Is Nothing Then
                drRow.Unit2Name = "نامشخص"
            Else
                drRow.Unit2Name = lsRow.Title
            End If
            ' CommonUnit is 0 before the first row. It holds the shared RequestUnit while all rows
            ' agree and becomes -1 once two units differ. The summary UnitName below is the title
            ' only when SmallLists has a row for that value, and empty otherwise.
            If CommonUnit = 0 Then
                CommonUnit = drRow.RequestUnit
            ElseIf CommonUnit <> drRow.RequestUnit Then
                CommonUnit = -1
            End If

            ' Return rows are negated in the table after loading, so sums over the table subtract
            ' returns.
            If drRow.Type = AccTypes.FactorType.ReturnFactor Then
                drRow.Request = -drRow.Request
                drRow.NetPrice = -drRow.NetPrice
                drRow.TotalPrice = -drRow.TotalPrice
                drRow.Discont = -drRow.Discont
                drRow.Avarez = -drRow.Avarez
                drRow.Haml = -drRow.Haml
                drRow.Value2 = -drRow.Value2
            End If

            ' One PersianDate is reused for every conversion. Each string uses / as its separator,
            ' and the third argument follows the TarikhBaGharn company setting.
            tmpDate.GeorgianValue = drRow._Date
            drRow.DatePer = tmpDate.Value(True, False, Not AppConfig.Company.TarikhBaGharn, "/")

            ' Document and order-document dates are converted only when their numbers are present
            ' and positive; otherwise those Persian fields keep what the fill gave.
            If Not drRow.IsDocNumNull AndAlso drRow.DocNum > 0 Then
                tmpDate.GeorgianValue = drRow.DocDate
                drRow.DocDatePer = tmpDate.Value(True, False, Not AppConfig.Company.TarikhBaGharn, "/")
            End If
            If Not drRow.IsOrderDocNumberNull AndAlso drRow.OrderDocNumber > 0 Then
                tmpDate.GeorgianValue = drRow.OrderDocDate
                drRow.OrderDocDatePer = tmpDate.Value(True, False, Not AppConfig.Company.TarikhBaGharn, "/")
            End If

        Next

        If SharedData.dsoApp.SmallLists.FindByID(CommonUnit) Is Nothing Then
            UnitName = ""
        Else
            UnitName = SharedData.dsoApp.SmallLists.FindByID(CommonUnit).Title
        End If


    End Sub


End Class
