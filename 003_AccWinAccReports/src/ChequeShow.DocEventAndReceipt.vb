' Defines the event data for requests to open an accounting document, plus the handlers for the
' cheque report form's buttons and its selection-sum panel. Printing receipts needs a grid
' selection first. It then walks the cheque report table and sets each row's BankName, either from
' the account charts in SharedData or from the IBAN of an internet receipt. Finally it hands the
' table to ChequeReceiptPrint. Hiding the selection-sum panel clears any row filter on the balance
' report view.
Imports FenletorLib
Imports AccWin.AccTools

Partial Public Class ChequeShow
    Inherits AccWin.AccTools.BaseFormKryp

    ''' <summary>
    ''' Carries one of two request shapes, and Type tells them apart: 0 means a header with an item,
    ''' 1 means an item with a related table and its ID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class ShowDocEvent : Inherits System.EventArgs

        ''' <summary>
        ''' Only the constructors set this. Each constructor leaves the fields it does not take at
        ''' their defaults, so a reader should check Type before trusting HeaderID or the relation
        ''' fields.
        ''' </summary>
        Private _Type As Integer = 0
        Private _HeaderID As Long
        Private _ItemID As Long
        Private _RelationTable As Document.RelatedObjectType
        Private _RelationTableID As Long

        Public Sub New(ByVal HeaderID As Long, ByVal ItemID As Long)
            MyBase.New()
            _Type = 0
            _HeaderID = HeaderID
            _ItemID = ItemID
        End Sub
        ''' <summary>
        ''' HeaderID stays 0 for this shape.
        ''' </summary>
        Public Sub New(ByVal ItemID As Long, ByVal RelationTable As Document.RelatedObjectType, ByVal RelationTableID As Long)
            MyBase.New()
            _Type = 1
            _ItemID = ItemID
            _RelationTable = RelationTable
            _RelationTableID = RelationTableID
        End Sub
        Public ReadOnly Property HeaderID As Long
            Get
                Return _HeaderID
            End Get
        End Property
        Public ReadOnly Property ItemID As Long
            Get
                Return _ItemID
            End Get
        End Property
        Public ReadOnly Property Type As Integer
            Get
                Return _Type
            End Get
        End Property
        Public ReadOnly Property RelationTable As Document.RelatedObjectType
            Get
                Return _RelationTable
            End Get
        End Property
        Public ReadOnly Property RelationTableID As Long
            Get
                Return _RelationTableID
            End Get
        End Property
    End Class

    Public Delegate Sub ShowDocHandler(ByVal sender As Object, ByVal e As ChequeShow.ShowDocEvent)

    Private Sub btnUnselectAll_Click(sender As Object, e As EventArgs) Handles btnUnselectAll.Click
        grdMain.UnSelectAll()
    End Sub
    Private Sub btnSaveList_Click(sender As Object, e As EventArgs) Handles btnSaveList.Click
        grdMain.Export(Me.Text, True, True)
    End Sub
    Private Sub btnCloseSum_Click(sender As Object, e As EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

    ''' <summary>
    ''' Acts only on hide. It resets the show-selected button text so the label matches the now
    ''' unfiltered view; nothing changes if no filter was set.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(sender As Object, e As EventArgs) Handles pnlSelectionSum.VisibleChanged
        If pnlSelectionSum.Visible = False Then
            If dsMain.AccBalanceReport.DefaultView.RowFilter <> "" Then
                dsMain.AccBalanceReport.DefaultView.RowFilter = ""
                btnShowSelected.Text = "انتخاب شده‌ها"
            End If
        End If
    End Sub
    Private Sub btnPrintReceipt_Click(sender As Object, e As EventArgs) Handles btnPrintReceipt.Click
        ' Stops here with a warning so an empty selection never reaches the report.
        If Not grdMain.IsAnySelected Then
            AzMsgBox.Show("هیچ ردیفی انتخاب نشده است" & vbCrLf & " ردیف‌های مورد نظر را انتخاب کنید.", "توجه")
            Return
        End If
        Dim rpt As New ChequeReceiptPrint()

        ' The loop visits every row in the table, and the whole table is later passed to the
        ' report, so BankName is filled for all rows.
        For Each row In dsMain.AccChequeReport
            Select Case row.Type
                Case Document.HeaderType.eDebitChequePass
                    ' Picks the most specific account level that has a positive ID: DetailID2,
                    ' then DetailID1, then ControlID, then TotalID. For example, with DetailID2 =
                    ' 0 and DetailID1 = 15, detail 15 is looked up. If that lookup finds nothing,
                    ' BankName stays unchanged and the lower levels are not tried. Only the
                    ' TotalID branch folds the lookup into its condition.
                    If row.DetailID2 > 0 Then
                        If SharedData.dsoAccounts.AccDetail.FindByID(row.DetailID2) IsNot Nothing Then _
                            row.BankName = SharedData.dsoAccounts.AccDetail.FindByID(row.DetailID2).Title
                    ElseIf row.DetailID1 > 0 Then
                        If SharedData.dsoAccounts.AccDetail.FindByID(row.DetailID1) IsNot Nothing Then _
                                            row.BankName = SharedData.dsoAccounts.AccDetail.FindByID(row.DetailID1).Title
                    ElseIf row.ControlID > 0 Then
                        If SharedData.dsoAccounts.AccControl.FindByID(row.ControlID) IsNot Nothing Then _
                                            row.BankName = SharedData.dsoAccounts.AccControl.FindByID(row.ControlID).Title
                    ElseIf row.TotalID > 0 AndAlso SharedData.dsoAccounts.AccTotal.FindByID(row.TotalID) IsNot Nothing Then
                        row.BankName = SharedData.dsoAccounts.AccTotal.FindByID(row.TotalID).Title
                    End If
                ' Plain debit cheques are left with their existing BankName.
                Case Document.HeaderType.eDebitCheque
                Case Document.HeaderType.eCreditChequePass
                    ' Same level order as the pass case above, but it reads the debit-side account
                    ' IDs.
                    If row.DebitDetailID2 > 0 Then
                        If SharedData.dsoAccounts.AccDetail.FindByID(row.DebitDetailID2) IsNot Nothing Then _
                            row.BankName = SharedData.dsoAccounts.AccDetail.FindByID(row.DebitDetailID2).Title
                    ElseIf row.DebitDetailID1 > 0 Then
                        If SharedData.dsoAccounts.AccDetail.FindByID(row.DebitDetailID1) IsNot Nothing Then _
                            row.BankName = SharedData.dsoAccounts.AccDetail.FindByID(row.DebitDetailID1).Title
                    ElseIf row.DebitControlID > 0 Then
                        If SharedData.dsoAccounts.AccControl.FindByID(row.DebitControlID) IsNot Nothing Then _
                            row.BankName = SharedData.dsoAccounts.AccControl.FindByID(row.DebitControlID).Title

                    ElseIf row.DebitTotalID > 0 AndAlso SharedData.dsoAccounts.AccTotal.FindByID(row.DebitTotalID) IsNot Nothing Then
                        row.BankName = SharedData.dsoAccounts.AccTotal.FindByID(row.DebitTotalID).Title
                    End If
                Case Document.HeaderType.eDebitCash
                    row.BankName = "دریافت نقدی"
                Case Document.HeaderType.eCreditCash
                    row.BankName = "پرداخت نقدی"
                Case Document.HeaderType.eDebitBankReceipt
                    row.BankName = "دریافت اینترنتی"
                    ' Starts from the fixed label and replaces it with the bank name only when the
                    ' trimmed source account is 26 characters long and passes the IBAN check.
                    If row.AccFrom.Trim.Length = 26 AndAlso IBAN.CheckIBAN(row.AccFrom.Trim) = IBAN.Errors.Ok Then
                        row.BankName = IBAN.BankName(row.AccFrom.Trim)
                    End If
                Case Document.HeaderType.eCreditBankReceipt
                    row.BankName = "پرداخت اینترنتی"
                    If row.AccTo.Trim.Length = 26 AndAlso IBAN.CheckIBAN(row.AccTo.Trim) = IBAN.Errors.Ok Then
                        row.BankName = IBAN.BankName(row.AccTo.Trim)
                    End If
            End Select
        Next
        ' MdiParent becomes the report's parent window, and the two remaining arguments are passed
        ' as empty strings.
        rpt.ShowReport(dsMain.AccChequeReport, Me.MdiParent, "", "")

    End Sub

End Class
