' Shows, lays out and prints a receipt-style list of POS cash rows with a total, on a form that
' also works as a visual layout editor in definition mode. ShowDialog loads the rows and the
' stored layout, Load applies the layout, and every paint or print runs DrawItems, which works in
' millimetres and leaves the margin offset to the draw helpers. The layout lives in ActivePOS and
' Paper, which are shared by drawing, by the mouse, wheel and key editors, and by the
' FormDefinition string that Save stores as a Type 90 SmallLists row. On screen DrawItems fits
' Paper.Height to the content; direct printing never paints first.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.AccTools.Common
Imports AccWinData.dsApplication
Imports System.Drawing
Imports System.IO
Public Class POSPrintCashList
    ''' <summary>
    ''' Elements the editor can select. The values from Margin through NumberLine are consecutive,
    ''' and me_KeyDown steps through them by adding or subtracting 1, so adding or reordering
    ''' members changes the Ctrl+arrow order.
    ''' </summary>
    Public Enum ActiveItems
        None
        Margin
        Logo
        Title
        CoName
        DetailTitleHeight
        ItemHeight
        PriceLine
        DateLine
        NumberLine
    End Enum
    ''' <summary>
    ''' Complete slip layout. Rectangles, heights and widths are whole millimetres measured from the
    ''' top-left of the printable area (the Margin origin), because every draw helper adds
    ''' Margin.Left and Margin.Top before drawing. Only six of the fonts round-trip through
    ''' FormDefinition.
    ''' </summary>
    Public Structure DefinitionType
        Public ShowFlag As Flags
        Public Margin As Rectangle
        Public LogoLoc As Rectangle
        Public TitleLoc As Rectangle
        Public CoNameLoc As Rectangle
        Public DetailLoc As Rectangle
        Public DetailTitleHeight As Integer
        Public ItemHeight As Integer
        Public PriceWidth As Integer
        Public ActionWidth As Integer
        Public DateWidth As Integer
        Public TitleFont As Font
        Public CoDateFont As Font
        Public DetailTitleFont As Font
        Public DateFont As Font
        Public TextFont As Font
        Public ValueFont As Font
        Public SumLblFont As Font
        Public SumFont As Font
        Public DescriptionFont As Font
    End Structure
    ''' <summary>
    ''' Bit flags combined with Or and tested with And. FormDefinition stores the whole set as one
    ''' Long, so all six defaults together are 1+2+4+8+16+32 = 63.
    ''' </summary>
    <Flags()> Public Enum Flags As Long
        None = 0
        ShowLogo = 1
        ShowTitle = 2
        ShowCoName = 4
        ShowCode = 8
        ShowName = 16
        ShowNetPrice = 32
    End Enum
    ''' <summary>
    ''' Millimetre-to-pixel factor for the preview panel, equal to 96 / 25.4. Multiplying by it and
    ''' by ZoomRatio sizes pnlPaper, and the mouse handlers divide pixel positions by it and by
    ''' ZoomRatio to get millimetres.
    ''' </summary>
    Private Const DPM As Double = 3.7795275590551185#
    ''' <summary>
    ''' True when the form edits the layout. It enables selection, dragging, wheel and key editing,
    ''' active-item highlighting, and the Save and Fonts toolbar items.
    ''' </summary>
    Private DefinePOS As Boolean
    ''' <summary>
    ''' Set by ShowDialog. When True, the print dialog is skipped and the form is never shown.
    ''' </summary>
    Private _DirectPrint As Boolean = False
    ''' <summary>
    ''' Rows to print. ds is created only when ShowDialog receives no table and must load one
    ''' itself.
    ''' </summary>
    Private dt As dsPOS.POSCashDataTable
    Private ds As dsPOS
    ''' <summary>
    ''' Holds the Type 90 SmallLists rows. The Description of row 0 carries the FormDefinition
    ''' string that Load reads and Save writes.
    ''' </summary>
    Private ReadOnly dsDefinition As SmallListsDataTable = New SmallListsDataTable
    Private ActivePOS As New DefinitionType
    ''' <summary>
    ''' Paper size in millimetres; the print code divides by 25.4 to get hundredths of an inch. The
    ''' width is the roll width, and DrawItems rewrites the height on screen to fit the content.
    ''' </summary>
    Private Paper As Size = New Size(80, 3276)
    ''' <summary>
    ''' Shared string format. Each drawing step sets its Alignment just before calling DrawText, so
    ''' the order of those assignments matters.
    ''' </summary>
    Private StrFormat As New StringFormat(StringFormatFlags.DirectionRightToLeft)
    Private Brsh As New SolidBrush(Color.Black)
    Private GrayBrsh As New SolidBrush(Color.LightGray)
    ''' <summary>
    ''' Thin pen for frames and separators. DrawItems disposes and recreates it on every pass.
    ''' </summary>
    Private MyPen As New Pen(Color.Black, 0.2!)
    ''' <summary>
    ''' Highlight pen, used only in definition mode for the selected element.
    ''' </summary>
    Private ActivePen As New Pen(Color.Maroon, 1.0F)
    ''' <summary>
    ''' Screen-or-printer flag of the current DrawItems pass. The draw helpers read it to choose
    ''' between greying and skipping out-of-range items, and to decide whether to apply calibration.
    ''' </summary>
    Private _IsScreen As Boolean = False
    Private nText As Integer = 0
    ''' <summary>
    ''' Hatched brush and pen for the dashed line drawn under the total.
    ''' </summary>
    Private ReadOnly bDash As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DarkVertical, System.Drawing.Color.Black, System.Drawing.Color.White)
    Private ReadOnly pDash As New Pen(bDash, 0.3F)
    ''' <summary>
    ''' Millimetres subtracted from the X and Y of each printed element. The preview is not shifted.
    ''' </summary>
    Private CalibrateX As Integer = 4
    Private CalibrateY As Integer = 4
    ''' <summary>
    ''' Element selected in the editor. Clicks and Ctrl+arrows set it and losing focus clears it.
    ''' Wheel, key and drag edits are routed by it, and it decides which element is highlighted.
    ''' </summary>
    Public ActiveItem As ActiveItems

    ''' <summary>
    ''' Prepares the data and the stored layout, then either shows the form or prints at once. With
    ''' no table passed, it loads its own rows through POSData. In direct-print mode the function
    ''' runs off its end and returns DialogResult.None.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal dtMain As dsPOS.POSCashDataTable, ByVal IsDefine As Boolean, Optional ByVal DirectPrint As Boolean = False) As DialogResult
        dt = dtMain
        If dt Is Nothing Then
            ds = New dsPOS
            Using pos As New POSData
                pos.FillCash(ds, 10)
            End Using
            dt = ds.POSCash
        End If

        '     Read Active Item Values
        Dim HoldCmd As String = SharedData.daSmallLists.SelectCommand.CommandText
        ' The SmallLists adapter is shared, so its select text is swapped for the Type 90 query
        ' and restored in Finally even if the fill throws. If dsDefinition ends up empty, Load
        ' falls back to the defaults.
        Try
            SharedData.daSmallLists.SelectCommand.CommandText = "Select * from SmallLists with(nolock) where Type=90"
            dsDefinition.Clear()
            SharedData.daSmallLists.Fill(dsDefinition)
        Catch ex As Exception
            ReportErrors(ex, "", True)
            azExceptionShow.Show(ex, "", "")
        Finally
            SharedData.daSmallLists.SelectCommand.CommandText = HoldCmd
        End Try

        ' Each row gets a display date and an action name before drawing. The first three
        ' characters of the Persian date-time text are dropped and its " - " separator becomes a
        ' line break, so date and time sit on two lines in the narrow date column.
        Dim pDate = New PersianDate
        For Each pos As dsPOS.POSCashRow In dt
            pDate.GeorgianValue = pos.UpdateDate
            pos.PerUpdateDate = pDate.GetDateTime(True, False)
            pos.PerUpdateDate = pos.PerUpdateDate.Substring(3).Replace(" - ", vbCrLf)
            pos.ActionName = POSCash.ActionName(pos.Action)
        Next
        ' These flags must be set before Load runs, because Load reads DefinePOS to strip the
        ' editing toolbar items. For direct printing the Load handler is called by hand, since the
        ' form is never shown, and PerformClick reuses the normal print path.
        DefinePOS = IsDefine
        _DirectPrint = DirectPrint
        If DirectPrint Then
            POSPrintCashLis_Load(Nothing, Nothing)
            btnPrint.PerformClick()
        Else
            Return MyBase.ShowDialog()
        End If

    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On close, the status help is cleared and the shared application configuration is replaced by
    ''' a new AccConfigurationValues, which is then saved.
    ''' </summary>
    Private Sub POSPrintCashLis_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        tspHelp.Text = ""
        SharedData.AppConfig = New AccConfigurationValues
        Dim p = SharedData.AppConfig.POS
        SharedData.AppConfig.Save(0)
    End Sub

    ''' <summary>
    ''' Restores the built-in 80 mm layout. The margin rectangle is 72 mm wide, the 80 mm roll less
    ''' 4 mm on each side. The 24 mm logo is centred (24 + 24 + 24), with the title at 24, the
    ''' company name at 34 and the details at 45. Paper.Height is reset to a tall value that the
    ''' first screen paint shrinks to the content.
    ''' </summary>
    Private Sub LoadDefaults()
        With ActivePOS
            Paper.Width = 80
            Paper.Height = 5008

            .ShowFlag = Flags.ShowCoName Or Flags.ShowCode Or Flags.ShowLogo Or Flags.ShowName Or Flags.ShowNetPrice Or Flags.ShowTitle
            .Margin = New Rectangle(4, 4, 72, 3276)
            .LogoLoc = New Rectangle(24, 0, 24, 24)
            .TitleLoc = New Rectangle(0, 24, 72, 10)
            .CoNameLoc = New Rectangle(0, 34, 72, 10)
            .DetailLoc = New Rectangle(0, 45, 72, 4000)
            .DetailTitleHeight = 12
            .ItemHeight = 11
            .PriceWidth = 29
            .ActionWidth = 21
            .DateWidth = 13
            .TitleFont = New Font("B Titr", 18, FontStyle.Bold, GraphicsUnit.Point)
            .CoDateFont = New Font("B Nazanin", 18, FontStyle.Bold, GraphicsUnit.Point)
            .ValueFont = New Font("B Yekan", 12, FontStyle.Bold, GraphicsUnit.Point)
            .DetailTitleFont = New Font("B Titr", 11, FontStyle.Bold, GraphicsUnit.Point)
            .DateFont = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            .TextFont = New Font("Times New Roman", 12, FontStyle.Bold, GraphicsUnit.Point)
            .SumLblFont = New Font("B Titr", 14, FontStyle.Bold, GraphicsUnit.Point)
            .SumFont = New Font("B Yekan", 18, FontStyle.Bold, GraphicsUnit.Point)
            .DescriptionFont = New Font("B Nazanin", 12, FontStyle.Bold, GraphicsUnit.Point)
        End With
    End Sub

    ''' <summary>
    ''' Runs when the form is shown and, in direct-print mode, by direct call. It loads the stored
    ''' layout or the defaults before ApplyOptions and before the size and zoom set-up, since all of
    ''' these read ActivePOS and Paper.
    ''' </summary>
    Private Sub POSPrintCashLis_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Outside definition mode, the font menu and the Save button are removed so the layout
        ' cannot be changed or stored.
        If Not DefinePOS Then
            Me.ToolStrip1.Items.Remove(Me.miFonts)
            Me.ToolStrip1.Items.Remove(Me.btnSave)
        End If
        If dsDefinition.Count <= 0 Then
            LoadDefaults()
        Else
            ' The setter parses the stored string over a fresh set of defaults.
            Me.FormDefinition = dsDefinition.Item(0).Description.Trim
        End If

        Me.Text = "چاپ ليست فروش"
        ' The print job is named after the configured POS name.
        PrintDocument1.DocumentName = SharedData.AppConfig.POS.POSName
        Me.WindowState = FormWindowState.Maximized
        ApplyOptions()
        SetPictureSize()
        SetAutoZoomRatio()
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Sets up a single-page, portrait print whose custom paper matches Paper in hundredths of an
    ''' inch, then prints through PrintDocument1, whose PrintPage handler does all the drawing.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ' A missing default printer is detected from the text of the settings' ToString; in that
        ' case a message is shown and nothing prints.
        If PrintDocument1.PrinterSettings.ToString.Contains("Default printer is not set") Then
            AzMsgBox.Show("هيچ چاپگري نصب نشده است يا <RED>«چاپگر پيش فرض»</RED> مشخص نشده است.")
            Exit Sub
        End If

        ' Only one page is ever produced, so every page-range choice is pinned to 1.
        PrintDialog1.AllowCurrentPage = True
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.PrinterSettings.FromPage = 1
        PrintDialog1.PrinterSettings.MinimumPage = 1
        PrintDialog1.PrinterSettings.MaximumPage = 1
        PrintDialog1.PrinterSettings.ToPage = 1
        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False


        Dim PK As PaperKind = PaperKind.Custom
        PK = PaperKind.Custom
        ' Millimetres become hundredths of an inch: 80 mm gives CInt(80 * 100 / 25.4) =
        ' CInt(314.96) = 315, and the default 5008 mm gives 19717. If the printer lists a paper
        ' size of kind Custom, the loop below replaces this one with that entry.
        PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(Paper.Width * 100 / 25.4), CInt(Paper.Height * 100 / 25.4))
        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        For Each p As PaperSize In PrintDialog1.PrinterSettings.PaperSizes
            If p.Kind = PK Then
                PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = p
                Exit For
            End If
        Next
        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        ' Margins are converted the same way, so a 4 mm margin becomes CInt(15.75) = 16 hundredths
        ' of an inch. The right and bottom values are taken from the left and top margin.
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Left = CInt(ActivePOS.Margin.Left * 100 / 25.4)
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Right = CInt(ActivePOS.Margin.Left * 100 / 25.4)
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Top = CInt(ActivePOS.Margin.Top * 100 / 25.4)
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Bottom = CInt(ActivePOS.Margin.Top * 100 / 25.4)

        ' In direct-print mode the dialog is skipped and the prepared settings are used as they
        ' are.
        If _DirectPrint OrElse PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            Me.PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws the whole slip on the printer graphics as a single page. DrawItems forces ZoomRatio to
    ''' 1 for printing, so the screen zoom is saved here and put back in Finally, even if drawing
    ''' throws.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim HoldZoom As Single = ZoomRatio
        Try
            DrawItems(e.Graphics, False)
        Finally
            ZoomRatio = HoldZoom
        End Try
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Repaints the preview. Every layout edit ends here so the change shows at once.
    ''' </summary>
    Public Sub SetLocations()
        pnlPaper.Refresh()
    End Sub
    ''' <summary>
    ''' Sizes the preview panel to the paper at the current zoom. When the panel fits, it is centred
    ''' in pnlMain; otherwise it is pinned to 0 so scrolling starts at the edge. At zoom 1 the 80 mm
    ''' width gives 80 × 3.7795 + 2 ≈ 304 pixels.
    ''' </summary>
    Public Sub SetPictureSize()
        pnlPaper.Width = Paper.Width * DPM * ZoomRatio + 2
        pnlPaper.Height = Paper.Height * DPM * ZoomRatio
        If pnlPaper.Width > Me.ClientSize.Width Then
            pnlPaper.Left = 0
        Else
            pnlPaper.Left = (pnlMain.Width - pnlPaper.Width) / 2
            If pnlPaper.Left <> Math.Round((pnlMain.Width - pnlPaper.Width) / 2) Then
                pnlPaper.Left = (pnlMain.Width - pnlPaper.Width) / 2
            End If
            ' Centring a panel wider than pnlMain would give a negative offset, so the offset is
            ' clamped to 0.
            If pnlPaper.Left < 0 Then pnlPaper.Left = 0
        End If
        If pnlPaper.Height > Me.ClientSize.Height Then
            pnlPaper.Top = 0
        Else
            pnlPaper.Top = (pnlMain.Height - pnlPaper.Height) / 2
            If pnlPaper.Top <> Math.Round((pnlMain.Height - pnlPaper.Height) / 2) Then
                pnlPaper.Left = (pnlMain.Width - pnlPaper.Width) / 2
            End If
            If pnlPaper.Top < 0 Then pnlPaper.Top = 0
        End If
    End Sub

    ''' <summary>
    ''' In print-only mode the detail area goes right under the title, across the full margin width.
    ''' Its height is the smaller of the space left in the margin and the header plus one ItemHeight
    ''' per row. With defaults and 20 rows: min(3276 - 34, 12 + 20 × 11) = 232.
    ''' </summary>
    Private Sub ApplyOptions()
        If Not DefinePOS Then
            With ActivePOS
                .DetailLoc = .Margin
                .DetailLoc.Y = .TitleLoc.Bottom
                ' X is reset to 0 because the draw helpers add the margin offset themselves.
                .DetailLoc.X = 0
                .DetailLoc.Height = .Margin.Height - .DetailLoc.Top
                .DetailLoc.Height = Math.Min(.DetailLoc.Height, .DetailTitleHeight + dt.Count * .ItemHeight)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the detail table's box on every DrawItems pass and squeezes the columns to fit.
    ''' The box starts 1 mm below whichever of the title and company name ends lower, and is as tall
    ''' as the header plus one ItemHeight per row. With defaults and 3 rows: Y = max(44, 34) + 1 =
    ''' 45 and height = 12 + 3 × 11 = 45.
    ''' </summary>
    Private Sub CalculateDetailRec()
        With ActivePOS
            .DetailLoc = .Margin
            .DetailLoc.Y = Math.Max(.CoNameLoc.Bottom, .TitleLoc.Bottom) + 1
            .DetailLoc.X = 0
            .DetailLoc.Height = .DetailTitleHeight + .ItemHeight * dt.Count
            ' Price and action, plus at least 5 mm for the rest, must fit the width; if they
            ' don't, the action column gives way. For a 50 mm box with a 29 mm price column, the
            ' action column becomes 50 - 29 - 5 = 16 mm.
            If .PriceWidth + .ActionWidth + 5 > .DetailLoc.Width Then
                .ActionWidth = .DetailLoc.Width - .PriceWidth - 5
            End If
            ' A date column under 5 mm is widened to 5. The action column, and then the price
            ' column, shrink so that price, action, date and 5 mm for the row number still fit.
            If .DateWidth < 5 Then
                .DateWidth = 5
                If .ActionWidth + .PriceWidth + 10 > .DetailLoc.Width Then
                    .ActionWidth = .DetailLoc.Width - .PriceWidth - 10
                    If .PriceWidth + 15 > .DetailLoc.Width Then
                        .PriceWidth = .DetailLoc.Width - 15
                    End If
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Draws the entire slip, either on screen for the preview or on the printer. Coordinates are
    ''' millimetres (PageUnit) scaled by ZoomRatio (PageScale), relative to the margin origin that
    ''' the helpers add. The drawing order is logo, title, company name, detail header, frame and
    ''' separators, one row per record, the total line and the dashed line under it. On screen it
    ''' then fits Paper.Height to the content and draws itself once more.
    ''' </summary>
    Private Sub DrawItems(ByVal gr As Graphics, ByVal IsScreen As Boolean)
        _IsScreen = IsScreen
        nText += 1
        MyPen.Dispose()
        MyPen = New Pen(Color.Black, 0.2)
        StrFormat.LineAlignment = StringAlignment.Center
        StrFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.FitBlackBox
        StrFormat.Trimming = StringTrimming.Character
        ' Printing always uses scale 1 so millimetres map directly to the page. PrintPage restores
        ' the screen zoom afterwards.
        If Not IsScreen Then ZoomRatio = 1
        CalculateDetailRec()
        gr.PageUnit = GraphicsUnit.Millimeter
        StrFormat.Trimming = StringTrimming.Character
        With ActivePOS
            ' Select with no filter returns every row. RowComparer then orders them according to
            ' the table's DefaultView sort.
            Dim rows() As dsPOS.POSCashRow = dt.Select
            Array.Sort(rows, New RowComparer)
            gr.PageScale = ZoomRatio
            If IsScreen Then
                Dim tRect As RectangleF
                Try
                    tRect.X = 0
                    tRect.Y = 0
                    tRect.Width = Paper.Width * DPM * ZoomRatio
                    tRect.Height = Paper.Height * DPM * ZoomRatio
                Catch ex As Exception
                End Try
            End If
            ' Toggling and then OR-ing leaves the right-to-left flag set, whatever its earlier
            ' state.
            StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionRightToLeft
            StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft

            Dim Sum As Decimal
            Dim Loc As Rectangle = .DetailLoc
            Dim Width As Integer
            Dim RowCount As Integer
            Dim S As String
            Dim Sz As SizeF
            Loc.Y += .DetailTitleHeight
            Loc.Height = .ItemHeight
            ' Each header part is drawn only when its flag bit is set. The logo path comes from
            ' the POS configuration, and a missing file draws nothing.
            If (.ShowFlag And Flags.ShowLogo) > 0 AndAlso Not DrawImage(gr, IsScreen AndAlso ActiveItem = ActiveItems.Logo, .LogoLoc, SharedData.AppConfig.POS.POSLogoFile) Then Exit Sub
            If (.ShowFlag And Flags.ShowTitle) > 0 Then
                StrFormat.Alignment = StringAlignment.Center
                ' The title and company name pass the margin as their container. In DrawText, a
                ' box that lies outside it is greyed on screen and left out in print.
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Title, .TitleFont, .TitleLoc, "ليست كالاها", .Margin) Then Exit Sub
            End If
            If (.ShowFlag And Flags.ShowCoName) > 0 Then
                StrFormat.Alignment = StringAlignment.Center
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.CoName, .CoDateFont, .CoNameLoc, SharedData.AppConfig.POS.SellerName, .Margin) Then Exit Sub
            End If
            .DetailLoc.Height = .DetailTitleHeight + rows.Length * .ItemHeight
            '==============Details
            RowCount = 1
            StrFormat.Alignment = StringAlignment.Center
            ' Header cells are laid out with a running cursor: each cell starts at the previous
            ' cell's Right, and the last cell takes whatever width is left. With defaults the
            ' columns run amount 0–29, action 29–50, date 50–63 and row number 63–72 mm.
            Width = .DetailLoc.Width
            Loc = .DetailLoc
            Loc.Height = .DetailTitleHeight
            ' Setting Width to 0 and then X to Right leaves X at the box's left edge. The same
            ' idiom starts every column walk below.
            Loc.Width = 0
            Loc.X = Loc.Right
            Loc.Width = .PriceWidth
            Width -= .PriceWidth
            ' The amount header shows the company's price unit from the configuration.
            If Not DrawText(gr, False, .DetailTitleFont, Loc, "مقدار(" & SharedData.AppConfig.Company.PriceUnit & ")") Then Exit Sub
            Loc.X = Loc.Right
            Loc.Width = .ActionWidth
            Width -= .ActionWidth
            If Not DrawText(gr, False, .DetailTitleFont, Loc, "عمليات") Then Exit Sub
            Loc.X = Loc.Right
            Loc.Width = .DateWidth
            Width -= .DateWidth
            If Not DrawText(gr, False, .DetailTitleFont, Loc, "تاريخ" & vbCrLf & "ساعت") Then Exit Sub
            Loc.X = Loc.Right
            Loc.Width = Width
            If Not DrawText(gr, False, .DetailTitleFont, Loc, "رد يف") Then Exit Sub
            RowCount = 1
            Loc = .DetailLoc
            Loc.Height = .DetailTitleHeight
            Loc.Width = 0
            Loc.Y = .DetailLoc.Y + .DetailTitleHeight
            ' Draws the outer frame, the line under the header and the column separators. A
            ' separator is drawn only if it lies strictly inside the box, so a zero-width column
            ' adds no line on the edge. The header line and separators get the active flag so the
            ' selected one is highlighted in maroon.
            DrawRectangle(gr, False, .DetailLoc)
            DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.DetailTitleHeight, .DetailLoc.Left, .DetailLoc.Top + .DetailTitleHeight, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight)
            Loc.X = Loc.Right
            Loc.Width = .PriceWidth
            If Loc.Right > 0 AndAlso Loc.Right < .DetailLoc.Right Then DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.PriceLine, Loc.Right, .DetailLoc.Top, Loc.Right, .DetailLoc.Bottom)
            Loc.X = Loc.Right
            Loc.Width = .ActionWidth
            If Loc.Right > 0 AndAlso Loc.Right < .DetailLoc.Right Then DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateLine, Loc.Right, .DetailLoc.Top, Loc.Right, .DetailLoc.Bottom)
            Loc.X = Loc.Right
            Loc.Width = .DateWidth
            If Loc.Right > 0 AndAlso Loc.Right < .DetailLoc.Right Then DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.NumberLine, Loc.Right, .DetailLoc.Top, Loc.Right, .DetailLoc.Bottom)

            ' Each row resets the cursor to the left edge and walks the same columns as the
            ' header. Loc.Y starts just below the header and moves down one ItemHeight per row.
            Sum = 0
            For RowCount = 1 To rows.Length
                Dim pRow As dsPOS.POSCashRow = rows(RowCount - 1)
                StrFormat.Alignment = StringAlignment.Near
                Loc.X = 0
                Loc.Width = 0
                Width = .DetailLoc.Width
                Loc.X = Loc.Right
                Loc.Width = .PriceWidth
                Width -= .PriceWidth
                ' Amounts show up to two decimals, negatives in parentheses, and commas replaced
                ' by slashes. In a culture whose group separator is the comma, 1234567.5 prints as
                ' 1/234/567.5 and -250 as (250).
                If Not DrawText(gr, False, .ValueFont, Loc, pRow.Value.ToString("#,#0.##;(#,#0.##)").Replace(",", "/")) Then Exit Sub
                ' The total adds the raw Decimal values, not the rounded text.
                Sum += pRow.Value
                Loc.X = Loc.Right
                Loc.Width = .ActionWidth
                Width -= .ActionWidth
                StrFormat.Alignment = StringAlignment.Near
                If Not DrawText(gr, False, .TextFont, Loc, pRow.ActionName.ToString) Then Exit Sub
                Loc.X = Loc.Right
                Loc.Width = .DateWidth
                Width -= .DateWidth
                ' A row without a Persian date leaves its date cell empty.
                If Not pRow.IsPerUpdateDateNull Then
                    StrFormat.Alignment = StringAlignment.Center
                    If Not DrawText(gr, False, .DateFont, Loc, pRow.PerUpdateDate) Then Exit Sub
                End If
                StrFormat.Alignment = StringAlignment.Center
                Loc.X = Loc.Right
                Loc.Width = Width
                ' The 1-based row index fills the last column and is converted to text in the
                ' call.
                If Not DrawText(gr, False, .DateFont, Loc, RowCount) Then Exit Sub
                Loc.X = .DetailLoc.X
                Loc.Y += .ItemHeight
                ' Lines go only between rows; the frame's bottom edge closes the last one.
                If (RowCount < rows.Length) Then
                    DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.ItemHeight, .DetailLoc.Left, Loc.Y, .DetailLoc.Right, Loc.Y)
                End If
            Next
            'Finish
            Loc.X = 0
            ' After the rows, the three separators are drawn again across the full height, without
            ' the inside-the-box test, so they lie over the row lines.
            Loc.Width = 0
            Loc.X = Loc.Right
            Loc.Width = .PriceWidth
            DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.PriceLine, Loc.Right, .DetailLoc.Top, Loc.Right, .DetailLoc.Bottom)
            Loc.X = Loc.Right
            Loc.Width = .ActionWidth
            DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateLine, Loc.Right, .DetailLoc.Top, Loc.Right, .DetailLoc.Bottom)
            Loc.X = Loc.Right
            Loc.Width = .DateWidth
            DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.NumberLine, Loc.Right, .DetailLoc.Top, Loc.Right, .DetailLoc.Bottom)
            ' The total sits right under the last row, in a box at least as wide as the amount
            ' column and widened to the measured text plus 2 mm. Loc.Height takes the measured
            ' text height, rounded to whole millimetres.
            StrFormat.Alignment = StringAlignment.Far
            S = Sum.ToString("#,#0.##;(#,#0.##)").Replace(",", "/")
            Sz = gr.MeasureString(S, .SumFont, .DetailLoc.Width, StrFormat)
            Loc.X = .DetailLoc.Left
            Loc.Width = .PriceWidth
            Loc.Height = Sz.Height
            If Loc.Width < Sz.Width + 2 Then Loc.Width = Sz.Width + 2
            If Not DrawText(gr, False, .SumFont, Loc, S) Then Exit Sub
            ' The vertical edges of the total box and the right edge of the detail area frame the
            ' total row.
            DrawLine(gr, False, Loc.Left, Loc.Top, Loc.Left, Loc.Bottom)
            DrawLine(gr, False, Loc.Right, Loc.Top, Loc.Right, Loc.Bottom)
            DrawLine(gr, False, .DetailLoc.Right, Loc.Top, .DetailLoc.Right, Loc.Bottom)

            ' The label takes the rest of the width, to the right of the total.
            Loc.X = Loc.Right
            Loc.Width = .DetailLoc.Width - Loc.Width
            If Not DrawText(gr, False, .SumLblFont, Loc, "جمع كل:") Then Exit Sub
            DrawLine(gr, False, .DetailLoc.Left, Loc.Bottom, .DetailLoc.Right, Loc.Bottom)
            StrFormat.Alignment = StringAlignment.Near
            ' The dashed line spans the full paper width, 1 mm below the total row. It is drawn
            ' straight onto the graphics, so the top margin is added here and no calibration is
            ' applied.
            gr.DrawLine(pDash, 0, Loc.Bottom + 1 + .Margin.Top, Paper.Width, Loc.Bottom + 1 + .Margin.Top)
            ' On screen, the paper height is fitted to the content: the total's bottom plus 3 mm
            ' plus the top margin. With 3 rows at defaults, Loc.Y is 45 + 12 + 33 = 90; if the
            ' total text measures 8 mm tall, the bottom is 98 and Paper.Height becomes 98 + 3 + 4
            ' = 105. The panel is resized and the slip redrawn, and that second pass finds the
            ' same height and stops.
            If IsScreen AndAlso Paper.Height <> Loc.Bottom + 3 + .Margin.Top Then
                Paper.Height = Loc.Bottom + 3 + .Margin.Top
                SetPictureSize()
                DrawItems(gr, IsScreen)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Draws one text box; this is the only place text gets the margin offset, the print
    ''' calibration and the zoomed font. Boxes 2 mm tall or less, and boxes outside a given
    ''' container, are greyed on screen and left out in print. Outside definition mode, boxes that
    ''' short are skipped outright. An omitted Container is an empty rectangle, and its zero width
    ''' turns the container test off. Every path returns True.
    ''' </summary>
    Public Function DrawText(ByVal gr As System.Drawing.Graphics, ByVal IsActive As Boolean, ByVal ItemFont As System.Drawing.Font, ByVal Loc As Rectangle, ByVal Text As String, Optional ByVal Container As Rectangle = Nothing) As Boolean
        If Text Is Nothing Then Return True
        If Loc.Height <= 2 AndAlso Not DefinePOS Then Return True
        Dim newFont As Font
        Dim sBrush As SolidBrush = Brsh
        If Loc.Height <= 2 OrElse (Container.Width <> 0 AndAlso Not Loc.IntersectsWith(Container)) Then
            If _IsScreen Then
                sBrush = GrayBrsh
            Else
                Return True
            End If
        End If
        ' On screen, blank text is shown as a placeholder word so an empty box can still be found
        ' and selected. Printing leaves it blank.
        If Text.Trim.Length <= 0 AndAlso _IsScreen Then Text = "«خالي»"
        Dim tRect As RectangleF
        tRect.X = Loc.X + ActivePOS.Margin.Left
        tRect.Y = Loc.Y + ActivePOS.Margin.Top
        tRect.Width = Loc.Width
        tRect.Height = Loc.Height
        ' Printed boxes under 2 mm in either direction are dropped, and the rest are shifted up
        ' and left by the calibration offsets.
        If Not _IsScreen Then
            If tRect.Width <= 2 OrElse tRect.Height <= 2 Then Return True
            tRect.X = tRect.X - CalibrateX
            tRect.Y = tRect.Y - CalibrateY
        End If

        ' Only boxes with positive width draw text. A box of zero or negative width, when selected
        ' in definition mode, shows as a maroon vertical line at its left edge.
        If tRect.Width > 0 Then
            ' A temporary font scaled by ZoomRatio is made for this one call and disposed right
            ' after.
            newFont = New Font(ItemFont.FontFamily, ItemFont.Size * ZoomRatio, ItemFont.Style, ItemFont.Unit, ItemFont.GdiCharSet)
            PageText.Draw(gr, _IsScreen, Text, newFont, sBrush, tRect, StrFormat)
            newFont.Dispose()
            If DefinePOS AndAlso IsActive Then gr.DrawRectangle(ActivePen, tRect.X, tRect.Y, tRect.Width, tRect.Height)
        Else
            If DefinePOS AndAlso IsActive Then gr.DrawLine(ActivePen, tRect.X, tRect.Y, tRect.X, tRect.Y + tRect.Height)
        End If
        Return True

    End Function
    ''' <summary>
    ''' Draws the logo image stretched into its box, with the same margin offset and print
    ''' calibration as DrawText. The file is loaded on each call and disposed at once. A missing
    ''' file draws nothing but still lets the selection outline show. Small boxes are kept only in
    ''' definition mode, and every path returns True.
    ''' </summary>
    Public Function DrawImage(ByVal gr As System.Drawing.Graphics, ByVal IsActive As Boolean, ByVal Loc As Rectangle, ByVal ImageFile As String) As Boolean

        If (Loc.Width <= 2 OrElse Loc.Height <= 2) AndAlso Not DefinePOS Then Return True
        Dim tRect As RectangleF
        tRect.X = Loc.X + ActivePOS.Margin.Left
        tRect.Y = Loc.Y + ActivePOS.Margin.Top
        tRect.Width = Loc.Width
        tRect.Height = Loc.Height
        If Not _IsScreen Then
            tRect.X = tRect.X - CalibrateX
            tRect.Y = tRect.Y - CalibrateY
        End If

        If tRect.Width > 0 Then
            If File.Exists(ImageFile) Then
                Using img As Image = Image.FromFile(ImageFile)
                    gr.DrawImage(img, tRect.X, tRect.Y, tRect.Width, tRect.Height)
                End Using
            End If
            If DefinePOS AndAlso IsActive Then gr.DrawRectangle(ActivePen, tRect.X, tRect.Y, tRect.Width, tRect.Height)
        Else
            If DefinePOS AndAlso IsActive Then gr.DrawLine(ActivePen, tRect.X, tRect.Y, tRect.X, tRect.Y + tRect.Height)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Draws a frame in margin-relative millimetres. Frames 2 mm or less in width or height are
    ''' dropped in print and drawn gray on screen. The selected frame uses the maroon pen in
    ''' definition mode, and all others use the thin black pen.
    ''' </summary>
    Private Sub DrawRectangle(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal Loc As Rectangle)
        If Loc.Width <= 2 OrElse Loc.Height <= 2 Then
            If Not _IsScreen Then Exit Sub
        End If

        Loc.X += ActivePOS.Margin.Left
        Loc.Y += ActivePOS.Margin.Top

        If Not _IsScreen Then
            Loc.X -= CalibrateX
            Loc.Y -= CalibrateY
        End If
        If DefinePOS AndAlso IsActive Then
            gr.DrawRectangle(ActivePen, Loc)
        Else
            If Loc.Width <= 2 OrElse Loc.Height <= 2 Then
                gr.DrawRectangle(Pens.Gray, Loc)
            Else
                gr.DrawRectangle(MyPen, Loc)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws a line given in margin-relative millimetres, after adding the margin. A line shorter
    ''' than 2 mm in both directions is dropped when printing and drawn gray on screen. For print,
    ''' the calibration offsets are subtracted, and the selected line in definition mode uses the
    ''' maroon pen.
    ''' </summary>
    Private Sub DrawLine(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal Left As Integer, ByVal Top As Integer, ByVal Right As Integer, ByVal Bottom As Integer)


        Left += ActivePOS.Margin.Left
        Top += ActivePOS.Margin.Top
        Right += ActivePOS.Margin.Left
        Bottom += ActivePOS.Margin.Top
        If Not _IsScreen Then
            If Bottom - Top < 2 AndAlso Right - Left < 2 Then
                Exit Sub
            Else
                Left -= CalibrateX
                Top -= CalibrateY
                Right -= CalibrateY
                Bottom -= CalibrateX
            End If
        End If

        If DefinePOS AndAlso IsActive Then
            gr.DrawLine(ActivePen, Left, Top, Right, Bottom)
        Else
            If Bottom - Top < 2 AndAlso Right - Left < 2 Then
                gr.DrawLine(Pens.Gray, Left, Top, Right, Bottom)
            Else
                gr.DrawLine(MyPen, Left, Top, Right, Bottom)
            End If
        End If

    End Sub

    ''' <summary>
    ''' When focus moves to another control on this form, the selection is dropped and repainted
    ''' away. Focus leaving the form keeps the selection.
    ''' </summary>
    Private Sub pnlPaper_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles pnlPaper.LostFocus
        If Me.ContainsFocus Then
            ActiveItem = ActiveItems.None
            Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Hit test for a vertical separator, with 1 mm tolerance on either side. A line at x = 29
    ''' accepts points with X from 28 to 30 whose Y lies within y1..y2 inclusive.
    ''' </summary>
    Private Function VertLineContains(y1 As Integer, y2 As Integer, x As Integer, P As Point) As Boolean
        Return P.X <= x + 1 AndAlso P.X >= x - 1 AndAlso P.Y >= y1 AndAlso Not P.Y > y2
    End Function
    ''' <summary>
    ''' Horizontal counterpart: X within x1..x2 and Y within 1 mm of y.
    ''' </summary>
    Private Function HorizLineContains(x1 As Integer, x2 As Integer, y As Integer, P As Point) As Boolean
        Return P.X >= x1 AndAlso P.X <= x2 AndAlso P.Y >= y - 1 AndAlso Not P.Y > y + 1
    End Function
    ''' <summary>
    ''' Pixel position where a left-button drag began. X = 0 tells MouseMove and MouseUp that no
    ''' drag is in progress.
    ''' </summary>
    Dim MouseDownStart As Point
    ''' <summary>
    ''' Set once the mouse has moved a whole millimetre, so the Click event that ends a drag does
    ''' not re-run the hit test.
    ''' </summary>
    Dim AbortClick As Boolean = False
    ''' <summary>
    ''' In definition mode, a single left press records the drag start and runs the hit test at
    ''' once, so the element under the cursor is selected before any drag begins.
    ''' </summary>
    Private Sub pnlPaper_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlPaper.MouseDown
        If DefinePOS AndAlso e.Button = Windows.Forms.MouseButtons.Left AndAlso e.Clicks <= 1 Then
            MouseDownStart = e.Location
            AbortClick = False
            pnlPaper_Click(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Selects the element under the mouse. The pixel position is converted to margin-relative
    ''' millimetres (divided by DPM and the zoom, minus the margin). It is then tested in order:
    ''' logo, title, company name, header line, first row line, then the three separators; the first
    ''' match wins. At zoom 1 with defaults and at least one row, pixel (125, 250) gives X ≈ 29 and
    ''' Y ≈ 62. That misses the header line at 57 and the row line at 68 but hits the price
    ''' separator, so PriceLine is chosen.
    ''' </summary>
    Private Sub pnlPaper_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlPaper.Click
        If AbortClick Then Exit Sub
        ' While pnlMain shows a vertical scroll bar, the zoom is set back to 100% first.
        If pnlMain.VerticalScroll.Visible Then SetAutoZoomRatio()
        pnlPaper.Focus()
        Dim P As New Point
        P.X = CType(e, MouseEventArgs).X / DPM / ZoomRatio - ActivePOS.Margin.Left
        P.Y = CType(e, MouseEventArgs).Y / DPM / ZoomRatio - ActivePOS.Margin.Top
        Dim OldItem As ActiveItems = ActiveItem
        ActiveItem = ActiveItems.None
        With ActivePOS
            If .LogoLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Logo
            ElseIf .TitleLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Title
            ElseIf .CoNameLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.CoName
            ElseIf HorizLineContains(.DetailLoc.Left, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight, P) Then
                ActiveItem = ActiveItems.DetailTitleHeight
            ElseIf HorizLineContains(.DetailLoc.Left, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight + .ItemHeight, P) Then
                ' Only the line under the first row is tested for ItemHeight; the lines below
                ' later rows are not.
                ActiveItem = ActiveItems.ItemHeight
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .PriceWidth, P) Then
                ActiveItem = ActiveItems.PriceLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .PriceWidth + .ActionWidth, P) Then
                ActiveItem = ActiveItems.DateLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .PriceWidth + .ActionWidth + .DateWidth, P) Then
                ActiveItem = ActiveItems.NumberLine
            Else
                ActiveItem = ActiveItems.None
            End If
        End With
        ' Repaints only when the selection changed, and shows the wheel shortcuts in the status
        ' bar.
        If OldItem <> ActiveItem Then
            tspHelp.Text = "حركت چرخ موس همراه با Ctrl = حركت افقي | حركت چرخ موس همراه با Shift = تغيير اندازه "
            SetLocations()
        End If


    End Sub

    ''' <summary>
    ''' Wheel edit of a rectangle element, in whole millimetres: one notch (Delta 120) changes the
    ''' value by 1, and a forward turn (positive Delta) decreases it. Shift changes the width, kept
    ''' at 5 mm or more and below the margin width; the margin itself may grow to the paper edge.
    ''' Ctrl moves X, Alt changes the height, and no modifier moves Y. An out-of-range X or Y drops
    ''' to 0. The status bar shows the result as x;y;w;h.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal e As MouseEventArgs, Optional ByVal Resize As Boolean = True)
        If Not DefinePOS Then Exit Sub
        Dim S As Integer
        If My.Computer.Keyboard.ShiftKeyDown Then
            If Resize Then
                S = Loc.Width - e.Delta / 120
                If S >= 5 AndAlso (S < ActivePOS.Margin.Width OrElse (Loc = ActivePOS.Margin AndAlso Loc.X + S <= Paper.Width)) Then
                    Loc.Width = S
                ElseIf S >= ActivePOS.Margin.Width Then
                    Loc.Width = ActivePOS.Margin.Width
                Else
                    Loc.Width = 5
                End If
            End If
        ElseIf My.Computer.Keyboard.CtrlKeyDown Then
            S = Loc.X - e.Delta / 120
            If S >= 0 AndAlso S < ActivePOS.Margin.Width Then
                Loc.X = S
            Else
                Loc.X = 0
            End If
        ElseIf My.Computer.Keyboard.AltKeyDown Then
            If Resize Then
                S = Loc.Height - e.Delta / 120
                If S >= 0 AndAlso S < ActivePOS.Margin.Height Then
                    Loc.Height = S
                ElseIf S > 0 Then
                    Loc.Height = ActivePOS.Margin.Height
                Else
                    Loc.Height = 0
                End If
            End If
        Else
            S = Loc.Y - e.Delta / 120
            If S >= 0 AndAlso S < ActivePOS.Margin.Height Then
                Loc.Y = S
            Else
                Loc.Y = 0
            End If
        End If
        tspInfo.Text = RectToStr(Loc)
    End Sub
    ''' <summary>
    ''' Wheel edit of a single size or column width. With Shift the value stays between 0 and the
    ''' margin width; with no modifier, between 0 and the margin height. Stepping past either end
    ''' wraps to the other: a forward notch at 0 jumps to the margin size, and a backward notch at
    ''' the limit jumps to 0.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal e As MouseEventArgs)
        If Not DefinePOS Then Exit Sub
        Dim S As Integer
        If My.Computer.Keyboard.ShiftKeyDown Then
            S = Loc - e.Delta / 120
            If S >= 0 AndAlso S < ActivePOS.Margin.Width Then
                Loc = S
            Else
                If e.Delta > 0 Then
                    Loc = ActivePOS.Margin.Width
                Else
                    Loc = 0
                End If
            End If
        Else
            S = Loc - e.Delta / 120
            If S >= 0 AndAlso S < ActivePOS.Margin.Height Then
                Loc = S
            Else
                If e.Delta > 0 Then
                    Loc = ActivePOS.Margin.Height
                Else
                    Loc = 0
                End If
            End If
        End If
        tspInfo.Text = Loc.ToString
    End Sub
    ''' <summary>
    ''' Routes a wheel turn to the field behind the selected element. Each separator line edits the
    ''' width of the column on its left: the price line edits PriceWidth, the date line ActionWidth,
    ''' and the number line DateWidth. Row height is kept at 1 mm or more, since a zero height would
    ''' stack every row on one line.
    ''' </summary>
    Private Sub pnlPaper_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlPaper.MouseWheel
        If Not DefinePOS Then Exit Sub
        tspHelp.Text = "حركت چرخ موس = حركت عمودي | حركت چرخ موس همراه با Ctrl = حركت افقي | حركت چرخ موس همراه با Shift = تغيير عرض | حركت چرخ موس همراه با Alt = تغيير ارتفاع "
        If DesignMode Then Exit Sub
        If ActiveItem = ActiveItems.None Then Exit Sub
        If e.Delta = 0 Then Exit Sub
        With ActivePOS
            Select Case ActiveItem
                Case ActiveItems.Logo
                    MoveLocation(.LogoLoc, e)
                Case ActiveItems.Title
                    MoveLocation(.TitleLoc, e)
                Case ActiveItems.CoName
                    MoveLocation(.CoNameLoc, e)
                Case ActiveItems.DateLine
                    MoveLocation(.ActionWidth, e)
                Case ActiveItems.DetailTitleHeight
                    MoveLocation(.DetailTitleHeight, e)
                Case ActiveItems.ItemHeight
                    MoveLocation(.ItemHeight, e)
                    If .ItemHeight <= 0 Then .ItemHeight = 1
                Case ActiveItems.Margin
                    MoveLocation(.Margin, e)
                Case ActiveItems.PriceLine
                    MoveLocation(.PriceWidth, e)
                Case ActiveItems.NumberLine
                    MoveLocation(.DateWidth, e)
            End Select
        End With
        SetLocations()
    End Sub
    ''' <summary>
    ''' Set while a paint is in progress, so a paint raised during it returns at once.
    ''' </summary>
    Private Painting As Boolean = False
    ''' <summary>
    ''' Skips empty clip regions and shows the clip rectangle in the status bar before drawing the
    ''' whole slip.
    ''' </summary>
    Private Sub pnlPaper_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlPaper.Paint
        If Painting Then Exit Sub
        If e.ClipRectangle.Width = 0 OrElse e.ClipRectangle.Height = 0 Then Exit Sub
        Painting = True
        tspInfo.Text = e.ClipRectangle.ToString
        DrawItems(e.Graphics, True)
        Painting = False
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Set by KeyDown when it used a key, so the KeyPress that follows is swallowed.
    ''' </summary>
    Dim BypassKey As Boolean = False
    Private Sub me_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If DesignMode Then Exit Sub
        If BypassKey Then
            e.Handled = True
            BypassKey = False
        End If
    End Sub

    ''' <summary>
    ''' Arrow-key edit of a rectangle in 1 mm steps. Plain arrows move it. Shift with Up/Down
    ''' changes the height (kept at 2 mm or more), and Shift with Left/Right changes the width (kept
    ''' at 5 mm or more). Moves stop at 0 and at the margin size. Any other key leaves e.Handled
    ''' unset, so KeyDown neither repaints nor swallows it.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal e As KeyEventArgs, Optional ByVal Resize As Boolean = True)
        If Not DefinePOS Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Up
                If e.Modifiers = Keys.Shift Then
                    If Resize AndAlso Loc.Height > 2 Then Loc.Height -= 1
                Else
                    If Loc.Y > 0 Then Loc.Y -= 1
                End If
                e.Handled = True
            Case Keys.Down
                If e.Modifiers = Keys.Shift Then
                    If Resize AndAlso Loc.Height < ActivePOS.Margin.Height Then Loc.Height += 1
                Else
                    If Loc.Y < ActivePOS.Margin.Height Then Loc.Y += 1
                End If
                e.Handled = True
            Case Keys.Left
                If e.Modifiers = Keys.Shift Then
                    If Resize AndAlso Loc.Width > 5 Then Loc.Width -= 1
                Else
                    If Loc.X > 0 Then Loc.X -= 1
                End If
                e.Handled = True
            Case Keys.Right
                If e.Modifiers = Keys.Shift Then
                    If Resize AndAlso Loc.Width < ActivePOS.Margin.Width Then Loc.Width += 1
                Else
                    If Loc.X < ActivePOS.Margin.Width Then Loc.X += 1
                End If
                e.Handled = True
        End Select
        If e.Handled Then tspHelp.Text =
            "فلش‌ها = حركت | فلش چپ و راست همراه با Shift = تغيير عرض | فلش بالا و پايين همراه با Shift = تغيير ارتفاع | فلش همراه Ctrl = انتخاب عنوان بعدي/قبلي"
        tspInfo.Text = RectToStr(Loc)
    End Sub
    ''' <summary>
    ''' Arrow-key edit of a size or column width. Left and Up take off 1 mm, down to 1; Down and
    ''' Right add 1 mm, up to the margin width.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal e As KeyEventArgs)
        If Not DefinePOS Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Left, Keys.Up
                If Loc > 1 Then Loc -= 1
                e.Handled = True
            Case Keys.Down, Keys.Right
                If Loc < ActivePOS.Margin.Width Then Loc += 1
                e.Handled = True
        End Select
        If e.Handled Then tspHelp.Text = "فلش چپ و راست = حركت به چپ و راست"
        tspInfo.Text = Loc.ToString
    End Sub
    ''' <summary>
    ''' Keyboard editing in definition mode. Ctrl with an arrow moves the selection through the
    ''' elements in enum order, Margin to NumberLine, wrapping at both ends, so Ctrl+Down on
    ''' NumberLine selects Margin. Other keys go to the MoveLocation overload for the selected
    ''' field, using the same field mapping as the wheel handler. A used key repaints the preview
    ''' and sets BypassKey.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not DefinePOS OrElse DesignMode Then Exit Sub
        If ActiveItem = ActiveItems.None Then Exit Sub
        If e.Handled Then Exit Sub

        If e.Modifiers = Keys.Control Then
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Right Then
                If ActiveItem = ActiveItems.NumberLine Then
                    ActiveItem = ActiveItems.Margin
                Else
                    ActiveItem += 1
                End If
                e.Handled = True
            ElseIf e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Left Then
                If ActiveItem = ActiveItems.Margin Then
                    ActiveItem = ActiveItems.NumberLine
                Else
                    ActiveItem -= 1
                End If
                e.Handled = True
            End If
        Else
            With ActivePOS
                Select Case ActiveItem
                    Case ActiveItems.Logo
                        MoveLocation(.LogoLoc, e)
                    Case ActiveItems.Title
                        MoveLocation(.TitleLoc, e)
                    Case ActiveItems.CoName
                        MoveLocation(.CoNameLoc, e)
                    Case ActiveItems.DateLine
                        MoveLocation(.ActionWidth, e)
                    Case ActiveItems.DetailTitleHeight
                        MoveLocation(.DetailTitleHeight, e)
                    Case ActiveItems.ItemHeight
                        MoveLocation(.ItemHeight, e)
                        If .ItemHeight <= 0 Then .ItemHeight = 1
                    Case ActiveItems.Margin
                        MoveLocation(.Margin, e)
                    Case ActiveItems.PriceLine
                        MoveLocation(.PriceWidth, e)
                    Case ActiveItems.NumberLine
                        MoveLocation(.DateWidth, e)
                End Select
            End With
        End If
        If e.Handled Then SetLocations()
        BypassKey = e.Handled
    End Sub

    ''' <summary>
    ''' Live preview of a dragged rectangle; it does not change the layout. The new position is
    ''' clamped to the margin size. The union of the old and new boxes is converted to pixels, with
    ''' width and height doubled, and invalidated, and Update repaints it at once. The new outline
    ''' is then drawn over it on a fresh Graphics in millimetres.
    ''' </summary>
    Private Sub DrawLocation(ByVal Loc As Rectangle, ByVal Move As Point)
        If Not DefinePOS Then Exit Sub
        If Move.X = 0 AndAlso Move.Y = 0 Then Exit Sub
        Dim NewLoc As Rectangle = Loc
        Dim S As Integer
        S = Loc.X - Move.X
        If S >= 0 AndAlso S < ActivePOS.Margin.Width Then
            NewLoc.X = S
        Else
            If S > 0 Then
                NewLoc.X = ActivePOS.Margin.Width
            Else
                NewLoc.X = 0
            End If
        End If
        S = Loc.Y - Move.Y
        If S >= 0 AndAlso S < ActivePOS.Margin.Height Then
            NewLoc.Y = S
        Else
            If S > 0 Then
                NewLoc.Y = ActivePOS.Margin.Height
            Else
                NewLoc.Y = 0
            End If
        End If
        tspInfo.Text = RectToStr(Loc)
        Using gr As Graphics = pnlPaper.CreateGraphics()
            Loc = Rectangle.Union(Loc, NewLoc)
            Loc.X = Loc.X * (DPM * ZoomRatio)
            Loc.Y = Loc.Y * (DPM * ZoomRatio)
            Loc.Width = Loc.Width * (DPM * ZoomRatio * 2)
            Loc.Height = Loc.Height * (DPM * ZoomRatio * 2)
            pnlPaper.Invalidate(Loc)
            pnlPaper.Update()
            gr.PageUnit = GraphicsUnit.Millimeter
            gr.PageScale = ZoomRatio
            DrawRectangle(gr, False, NewLoc)
        End Using
    End Sub
    ''' <summary>
    ''' Position of the last preview line, so the next move can invalidate it. It is -1 when no drag
    ''' is in progress.
    ''' </summary>
    Private OldY As Integer = -1
    ''' <summary>
    ''' Live preview of a dragged line; Vertical is for column separators. The new position is
    ''' clamped to the margin width or height. A narrow strip around the previous position is
    ''' invalidated and repainted, and the line is drawn at its new position between StartPoint and
    ''' EndPoint.
    ''' </summary>
    Private Sub DrawLocation(ByVal Loc As Integer, ByVal Move As Integer, ByVal Vertical As Boolean, ByVal StartPoint As Integer, ByVal EndPoint As Integer)
        If Not DefinePOS OrElse Move = 0 Then Exit Sub
        Dim S As Integer = Loc - Move
        If Vertical Then
            If S < 0 OrElse S >= ActivePOS.Margin.Width Then
                If S > 0 Then
                    S = ActivePOS.Margin.Width
                Else
                    S = 0
                End If
            End If
        ElseIf S < 0 OrElse S >= ActivePOS.Margin.Height Then
            If S > 0 Then
                S = ActivePOS.Margin.Height
            Else
                S = 0
            End If
        End If
        tspInfo.Text = Loc.ToString
        Dim Sq As Rectangle
        Using gr As Graphics = pnlPaper.CreateGraphics()
            If Vertical Then
                Sq.X = OldY - 2
                Sq.Width = 5
                Sq.Y = StartPoint - 1
                Sq.Height = EndPoint - StartPoint + 2
            Else
                Sq.Y = OldY - 2
                Sq.Height = 5
                Sq.X = StartPoint
                Sq.Width = EndPoint - StartPoint
            End If
            Sq.X = Sq.X * (DPM * ZoomRatio)
            Sq.Y = Sq.Y * (DPM * ZoomRatio)
            Sq.Width = Sq.Width * (DPM * ZoomRatio * 2)
            Sq.Height = Sq.Height * (DPM * ZoomRatio * 2)
            pnlPaper.Invalidate(Sq)
            pnlPaper.Update()
            gr.PageUnit = GraphicsUnit.Millimeter
            gr.PageScale = ZoomRatio
            If Vertical Then
                DrawLine(gr, False, S, StartPoint, S, EndPoint)
            Else
                DrawLine(gr, False, StartPoint, S, EndPoint, S)
            End If
            OldY = S
        End Using
    End Sub
    Dim PreviuseMouseLoc As Point
    ''' <summary>
    ''' Drives the drag preview, and only while a drag is in progress with the left button down. The
    ''' offset is start minus current position, in millimetres, so it is positive for moves left or
    ''' up; that is why the move helpers subtract it. Dragging 38 pixels right at zoom 1 gives
    ''' CInt(-38 / 3.7795) = -10, which moves the element 10 mm right. Lines are previewed at
    ''' absolute positions: the detail top or left plus the relevant heights or widths.
    ''' </summary>
    Private Sub pnlPaper_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseMove
        If MouseDownStart.X = 0 Then OldY = -1 : Exit Sub
        If e.Location = PreviuseMouseLoc Then Exit Sub
        PreviuseMouseLoc = e.Location
        If e.Button <> Windows.Forms.MouseButtons.Left OrElse e.Clicks > 1 Then Exit Sub

        tspInfo.Text = "X:" & CStr(e.Location.X - MouseDownStart.X) & "   Y:" & CStr(e.Location.Y - MouseDownStart.Y)
        Dim Move As New Point(CInt((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio), CInt((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio))
        If Move.X = 0 AndAlso Move.Y = 0 Then Exit Sub
        ' Once the offset reaches a whole millimetre the press counts as a drag, and its Click is
        ' ignored.
        AbortClick = True
        If DesignMode OrElse ActiveItem = ActiveItems.None Then Exit Sub
        With ActivePOS
            Select Case ActiveItem
                Case ActiveItems.Logo
                    DrawLocation(.LogoLoc, Move)
                Case ActiveItems.Title
                    DrawLocation(.TitleLoc, Move)
                    Exit Sub
                Case ActiveItems.CoName
                    DrawLocation(.CoNameLoc, Move)
                Case ActiveItems.DetailTitleHeight
                    DrawLocation(.DetailTitleHeight + .DetailLoc.Top, Move.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                Case ActiveItems.ItemHeight
                    DrawLocation(.ItemHeight + .DetailLoc.Top + .DetailTitleHeight, Move.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                Case ActiveItems.PriceLine
                    DrawLocation(.DetailLoc.Left + .PriceWidth, Move.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.DateLine
                    DrawLocation(.DetailLoc.Left + .PriceWidth + .ActionWidth, Move.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.NumberLine
                    DrawLocation(.DetailLoc.Left + .PriceWidth + .DateWidth + .ActionWidth, Move.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.Margin
                    DrawLocation(.Margin, Move)
                    Exit Sub
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Commits a drag to a rectangle. The offset is subtracted from X and Y, and each is clamped
    ''' between 0 and the margin width or height.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal Move As Point)
        If Not DefinePOS Then Exit Sub
        Dim S As Integer
        S = Loc.X - Move.X
        If S >= 0 AndAlso S < ActivePOS.Margin.Width Then
            Loc.X = S
        Else
            If S > 0 Then
                Loc.X = ActivePOS.Margin.Width
            Else
                Loc.X = 0
            End If
        End If
        S = Loc.Y - Move.Y
        If S >= 0 AndAlso S < ActivePOS.Margin.Height Then
            Loc.Y = S
        Else
            If S > 0 Then
                Loc.Y = ActivePOS.Margin.Height
            Else
                Loc.Y = 0
            End If
        End If
        tspInfo.Text = RectToStr(Loc)
    End Sub

    ''' <summary>
    ''' Commits a drag to a size or column width, clamped between 0 and the margin height. The same
    ''' range applies whether the field is a height or a width.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal Move As Integer)
        If Not DefinePOS Then Exit Sub
        Dim S As Integer
        S = Loc - Move
        If S >= 0 AndAlso S < ActivePOS.Margin.Height Then
            Loc = S
        Else
            If S > 0 Then
                Loc = ActivePOS.Margin.Height
            Else
                Loc = 0
            End If
        End If
        tspInfo.Text = Loc.ToString
    End Sub

    ''' <summary>
    ''' Ends a drag. Releasing any other button cancels the drag and repaints. A release with no
    ''' whole-millimetre offset keeps the press. Otherwise the drag start is cleared, the offset is
    ''' applied to the field behind the selected element (same mapping as the wheel and keys), and
    ''' the preview is redrawn.
    ''' </summary>
    Private Sub pnlPaper_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseUp
        If MouseDownStart.X = 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Left Then MouseDownStart.X = 0 : SetLocations() : Exit Sub
        If e.Clicks > 1 Then Exit Sub
        tspInfo.Text = "X:" & CStr(e.Location.X - MouseDownStart.X) & "   Y:" & CStr(e.Location.Y - MouseDownStart.Y)
        Dim Move As New Point(CInt((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio), CInt((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio))
        If Move.X = 0 AndAlso Move.Y = 0 Then Exit Sub
        MouseDownStart.X = 0
        MouseDownStart.Y = 0
        If DesignMode OrElse ActiveItem = ActiveItems.None Then Exit Sub
        With ActivePOS
            Select Case ActiveItem
                Case ActiveItems.Logo
                    MoveLocation(.LogoLoc, Move)
                Case ActiveItems.Title
                    MoveLocation(.TitleLoc, Move)
                Case ActiveItems.CoName
                    MoveLocation(.CoNameLoc, Move)
                Case ActiveItems.DetailTitleHeight
                    MoveLocation(.DetailTitleHeight, Move.Y)
                Case ActiveItems.ItemHeight
                    MoveLocation(.ItemHeight, Move.Y)
                Case ActiveItems.PriceLine
                    MoveLocation(.PriceWidth, Move.X)
                Case ActiveItems.DateLine
                    MoveLocation(.ActionWidth, Move.X)
                Case ActiveItems.NumberLine
                    MoveLocation(.DateWidth, Move.X)
                Case ActiveItems.Margin
                    MoveLocation(.Margin, Move)
            End Select
            SetLocations()
        End With
    End Sub

    ''' <summary>
    ''' Keeps pnlMain filling the client area under the toolbar, and re-centres the paper.
    ''' </summary>
    Private Sub POSPrintCashLis_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        pnlMain.Size = New Size(Me.ClientSize.Width, Me.ClientSize.Height - ToolStrip1.Height)
        SetPictureSize()
    End Sub
    ''' <summary>
    ''' Resets the zoom to 100% through the text box, and TextChanged recomputes the ratio. The text
    ''' is set only when it differs.
    ''' </summary>
    Private Sub SetAutoZoomRatio()
        If txtZoom.Text <> "100%" Then txtZoom.Text = "100%"
    End Sub
    Private Sub RemoveZoomCheck()
        miZoom100.Checked = False
        miZoom150.Checked = False
        miZoom200.Checked = False
        miZoom50.Checked = False
        miZoom75.Checked = False
        miZoom30.Checked = False
    End Sub
    ''' <summary>
    ''' Ticks the menu item that matches the zoom exactly and tints the box. A zoom with no menu
    ''' item, such as 125%, leaves nothing ticked and the normal window colour.
    ''' </summary>
    Private Sub SetZoomCheck()
        RemoveZoomCheck()
        txtZoom.BackColor = Color.AliceBlue
        Select Case ZoomRatio
            Case 1.0!
                miZoom100.Checked = True
            Case 1.5!
                miZoom150.Checked = True
            Case 2.0!
                miZoom200.Checked = True
            Case 0.5!
                miZoom50.Checked = True
            Case 0.75!
                miZoom75.Checked = True
            Case 0.3!
                miZoom30.Checked = True
            Case Else
                txtZoom.BackColor = Color.FromName("Window")
        End Select
    End Sub
    Private Sub miZoom30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom30.Click
        txtZoom.Text = "30%"
    End Sub

    Private Sub miZoom50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom50.Click
        txtZoom.Text = "50%"
    End Sub

    Private Sub miZoom75_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom75.Click
        txtZoom.Text = "75%"
    End Sub

    Private Sub miZoom100_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miZoom100.Click
        txtZoom.Text = "100%"
    End Sub

    Private Sub miZoom150_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom150.Click
        txtZoom.Text = "150%"
    End Sub

    Private Sub miZoom200_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoom200.Click
        txtZoom.Text = "200%"
    End Sub
    ''' <summary>
    ''' Preview scale, where 1 means 100%. DrawItems sets it to 1 while printing.
    ''' </summary>
    Private ZoomRatio As Single = 1.0!
    ''' <summary>
    ''' Parses the zoom text with or without a percent sign: "150%" gives 1.5, and empty text counts
    ''' as 100. Text that is not a number above 0 is ignored, and the old zoom stays.
    ''' </summary>
    Private Sub txtZoom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZoom.TextChanged
        Dim S As String = txtZoom.Text.Trim
        If S.Length = 0 Then S = "100"
        If S.EndsWith("%") Then S = S.Substring(0, S.Length - 1)

        Dim Value As Double
        If Not Double.TryParse(S, Value) OrElse Value <= 0 Then Exit Sub
        ZoomRatio = Value / 100
        SetZoomCheck()
        SetPictureSize()
        pnlPaper.Refresh()
    End Sub
    ''' <summary>
    ''' Stores the current layout as the FormDefinition string in the first Type 90 row, adding a
    ''' row if none was loaded. The table is then written back through the shared adapter.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If dsDefinition.Count > 0 Then
            dsDefinition(0).Description = Me.FormDefinition
        Else
            dsDefinition.AddSmallListsRow(90, "چارچوب چاپ ليست كالا", 0, Me.FormDefinition)
        End If
        SharedData.daSmallLists.Update(dsDefinition)
    End Sub
    ''' <summary>
    ''' A single font dialog, reused for every font choice.
    ''' </summary>
    Private FontSelect As New System.Windows.Forms.FontDialog

    ''' <summary>
    ''' Lets the user pick a font for the field passed ByRef. On OK the field is replaced and the
    ''' preview repaints; on cancel the field is left as it was.
    ''' </summary>
    Private Sub SelectFont(ByRef fnt As Font)
        FontSelect.AllowVerticalFonts = True
        FontSelect.FontMustExist = True
        FontSelect.MaxSize = 400
        FontSelect.MinSize = 4
        FontSelect.ScriptsOnly = False
        FontSelect.ShowColor = False
        FontSelect.Font = fnt
        If FontSelect.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            fnt = FontSelect.Font
            Refresh()
        End If
    End Sub

    Private Sub miFontTitle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFontTitle.Click
        SelectFont(ActivePOS.TitleFont)
    End Sub

    Private Sub miFontCoName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFontCoName.Click
        SelectFont(ActivePOS.CoDateFont)
    End Sub

    Private Sub miFontDetailTitle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFontDetailTitle.Click
        SelectFont(ActivePOS.DetailTitleFont)
    End Sub

    Private Sub miFontText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFontAction.Click
        SelectFont(ActivePOS.TextFont)
    End Sub

    Private Sub miFontDate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFontDate.Click
        SelectFont(ActivePOS.DateFont)
    End Sub

    Private Sub miFontValue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFontValue.Click
        SelectFont(ActivePOS.ValueFont)
    End Sub

    Private Sub miFontSum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFontSum.Click
        SelectFont(ActivePOS.SumFont)
    End Sub

    Private Sub miFontSumLbl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFontSumLbl.Click
        SelectFont(ActivePOS.SumLblFont)
    End Sub

    Private Sub miFontDescription_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFontDescription.Click
        SelectFont(ActivePOS.DescriptionFont)
    End Sub

    ''' <summary>
    ''' Writes a rectangle as x;y;w;h, so the default margin becomes 4;4;72;3276. The semicolons
    ''' keep it inside one comma-separated FormDefinition field.
    ''' </summary>
    Private Function RectToStr(ByVal Rec As Rectangle) As String
        Return Rec.X.ToString & ";" & Rec.Y.ToString & ";" & Rec.Width.ToString & ";" & Rec.Height.ToString

    End Function
    ''' <summary>
    ''' Reads x;y;w;h back into Rec field by field and returns False on the first failure, leaving
    ''' already-read fields changed. For example, 4;4;72 sets X, Y and Width, then fails on the
    ''' missing height.
    ''' </summary>
    Private Function StrToRect(ByVal Str As String, ByRef Rec As Rectangle) As Boolean
        Dim S() As String = Str.Split(";"c)
        Try
            Rec.X = Integer.Parse(S(0))
            Rec.Y = Integer.Parse(S(1))
            Rec.Width = Integer.Parse(S(2))
            Rec.Height = Integer.Parse(S(3))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Writes name;size;style;unit;charset, with the style as its integer value and the unit by
    ''' name. A 12 pt bold font gives size 12, style 1 and unit Point.
    ''' </summary>
    Private Function FontToStr(ByVal fnt As Font) As String
        Return fnt.Name & ";" & fnt.Size.ToString & ";" & CInt(fnt.Style).ToString & ";" & fnt.Unit.ToString & ";" & fnt.GdiCharSet.ToString

    End Function
    ''' <summary>
    ''' Rebuilds a font from FontToStr text. Enum.Parse accepts the numeric style and the unit name,
    ''' and any malformed part throws to the caller.
    ''' </summary>
    Private Function StrToFont(ByVal Str As String) As Font
        Dim S() As String = Str.Split(";"c)
        Return New Font(S(0), CSng(S(1)), CType([Enum].Parse(GetType(FontStyle), S(2)), FontStyle), CType([Enum].Parse(GetType(GraphicsUnit), S(3)), GraphicsUnit), CByte(S(4)))
    End Function


    ''' <summary>
    ''' The whole layout as one comma-separated string of 19 fields: the flags; the margin, logo,
    ''' title, company name and detail rectangles; the header and row heights; the price, action and
    ''' date widths; six fonts; and the paper width and height. The sum, sum label and description
    ''' fonts are not included.
    ''' </summary>
    Public Property FormDefinition As String
        Get
            With ActivePOS
                Return CType(.ShowFlag, Long).ToString & "," & _
                RectToStr(.Margin) & "," & _
                RectToStr(.LogoLoc) & "," & _
                RectToStr(.TitleLoc) & "," & _
                RectToStr(.CoNameLoc) & "," & _
                RectToStr(.DetailLoc) & "," & _
                .DetailTitleHeight.ToString & "," & _
                .ItemHeight.ToString & "," & _
                .PriceWidth.ToString & "," & _
                .ActionWidth.ToString & "," & _
                .DateWidth.ToString & "," & _
                FontToStr(.TitleFont) & "," & _
                FontToStr(.CoDateFont) & "," & _
                FontToStr(.DetailTitleFont) & "," & _
                FontToStr(.DateFont) & "," & _
                FontToStr(.ValueFont) & "," & _
                FontToStr(.TextFont) & "," & _
                Paper.Width.ToString & "," & _
                Paper.Height.ToString
            End With
        End Get
        Set(ByVal value As String)
            ' Parsing starts from the defaults. Anything not reached before an error, and the
            ' three fonts the string does not carry, keep their default values. A parse error is
            ' reported, and the fields already read stay as read.
            LoadDefaults()
            Dim S() As String = value.Split(New Char() {","c})
            With ActivePOS
                Try
                    .ShowFlag = CType(Long.Parse(S(0)), Flags)
                    StrToRect(S(1), .Margin)
                    StrToRect(S(2), .LogoLoc)
                    StrToRect(S(3), .TitleLoc)
                    StrToRect(S(4), .CoNameLoc)
                    StrToRect(S(5), .DetailLoc)
                    .DetailTitleHeight = Integer.Parse(S(6))
                    .ItemHeight = Integer.Parse(S(7))
                    .PriceWidth = Integer.Parse(S(8))
                    .ActionWidth = Integer.Parse(S(9))
                    .DateWidth = Integer.Parse(S(10))
                    .TitleFont = StrToFont(S(11))
                    .CoDateFont = StrToFont(S(12))
                    .DetailTitleFont = StrToFont(S(13))
                    .DateFont = StrToFont(S(14))
                    .ValueFont = StrToFont(S(15))
                    .TextFont = StrToFont(S(16))
                    Paper.Width = Integer.Parse(S(17))
                    Paper.Height = Integer.Parse(S(18))
                Catch ex As Exception
                    ReportErrors(ex, "", True)
                    azExceptionShow.Show(ex, "", "")
                End Try
            End With

        End Set
    End Property

    ''' <summary>
    ''' Opens the PaperMargins dialog with the current paper width and margins, scaled by its
    ''' PaperMultiplier. On OK it reads back the paper width, the left and top margins, and the
    ''' margin width. The right margin is derived as paper width minus the margin's right edge: 80 -
    ''' (4 + 72) = 4 mm with defaults.
    ''' </summary>
    Private Sub miMargins_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miMargins.Click
        Using m As New PaperMargins
            m.pnlPaper.Size = New Drawing.Size(m.PaperMultiplier * Paper.Width, 0)
            m.txtWidth.Value = Paper.Width
            Try
                m.txtUp.Value = ActivePOS.Margin.Y
                m.txtLeft.Value = ActivePOS.Margin.X
                m.txtRight.Value = Paper.Width - ActivePOS.Margin.Right
                m.pnlPaper.Padding = New Windows.Forms.Padding(
                    m.PaperMultiplier * m.txtLeft.Value,
                    m.PaperMultiplier * m.txtUp.Value,
                    m.PaperMultiplier * m.txtRight.Value, 0)
            Catch ex As Exception
                ReportErrors(ex, "", True)
                azExceptionShow.Show(ex, "", "")
            End Try

            If m.ShowDialog = Windows.Forms.DialogResult.OK Then
                Paper.Width = CType(m.pnlPaper.Width / m.PaperMultiplier, Integer)
                SetPictureSize()
                ActivePOS.Margin.X = CType(m.pnlPaper.Padding.Left / m.PaperMultiplier, Integer)
                ActivePOS.Margin.Y = CType(m.pnlPaper.Padding.Top / m.PaperMultiplier, Integer)
                Dim L As Integer = ActivePOS.Margin.Width
                Dim H As Integer = ActivePOS.Margin.Height
                ' Margin width is the panel width less both paddings, scaled back to millimetres.
                ActivePOS.Margin.Width = CType((m.pnlPaper.Width - (m.pnlPaper.Padding.Right + m.pnlPaper.Padding.Left)) / m.PaperMultiplier, Integer)
                Refresh()
            End If
        End Using

    End Sub

    ''' <summary>
    ''' After confirmation, restores the built-in layout and repaints. The stored layout changes
    ''' only when Save is used.
    ''' </summary>
    Private Sub miInitialState_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miInitialState.Click
        If AzMsgBox.Show("آيا مي‌خواهيد همه تغييرات شما در اين فرم از بين بروند؟" + vbCrLf + vbCrLf + "در صورت تاييد نماي ظاهري رسيد فروش به صورت اوليه درمي‌آيد" + vbCrLf, "دقت نماييد", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            LoadDefaults()
            SetPictureSize()
            Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Shows the scroll event details in the status bar.
    ''' </summary>
    Private Sub pnlMain_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles pnlMain.Scroll
        tspInfo.Text = " NewValue:" + e.NewValue.ToString + " OldValue:" + e.OldValue.ToString + " Type:" + e.Type.ToString + " Orientation:" + e.ScrollOrientation.ToString
    End Sub

    ''' <summary>
    ''' A double-click opens the font dialog for the selected element: the title, company name and
    ''' header line, or, for the separators, the value, date and text fonts. If nothing is selected,
    ''' a point in the detail area picks the font by region: the header first, then the amount,
    ''' action and date columns by X. The row-number column has no font of its own.
    ''' </summary>
    Private Sub pnlPaper_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPaper.DoubleClick
        Select Case ActiveItem
            Case ActiveItems.Title
                SelectFont(ActivePOS.TitleFont)
            Case ActiveItems.CoName
                SelectFont(ActivePOS.CoDateFont)
            Case ActiveItems.DetailTitleHeight
                SelectFont(ActivePOS.DetailTitleFont)
            Case ActiveItems.PriceLine
                SelectFont(ActivePOS.ValueFont)
            Case ActiveItems.DateLine
                SelectFont(ActivePOS.DateFont)
            Case ActiveItems.NumberLine
                SelectFont(ActivePOS.TextFont)
            Case Else
                pnlPaper.Focus()
                Dim P As New Point
                P.X = CType(e, MouseEventArgs).X / DPM / ZoomRatio - ActivePOS.Margin.Left
                P.Y = CType(e, MouseEventArgs).Y / DPM / ZoomRatio - ActivePOS.Margin.Top
                If ActivePOS.DetailLoc.Contains(P.X, P.Y) Then
                    If P.Y <= ActivePOS.DetailLoc.Top + ActivePOS.DetailTitleHeight Then
                        SelectFont(ActivePOS.DetailTitleFont)
                    ElseIf P.X < ActivePOS.PriceWidth Then
                        SelectFont(ActivePOS.ValueFont)
                    ElseIf P.X < ActivePOS.PriceWidth + ActivePOS.ActionWidth Then
                        SelectFont(ActivePOS.TextFont)
                    ElseIf P.X < ActivePOS.PriceWidth + ActivePOS.ActionWidth + ActivePOS.DateWidth Then
                        SelectFont(ActivePOS.DateFont)
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Orders the rows for printing from the table's DefaultView.Sort string. Six exact strings are
    ''' recognised: ascending and DESC for ActionName, PerUpdateDate and Value. Anything else sorts
    ''' by ID ascending. Dates are compared as text, and DESC flips the signs: with "[Value] DESC",
    ''' values 10 and 25 give +1, so 25 comes first.
    ''' </summary>
    Public Class RowComparer
        Inherits Comparer(Of dsPOS.POSCashRow)
        Public Overrides Function Compare(ByVal param1 As dsPOS.POSCashRow, ByVal param2 As dsPOS.POSCashRow) As Integer
            If param1.Table.DefaultView.Sort.Trim = "[ActionName]" Then
                If param1.ActionName < param2.ActionName Then Return -1
                If param1.ActionName > param2.ActionName Then Return 1
                Return 0
            ElseIf param1.Table.DefaultView.Sort.Trim = "[ActionName] DESC" Then
                If param1.ActionName < param2.ActionName Then Return +1
                If param1.ActionName > param2.ActionName Then Return -1
                Return 0
            ElseIf param1.Table.DefaultView.Sort.Trim = "[PerUpdateDate]" Then
                If param1.PerUpdateDate < param2.PerUpdateDate Then Return -1
                If param1.PerUpdateDate > param2.PerUpdateDate Then Return 1
                Return 0
            ElseIf param1.Table.DefaultView.Sort.Trim = "[PerUpdateDate] DESC" Then
                If param1.PerUpdateDate < param2.PerUpdateDate Then Return +1
                If param1.PerUpdateDate > param2.PerUpdateDate Then Return -1
                Return 0
            ElseIf param1.Table.DefaultView.Sort.Trim = "[Value]" Then
                If param1.Value < param2.Value Then Return -1
                If param1.Value > param2.Value Then Return 1
                Return 0
            ElseIf param1.Table.DefaultView.Sort.Trim = "[Value] DESC" Then
                If param1.Value < param2.Value Then Return +1
                If param1.Value > param2.Value Then Return -1
                Return 0
            Else
                If param1.ID < param2.ID Then Return -1
                If param1.ID > param2.ID Then Return 1
                Return 0
            End If
        End Function
    End Class
End Class
