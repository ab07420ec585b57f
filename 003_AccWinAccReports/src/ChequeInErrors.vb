' Audits received cheques against the accounting document items whose descriptions mention them,
' and lists the cheques that have problems. On load, ChequeIn.Fill loads the document dataset. For
' each cheque, item descriptions are searched for the cheque number and formatted date under
' several posting kinds, Persian error text is built up, and the record is adjusted in one case.
' The document dataset is then saved and the flagged cheques are copied into the report table that
' the grid shows. Grid handlers keep the running totals, selection totals and button states in
' step with that table. Show-document actions raise ShowDocument with the chosen header and item
' IDs; a separate button relinks cheques to items by description and writes the links back through
' daChequeIn.
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools

Public Class ChequeInErrors

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Data access object that fills dsoDoc on load and saves it afterwards, including any cheque
    ''' statuses corrected during the audit.
    ''' </summary>
    Private DataObj As New ChequeIn
    ''' <summary>
    ''' Document dataset that holds the cheques, their credit rows, the document headers and the
    ''' document items; both the load audit and the relink button read and modify it.
    ''' </summary>
    Private dsoDoc As New AccWinData.dsDoc
    ''' <summary>
    ''' Event data for ShowDocument; Type tells which constructor built it, so a handler knows
    ''' whether HeaderID or the relation-table pair is meaningful.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ShowDocEvent
        Inherits EventArgs
        ''' <summary>
        ''' 0 when built from a header/item pair, 1 when built from an item plus a related-object
        ''' reference; the second form leaves HeaderID at 0.
        ''' </summary>
        Private _Type As Integer = 0
        Private _HeaderID As Long
        Private _ItemID As Long
        Private _RelationTable As Document.RelatedObjectType
        Private _RelationTableID As Long
        Public Sub New(ByVal HeaderID As Long, ByVal ItemID As Long)
            _HeaderID = HeaderID
            _ItemID = ItemID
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
    ''' <summary>
    ''' Signature of ShowDocument; the form only raises it and leaves opening the document to
    ''' whatever handles it.
    ''' </summary>
    Public Delegate Sub ShowDocHandler(ByVal sender As Object, ByVal e As ShowDocEvent)
    ''' <summary>
    ''' One search dialog is kept for the form's lifetime, so whatever state it holds carries over
    ''' from one search to the next.
    ''' </summary>
    Private frmSearch As New ChequeSearch
    ''' <summary>
    ''' Runs on every repaint; if the view has shrunk below the current row index, it moves the
    ''' current cell to the last row, and it disables print, select and show-document when there is
    ''' nothing to act on.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        If dsMain.AccChequeReport.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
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
    ''' Shows running totals from the top of the sorted view down to and including the current row.
    ''' Example: cashed 100, uncashed 200, cashed 50 with the second row current gives cashed 100,
    ''' uncashed 200, total 300.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        ' Skips the work while the grid cannot take focus.
        If Not grdMain.CanFocus Then Exit Sub
        If dsMain.AccChequeReport.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim drv As AccWinData.dsReports.AccChequeReportRow = dsMain.AccChequeReport.DefaultView(grdMain.CurrentRowIndex).Row

            Dim TotalCashedSum As Long = 0
            Dim TotalUnCashedSum As Long = 0
            For Each rowView As DataRowView In dsMain.AccChequeReport.DefaultView
                Dim row As AccWinData.dsReports.AccChequeReportRow = rowView.Row
                If row.Status = AccTools.AccTypes.ChequeStatus.Cashed Then
                    TotalCashedSum += row.ChequeValue
                Else
                    TotalUnCashedSum += row.ChequeValue
                End If
                ' The loop stops after adding the current row, so rows below it in view order are
                ' left out of the totals.
                If row Is drv Then Exit For
            Next
            lblValueSumCashed.Value = TotalCashedSum
            lblValueSumUnCashed.Value = TotalUnCashedSum
            lblValueSum.Value = TotalCashedSum + TotalUnCashedSum
            If (Not drv Is Nothing) Then
                Me.TextBox2.Text = drv.Description
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the selection totals (overall, cashed, uncashed) up to date. A null event means
    ''' "recompute from scratch"; otherwise one row's value is added or removed.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As AccWin.AccTools.azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        ' Full recompute: reset to zero, then sum every row whose Selected column is true, split
        ' by cashed versus any other status.
        If e Is Nothing Then
            lblSelValueSum.Value = 0
            lblSelValueSumCashed.Value = 0
            lblSelValueSumUnCashed.Value = 0
            Dim drs() As System.Data.DataRow = dsMain.AccChequeReport.Select("Selected")
            For i As Integer = 0 To drs.Length - 1
                Dim drv As AccWinData.dsReports.AccChequeReportRow = drs(i)
                lblSelValueSum.Value += drv.ChequeValue
                If drv.Status = AccTools.AccTypes.ChequeStatus.Cashed Then
                    lblSelValueSumCashed.Value += drv.ChequeValue
                Else
                    lblSelValueSumUnCashed.Value += drv.ChequeValue
                End If
            Next
        Else
            ' Incremental update: when Action is True the row's value is subtracted, otherwise it
            ' is added, each time into the overall total and the matching cashed/uncashed total.
            Dim drv As AccWinData.dsReports.AccChequeReportRow = e.Row
            If e.Action Then
                lblSelValueSum.Value -= drv.ChequeValue
                If drv.Status = AccTools.AccTypes.ChequeStatus.Cashed Then
                    lblSelValueSumCashed.Value -= drv.ChequeValue
                Else
                    lblSelValueSumUnCashed.Value -= drv.ChequeValue
                End If
            Else
                lblSelValueSum.Value += drv.ChequeValue
                If drv.Status = AccTools.AccTypes.ChequeStatus.Cashed Then
                    lblSelValueSumCashed.Value += drv.ChequeValue
                Else
                    lblSelValueSumUnCashed.Value += drv.ChequeValue
                End If
            End If
        End If
        ' The selection panel is shown only while the overall selected sum is non-zero, so a
        ' selection whose values sum to zero also hides it.
        pnlSelectionSum.Visible = (lblSelValueSum.Value <> 0)
    End Sub
    ''' <summary>
    ''' Double-clicking a data cell opens the document, except on the Selected checkbox column,
    ''' where a click is meant to toggle selection.
    ''' </summary>
    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            ' The hit test uses the current mouse position in grid coordinates, because the plain
            ' EventArgs carries no location.
            Dim hti As DataGridView.HitTestInfo = grdMain.HitTest(grdMain.PointToClient(Control.MousePosition).X, grdMain.PointToClient(Control.MousePosition).Y)
            If hti.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(hti.ColumnIndex).DataPropertyName.ToLower = "selected" Then Exit Sub
        End If
        ' Also reached with a sender other than the grid, in which case the hit-test filter is
        ' skipped.
        btnShowDoc_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Builds a DataTable IN-list from the rows' ID column, always starting with -1 so the list is
    ''' never empty. Example: IDs 5 and 9 give "(-1,5,9)"; no rows give "(-1)".
    ''' </summary>
    Public Function GetIDs(ByVal Rows() As DataRow) As String
        Dim IDs As String = "(-1"
        For Each dr As DataRow In Rows
            IDs &= "," & dr("ID")
        Next
        IDs += ")"
        Return IDs
    End Function
    ''' <summary>
    ''' Appends row IDs to an IN-list made by GetIDs: the closing parenthesis is removed, the IDs
    ''' are added, and it is closed again. Example: "(-1,5)" plus rows 7 and 8 gives "(-1,5,7,8)";
    ''' an empty Str becomes "(-1,7,8)".
    ''' </summary>
    Public Sub AddIDs(ByRef Str As String, ByVal Rows() As DataRow)
        Dim IDs As String = ""
        For Each dr As DataRow In Rows
            IDs &= "," & dr("ID")
        Next
        If Str.Length <= 0 Then
            Str = "(-1" & IDs & ")"
        Else
            Str = Str.Substring(0, Str.Length - 1) + IDs + ")"
        End If
    End Sub
    ''' <summary>
    ''' Runs the audit once when the form loads; it is skipped in the designer because it needs live
    ''' data and configuration.
    ''' </summary>
    Private Sub Cheque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Cursor = Cursors.WaitCursor
            ' Loads every cheque regardless of status, together with the document tables the
            ' searches below read.
            DataObj.Fill(dsoDoc, AccTypes.ChequeStatus.All, "", True, True)
            Dim SearchStr As String
            Dim str As String
            Dim dr() As AccWinData.dsDoc.AccDocItemRow
            Dim dr1() As AccWinData.dsDoc.AccDocItemRow
            Dim dr2() As AccWinData.dsDoc.AccDocItemRow
            Dim dr3() As AccWinData.dsDoc.AccDocItemRow
            Dim Credits() As AccWinData.dsDoc.AccChequeInCreditRow = Nothing
            Dim TotalCashedSum As Long = 0
            Dim TotalUnCashedSum As Long = 0
            ' One PersianDate instance is reused; each cheque sets its Gregorian date, and the
            ' Value calls then format it with the company's date settings.
            Dim pdt As New FenletorLib.PersianDate
            For Each dcq As AccWinData.dsDoc.AccChequeInRow In dsoDoc.AccChequeIn
                ' Each cheque's message starts with a fixed prefix and its number; every problem
                ' found later is appended as a clause beginning with "- ".
                str = "برای چک دریافتی شماره " & dcq.ChequeNo & " "
                Dim Amount As Decimal = 0
                pdt.GeorgianValue = dcq.ChequeDate
                'دريافت چك 100012 ⁄ 1389-03-02 بابت
                SearchStr = "Description Like '%دريافت چك " & dcq.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                SearchStr = FenletorLib.Language.StandardText(SearchStr, False, AppConfig.Global.ChangeDigitShapes)
                ' Like searches with a leading % match the text anywhere in the description.
                dr = dsoDoc.AccDocItem.Select(SearchStr)
                If dr.Length > 0 Then
                    For Each drr As AccWinData.dsDoc.AccDocItemRow In dr
                        ' Amount takes the larger of Credit and Debit from the first matching
                        ' item. It is declared once per cheque and never reset, so the later
                        ' searches compare against the first non-zero amount found in any earlier
                        ' one.
                        If Amount = 0 Then
                            Amount = Math.Max(drr.Credit, drr.Debit)
                        ElseIf Amount <> Math.Max(drr.Credit, drr.Debit) Then
                            str += "- بندهای سند اختلاف مبلغ دارند"
                        End If
                    Next
                    ' A posting is expected to consist of exactly two items; any other count is
                    ' reported with the actual number.
                    If dr.Length <> 2 Then
                        str += "- تعداد نادرست (" & dr.Length & ") بند دریافت وجود دارد"
                    End If
                    ' If no matching item had a non-zero amount, Amount is still 0, so any
                    ' non-zero cheque value is reported as a mismatch.
                    If dcq.ChequeValue <> Amount Then
                        str += "- مبلغ چک با سند دریافت چک مغایرت دارد"
                    End If
                End If

                'وصول چك دريافتي 100012 ⁄ 1389/3/5
                SearchStr = "Description Like '%وصول چك دريافتي " & dcq.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                SearchStr = FenletorLib.Language.StandardText(SearchStr, False, AppConfig.Global.ChangeDigitShapes)
                dr1 = dsoDoc.AccDocItem.Select(SearchStr)
                If dr1.Length > 0 Then
                    For Each drr As AccWinData.dsDoc.AccDocItemRow In dr1
                        If Amount = 0 Then
                            Amount = Math.Max(drr.Credit, drr.Debit)
                        ElseIf Amount <> Math.Max(drr.Credit, drr.Debit) Then
                            str += "- بندهای سند وصول اختلاف مبلغ دارند"
                        End If
                    Next
                    If dr1.Length <> 2 Then
                        str += "- تعداد نادرست (" & dr1.Length & ") بند وصول وجود دارد"
                    End If
                    ' Exactly two collection items while the status is none of Cashed, Refunded or
                    ' Assigned means the cheque was collected but its record was never updated.
                    If dr1.Length = 2 AndAlso dcq.Status <> AccTools.AccTypes.ChequeStatus.Cashed AndAlso dcq.Status <> AccTools.AccTypes.ChequeStatus.Refunded AndAlso dcq.Status <> AccTools.AccTypes.ChequeStatus.Assigned Then
                        ' The record is corrected in place only while the message is still under
                        ' 40 characters, that is, with little added beyond the prefix and cheque
                        ' number. Otherwise the problem is only reported, together with the item
                        ' IDs.
                        If str.Length < 40 Then
                            str += "- بندهای وصول وجود دارد، درحالیکه وضعیت وصول نشده است." + GetIDs(dr1)
                            ' Just correction for Accchequein
                            dcq.Status = AccTools.AccTypes.ChequeStatus.Cashed
                            dcq.CashDocItemID = dr1(0).ID
                            dcq.CashItemRelationID = dr1(0).RelationID
                            str += ": اصلاح شد!"
                        Else
                            str += "- بندهای وصول وجود دارد، درحالیکه وضعیت وصول نشده است." + GetIDs(dr1)
                        End If

                    End If
                    If dcq.ChequeValue <> Amount Then
                        str += "- مبلغ چک با سند وصول مغایرت دارد"
                    End If
                End If
                'در جریان وصول چک دریافتنی
                SearchStr = "Description Like '%در جريان وصول " & dcq.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                SearchStr = FenletorLib.Language.StandardText(SearchStr, False, AppConfig.Global.ChangeDigitShapes)
                dr2 = dsoDoc.AccDocItem.Select(SearchStr)
                If dr2.Length > 0 Then
                    For Each drr As AccWinData.dsDoc.AccDocItemRow In dr2
                        If Amount = 0 Then
                            Amount = Math.Max(drr.Credit, drr.Debit)
                        ElseIf Amount <> Math.Max(drr.Credit, drr.Debit) Then
                            str += "- بندهای سند در جریان وصول اختلاف مبلغ دارند"
                        End If
                    Next
                    If dr2.Length <> 2 Then
                        str += "- تعداد نادرست (" & dr2.Length & ") بند در جریان وصول وجود دارد"
                    End If
                    If dcq.ChequeValue <> Amount Then
                        str += "- مبلغ چک با سند در جریان وصول مغایرت دارد"
                    End If
                End If
                'واگذاري چك 100012 ⁄ 1389-03-02 بابت
                SearchStr = "Description Like '%واگذاري چك " & dcq.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "/") & "%' OR Description Like '%وصول چك " & dcq.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                SearchStr = FenletorLib.Language.StandardText(SearchStr, False, AppConfig.Global.ChangeDigitShapes)
                dr3 = dsoDoc.AccDocItem.Select(SearchStr)
                If dr3.Length > 0 Then
                    For Each drr As AccWinData.dsDoc.AccDocItemRow In dr3
                        If Amount = 0 Then
                            Amount = Math.Max(drr.Credit, drr.Debit)
                        ElseIf Amount <> Math.Max(drr.Credit, drr.Debit) Then
                            str += "- بندهای سند واگذاری اختلاف مبلغ دارند"
                        End If
                    Next
                    If dr3.Length <> 2 Then
                        str += "- تعداد نادرست (" & dr3.Length & ") بند واگذاری وجود دارد"
                    End If
                    If dcq.ChequeValue <> Amount Then
                        str += "- مبلغ چک با سند واگذاری مغایرت دارد"
                    End If
                End If
                'عودت چك 100012 ⁄ 1389-03-02 بابت
                SearchStr = "Description Like '%عودت چك " & dcq.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "/") & "%' OR Description Like '%وصول چك " & dcq.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                SearchStr = FenletorLib.Language.StandardText(SearchStr, False, AppConfig.Global.ChangeDigitShapes)
                dr3 = dsoDoc.AccDocItem.Select(SearchStr)
                If dr3.Length > 0 Then
                    For Each drr As AccWinData.dsDoc.AccDocItemRow In dr3
                        If Amount = 0 Then
                            Amount = Math.Max(drr.Credit, drr.Debit)
                        ElseIf Amount <> Math.Max(drr.Credit, drr.Debit) Then
                            str += "- بندهای سند عودت اختلاف مبلغ دارند"
                        End If
                    Next
                    If dr3.Length <> 2 Then
                        str += "- تعداد نادرست (" & dr3.Length & ") بند عودت وجود دارد"
                    End If
                    If dcq.ChequeValue <> Amount Then
                        str += "- مبلغ چک با سند عودت مغایرت دارد"
                    End If
                End If
                ' Combines the IDs of every matched item into one IN-list, in the order receipt,
                ' in-process, collection, return.
                Dim ItemIDs As String = GetIDs(dr)
                AddIDs(ItemIDs, dr2)
                AddIDs(ItemIDs, dr1)
                AddIDs(ItemIDs, dr3)
                Dim ccr() As AccWinData.dsDoc.AccChequeInRow = dsoDoc.AccChequeIn.Select("DocItemID in " + ItemIDs, "", DataViewRowState.CurrentRows)
                ' Each cheque is expected to have exactly one credit row; none and several are
                ' reported separately.
                Credits = dsoDoc.AccChequeInCredit.Select("ChequeInID = " & dcq.ID, "", DataViewRowState.CurrentRows)
                If Credits.Length <= 0 Then
                    str += "- اطلاعات بستانکار چک وجود ندارد"
                ElseIf Credits.Length > 1 Then
                    str += "- تعداد «" & Credits.Length & "» قلم اطلاعات بستانکار چک وجود دارد"
                End If
                ' Every problem clause starts with a dash, so a dash anywhere in the message puts
                ' the cheque in the report.
                If str.Contains("-") Then
                    Dim drv As AccWinData.dsReports.AccChequeReportRow = dsMain.AccChequeReport.NewAccChequeReportRow
                    With dcq
                        drv.CreditControlID = .CreditControlID
                        drv.CreditDetailID1 = .CreditDetailID1
                        drv.CreditDetailID2 = .CreditDetailID2
                        drv.CreditTotalID = .CreditTotalID
                        drv.DebitControlID = .DebitControlID
                        drv.DebitDetailID1 = .DebitDetailID1
                        drv.DebitDetailID2 = .DebitDetailID2
                        drv.DebitTotalID = .DebitTotalID
                        drv.Description = .Description
                        drv.DocItemID = .DocItemID
                        drv.DocItemRelationID = .DocItemRelationID
                        drv.CashDocItemID = .CashDocItemID
                        drv.Status = .Status
                        drv.CashDate = .CashDate
                        drv.CashItemRelationID = .CashItemRelationID
                        drv.ChequeDate = .ChequeDate
                        ' The displayed Persian date always uses "/" and no reversal, unlike the
                        ' search patterns.
                        drv.ChequeDatePer = (New FenletorLib.PersianDate(.ChequeDate)).Value(AppConfig.Company.TarikhShamsi, False, Not AppConfig.Company.TarikhBaGharn, "/")
                        drv.ChequeNo = .ChequeNo
                        drv.ChequeValue = .ChequeValue
                        drv.BankName = dcq.BankName
                        drv.BankBranch = dcq.BankBranch
                        drv.UpdateDate = .UpdateDate
                        drv.Updater = .Updater
                    End With
                    ' The receipt document number comes from the header of the first receipt item,
                    ' and is 0 when none matched.
                    If (dr.Length > 0) Then
                        drv.DocNumber = dsoDoc.AccDocHeader.FindByID(dr(0).HeaderID).Number
                        drv.ItemDescription = dr(0).Description
                    Else
                        drv.DocNumber = 0
                    End If
                    ' Cash document columns prefer a collection item, then an in-process item,
                    ' then a return item.
                    If (dr1.Length > 0) Then
                        drv.CashDocNumber = dsoDoc.AccDocHeader.FindByID(dr1(0).HeaderID).Number
                        drv.CashItemDescription = dr1(0).Description
                    ElseIf (dr2.Length > 0) Then
                        drv.CashDocNumber = dsoDoc.AccDocHeader.FindByID(dr2(0).HeaderID).Number
                        drv.CashItemDescription = dr2(0).Description
                    ElseIf (dr3.Length > 0) Then
                        drv.CashDocNumber = dsoDoc.AccDocHeader.FindByID(dr3(0).HeaderID).Number
                        drv.CashItemDescription = dr3(0).Description
                    Else
                        drv.CashDocNumber = 0
                    End If
                    ' Replaces the copied cheque description with the accumulated problem text,
                    ' which the grid then shows.
                    drv.Description = str
                    drv.Selected = False
                    dsMain.AccChequeReport.AddAccChequeReportRow(drv)
                End If
            Next
            ' Saves dsoDoc once after the audit loop, so every in-place status correction made
            ' above is written together.
            DataObj.Save(dsoDoc, False)
            ' Counts and totals cover the flagged cheques only; cashed rows are also given the
            ' selection colour.
            For Each drv As AccWinData.dsReports.AccChequeReportRow In dsMain.AccChequeReport
                If drv.Status = AccTools.AccTypes.ChequeStatus.Cashed Then
                    drv.ForeColor = AccToolsSettings.ListSelectionColor1.ToArgb()
                    lblCashed.Value += 1
                Else
                    lblNoCashed.Value += 1
                End If
                If drv.Status = AccTools.AccTypes.ChequeStatus.Cashed Then
                    TotalCashedSum += drv.ChequeValue
                Else
                    TotalUnCashedSum += drv.ChequeValue
                End If
            Next
            lblValueSumCashed.Value = TotalCashedSum
            lblValueSumUnCashed.Value = TotalUnCashedSum
            lblValueSum.Value = TotalCashedSum + TotalUnCashedSum
            ' Binding happens after the table is filled, so grid events during loading see no
            ' rows.
            grdMain.DataSource = dsMain.AccChequeReport.DefaultView
            ' Sorting by date then number is the default order that printing can restore.
            dsMain.AccChequeReport.DefaultView.Sort = "ChequeDate, ChequeNo"

            Cursor = Cursors.Default
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub

    Public Event ShowDocument As ShowDocHandler

    Private Sub btnShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        ' Does nothing when the view is empty or has no current row.
        If dsMain.AccChequeReport.DefaultView.Count <= 0 OrElse grdMain.CurrentRowIndex < 0 Then Exit Sub
        Dim drv As AccWinData.dsReports.AccChequeReportRow = dsMain.AccChequeReport.DefaultView(grdMain.CurrentRowIndex).Row
        Dim FDocObject As New ChequeSelectDoc()
        Dim ReturnInfo As System.Windows.Forms.DialogResult
        ' For any status other than UnCashed, the user picks one of three documents. No opens the
        ' cash document, OK the return document and Yes the receipt document; any other result
        ' raises nothing.
        If drv.Status <> AccTypes.ChequeStatus.UnCashed Then
            ReturnInfo = FDocObject.ShowDialog(drv.DocNumber, drv.CashDocNumber, drv.ReturnNumber)
            If ReturnInfo = DialogResult.No Then
                RaiseEvent ShowDocument(Me, New ShowDocEvent(drv.CashDocHeaderID, drv.CashDocItemID))
            ElseIf ReturnInfo = DialogResult.OK Then
                RaiseEvent ShowDocument(Me, New ShowDocEvent(drv.ReturnDocHeaderID, drv.ReturnDocItemID))
            ElseIf ReturnInfo = DialogResult.Yes Then
                RaiseEvent ShowDocument(Me, New ShowDocEvent(drv.DocHeaderID, drv.DocItemID))
            End If
        Else
            ' An uncashed cheque has only its receipt document, so it is opened directly.
            RaiseEvent ShowDocument(Me, New ShowDocEvent(drv.DocHeaderID, drv.DocItemID))
        End If
        ' Repaints so the Paint handler re-checks the current row and button states after the host
        ' may have changed the data.
        Me.Refresh()
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Sends an Insert key press to the grid, so selection follows whatever the grid does for
        ' Insert.
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With frmSearch
            If .ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' Searches onward from the current row in view order; a negative result means no
            ' match.
            Dim Found As Integer = .FindNext(dsMain.AccChequeReport.DefaultView, grdMain.CurrentRowIndex)
            If Found < 0 Then
                FenletorLib.AzMsgBox.Show("چکی با این مشخصات یافت نشد.", "جستجو")
            Else
                ' Moving the current cell also triggers CurrentCellChanged, which updates the
                ' running totals for the found row.
                grdMain.CurrentCell = grdMain.Rows(Found).Cells(grdMain.FirstColumn)
            End If
        End With
    End Sub
    Private Sub btnGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Sets up the printer dialog with only A4 portrait available. It defaults to printing the
    ''' selected rows while the selection panel is visible, and to all rows otherwise.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Frm As New AccTools.PrinterOptions
        Frm.cbUseAlternate.Enabled = True
        With Frm
            .rbA3Portrait.Enabled = False
            .rbA4Landscape.Enabled = False
            .rbA4Portrait.Enabled = True
            .rbA4Portrait.IsChecked = True
            .gbPrintRegion.Enabled = True
            .gbSortOn.Enabled = True
            If pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim tRep As New ChequePrint
                Dim Title As String = "چک‌های مشکلدار"
                ' The default sort is restored only when chosen; otherwise the view keeps whatever
                ' order the grid has at the time.
                If Frm.rbSortAsDefault.IsChecked Then
                    dsMain.AccChequeReport.DefaultView.Sort = "ChequeDate, ChequeNo"
                End If
                tRep.ShowReport(Title, dsMain.AccChequeReport, "", "", "", "", Frm, True)
            End If
        End With
    End Sub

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
        Me.Close()
    End Sub

    ''' <summary>
    ''' Relinks cheques to document items by description. Reloads dsoDoc from scratch, fills missing
    ''' receipt, cash and return links from the first matching item, adjusts status, writes the
    ''' cheque table and reports the counts.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        dsoDoc.Clear()
        DataObj.Fill(dsoDoc, AccTypes.ChequeStatus.All, "", True, True)
        ' Constraints are turned off and relations dropped so that editing link columns on the
        ' reloaded tables is not blocked by checks between them.
        dsoDoc.EnforceConstraints = False
        dsoDoc.Relations.Clear()
        Dim str As String
        Dim dr() As AccWinData.dsDoc.AccDocItemRow
        Dim ReceiptLinks As Integer = 0
        Dim CashLinks As Integer = 0
        Dim ReturnLinks As Integer = 0
        Dim pdt As New FenletorLib.PersianDate
        For Each drChequeIn As AccWinData.dsDoc.AccChequeInRow In dsoDoc.AccChequeIn
            pdt.GeorgianValue = drChequeIn.ChequeDate
            ' Only cheques without a receipt link are searched. These patterns have no leading %,
            ' so they match only descriptions that begin with the text.
            If drChequeIn.DocItemID <= 0 Then
                str = "Description Like 'دريافت چك " & drChequeIn.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                str += " OR Description Like 'در جريان وصول " & drChequeIn.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                str = FenletorLib.Language.StandardText(str, False, AppConfig.Global.ChangeDigitShapes)
                dr = dsoDoc.AccDocItem.Select(str)
                If dr.Length > 0 Then
                    drChequeIn.DocItemID = dr(0).ID
                    drChequeIn.DocItemRelationID = dr(0).RelationID
                    ReceiptLinks += 1
                End If
            End If
            ' An existing cash link on an uncashed cheque only flips its status to Cashed. Without
            ' a link, the first collection or assignment item found is linked and the status is
            ' set to Cashed.
            If drChequeIn.CashDocItemID > 0 Then
                If drChequeIn.Status = AccTools.AccTypes.ChequeStatus.UnCashed Then
                    drChequeIn.Status = AccTools.AccTypes.ChequeStatus.Cashed
                    CashLinks += 1
                End If
            Else
                str = " Description Like 'وصول چك دريافتي " & drChequeIn.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                str += " OR Description Like 'واگذاري چك " & drChequeIn.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%' OR Description Like 'وصول چك " & drChequeIn.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                str = FenletorLib.Language.StandardText(str, False, AppConfig.Global.ChangeDigitShapes)
                dr = dsoDoc.AccDocItem.Select(str)
                If dr.Length > 0 Then
                    drChequeIn.CashDocItemID = dr(0).ID
                    drChequeIn.CashItemRelationID = dr(0).RelationID
                    drChequeIn.Status = AccTools.AccTypes.ChequeStatus.Cashed
                    CashLinks += 1
                End If
            End If
            ' Runs after the cash step. A newly found return item sets Refunded even on a cheque
            ' just marked Cashed, while an existing return link changes the status only when it is
            ' still UnCashed.
            If drChequeIn.ReturnDocItemID > 0 Then
                If drChequeIn.Status = AccTools.AccTypes.ChequeStatus.UnCashed Then
                    drChequeIn.Status = AccTools.AccTypes.ChequeStatus.Refunded
                    ReturnLinks += 1
                End If
            Else
                str = " Description Like 'برگشت چك " & drChequeIn.ChequeNo & " ⁄ " & pdt.Value(AppConfig.Company.TarikhShamsi, CBool(IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate)), Not AppConfig.Company.TarikhBaGharn, "-") & "%'"
                str = FenletorLib.Language.StandardText(str, False, AppConfig.Global.ChangeDigitShapes)
                dr = dsoDoc.AccDocItem.Select(str)
                If dr.Length > 0 Then
                    drChequeIn.ReturnDocItemID = dr(0).ID
                    drChequeIn.ReturnItemRelationID = dr(0).RelationID
                    drChequeIn.Status = AccTools.AccTypes.ChequeStatus.Refunded
                    ReturnLinks += 1
                End If
            End If
        Next
        ' Writes only the cheque table; other changes in dsoDoc are not sent through this adapter.
        daChequeIn.Update(dsoDoc.AccChequeIn)
        str = ""
        If (ReceiptLinks > 0) Then
            str = "ارتباط تعداد «" & ReceiptLinks & "» چک با بندهای دریافت ایجاد شد."
        End If
        If (CashLinks > 0) Then
            ' Each count after the first is separated by a blank line; if all three counts are
            ' zero, a single "no change" message is shown instead.
            str += Chr(13) + Chr(10) + Chr(13) + Chr(10) & "ارتباط تعداد «" & CashLinks & "» چک با بندهای وصول یا واگذاری ایجاد شد."
        End If
        If (ReturnLinks > 0) Then
            str += Chr(13) + Chr(10) + Chr(13) + Chr(10) & "ارتباط تعداد «" & ReturnLinks & "» چک با بندهای برگشت ایجاد شد."
        End If
        If str = "" Then
            str = "تغییری صورت نگرفت"
        End If
        Cursor = Cursors.Default
        FenletorLib.AzMsgBox.Show(str)
    End Sub

    ''' <summary>
    ''' Hides the selection panel; it reappears on the next selection change that leaves a non-zero
    ''' total.
    ''' </summary>
    Private Sub btnCloseSum_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

End Class
