' Builds and displays a ledger report from the AccDocumentGoods table and handles the form's
' commands. LoadReport fills the dataset using the two filter strings from ComputeLedgerFilter. It
' computes the period and previous-balance totals and tidies rows for display, then binds the
' sorted DefaultView to the grid. Key handlers, the show-document event, printing and the
' weighted-mean command all read the current or selected rows of that same DefaultView. KeyDown
' and KeyPress share the BypassKey flag to swallow the character that follows a handled key.
' SumCreditPrev and SumDebitPrev, set here, are later passed to the print form.
Option Explicit On

Imports AccWin.AccTools
Imports System.ComponentModel
Imports AccWinData
Imports AccWinData.AccDB.AccData
Imports FenletorLib
Imports Telerik.WinControls.UI

Partial Public Class LedgerElectronic
   Inherits BaseFormRad

#Region " گزارش "
   Private Sub LoadReport()
      ' LastNumber is reset at the start of every reload so no value carries over from the
      ' previous report.
      LastNumber = 0

      Dim ConditionSQL As String = ""
      Dim DocDateCondition As String = ""

      Me.pnlSelectionSum.Visible = False
      ' Show wait icon
      Me.Cursor = Cursors.WaitCursor
      WaitSpinner.Show(Me)
      ' The grid is unbound while the table is cleared and refilled, and is rebound only near the
      ' end once the rows have been cleaned.
      Me.grdMainNoAutoSize.DataSource = Nothing
      ' Both conditions used by the queries below come from ComputeLedgerFilter: ConditionSQL
      ' limits the report's own rows, and DocDateCondition selects the rows counted as the
      ' previous balance.
      ComputeLedgerFilter(ConditionSQL, DocDateCondition)

      ' Load data
      Me.daDocumentGoods.SelectCommand.Connection = SharedData.MainConnection
      ' The original select text is saved so the Finally block can restore it after the WHERE
      ' clause and the sum queries overwrite it.
      Dim Command As String = Me.daDocumentGoods.SelectCommand.CommandText
      ' The command timeout copies the connection's timeout, so long report queries get the same
      ' allowance as opening the connection.
      Me.daDocumentGoods.SelectCommand.CommandTimeout = SharedData.MainConnection.ConnectionTimeout
      Dim dt As New DataTable

      Try
         Me.dsMain.AccDocumentGoods.Clear()
         btnShowDoc.Enabled = True

         ' The WHERE clause is appended to the stored base query; without the restore at the end,
         ' each reload would append another WHERE to the text.
         Me.daDocumentGoods.SelectCommand.CommandText &= " Where " & ConditionSQL
         Me.daDocumentGoods.Fill(Me.dsMain.AccDocumentGoods)
         ' Basic Sums
         Windows.Forms.Application.DoEvents()
         ' Each half aggregates with no GROUP BY, so it always returns exactly one row even when
         ' nothing matches (SUM is then NULL). The constant third column (1 = credit, 2 = debit)
         ' stops UNION from merging the two rows and identifies them later. Only strictly positive
         ' amounts are summed and counted.
         Me.daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*) AS ValueCount, 1 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Credit > 0) AND " & ConditionSQL & " UNION " _
                                                      & "SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, 2 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Debit > 0) AND " & ConditionSQL
         Me.daDocumentGoods.Fill(dt)
         ' These are the same aggregates over DocDateCondition, tagged 3 and 4, and dt ends up
         ' with four rows. Only their sums are read below; they become the previous-balance
         ' figures.
         Me.daDocumentGoods.SelectCommand.CommandText = "SELECT SUM(Credit) AS ValueSum, COUNT(*) AS ValueCount, 3 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Credit > 0) AND " & DocDateCondition & " UNION " _
                                                      & "SELECT SUM(Debit) AS ValueSum, COUNT(*) AS ValueCount, 4 FROM dbo.AccDocumentGoods WITH(NOLOCK) WHERE (Debit > 0) AND " & DocDateCondition
         Me.daDocumentGoods.Fill(dt)
      Finally
         ' Runs even if a Fill throws, so the adapter always returns to its base query for the
         ' next LoadReport.
         Me.daDocumentGoods.SelectCommand.CommandText = Command
      End Try

      ' UNION gives no guaranteed row order, so each row is matched by its tag column rather than
      ' by position. A NULL SUM or COUNT from an empty match becomes 0.
      For I As Integer = 0 To 3
         Select Case dt.Rows(I)(2)
            Case 1
               If dt.Rows(I)(0) Is DBNull.Value Then Me.lblCreditSum.Value = 0 Else Me.lblCreditSum.Value = CDec(dt.Rows(I)(0))
               If dt.Rows(I)(1) Is DBNull.Value Then Me.lblCreditItem.Value = 0 Else Me.lblCreditItem.Value = CDec(dt.Rows(I)(1))
            Case 2
               If dt.Rows(I)(0) Is DBNull.Value Then Me.lblDebitSum.Value = 0 Else Me.lblDebitSum.Value = CDec(dt.Rows(I)(0))
               If dt.Rows(I)(1) Is DBNull.Value Then Me.lblDebitItem.Value = 0 Else Me.lblDebitItem.Value = CDec(dt.Rows(I)(1))
            Case 3
               If dt.Rows(I)(0) Is DBNull.Value Then Me.SumCreditPrev = 0 Else Me.SumCreditPrev = CDec(dt.Rows(I)(0))
            Case 4
               If dt.Rows(I)(0) Is DBNull.Value Then Me.SumDebitPrev = 0 Else Me.SumDebitPrev = CDec(dt.Rows(I)(0))
         End Select
      Next
      ' The displayed totals include the previous balance. For example, a credit of 500 in range
      ' plus a previous credit of 200 shows 700 as the credit sum.
      Me.lblCreditSum.Value += Me.SumCreditPrev
      Me.lblDebitSum.Value += Me.SumDebitPrev
      Me.lblSumCreditPrev.Value = Me.SumCreditPrev
      Me.lblSumDebitPrev.Value = Me.SumDebitPrev

      ' The ID order is set only for building DocIDs and is replaced by the display order right
      ' after.
      Me.dsMain.AccDocumentGoods.DefaultView.Sort = "ID"
      ' Add IDs to string
      Me.DocIDs = "#"
      For Each doc In Me.dsMain.AccDocumentGoods
         Me.DocIDs &= "#" & doc.ID
      Next
      Me.DocIDs &= "#"
      ' Display order is date, then document number, then debit rows before credit rows within a
      ' document, then code, show order and item.
      Me.dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"
      ' Marks the freshly loaded rows unchanged before the display edits below.
      Me.dsMain.AccDocumentGoods.AcceptChanges()

      ' Only one side of the remainder is non-zero. Debit 1000 against credit 700 gives DebitRem
      ' 300 and CreditRem 0; equal sums give 0 on both.
      If Me.lblDebitSum.Value > Me.lblCreditSum.Value Then
         Me.lblDebitRem.Value = Me.lblDebitSum.Value - Me.lblCreditSum.Value
         Me.lblCreditRem.Value = 0
      Else
         Me.lblDebitRem.Value = 0
         Me.lblCreditRem.Value = Me.lblCreditSum.Value - Me.lblDebitSum.Value
      End If

      Me.lblTotalItem.Text = "1 از " & Me.dsMain.AccDocumentGoods.DefaultView.Count

      ' The company setting decides the rial decimals. Truncate turns 12.9 into 12. Math.Round
      ' with 0 digits uses banker's rounding by default, so 12.5 becomes 12 and 13.5 becomes 14.
      If SharedData.AppConfig.Company.RialDecimalLedger <> AccConfigurationValues.CompanyInfo.DecimalCutType.NoChange Then
         For Each Good In Me.dsMain.AccDocumentGoods
            If SharedData.AppConfig.Company.RialDecimalLedger = AccConfigurationValues.CompanyInfo.DecimalCutType.Truncate Then
               Good.Debit = Math.Truncate(Good.Debit)
               Good.Credit = Math.Truncate(Good.Credit)
            Else
               Good.Debit = Math.Round(Good.Debit, 0)
               Good.Credit = Math.Round(Good.Credit, 0)
            End If
         Next
      End If

      Dim I2 As Integer = 0
      For Each drv As DataRowView In Me.dsMain.AccDocumentGoods.DefaultView
         Dim row As dsReports.AccDocumentGoodsRow = CType(drv.Row, dsReports.AccDocumentGoodsRow)
         ' vbCrLf is replaced first so a Windows line break becomes one space, not two. Lone CR or
         ' LF characters are then handled, keeping each description on one grid line.
         If row.Description.Contains(vbCrLf) Then row.Description = row.Description.Replace(vbCrLf, " ")
         If row.Description.Contains(Chr(13)) Then row.Description = row.Description.Replace(Chr(13), " ")
         If row.Description.Contains(Chr(10)) Then row.Description = row.Description.Replace(Chr(10), " ")
         I2 += 1
      Next

      ' Re-applies the display order after the row edits above.
      Me.dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [IsDebit] DESC, [TotalCode], [ShowOrder], [ItemID]"

      ' When TarikhBaGharn is False, the trimmed display date loses its first two characters only
      ' if it is exactly 10 characters long; other lengths are left as they are.
      If SharedData.AppConfig.Company.TarikhBaGharn = False Then
         For Each Good In Me.dsMain.AccDocumentGoods
            Good.DocDatePer = Good.DocDatePer.Trim
            If Good.DocDatePer.Length = 10 Then
               Good.DocDatePer = Good.DocDatePer.Substring(2)
            End If
         Next
      End If
      ' Return Debtor/Creditor remaining mode
      ShowRem()

      ' Set data source and display it
      Me.grdMainNoAutoSize.DataSource = Me.dsMain.AccDocumentGoods.DefaultView
      Me.txtSearch.Tag = Me.grdMainNoAutoSize

      ' Accepts the rounding, description and date edits so they are not held as pending changes
      ' on the table.
      Me.dsMain.AccDocumentGoods.AcceptChanges()
      ' The grid opens on the last row, the end of the sorted ledger.
      Me.grdMainNoAutoSize.MoveLast()

      ' Hide wait icon
      WaitSpinner.Hide()
      Me.Cursor = Cursors.Default
   End Sub

