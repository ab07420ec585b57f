' Audits issued cheques against their accounting document items and lists the consistent ones in a
' grid. On load, every cheque number in every cheque-book range is matched to document items by
' description. The code checks those items against the cheque record and its detail record, and
' writes each problem it finds to a text box. In one narrow case it repairs the detail's status
' and links, then saves the document data back. Grid events keep the running and selected totals
' up to date. The buttons open the related document through the ShowDocument event, search, select
' or print the list.
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.AccTools.AccToolsSettings
Imports AccWin.AccTools.SharedData

Public Class ChequeErrors

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Fields"

    ''' <summary>
    ''' Loads the cheque and document data into dsoDoc during form load and saves dsoDoc afterwards,
    ''' so any automatic repairs made during the scan are written back.
    ''' </summary>
    Dim DataObj As New ChequeOut
    ''' <summary>
    ''' Holds the cheque books, document headers and items, cheque records and cheque detail rows
    ''' loaded by DataObj.Fill. The scan reads it and edits detail rows in place.
    ''' </summary>
    Private dsoDoc As New AccWinData.dsDoc
#End Region ' End Region


#Region "Set Values"
    ''' <summary>
    ''' Runs on every repaint. It keeps the current row inside the view and enables the
    ''' row-dependent buttons only while a valid row exists.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        If dsMain.AccChequeReport.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' The current index can point past the view's end after the view shrinks. For example,
            ' with 5 rows left and index 7, the current cell moves to row 4, the last row.
            If grdMain.CurrentRowIndex >= dsMain.AccChequeReport.DefaultView.Count Then
                grdMain.CurrentCell = grdMain.Rows(dsMain.AccChequeReport.DefaultView.Count - 1).Cells(grdMain.FirstColumn)
            End If
            btnPrint.Enabled = True


            btnSelect.Enabled = True
            btnShowDoc.Enabled = True

        Else
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the running totals from the first row of the view down to and including the
    ''' current row, in the view's sort order.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        If grdMain.CanFocus AndAlso dsMain.AccChequeReport.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim CommonCheque As AccWinData.dsReports.AccChequeReportRow, SumAllCashed As Long = 0, SumAllUnCashed As Long = 0
            CommonCheque = dsMain.AccChequeReport.DefaultView(grdMain.CurrentRowIndex).Row
            ' Example: the rows are 100 cashed, 200 uncashed and 50 cashed, and the current row is
            ' the second. The loop stops after the second row, giving cashed 100, uncashed 200 and
            ' sum 300.
            For Each CurrentView As DataRowView In dsMain.AccChequeReport.DefaultView
                Dim CurrentCheque As AccWinData.dsReports.AccChequeReportRow = CurrentView.Row
                If CurrentCheque.Status = AccTypes.ChequeStatus.Cashed Then
                    SumAllCashed += CurrentCheque.ChequeValue
                Else
                    SumAllUnCashed += CurrentCheque.ChequeValue
                End If
                If CurrentCheque Is CommonCheque Then Exit For
            Next
            lblValueSumCashed.Value = SumAllCashed
            lblValueSumUnCashed.Value = SumAllUnCashed
            lblValueSum.Value = SumAllCashed + SumAllUnCashed
        End If
    End Sub

    ''' <summary>
    ''' Keeps the selection totals in step with the grid's selection. A Nothing argument means a
    ''' full recount over the rows whose Selected flag is set. Otherwise the single row's value is
    ''' adjusted incrementally.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As AccTools.azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        If e Is Nothing Then
            lblSelValueSum.Value = 0
            lblSelValueSumCashed.Value = 0
            lblSelValueSumUnCashed.Value = 0
            Dim Rows() As DataRow = dsMain.AccChequeReport.Select("Selected")
            Dim Cheque As AccWinData.dsReports.AccChequeReportRow
            For i As Integer = 0 To Rows.Length - 1
                Cheque = Rows(i)
                lblSelValueSum.Value += Cheque.ChequeValue
                If Cheque.Status = AccTypes.ChequeStatus.Cashed Then
                    lblSelValueSumCashed.Value += Cheque.ChequeValue
                Else
                    lblSelValueSumUnCashed.Value += Cheque.ChequeValue
                End If
            Next
        Else
            Dim Cheque As AccWinData.dsReports.AccChequeReportRow = e.Row
            ' When Action is True, the row's value is removed from the selection totals. Otherwise
            ' it is added, split by cashed and not cashed.
            If e.Action Then
                lblSelValueSum.Value -= Cheque.ChequeValue
                If Cheque.Status = AccTypes.ChequeStatus.Cashed Then
                    lblSelValueSumCashed.Value -= Cheque.ChequeValue
                Else
                    lblSelValueSumUnCashed.Value -= Cheque.ChequeValue
                End If
            Else
                lblSelValueSum.Value += Cheque.ChequeValue
                If Cheque.Status = AccTypes.ChequeStatus.Cashed Then
                    lblSelValueSumCashed.Value += Cheque.ChequeValue
                Else
                    lblSelValueSumUnCashed.Value += Cheque.ChequeValue
                End If
            End If
        End If
        ' The selection panel is shown only while the selected sum is non-zero, so selecting rows
        ' whose values cancel out hides it as well.
        pnlSelectionSum.Visible = (lblSelValueSum.Value <> 0)
    End Sub

    ''' <summary>
    ''' Double-clicks on headers, on empty space or on the "selected" column are ignored, so
    ''' clicking the selection column does not also open a document. When the sender is not the
    ''' grid, no hit test is done and the document opens directly.
    ''' </summary>
    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            Dim ht As DataGridView.HitTestInfo = grdMain.HitTest(grdMain.PointToClient(MousePosition).X, grdMain.PointToClient(MousePosition).Y)
            If ht.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(ht.ColumnIndex).DataPropertyName.ToLower() = "selected" Then Exit Sub
        End If
        btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Builds a parenthesised ID list for DataTable "in" filters from each row's ID column. The
    ''' leading -1 keeps the list syntactically valid even when Rows is empty. For example, IDs 5
    ''' and 9 give "(-1,5,9)".
    ''' </summary>
    Function GetIDs(ByVal Rows() As DataRow) As String
        Dim str As String = "(-1"
        For Each R As DataRow In Rows
            str &= "," & R("ID")
        Next
        str &= ")"
        Return str
    End Function

    ''' <summary>
    ''' Does all the work only at run time. It checks each cheque number, builds report rows for
    ''' cheques whose cheque and detail records are each matched exactly once, logs problems, saves
    ''' repairs, and then fills the summary labels and binds the grid.
    ''' </summary>
    Private Sub Cheque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            Cursor = Cursors.WaitCursor

            DataObj.Fill(dsoDoc, AccTypes.ChequeStatus.All, "", True)

            Dim SearchStr As String, ErrText As String
            Dim CommonItems() As AccWinData.dsDoc.AccDocItemRow
            Dim CommonCheques() As AccWinData.dsDoc.AccChequeOutRow
            Dim CommonInfos() As AccWinData.dsDoc.AccChequeOutItemInfoRow, CommonCashedInfos() As AccWinData.dsDoc.AccChequeOutItemInfoRow = Nothing
            Dim SumAllCashed As Long = 0, SumAllUnCashed As Long = 0
            For Each _AccChequeInfoRow As AccWinData.dsDoc.AccChequeInfoRow In dsoDoc.AccChequeInfo
                ' Walks every cheque number from NoFrom to NoTo inclusive. ErrText starts with a
                ' per-cheque prefix, and problems are appended to it as the checks run.
                For ChequeNo As Long = _AccChequeInfoRow.NoFrom To _AccChequeInfoRow.NoTo
                    ErrText = "براي چك صادره شماره " & ChequeNo & " "
                    SearchStr = "Description Like '%چك " & ChequeNo & " / %' OR Description Like '%چك پرداختي " & ChequeNo & " / %'"
                    ' The filter text is passed through Language.StandardText, which is given the
                    ' configured digit-shape setting. This keeps the numbers in the LIKE patterns
                    ' comparable with how descriptions are stored.
                    SearchStr = Language.StandardText(SearchStr, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    CommonItems = dsoDoc.AccDocItem.Select(SearchStr)
                    Dim Amount As Decimal = 0
                    If CommonItems.Length > 0 Then
                        For Each DocItem In CommonItems
                            ' The first non-zero larger side of credit or debit becomes the
                            ' expected amount, and every later item must match it. For example,
                            ' items 500/0 and 0/500 both give 500 and agree.
                            If Amount = 0 Then
                                Amount = Math.Max(DocItem.Credit, DocItem.Debit)
                            ElseIf Amount <> Math.Max(DocItem.Credit, DocItem.Debit) Then
                                ErrText &= "- بندهاي سند اختلاف مبلغ دارند"
                            End If
                        Next
                        ' A consistent cheque has either 2 items (issue only) or 4 items (issue
                        ' plus a second pair). Any other count is reported.
                        If CommonItems.Length <> 2 AndAlso CommonItems.Length <> 4 Then ErrText &= "- تعداد نادرست (" & CommonItems.Length & ") بند وجود دارد"
                        ' Finds the cheque records linked to any of the matched items; exactly one
                        ' is expected. GetIDs(CommonItems) is given items, and
                        ' GetIDs(CommonCheques) is given cheque rows, so each builds its ID list
                        ' from that table's ID column.
                        CommonCheques = dsoDoc.AccChequeOut.Select("DocItemID in " & GetIDs(CommonItems), "", DataViewRowState.CurrentRows)
                        If CommonCheques.Length <> 1 Then
                            If CommonCheques.Length <= 0 Then
                                ErrText &= "- اطلاعات اصلي وجود ندارد"
                            Else
                                ErrText &= "- بيش از يك مورد اطلاعات اصلي وجود دارد" & GetIDs(CommonCheques)
                            End If
                        End If
                        ' The detail row must belong to the found cheque record(s) and carry the
                        ' same value as the document items, so a detail with a different amount
                        ' counts as missing.
                        CommonInfos = dsoDoc.AccChequeOutItemInfo.Select("ChequeOutID in " & GetIDs(CommonCheques) & " AND ChequeValue=" & Amount, "", DataViewRowState.CurrentRows)
                        If CommonInfos.Length <> 1 Then
                            If CommonInfos.Length <= 0 Then
                                ErrText &= "- اطلاعات فرعي وجود ندارد"
                            Else
                                ErrText &= "- بيش از يك مورد اطلاعات فرعي وجود دارد" & GetIDs(CommonInfos)
                            End If
                        Else
                            ' Detail rows whose cash item is one of this cheque's items. A cashed
                            ' detail needs exactly one, and a detail that is not cashed must have
                            ' none.
                            CommonCashedInfos = dsoDoc.AccChequeOutItemInfo.Select("CashDocItemID in " & GetIDs(CommonItems), "", DataViewRowState.CurrentRows)
                            If CommonInfos(0).Status = AccTypes.ChequeStatus.Cashed Then
                                If CommonCashedInfos.Length <> 1 Then
                                    If CommonCashedInfos.Length <= 0 Then
                                        ErrText &= "- بندهاي وصول وجود ندارد"
                                    Else
                                        ErrText &= "- بيش از يك مورد اطلاعات فرعي براي بندهاي وصول وجود دارد" & GetIDs(CommonInfos)
                                    End If
                                End If

                            Else
                                If CommonCashedInfos.Length <> 0 Then
                                    ErrText &= "- بندهاي وصول وجود دارد در حاليكه وصول نشده است"
                                End If
                            End If
                        End If
                        ' A report row is built only when both the cheque record and its detail
                        ' are unique. Cheques that fail either check appear only in the error
                        ' text.
                        If CommonCheques.Length = 1 AndAlso CommonInfos.Length = 1 Then
                            If CommonCashedInfos.Length = 1 AndAlso CommonCashedInfos(0).ID <> CommonInfos(0).ID Then ErrText &= "- در اطلاعات فرعي تناقض وجود دارد." & GetIDs(CommonItems)
                            ' Four items mean a second pair exists, yet the detail is not cashed,
                            ' returned or substituted. A repair is attempted only while ErrText is
                            ' shorter than 40 characters.
                            If CommonItems.Length = 4 AndAlso CommonInfos(0).Status <> AccTypes.ChequeStatus.Cashed AndAlso CommonInfos(0).Status <> AccTypes.ChequeStatus.Returned AndAlso CommonInfos(0).Status <> AccTypes.ChequeStatus.Substituted Then
                                If ErrText.Length < 40 Then
                                    ErrText &= "- تعداد 4 بند وجود دارد در حالي كه نه وصول شده و نه عودت داده شده است." & GetIDs(CommonItems)
                                    ' Items 0 and 2 are each tested for a description starting
                                    ' with the standardised cash text or the standardised return
                                    ' text for this cheque number. The first match sets the
                                    ' detail's status and its item and relation links. These edits
                                    ' stay in dsoDoc until the Save after the loop.
                                    If CommonItems(0).Description.StartsWith(Language.StandardText("وصول چك پرداختي " & ChequeNo.ToString)) Then
                                        CommonInfos(0).Status = AccTypes.ChequeStatus.Cashed
                                        CommonInfos(0).CashDocItemID = CommonItems(0).ID
                                        CommonInfos(0).CashDocItemRelationID = CommonItems(0).RelationID
                                        ErrText &= ": اصلاح شد!"
                                    ElseIf CommonItems(2).Description.StartsWith(Language.StandardText("وصول چك پرداختي " & ChequeNo.ToString)) Then
                                        CommonInfos(0).Status = AccTypes.ChequeStatus.Cashed
                                        CommonInfos(0).CashDocItemID = CommonItems(2).ID
                                        CommonInfos(0).CashDocItemRelationID = CommonItems(2).RelationID
                                        ErrText &= ": اصلاح شد!"
                                    ElseIf CommonItems(0).Description.StartsWith(Language.StandardText("عودت چك " & ChequeNo.ToString)) Then
                                        CommonInfos(0).Status = AccTypes.ChequeStatus.Returned
                                        CommonInfos(0).ReturnDocItemID = CommonItems(0).ID
                                        CommonInfos(0).ReturnItemRelationID = CommonItems(0).RelationID
                                        ErrText &= ": اصلاح شد!"
                                    ElseIf CommonItems(2).Description.StartsWith(Language.StandardText("عودت چك " & ChequeNo.ToString)) Then
                                        CommonInfos(0).Status = AccTypes.ChequeStatus.Returned
                                        CommonInfos(0).ReturnDocItemID = CommonItems(2).ID
                                        CommonInfos(0).ReturnItemRelationID = CommonItems(2).RelationID
                                        ErrText &= ": اصلاح شد!"
                                    End If
                                Else
                                    ErrText &= "- تعداد 4 بند وجود دارد در حالي كه نه وصول شده و نه عودت داده شده است." & GetIDs(CommonItems)
                                End If


                            End If


                            ' Copies the account IDs and issue-item links from the cheque record,
                            ' and the status, dates, value and cash links from the detail. The
                            ' bank title is looked up from the cheque book.
                            Dim Row As AccWinData.dsReports.AccChequeReportRow = dsMain.AccChequeReport.NewAccChequeReportRow
                            With CommonCheques(0)
                                Row.CreditControlID = .CreditControlID
                                Row.CreditDetailID1 = .CreditDetailID1
                                Row.CreditDetailID2 = .CreditDetailID2
                                Row.CreditTotalID = .CreditTotalID
                                Row.DebitControlID = .DebitControlID
                                Row.DebitDetailID1 = .DebitDetailID1
                                Row.DebitDetailID2 = .DebitDetailID2
                                Row.DebitTotalID = .DebitTotalID
                                Row.Description = .Description
                                Row.DocItemID = .DocItemID
                                Row.DocItemRelationID = .DocItemRelationID
                            End With
                            With CommonInfos(0)
                                Row.CashDocItemID = .CashDocItemID
                                Row.Status = CType(.Status, Short)
                                Row.CashDate = .CashDate
                                Row.CashItemRelationID = .CashDocItemRelationID
                                Row.ChequeDate = .ChequeDate
                                ' The Persian date text is formatted with the company's date
                                ' settings, and the century is dropped when TarikhBaGharn is off.
                                Row.ChequeDatePer = New PersianDate(.ChequeDate).Value(AppConfig.Company.TarikhShamsi, , Not AppConfig.Company.TarikhBaGharn)
                                Row.ChequeNo = .ChequeNo
                                Row.ChequeValue = .ChequeValue
                                Row.BankName = dsoDoc.AccChequeInfo.FindByID(.ChequeInfoID).Title
                                Row.BankBranch = ""
                                Row.UpdateDate = .UpdateDate
                                Row.Updater = .Updater
                            End With
                            ' The issue document number comes from the first item's header. The
                            ' cash document number and description come from the third item when
                            ' there are more than two items; otherwise the cash number is 0.
                            Row.DocNumber = dsoDoc.AccDocHeader.FindByID(CommonItems(0).HeaderID).Number
                            If CommonItems.Length > 2 Then Row.CashDocNumber = dsoDoc.AccDocHeader.FindByID(CommonItems(2).HeaderID).Number Else Row.CashDocNumber = 0
                            If CommonItems.Length > 2 Then Row.CashItemDescription = CommonItems(2).Description
                            Row.ItemDescription = CommonItems(0).Description
                            Row.Selected = False
                            dsMain.AccChequeReport.AddAccChequeReportRow(Row)
                        End If
                    End If
                    ' Only error texts longer than 40 characters are logged. Each new entry is put
                    ' above the earlier ones, so the latest cheque checked appears first.
                    If ErrText.Length > 40 Then
                        TextBox2.Text = ErrText & vbCrLf & TextBox2.Text
                    End If
                Next
            Next
            ' Persists any status and link repairs made to the detail rows during the scan.
            DataObj.Save(dsoDoc, False)

            ' Colours cashed rows, counts cashed and not-cashed cheques, and totals their values
            ' for the summary labels shown before any row is current.
            For Each _AccChequeInfoRow As AccWinData.dsReports.AccChequeReportRow In dsMain.AccChequeReport
                If _AccChequeInfoRow.Status = AccTypes.ChequeStatus.Cashed Then
                    _AccChequeInfoRow.ForeColor = ListSelectionColor1.ToArgb
                    lblCashed.Value += 1
                Else
                    lblNoCashed.Value += 1
                End If
                If _AccChequeInfoRow.Status = AccTypes.ChequeStatus.Cashed Then SumAllCashed += _AccChequeInfoRow.ChequeValue Else SumAllUnCashed += _AccChequeInfoRow.ChequeValue
            Next
            lblValueSumCashed.Value = SumAllCashed
            lblValueSumUnCashed.Value = SumAllUnCashed
            lblValueSum.Value = SumAllCashed + SumAllUnCashed
            grdMain.DataSource = dsMain.AccChequeReport.DefaultView
            ' The sort is applied after binding, so the grid shows cheques by date and then by
            ' number. The running totals in grdMain_CurrentCellChanged follow this order.
            dsMain.AccChequeReport.DefaultView.Sort = "ChequeDate, ChequeNo"
            Cursor = Cursors.Default
            WindowState = FormWindowState.Maximized
        End If
    End Sub


    ''' <summary>
    ''' Pressing Enter in the grid opens the current row's document, the same as the Show Document
    ''' button.
    ''' </summary>
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub
#End Region ' End Region

#Region "Buttons"
    ''' <summary>
    ''' Carries which document to open. The first constructor leaves Type at 0 and sets a header and
    ''' item ID. The second sets Type to 1 and carries an item ID with a related table and ID
    ''' instead.
    ''' </summary>
    <DebuggerStepThrough()> _
    Public Class ShowDocEvent
        Inherits EventArgs
        Private _Type As Integer = 0
        Private _HeaderID, _ItemID As Long
        Private _RelationTable As Document.RelatedObjectType
        Private _RelationTableID As Long
        Public Sub New(ByVal HeaderID As Long, ByVal ItemID As Long)
            Me._HeaderID = HeaderID
            Me._ItemID = ItemID
        End Sub
        Public Sub New(ByVal ItemID As Long, ByVal RelationTable As Document.RelatedObjectType, ByVal RelationTableID As Long)
            _Type = 1
            _ItemID = ItemID
            _RelationTable = RelationTable
            _RelationTableID = RelationTableID
        End Sub
        Public ReadOnly Property HeaderID() As Long
            Get
                Return _HeaderID
            End Get
        End Property
        Public ReadOnly Property ItemID() As Long
            Get
                Return _ItemID
            End Get
        End Property
        Public ReadOnly Property Type() As Integer
            Get
                Return _Type
            End Get
        End Property
        Public ReadOnly Property RelationTable() As Document.RelatedObjectType
            Get
                Return _RelationTable
            End Get
        End Property
        Public ReadOnly Property RelationTableID() As Long
            Get
                Return _RelationTableID
            End Get
        End Property

    End Class
    Delegate Sub ShowDocHandler(ByVal sender As Object, ByVal e As ShowDocEvent)
    ''' <summary>
    ''' Raised with the header and item IDs of the document chosen for the current cheque. Opening
    ''' the document is left to the handler.
    ''' </summary>
    Public Event ShowDocument As ShowDocHandler
    ''' <summary>
    ''' When Status is non-zero, a dialog lists the issue, cash and return document numbers. Its
    ''' result picks the document: No opens the cash document, OK the return document and Yes the
    ''' issue document. Any other result raises nothing. A cheque with status 0 opens its issue
    ''' document directly.
    ''' </summary>
    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If dsMain.AccChequeReport.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim Cheque As AccWinData.dsReports.AccChequeReportRow = dsMain.AccChequeReport.DefaultView(grdMain.CurrentRowIndex).Row
            Dim sdlg As New ChequeSelectDoc
            If Cheque.Status Then
                Dim DlgResult As DialogResult = sdlg.ShowDialog(Cheque.DocNumber, Cheque.CashDocNumber, Cheque.ReturnNumber)
                If DlgResult = Windows.Forms.DialogResult.No Then
                    RaiseEvent ShowDocument(Me, New ShowDocEvent(Cheque.CashDocHeaderID, Cheque.CashDocItemID))
                ElseIf DlgResult = Windows.Forms.DialogResult.OK Then
                    RaiseEvent ShowDocument(Me, New ShowDocEvent(Cheque.ReturnDocHeaderID, Cheque.ReturnDocItemID))
                ElseIf DlgResult = Windows.Forms.DialogResult.Yes Then
                    RaiseEvent ShowDocument(Me, New ShowDocEvent(Cheque.DocHeaderID, Cheque.DocItemID))
                End If
            Else
                RaiseEvent ShowDocument(Me, New ShowDocEvent(Cheque.DocHeaderID, Cheque.DocItemID))
            End If
            Refresh()
        End If
    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Sends an Insert key to the grid, so selecting through the button or menu goes through
        ' the grid's own key handling.
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    ''' <summary>
    ''' One search dialog instance is created with the form and reused for every search.
    ''' </summary>
    Private frmSearch As New ChequeSearch
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With frmSearch
            If .ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' The search starts from the current row. A negative result means no match, and any
            ' other result becomes the new current row.
            Dim Found As Integer = .FindNext(dsMain.AccChequeReport.DefaultView, grdMain.CurrentRowIndex)
            If Found < 0 Then
                FenletorLib.AzMsgBox.Show("چکی با این مشخصات یافت نشد.", "جستجو")
            Else
                grdMain.CurrentCell = grdMain.Rows(Found).Cells(grdMain.FirstColumn)
            End If
        End With
    End Sub

    Private Sub btnGoods_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The printer dialog allows only A4 portrait and enables the print-region and sort options.
    ''' Printing only the selected rows is preselected when the selection panel is visible.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim dlg As New AccTools.PrinterOptions
        dlg.cbUseAlternate.Enabled = True
        With dlg
            .rbA3Portrait.Enabled = False
            .rbA4Landscape.Enabled = False
            .rbA4Portrait.Enabled = True : .rbA4Portrait.IsChecked = True
            .gbPrintRegion.Enabled = True
            .gbSortOn.Enabled = True
            If pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
        End With
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Pr As New ChequePrint
            Dim s As String = "چک‌هاي مشكلدار"
            ' Choosing the default sort restores the date-then-number order before printing.
            ' Otherwise the view's current sort is left as it is.
            If dlg.rbSortAsDefault.IsChecked Then
                dsMain.AccChequeReport.DefaultView.Sort = "ChequeDate, ChequeNo"
            End If
            Pr.ShowReport(s, dsMain.AccChequeReport, , , , , dlg, True)
        End If
    End Sub

    ''' <summary>
    ''' The menu items reuse the button handlers so both paths behave the same.
    ''' </summary>
    Private Sub miShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub miSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub

    Private Sub miGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnGoods_Click(sender, e)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Close()
    End Sub

    ''' <summary>
    ''' Only hides the panel. The next selection change shows it again if the selected sum is still
    ''' non-zero.
    ''' </summary>
    Private Sub btnCloseSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub
#End Region ' End Region

End Class
