' Prepares and prints an invoice form. On load, it picks a stored layout definition for the
' invoice type, or loads defaults when none matches. It then fills header strings for warehouse or
' order numbers and tax-registration status, and sizes the on-screen paper panel. ApplyOptions
' reflows the layout: it lifts the buyer block when the seller block is hidden, and shrinks the
' item table to the invoice's row count, moving the summary block up through MoveUpSummary.
' Printing maps the paper size in millimetres to a printer paper kind. Each printed page is
' whichever page cbPageNumber selects, and PrintPage advances that index to move through the
' range.
Imports System.Drawing.Printing
Imports AccWin.AccTools
Imports AccWinData

Partial Public Class FactorPrint
    Inherits BaseFormRad

    Private Sub FactorPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When DefineFactor is off, the font and save buttons are taken off the toolbar, so only
        ' define mode can change and store layouts.
        If Not DefineFactor Then
            ToolStrip1.Items.Remove(miFonts)
            ToolStrip1.Items.Remove(btnSave)
        End If
        ' The filter string is built from the integer of DefineType plus DefineTypeAdd; for
        ' example 3 and 10 give "Type=13". If nothing matches, or there are no definitions at all,
        ' LoadDefalts(1) is used. Otherwise the first matching row becomes the active definition.
        If dsDefinition.Count <= 0 Then
            LoadDefalts(1)
        Else
            Dim MyRows As DataRow() = dsDefinition.Select("Type=" & CType(DefineType, Integer) + DefineTypeAdd)
            If MyRows.Length <= 0 Then
                LoadDefalts(1)
            Else
                ActiveID = CType(MyRows(0).Item("ID"), Long)
                FormDefinition = CStr(dsDefinition.FindByID(ActiveID).Description.Trim)
            End If
        End If

        ' A stored colour with zero alpha is fully transparent, so in that case the form keeps its
        ' own background.
        If Drawing.Color.FromArgb(SharedData.AppConfig.Visuals.Background.Color1).A <> 0 Then BackColor = Color.FromArgb(SharedData.AppConfig.Visuals.Background.Color1)
        Text = "چاپ " & Common.FactorFormName(MainRow.Type, 1)
        If SharedData.AppConfig.Factor.PrintFormNums Then
            Using wh As New Warehouse
                ' A null FromWarehouse gives the fixed "none" text. True takes the number of the
                ' invoice's warehouse as the origin. False looks up the destination number by
                ' invoice ID instead.
                If MainRow.IsFromWarehouseNull OrElse MainRow.FromWarehouse Then
                    If Not MainRow.IsFromWarehouseNull AndAlso MainRow.FromWarehouse Then
                        'انبار مبداء
                        CreatedFrom = wh.GetNumberWarehouseByID(MainRow.WarehouseID)
                    Else
                        CreatedFrom = "ندارد"
                    End If
                Else
                    'انبار مقصد
                    CreatedTo = wh.GetNumberWarehouseByFactorID(MainRow.ID)
                End If
            End Using
            ' A positive order reference overwrites CreatedFrom with the order number, even if a
            ' warehouse number was just set.
            If MainRow.OrderID > 0 Then
                'شماره سفارش 
                Using SFact As New SellFactor
                    CreatedFrom = SFact.GetNumberByID(MainRow.OrderID)
                End Using
            End If
        End If
        If SharedData.AppConfig.Factor.PrintTaxs Then
            ' Any tax status outside these four values leaves TaxIns as it was.
            Select Case CType(MainRow.TaxIns, Global.Tools.Tax.InsStatus)
                Case Global.Tools.Tax.InsStatus.InsMain
                    TaxIns = "اصلی"
                Case Global.Tools.Tax.InsStatus.InsModify
                    TaxIns = "اصلاحی"
                Case Global.Tools.Tax.InsStatus.InsCancel
                    TaxIns = "ابطالی"
                Case Global.Tools.Tax.InsStatus.InsReturn
                    TaxIns = "برگشتی"
            End Select
            Using FClass As New Factor
                ' Three outcomes: sent successfully, never sent (no TaxUID or an empty Guid), or
                ' sent without a successful result.
                If FClass.TaxSendSuccess(MainRow.ID) Then TaxStatus = "ثبت موفق در مودیان" _
                    Else If MainRow.IsTaxUIDNull OrElse MainRow.TaxUID = Guid.Empty Then TaxStatus = "به مودیان ارسال نشده" _
                    Else TaxStatus = "ثبت در مودیان بدون نتیجه موفق"
                TaxStatus &= "(" & FClass.GetStatus(MainRow.ID) & ")"
                ' An empty status from GetStatus would leave a trailing "()", which is cut off;
                ' for example "X()" becomes "X".
                If TaxStatus.EndsWith("()") Then TaxStatus = TaxStatus.Substring(0, TaxStatus.Length - 2)
                ' The referenced invoice's number is looked up only for a present, positive IrID.
                If Not MainRow.IsIrIDNull AndAlso MainRow.IrID > 0 Then IrNumber = FClass.GetNumberByID(MainRow.IrID)
            End Using
        End If
        PrintDocument1.DocumentName = Common.FactorFormName(MainRow.Type, 1) & MainRow.Number
        ' The form is maximised before SetPictureSize, because that method compares the panel
        ' against the final ClientSize.
        WindowState = FormWindowState.Maximized
        ApplyOptions()
        SetPictureSize()
        SetAutoZoomRatio()
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The page range the dialog offers runs from 1 to PageCount, and both ends are preset to
        ' the full range.
        PrintDialog1.AllowCurrentPage = True
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.PrinterSettings.FromPage = 1
        PrintDialog1.PrinterSettings.MinimumPage = 1
        PrintDialog1.PrinterSettings.MaximumPage = PageCount
        PrintDialog1.PrinterSettings.ToPage = PageCount

        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False

        ' Paper dimensions are in millimetres. Only exact A5, A4 and A3 sizes, plus the landscape
        ' forms of A5 and A4, map to a standard kind.
        Dim PK As PaperKind = System.Drawing.Printing.PaperKind.A4
        If Paper.Width = 148 AndAlso Paper.Height = 210 Then
            PK = PaperKind.A5
            PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        ElseIf Paper.Width = 210 AndAlso Paper.Height = 148 Then
            PK = PaperKind.A5
            PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = True
        ElseIf Paper.Width = 210 AndAlso Paper.Height = 297 Then
            PK = PaperKind.A4
            PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        ElseIf Paper.Width = 297 AndAlso Paper.Height = 210 Then
            PK = PaperKind.A4
            PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = True
        ElseIf Paper.Width = 297 AndAlso Paper.Height = 420 Then
            PK = PaperKind.A3
            PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        Else
            PK = PaperKind.Custom
            ' PaperSize takes hundredths of an inch, so millimetres are scaled by 100/25.4; for
            ' example 80 mm gives CInt(314.96) = 315.
            PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(Paper.Width * 100 / 25.4), CInt(Paper.Height * 100 / 25.4))
            PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        End If
        ' The first printer-reported size of the chosen kind replaces the default. For Custom, a
        ' printer entry of kind Custom would replace the size built above.
        For Each pSize As PaperSize In PrintDialog1.PrinterSettings.PaperSizes
            If pSize.Kind = PK Then
                PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = pSize
                Exit For
            End If
        Next
        ' Auto print skips the dialog and prints with the settings prepared above.
        If IsAutoPrint Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.Print()
        Else
            If PrintDialog1.ShowDialog = DialogResult.OK Then
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                ' The preview page is set to the first page to print, because PrintPage draws
                ' whatever page cbPageNumber shows. AllPages starts at index 0, and pages 3–5
                ' start at index 2. CurrentPage keeps the displayed page.
                Select Case PrintDocument1.PrinterSettings.PrintRange
                    Case PrintRange.AllPages
                        If cbPageNumber.SelectedIndex <> 0 Then
                            cbPageNumber.SelectedIndex = 0
                        End If
                    Case PrintRange.SomePages
                        If cbPageNumber.SelectedIndex = PrintDialog1.PrinterSettings.FromPage - 1 Then Exit Select
                        cbPageNumber.SelectedIndex = PrintDialog1.PrinterSettings.FromPage - 1
                    Case PrintRange.CurrentPage
                End Select
                PrintDocument1.Print()
            End If
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' DrawItems renders the page currently selected in cbPageNumber onto the printer graphics.
        DrawItems(e.Graphics, False)
        ' Printing stops once the index reaches the last wanted page. For pages 3–5 the indexes 2,
        ' 3 and 4 print, and 4 < 4 ends the job. The combo box is left on the last printed page.
        Select Case PrintDocument1.PrinterSettings.PrintRange
            Case PrintRange.AllPages
                e.HasMorePages = cbPageNumber.SelectedIndex < PageCount - 1
            Case PrintRange.SomePages
                e.HasMorePages = cbPageNumber.SelectedIndex < PrintDocument1.PrinterSettings.ToPage - 1
            Case PrintRange.CurrentPage
                e.HasMorePages = False
        End Select
        If e.HasMorePages Then cbPageNumber.SelectedIndex += 1
    End Sub

    Public Sub SetLocations()
        pnlPaper.Refresh()
    End Sub

    ''' <summary>
    ''' The panel size in pixels is millimetres × DPM × ZoomRatio; for example 210 mm at DPM 4 and
    ''' zoom 1 gives 840 px.
    ''' </summary>
    Public Sub SetPictureSize()
        pnlPaper.Width = CInt(Paper.Width * DPM * ZoomRatio)
        pnlPaper.Height = CInt(Paper.Height * DPM * ZoomRatio)
        ' The panel is centred in pnlMain only when it fits the client area; otherwise it is
        ' pinned to the edge so scrolling starts at the top left. With pnlMain 1000 px wide and
        ' the panel 840 px, Left becomes 80.
        If pnlPaper.Width > ClientSize.Width Then
            pnlPaper.Left = 0
        Else
            pnlPaper.Left = CInt((pnlMain.Width - pnlPaper.Width) / 2)
            If pnlPaper.Left <> CInt((pnlMain.Width - pnlPaper.Width) / 2) Then
                pnlPaper.Left = CInt((pnlMain.Width - pnlPaper.Width) / 2)
            End If
            ' The clamp covers pnlMain being narrower than the panel while ClientSize is wider.
            If pnlPaper.Left < 0 Then pnlPaper.Left = 0
        End If
        If pnlPaper.Height > ClientSize.Height Then
            pnlPaper.Top = 0
        Else
            pnlPaper.Top = CInt((pnlMain.Height - pnlPaper.Height) / 2)
            If pnlPaper.Top <> CInt((pnlMain.Height - pnlPaper.Height) / 2) Then
                pnlPaper.Top = CInt((pnlMain.Height - pnlPaper.Height) / 2)
            End If
            If pnlPaper.Top < 0 Then pnlPaper.Top = 0
        End If
    End Sub

    Private Sub ApplyOptions()
        ' In define mode the stored layout is shown unchanged.
        If DefineFactor Then Exit Sub
        With ActiveFactor
            Dim CorrectHeight As Integer = 0
            ' If the seller block is not printed, every buyer field rises by the seller block's
            ' height, taking over its space. Otherwise the shift is 0.
            If Not SharedData.AppConfig.Factor.PrintSeller Then CorrectHeight = .SellerLoc.Height
            .BuyerLoc.Y -= CorrectHeight
            .BuyerTitleLblLoc.Y -= CorrectHeight
            .BuyerTitleLoc.Y -= CorrectHeight
            .BuyerFinancialCodeLblLoc.Y -= CorrectHeight
            .BuyerFinancialCodeLoc.Y -= CorrectHeight
            .BuyerAddressLblLoc.Y -= CorrectHeight
            .BuyerAddressLoc.Y -= CorrectHeight
            .BuyerTelLblLoc.Y -= CorrectHeight
            .BuyerTelLoc.Y -= CorrectHeight
            .BuyerFaxLblLoc.Y -= CorrectHeight
            .BuyerFaxLoc.Y -= CorrectHeight
            .BuyerEmailLblLoc.Y -= CorrectHeight
            .BuyerEmailLoc.Y -= CorrectHeight
            .BuyerWebLblLoc.Y -= CorrectHeight
            .BuyerWebLoc.Y -= CorrectHeight
            .BuyerPostiLblLoc.Y -= CorrectHeight
            .BuyerPostiLoc.Y -= CorrectHeight
            .BuyerShenasLblLoc.Y -= CorrectHeight
            .BuyerShenasLoc.Y -= CorrectHeight

            .DetailLoc = .Margin
            .DetailLoc.Y = .BuyerLoc.Bottom
            .DetailLoc.X = 0
            ' The item table fills the space below the buyer block, less the heights of the
            ' summary, the payable-in-words line, the description and the seller signature.
            .DetailLoc.Height = .Margin.Height - .DetailLoc.Top - .SummaryLoc.Height - .PayableAlphabetLoc.Height - .DescriptionLoc.Height - .SellerSignLoc.Height

            ' Unless full-page printing is set, the table is cut to its title plus one row per
            ' detail line. Some formats reserve one extra row: format 0 follows UseNewTax, formats
            ' 1, 2 and 5 never do, and all others do. For example, title 30, 4 lines, an extra row
            ' and ItemHeight 20 give 30 + 5 × 20 = 130, capped by the available height.
            If Not SharedData.AppConfig.Factor.PrintFullPage AndAlso Not DefineFactor Then
                Dim AddItem As Boolean
                If .PrintFormat = 0 Then
                    AddItem = SharedData.AppConfig.Factor.UseNewTax
                ElseIf .PrintFormat = 1 OrElse .PrintFormat = 2 OrElse .PrintFormat = 5 Then
                    AddItem = False
                Else
                    AddItem = True
                End If
                .DetailLoc.Height = Math.Min(.DetailLoc.Height, .DetailTitleHeight + (MainRow.GetViwAccFactorDetailRows.Length + CInt(IIf(AddItem, 1, 0))) * .ItemHeight)

                If SharedData.AppConfig.Factor.ShowSignAllPage Then
                    .DetailLoc.Height -= .SellerSignLoc.Height
                End If
                ' The summary moves up by the gap minus 1. With SummaryLoc.Top at 600 and the
                ' table bottom at 400 it moves 199, so its top lands at 401, directly below the
                ' table.
                MoveUpSummary(.SummaryLoc.Top - .DetailLoc.Bottom - 1)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Every summary and signature field shifts by the same amount, which keeps their relative
    ''' layout.
    ''' </summary>
    Private Sub MoveUpSummary(ByVal MoveUp As Integer)
        With ActiveFactor
            .SummaryLoc.Y -= MoveUp
            .SumLblLoc.Y -= MoveUp
            .SumLoc.Y -= MoveUp
            .AvarezLblLoc.Y -= MoveUp
            .AvarezLoc.Y -= MoveUp

            .DiscontTotalLoc.Y -= MoveUp
            .DiscontTotalLblLoc.Y -= MoveUp
            .HamlLblLoc.Y -= MoveUp
            .HamlLoc.Y -= MoveUp
            .PrePayLblLoc.Y -= MoveUp
            .PrePayLoc.Y -= MoveUp
            .DiscontLblLoc.Y -= MoveUp
            .DiscontLoc.Y -= MoveUp

            .PayableLblLoc.Y -= MoveUp
            .PayableLoc.Y -= MoveUp

            .ValueSumLoc.Y -= MoveUp

            .SellTypeLblLoc.Y -= MoveUp
            .SellTypeLoc.Y -= MoveUp

            ' The payable-in-words and description fields move only when they sit below the
            ' table's top. Any placed above the table stay where they are.
            If .PayableAlphabetLoc.Y > .DetailLoc.Y Then .PayableAlphabetLoc.Y -= MoveUp

            If .DescriptionLblLoc.Y > .DetailLoc.Y Then .DescriptionLblLoc.Y -= MoveUp
            If .DescriptionLoc.Y > .DetailLoc.Y Then .DescriptionLoc.Y -= MoveUp

            .SellerSignLoc.Y -= MoveUp
            .BuyerSignLoc.Y -= MoveUp
        End With
    End Sub
End Class
