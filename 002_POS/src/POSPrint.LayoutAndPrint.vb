' Lays out and prints a point-of-sale receipt on an 80 mm roll. LoadDefaults and LoadDefaultsType2
' fill ActivePOS with millimetre rectangles, column widths and fonts for each receipt region, and
' the load handler falls back to LoadDefaults when no stored definition exists. Outside definition
' mode, ApplyOptions fits the item table to the current row count and uses MoveUpSummary to shift
' every region below it, so the summary follows the table. SetPictureSize turns the paper's
' millimetres into a preview panel scaled by DPM and ZoomRatio, and the print button converts the
' same millimetres to hundredths of an inch for the printer. Printing goes through PrintDocument1,
' whose page handler draws everything onto one page.
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWinData

Partial Public Class POSPrint
    Inherits AccWin.AccTools.BaseForm

#If False Then
    ''' <summary>
    ''' The #If False directive keeps this constant out of the build; its expression is pixels per
    ''' millimetre at 96 dpi (96 / 25.4, about 3.78), the kind of factor SetPictureSize multiplies
    ''' millimetres by.
    ''' </summary>
    Const DPM As Double = 1 / 25.4 * 96
#End If

    ''' <summary>
    ''' On close, the status help text is cleared and the shared configuration is written back
    ''' through Save(0).
    ''' </summary>
    Private Sub POSPrint_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        tspHelp.Text = ""
        ' SharedData.AppConfig is replaced by a newly constructed AccConfigurationValues before
        ' saving, so Save(0) stores that new instance, and the With block after it assigns no POS
        ' values.
        SharedData.AppConfig = New AccConfigurationValues
        With SharedData.AppConfig.POS
        End With
        SharedData.AppConfig.Save(0)
    End Sub
    ''' <summary>
    ''' Alternative layout that puts the logo in the top right corner beside the seller name instead
    ''' of centring it above. Vertical positions are written as sums of the heights of the regions
    ''' above, so changing one height means updating every later sum.
    ''' </summary>
    Private Sub LoadDefaultsType2()
        With ActivePOS
            Paper.Width = 80
            Paper.Height = 500 * 10 + 8 'سایز پایان: 8 میلی متر و طول لوله 5 متر
            .ShowFlag = POSPrintFlags.ShowLogo Or _
                        POSPrintFlags.ShowSellerName Or _
                        POSPrintFlags.ShowFactorNo Or _
                        POSPrintFlags.ShowDate Or _
                        POSPrintFlags.ShowTime Or _
                        POSPrintFlags.ShowDebitName Or _
                        POSPrintFlags.ShowTitle Or _
                        POSPrintFlags.ShowNetPrice Or _
                        POSPrintFlags.ShowTotalPrice Or _
                        POSPrintFlags.ShowRequest Or _
                        POSPrintFlags.ShowPayable Or _
                        POSPrintFlags.ShowNote1 Or _
                        POSPrintFlags.ShowNote2 Or _
                        POSPrintFlags.ShowNote3 Or _
                        POSPrintFlags.ShowNoteEnd

            .Margin = New Rectangle(4, 4, 72, 3276)

            ' The logo takes x 52 to 72 and the seller name x 0 to 52, so the two share the first
            ' 20 mm side by side.
            .LogoLoc = New Rectangle(52, 0, 20, 20)
            .SellerNameLoc = New Rectangle(0, 0, 52, 20)

            ' Labels sit to the right of their values: number and debit occupy the right half and
            ' date and time the left half, on rows starting at 21 and 28.
            .NumberLblLoc = New Rectangle(50, 21, 21, 7)
            .NumberLoc = New Rectangle(35, 21, 15, 7)
            .DebitLblLoc = New Rectangle(50, 28, 21, 7)
            .DebitLoc = New Rectangle(35, 28, 15, 7)
            .DateLblLoc = New Rectangle(26, 21, 13, 7)
            .DateLoc = New Rectangle(0, 21, 26, 7)
            .TimeLblLoc = New Rectangle(25, 28, 13, 7)
            .TimeLoc = New Rectangle(0, 28, 26, 7)

            .BuyerTitleLblLoc = New Rectangle(0, 29, 52, 1)

            .BuyerTitleLoc = New Rectangle(0, 29, 20, 1)
            ' The table starts at 36 (the header rows end at 28 + 7 = 35, plus 1) with a 21 mm
            ' height, and the summary starts at 29 + 7 + 22 = 58, leaving 1 mm after the table.
            .DetailLoc = New Rectangle(0, 29 + 7, 72, 21)

            .DetailTitleHeight = 7
            .ItemHeight = 7

            ' These widths add up to 22 + 17 + 0 + 11 + 17 = 67, and with the 5 mm that
            ' CalculateDetailRec reserves this is exactly 72, so that routine leaves them
            ' unchanged for this layout.
            .TotalPriceWidth = 22
            .NetPriceWidth = 17
            .UnitWidth = 0
            .ValueWidth = 11
            .TitleWidth = 17
            .CodeWidth = 0

            ' SumWidth splits each summary row: values take x 0 to 30 and labels x 30 to 60.
            .SumWidth = 30

            'App Level
            .SummaryLoc = New Rectangle(0, 29 + 7 + 22, 72, 28)
            .SumLblLoc = New Rectangle(.SumWidth, 29 + 7 + 22, 30, 7)
            .SumLoc = New Rectangle(0, 29 + 7 + 22, .SumWidth, 7)
            .DiscontLblLoc = New Rectangle(.SumWidth, 29 + 7 + 22 + 7, 30, 7)
            .DiscontLoc = New Rectangle(0, 29 + 7 + 22 + 7, .SumWidth, 7)
            .PayPosLblLoc = New Rectangle(.SumWidth, 29 + 7 + 22 + 21, 30, 7)
            .PayPosLoc = New Rectangle(0, 29 + 7 + 22 + 21, .SumWidth, 7)
            ' The summary rows run sum at 58, discount at 65, payable at 72 and PayPos at 79, so
            ' payable sits above PayPos even though it is declared after it.
            .PayableLblLoc = New Rectangle(.SumWidth, 29 + 7 + 22 + 14, 30, 7)
            .PayableLoc = New Rectangle(0, 29 + 7 + 22 + 14, .SumWidth, 7)

            ' The description row starts 1 mm below the 28 mm summary block, at 87, with its 15 mm
            ' label against the right edge.
            .DescriptionLblLoc = New Rectangle(72 - 15, 29 + 7 + 22 + 28 + 1, 15, 7)
            .DescriptionLoc = New Rectangle(0, 29 + 7 + 22 + 28 + 1, 72 - 15, 7)

            .PayableAlphabetLoc = New Rectangle(0, 29 + 7 + 22 + 28 + 8, 72, 9)
            ' Note1 (from x 41) and Note2 (up to x 45) share the row at 103, Note3 follows at 121
            ' and NoteEnd at 129.
            .Note1Loc = New Rectangle(72 - 31, 29 + 7 + 22 + 28 + 8 + 9, 31, 17)
            .Note2Loc = New Rectangle(0, 29 + 7 + 22 + 28 + 8 + 9, 72 - 27, 17)
            .Note3Loc = New Rectangle(0, 29 + 7 + 22 + 28 + 8 + 9 + 18, 72, 8)
            .NoteEndLoc = New Rectangle(0, 29 + 7 + 22 + 28 + 8 + 9 + 18 + 9 - 1, 72, 9)

            .TitleFont = New Font("B Titr", 14, FontStyle.Bold, GraphicsUnit.Point)
            .LableFont = New Font("B Nazanin", 12, FontStyle.Bold, GraphicsUnit.Point)
            .ValueFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .SellerNameFont = New Font("IranNastaliq", 28, FontStyle.Regular, GraphicsUnit.Point)
            .BuyerNameFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .DetailTitleFont = New Font("B Titr", 10, FontStyle.Bold, GraphicsUnit.Point)
            .DetailTextFont = New Font("B Koodak", 11, FontStyle.Bold, GraphicsUnit.Point)
            .DetailDigitFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .SummaryTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
            .SummaryDigitFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .PayableTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
            .PayableDigitFont = New Font("B Yekan", 14, FontStyle.Bold, GraphicsUnit.Point)
            .PayableAlphabetFont = New Font("B Traffic", 18, FontStyle.Regular, GraphicsUnit.Point)

            .DescriptionLblFont = New Font("B Titr", 9, FontStyle.Bold, GraphicsUnit.Point)
            .DescriptionFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .Note1Font = New Font("IranNastaliq", 24, FontStyle.Regular, GraphicsUnit.Point)
            .Note2Font = New Font("B Titr", 14, FontStyle.Bold, GraphicsUnit.Point)
            .Note3Font = New Font("B Sina", 14, FontStyle.Bold, GraphicsUnit.Point)
            .NoteEndFont = New Font("B Yekan", 20, FontStyle.Regular, GraphicsUnit.Point)

            ' The logo path comes from the shared POS configuration, so either layout prints
            ' whatever logo file is configured there.
            .LogoFile = SharedData.AppConfig.POS.POSLogoFile
        End With
    End Sub
    ''' <summary>
    ''' Default layout used by POSPrint_Load when no stored definition exists: a centred logo, the
    ''' seller name across the full width, a four-field header, the item table, and a summary block
    ''' followed by notes, all in millimetres.
    ''' </summary>
    Private Sub LoadDefaults()
        With ActivePOS
            Paper.Width = 80
            Paper.Height = 500 * 10 + 8 'سایز پایان: 8 میلی متر و طول لوله 5 متر
            .ShowFlag = POSPrintFlags.ShowLogo Or _
                        POSPrintFlags.ShowSellerName Or _
                        POSPrintFlags.ShowFactorNo Or _
                        POSPrintFlags.ShowDate Or _
                        POSPrintFlags.ShowTime Or _
                        POSPrintFlags.ShowDebitName Or _
                        POSPrintFlags.ShowTitle Or _
                        POSPrintFlags.ShowNetPrice Or _
                        POSPrintFlags.ShowTotalPrice Or _
                        POSPrintFlags.ShowRequest Or _
                        POSPrintFlags.ShowPayable Or _
                        POSPrintFlags.ShowNote1 Or _
                        POSPrintFlags.ShowNote2 Or _
                        POSPrintFlags.ShowNote3 Or _
                        POSPrintFlags.ShowNoteEnd

            ' Left and top margins of 4 mm with a 72 mm width leave 4 mm on each side of the 80 mm
            ' paper; btnPrint_Click uses the left value for both side margins and the top value
            ' for both vertical ones.
            .Margin = New Rectangle(4, 4, 72, 3276)

            ' The 24 mm logo is centred at x 24 to 48 of 72, and the seller name row (13 to 30)
            ' spans the full width across the logo's lower part.
            .LogoLoc = New Rectangle(24, 0, 24, 24)
            .SellerNameLoc = New Rectangle(0, 13, 72, 17)

            ' Header rows at 28 and 35 put TimeLoc's bottom at 42, which ApplyOptions and
            ' CalculateDetailRec use to place the item table at 43.
            .NumberLblLoc = New Rectangle(50, 28, 21, 7)
            .NumberLoc = New Rectangle(35, 28, 15, 7)
            .DebitLblLoc = New Rectangle(50, 35, 20, 7)
            .DebitLoc = New Rectangle(35, 35, 15, 7)
            .DateLblLoc = New Rectangle(25, 28, 14, 7)
            .DateLoc = New Rectangle(0, 28, 26, 7)
            .TimeLblLoc = New Rectangle(25, 35, 14, 7)
            .TimeLoc = New Rectangle(0, 35, 26, 7)

            .BuyerTitleLblLoc = New Rectangle(0, 29, 52, 1)

            .BuyerTitleLoc = New Rectangle(0, 29, 20, 1)
            ' The 4000 mm height is only a starting value; when DefinePOS is off, ApplyOptions
            ' recomputes DetailLoc from the row count before the summary is placed.
            .DetailLoc = New Rectangle(0, 29 + 13 + 1, 72, 4000)

            .DetailTitleHeight = 7
            .ItemHeight = 7

            ' The unit and code columns are given zero width, so they take no space in the table.
            .TotalPriceWidth = 22
            .NetPriceWidth = 17
            .UnitWidth = 0
            .ValueWidth = 10
            .TitleWidth = 20
            .CodeWidth = 0

            .SumWidth = 30
            'App Level
            .SummaryLoc = New Rectangle(0, 65, 72, 21)
            ' The summary block spans 65 to 86 (height 21): sum at 65, discount at 72, payable at
            ' 79, and PayPos at 86 with only 2 mm height.
            .SumLblLoc = New Rectangle(.SumWidth, 65, 30, 7)
            .SumLoc = New Rectangle(0, 65, .SumWidth, 7)
            .DiscontLblLoc = New Rectangle(.SumWidth, 72, 30, 7)
            .DiscontLoc = New Rectangle(0, 72, .SumWidth, 7)
            .PayPosLblLoc = New Rectangle(.SumWidth, 86, 30, 2)
            .PayPosLoc = New Rectangle(0, 86, .SumWidth, 2)
            .PayableLblLoc = New Rectangle(.SumWidth, 79, 30, 7)
            .PayableLoc = New Rectangle(0, 79, .SumWidth, 7)

            ' Description and PayableAlphabet get 2 mm heights here, and ApplyOptions subtracts
            ' both heights when it sizes the table, so small values leave more room for rows.
            .DescriptionLblLoc = New Rectangle(72 - 15, 86, 15, 2)
            .DescriptionLoc = New Rectangle(0, 86, 72 - 15, 2)
            .PayableAlphabetLoc = New Rectangle(0, 87, 72, 2)
            ' The notes stack downward: Note1 from 87 to 103, Note2 from 103 to 112, Note3 from
            ' 111 to 118 and NoteEnd from 120 to 127; MoveUpSummary shifts all of them together
            ' with the summary.
            .Note1Loc = New Rectangle(0, 87, 72, 16)
            .Note2Loc = New Rectangle(0, 103, 72, 9)
            .Note3Loc = New Rectangle(0, 111, 72, 7)
            .NoteEndLoc = New Rectangle(0, 120, 72, 7)

            .TitleFont = New Font("B Titr", 14, FontStyle.Bold, GraphicsUnit.Point)
            .LableFont = New Font("B Nazanin", 12, FontStyle.Bold, GraphicsUnit.Point)
            .ValueFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .SellerNameFont = New Font("B Titr", 18, FontStyle.Bold, GraphicsUnit.Point)
            .BuyerNameFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .DetailTitleFont = New Font("B Titr", 10, FontStyle.Bold, GraphicsUnit.Point)
            .DetailTextFont = New Font("B Nazanin", 12, FontStyle.Bold, GraphicsUnit.Point)
            .DetailDigitFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .SummaryTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
            .SummaryDigitFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .PayableTextFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
            .PayableDigitFont = New Font("B Yekan", 14, FontStyle.Bold, GraphicsUnit.Point)
            .PayableAlphabetFont = New Font("B Koodak", 14, FontStyle.Bold, GraphicsUnit.Point)

            .DescriptionLblFont = New Font("B Titr", 9, FontStyle.Bold, GraphicsUnit.Point)
            .DescriptionFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)

            .Note1Font = New Font("IranNastaliq", 28, FontStyle.Regular, GraphicsUnit.Point)
            .Note2Font = New Font("B Titr", 14, FontStyle.Bold, GraphicsUnit.Point)
            .Note3Font = New Font("Tahoma", 12, FontStyle.Regular, GraphicsUnit.Point)
            .NoteEndFont = New Font("B Yekan", 21, FontStyle.Regular, GraphicsUnit.Point)


            .LogoFile = SharedData.AppConfig.POS.POSLogoFile
        End With
    End Sub
    ''' <summary>
    ''' Hides editing tools unless in definition mode, loads the stored layout or the defaults,
    ''' names the print document and lays out the preview.
    ''' </summary>
    Private Sub POSPrint_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not DefinePOS Then
            ToolStrip1.Items.Remove(miFonts)
            ToolStrip1.Items.Remove(btnSave)
        End If

        ' Only the first definition row is used: its trimmed Description goes to FormDefinition;
        ' otherwise LoadDefaults fills ActivePOS.
        If dsDefinition.Count > 0 Then
            FormDefinition = dsDefinition(0).Description.Trim
        Else
            LoadDefaults()
        End If

        Me.Text = "چاپ " & SharedData.AppConfig.POS.POSName
        ' The POS name and MainRow.Number are concatenated with no separator to form the print
        ' document's name.
        PrintDocument1.DocumentName = SharedData.AppConfig.POS.POSName & MainRow.Number

        ' The form is maximised before sizing so that SetPictureSize compares the panel against
        ' the full client area.
        Me.WindowState = FormWindowState.Maximized
        ' ApplyOptions must run after the definition or the defaults are loaded, because it
        ' rewrites positions already held in ActivePOS.
        ApplyOptions()
        SetPictureSize()
        SetAutoZoomRatio()
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Checks for a default printer, prepares single-page settings with the receipt's paper size
    ''' and margins, then prints directly or after the print dialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' A missing printer is detected by searching the text of PrinterSettings.ToString for this
        ' phrase; in that case only the message box is shown.
        If PrintDocument1.PrinterSettings.ToString.Contains("Default printer is not set") Then
            FenletorLib.AzMsgBox.Show("هيچ چاپگري نصب نشده است يا <RED>«چاپگر پيش فرض»</RED> مشخص نشده است.")
        Else
            ' The receipt is always one page, so the page range is fixed at 1 to 1 and the
            ' selection and page-range choices are turned off.
            PrintDialog1.AllowCurrentPage = True
            PrintDialog1.AllowSelection = False
            PrintDialog1.AllowSomePages = False

            PrintDialog1.PrinterSettings.FromPage = 1
            PrintDialog1.PrinterSettings.MinimumPage = 1
            PrintDialog1.PrinterSettings.MaximumPage = 1
            PrintDialog1.PrinterSettings.ToPage = 1

            PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False

            Dim PaperKindID As PaperKind = PaperKind.Custom
            PaperKindID = PaperKind.Custom

            ' PaperSize takes hundredths of an inch: 80 mm becomes CInt(80 * 100 / 25.4) = 315,
            ' and 5008 mm becomes 19717.
            PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(Paper.Width * 100 / 25.4), CInt(Paper.Height * 100 / 25.4))

            PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
            ' If the printer lists any size whose Kind is Custom, the first such entry replaces
            ' the size built above, so the computed size remains only when the printer lists none.
            For Each ps As PaperSize In PrintDialog1.PrinterSettings.PaperSizes
                If ps.Kind = PaperKindID Then
                    PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = ps
                    Exit For
                End If
            Next

            PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
            ' Margins are also in hundredths of an inch: 4 mm gives CInt(15.75) = 16.
            PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Left = CInt(Me.ActivePOS.Margin.Left * 100 / 25.4)
            PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Right = CInt(Me.ActivePOS.Margin.Left * 100 / 25.4)
            PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Top = CInt(Me.ActivePOS.Margin.Top * 100 / 25.4)
            PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Bottom = CInt(Me.ActivePOS.Margin.Top * 100 / 25.4)

            ' When _DirectPrint is set, OrElse skips ShowDialog entirely and printing uses the
            ' prepared settings.
            If (_DirectPrint OrElse PrintDialog1.ShowDialog() = DialogResult.OK) Then
                ' Copying the dialog's settings onto PrintDocument1 carries the size and margins
                ' over; Print then raises PrintPage.
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument1.Print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' ZoomRatio is saved and restored around DrawItems, so any zoom change made while drawing for
    ''' the printer leaves the on-screen preview as it was; HasMorePages = False ends the job after
    ''' this single page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim OldZoom As Single = ZoomRatio
        DrawItems(e.Graphics, False)
        ZoomRatio = OldZoom
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Refresh forces the paper panel to repaint at once.
    ''' </summary>
    Public Sub SetLocations()
        pnlPaper.Refresh()
    End Sub

    ''' <summary>
    ''' Sizes the preview panel from the paper's millimetres times DPM and ZoomRatio, adding 2
    ''' pixels of width, then centres it inside pnlMain, pinning it to the left or top edge when it
    ''' is larger than the form's client area.
    ''' </summary>
    Public Sub SetPictureSize()
        pnlPaper.Width = Paper.Width * DPM * ZoomRatio + 2
        pnlPaper.Height = Paper.Height * DPM * ZoomRatio

        ' Width is compared with the form's client area but centred within pnlMain; if pnlMain is
        ' narrower than the panel, the offset goes negative and the clamp below sets it to 0. For
        ' example, pnlMain 800 wide with a 300-pixel panel gives Left = 250.
        If pnlPaper.Width > Me.ClientSize.Width Then
            pnlPaper.Left = 0
        Else
            pnlPaper.Left = CInt((pnlMain.Width - pnlPaper.Width) / 2)
            If pnlPaper.Left <> Math.Round((pnlMain.Width - pnlPaper.Width) / 2) Then
                pnlPaper.Left = CInt((pnlMain.Width - pnlPaper.Width) / 2)
            End If
            If pnlPaper.Left < 0 Then
                pnlPaper.Left = 0
            End If
        End If

        ' The vertical axis follows the same rule, so a 5008 mm paper that exceeds the client
        ' height at the current zoom sits at Top = 0.
        If pnlPaper.Height > Me.ClientSize.Height Then
            pnlPaper.Top = 0
        Else
            pnlPaper.Top = CInt((pnlMain.Height - pnlPaper.Height) / 2)
            If pnlPaper.Top <> Math.Round((pnlMain.Height - pnlPaper.Height) / 2) Then
                pnlPaper.Left = CInt((pnlMain.Width - pnlPaper.Width) / 2)
            End If
            If pnlPaper.Top < 0 Then
                pnlPaper.Top = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Outside definition mode, fits the item table to the actual number of rows, then shifts the
    ''' summary and notes so they start 1 mm below the table.
    ''' </summary>
    Private Sub ApplyOptions()
        If Not DefinePOS Then
            With ActivePOS
                ' Gap is still 0 at this point, so the two buyer-title adjustments below leave
                ' those rows in place.
                Dim Gap As Integer = 0

                .BuyerTitleLblLoc.Y -= Gap
                .BuyerTitleLoc.Y -= Gap

                ' The table starts as a copy of Margin to take its 72 mm width, then moves to 1 mm
                ' below the time row at the left edge.
                .DetailLoc = .Margin
                .DetailLoc.Y = .TimeLoc.Bottom + 1
                .DetailLoc.X = 0
                ' The space available is the margin height minus the table top and the heights of
                ' the summary, alphabet and description regions; with the defaults this is 3276 -
                ' 43 - 21 - 2 - 2 = 3208.
                .DetailLoc.Height = .Margin.Height - .DetailLoc.Top - .SummaryLoc.Height - .PayableAlphabetLoc.Height - .DescriptionLoc.Height
                ' The table takes its title height plus one ItemHeight per row, capped by that
                ' space: 458 rows would need 7 + 458 * 7 = 3213 and are limited to 3208.
                .DetailLoc.Height = Math.Min(.DetailLoc.Height, .DetailTitleHeight + MainRow.GetViwPOSDetailRows.Length * .ItemHeight)

                ' The gap leaves 1 mm between the item table and the summary. With the defaults
                ' below, the time row ends at 42, so the table starts at 43 and 3 rows end at 71,
                ' the summary top of 65 gives 65 - 71 - 1 = -7 and the summary moves down to 72.
                ' With few rows the gap is positive and the summary moves up instead.
                Gap = .SummaryLoc.Top - .DetailLoc.Bottom - 1
                MoveUpSummary(Gap)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shifts every region from the summary down to NoteEnd by the same amount, keeping their
    ''' spacing: a positive value moves them up and a negative one moves them down. The header and
    ''' the item table are left untouched.
    ''' </summary>
    Private Sub MoveUpSummary(ByVal MoveUp As Integer)
        If MoveUp = 0 Then Exit Sub

        With ActivePOS
            .SummaryLoc.Y -= MoveUp
            .SumLblLoc.Y -= MoveUp
            .SumLoc.Y -= MoveUp

            .PayPosLblLoc.Y -= MoveUp
            .PayPosLoc.Y -= MoveUp

            .DiscontLblLoc.Y -= MoveUp
            .DiscontLoc.Y -= MoveUp

            .PayableLblLoc.Y -= MoveUp
            .PayableLoc.Y -= MoveUp

            .PayableAlphabetLoc.Y -= MoveUp
            .DescriptionLblLoc.Y -= MoveUp
            .DescriptionLoc.Y -= MoveUp
            .Note1Loc.Y -= MoveUp
            .Note2Loc.Y -= MoveUp
            .Note3Loc.Y -= MoveUp
            .NoteEndLoc.Y -= MoveUp
        End With
    End Sub

    ''' <summary>
    ''' Places the item table 1 mm below the time row, with a height of the title plus one
    ''' ItemHeight per row and without the cap that ApplyOptions applies, then narrows the column
    ''' widths until they fit the table width.
    ''' </summary>
    Private Sub CalculateDetailRec()
        With ActivePOS
            .DetailLoc = .Margin
            .DetailLoc.Y = .TimeLoc.Bottom + 1
            .DetailLoc.X = 0
            .DetailLoc.Height = .DetailTitleHeight + .ItemHeight * MainRow.GetViwPOSDetailRows.Length
            ' When the columns do not fit, the title column gets the remaining width. If that
            ' drops under 5 mm it is held at 5 and the value column takes the rest, then unit, net
            ' price and total price in turn. Each column already held reserves another 5 mm. With
            ' the defaults, 22 + 17 + 0 + 10 + 20 + 5 = 74 exceeds 72, so the title drops to 18.
            If .TotalPriceWidth + _
               .NetPriceWidth + _
               .UnitWidth + _
               .ValueWidth + _
               .TitleWidth + 5 > .DetailLoc.Width _
            Then
                .TitleWidth = .DetailLoc.Width - _
                             .TotalPriceWidth - _
                             .NetPriceWidth - _
                             .UnitWidth - _
                             .ValueWidth - 5
            End If

            ' Second-level example: with total 22, net 17, unit 0, value 40 and title 20, the
            ' title becomes 72 - 22 - 17 - 0 - 40 - 5 = -12 and is held at 5, and the value column
            ' becomes 72 - 22 - 17 - 0 - 10 = 23.
            If .TitleWidth < 5 Then
                .TitleWidth = 5
                If .TotalPriceWidth + _
                   .NetPriceWidth + _
                   .UnitWidth + _
                   .ValueWidth + 10 > .DetailLoc.Width _
                Then
                    .ValueWidth = .DetailLoc.Width - _
                                 .TotalPriceWidth - _
                                 .NetPriceWidth - _
                                 .UnitWidth - 10
                End If

                If .ValueWidth < 5 Then
                    .ValueWidth = 5
                    If .TotalPriceWidth + _
                       .NetPriceWidth + _
                       .UnitWidth + 15 > .DetailLoc.Width _
                    Then
                        .UnitWidth = .DetailLoc.Width - _
                                    .TotalPriceWidth - _
                                    .NetPriceWidth - 15
                    End If

                    If .UnitWidth < 5 Then
                        .UnitWidth = 5
                        If .TotalPriceWidth + .NetPriceWidth + 20 > .DetailLoc.Width Then
                            .NetPriceWidth = .DetailLoc.Width - _
                                            .TotalPriceWidth - 20
                        End If

                        If .NetPriceWidth < 5 Then
                            .NetPriceWidth = 5
                            If .TotalPriceWidth + 25 > .DetailLoc.Width Then
                                .TotalPriceWidth = .DetailLoc.Width - 25
                            End If

                            If .TotalPriceWidth < 5 Then
                                .TotalPriceWidth = .DetailLoc.Width - 30
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub

End Class
