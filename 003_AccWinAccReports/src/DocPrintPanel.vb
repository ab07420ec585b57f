' Builds a printable list of accounting documents chosen by all, date range, document-number range
' or user-number range. Load sets the selectable ranges from a Document instance. The print click
' adds a WHERE clause to the shared daDocument adapter, fills a view table and sets account codes,
' names and user names. It then either prints those rows as they are or, for the standard type,
' builds summary rows per total account, and optionally per control account, ahead of or mixed
' with the detail rows. Holding Shift while printing shortens account codes to their last segment,
' writes the debit total in words into every description and turns on control-level grouping.
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWinData
Public Class DocPrintPanel
    Inherits BaseForm


    ''' <summary>
    ''' Both date boxes get the company calendar flag and mask, but only when the To box's mask
    ''' differs from the configured one; the From box is updated under that same test and its own
    ''' mask is never checked.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If Me.txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            Me.txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask

            Me.txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask

        End If

    End Sub

    ''' <summary>
    ''' -1 means no document was preselected, so Load offers the full number range.
    ''' </summary>
    Private InitialDocNumber As Long = -1
    ''' <summary>
    ''' Stores the number before MyBase.Show, because showing raises Load, which reads it to
    ''' preselect that document.
    ''' </summary>
    Public Shadows Sub Show(ByVal DocNumber As Long)
        Me.InitialDocNumber = DocNumber
        MyBase.Show()
    End Sub


    Private Sub DocPrintPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        If DesignMode Then Exit Sub
        ' The Document instance is used only to read counts, first and last dates, and the highest
        ' document and user numbers; an empty store shows a message but the form still loads.
        Using Doc As New Document
            If Doc.GetCount("") <= 0 Then
                AzMsgBox.Show("اطلاعات اسناد وجود ندارد، ابتدا اسناد را وارد نمایید", "توجه")
            End If
            Cursor = Cursors.WaitCursor
            Me.txtDateFrom.DateValue = New PersianDate(Doc.GetFirstDate)
            Me.txtDateTo.DateValue = New PersianDate(Doc.GetLastDate)
            ' A year of 0 from the stored dates is replaced by a default PersianDate, so an empty
            ' store still gives valid date boxes.
            If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
            If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
            txtDocFrom.Minimum = 1
            ' Taking the larger of the last stored number and the preselected number lets a newer
            ' document still fit the range, e.g. last 120 and preselected 125 gives a maximum of
            ' 125.
            txtDocFrom.Maximum = Math.Max(Doc.GetLastNumber, InitialDocNumber)
            txtDocTo.Minimum = txtDocFrom.Minimum
            txtDocTo.Maximum = txtDocFrom.Maximum


            txtUserFrom.Minimum = 0
            txtUserFrom.Maximum = Doc.GetLastUserNumber
            txtUserTo.Minimum = txtUserFrom.Minimum
            txtUserTo.Maximum = txtUserFrom.Maximum
            txtUserFrom.Value = 0
            txtUserTo.Value = txtUserTo.Maximum

        End Using

        ' A valid preselected number selects number mode and sets both bounds to it, so only that
        ' document prints; otherwise the whole range is offered.
        If Me.InitialDocNumber > 0 AndAlso InitialDocNumber <= txtDocFrom.Maximum Then
            Me.rbByDocNo.Checked = True
            Me.txtDocFrom.Value = InitialDocNumber
            Me.txtDocTo.Value = InitialDocNumber
        Else
            Me.txtDocFrom.Value = txtDocFrom.Minimum
            Me.txtDocTo.Value = txtDocFrom.Maximum
        End If

        ' Printing is allowed only when the user's Document access value has the 65536 bit set;
        ' the menu item mirrors the button.
        Me.btnPrint.Enabled = (PublicValues.CurUser.Access.Document And 65536) > 0
        Me.miPrint.Enabled = btnPrint.Enabled
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' One handler for all four mode buttons enables only the panel of the checked mode.
    ''' </summary>
    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByAll.CheckedChanged, rbByDocNo.CheckedChanged, rbByDate.CheckedChanged, rbByUserNo.CheckedChanged
        pnlByDate.Enabled = rbByDate.Checked
        pnlByDocNo.Enabled = rbByDocNo.Checked
        pnlByUserNo.Enabled = rbByUserNo.Checked
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The printer dialog starts at A4 portrait, with the print-region and sort groups
        ' disabled.
        Dim PO As New PrinterOptions
        PO.rbA4Portrait.IsChecked = True
        PO.rbA3Portrait.Enabled = True
        PO.rbA4Landscape.Enabled = True
        PO.gbPrintRegion.Enabled = False
        PO.gbSortOn.Enabled = False
        PO.cbMultiLine.Enabled = True
        If PO.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim Doc As New DocPrint

            Dim Condition As String = ""

            ' Every mode keeps only rows with ID>0 and a nonzero Credit+Debit.
            If rbByAll.Checked Then
                Condition = " ID>0 AND (Credit+Debit)>0"
            ElseIf rbByDate.Checked Then
                Condition = " ID>0 AND (Credit+Debit)>0 AND DocDate >=  Convert(datetime,@DateFrom, 111) AND DocDate <= Convert(datetime,@DateTo, 111)"
                ' Dates are sent as invariant yyyy/MM/dd strings that SQL Server style 111 reads;
                ' the To value adds 23:59:59.997 so that the whole last day is included.
                daDocument.SelectCommand.Parameters.AddWithValue("@DateFrom", Me.txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
                daDocument.SelectCommand.Parameters.AddWithValue("@DateTo", txtDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd '23:59:59.997'", Globalization.CultureInfo.InvariantCulture))
            ElseIf rbByDocNo.Checked Then
                Condition = " ID>0 AND (Credit+Debit)>0 AND Number >= @From AND Number <=@To"
                ' The number and user-number modes share the @From and @To names, which works
                ' because only one branch runs.
                daDocument.SelectCommand.Parameters.AddWithValue("@From", txtDocFrom.Value)
                daDocument.SelectCommand.Parameters.AddWithValue("@To", txtDocTo.Value)
            ElseIf rbByUserNo.Checked Then
                Condition = " ID>0 AND (Credit+Debit)>0 AND UserNumber >= @From AND UserNumber <=@To"
                daDocument.SelectCommand.Parameters.AddWithValue("@From", txtUserFrom.Value)
                daDocument.SelectCommand.Parameters.AddWithValue("@To", txtUserTo.Value)
            End If

            daDocument.SelectCommand.Connection = SharedData.MainConnection
            ' The command text is saved, then restored and its parameters cleared in Finally,
            ' because daDocument is reused on the next click; without this, WHERE clauses and
            ' parameters would pile up.
            Dim OldCommandText = daDocument.SelectCommand.CommandText

            Dim viwDocument As New dsReports.ViwDocumentDataTable

            Try
                daDocument.SelectCommand.CommandText &= " Where " & Condition
                daDocument.Fill(viwDocument)
            Finally
                daDocument.SelectCommand.CommandText = OldCommandText
                daDocument.SelectCommand.Parameters.Clear()
            End Try

            ' The debit total is used only for the amount in words written in Shift mode.
            Dim AllPrice As Decimal = 0
            For Each dr As dsReports.ViwDocumentRow In viwDocument
                AllPrice += dr.Debit
                dr.UpdaterPerson = AccWin.AccTools.Security.GetUserName(dr.Updater)
                dr.PrinterPerson = CType(My.User.CurrentPrincipal.Identity, AccIIdentity).DisplayName
                ' An account that can't be found gets "***" and a fixed error text, so the report
                ' still prints.
                Dim AccRow = SharedData.FindAccListRow(dr.TotalID, dr.ControlID, dr.DetailID1, dr.DetailID2, True, False)
                If AccRow Is Nothing Then
                    dr.AccountCode = "***"
                    dr.AccountName = "***خطای داخلی: حساب استفاده شده در سند یافت نشد***"
                Else
                    dr.AccountCode = AccRow.Code.Replace(AccWin.AccTools.Common.CodeSeparator, "-")
                    dr.AccountName = AccRow.Title
                    If My.Computer.Keyboard.ShiftKeyDown Then
                        dr.AccountCode = dr.AccountCode.Replace(AccWin.AccTools.Common.CodeSeparator, "-")
                        ' Removes everything up to each dash, leaving the last segment, e.g.
                        ' "1-20-305" becomes "20-305" and then "305".
                        While dr.AccountCode.Contains("-")
                            dr.AccountCode = dr.AccountCode.Substring(dr.AccountCode.IndexOf("-") + 1)
                        End While
                    End If
                End If
            Next

            If My.Computer.Keyboard.ShiftKeyDown Then
                ' Every row's description is replaced by the debit total in words plus the company
                ' price unit.
                Dim NumAsTxt = FenletorLib.Tools.Num2Alphabet(AllPrice) & " " & AccWin.AccTools.SharedData.AppConfig.Company.PriceUnit
                For Each dr As dsReports.ViwDocumentRow In viwDocument
                    dr.DocDescription = NumAsTxt
                Next
            End If

            Dim MyVwDoc As New dsReports.ViwDocumentDataTable

            ' These trackers carry group state across the sorted rows; -1 ensures the first row
            ' always opens a new group.
            Dim LastTotalAccID As Long = -1
            Dim LastCntrlAccID As Long = -1
            Dim LastDocNumber As Long = -1
            ' Holds whether the open group began with a debit, so a credit row after debit rows
            ' opens a new group even on the same account.
            Dim FirstSatrIsDebit As Boolean = True

            If rbTypeStandard.Checked Then
                Dim CntrlRow As dsReports.ViwDocumentRow = Nothing
                Dim DetailRow As dsReports.ViwDocumentRow = Nothing

                Dim ShowOrder As Integer = 1
                ' The computed IsDebit column lets the sort put each document's debits before its
                ' credits, which keeps rows of one total account on one side next to each other.
                viwDocument.IsDebitColumn.Expression = "Debit>0"
                viwDocument.DefaultView.Sort = "Number, IsDebit DESC, AccountCode, Debit, Credit"
                For Each drv As DataRowView In viwDocument.DefaultView
                    Dim dr As dsReports.ViwDocumentRow = drv.Row
                    ' A new total-account summary row starts when the total account or document
                    ' changes or when debits give way to credits; it takes this row's amounts, and
                    ' later rows of the group add theirs in the Else branch, e.g. debits of 100
                    ' and 50 on one account give a summary debit of 150.
                    If dr.TotalID <> LastTotalAccID OrElse dr.Number <> LastDocNumber OrElse FirstSatrIsDebit AndAlso Not dr.IsDebit Then
                        CntrlRow = MyVwDoc.AddViwDocumentRow(dr.Number, dr.UserNumber, dr.DocDate, dr.DocValue, dr.Flags, dr.IsPermanent, dr.HeaderID, dr.TotalID, 0, 0, 0, dr.Credit, dr.Debit, "", ShowOrder, 0, dr.UpdateDate, 0, dr.DocDatePer, False, "", "", "", True, dr.Debit > 0, AccWin.AccTools.Security.GetUserName(dr.Updater), CType(My.User.CurrentPrincipal.Identity, AccIIdentity).DisplayName, dr.ControlID = 0)
                        ShowOrder += 1
                        Dim TotalAccRow = SharedData.FindAccListRow(dr.TotalID, 0, 0, 0, True, False)
                        If TotalAccRow Is Nothing Then
                            CntrlRow.AccountCode = "***"
                            CntrlRow.AccountName = "***خطای داخلی: حساب استفاده شده در سند یافت نشد***"
                        Else
                            CntrlRow.AccountCode = TotalAccRow.Code
                            CntrlRow.AccountName = TotalAccRow.Title
                        End If
                        LastTotalAccID = dr.TotalID
                        ' Resetting the control tracker makes the first control row of every new
                        ' total group open its own control summary.
                        LastCntrlAccID = -1
                        LastDocNumber = dr.Number
                        FirstSatrIsDebit = dr.IsDebit
                        ' With this option the user number is shown in place of the document
                        ' number.
                        If cbPrintUserNumberAsNumber.Checked And CntrlRow.Number <> CntrlRow.UserNumber Then
                            CntrlRow.Number = CntrlRow.UserNumber
                        End If
                    Else
                        If Not CntrlRow Is Nothing Then
                            CntrlRow.Credit += dr.Credit
                            CntrlRow.Debit += dr.Debit
                        End If
                    End If
                    ' Control-level summaries are built only for rows with a DetailID1 and only
                    ' when the control option is checked or Shift is held; they group by ControlID
                    ' under the same document and debit/credit rules.
                    If dr.DetailID1 > 0 AndAlso (cbUseControl.Checked OrElse My.Computer.Keyboard.ShiftKeyDown) Then
                        If dr.ControlID <> LastCntrlAccID OrElse dr.Number <> LastDocNumber OrElse FirstSatrIsDebit AndAlso Not dr.IsDebit Then
                            DetailRow = MyVwDoc.AddViwDocumentRow(dr.Number, dr.UserNumber, dr.DocDate, dr.DocValue, dr.Flags, dr.IsPermanent, dr.HeaderID, dr.TotalID, dr.ControlID, 0, 0, dr.Credit, dr.Debit, "", ShowOrder, 0, dr.UpdateDate, 0, dr.DocDatePer, False, "", "", "", False, dr.Debit > 0, AccWin.AccTools.Security.GetUserName(dr.Updater), CType(My.User.CurrentPrincipal.Identity, AccIIdentity).DisplayName, False)
                            ShowOrder += 1
                            Dim ControlAccRow = SharedData.FindAccListRow(dr.TotalID, dr.ControlID, 0, 0, True, False)
                            If ControlAccRow Is Nothing Then
                                DetailRow.AccountCode = "***"
                                DetailRow.AccountName = "***خطای داخلی: حساب استفاده شده در سند یافت نشد***"
                            Else
                                DetailRow.AccountCode = ControlAccRow.Code
                                DetailRow.AccountName = ControlAccRow.Title
                                If My.Computer.Keyboard.ShiftKeyDown Then
                                    DetailRow.AccountCode = DetailRow.AccountCode.Replace(AccWin.AccTools.Common.CodeSeparator, "-")
                                    While DetailRow.AccountCode.Contains("-")
                                        DetailRow.AccountCode = DetailRow.AccountCode.Substring(DetailRow.AccountCode.IndexOf("-") + 1)
                                    End While
                                End If
                            End If
                            LastCntrlAccID = dr.ControlID
                            LastDocNumber = dr.Number
                            FirstSatrIsDebit = dr.IsDebit
                            If cbPrintUserNumberAsNumber.Checked And DetailRow.Number <> DetailRow.UserNumber Then
                                DetailRow.Number = DetailRow.UserNumber
                            End If
                        ElseIf Not DetailRow Is Nothing Then
                            DetailRow.Credit += dr.Credit
                            DetailRow.Debit += dr.Debit
                        End If
                    ElseIf cbUseControl.Checked OrElse My.Computer.Keyboard.ShiftKeyDown Then
                        ' Rows without detail are marked last on the source row itself, so the
                        ' copies made below carry the mark.
                        dr.IsLast = True
                    End If

                    ' Without the totals-first option each detail row is copied right after its
                    ' summaries; AndAlso binds tighter than OrElse, so a row passes if it is a
                    ' shown debit or a shown credit.
                    If Not cbFirstTotals.Checked Then
                        If cbShowDebit.Checked AndAlso dr.Debit > 0 OrElse cbShowCredits.Checked AndAlso dr.Credit > 0 Then
                            ' ShowOrder is set on the source row before ItemArray is copied, so
                            ' the copy carries its print position.
                            dr.ShowOrder = ShowOrder
                            Dim NewRow As dsReports.ViwDocumentRow = MyVwDoc.NewViwDocumentRow

                            NewRow.ItemArray = dr.ItemArray
                            NewRow.IsLast = True
                            If cbPrintUserNumberAsNumber.Checked And NewRow.Number <> NewRow.UserNumber Then
                                NewRow.Number = NewRow.UserNumber
                            End If
                            MyVwDoc.AddViwDocumentRow(NewRow)
                            ShowOrder += 1
                        End If
                    End If

                Next

                ' With totals first, every summary row was added in the loop above, and this
                ' second pass appends the detail rows in the same sort order with ShowOrder still
                ' counting up.
                If cbFirstTotals.Checked Then
                    For Each drv As DataRowView In viwDocument.DefaultView
                        Dim dr As dsReports.ViwDocumentRow = drv.Row
                        If cbShowDebit.Checked AndAlso dr.Debit > 0 OrElse cbShowCredits.Checked AndAlso dr.Credit > 0 Then
                            dr.ShowOrder = ShowOrder
                            Dim NewRow As dsReports.ViwDocumentRow = MyVwDoc.NewViwDocumentRow()
                            NewRow.ItemArray = dr.ItemArray
                            ' Rows with a control account but no detail are marked last only when
                            ' control-level grouping is off.
                            If NewRow.ControlID > 0 AndAlso NewRow.DetailID1 = 0 AndAlso Not cbUseControl.Checked AndAlso Not My.Computer.Keyboard.ShiftKeyDown Then
                                NewRow.IsLast = True
                            End If
                            MyVwDoc.AddViwDocumentRow(NewRow)
                            ShowOrder += 1
                        End If
                    Next
                End If

                ' Copied rows can have a null IsTotal; setting False gives the report a value on
                ' every row.
                For Each dr As AccWinData.dsReports.ViwDocumentRow In MyVwDoc
                    If dr.IsIsTotalNull Then dr.IsTotal = False
                Next
                If Not SharedData.AppConfig.Company.TarikhBaGharn Then
                    For Each dr As AccWinData.dsReports.ViwDocumentRow In MyVwDoc
                        ' When TarikhBaGharn is off, a 10-character date text loses its first two
                        ' characters and becomes 8 characters long.
                        If dr.DocDatePer.Length = 10 Then dr.DocDatePer = dr.DocDatePer.Substring(2)
                    Next
                End If
                Doc.ShowReport(MyVwDoc, PO, Me.MdiParent, cbPrintUserNumber.Checked)
            Else
                ' The non-standard type builds no summaries: every loaded row is marked as a total
                ' and printed in view order.
                For Each dr As DataRowView In viwDocument.DefaultView
                    CType(dr.Row, dsReports.ViwDocumentRow).IsTotal = True
                    If cbPrintUserNumberAsNumber.Checked Then CType(dr.Row, dsReports.ViwDocumentRow).Number = CType(dr.Row, dsReports.ViwDocumentRow).UserNumber
                Next
                Doc.ShowReport(viwDocument, PO, Me.MdiParent, cbPrintUserNumber.Checked)

            End If
        End If
        ' The printer dialog is disposed whether or not the user confirmed it.
        PO.Dispose()

    End Sub

    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint.Click
        ' The menu item reuses the button handler, so both paths print the same way.
        btnPrint_Click(sender, e)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub rbTypeStandard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTypeStandard.CheckedChanged
        ' Panel1 is enabled only while the standard type is chosen.
        Panel1.Enabled = rbTypeStandard.Checked
    End Sub
End Class