#End Region

   ''' <summary>
   ''' Swallows exactly one KeyPress after a KeyDown that was handled, then clears the flag so later
   ''' keys pass through.
   ''' </summary>
   Private Sub me_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
      If Me.BypassKey Then
         e.Handled = True
         Me.BypassKey = False
      End If
   End Sub

   ''' <summary>
   ''' Does nothing unless the view has rows and the grid has a valid current row, because the row
   ''' index is used directly into DefaultView.
   ''' </summary>
   Private Sub ShowItem()
      If Me.dsMain.AccDocumentGoods.DefaultView.Count > 0 AndAlso Me.grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso Me.grdMainNoAutoSize.CurrentRowIndex >= 0 Then
         Dim Row As dsReports.AccDocumentGoodsRow = CType(Me.dsMain.AccDocumentGoods.DefaultView(Me.grdMainNoAutoSize.CurrentRowIndex).Row, dsReports.AccDocumentGoodsRow)
         ' Show data
         If AccToolsSettings.UseCombinedReports Then
            ' The combined popup shows the account code built from whichever parts are not null,
            ' joined by Common.CodeSeparator. For example, TotalCode and ControlCode alone give
            ' TotalCode, separator, ControlCode.
            Dim FullCode As String
            ' The popup is placed at the screen Y of the current row's first cell, so it appears
            ' over the row being viewed.
            Dim ShowDoc As New ShowDocItem2 With {.Left = Me.Left + Me.DesktopLocation.X + 6, .Width = Me.Width, .Top = Me.PointToScreen(New Point(1, Me.grdMainNoAutoSize.GetCellDisplayRectangle(0, Me.grdMainNoAutoSize.CurrentRowIndex, True).Top)).Y}
            FullCode = ""
            If Not Row.IsTotalCodeNull Then FullCode = Row.TotalCode.Trim
            If Not Row.IsControlCodeNull Then FullCode &= Common.CodeSeparator & Row.ControlCode.Trim
            If Not Row.IsDetailCode1Null Then FullCode &= Common.CodeSeparator & Row.DetailCode1.Trim
            If Not Row.IsDetailCode2Null Then FullCode &= Common.CodeSeparator & Row.DetailCode2.Trim
            ShowDoc.ShowDialog(Row.SysName, Row.AccTitle, FullCode, Row.Description)
         Else
            Dim ShowDoc As New ShowDocItem
            If Me.ParentForm IsNot Nothing Then ShowDoc.Left = Me.Left + Me.ParentForm.DesktopLocation.X
            ' This assignment replaces the Left set on the line above; it offsets the popup 30
            ' pixels and adds the parent form's X only when a parent form exists.
            ShowDoc.Left = Me.Left + 30 + If(Me.ParentForm IsNot Nothing, Me.ParentForm.DesktopLocation.X, 0)
            ShowDoc.Width = Me.Width - 30
            ShowDoc.Top = Me.PointToScreen(New Point(1, Me.grdMainNoAutoSize.GetCellDisplayRectangle(0, Me.grdMainNoAutoSize.CurrentRowIndex, True).Top)).Y
            ShowDoc.ShowDialog(Row.ItemID)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Enter in the grid behaves like the show-document button.
   ''' </summary>
   Private Sub grdMainNoAutoSize_EnterPressed(sender As Object, e As KeyEventArgs) Handles grdMainNoAutoSize.EnterPressed
      Me.btnShowDoc_Click(sender, e)
   End Sub

   ''' <summary>
   ''' The grid's own key handler runs first. Left and Right open the item popup only if the grid
   ''' left the key unhandled, and Escape closes the form. Whatever ends handled is stored in
   ''' BypassKey for the KeyPress that follows.
   ''' </summary>
   Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
      If Not e.Handled Then Me.grdMainNoAutoSize.azDataGridViw_KeyDown(sender, e)
      If e.Handled = False Then
         Select Case e.KeyCode
            Case Keys.Left, Keys.Right
               Me.ShowItem()
            Case Keys.Escape
               Me.Close()
               e.Handled = True
         End Select
      End If
      Me.BypassKey = e.Handled
   End Sub

