' Lays out, previews and prints a goods list on narrow roll paper. ShowDialog loads the warehouse
' rows. DrawItems draws them either on the preview panel at the current zoom or on the printer
' page at 100%, and the Draw helpers tell the two apart through _IsScreen, the margin offset and
' the calibration values. In define mode the user picks a layout element by clicking, then moves
' or resizes it with the wheel, the arrow keys or a mouse drag; each change edits the ActivePOS
' structure and triggers a repaint. The whole layout, fonts and paper size round-trip through the
' FormDefinition string, which Load reads from a SmallLists row of type 70 and Save writes back.
' Layout values are whole millimetres measured from the margin's top-left corner, and DPM with
' ZoomRatio converts them to panel pixels.
Imports System.Drawing.Printing
Imports System.IO
Imports AccWin.AccTools
Imports AccWinData.dsReports2
Imports FenletorLib

''' <summary>
''' Keeps the layout in ActivePOS and the paper size in Paper. Drawing, hit-testing and editing all
''' read these two fields, so a change to either must be followed by SetPictureSize or a repaint
''' before it shows.
''' </summary>
Public Class POSPrintListGoods
    Inherits BaseForm

    'Declarations

    Const DPM = 3.7795275590551185 ' Dot per Millimeter

    ''' <summary>
    ''' True when the form is opened to design the layout. It enables editing input, the active-item
    ''' outlines, grey drawing of out-of-bounds items, and the font and save toolbar items.
    ''' </summary>
    Private DefinePOS As Boolean

    ''' <summary>
    ''' When set, ShowDialog never shows the form and printing skips the print dialog.
    ''' </summary>
    Dim _DirectPrint As Boolean = False

    ''' <summary>
    ''' Warehouse rows listed on the slip; the table grows by one ItemHeight for each row.
    ''' </summary>
    Dim dt As New ViwAccWarehouseInfoDataTable

    ''' <summary>
    ''' Holds the stored SmallLists rows of type 70; only the first row's Description is read and
    ''' written as the layout string.
    ''' </summary>
    Dim dsDefinition As New AccWinData.dsApplication.SmallListsDataTable ' تعریف های از پیش نشانده شده

    ''' <summary>
    ''' Selectable layout elements. Ctrl with an arrow in me_KeyDown steps through the values from
    ''' Margin to CodeLine in declared order and wraps, so inserting a value here changes that
    ''' cycle.
    ''' </summary>
    Public Enum ActiveItems
        None
        Margin
        Logo
        Title
        CoName
        DetailTitleHeight
        ItemHeight
        NetPriceLine
        TitleLine
        CodeLine
    End Enum
    ''' <summary>
    ''' ActivePOS is a structure held in a field, so With blocks and ByRef arguments such as
    ''' MoveLocation(.LogoLoc, e) change its members in place rather than a copy.
    ''' </summary>
    Dim ActivePOS As New DefinitionType
    ''' <summary>
    ''' Paper size in millimetres. On screen DrawItems resets Height to fit the table, while Width
    ''' comes from the stored definition or from the margins dialog.
    ''' </summary>
    Dim Paper As Size = New Size(80, 3276)

    ''' <summary>
    ''' Shared by every text draw. DrawItems sets Alignment before each group of texts, so the order
    ''' of drawing decides which alignment a text gets.
    ''' </summary>
    Private StrFormat As New StringFormat(StringFormatFlags.DirectionRightToLeft)
    Private Brsh As New SolidBrush(Color.Black)
    Private GrayBrsh As New SolidBrush(Color.LightGray)
    Dim MyPen As New Pen(Color.Black, 0.2)
    ''' <summary>
    ''' Maroon outline drawn around the selected element in define mode.
    ''' </summary>
    Private ActivePen As New Pen(Color.Maroon, 1)
    ''' <summary>
    ''' Copy of the IsScreen argument of the latest DrawItems call. The Draw helpers read it to
    ''' choose between screen and printer behaviour.
    ''' </summary>
    Private _IsScreen As Boolean = False
    Dim nText As Integer = 0

    ''' <summary>
    ''' Hatched brush and pen used for the dashed cut line drawn below the table.
    ''' </summary>
    Private bDash As New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DarkVertical, Color.Black, Color.White)
    Private pDash As New Pen(bDash, 0.3)
    ''' <summary>
    ''' Subtracted from every drawn position only when printing, as DrawText, DrawImage,
    ''' DrawRectangle and DrawLine show.
    ''' </summary>
    Dim CalibrateX As Integer = 4 ' طول حاشیه کم شده سمت چپ
    Dim CalibrateY As Integer = 4 '   طول حاشیه کم شده سمت رو
    ''' <summary>
    ''' Element picked by the last click; None turns off wheel, key and drag editing.
    ''' </summary>
    Public ActiveItem As ActiveItems
    ''' <summary>
    ''' Panel pixel where the left button went down. An X of 0 means no drag is in progress, so
    ''' MouseMove and MouseUp test only X, and MouseUp resets only X when it cancels a drag.
    ''' </summary>
    Private MouseDownStart As Point
    ''' <summary>
    ''' Set once a drag has moved by at least one whole millimetre, so the Click raised after the
    ''' drag does not repeat the hit-test.
    ''' </summary>
    Private AbortClick As Boolean = False
    ''' <summary>
    ''' Stops pnlPaper_Paint from starting a second DrawItems while one is still running.
    ''' </summary>
    Private Painting As Boolean = False
    ''' <summary>
    ''' Set by me_KeyDown when it handled a key, so that me_KeyPress swallows the next key press
    ''' once.
    ''' </summary>
    Private BypassKey As Boolean = False
    ''' <summary>
    ''' Last preview position of a dragged table line, in millimetres, used to repaint the strip the
    ''' old preview covered; -1 when no drag is active.
    ''' </summary>
    Private OldY As Integer = -1
    ''' <summary>
    ''' Last MouseMove location, so repeated events at the same point are ignored.
    ''' </summary>
    Private PreviuseMouseLoc As Point
    ''' <summary>
    ''' 1 means 100%. Printing draws at 1 and then restores it.
    ''' </summary>
    Private ZoomRatio As Single = 1.0F
    ''' <summary>
    ''' One dialog reused by SelectFont for all six fonts.
    ''' </summary>
    Private FontSelect As New FontDialog()

    ''' <summary>
    ''' Loads the rows and the stored layout, then either shows the form modally or, with
    ''' DirectPrint, runs the Load handler and the print button without showing the form and returns
    ''' DialogResult.None. A load error is reported and the method carries on with whatever was
    ''' filled.
    ''' </summary>
    Public Function ShowDialog(IsDefine As Boolean, Optional DirectPrint As Boolean = False) As DialogResult
        Try
            Dim daReports As New AccWinData.dsReports2TableAdapters.ViwAccWarehouseInfoTableAdapter
            daReports.Connection = PublicValues.GetConnection(PublicValues.BaseType.AccComputerDB)
            daReports.Fill(dt)


            ' In define mode only the last ten rows are kept, removed from the front, so the
            ' preview stays short; for example, 25 rows leave rows 16 to 25.
            If IsDefine Then
                While (dt.Count > 10)
                    dt.Rows.RemoveAt(0)
                End While
            End If
        Catch ex As Exception
            AzExceptionShow.Show(ex, "", "")
            Common.ReportErrors(ex, "", True)
        End Try

        ' The shared adapter's select command is swapped to read only type 70 rows and restored in
        ' Finally, so other users of SharedData.daSmallLists keep their query even if the fill
        ' fails.
        Dim OldSmallListsSelectCommand As String = SharedData.daSmallLists.SelectCommand.CommandText
        Try
            SharedData.daSmallLists.SelectCommand.CommandText = "Select * from SmallLists with(nolock) where Type=70"
            ' Cleared first so a repeated call does not add the definition rows twice.
            dsDefinition.Clear()
            SharedData.daSmallLists.Fill(dsDefinition)
        Catch ERex As Exception
            AzExceptionShow.Show(ERex, "", "")
            Common.ReportErrors(ERex, "", True)
        Finally
            SharedData.daSmallLists.SelectCommand.CommandText = OldSmallListsSelectCommand
        End Try

        For Each Row As ViwAccWarehouseInfoRow In dt
        Next
        ' Set before the Load handler runs, because it decides which toolbar items stay and what
        ' ApplyOptions does.
        DefinePOS = IsDefine
        _DirectPrint = DirectPrint

        If DirectPrint Then
            ' The form is never shown on this path, so the Load handler is called by hand to build
            ' the layout before printing.
            Call POSPrintListGoods_Load(Nothing, Nothing)
            Call btnPrint.PerformClick()
        Else
            Return MyBase.ShowDialog()
        End If
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object,
                                ByVal e As EventArgs) Handles btnCancel.Click

        Close()
    End Sub


    ''' <summary>
    ''' On every close, clears the help text and saves a fresh AccConfigurationValues instance as
    ''' the shared configuration.
    ''' </summary>
    Private Sub POSPrintListGoods_FormClosed(ByVal sender As Object,
                                             ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        tspHelp.Text = ""
        SharedData.AppConfig = New AccConfigurationValues
        With SharedData.AppConfig.POS
            SharedData.AppConfig.Save(0)
        End With
    End Sub

    ''' <summary>
    ''' Restores the built-in layout for 80 mm paper. The 4 mm margins leave a 72 mm printable
    ''' width, and the 24 mm logo at X 24 is centred (24 + 12 = 36, half of 72). Title, company name
    ''' and table follow at Y 24, 34 and 45, and the column widths 20 + 30 + 15 leave 7 mm for the
    ''' row-number column.
    ''' </summary>
    Private Sub LoadDefaults()

        With ActivePOS
            Paper.Width = 80
            Paper.Height = 5008
            ' DrawItems tests only the logo, title and company-name bits of ShowFlag; the table
            ' columns are drawn whatever the other bits hold.
            .ShowFlag = Flags.ShowLogo Or Flags.ShowTitle Or Flags.ShowCoName Or Flags.ShowCode Or Flags.ShowName Or Flags.ShowNetPrice
            ' The margin height is also the bound that the move and resize code uses for every Y
            ' value and height.
            .Margin = New Rectangle(4, 4, 72, 3276)
            .LogoLoc = New Rectangle(24, 0, 24, 24)
            .TitleLoc = New Rectangle(0, 24, 72, 10)
            .CoNameLoc = New Rectangle(0, 34, 72, 10)
            .DetailLoc = New Rectangle(0, 45, 72, 4000)
            .DetailTitleHeight = 7
            .ItemHeight = 7
            .NetPriceWidth = 20
            .TitleWidth = 30
            .CodeWidth = 15

            ' Sizes are the 100% sizes in points; DrawText rescales a copy of each font by
            ' ZoomRatio on every draw.
            .TitleFont = New Font("B Titr", 18, FontStyle.Bold, GraphicsUnit.Point)
            .CoNameFont = New Font("B Nazanin", 18, FontStyle.Bold, GraphicsUnit.Point)
            .ValueFont = New Font("B Yekan", 12, FontStyle.Bold, GraphicsUnit.Point)
            .DetailTitleFont = New Font("B Titr", 10, FontStyle.Bold, GraphicsUnit.Point)
            .NameFont = New Font("B Nazanin", 12, FontStyle.Bold, GraphicsUnit.Point)
            .CodeFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
        End With
    End Sub

    ''' <summary>
    ''' Hides the design tools outside define mode, loads the stored layout or the defaults, then
    ''' sizes and centres the paper panel and resets the zoom to 100%.
    ''' </summary>
    Private Sub POSPrintListGoods_Load(ByVal sender As Object,
                                       ByVal e As EventArgs) Handles Me.Load

        If DefinePOS = False Then
            ToolStrip1.Items.Remove(miFonts)
            ToolStrip1.Items.Remove(btnSave)
        End If

        ' With no stored row the defaults stand. Otherwise the FormDefinition setter, which itself
        ' starts from the defaults, parses the first row's description.
        If dsDefinition.Count <= 0 Then
            Call LoadDefaults()
        Else
            FormDefinition = dsDefinition(0).Description.Trim
        End If

        Text = "چاپ ليست كالاها"
        PrintDocument1.DocumentName = SharedData.AppConfig.POS.POSName
        WindowState = FormWindowState.Maximized

        ApplyOptions()

        SetPictureSize()
        SetAutoZoomRatio()

        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Sets up a one-page portrait job on a custom paper size matching Paper, then prints through
    ''' PrintDocument1, whose PrintPage handler draws everything. With _DirectPrint the dialog is
    ''' skipped and the prepared settings are used as they are.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        ' A missing default printer is detected from the text of the settings' ToString, and the
        ' method stops with a message instead of printing.
        If PrintDocument1.PrinterSettings.ToString.Contains("Default printer is not set") Then
            AzMsgBox.Show($"هيچ چاپگري نصب نشده است يا <RED>«چاپگر پيش فرض»</RED> مشخص نشده است.")
            Exit Sub
        End If

        PrintDialog1.AllowCurrentPage = True
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.PrinterSettings.FromPage = 1
        PrintDialog1.PrinterSettings.MinimumPage = 1
        PrintDialog1.PrinterSettings.MaximumPage = 1
        PrintDialog1.PrinterSettings.ToPage = 1
        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        Dim MyPaperKind As PaperKind = Printing.PaperKind.Custom
        MyPaperKind = Printing.PaperKind.Custom
        ' PaperSize takes hundredths of an inch, so millimetres are multiplied by 100/25.4; for
        ' example, the 80 mm width becomes CInt(314.96) = 315.
        PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize =
            New PaperSize("Custom", CInt(Paper.Width * 100 / 25.4), CInt(Paper.Height * 100 / 25.4))
        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        ' If the printer lists a paper size of kind Custom, that entry replaces the one built
        ' above.
        For Each ps As PaperSize In PrintDialog1.PrinterSettings.PaperSizes
            If ps.Kind = MyPaperKind Then
                PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = ps
                Exit For
            End If
        Next ps
        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        ' Margins are in hundredths of an inch as well: a 4 mm margin becomes CInt(15.75) = 16.
        ' The right and bottom margins take the left and top values.
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Left = CInt(ActivePOS.Margin.Left * 100 / 25.4)
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Right = CInt(ActivePOS.Margin.Left * 100 / 25.4)
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Top = CInt(ActivePOS.Margin.Top * 100 / 25.4)
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Bottom = CInt(ActivePOS.Margin.Top * 100 / 25.4)

        ' Without direct print, the settings chosen in the dialog are used only when the dialog
        ' returns OK.
        If _DirectPrint OrElse PrintDialog1.ShowDialog() = vbOK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings

            PrintDocument1.Print()
        End If

    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' With IsScreen False, DrawItems forces ZoomRatio to 1 and applies CalibrateX and
        ' CalibrateY; the screen zoom is restored afterwards.
        Dim OldZoom As Single = ZoomRatio
        DrawItems(e.Graphics, False)
        ZoomRatio = OldZoom
        ' The slip is always printed as a single page, however many rows there are.
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Repaints the panel at once; the editing handlers call it after each change to ActivePOS.
    ''' </summary>
    Sub SetLocations()
        pnlPaper.Refresh()
    End Sub

    ''' <summary>
    ''' Sizes the panel to the paper at the current zoom, plus 2 pixels of width, and centres it in
    ''' pnlMain when it fits. A panel wider or taller than the client area is pinned to the left or
    ''' top. For example, 80 mm at 150% gives 80 × 3.78 × 1.5 + 2, about 456 pixels.
    ''' </summary>
    Sub SetPictureSize()
        pnlPaper.Width = Paper.Width * DPM * ZoomRatio + 2
        pnlPaper.Height = Paper.Height * DPM * ZoomRatio

        If pnlPaper.Width > ClientSize.Width Then
            pnlPaper.Left = 0
        Else
            pnlPaper.Left = (pnlMain.Width - pnlPaper.Width) / 2
            If pnlPaper.Left <> (pnlMain.Width - pnlPaper.Width) / 2 Then pnlPaper.Left = (pnlMain.Width - pnlPaper.Width) / 2
            ' Keeps the offset from going negative when pnlMain is narrower than the panel.
            If pnlPaper.Left < 0 Then
                pnlPaper.Left = 0
            End If
        End If

        If pnlPaper.Height > ClientSize.Height Then
            pnlPaper.Top = 0
        Else
            pnlPaper.Top = (pnlMain.Height - pnlPaper.Height) / 2
            If pnlPaper.Top <> (pnlMain.Height - pnlPaper.Height) / 2 Then pnlPaper.Left = (pnlMain.Width - pnlPaper.Width) / 2
            If pnlPaper.Top < 0 Then
                pnlPaper.Top = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Outside define mode, places the table just below the title at X 0. Its height is the smaller
    ''' of the room left inside the margin and the header plus one ItemHeight per row; for example,
    ''' 10 rows at 7 mm give 7 + 70 = 77 mm.
    ''' </summary>
    Private Sub ApplyOptions()
        If Not DefinePOS Then
            With ActivePOS
                .DetailLoc = .Margin

                .DetailLoc.Y = .TitleLoc.Bottom
                .DetailLoc.X = 0
                .DetailLoc.Height = .Margin.Height - .DetailLoc.Top
                .DetailLoc.Height = Math.Min(.DetailLoc.Height, .DetailTitleHeight + dt.Count * .ItemHeight)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs at the start of every DrawItems. The table takes the margin's width, starts 1 mm below
    ''' the lower of title and company name, and is as tall as the header plus the rows. With the
    ''' defaults, Y = max(44, 34) + 1 = 45, and 10 rows give a height of 77.
    ''' </summary>
    Private Sub CalculateDetailRec()
        With ActivePOS
            .DetailLoc = .Margin
            .DetailLoc.Y = Math.Max(.CoNameLoc.Bottom, .TitleLoc.Bottom) + 1
            .DetailLoc.X = 0
            .DetailLoc.Height = .DetailTitleHeight + .ItemHeight * dt.Count

            ' Keeps at least 5 mm free beside the price and title columns; for example, width 72
            ' with price 20 and title 50 cuts the title to 72 - 20 - 5 = 47.
            If .NetPriceWidth + .TitleWidth + 5 > .DetailLoc.Width Then
                .TitleWidth = .DetailLoc.Width - .NetPriceWidth - 5
            End If

            ' A code column under 5 mm is widened to 5. The title column, and then the price
            ' column, shrink so that 10 mm and then 15 mm stay free for the code and row-number
            ' columns.
            If .CodeWidth < 5 Then
                .CodeWidth = 5
                If .TitleWidth + .NetPriceWidth + 10 > .DetailLoc.Width Then
                    .TitleWidth = .DetailLoc.Width - .NetPriceWidth - 10
                    If .NetPriceWidth + 15 > .DetailLoc.Width Then
                        .NetPriceWidth = .DetailLoc.Width - 15
                    End If
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Draws the whole slip on one Graphics in millimetres: logo, title and company name according
    ''' to their flags, then the column headers, the table frame and separators, one line per sorted
    ''' row, and the dashed cut line. The Draw helpers add the margin offset and, when printing,
    ''' subtract the calibration, so positions here are relative to the margin. On screen the method
    ''' may call itself once more after resizing the paper to fit the content.
    ''' </summary>
    Private Sub DrawItems(ByVal gr As Graphics,
                          ByVal IsScreen As Boolean)

        ' Must be set first, because every Draw helper reads _IsScreen instead of taking it as a
        ' parameter.
        _IsScreen = IsScreen
        nText += 1
        ' The black pen is recreated on each draw and the previous one disposed.
        If MyPen IsNot Nothing Then MyPen.Dispose()
        MyPen = New Pen(Color.Black, 0.2)
        StrFormat.LineAlignment = StringAlignment.Center
        StrFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft

        ' Printing always draws at 100%; PrintDocument1_PrintPage restores the screen zoom
        ' afterwards.
        If Not IsScreen Then
            ZoomRatio = 1
        End If

        CalculateDetailRec()

        gr.PageUnit = GraphicsUnit.Millimeter
        StrFormat.Trimming = StringTrimming.Character
        With ActivePOS
            ' Rows are copied into an array and sorted with RowComparer, which follows the table's
            ' DefaultView.Sort, so the slip keeps the view's current sort order.
            Dim V() As ViwAccWarehouseInfoRow = dt.Select
            Dim comparer As New RowComparer()

            Array.Sort(V, comparer)

            ' With millimetre page units, a scale of ZoomRatio makes each layout millimetre
            ' ZoomRatio millimetres on the device, which matches the panel size set by
            ' SetPictureSize.
            gr.PageScale = ZoomRatio

            If IsScreen Then
                Try
                    Dim pgRec As RectangleF
                    pgRec.X = 0
                    pgRec.Y = 0
                    pgRec.Width = Paper.Width * DPM * ZoomRatio
                    pgRec.Height = Paper.Height * DPM * ZoomRatio
                Catch Exp As Exception
                End Try
            End If

            ' Toggling and then setting the right-to-left flag leaves it set, whatever its state
            ' was before.
            StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionRightToLeft

            StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft
            Dim LocBase As Rectangle = .DetailLoc
            LocBase.Y += .DetailTitleHeight
            LocBase.Height = .ItemHeight
            ' The logo, title and company name are each drawn only when their flag bit is set, and
            ' are outlined when they are the active item.
            If (.ShowFlag And Flags.ShowLogo) > 0 Then
                If Not DrawImage(gr, IsScreen AndAlso ActiveItem = ActiveItems.Logo, .LogoLoc, SharedData.AppConfig.POS.POSLogoFile) Then Exit Sub
            End If

            If (.ShowFlag And Flags.ShowTitle) > 0 Then
                StrFormat.Alignment = StringAlignment.Center
                ' Title and company name pass the margin as their container, so a box lying fully
                ' outside it is greyed on screen and left out of the print.
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Title, .TitleFont, .TitleLoc, "ليست كالاها", .Margin) Then Exit Sub
            End If

            If (.ShowFlag And Flags.ShowCoName) > 0 Then
                StrFormat.Alignment = StringAlignment.Center
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.CoName, .CoNameFont, .CoNameLoc, SharedData.AppConfig.POS.SellerName, .Margin) Then Exit Sub
            End If

            ' The height follows the sorted array's length: the header plus one ItemHeight per
            ' row.
            .DetailLoc.Height = .DetailTitleHeight + V.Length * .ItemHeight

            Dim Index As Integer = 1
            StrFormat.Alignment = StringAlignment.Center
            Dim RemainedWidth As Integer = .DetailLoc.Width

            ' Header cells run left to right: price, title, code, and the row-number column, which
            ' takes whatever width is left. With the defaults they span 0–20, 20–50, 50–65 and
            ' 65–72 mm.
            LocBase = .DetailLoc
            LocBase.Height = .DetailTitleHeight
            LocBase.Width = 0
            LocBase.X = LocBase.Right
            LocBase.Width = .NetPriceWidth
            RemainedWidth -= .NetPriceWidth
            ' Header cells pass an empty container, so DrawText skips the bounds test, and they
            ' are never outlined as active.
            If Not DrawText(gr, False, .DetailTitleFont, LocBase, "فـي(" & SharedData.AppConfig.Company.PriceUnit & ")", New Rectangle) Then Exit Sub
            LocBase.X = LocBase.Right
            LocBase.Width = .TitleWidth
            RemainedWidth -= .TitleWidth
            If Not DrawText(gr, False, .DetailTitleFont, LocBase, $"شــــرح", New Rectangle) Then Exit Sub
            LocBase.X = LocBase.Right
            LocBase.Width = .CodeWidth
            RemainedWidth -= .CodeWidth
            If Not DrawText(gr, False, .DetailTitleFont, LocBase, $"كد كالا", New Rectangle) Then Exit Sub
            LocBase.X = LocBase.Right
            LocBase.Width = RemainedWidth
            If Not DrawText(gr, False, .DetailTitleFont, LocBase, $"رديف", New Rectangle) Then Exit Sub

            '' ''''''''''''''''''''''''''''''''''''''''''''''''
            '' ''           ترسیم جدول                     ''
            '' ''''''''''''''''''''''''''''''''''''''''''''''''
            Index = 1
            ' Frame and separators: the outer rectangle, the line under the header, and the three
            ' column separators, each separator drawn only when it falls strictly inside the
            ' table's width.
            LocBase = .DetailLoc
            LocBase.Height = .DetailTitleHeight
            LocBase.Width = 0
            LocBase.Y = .DetailLoc.Y + .DetailTitleHeight
            DrawRectangle(gr, False, .DetailLoc)
            ' This line is outlined when DetailTitleHeight is selected; the separators below
            ' follow their matching ActiveItems values in the same way.
            DrawLine(gr,
                     IsScreen AndAlso ActiveItem = ActiveItems.DetailTitleHeight,
                     .DetailLoc.Left, .DetailLoc.Top + .DetailTitleHeight,
                     .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight)

            LocBase.X = LocBase.Right

            LocBase.Width = .NetPriceWidth
            If LocBase.Right > 0 AndAlso LocBase.Right < .DetailLoc.Right Then
                DrawLine(gr,
                         IsScreen AndAlso ActiveItem = ActiveItems.NetPriceLine,
                         LocBase.Right, .DetailLoc.Top, LocBase.Right, .DetailLoc.Bottom)
            End If
            LocBase.X = LocBase.Right

            LocBase.Width = .TitleWidth
            If LocBase.Right > 0 AndAlso LocBase.Right < .DetailLoc.Right Then
                DrawLine(gr,
                         IsScreen AndAlso ActiveItem = ActiveItems.TitleLine,
                         LocBase.Right, .DetailLoc.Top, LocBase.Right, .DetailLoc.Bottom)
            End If
            LocBase.X = LocBase.Right

            LocBase.Width = .CodeWidth
            If LocBase.Right > 0 AndAlso LocBase.Right < .DetailLoc.Right Then
                DrawLine(gr,
                         IsScreen AndAlso ActiveItem = ActiveItems.CodeLine,
                         LocBase.Right, .DetailLoc.Top, LocBase.Right, .DetailLoc.Bottom)
            End If
            Dim MyValue As String


            ' Each row redraws its cells from X 0 with the same widths as the header. The row
            ' number is the row's 1-based position in the sorted array, not a stored value.
            For Index = 1 To V.Length
                Dim dr As ViwAccWarehouseInfoRow = V(Index - 1)

                ' Under a right-to-left format, Near places the price and the title at the right
                ' edge of their cells.
                StrFormat.Alignment = StringAlignment.Near

                LocBase.X = 0
                LocBase.Width = 0
                RemainedWidth = .DetailLoc.Width

                LocBase.X = LocBase.Right
                LocBase.Width = .NetPriceWidth
                RemainedWidth -= .NetPriceWidth
                If Not dr.IsPriceSellNull Then
                    ' Grouping commas become slashes and negatives show in parentheses. For
                    ' example, where the culture's group separator is a comma, 1234567.5 prints as
                    ' 1/234/567.5 and -50 as (50).
                    If Not DrawText(gr, False, .ValueFont, LocBase, dr.PriceSell.ToString("#,#0.##;(#,#0.##)").Replace(",", "/"), New Rectangle) Then Exit Sub
                End If

                LocBase.X = LocBase.Right
                LocBase.Width = .TitleWidth
                RemainedWidth -= .TitleWidth
                If Not dr.IsTitleNull Then
                    If Not DrawText(gr, False, .NameFont, LocBase, dr.Title, New Rectangle) Then Exit Sub
                End If

                LocBase.X = LocBase.Right
                LocBase.Width = .CodeWidth
                RemainedWidth -= .CodeWidth

                ' Far puts the code at the left edge of its cell under the right-to-left format.
                StrFormat.Alignment = StringAlignment.Far
                MyValue = ""


                ' The configured code type decides which code is printed. A null code, or a type
                ' not listed, leaves an empty string, which only the preview marks.
                Select Case SharedData.AppConfig.POS.PrintCodeType
                    Case AccTypes.CodeTypes.AccCode
                        If Not dr.IsAccCodeNull Then
                            MyValue = dr.AccCode
                        End If

                    Case AccTypes.CodeTypes.BarCode
                        If Not dr.IsBarCodeNull Then
                            MyValue = dr.BarCode
                        End If

                    Case AccTypes.CodeTypes.IranCode
                        If Not dr.IsIranCodeNull Then
                            MyValue = dr.IranCode
                        End If

                    Case AccTypes.CodeTypes.StandardCode
                        If Not dr.IsStandardCodeNull Then
                            MyValue = dr.StandardCode
                        End If
                End Select

                If Not DrawText(gr, False, .CodeFont, LocBase, MyValue, New Rectangle) Then Exit Sub
                StrFormat.Alignment = StringAlignment.Center

                LocBase.X = LocBase.Right
                LocBase.Width = RemainedWidth
                If Not DrawText(gr, False, .NameFont, LocBase, CStr(Index), New Rectangle) Then Exit Sub

                ' Moves down one row. Separators go only between rows, because the frame already
                ' draws the bottom edge.
                LocBase.X = .DetailLoc.X
                LocBase.Y = LocBase.Y + .ItemHeight
                If Index < V.Length Then
                    DrawLine(gr,
                             IsScreen AndAlso ActiveItem = ActiveItems.ItemHeight,
                             .DetailLoc.Left, LocBase.Y,
                             .DetailLoc.Right, LocBase.Y)
                End If
            Next

            ' The three column separators are drawn again after the rows, this time without the
            ' bounds check.
            LocBase.X = 0
            LocBase.Width = 0

            LocBase.X = LocBase.Right
            LocBase.Width = .NetPriceWidth
            DrawLine(gr,
                     IsScreen AndAlso ActiveItem = ActiveItems.NetPriceLine,
                     LocBase.Right, .DetailLoc.Top, LocBase.Right, .DetailLoc.Bottom)
            LocBase.X = LocBase.Right
            LocBase.Width = .TitleWidth
            DrawLine(gr,
                     IsScreen AndAlso ActiveItem = ActiveItems.TitleLine,
                     LocBase.Right, .DetailLoc.Top, LocBase.Right, .DetailLoc.Bottom)
            LocBase.X = LocBase.Right
            LocBase.Width = .CodeWidth
            DrawLine(gr,
                     IsScreen AndAlso ActiveItem = ActiveItems.CodeLine,
                     LocBase.Right, .DetailLoc.Top, LocBase.Right, .DetailLoc.Bottom)

            StrFormat.Alignment = StringAlignment.Near

            ' The dashed cut line spans the full paper width 1 mm below the table, drawn directly
            ' without the left-margin offset or the calibration. With the defaults and 10 rows it
            ' lies at 122 + 1 + 4 = 127 mm.
            gr.DrawLine(pDash,
                        0,
                        .DetailLoc.Bottom + 1 + .Margin.Top,
                        Paper.Width,
                        .DetailLoc.Bottom + 1 + .Margin.Top)
            ' On screen the paper height is set to end 3 mm below the table plus the top margin
            ' (122 + 3 + 4 = 129 mm in that example). When the height changes, the panel is
            ' resized and the slip drawn again, and the second pass finds the height equal and
            ' stops.
            If IsScreen AndAlso Paper.Height <> (.DetailLoc.Bottom + 3 + .Margin.Top) Then
                Paper.Height = .DetailLoc.Bottom + 3 + .Margin.Top
                SetPictureSize()
                DrawItems(gr, IsScreen)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws one text box at Loc, offset by the margin, through PageText.Draw with a font scaled by
    ''' ZoomRatio, and returns True on every path. Boxes 2 mm high or less, or lying outside a
    ''' non-empty Container, are drawn grey on screen and skipped on paper; outside define mode such
    ''' low boxes are skipped altogether. In define mode an active box gets a maroon outline.
    ''' </summary>
    Function DrawText(ByVal gr As Graphics,
                      ByVal IsActive As Boolean,
                      ByVal ItemFont As Font,
                      ByVal Loc As Rectangle,
                      ByVal Text As String,
                      ByVal Container As Rectangle) As Boolean
        ' Nothing draws nothing at all, while an empty string is marked on screen below.
        If Text Is Nothing Then Return True

        If Not DefinePOS AndAlso Loc.Height <= 2 Then Return True
        Dim Sb As SolidBrush = Brsh

        If Loc.Height <= 2 OrElse (Container.Width <> 0 AndAlso Not Loc.IntersectsWith(Container)) Then ' اگر ارتفاع خیلی کوچک باشد
            If _IsScreen Then
                Sb = GrayBrsh
            Else
                Return True
            End If
        End If

        ' Blank text is replaced only on screen, so the design preview shows an empty cell while
        ' the print stays blank.
        If Text.Trim.Length <= 0 AndAlso _IsScreen Then
            Text = "«خالي»"
        End If

        Dim Pos As RectangleF

        Pos.X = Loc.X + ActivePOS.Margin.Left
        Pos.Y = Loc.Y + ActivePOS.Margin.Top
        Pos.Width = Loc.Width
        Pos.Height = Loc.Height
        ' Printer output skips boxes 2 mm or smaller in either direction, and moves the rest up
        ' and left by the calibration.
        If Not _IsScreen Then
            If Pos.Width <= 2 OrElse Pos.Height <= 2 Then
                ' پرینتر مانعی به وجود نمی آورد ولی نمایشگر  ایجاد می کند

                Return True
            End If
            Pos.X -= CalibrateX
            Pos.Y -= CalibrateY
        End If

        ' A box of zero or negative width draws no text; in define mode an active one is marked by
        ' a vertical maroon line instead.
        If Pos.Width > 0 Then
            Dim MyItemFont As Font
            ' A new font is built for each draw and disposed after it; at 150% a 12-point font
            ' becomes 18 points.
            MyItemFont = New Font(ItemFont.FontFamily,
                                  ItemFont.Size * ZoomRatio,
                                  ItemFont.Style,
                                  ItemFont.Unit,
                                  ItemFont.GdiCharSet)
            PageText.Draw(gr, _IsScreen, Text,
                          MyItemFont,
                          Sb,
                          Pos,
                          StrFormat)
            MyItemFont.Dispose()
            If DefinePOS Then
                If IsActive Then
                    gr.DrawRectangle(ActivePen, Pos.X, Pos.Y, Pos.Width, Pos.Height)
                End If
            End If
        Else
            If DefinePOS Then
                If IsActive Then
                    gr.DrawLine(ActivePen, Pos.X, Pos.Y, Pos.X, Pos.Y + Pos.Height)
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Draws the logo file stretched into Loc plus the margin offset, reading the file on every
    ''' draw and releasing it at once. A missing file draws nothing, but the active outline still
    ''' appears in define mode. Tiny boxes are skipped outside define mode.
    ''' </summary>
    Function DrawImage(ByVal gr As Graphics,
                       ByVal IsActive As Boolean,
                       ByVal Loc As Rectangle,
                       ByVal ImageFile As String) As Boolean

        If Loc.Width <= 2 OrElse Loc.Height <= 2 Then ' اگر ارتفاع خیلی کوچک باشد
            If Not DefinePOS Then Return True
        End If

        Dim ImagePos As RectangleF

        ImagePos.X = Loc.X + ActivePOS.Margin.Left
        ImagePos.Y = Loc.Y + ActivePOS.Margin.Top
        ImagePos.Width = Loc.Width
        ImagePos.Height = Loc.Height
        ' As in DrawText, the calibration applies only when printing.
        If Not _IsScreen Then
            ImagePos.X -= CalibrateX
            ImagePos.Y -= CalibrateY
        End If

        If ImagePos.Width > 0 Then
            If File.Exists(ImageFile) Then
                Using Img As Image = Image.FromFile(ImageFile)
                    gr.DrawImage(Img,
                                 ImagePos.X, ImagePos.Y,
                                 ImagePos.Width, ImagePos.Height)
                End Using
            End If
            If DefinePOS Then
                If IsActive Then
                    gr.DrawRectangle(ActivePen,
                                     ImagePos.X,
                                     ImagePos.Y,
                                     ImagePos.Width,
                                     ImagePos.Height)
                End If
            End If
        Else
            If DefinePOS Then
                If IsActive Then
                    gr.DrawLine(ActivePen, ImagePos.X, ImagePos.Y, ImagePos.X, ImagePos.Y + ImagePos.Height)
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Draws the table frame. A tiny rectangle is skipped on paper and drawn grey on screen; an
    ''' active one in define mode gets only the maroon outline.
    ''' </summary>
    Private Sub DrawRectangle(ByVal gr As Graphics,
                              ByVal IsActive As Boolean,
                              ByVal Loc As Rectangle)
        If Loc.Width <= 2 OrElse Loc.Height <= 2 Then ' اگر ارتفاع خیلی کوچک باشد
            If Not _IsScreen Then Exit Sub
        End If

        Loc.X += ActivePOS.Margin.Left
        Loc.Y += ActivePOS.Margin.Top
        If Not _IsScreen Then
            Loc.X -= CalibrateX
            Loc.Y -= CalibrateY
        End If

        If DefinePOS Then
            If IsActive Then
                gr.DrawRectangle(ActivePen, Loc)
                Exit Sub
            End If
        End If
        If Loc.Width <= 2 OrElse Loc.Height <= 2 Then
            gr.DrawRectangle(Pens.Gray, Loc)
        Else
            gr.DrawRectangle(MyPen, Loc)
        End If
    End Sub

    ''' <summary>
    ''' Offsets both ends by the margin. On paper, a line shorter than 2 mm in both directions is
    ''' skipped and the ends are moved by the calibration values. Active lines in define mode are
    ''' maroon, near-points grey and all others black.
    ''' </summary>
    Private Sub DrawLine(ByVal gr As Graphics,
                         ByVal IsActive As Boolean,
                         ByVal Left As Integer,
                         ByVal Top As Integer,
                         ByVal Right As Integer,
                         ByVal Bottom As Integer)
        Left += ActivePOS.Margin.Left
        Top += ActivePOS.Margin.Top
        Right += ActivePOS.Margin.Left
        Bottom += ActivePOS.Margin.Top
        If Not _IsScreen Then
            If Bottom - Top < 2 AndAlso Right - Left < 2 Then Exit Sub
            Left -= CalibrateX
            Top -= CalibrateY
            Right -= CalibrateY
            Bottom -= CalibrateX
        End If

        If DefinePOS Then
            If IsActive Then
                gr.DrawLine(ActivePen, Left, Top, Right, Bottom)
                Exit Sub
            End If
        End If
        If Bottom - Top < 2 AndAlso Right - Left < 2 Then
            gr.DrawLine(Pens.Gray, Left, Top, Right, Bottom)
        Else
            gr.DrawLine(MyPen, Left, Top, Right, Bottom)
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection when focus moves to another control of this form, then repaints without
    ''' the outline.
    ''' </summary>
    Private Sub pnlPaper_LostFocus(sender As Object, e As EventArgs) Handles pnlPaper.LostFocus
        If ContainsFocus Then
            ActiveItem = ActiveItems.None
            Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Hit test for a vertical line with 1 mm of tolerance on each side; for example, x = 20
    ''' matches points with X from 19 to 21 between y1 and y2.
    ''' </summary>
    Private Function VertLineContains(ByVal y1 As Integer,
                                      ByVal y2 As Integer,
                                      ByVal x As Integer,
                                      ByVal P As Point) As Boolean
        Return P.X <= x + 1 AndAlso P.X >= x - 1 _
            AndAlso P.Y >= y1 AndAlso P.Y <= y2
    End Function

    ''' <summary>
    ''' Horizontal counterpart: Y within 1 mm of y, and X between x1 and x2.
    ''' </summary>
    Private Function HorizLineContains(ByVal x1 As Integer,
                                       ByVal x2 As Integer,
                                       ByVal y As Integer,
                                       ByVal P As Point) As Boolean
        Return P.X >= x1 AndAlso P.X <= x2 _
            AndAlso P.Y >= y - 1 AndAlso P.Y <= y + 1
    End Function

    ''' <summary>
    ''' Only a single left press in define mode starts a drag. The hit-test runs at once so the
    ''' dragged element is known before MouseMove.
    ''' </summary>
    Private Sub pnlPaper_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlPaper.MouseDown
        If Not DefinePOS Then Exit Sub
        If e.Button = MouseButtons.Left AndAlso e.Clicks <= 1 Then
            MouseDownStart = e.Location
            AbortClick = False
            pnlPaper_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Converts the click from panel pixels to layout millimetres and picks the first element under
    ''' it, in a fixed order: logo, title, company name, header line, first row line, then the three
    ''' column lines. For example, at 100% pixel (100, 200) gives X = CInt(100 / 3.78 - 4) = 22 and
    ''' Y = CInt(200 / 3.78 - 4) = 49.
    ''' </summary>
    Private Sub pnlPaper_Click(sender As Object, e As EventArgs) Handles pnlPaper.Click
        If AbortClick Then Exit Sub
        ' When the panel scrolls vertically, the zoom is reset to 100% through txtZoom.
        If pnlMain.VerticalScroll.Visible Then _
            Call SetAutoZoomRatio()

        pnlPaper.Focus()
        Dim Loc As New Point
        Loc.X = CInt(CType(e, MouseEventArgs).X / DPM / ZoomRatio - ActivePOS.Margin.Left)
        Loc.Y = CInt(CType(e, MouseEventArgs).Y / DPM / ZoomRatio - ActivePOS.Margin.Top)
        Dim Old As ActiveItems = ActiveItem
        ActiveItem = ActiveItems.None
        With ActivePOS
            ' Only the bottom line of the first data row selects ItemHeight; the later row lines
            ' cannot be picked.
            If .LogoLoc.Contains(Loc.X, Loc.Y) Then
                ActiveItem = ActiveItems.Logo
            ElseIf .TitleLoc.Contains(Loc.X, Loc.Y) Then
                ActiveItem = ActiveItems.Title
            ElseIf .CoNameLoc.Contains(Loc.X, Loc.Y) Then
                ActiveItem = ActiveItems.CoName
            ElseIf HorizLineContains(.DetailLoc.Left, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight, Loc) Then
                ActiveItem = ActiveItems.DetailTitleHeight
            ElseIf HorizLineContains(.DetailLoc.Left, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight + .ItemHeight, Loc) Then
                ActiveItem = ActiveItems.ItemHeight
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .NetPriceWidth, Loc) Then
                ActiveItem = ActiveItems.NetPriceLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .NetPriceWidth + .TitleWidth, Loc) Then
                ActiveItem = ActiveItems.TitleLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .NetPriceWidth + .TitleWidth + .CodeWidth, Loc) Then
                ActiveItem = ActiveItems.CodeLine
            Else
                ActiveItem = ActiveItems.None
            End If
        End With

        ' Only a change of selection updates the help text and repaints.
        If Old <> ActiveItem Then
            tspHelp.Text = "حركت چرخ موس همراه با Ctrl = حركت افقي | حركت چرخ موس همراه با Shift = تغيير اندازه "
            SetLocations()
        End If
    End Sub

    ''' <summary>
    ''' Wheel editing of a rectangle in define mode: each 120-unit notch changes one value by 1 mm,
    ''' and wheel up decreases it. No modifier moves Y, Ctrl moves X, Shift changes the width and
    ''' Alt the height; with Resize False only moves apply. For example, Y 24 with one notch down
    ''' (Delta -120) becomes 25. An X or Y moved outside the margin snaps to 0, and a height out of
    ''' range is clamped to 0 or to the margin height.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle,
                             ByVal e As MouseEventArgs,
                             Optional ByVal Resize As Boolean = True)
        If DefinePOS Then

            If My.Computer.Keyboard.ShiftKeyDown Then
                If Resize Then
                    Dim R As Integer = CInt(Loc.Width - e.Delta / 120)
                    ' A width below 5 mm, or one reaching the margin width, falls back to 5 mm;
                    ' the margin itself may widen up to the paper's right edge.
                    If R >= 5 AndAlso (R < ActivePOS.Margin.Width OrElse (Loc = ActivePOS.Margin AndAlso Loc.X + R <= Paper.Width)) Then
                        Loc.Width = R
                    Else
                        Loc.Width = 5
                    End If
                End If
            ElseIf My.Computer.Keyboard.CtrlKeyDown Then
                Dim R As Integer = CInt(Loc.X - e.Delta / 120)
                If R >= 0 AndAlso R < ActivePOS.Margin.Width Then
                    Loc.X = R
                Else
                    Loc.X = 0
                End If
            ElseIf My.Computer.Keyboard.AltKeyDown Then
                If Resize Then
                    Dim R As Integer = CInt(Loc.Height - e.Delta / 120)
                    If R >= 0 AndAlso R < ActivePOS.Margin.Height Then
                        Loc.Height = R
                    Else
                        Loc.Height = If(R < 0, 0, ActivePOS.Margin.Height)
                    End If
                End If
            Else
                Dim R As Integer = CInt(Loc.Y - e.Delta / 120)
                If R >= 0 AndAlso R < ActivePOS.Margin.Height Then
                    Loc.Y = R
                Else
                    Loc.Y = 0
                End If
            End If

            tspInfo.Text = RectToStr(Loc)
        End If
    End Sub

    ''' <summary>
    ''' Wheel editing of a single length: with Shift the margin width is the bound, otherwise the
    ''' margin height. Out of range, wheel up sets 0 and wheel down sets the bound; for example, 2
    ''' with three notches up gives -1 and so becomes 0.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer,
                             ByVal e As MouseEventArgs)
        If DefinePOS Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                Dim R As Integer = CInt(Loc - e.Delta / 120)
                If R >= 0 AndAlso R < ActivePOS.Margin.Width Then
                    Loc = R
                Else
                    If e.Delta > 0 Then
                        Loc = 0
                    Else
                        Loc = ActivePOS.Margin.Width
                    End If
                End If
            Else
                Dim R As Integer = CInt(Loc - e.Delta / 120)
                If R >= 0 AndAlso R < ActivePOS.Margin.Height Then
                    Loc = R
                Else
                    If e.Delta > 0 Then
                        Loc = 0
                    Else
                        Loc = ActivePOS.Margin.Height
                    End If
                End If
            End If
            tspInfo.Text = Loc.ToString
        End If
    End Sub

    ''' <summary>
    ''' Sends the wheel to the MoveLocation overload that matches the selected element, then
    ''' repaints. The help text is set before the None check, so it appears even when nothing is
    ''' selected.
    ''' </summary>
    Private Sub pnlPaper_MouseWheel(sender As Object, e As MouseEventArgs) Handles pnlPaper.MouseWheel
        If Not DefinePOS Then Exit Sub
        tspHelp.Text = "حركت چرخ موس = حركت عمودي | حركت چرخ موس همراه با Ctrl = حركت افقي " &
            "| حركت چرخ موس همراه با Shift = تغيير عرض | حركت چرخ موس همراه با Alt = تغيير ارتفاع "
        If DesignMode OrElse ActiveItem = ActiveItems.None OrElse e.Delta = 0 Then Exit Sub
        With ActivePOS
            Select Case ActiveItem
                Case ActiveItems.Logo
                    MoveLocation(.LogoLoc, e)
                Case ActiveItems.Title
                    MoveLocation(.TitleLoc, e)
                Case ActiveItems.CoName
                    MoveLocation(.CoNameLoc, e)
                Case ActiveItems.TitleLine
                    MoveLocation(.TitleWidth, e)
                Case ActiveItems.DetailTitleHeight
                    MoveLocation(.DetailTitleHeight, e)
                Case ActiveItems.ItemHeight
                    MoveLocation(.ItemHeight, e)
                    ' A row height of 0 would put every row on the header line, so it is kept at
                    ' no less than 1 mm.
                    If .ItemHeight <= 0 Then
                        .ItemHeight = 1
                    End If
                Case ActiveItems.Margin
                    MoveLocation(.Margin, e)
                Case ActiveItems.NetPriceLine
                    MoveLocation(.NetPriceWidth, e)
                Case ActiveItems.CodeLine
                    MoveLocation(.CodeWidth, e)
            End Select
        End With
        SetLocations()
    End Sub

    ''' <summary>
    ''' Skips empty clips and nested paints. The flag is cleared in Finally, so an exception while
    ''' drawing does not block later paints.
    ''' </summary>
    Private Sub pnlPaper_Paint(sender As Object, e As PaintEventArgs) Handles pnlPaper.Paint
        If Painting OrElse e.ClipRectangle.Width = 0 OrElse
            e.ClipRectangle.Height = 0 Then Exit Sub
        Painting = True
        Try
            tspInfo.Text = e.ClipRectangle.ToString
            DrawItems(e.Graphics, True)
        Finally
            Painting = False
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Swallows the one KeyPress that follows a key me_KeyDown handled, then resets the flag.
    ''' </summary>
    Private Sub me_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Not DesignMode AndAlso BypassKey Then
            e.Handled = True
            BypassKey = False
        End If
    End Sub

    ''' <summary>
    ''' Arrow-key editing of a rectangle: arrows move it by 1 mm; Shift with Up or Down changes the
    ''' height, and with Left or Right the width. The height stays above 2 mm and the width above 5
    ''' mm, and X and Y stop at 0 and at the margin size. Other keys leave e.Handled unchanged.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle,
                             ByVal e As KeyEventArgs,
                             Optional ByVal Resize As Boolean = True)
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
        If e.Handled Then
            tspHelp.Text = "فلش‌ها = حركت | فلش چپ و راست همراه با Shift = تغيير عرض " &
                "| فلش بالا و پايين همراه با Shift = تغيير ارتفاع " & _
                        "| فلش همراه Ctrl = انتخاب عنوان بعدي/قبلي"
        End If
        tspInfo.Text = RectToStr(Loc)
    End Sub

    ''' <summary>
    ''' Arrow keys change a single length by 1 mm. Left or Up shrink it to no less than 1, and Right
    ''' or Down grow it up to the margin width, even for heights.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer,
                             ByVal e As KeyEventArgs)
        If Not DefinePOS Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Left, Keys.Up
                If Loc > 1 Then Loc -= 1
                e.Handled = True
            Case Keys.Right, Keys.Down
                If Loc < ActivePOS.Margin.Width Then Loc += 1
                e.Handled = True
        End Select

        If e.Handled Then
            tspHelp.Text = "فلش چپ و راست = حركت به چپ و راست"
        End If
        tspInfo.Text = Loc.ToString
    End Sub

    ''' <summary>
    ''' Keyboard editing in define mode with an element selected. Ctrl with an arrow moves the
    ''' selection along the ActiveItems order, wrapping between CodeLine and Margin; for example,
    ''' Title with Ctrl+Down becomes CoName. Other keys go to the matching MoveLocation overload. A
    ''' handled key repaints and sets BypassKey.
    ''' </summary>
    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If Not DefinePOS OrElse DesignMode OrElse ActiveItem = ActiveItems.None OrElse e.Handled Then Exit Sub

        If e.Modifiers = Keys.Control Then

            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Right Then
                If ActiveItem = ActiveItems.CodeLine Then
                    ActiveItem = ActiveItems.Margin
                Else
                    ActiveItem += 1
                End If
                e.Handled = True
            ElseIf e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Left Then
                If ActiveItem = ActiveItems.Margin Then
                    ActiveItem = ActiveItems.CodeLine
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
                    Case ActiveItems.TitleLine
                        MoveLocation(.TitleWidth, e)
                    Case ActiveItems.DetailTitleHeight
                        MoveLocation(.DetailTitleHeight, e)
                    Case ActiveItems.ItemHeight
                        MoveLocation(.ItemHeight, e)
                        If .ItemHeight <= 0 Then
                            .ItemHeight = 1
                        End If
                    Case ActiveItems.Margin
                        MoveLocation(.Margin, e)
                    Case ActiveItems.NetPriceLine
                        MoveLocation(.NetPriceWidth, e)
                    Case ActiveItems.CodeLine
                        MoveLocation(.CodeWidth, e)
                End Select
            End With
        End If
        If e.Handled Then
            SetLocations()
        End If
        BypassKey = e.Handled
    End Sub

    ''' <summary>
    ''' Live drag preview for a rectangle. The moved rectangle is clamped as MoveLocation clamps it,
    ''' the old and new area is repainted at once, and the new outline is drawn over it on the
    ''' panel's own Graphics. ActivePOS is not changed here; MouseUp commits the move. Move is the
    ''' start minus the current position, so a drag to the right gives a negative X and moves the
    ''' rectangle right.
    ''' </summary>
    Private Sub DrawLocation(ByVal Loc As Rectangle,
                             ByVal Move As Point)
        If Not DefinePOS Then Exit Sub
        If Move <> Point.Empty Then
            Dim NewLoc As Rectangle = Loc
            Dim nRec As Integer = Loc.X - Move.X
            If nRec >= 0 AndAlso nRec < ActivePOS.Margin.Width Then
                NewLoc.X = nRec
            ElseIf nRec > 0 Then
                NewLoc.X = ActivePOS.Margin.Width
            Else
                NewLoc.X = 0
            End If

            nRec = Loc.Y - Move.Y
            If nRec >= 0 AndAlso nRec < ActivePOS.Margin.Height Then
                NewLoc.Y = nRec
            ElseIf nRec > 0 Then
                NewLoc.Y = ActivePOS.Margin.Height
            Else
                NewLoc.Y = 0
            End If

            tspInfo.Text = RectToStr(Loc)
            Using pnlG As Graphics = pnlPaper.CreateGraphics
                Loc = Rectangle.Union(Loc, NewLoc)

                ' The union is converted from millimetres to pixels, with width and height
                ' doubled, so the repainted area is larger than the union itself.
                Loc.X = Loc.X * (DPM * ZoomRatio)
                Loc.Y = Loc.Y * (DPM * ZoomRatio)
                Loc.Width = Loc.Width * (DPM * ZoomRatio * 2)
                Loc.Height = Loc.Height * (DPM * ZoomRatio * 2)

                pnlPaper.Invalidate(Loc)
                ' Update repaints the invalidated area at once, so the outline drawn next lands on
                ' top of that repaint instead of under it.
                pnlPaper.Update()
                pnlG.PageUnit = GraphicsUnit.Millimeter
                pnlG.PageScale = ZoomRatio

                DrawRectangle(pnlG,
                              False,
                              NewLoc)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Live preview for dragging a table line. NewLoc is clamped to the margin width for vertical
    ''' lines or to the margin height for horizontal ones, a 5 mm strip around the previous preview
    ''' position OldY is repainted, and the line is drawn at NewLoc between StartPoint and EndPoint.
    ''' OldY then records NewLoc for the next move.
    ''' </summary>
    Private Sub DrawLocation(ByVal Loc As Integer,
                             ByVal Move As Integer,
                             ByVal Vertical As Boolean,
                             ByVal StartPoint As Integer,
                             ByVal EndPoint As Integer)
        If Move <> 0 AndAlso DefinePOS Then
            Dim NewLoc As Integer = Loc - Move
            Dim Rec As Rectangle
            If Vertical Then
                If NewLoc < 0 OrElse NewLoc >= ActivePOS.Margin.Width Then
                    If NewLoc > 0 Then
                        NewLoc = ActivePOS.Margin.Width
                    Else
                        NewLoc = 0
                    End If
                End If
            ElseIf NewLoc < 0 OrElse NewLoc >= ActivePOS.Margin.Height Then
                If NewLoc > 0 Then
                    NewLoc = ActivePOS.Margin.Height
                Else
                    NewLoc = 0
                End If
            End If
            tspInfo.Text = Loc.ToString
            Using pnlG As Graphics = pnlPaper.CreateGraphics
                If Vertical Then
                    Rec.X = OldY - 2
                    Rec.Width = 5
                    Rec.Y = StartPoint - 1
                    Rec.Height = EndPoint - StartPoint + 2
                Else
                    Rec.Y = OldY - 2
                    Rec.Height = 5
                    Rec.X = StartPoint
                    Rec.Width = EndPoint - StartPoint
                End If
                Rec.X = Rec.X * (DPM * ZoomRatio)
                Rec.Y = Rec.Y * (DPM * ZoomRatio)
                Rec.Width = Rec.Width * (DPM * ZoomRatio * 2)
                Rec.Height = Rec.Height * (DPM * ZoomRatio * 2)

                pnlPaper.Invalidate(Rec)
                pnlPaper.Update()


                pnlG.PageUnit = GraphicsUnit.Millimeter
                pnlG.PageScale = ZoomRatio

                If Vertical Then
                    DrawLine(pnlG,
                         False,
                         NewLoc, StartPoint, NewLoc, EndPoint)
                Else
                    DrawLine(pnlG,
                         False,
                         StartPoint, NewLoc, EndPoint, NewLoc)
                End If

                OldY = NewLoc
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Drives the drag preview. Without a start point it resets OldY; otherwise the pointer offset
    ''' is turned into whole millimetres (38 pixels to the right at 100% give CInt(-38 / 3.78) =
    ''' -10), and any non-zero move marks the drag so the Click that follows it is ignored.
    ''' </summary>
    Private Sub pnlPaper_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlPaper.MouseMove
        If MouseDownStart.X = 0 Then
            OldY = -1
            Exit Sub
        End If
        If e.Location = PreviuseMouseLoc Then Exit Sub
        PreviuseMouseLoc = e.Location
        If e.Button <> MouseButtons.Left OrElse e.Clicks > 1 Then Exit Sub
        tspInfo.Text = "X:" & (e.Location.X - MouseDownStart.X).ToString & "   Y:" & (e.Location.Y - MouseDownStart.Y).ToString
        Dim Move As New Point(CInt((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio),
                              CInt((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio))
        If Move = Point.Empty Then Exit Sub
        AbortClick = True
        If DesignMode OrElse ActiveItem = ActiveItems.None Then Exit Sub
        With ActivePOS
            Select Case ActiveItem
                Case ActiveItems.Logo
                    DrawLocation(.LogoLoc,
                                 Move)
                Case ActiveItems.Title
                    DrawLocation(.TitleLoc,
                                 Move)
                Case ActiveItems.CoName
                    DrawLocation(.CoNameLoc,
                                 Move)
                Case ActiveItems.DetailTitleHeight
                    ' Row lines are previewed at their absolute Y: the header line at
                    ' DetailLoc.Top + DetailTitleHeight, and the first row line one ItemHeight
                    ' lower.
                    DrawLocation(.DetailTitleHeight + .DetailLoc.Top,
                                 Move.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                Case ActiveItems.ItemHeight
                    DrawLocation(.ItemHeight + .DetailLoc.Top + .DetailTitleHeight,
                                 Move.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                Case ActiveItems.NetPriceLine
                    DrawLocation(.DetailLoc.Left + .NetPriceWidth,
                                 Move.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.TitleLine
                    DrawLocation(.DetailLoc.Left + .NetPriceWidth + .TitleWidth,
                                 Move.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.CodeLine
                    ' The code line lies at the sum of all three column widths from the table's
                    ' left edge.
                    DrawLocation(.DetailLoc.Left + .NetPriceWidth + .CodeWidth + .TitleWidth,
                                 Move.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                Case ActiveItems.Margin
                    DrawLocation(.Margin,
                                 Move)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Commits a drag: X is clamped to 0 through the margin width and Y to 0 through the margin
    ''' height, with the same rules as the rectangle preview, so the final position matches the last
    ''' preview.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle,
                             ByVal Move As Point)
        If Not DefinePOS Then Exit Sub
        Dim nRec As Integer = Loc.X - Move.X
        If nRec >= 0 AndAlso nRec < ActivePOS.Margin.Width Then
            Loc.X = nRec
        ElseIf nRec > 0 Then
            Loc.X = ActivePOS.Margin.Width
        Else
            Loc.X = 0
        End If

        Dim nText As Integer = Loc.Y - Move.Y
        If nText >= 0 AndAlso nText < ActivePOS.Margin.Height Then
            Loc.Y = nText
        ElseIf nText > 0 Then
            Loc.Y = ActivePOS.Margin.Height
        Else
            Loc.Y = 0
        End If

        tspInfo.Text = RectToStr(Loc)
    End Sub

    ''' <summary>
    ''' Commits a dragged line by changing the stored length by the move, clamped to 0 through the
    ''' margin height for widths and heights alike. For example, NetPriceWidth 20 dragged 10 mm to
    ''' the right (Move -10) becomes 30.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer,
                             ByVal Move As Integer)
        If Not DefinePOS Then Exit Sub
        Dim nText As Integer = Loc - Move
        If nText >= 0 AndAlso nText < ActivePOS.Margin.Height Then
            Loc = nText
        ElseIf nText > 0 Then
            Loc = ActivePOS.Margin.Height
        Else
            Loc = 0
        End If

        tspInfo.Text = Loc.ToString
    End Sub

    ''' <summary>
    ''' Ends a drag. A release of any button other than the left cancels it and repaints; otherwise
    ''' the total offset is converted to millimetres and applied to the selected element through
    ''' MoveLocation. When the pointer is back at its start, the move is zero and the start point
    ''' stays set.
    ''' </summary>
    Private Sub pnlPaper_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlPaper.MouseUp
        If MouseDownStart.X = 0 Then Exit Sub
        If e.Button <> MouseButtons.Left Then
            MouseDownStart.X = 0
            SetLocations()
            Exit Sub
        End If
        If e.Clicks > 1 Then Exit Sub

        tspInfo.Text = "X:" & (e.Location.X - MouseDownStart.X).ToString & "   Y:" & (e.Location.Y - MouseDownStart.Y).ToString
        Dim Move As New Point(CInt((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio),
                              CInt((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio))
        If Move = Point.Empty Then Exit Sub
        MouseDownStart.X = 0
        MouseDownStart.Y = 0
        If DesignMode OrElse ActiveItem = ActiveItems.None Then Exit Sub
        With ActivePOS
            Select Case ActiveItem
                Case ActiveItems.Logo
                    MoveLocation(.LogoLoc,
                                 Move)
                Case ActiveItems.Title
                    MoveLocation(.TitleLoc,
                                 Move)
                Case ActiveItems.CoName
                    MoveLocation(.CoNameLoc,
                                 Move)
                Case ActiveItems.DetailTitleHeight
                    MoveLocation(.DetailTitleHeight, Move.Y)
                Case ActiveItems.ItemHeight
                    MoveLocation(.ItemHeight, Move.Y)
                Case ActiveItems.NetPriceLine
                    MoveLocation(.NetPriceWidth, Move.X)
                Case ActiveItems.TitleLine
                    MoveLocation(.TitleWidth, Move.X)
                Case ActiveItems.CodeLine
                    MoveLocation(.CodeWidth, Move.X)
                Case ActiveItems.Margin
                    MoveLocation(.Margin,
                                 Move)
            End Select
        End With
        SetLocations()
    End Sub

    ''' <summary>
    ''' Keeps pnlMain filling the client area below the toolbar and re-centres the paper.
    ''' </summary>
    Private Sub POSPrintListGoods_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        pnlMain.Size = New Size(ClientSize.Width, ClientSize.Height - ToolStrip1.Height)
        SetPictureSize()
    End Sub

    ''' <summary>
    ''' Resets the zoom to 100% through txtZoom; TextChanged does the rescaling, and only when the
    ''' text actually changes.
    ''' </summary>
    Private Sub SetAutoZoomRatio()
        If txtZoom.Text <> "100%" Then
            txtZoom.Text = "100%"
        End If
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
    ''' Ticks the menu item whose preset equals ZoomRatio and tints the box. A custom zoom such as
    ''' 120% (1.2) matches no preset, so no item is ticked and the box gets the window colour.
    ''' </summary>
    Private Sub SetZoomCheck()
        RemoveZoomCheck()
        txtZoom.BackColor = Color.AliceBlue
        Select Case ZoomRatio
            Case 1
                miZoom100.Checked = True
            Case 1.5
                miZoom150.Checked = True
            Case 2
                miZoom200.Checked = True
            Case 0.5
                miZoom50.Checked = True
            Case 0.75
                miZoom75.Checked = True
            ' 0.3F is a Single literal, so it equals the Single that txtZoom_TextChanged stores
            ' for 30%. A Double 0.3 would not match, while 0.5, 0.75, 1.5 and 2 are exact in
            ' either type.
            Case 0.3F
                miZoom30.Checked = True
            Case Else
                txtZoom.BackColor = Color.FromName("Window")
        End Select
    End Sub

    ''' <summary>
    ''' Each preset only sets the box text; txtZoom_TextChanged applies it.
    ''' </summary>
    Private Sub miZoom30_Click(sender As Object, e As EventArgs) Handles miZoom30.Click
        txtZoom.Text = "30%"
    End Sub

    Private Sub miZoom50_Click(sender As Object, e As EventArgs) Handles miZoom50.Click
        txtZoom.Text = "50%"
    End Sub

    Private Sub miZoom75_Click(sender As Object, e As EventArgs) Handles miZoom75.Click
        txtZoom.Text = "75%"
    End Sub

    Private Sub miZoom100_Click(sender As Object, e As EventArgs) Handles miZoom100.Click
        txtZoom.Text = "100%"
    End Sub

    Private Sub miZoom150_Click(sender As Object, e As EventArgs) Handles miZoom150.Click
        txtZoom.Text = "150%"
    End Sub

    Private Sub miZoom200_Click(sender As Object, e As EventArgs) Handles miZoom200.Click
        txtZoom.Text = "200%"
    End Sub

    ''' <summary>
    ''' Accepts "150", "150%" or an empty box, which is taken as 100. Text that Double.Parse cannot
    ''' read raises an exception here; a zoom of zero or less leaves the zoom as it is.
    ''' </summary>
    Private Sub txtZoom_TextChanged(sender As Object, e As EventArgs) Handles txtZoom.TextChanged
        Dim Val As String = txtZoom.Text.Trim
        If Val.Length = 0 Then Val = "100"
        If Val.EndsWith("%") Then
            Val = Val.Substring(0, Val.Length - 1)
        End If
        If Double.Parse(Val) <= 0 Then Exit Sub
        ' For example, 150 becomes a ZoomRatio of 1.5, which SetPictureSize and the repaint below
        ' then use.
        ZoomRatio = CType(Double.Parse(Val) / 100, Single)
        SetZoomCheck()
        SetPictureSize()
        pnlPaper.Refresh()
    End Sub

    ''' <summary>
    ''' Stores the current layout string in the first definition row, or adds a type-70 row if there
    ''' is none, then writes the table back through the shared SmallLists adapter.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If dsDefinition.Count > 0 Then
            dsDefinition(0).Description = FormDefinition
        Else
            dsDefinition.AddSmallListsRow(70, "چارچوب چاپ ليست كالا", 0, FormDefinition)
        End If
        SharedData.daSmallLists.Update(dsDefinition)
    End Sub

    ''' <summary>
    ''' Opens the font dialog on the given font. ByRef lets callers pass a member of ActivePOS,
    ''' which is replaced in place on OK, and Refresh redraws with it; Cancel leaves the font as it
    ''' was.
    ''' </summary>
    Private Sub SelectFont(ByRef fnt As Font)
        FontSelect.AllowVerticalFonts = True
        FontSelect.FontMustExist = True
        FontSelect.MaxSize = 400
        FontSelect.MinSize = 4
        FontSelect.ScriptsOnly = False
        FontSelect.ShowColor = False
        FontSelect.Font = fnt
        If FontSelect.ShowDialog(Me) = DialogResult.OK Then
            fnt = FontSelect.Font
            Refresh()
        End If
    End Sub

    Private Sub miFontTitle_Click(sender As Object, e As EventArgs) Handles miFontTitle.Click
        SelectFont(ActivePOS.TitleFont)
    End Sub

    Private Sub miFontCoName_Click(sender As Object, e As EventArgs) Handles miFontCoName.Click
        SelectFont(ActivePOS.CoNameFont)
    End Sub

    Private Sub miFontDetailTitle_Click(sender As Object, e As EventArgs) Handles miFontDetailTitle.Click
        SelectFont(ActivePOS.DetailTitleFont)
    End Sub

    Private Sub miFontCode_Click(sender As Object, e As EventArgs) Handles miFontCode.Click
        SelectFont(ActivePOS.CodeFont)
    End Sub

    Private Sub miFontName_Click(sender As Object, e As EventArgs) Handles miFontName.Click
        SelectFont(ActivePOS.NameFont)
    End Sub

    Private Sub miFontValue_Click(sender As Object, e As EventArgs) Handles miFontValue.Click
        SelectFont(ActivePOS.ValueFont)
    End Sub

#Region "Set Layout"

    ''' <summary>
    ''' Produces X;Y;W;H in whole millimetres; for example, the default margin gives 4;4;72;3276.
    ''' StrToRect reads the same format.
    ''' </summary>
    Private Function RectToStr(ByVal Rec As Rectangle) As String
        Return Rec.X.ToString & ";" &
            Rec.Y.ToString & ";" &
            Rec.Width.ToString & ";" &
            Rec.Height.ToString
    End Function

    ''' <summary>
    ''' Parses four ';'-separated integers into Rec and returns False on a bad or missing part; the
    ''' fields parsed before that part keep their new values.
    ''' </summary>
    Private Function StrToRect(ByVal Str As String,
                               ByRef Rec As Rectangle) As Boolean
        Dim Vals() As String = Str.Split(";"c)
        Try
            Rec.X = Integer.Parse(Vals(0))
            Rec.Y = Integer.Parse(Vals(1))
            Rec.Width = Integer.Parse(Vals(2))
            Rec.Height = Integer.Parse(Vals(3))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Five ';'-separated parts: name, size, style number, unit name and character set. StrToFont
    ''' reads them back in the same order.
    ''' </summary>
    Private Function FontToStr(ByVal fnt As Font) As String
        Return fnt.Name & ";" &
            fnt.Size.ToString & ";" &
            CInt(fnt.Style).ToString & ";" &
            fnt.Unit.ToString & ";" &
            fnt.GdiCharSet.ToString
    End Function

    ''' <summary>
    ''' Style and unit are read back by Enum.Parse, which takes the style number FontToStr writes as
    ''' well as a name. Missing parts or unknown names throw, and the FormDefinition setter catches
    ''' the exception.
    ''' </summary>
    Private Function StrToFont(ByVal Str As String) As Font
        Dim Vals() As String = Str.Split(";"c)
        Return New Font(Vals(0),
                        CType(Vals(1), Single),
                        CType([Enum].Parse(GetType(System.Drawing.FontStyle), Vals(2)), FontStyle),
                        CType([Enum].Parse(GetType(System.Drawing.GraphicsUnit), Vals(3)), System.Drawing.GraphicsUnit),
                        CType(Vals(4), Byte))
    End Function

    ''' <summary>
    ''' Orders rows by the column named in the table's DefaultView.Sort, ascending, or descending
    ''' with DESC, using VB's &lt; and &gt; on the values. Only exact forms such as [Title] or
    ''' [Title] DESC match after trimming; any other sort text, including none, orders the rows by
    ''' ID.
    ''' </summary>
    Public Class RowComparer
        Inherits Generic.Comparer(Of AccWinData.dsReports2.ViwAccWarehouseInfoRow)
        Public Overrides Function Compare(ByVal param1 As AccWinData.dsReports2.ViwAccWarehouseInfoRow,
                                          ByVal param2 As AccWinData.dsReports2.ViwAccWarehouseInfoRow) As Integer
            Select Case param1.Table.DefaultView.Sort.Trim
                Case "[Title]"
                    If param1.Title < param2.Title Then
                        Return -1
                    ElseIf param1.Title > param2.Title Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[Title] DESC"
                    If param1.Title < param2.Title Then
                        Return 1
                    ElseIf param1.Title > param2.Title Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[BarCode]"
                    If param1.BarCode < param2.BarCode Then
                        Return -1
                    ElseIf param1.BarCode > param2.BarCode Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[BarCode] DESC"
                    If param1.BarCode < param2.BarCode Then
                        Return 1
                    ElseIf param1.BarCode > param2.BarCode Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[StandardCode]"
                    If param1.StandardCode < param2.StandardCode Then
                        Return -1
                    ElseIf param1.StandardCode > param2.StandardCode Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[StandardCode] DESC"
                    If param1.StandardCode < param2.StandardCode Then
                        Return 1
                    ElseIf param1.StandardCode > param2.StandardCode Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[IranCode]"
                    If param1.IranCode < param2.IranCode Then
                        Return -1
                    ElseIf param1.IranCode > param2.IranCode Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[IranCode] DESC"
                    If param1.IranCode < param2.IranCode Then
                        Return 1
                    ElseIf param1.IranCode > param2.IranCode Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[AccCode]"
                    If param1.AccCode < param2.AccCode Then
                        Return -1
                    ElseIf param1.AccCode > param2.AccCode Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[AccCode] DESC"
                    If param1.AccCode < param2.AccCode Then
                        Return 1
                    ElseIf param1.AccCode > param2.AccCode Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[PriceSell]"
                    If param1.PriceSell < param2.PriceSell Then
                        Return -1
                    ElseIf param1.PriceSell > param2.PriceSell Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[PriceSell] DESC"
                    If param1.PriceSell < param2.PriceSell Then
                        Return 1
                    ElseIf param1.PriceSell > param2.PriceSell Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case Else
                    If param1.ID < param2.ID Then
                        Return -1
                    ElseIf param1.ID > param2.ID Then
                        Return 1
                    Else
                        Return 0
                    End If
            End Select
        End Function
    End Class

    ''' <summary>
    ''' Positions and lengths are whole millimetres relative to the margin's top-left corner, while
    ''' Margin itself is relative to the paper. Because it holds Font references, a copy of this
    ''' structure shares the same font objects.
    ''' </summary>
    Public Structure DefinitionType
        Public ShowFlag As Flags
        ''' <summary>
        ''' Printable area on the paper; its width and height bound every move and resize in the
        ''' editing code.
        ''' </summary>
        Public Margin As Rectangle
        Public LogoLoc As Rectangle
        Public TitleLoc As Rectangle
        Public CoNameLoc As Rectangle
        ''' <summary>
        ''' Recomputed by CalculateDetailRec on every draw, so the stored value is replaced as soon
        ''' as the slip is drawn.
        ''' </summary>
        Public DetailLoc As Rectangle
        Public DetailTitleHeight As Integer
        Public ItemHeight As Integer
        ''' <summary>
        ''' Column widths measured from the table's left edge: price, then title, then code; the
        ''' row-number column gets the rest.
        ''' </summary>
        Public NetPriceWidth As Integer
        Public TitleWidth As Integer
        Public CodeWidth As Integer
        Public TitleFont As Font
        Public CoNameFont As Font
        Public DetailTitleFont As Font
        Public NameFont As Font
        Public CodeFont As Font
        Public ValueFont As Font
    End Structure

    ''' <summary>
    ''' Bit values combined with Or in ShowFlag and stored as a number in the layout string. For
    ''' example, the default set of logo, title, company name, code, name and price is 1+2+4+8+16+32
    ''' = 63.
    ''' </summary>
    <Global.System.FlagsAttribute()>
    Public Enum Flags As Long
        None = 0
        ShowLogo = 1
        ShowTitle = 2
        ShowCoName = 4
        ShowCode = 8
        ShowName = 16
        ShowNetPrice = 32
    End Enum

    ''' <summary>
    ''' The layout as 19 comma-separated parts: the flags number, five rectangles in RectToStr form
    ''' (margin, logo, title, company name, table), five lengths (header height, row height, price,
    ''' title and code widths), six fonts in FontToStr form (title, company name, header, name,
    ''' value, code), then the paper width and height. The setter reads them back in the same order.
    ''' </summary>
    Public Property FormDefinition As String
        Get
            With ActivePOS
                Return CType(.ShowFlag, Long).ToString & "," &
                    RectToStr(.Margin) & "," &
                       RectToStr(.LogoLoc) & "," &
                       RectToStr(.TitleLoc) & "," &
                       RectToStr(.CoNameLoc) & "," &
                       RectToStr(.DetailLoc) & "," &
                       .DetailTitleHeight.ToString & "," &
                       .ItemHeight.ToString & "," &
                       .NetPriceWidth.ToString & "," &
                       .TitleWidth.ToString & "," &
                       .CodeWidth.ToString & "," &
                       FontToStr(.TitleFont) & "," &
                       FontToStr(.CoNameFont) & "," &
                    FontToStr(.DetailTitleFont) & "," &
                    FontToStr(.NameFont) & "," &
                       FontToStr(.ValueFont) & "," &
                       FontToStr(.CodeFont) & "," &
                       Paper.Width.ToString & "," &
                       Paper.Height.ToString
            End With
        End Get
        Set(ByVal value As String)
            ' Starting from the defaults means that a string failing part-way leaves the parts
            ' already parsed applied and the rest at their defaults; the error is shown and the
            ' setter returns normally.
            LoadDefaults()
            Dim Vals() As String = value.Split(","c)
            With ActivePOS
                Try
                    .ShowFlag = CType(Long.Parse(Vals(0)), Flags)
                    ' A rectangle that fails to parse does not stop the setter, because StrToRect
                    ' catches its own error, so the later parts are still read.
                    StrToRect(Vals(1), .Margin)
                    StrToRect(Vals(2), .LogoLoc)
                    StrToRect(Vals(3), .TitleLoc)
                    StrToRect(Vals(4), .CoNameLoc)
                    StrToRect(Vals(5), .DetailLoc)
                    .DetailTitleHeight = Integer.Parse(Vals(6))
                    .ItemHeight = Integer.Parse(Vals(7))
                    .NetPriceWidth = Integer.Parse(Vals(8))
                    .TitleWidth = Integer.Parse(Vals(9))
                    .CodeWidth = Integer.Parse(Vals(10))
                    .TitleFont = StrToFont(Vals(11))
                    .CoNameFont = StrToFont(Vals(12))
                    .DetailTitleFont = StrToFont(Vals(13))
                    .NameFont = StrToFont(Vals(14))
                    .ValueFont = StrToFont(Vals(15))
                    .CodeFont = StrToFont(Vals(16))
                    Paper.Width = Integer.Parse(Vals(17))
                    Paper.Height = Integer.Parse(Vals(18))
                Catch Exp As Exception
                    AzExceptionShow.Show(Exp, "", "")

                End Try
            End With

        End Set
    End Property
#End Region

    ''' <summary>
    ''' Edits the paper width and margins through the PaperMargins dialog, whose panel shows
    ''' millimetres scaled by PaperMultiplier and whose padding holds the left, top and right
    ''' margins. On OK the paper width, margin X and Y, and margin width are read back; for example,
    ''' 80 mm paper with 4 mm on each side gives a margin width of 72. The margin height is left
    ''' unchanged.
    ''' </summary>
    Private Sub miMargins_Click(sender As Object, e As EventArgs) Handles miMargins.Click
        Using pm As New PaperMargins()
            pm.pnlPaper.Size = New Size(pm.PaperMultiplier * Paper.Width, 0)
            pm.txtWidth.Value = Paper.Width
            Try
                pm.txtUp.Value = ActivePOS.Margin.Y
                pm.txtLeft.Value = ActivePOS.Margin.X
                ' The right margin is whatever part of the paper lies to the right of the margin
                ' rectangle.
                pm.txtRight.Value = Paper.Width - ActivePOS.Margin.Right
                pm.pnlPaper.Padding =
                    New Padding(pm.PaperMultiplier * pm.txtLeft.Value, pm.PaperMultiplier * pm.txtUp.Value, pm.PaperMultiplier * pm.txtRight.Value, 0)
            Catch Exp As Exception
                Common.ReportErrors(Exp, "", True)
                AzExceptionShow.Show(Exp, "", "")
            End Try
            If pm.ShowDialog = DialogResult.OK Then
                Paper.Width = CInt(pm.pnlPaper.Width / pm.PaperMultiplier)
                SetPictureSize()
                ActivePOS.Margin.X = CInt(pm.pnlPaper.Padding.Left / pm.PaperMultiplier)
                ActivePOS.Margin.Y = CInt(pm.pnlPaper.Padding.Top / pm.PaperMultiplier)

                Dim wid As Integer = ActivePOS.Margin.Width
                Dim hgh As Integer = ActivePOS.Margin.Height

                ActivePOS.Margin.Width = CInt((pm.pnlPaper.Width -
                                              (pm.pnlPaper.Padding.Right + pm.pnlPaper.Padding.Left)) / pm.PaperMultiplier)

                Refresh()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' After confirmation, resets the layout to the defaults without saving; it is stored only when
    ''' Save is pressed.
    ''' </summary>
    Private Sub miInitialState_Click(sender As Object, e As EventArgs) Handles miInitialState.Click
        If AzMsgBox.Show("آيا مي‌خواهيد همه تغييرات شما در اين فرم از بين بروند؟" & _
                            vbNewLine & vbNewLine & _
                            "در صورت تاييد نماي ظاهري رسيد فروش به صورت اوليه درمي‌آيد" & _
            VbNewLine, "دقت نماييد", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            LoadDefaults()
            SetPictureSize()
            Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Shows the scroll event's values in the status bar.
    ''' </summary>
    Private Sub pnlMain_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles pnlMain.Scroll

        tspInfo.Text = " NewValue:" & e.NewValue.ToString & " OldValue:" & e.OldValue.ToString & " Type:" & e.Type.ToString &
                " Orientation:" & e.ScrollOrientation.ToString
    End Sub

    ''' <summary>
    ''' Opens the font dialog for the font tied to the selected element. With no such element, it
    ''' hit-tests the table instead: the header row picks the header font, and below it the column
    ''' under the pointer picks the price, name or code font. Double-clicks on the row-number column
    ''' or outside the table do nothing.
    ''' </summary>
    Private Sub pnlPaper_DoubleClick(sender As Object, e As EventArgs) Handles pnlPaper.DoubleClick
        Select Case ActiveItem
            Case ActiveItems.Title
                Call SelectFont(ActivePOS.TitleFont)
                Exit Sub
            Case ActiveItems.CoName
                Call SelectFont(ActivePOS.CoNameFont)
                Exit Sub
            Case ActiveItems.DetailTitleHeight
                Call SelectFont(ActivePOS.DetailTitleFont)
                Exit Sub
            Case ActiveItems.NetPriceLine
                Call SelectFont(ActivePOS.ValueFont)
                Exit Sub
            Case ActiveItems.TitleLine
                Call SelectFont(ActivePOS.NameFont)
                Exit Sub
            Case ActiveItems.CodeLine
                Call SelectFont(ActivePOS.CodeFont)
                Exit Sub
        End Select

        pnlPaper.Focus()
        Dim Loc As New Point
        Loc.X = CInt(CType(e, MouseEventArgs).X / DPM / ZoomRatio - ActivePOS.Margin.Left)
        Loc.Y = CInt(CType(e, MouseEventArgs).Y / DPM / ZoomRatio - ActivePOS.Margin.Top)
        With ActivePOS
            If .DetailLoc.Contains(Loc.X, Loc.Y) Then
                If Loc.Y <= .DetailLoc.Top + .DetailTitleHeight Then
                    Call SelectFont(ActivePOS.DetailTitleFont)
                ElseIf Loc.X < .NetPriceWidth Then
                    Call SelectFont(ActivePOS.ValueFont)
                ElseIf Loc.X < .NetPriceWidth + .TitleWidth Then
                    Call SelectFont(ActivePOS.NameFont)
                ElseIf Loc.X < .NetPriceWidth + .TitleWidth + .CodeWidth Then
                    Call SelectFont(ActivePOS.CodeFont)
                End If
            End If
        End With
    End Sub

End Class
