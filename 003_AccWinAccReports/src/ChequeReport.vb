Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

''' <summary>
''' The rows of the cheque and cash report (dsReports.AccChequeReport) for the choices of a
''' ChequePanel, and their print. Received cheques, issued cheques, cash and Paya (internet)
''' transfers each come from their own tables; each row keeps the other side of the payment in
''' Person*IDs and its kind in Type (Document.HeaderType).
''' </summary>
Public NotInheritable Class ChequeReport

    ''' <summary>
    ''' The class has only shared members, and the private constructor stops it from being
    ''' instantiated.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Fills ds.AccChequeReport with the cheques and transfers the panel asks for: the kinds
    ''' checked, the date range, the status (cashed, not cashed, returned or all), the account
    ''' and the receiver or payer.
    ''' </summary>
    Public Shared Sub FillData(ByVal ds As dsReports, ByVal Panel As ChequePanel)
        ds.AccChequeReport.Clear()
        ' Constraint checks are switched off before filling. AddRows and FillTransfer add rows
        ' from several source tables that fill different columns, and some leave a column unset.
        ds.EnforceConstraints = False
        ' One connection serves every kind chosen and is opened once. The kinds are appended in
        ' this order: received cheques, issued cheques, cash in, cash out, Paya in, Paya out.
        Using Conn As SqlConnection = PublicValues.GetConnection(240)
            Conn.Open()
            If Panel.ChequeIn Then FillChequeIn(ds, Panel, Conn)
            If Panel.ChequeOut Then FillChequeOut(ds, Panel, Conn)
            If Panel.CashIn Then FillTransfer(ds, Panel, Conn, "Cash1", Document.HeaderType.eDebitCash, True)
            If Panel.CashOut Then FillTransfer(ds, Panel, Conn, "Cash2", Document.HeaderType.eCreditCash, False)
            If Panel.PayaIn Then FillTransfer(ds, Panel, Conn, "Paya1", Document.HeaderType.eDebitBankReceipt, True)
            If Panel.PayaOut Then FillTransfer(ds, Panel, Conn, "Paya2", Document.HeaderType.eCreditBankReceipt, False)
        End Using
        ' Every row starts unticked. Rows with a cheque date get its text in the company's
        ' calendar, and rows without one keep ChequeDatePer unset.
        For Each Row As dsReports.AccChequeReportRow In ds.AccChequeReport
            Row.Selected = False
            If Row.IsChequeDateNull Then Continue For
            Row.ChequeDatePer = New PersianDate(Row.ChequeDate).Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
        Next
        ' Accepting changes marks the freshly filled rows as unchanged, so later edits such as
        ' ticking rows are the only changes recorded.
        ds.AccChequeReport.AcceptChanges()
    End Sub

    ''' <summary>The status condition of the panel's choice on a Status column.</summary>
    Private Shared Function StatusFilter(ByVal Panel As ChequePanel, ByVal Column As String) As String
        ' Cashed compares with the enum value, not-cashed matches codes 0 and 4, and returned
        ' matches codes 2 and 3. Any other choice adds no status condition.
        If Panel.rbShowCashed.IsChecked Then
            Return " AND " & Column & "=" & CInt(AccTypes.ChequeStatus.Cashed)
        ElseIf Panel.rbShowUnCashed.IsChecked Then
            Return " AND " & Column & " IN (0,4)"
        ElseIf Panel.rbShowReturned.IsChecked Then
            Return " AND " & Column & " IN (2,3)"
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The condition that an account (Prefix TotalID, ControlID, DetailID1, DetailID2) lies in the
    ''' account chosen in a selector; the levels the chosen account leaves at 0 take any value.
    ''' </summary>
    Private Shared Function AccountFilter(ByVal cmd As SqlCommand, ByVal Prefix As String, ByVal Row As DataRow) As String
        ' For example, a picked account with TotalID 5, ControlID 12 and zero details, with Prefix
        ' "c.Debit", gives " AND c.DebitTotalID=@c_DebitTotalID AND
        ' c.DebitControlID=@c_DebitControlID". The dot is replaced in the parameter name, so the
        ' two account filters on one command never share a name.
        If Row Is Nothing Then Return ""
        Dim Filter As String = ""
        For Each Level As String In New String() {"TotalID", "ControlID", "DetailID1", "DetailID2"}
            If Not Row.Table.Columns.Contains(Level) OrElse Row.IsNull(Level) Then Continue For
            Dim Value As Long = CLng(Row(Level))
            If Value = 0 Then Continue For
            Dim Name As String = "@" & Prefix.Replace(".", "_") & Level
            Filter &= " AND " & Prefix & Level & "=" & Name
            cmd.Parameters.AddWithValue(Name, Value)
        Next
        Return Filter
    End Function

    Private Shared Function NewCommand(ByVal Conn As SqlConnection, ByVal Panel As ChequePanel) As SqlCommand
        Dim cmd As New SqlCommand("", Conn)
        cmd.CommandTimeout = 240
        ' The To date is moved one day forward and compared with "<", so the whole last day is
        ' included whatever its time part.
        cmd.Parameters.AddWithValue("@DateFrom", Panel.txtDateFrom.GeorgianValue.Date)
        cmd.Parameters.AddWithValue("@DateTo", Panel.txtDateTo.GeorgianValue.Date.AddDays(1))
        Return cmd
    End Function

    ''' <summary>The cost center and project conditions of the panel on the columns of a table.</summary>
    Private Shared Function CostCenterFilter(ByVal cmd As SqlCommand, ByVal Panel As ChequePanel, ByVal Alias_ As String) As String
        Dim Filter As String = ""
        ' Each filter applies only when the company settings show that field. A range is applied
        ' only when both its From and To selectors have a row, comparing the rows' IDs
        ' inclusively.
        If SharedData.AppConfig.DefDocument.ShowCostCenter Then
            If Panel.rbCostCenterDar.Checked Then
                Filter &= " AND " & Alias_ & "CostCenter<>0"
            ElseIf Panel.rbCostCenterNaDar.Checked Then
                Filter &= " AND " & Alias_ & "CostCenter=0"
            ElseIf Panel.rbCostCenterRange.Checked AndAlso Panel.acCostCenterFrom.SelectedRow IsNot Nothing AndAlso Panel.acCostCenterTo.SelectedRow IsNot Nothing Then
                Filter &= " AND " & Alias_ & "CostCenter BETWEEN @CostCenterFrom AND @CostCenterTo"
                cmd.Parameters.AddWithValue("@CostCenterFrom", CLng(Panel.acCostCenterFrom.SelectedRow("ID")))
                cmd.Parameters.AddWithValue("@CostCenterTo", CLng(Panel.acCostCenterTo.SelectedRow("ID")))
            End If
        End If
        If SharedData.AppConfig.DefDocument.ShowProject Then
            If Panel.rbProjectDar.Checked Then
                Filter &= " AND " & Alias_ & "Project<>0"
            ElseIf Panel.rbProjectNaDar.Checked Then
                Filter &= " AND " & Alias_ & "Project=0"
            ElseIf Panel.rbProjectRange.Checked AndAlso Panel.acProjectFrom.SelectedRow IsNot Nothing AndAlso Panel.acProjectTo.SelectedRow IsNot Nothing Then
                Filter &= " AND " & Alias_ & "Project BETWEEN @ProjectFrom AND @ProjectTo"
                cmd.Parameters.AddWithValue("@ProjectFrom", CLng(Panel.acProjectFrom.SelectedRow("ID")))
                cmd.Parameters.AddWithValue("@ProjectTo", CLng(Panel.acProjectTo.SelectedRow("ID")))
            End If
        End If
        Return Filter
    End Function

    ''' <summary>Received cheques: booked to Debit* (cheques in hand), received from Credit* (the payer).</summary>
    Private Shared Sub FillChequeIn(ByVal ds As dsReports, ByVal Panel As ChequePanel, ByVal Conn As SqlConnection)
        Dim cmd As SqlCommand = NewCommand(Conn, Panel)
        ' The cheque's own columns are aliased to the report's names. The Debit side, the box the
        ' cheque is held in, becomes the account, and the Credit side becomes the person. The
        ' voucher joins apply only for non-zero item IDs, so a missing voucher gives NULLs that
        ' AddRows turns into 0 or "".
        cmd.CommandText = "SELECT c.ID, c.ChequeNo, c.ChequeDate, c.ChequeValue, c.BankName, c.BankBranch, c.Description, c.Status, " &
            "c.DebitTotalID, c.DebitControlID, c.DebitDetailID1, c.DebitDetailID2, c.CreditTotalID, c.CreditControlID, c.CreditDetailID1, c.CreditDetailID2, " &
            "c.DebitTotalID AS TotalID, c.DebitControlID AS ControlID, c.DebitDetailID1 AS DetailID1, c.DebitDetailID2 AS DetailID2, " &
            "c.CreditTotalID AS PersonTotalID, c.CreditControlID AS PersonControlID, c.CreditDetailID1 AS PersonDetailID1, c.CreditDetailID2 AS PersonDetailID2, " &
            "c.DocItemID, c.DocItemRelationID, c.CashDocItemID, c.CashItemRelationID, c.CashDate, c.ReturnDocItemID, c.CostCenter, c.Project, c.UpdateDate, c.Updater, " &
            "h.ID AS DocHeaderID, h.Number AS DocNumber, i.Description AS ItemDescription, " &
            "ch.ID AS CashDocHeaderID, ch.Number AS CashDocNumber, ci.Description AS CashItemDescription, " &
            "rh.ID AS ReturnDocHeaderID, rh.Number AS ReturnNumber " &
            "FROM AccChequeIn c WITH(NOLOCK) " &
            "LEFT OUTER JOIN AccDocItem i WITH(NOLOCK) ON i.ID=c.DocItemID AND c.DocItemID<>0 LEFT OUTER JOIN AccDocHeader h WITH(NOLOCK) ON h.ID=i.HeaderID " &
            "LEFT OUTER JOIN AccDocItem ci WITH(NOLOCK) ON ci.ID=c.CashDocItemID AND c.CashDocItemID<>0 LEFT OUTER JOIN AccDocHeader ch WITH(NOLOCK) ON ch.ID=ci.HeaderID " &
            "LEFT OUTER JOIN AccDocItem ri WITH(NOLOCK) ON ri.ID=c.ReturnDocItemID AND c.ReturnDocItemID<>0 LEFT OUTER JOIN AccDocHeader rh WITH(NOLOCK) ON rh.ID=ri.HeaderID " &
            "WHERE c.ID>0 AND c.ChequeDate>=@DateFrom AND c.ChequeDate<@DateTo" &
            StatusFilter(Panel, "c.Status") &
            AccountFilter(cmd, "c.Debit", Panel.acAccount.SelectedRow) &
            AccountFilter(cmd, "c.Credit", Panel.acReciver.SelectedRow) &
            CostCenterFilter(cmd, Panel, "c.")
        ' Every row read here is marked as a received cheque.
        AddRows(ds, cmd, Document.HeaderType.eDebitCheque)
    End Sub

    ''' <summary>Issued cheques: paid from the bank (AccChequeOut.Credit*) to the person it is debited to (its first AccChequeOutDebit row).</summary>
    Private Shared Sub FillChequeOut(ByVal ds As dsReports, ByVal Panel As ChequePanel, ByVal Conn As SqlConnection)
        Dim cmd As SqlCommand = NewCommand(Conn, Panel)
        ' The person is taken from the lowest-ID AccChequeOutDebit row of the cheque. The cost
        ' centre, project and receiver filter also come from that row. A cheque with no debit row
        ' gets NULL person columns, so a picked receiver excludes it.
        cmd.CommandText = "SELECT ii.ID, ii.ChequeNo, ii.ChequeDate, ii.ChequeValue, b.Title AS BankName, b.Serial AS BankBranch, ii.Description, ii.Status, " &
            "d.TotalID AS DebitTotalID, d.ControlID AS DebitControlID, d.DetailID1 AS DebitDetailID1, d.DetailID2 AS DebitDetailID2, o.CreditTotalID, o.CreditControlID, o.CreditDetailID1, o.CreditDetailID2, " &
            "o.CreditTotalID AS TotalID, o.CreditControlID AS ControlID, o.CreditDetailID1 AS DetailID1, o.CreditDetailID2 AS DetailID2, " &
            "d.TotalID AS PersonTotalID, d.ControlID AS PersonControlID, d.DetailID1 AS PersonDetailID1, d.DetailID2 AS PersonDetailID2, d.CostCenter, d.Project, " &
            "o.DocItemID, o.DocItemRelationID, ii.CashDocItemID, ii.CashItemRelationID, ii.CashDate, ii.ReturnDocItemID, ii.UpdateDate, ii.Updater, " &
            "h.ID AS DocHeaderID, h.Number AS DocNumber, i.Description AS ItemDescription, " &
            "ch.ID AS CashDocHeaderID, ch.Number AS CashDocNumber, ci.Description AS CashItemDescription, " &
            "rh.ID AS ReturnDocHeaderID, rh.Number AS ReturnNumber " &
            "FROM AccChequeOutItemInfo ii WITH(NOLOCK) INNER JOIN AccChequeOut o WITH(NOLOCK) ON o.ID=ii.ChequeOutID " &
            "LEFT OUTER JOIN AccChequeInfo b WITH(NOLOCK) ON b.ID=ii.ChequeInfoID " &
            "LEFT OUTER JOIN AccChequeOutDebit d WITH(NOLOCK) ON d.ID=(SELECT MIN(x.ID) FROM AccChequeOutDebit x WITH(NOLOCK) WHERE x.ChequeOutID=o.ID) " &
            "LEFT OUTER JOIN AccDocItem i WITH(NOLOCK) ON i.ID=o.DocItemID AND o.DocItemID<>0 LEFT OUTER JOIN AccDocHeader h WITH(NOLOCK) ON h.ID=i.HeaderID " &
            "LEFT OUTER JOIN AccDocItem ci WITH(NOLOCK) ON ci.ID=ii.CashDocItemID AND ii.CashDocItemID<>0 LEFT OUTER JOIN AccDocHeader ch WITH(NOLOCK) ON ch.ID=ci.HeaderID " &
            "LEFT OUTER JOIN AccDocItem ri WITH(NOLOCK) ON ri.ID=ii.ReturnDocItemID AND ii.ReturnDocItemID<>0 LEFT OUTER JOIN AccDocHeader rh WITH(NOLOCK) ON rh.ID=ri.HeaderID " &
            "WHERE ii.ID>0 AND ii.ChequeDate>=@DateFrom AND ii.ChequeDate<@DateTo" &
            StatusFilter(Panel, "ii.Status") &
            AccountFilter(cmd, "o.Credit", Panel.acAccount.SelectedRow) &
            AccountFilter(cmd, "d.", Panel.acReciver.SelectedRow) &
            CostCenterFilter(cmd, Panel, "d.")
        ' Every row read here is marked as an issued cheque.
        AddRows(ds, cmd, Document.HeaderType.eCreditCheque)
    End Sub

    ''' <summary>
    ''' Cash and Paya transfers: voucher lines whose FormData starts with Kind (Cash1, Cash2, Paya1,
    ''' Paya2). The line's own account is the cash box or bank; FormData names the other side.
    ''' </summary>
    Private Shared Sub FillTransfer(ByVal ds As dsReports, ByVal Panel As ChequePanel, ByVal Conn As SqlConnection, ByVal Kind As String, ByVal Type As Integer, ByVal IsIn As Boolean)
        Dim cmd As SqlCommand = NewCommand(Conn, Panel)
        ' The pattern matches FormData starting with the kind followed by ';', so "Cash1;..."
        ' matches Kind Cash1. A prefix such as "Cash10" would not match.
        cmd.Parameters.AddWithValue("@Kind", Kind & ";%")
        Dim Rows As New DataTable
        cmd.CommandText = "SELECT i.ID, i.HeaderID, h.Number, h.DocDate, i.TotalID, i.ControlID, i.DetailID1, i.DetailID2, i.Debit, i.Credit, i.Description, i.RelationID, i.FormData, i.CostCenter, i.Project, i.UpdateDate, i.Updater " &
            "FROM AccDocItem i WITH(NOLOCK) INNER JOIN AccDocHeader h WITH(NOLOCK) ON h.ID=i.HeaderID " &
            "WHERE i.FormData LIKE @Kind" & CostCenterFilter(cmd, Panel, "i.")
        ' SQL filters only on the kind and on cost centre or project. Date, status and both
        ' accounts live inside FormData, so they are checked row by row below.
        Rows.Load(cmd.ExecuteReader)
        Dim AccountRow As DataRow = Panel.acAccount.SelectedRow
        Dim PersonRow As DataRow = Panel.acReciver.SelectedRow
        For Each Item As DataRow In Rows.Rows
            ' Fields of FormData are read by position: 1 date, 2 value, 3 status, 6 to 9 the other
            ' side's levels, 10 the account text, 11 the number. A field past the end reads as "",
            ' and through Val as 0.
            Dim Data() As String = CStr(Item("FormData")).Split(";"c)
            ' The transfer's own date (yyyy/MM/dd), or the voucher's when it holds none.
            Dim DateValue As Date
            If Not Date.TryParseExact(FormDataItem(Data, 1), "yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, DateValue) Then DateValue = CDate(Item("DocDate"))
            ' Both ends of the date range are inclusive on whole days, matching the "<" with the
            ' next day used in the SQL kinds.
            If DateValue.Date < Panel.txtDateFrom.GeorgianValue.Date OrElse DateValue.Date > Panel.txtDateTo.GeorgianValue.Date Then Continue For
            Dim Status As Integer = CInt(Val(FormDataItem(Data, 3)))
            If Panel.rbShowCashed.IsChecked AndAlso Status <> AccTypes.ChequeStatus.Cashed Then Continue For
            ' These checks use the status enum in the same groups as StatusFilter. An empty or
            ' missing status field counts as 0.
            If Panel.rbShowUnCashed.IsChecked AndAlso Status <> AccTypes.ChequeStatus.UnCashed AndAlso Status <> AccTypes.ChequeStatus.Fraudulent Then Continue For
            If Panel.rbShowReturned.IsChecked AndAlso Status <> AccTypes.ChequeStatus.Refunded AndAlso Status <> AccTypes.ChequeStatus.Returned Then Continue For
            Dim Own() As Long = {CLng(Item("TotalID")), CLng(Item("ControlID")), CLng(Item("DetailID1")), CLng(Item("DetailID2"))}
            Dim Other() As Long = {CLng(Val(FormDataItem(Data, 6))), CLng(Val(FormDataItem(Data, 7))), CLng(Val(FormDataItem(Data, 8))), CLng(Val(FormDataItem(Data, 9)))}
            ' The line's own account is matched against the account selector, and the FormData
            ' side against the receiver selector. A selector with nothing picked accepts every
            ' row.
            If Not InAccount(Own, AccountRow) OrElse Not InAccount(Other, PersonRow) Then Continue For
            Dim Value As Decimal = CDec(Val(FormDataItem(Data, 2)))
            ' A missing or zero FormData value falls back to the line amount. For example, Debit 0
            ' and Credit 1500 gives 1500.
            If Value = 0 Then Value = CDec(Item("Debit")) + CDec(Item("Credit"))
            Dim Row As dsReports.AccChequeReportRow = ds.AccChequeReport.NewAccChequeReportRow()
            Row.ID = CLng(Item("ID"))
            Row.Type = Type
            Row.ChequeNo = CDec(Val(FormDataItem(Data, 11)))
            Row.ChequeDate = DateValue
            Row.ChequeValue = Value
            Row.Status = Status
            Row.Description = CStr(If(IsDBNull(Item("Description")), "", Item("Description")))
            Row.ItemDescription = Row.Description
            Row.BankName = ""
            Row.BankBranch = FormDataItem(Data, 10)
            ' Field 10 always fills BankBranch. It also goes to AccFrom for incoming transfers or
            ' to AccTo for outgoing ones, and BankName stays empty.
            Row.AccFrom = If(IsIn, FormDataItem(Data, 10), "")
            Row.AccTo = If(IsIn, "", FormDataItem(Data, 10))
            Row.TotalID = Own(0) : Row.ControlID = Own(1) : Row.DetailID1 = Own(2) : Row.DetailID2 = Own(3)
            Row.PersonTotalID = Other(0) : Row.PersonControlID = Other(1) : Row.PersonDetailID1 = Other(2) : Row.PersonDetailID2 = Other(3)
            ' Incoming transfers put the line's own account on the debit side and the other side
            ' on credit. Outgoing transfers swap them, just as received and issued cheques do.
            If IsIn Then
                Row.DebitTotalID = Own(0) : Row.DebitControlID = Own(1) : Row.DebitDetailID1 = Own(2) : Row.DebitDetailID2 = Own(3)
                Row.CreditTotalID = Other(0) : Row.CreditControlID = Other(1) : Row.CreditDetailID1 = Other(2) : Row.CreditDetailID2 = Other(3)
            Else
                Row.CreditTotalID = Own(0) : Row.CreditControlID = Own(1) : Row.CreditDetailID1 = Own(2) : Row.CreditDetailID2 = Own(3)
                Row.DebitTotalID = Other(0) : Row.DebitControlID = Other(1) : Row.DebitDetailID1 = Other(2) : Row.DebitDetailID2 = Other(3)
            End If
            ' The voucher line serves as both the row ID and its voucher item. Transfers have no
            ' cash or return vouchers, so those references are 0.
            Row.DocItemID = CLng(Item("ID"))
            Row.DocHeaderID = CLng(Item("HeaderID"))
            Row.DocNumber = CInt(Item("Number"))
            Row.DocItemRelationID = CInt(If(IsDBNull(Item("RelationID")), 0, Item("RelationID")))
            Row.CashDocItemID = 0 : Row.CashDocHeaderID = 0 : Row.CashDocNumber = 0
            Row.ReturnDocItemID = 0 : Row.ReturnDocHeaderID = 0 : Row.ReturnNumber = 0
            Row.CostCenter = CInt(If(IsDBNull(Item("CostCenter")), 0, Item("CostCenter")))
            Row.Project = CInt(If(IsDBNull(Item("Project")), 0, Item("Project")))
            Row.UpdateDate = CDate(Item("UpdateDate"))
            Row.Updater = CLng(Item("Updater"))
            ds.AccChequeReport.AddAccChequeReportRow(Row)
        Next
    End Sub

    Private Shared Function FormDataItem(ByVal Data() As String, ByVal Index As Integer) As String
        ' An index past the end of the fields gives "" instead of an error.
        If Index < Data.Length Then Return Data(Index).Trim
        Return ""
    End Function

    ''' <summary>Whether an account (four level IDs) lies in the account chosen in a selector.</summary>
    Private Shared Function InAccount(ByVal IDs() As Long, ByVal Row As DataRow) As Boolean
        ' A level passes when the selector has no column for it, or holds NULL or 0 there. For
        ' example, a selector with TotalID 5 and the rest 0 accepts {5, 9, 0, 0} and rejects {6,
        ' 9, 0, 0}.
        If Row Is Nothing Then Return True
        Dim Levels() As String = {"TotalID", "ControlID", "DetailID1", "DetailID2"}
        For i As Integer = 0 To 3
            If Not Row.Table.Columns.Contains(Levels(i)) OrElse Row.IsNull(Levels(i)) Then Continue For
            Dim Value As Long = CLng(Row(Levels(i)))
            If Value <> 0 AndAlso Value <> IDs(i) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Adds the rows a query reads, of one kind; the columns it lacks stay at their defaults.</summary>
    Private Shared Sub AddRows(ByVal ds As dsReports, ByVal cmd As SqlCommand, ByVal Type As Integer)
        ' Columns are copied by name, and columns the report lacks are dropped. A NULL becomes ""
        ' in a text column and 0 in a numeric one. Date and Boolean columns are left unset, which
        ' the disabled constraints allow.
        Dim Read As New DataTable
        Read.Load(cmd.ExecuteReader)
        For Each Item As DataRow In Read.Rows
            Dim Row As dsReports.AccChequeReportRow = ds.AccChequeReport.NewAccChequeReportRow()
            For Each Column As DataColumn In Read.Columns
                If Not ds.AccChequeReport.Columns.Contains(Column.ColumnName) Then Continue For
                If IsDBNull(Item(Column)) Then
                    Dim Target As DataColumn = ds.AccChequeReport.Columns(Column.ColumnName)
                    If Target.DataType Is GetType(String) Then
                        Row(Target) = ""
                    ElseIf Target.DataType IsNot GetType(Date) AndAlso Target.DataType IsNot GetType(Boolean) Then
                        Row(Target) = 0
                    End If
                Else
                    Row(Column.ColumnName) = Item(Column)
                End If
            Next
            ' Type is set after the copy, so the kind passed in wins over any Type column the
            ' query returns.
            Row.Type = Type
            ds.AccChequeReport.AddAccChequeReportRow(Row)
        Next
    End Sub

    ''' <summary>
    ''' Asks the print options and prints the report's rows through ChequePrint; with the selection
    ''' sums showing, the selected rows are offered first.
    ''' </summary>
    Public Shared Sub DoPrint(ByVal ds As dsReports, ByVal SelectedOnly As Boolean, ByVal Panel As ChequePanel, ByVal Title As String)
        ' A3 is not offered and A4 portrait is preselected. The sort group is enabled so the user
        ' can keep the grid's order or take the default order.
        Dim dlg As New AccTools.PrinterOptions
        dlg.cbUseAlternate.Enabled = True
        With dlg
            .rbA3Portrait.Enabled = False
            .rbA4Landscape.Enabled = True
            .rbA4Portrait.Enabled = True : .rbA4Portrait.IsChecked = True
            .gbPrintRegion.Enabled = True
            .gbSortOn.Enabled = True
            If SelectedOnly Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
        End With
        If dlg.ShowDialog() = DialogResult.OK Then
            ' The default sort replaces the grid's view order with cheque date and then number.
            ' Any other choice keeps the view's current sort, which ChequePrint turns into report
            ' sort fields.
            If dlg.rbSortAsDefault.IsChecked Then
                ds.AccChequeReport.DefaultView.Sort = "ChequeDate, ChequeNo"
            End If
            ' With no account picked, the all-accounts text fills both the account and code lines
            ' of the header.
            Dim Account As String = "همه حساب‌ها", Code As String = "همه حساب‌ها"
            If Panel.acAccount.SelectedRow IsNot Nothing Then
                Account = Panel.acAccount.SelectedRow("Title")
                Code = Panel.acAccount.SelectedRow("Code")
            End If
            Dim Pr As New ChequePrint
            Pr.MdiParent = Panel.MdiParent
            ' The description column is not printed, and the date range is shown in the company's
            ' calendar format.
            Pr.ShowReport(Title, ds.AccChequeReport, Account, Code,
                          Panel.txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"),
                          Panel.txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"),
                          dlg, False)
        End If
    End Sub
End Class