#Region " ShowDocumentEvent "

   Public Event ShowDocument As LedgerShow.ShowDocHandler

   ''' <summary>
   ''' Acts only when combined reports are off and the current row has a positive ID. Rows with
   ''' Flags equal to 9990 are raised with form type SellFactor and all others with Documnet;
   ''' handlers of ShowDocument open the matching form.
   ''' </summary>
   Private Sub btnShowDoc_Click(sender As System.Object, e As System.EventArgs) Handles btnShowDoc.Click

      If AccToolsSettings.UseCombinedReports = False Then
         If Me.dsMain.AccDocumentGoods.DefaultView.Count > 0 AndAlso Me.grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso Me.grdMainNoAutoSize.CurrentRowIndex >= 0 Then
            Dim Row As dsReports.AccDocumentGoodsRow = CType(Me.dsMain.AccDocumentGoods.DefaultView(Me.grdMainNoAutoSize.CurrentRowIndex).Row, dsReports.AccDocumentGoodsRow)
            ' Return if item is not defined
            If Row.ID > 0 Then
               ' IIf evaluates both branches and returns Object, hence the CType back to FormType.
               Dim FormTyp As LedgerShow.ShowDocEvent.FormType = CType(IIf(Row.Flags = 9990, LedgerShow.ShowDocEvent.FormType.SellFactor, LedgerShow.ShowDocEvent.FormType.Documnet), LedgerShow.ShowDocEvent.FormType)
               ' Raise Event
               RaiseEvent ShowDocument(Me, New LedgerShow.ShowDocEvent(Row.ID, Row.ItemID, FormTyp))
            End If
         End If
      End If
   End Sub

#End Region

   ''' <summary>
   ''' Selecting is done by sending the grid an Insert key, so it goes through the same path as
   ''' pressing Insert.
   ''' </summary>
   Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
      grdMainNoAutoSize.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
   End Sub

   ''' <summary>
   ''' Paper orientation 1, 2 and 3 map to A4 portrait, A4 landscape and custom. Any other value
   ''' leaves the dialog's default paper. "Print selected" is preselected only while the
   ''' selection-sum panel is visible.
   ''' </summary>
   Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
      Dim printer As New PrinterOptions
      With printer
         .cbUseAlternate.Enabled = True
         .cbMultiLine.Enabled = True
         .gbPrintRegion.Enabled = True
         .gbSortOn.Enabled = True
         Select Case AccToolsSettings.ReportPaperOrient
            Case 1
               .Paper = PrinterOptions.PaperType.A4Portrait
            Case 2
               .Paper = PrinterOptions.PaperType.A4Landscape
            Case 3
               .Paper = PrinterOptions.PaperType.Custom
         End Select
      End With
      If pnlSelectionSum.Visible Then printer.rbPrintSelected.IsChecked = True Else printer.rbPrintAll.IsChecked = True

      ' With fixed daily rows, multi-line printing is turned off, and fewer than 20 rows per page
      ' switches the paper to A4 landscape.
      If SharedData.AppConfig.Global.LedgerDailyRowsFixed Then
         printer.MultiLine = False
         If SharedData.AppConfig.Global.LedgerDailyRows < 20 Then printer.Paper = PrinterOptions.PaperType.A4Landscape
      End If

      ' When row numbers are shown per page, alternate row shading is switched off and the note
      ' explains why to the user.
      If SharedData.AppConfig.Global.BookShowRowInPage AndAlso printer.UseAlternate Then
         printer.UseAlternate = False
         printer.Note = "توجه: انتخاب همزمان «استفاده از زمینه متفاوت برای سطرهای زوج و فرد» و «نمایش ردیف در صفحه» مشکلاتی دارد. لذا گزینه مذکور از انتخاب خارج شده است."
      End If
      If printer.ShowDialog() = DialogResult.OK Then
         Dim CompanyNameAlign As String
         Dim AccNameAlign As String
         Dim DateRangeStr As String
         Dim SubAccountsAlign As String
         Dim CurrencyAlign As String

         Dim frmLedger As New LedgerPrint
         CompanyNameAlign = String.Empty
         AccNameAlign = String.Empty
         DateRangeStr = String.Empty
         SubAccountsAlign = String.Empty
         CurrencyAlign = String.Empty
         ' Sort
         If printer.rbSortAsDefault.IsChecked Then
            ' This changes the shared DefaultView sort, so the grid also shows the simpler order
            ' after printing with the default-sort option.
            Me.dsMain.AccDocumentGoods.DefaultView.Sort = "[DocDate], [Number], [ShowOrder], [ItemID]"
         End If

         ' The alignment and date-range strings are passed empty. The previous balances from
         ' LoadReport let the print form carry them into its totals.
         frmLedger.ShowReport(CompanyNameAlign, Me.dsMain.AccDocumentGoods, AccNameAlign, DateRangeStr, SubAccountsAlign, CurrencyAlign, printer, Me.SumCreditPrev, Me.SumDebitPrev, MdiParent, False, False, False, txtDescription.Text)
      End If
   End Sub

   Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
      Me.Close()
   End Sub

#Region " Weighted Mean "
   ''' <summary>
   ''' Builds one weighted-mean row for each selected ledger row, each with a date, a number and an
   ''' amount, then opens the ChequeWeightedMean form with them. More than 1000 selected rows are
   ''' refused, and more than 300 need the user's confirmation.
   ''' </summary>
   Private Sub btnWeightedMean_Click(sender As Object, e As EventArgs) Handles btnWeightedMean.Click
      ' Static, so the sell-factor date choice persists across clicks. With RepeatSelection set,
      ' later rows and later clicks reuse it without asking again.
      Static SelectionDialog As SelectSellFactorMeanDateType = Nothing
      Dim DocID As Long
      Dim DocLastNumber As Long
      Dim ItemType As Document.RelatedObjectType
      ' One PersianDate instance is reused for every row; each branch sets its value before the
      ' row is added.
      Dim ChequeDate As New PersianDate(Now.Date)
      Dim CWM As New dsReports.AccChequeWeightedMeanDataTable
      If Me.dsMain.AccDocumentGoods.Select("Selected").Length > 1000 Then
         AzMsgBox.Show("تعداد بیش از 1000 قلم برای راس گیری، به دلیل زمان‌بر بودن امکان ندارد!")
         Exit Sub
      End If
      If Me.dsMain.AccDocumentGoods.Select("Selected").Length > 300 Then
         If AzMsgBox.Show("تعداد بیش از 300 قلم برای راس گیری، زمان زیادی خواهد برد!" & vbCrLf & vbCrLf & "آیا ادامه می‌دهید و منتظر می‌مانید؟", "توجه نمایید", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
      End If

      WaitSpinner.Show(Me)
      Using Doc As New Document, SF As New SellFactor, ch As New Chicken
         If Me.grdMainNoAutoSize.IsAnySelected Then
            For Each Row In Me.dsMain.AccDocumentGoods.Select("Selected")
               System.Windows.Forms.Application.DoEvents()
               ' FindRelatedObject returns the type of object behind the item and sets DocID,
               ' which the sell-factor and chicken lookups use.
               ItemType = Doc.FindRelatedObject(CType(Row("ItemID"), Long), DocID)
               Select Case ItemType
                  Case Document.RelatedObjectType.ChequeIn, Document.RelatedObjectType.ChequeInCash, Document.RelatedObjectType.ChequeInReturn
                     ' Extract cheque info from description
                     If Not Common.FindChequeInfoFromItemDescription(CType(Row("Description"), String), DocLastNumber, ChequeDate) Then
                        ChequeDate.GeorgianValue = CDate(Row("DocDate"))
                        DocLastNumber = CType(Row("Number"), Int32)
                     End If
                  Case Document.RelatedObjectType.ChequeOut, Document.RelatedObjectType.ChequeOutCash, Document.RelatedObjectType.ChequeOutReturn
                     ' Extract cheque info from description
                     If Not Common.FindChequeInfoFromItemDescription(CType(Row("Description"), String), DocLastNumber, ChequeDate) Then
                        ChequeDate.GeorgianValue = CDate(Row("DocDate"))
                        DocLastNumber = CType(Row("Number"), Int32)
                     End If
                  Case Document.RelatedObjectType.SellFactor, Document.RelatedObjectType.SellFactorTrucks
                     Dim TrucksNO As String = ""
                     Dim OrderDate As Date = Nothing
                     Dim TrucksDate As Date = Nothing
                     If SelectionDialog Is Nothing OrElse SelectionDialog.RepeatSelection = False Then
                        If SelectionDialog Is Nothing Then SelectionDialog = New SelectSellFactorMeanDateType
                        ' This reads as (ShowDialog = OK) = False. On cancel, the row's own date
                        ' and number are used, and Exit Select leaves the type Select.
                        If SelectionDialog.ShowDialog = DialogResult.OK = False Then
                           ChequeDate.GeorgianValue = CDate(Row("DocDate"))
                           DocLastNumber = CType(Row("Number"), Int32)
                           Exit Select
                        End If
                     End If
                     Dim BuyTime As Short
                     Dim BuyTimeVal As Short
                     Dim SellTime As Short
                     Dim SellTimeVal As Short
                     ' BuyTime or SellTime codes 1 and 10 add the stored value as months, and
                     ' codes 2, 4, 6, 7 and 11 add it as days. Any other code leaves the base date
                     ' unchanged.
                     If SF.GetTrucksDateAndNumber(DocID, TrucksNO, TrucksDate, OrderDate, SellTimeVal, SellTime, BuyTimeVal, BuyTime) Then
                        Select Case SelectionDialog.UserSelection
                           Case SelectSellFactorMeanDateType.SelectTypes.OrderDate
                              ChequeDate.GeorgianValue = OrderDate
                           Case SelectSellFactorMeanDateType.SelectTypes.OrderDateBuyTime
                              ChequeDate.GeorgianValue = OrderDate
                              Select Case BuyTime
                                 Case 1, 10
                                    ChequeDate.Add("M", BuyTimeVal)
                                 Case 2, 4, 6, 7, 11
                                    ChequeDate.Add("D", BuyTimeVal)
                              End Select
                           Case SelectSellFactorMeanDateType.SelectTypes.OrderDateSellTime
                              ChequeDate.GeorgianValue = OrderDate
                              Select Case SellTime
                                 Case 1, 10
                                    ChequeDate.Add("M", SellTimeVal)
                                 Case 2, 4, 6, 7, 11
                                    ChequeDate.Add("D", SellTimeVal)
                              End Select
                           Case SelectSellFactorMeanDateType.SelectTypes.TruckDate
                              ChequeDate.GeorgianValue = TrucksDate
                           Case SelectSellFactorMeanDateType.SelectTypes.TruckDateBuyTime
                              ChequeDate.GeorgianValue = TrucksDate
                              Select Case BuyTime
                                 Case 1, 10
                                    ChequeDate.Add("M", BuyTimeVal)
                                 Case 2, 4, 6, 7, 11
                                    ChequeDate.Add("D", BuyTimeVal)
                              End Select
                           Case SelectSellFactorMeanDateType.SelectTypes.TruckDateSellTime
                              ChequeDate.GeorgianValue = TrucksDate
                              Select Case SellTime
                                 Case 1, 10
                                    ChequeDate.Add("M", SellTimeVal)
                                 Case 2, 4, 6, 7, 11
                                    ChequeDate.Add("D", SellTimeVal)
                              End Select
                           ' An unrecognised user selection falls back to truck date plus sell
                           ' time, the same as TruckDateSellTime.
                           Case Else
                              ChequeDate.GeorgianValue = TrucksDate
                              Select Case SellTime
                                 Case 1, 10
                                    ChequeDate.Add("M", SellTimeVal)
                                 Case 2, 4, 6, 7, 11
                                    ChequeDate.Add("D", SellTimeVal)
                              End Select
                        End Select
                        ' The truck number becomes the row number only if it parses as an integer
                        ' after ReversNumFromStandardText; otherwise the ledger row's Number is
                        ' kept.
                        If Not Integer.TryParse(Language.ReversNumFromStandardText(TrucksNO), DocLastNumber) Then DocLastNumber = CType(Row("Number"), Int32)
                     Else
                        ' اگر سند فاقد اسناد خروج باشد، تاریخ سند داده می‌شود
                        ChequeDate.GeorgianValue = CDate(Row("DocDate"))
                        DocLastNumber = CType(Row("Number"), Int32)
                     End If
                  Case Document.RelatedObjectType.Warehouse
                     ChequeDate.GeorgianValue = CDate(Row("DocDate"))
                     DocLastNumber = CType(Row("Number"), Int32)
                  Case Document.RelatedObjectType.Chikcen
                     Dim ChickenType As String = ""
                     Dim ChickenDate As Date = Nothing
                     Dim ChickenTime As Short
                     Dim ChickenTimeVal As Short
                     ' The last argument tells the lookup whether this row is on the debit side.
                     If ch.GetDateAndNumber(DocID, CBool(Row("Debit") > 0), ChickenType, ChickenDate, ChickenTime, ChickenTimeVal) Then
                        ChequeDate.GeorgianValue = ChickenDate
                        If Not Integer.TryParse(Language.ReversNumFromStandardText(ChickenType), DocLastNumber) Then DocLastNumber = CType(Row("Number"), Int32)
                     Else
                        ChequeDate.GeorgianValue = CDate(Row("DocDate"))
                        DocLastNumber = CType(Row("Number"), Int32)
                     End If
                  Case Else
                     ChequeDate.GeorgianValue = CDate(Row("DocDate"))
                     DocLastNumber = CType(Row("Number"), Int32)
               End Select
               ' The amount is the larger of Debit and Credit, since a ledger row normally carries
               ' its value on one side only. The display date uses the company's Shamsi setting,
               ' and the century is dropped when TarikhBaGharn is False.
               Dim Items As dsReports.AccChequeWeightedMeanRow = CWM.AddAccChequeWeightedMeanRow(DocLastNumber,
                                                                                                 ChequeDate.GeorgianValue,
                                                                                                 Math.Max(CType(Row("Debit"), Decimal), CType(Row("Credit"), Decimal)),
                                                                                                 CType(Row("Description"), String),
                                                                                                 False,
                                                                                                 ChequeDate.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), 0, 0, 0, 0)
               ' Colors are set to null so the weighted-mean form applies its own defaults.
               Items.SetForeColorNull()
               Items.SetBackColorNull()
            Next
         End If
         ' The results form opens without blocking, as a child of the same MDI parent. If no rows
         ' were selected it receives an empty table.
         Dim CWMFrm As New ChequeWeightedMean With {.MdiParent = Me.MdiParent}
         CWMFrm.Show(CWM)
         WaitSpinner.Hide()
      End Using
   End Sub

#End Region

End Class
