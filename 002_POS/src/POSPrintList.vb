' Shows, prints and lets the user lay out a narrow list of the rows of a dsPOS.POSMainDataTable:
' each row's amount, date-time and number, a row index, and a grand total at the bottom.
' ShowDialog gets the rows (from the caller or through POSData) and reads a stored layout string
' from the SmallLists table, then either opens the form or prints at once. All drawing goes
' through DrawItems, which both the panel's Paint handler (screen, zoomed) and the PrintPage
' handler (zoom forced to 1) call with the shared ActivePOS layout in millimetres. In define mode,
' clicks select an item, and the wheel, arrow keys or a drag change its place or size.
' FormDefinition turns ActivePOS into one string that btnSave stores and Load reads back.
Imports AccWin.AccTools
Imports FenletorLib
Imports AzimiTools
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports AccData
Imports AccWinData

''' <summary>
''' Drawing and editing share the form's state: ActivePOS and Paper hold the layout, ZoomRatio
''' scales the screen, ActiveItem names the piece being edited, and DefinePOS switches editing on.
''' Every editing path ends in SetLocations or Refresh, which repaints pnlPaper and so runs
''' DrawItems again.
''' </summary>
Public Class POSPrintList
#Region "Variables"

    ''' <summary>
    ''' Pixels per layout millimetre on pnlPaper. Panel sizes and mouse positions are converted with
    ''' it together with ZoomRatio, so 80 mm at zoom 1 is about 302 px.
    ''' </summary>
    Const DPM As Double = 3.7795275590551185#
    ''' <summary>
    ''' True while the layout is being edited. Every mouse and key editing handler and the
    ''' active-item highlights check it, and in the other mode Load removes the font menu and the
    ''' save button.
    ''' </summary>
    Dim DefinePOS As Boolean
    ''' <summary>
    ''' Set by ShowDialog; makes btnPrint skip the print dialog.
    ''' </summary>
    Dim _DirectPrint As Boolean = False

#Region "Datasource Definiation"
    ''' <summary>
    ''' Rows to print. ShowDialog sets it and writes PerUpdateDate into each row before anything is
    ''' drawn.
    ''' </summary>
    Dim dt As dsPOS.POSMainDataTable
    Dim ds As dsPOS
    ''' <summary>
    ''' Holds the SmallLists rows of type 80; only the first one is used, and its Description is the
    ''' FormDefinition string.
    ''' </summary>
    Dim dsDefinition As New dsApplication.SmallListsDataTable
#End Region

#Region "Designing variables"

    ''' <summary>
    ''' Whole layout in millimetres. Margin is placed on the paper. LogoLoc, TitleLoc, CoNameLoc and
    ''' DetailLoc are relative to the margin's top-left corner, because every draw helper adds
    ''' Margin.Left and Margin.Top. The three widths split the detail table from its left edge into
    ''' price, date and number, and whatever remains goes to the row index.
    ''' </summary>
    Public Structure DefinitionType
        Dim ShowFlag As Flags
        Dim Margin As Rectangle
        Dim LogoLoc As Rectangle
        Dim TitleLoc As Rectangle
        Dim CoNameLoc As Rectangle
        Dim DetailLoc As Rectangle
        Dim DetailTitleHeight As Integer
        Dim ItemHeight As Integer
        Dim PriceWidth As Integer
        Dim DateWidth As Integer
        Dim NumberWidth As Integer
        Dim TitleFont As Font
        Dim CoNameFont As Font
        Dim DetailTitleFont As Font
        Dim DateFont As Font
        Dim NumberFont As Font
        Dim PriceFont As Font
        Dim SumLblFont As Font
        Dim SumFont As Font
        Dim DescriptionFont As Font
    End Structure
    Dim ActivePOS As New DefinitionType
    ''' <summary>
    ''' Paper size in millimetres. On screen, DrawItems resets the height so the paper ends just
    ''' below the total, and btnPrint turns both sides into a custom paper size.
    ''' </summary>
    Dim Paper As Size = New Size(80, 3276)

    ''' <summary>
    ''' Bit values combined in ShowFlag and stored as one number; all six set give 1+2+4+8+16+32 =
    ''' 63.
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
    ''' Order matters: Ctrl with an arrow key steps ActiveItem through Margin to NumberLine and
    ''' wraps at both ends. None is outside that cycle.
    ''' </summary>
    Enum ActiveItems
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
    Public ActiveItem As ActiveItems

#End Region

#Region "Other Drawing variables"

    ''' <summary>
    ''' Shared by every text call. DrawItems changes its Alignment before each cell, so a cell takes
    ''' whatever alignment was set last.
    ''' </summary>
    Dim StrFormat As New StringFormat(StringFormatFlags.DirectionRightToLeft)
    Dim Brsh As New SolidBrush(Color.Black)
    Dim GrayBrsh As New SolidBrush(Color.LightGray)

    ''' <summary>
    ''' Recreated at the start of each DrawItems pass. ActivePen outlines the selected item in
    ''' define mode.
    ''' </summary>
    Dim MyPen As New Pen(Color.Black, 0.2)
    Dim ActivePen As New Pen(Color.Maroon, 1)
    ''' <summary>
    ''' Copied from DrawItems' IsScreen so the draw helpers know whether they target the panel or
    ''' the printer.
    ''' </summary>
    Dim _IsScreen As Boolean = False

    Dim nText As Integer = 0
#End Region

#Region "Dash line"
    ''' <summary>
    ''' Hatched brush that makes pDash look dashed. That pen draws the line under the total across
    ''' the whole paper width.
    ''' </summary>
    Dim bDash As New System.Drawing.Drawing2D.HatchBrush(Drawing2D.HatchStyle.DarkVertical, Color.Black, Color.White)
    Dim pDash As New Pen(bDash, 0.3)
    ''' <summary>
    ''' Millimetres subtracted from X and Y of every printed shape; screen drawing does not use
    ''' them.
    ''' </summary>
    Dim CalibrateX As Integer = 4
    Dim CalibrateY As Integer = 4
#End Region

#End Region


    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    '''   منبع اطلاعات را پر می کند و اگر مقدار اولیه
    ''' باشد آنرا از دیتابیس می خواند
    ''' </summary>
    ''' <param name="dtMain">
    '''   منبع اطلاعات کلید جدول پویا
    ''' </param>
    ''' <param name="IsDefine">
    '''  آیا گزارش در وضعیت تعریف گزارش یا نمایش گزارش می باشد؟ درحالت تعریف گزارش می توان جا به جا نمود در حالت غیر تعریف گزارش چاپ گزارش انجام می شود
    ''' </param>
    ''' <param name="DirectPrint">
    '''   بلافاصله چاپ انجام می شود
    ''' </param>
    Public Overloads Function ShowDialog(ByVal dtMain As dsPOS.POSMainDataTable, ByVal IsDefine As Boolean, Optional ByVal DirectPrint As Boolean = False) As DialogResult
        ' The caller's table is used as it is. With Nothing, a new dsPOS is filled through
        ' POSData.FillMain and its POSMain table is used instead.
        dt = dtMain

        If dt Is Nothing Then
            ds = New dsPOS
            Using Pr As New POSData
                Pr.FillMain(ds, 10)
            End Using
            dt = ds.POSMain
        End If

        ' The shared adapter's command is swapped to read the stored layout and is put back in
        ' Finally, so later users of daSmallLists keep their own query. dsDefinition is cleared
        ' before Fill, so if reading fails it stays empty and Load falls back to LoadDefaults.
        Dim OldQuery As String = daSmallLists.SelectCommand.CommandText
        Try
            'وضعیت ظاهری چاپ گزارش را خواندن می کند
            daSmallLists.SelectCommand.CommandText = "Select * from SmallLists with(nolock) where Type=80"
            dsDefinition.Clear()
            daSmallLists.Fill(dsDefinition)

        Catch Ex As Exception
            ReportErrors(Ex)
            FenletorLib.azExceptionShow.Show(Ex)
        Finally
            daSmallLists.SelectCommand.CommandText = OldQuery
        End Try
        ' Each row's UpdateDate is turned into Persian date-time text by PersianDate, and the
        ' first three characters of that text are dropped. The result is what the date column
        ' prints and what RowComparer compares. This writes into the caller's rows.
        Dim pc As New PersianDate
        For Each dr As dsPOS.POSMainRow In dt
            pc.GeorgianValue = dr.UpdateDate
            dr.PerUpdateDate = pc.GetDateTime(True)
            dr.PerUpdateDate = dr.PerUpdateDate.Substring(3)
        Next
        DefinePOS = IsDefine
        _DirectPrint = DirectPrint
        ' For direct printing the form is never shown, so Load does not run by itself. It is
        ' called by hand to build the layout, and then the print button's click prints without a
        ' dialog because _DirectPrint is set. That branch returns no value, which VB turns into
        ' DialogResult.None.
        If DirectPrint Then
            POSPrintList_Load(Nothing, Nothing)
            btnPrint.PerformClick()
        Else
            Return ShowDialog()
        End If

    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On close the status text is cleared, and the global AppConfig is replaced with a new
    ''' AccConfigurationValues, which is then saved.
    ''' </summary>
    Private Sub POSPrintList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Clear the Infromation window
        tspHelp.Text = ""

        AppConfig = New AccConfigurationValues
        Dim cfgP As ConfigurablePrint = AppConfig.POS
        AppConfig.Save()
    End Sub

#Region "Drawing Functions"

    ''' <summary>
    ''' Factory layout for 80 mm paper. Positions chain downward. The logo is a centred square a
    ''' third of the margin width wide (72 \ 3 = 24, so X 24, size 24 x 24). The title starts at the
    ''' logo's bottom (Y 24), the company line at Y 34, and the table at Y 45. All six show flags
    ''' are set. FormDefinition's setter calls this first, so any field it cannot read keeps these
    ''' values.
    ''' </summary>
    Private Sub LoadDefaults()
        With ActivePOS
            Paper.Width = 80
            Paper.Height = 5008
            .ShowFlag = Flags.None Or Flags.ShowLogo Or Flags.ShowTitle _
                                   Or Flags.ShowCoName Or Flags.ShowCode _
                                   Or Flags.ShowName Or Flags.ShowNetPrice
            .Margin = New Rectangle(4, 4, 72, 3276)
            .LogoLoc = New Rectangle(.Margin.Width \ 3, 0, .Margin.Width \ 3, .Margin.Width \ 3)
            .TitleLoc = New Rectangle(0, .LogoLoc.Bottom, .Margin.Width, 10)
            .CoNameLoc = New Rectangle(0, .TitleLoc.Bottom, .Margin.Width, 10)
            .DetailLoc = New Rectangle(0, .CoNameLoc.Bottom + 1, .Margin.Width, 4000)
            .DetailTitleHeight = 7
            .ItemHeight = 7
            .PriceWidth = 30
            .DateWidth = 24
            .NumberWidth = 11
            .TitleFont = New Font("B Titr", 18, FontStyle.Bold, GraphicsUnit.Point)
            .CoNameFont = New Font("B Nazanin", 18, FontStyle.Bold, GraphicsUnit.Point)
            .PriceFont = New Font("B Yekan", 12, FontStyle.Bold, GraphicsUnit.Point)
            .DetailTitleFont = New Font("B Titr", 11, FontStyle.Bold, GraphicsUnit.Point)
            .DateFont = New Font("B Titr", 10, FontStyle.Bold, GraphicsUnit.Point)
            .NumberFont = New Font("B Koodak", 12, FontStyle.Bold, GraphicsUnit.Point)
            .SumLblFont = New Font("B Titr", 14, FontStyle.Bold, GraphicsUnit.Point)
            .SumFont = New Font("B Yekan", 18, FontStyle.Bold, GraphicsUnit.Point)
            .DescriptionFont = New Font("B Nazanin", 12, FontStyle.Bold, GraphicsUnit.Point)
        End With
    End Sub

    ''' <summary>
    ''' Runs before the form shows, or by hand from ShowDialog for direct printing. A stored
    ''' definition overrides the defaults; then ApplyOptions, SetPictureSize and the zoom reset
    ''' prepare the panel.
    ''' </summary>
    Private Sub POSPrintList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DefinePOS = False Then
            ' Outside define mode the font menu and the save button are taken off the toolbar.
            ToolStrip1.Items.Remove(miFonts)
            ToolStrip1.Items.Remove(btnSave)
        End If

        If dsDefinition.Count > 0 Then
            Me.FormDefinition = dsDefinition(0).Description.Trim
        Else
            LoadDefaults()
        End If
        Text = "چاپ ليست فروش"

        'Setup the printdocument
        PrintDocument1.DocumentName = AppConfig.POS.POSName
        WindowState = FormWindowState.Maximized

        ApplyOptions()

        SetPictureSize()
        SetAutoZoomRatio()

        WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Builds printer settings from the layout, then prints one page through PrintDocument1, whose
    ''' PrintPage handler does the drawing.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click


        ' A missing default printer is detected by looking for that phrase in the settings' text
        ' form. The user is told and nothing prints.
        If PrintDocument1.PrinterSettings.ToString.Contains("Default printer is not set") Then
            AzMsgBox.Show("هيچ چاپگري نصب نشده است يا <RED>«چاپگر پيش فرض»</RED> مشخص نشده است.")
            Exit Sub
        End If

        ' Only page 1 can be chosen, since PrintPage always reports no more pages.
        PrintDialog1.AllowCurrentPage = True
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.PrinterSettings.FromPage = 1
        PrintDialog1.PrinterSettings.MinimumPage = 1
        PrintDialog1.PrinterSettings.MaximumPage = 1
        PrintDialog1.PrinterSettings.ToPage = 1

        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        Dim PType As PaperKind = PaperKind.Custom
        PType = PaperKind.Custom
        ' PaperSize and Margins take hundredths of an inch, so millimetres are multiplied by 100 /
        ' 25.4: 80 x 5008 mm becomes 315 x 19717. If the printer lists a paper of the Custom kind,
        ' the loop below replaces this size with that entry.
        PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(Paper.Width * 100 / 25.4), CInt(Paper.Height * 100 / 25.4))
        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        For Each PS As PaperSize In PrintDialog1.PrinterSettings.PaperSizes
            If PS.Kind = PType Then
                PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = PS
                Exit For
            End If
        Next
        PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False

        ' Margins are mirrored: right takes the left offset and bottom takes the top offset. A 4
        ' mm margin becomes 16 hundredths of an inch on each side.
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Left = CInt(ActivePOS.Margin.Left * 100 / 25.4)
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Right = CInt(ActivePOS.Margin.Left * 100 / 25.4)
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Top = CInt(ActivePOS.Margin.Top * 100 / 25.4)
        PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Bottom = CInt(ActivePOS.Margin.Top * 100 / 25.4)


        ' In direct mode the dialog is skipped and the prepared settings are used unchanged.
        If _DirectPrint OrElse PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.Print()
        End If
    End Sub


    ''' <summary>
    ''' DrawItems forces ZoomRatio to 1 for print, so the screen zoom is saved before it and
    ''' restored after it. The whole list goes on this one page; HasMorePages is False, so printing
    ''' ends here.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim OldZoom As Single = ZoomRatio
        DrawItems(e.Graphics, False)
        ZoomRatio = OldZoom

        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Repaints the panel at once. Paint then runs DrawItems again, which is how every layout
    ''' change becomes visible.
    ''' </summary>
    Public Sub SetLocations()
        pnlPaper.Refresh()
    End Sub

    ''' <summary>
    ''' Sizes the paper panel to Paper in pixels (mm × DPM × ZoomRatio, plus 2 px of width). On each
    ''' axis it centres the panel in pnlMain where it fits the form's client area, and otherwise
    ''' pins it to 0. Example: 80 mm at zoom 1 gives 302.36 + 2, which rounds to 304 px wide.
    ''' </summary>
    Public Sub SetPictureSize()
        pnlPaper.Width = CInt(Paper.Width * DPM * ZoomRatio + 2)
        pnlPaper.Height = CInt(Paper.Height * DPM * ZoomRatio)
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
        If pnlPaper.Height > Me.ClientSize.Height Then
            pnlPaper.Top = 0
            Exit Sub
        Else
            pnlPaper.Top = CInt((pnlMain.Height - pnlPaper.Height) / 2)
            If pnlPaper.Top <> Math.Round((pnlMain.Height - pnlPaper.Height) / 2) Then
                pnlPaper.Left = CInt((pnlMain.Width - pnlPaper.Width) / 2)
            End If
            ' pnlMain is shorter than the client area by the toolbar height (see SizeChanged). A
            ' panel that fits the client area can still be taller than pnlMain, so a negative top
            ' is clamped to 0.
            If pnlPaper.Top < 0 Then
                pnlPaper.Top = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Outside define mode, places the table right under the title and limits its height to the
    ''' header plus one ItemHeight per row, never past the margin's bottom. With the defaults and 3
    ''' rows: Y 34, height min(3276 - 34, 7 + 21) = 28. DrawItems rebuilds DetailLoc through
    ''' CalculateDetailRec on every pass.
    ''' </summary>
    Private Sub ApplyOptions()
        If Me.DefinePOS = False Then
            With ActivePOS
                .DetailLoc = .Margin
                .DetailLoc.Y = .TitleLoc.Bottom
                .DetailLoc.X = 0
                .DetailLoc.Height = .Margin.Height - .DetailLoc.Top
                .DetailLoc.Height = Math.Min(.DetailLoc.Height, .DetailTitleHeight + dt.Count * .ItemHeight)
            End With
        End If
    End Sub


#Region "Drawing Functions"

    ''' <summary>
    ''' Rebuilds DetailLoc from the margin on every draw: full margin width, X 0, one millimetre
    ''' below the lower of the title and the company line, and a height of the header plus one
    ''' ItemHeight per row. It then narrows columns so price, date and number leave room in the
    ''' table.
    ''' </summary>
    Private Sub CalculateDetailRec()
        With ActivePOS
            .DetailLoc = .Margin
            .DetailLoc.Y = Math.Max(.CoNameLoc.Bottom, .TitleLoc.Bottom) + 1
            .DetailLoc.X = 0
            .DetailLoc.Height = .DetailTitleHeight + (.ItemHeight * dt.Count)

            ' At least 5 mm must remain beside price and date. With width 72, price 30 and date
            ' 50, the date column shrinks to 72 - 30 - 5 = 37.
            If .PriceWidth + .DateWidth + 5 > .DetailLoc.Width Then
                .DateWidth = .DetailLoc.Width - .PriceWidth - 5
            End If
            ' A number column narrower than 5 mm is widened to 5, and the other columns give way
            ' so 10 mm stay free. From date 37 and price 30, the date becomes 32. The price is cut
            ' only if price + 15 would exceed the width.
            If .NumberWidth < 5 Then
                .NumberWidth = 5
                If .DateWidth + .PriceWidth + 10 > .DetailLoc.Width Then
                    .DateWidth = .DetailLoc.Width - .PriceWidth - 10
                    If .PriceWidth + 15 > .DetailLoc.Width Then
                        .PriceWidth = .DetailLoc.Width - 15
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws the whole list onto any Graphics in millimetre units: an optional logo, title and
    ''' company line, a header row, one row per record sorted by RowComparer, the total row and a
    ''' dashed line. IsScreen selects the panel (zoomed, with highlights and placeholders) or the
    ''' printer (zoom 1, calibrated offsets).
    ''' </summary>
    Private Sub DrawItems(ByVal gr As Graphics, ByVal IsScreen As Boolean)

        _IsScreen = IsScreen
        nText += 1

        If MyPen IsNot Nothing Then MyPen.Dispose()
        MyPen = New Pen(Color.Black, 0.2)
        StrFormat.LineAlignment = StringAlignment.Center
        StrFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
        If IsScreen = False Then
            ' Printing uses zoom 1; PrintPage restores the screen zoom afterwards.
            ZoomRatio = 1
        End If

        CalculateDetailRec()
        gr.PageUnit = GraphicsUnit.Millimeter
        StrFormat.Trimming = StringTrimming.Character
        With ActivePOS
            ' Rows are copied from the table and sorted in the order named by its
            ' DefaultView.Sort, or by ID ascending otherwise.
            Dim rws() As dsPOS.POSMainRow = dt.Select
            Dim Cmp As New RowComparer
            Array.Sort(rws, Cmp)
            ' PageScale makes every millimetre value grow with the zoom, so layout numbers never
            ' need rescaling.
            gr.PageScale = ZoomRatio

            If IsScreen Then
                Try
                    Dim gLeft As New RectangleF(0, 0, Paper.Width * DPM * ZoomRatio, _
                                             Paper.Height * DPM * ZoomRatio)

                Catch ex As Exception

                End Try
            End If


            ' Turning the flag off and on again leaves the right-to-left flag set, whatever state
            ' it had.
            StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionRightToLeft
            StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft


            'Print Logo
            Dim rc As Rectangle = .DetailLoc
            rc.Y += .DetailTitleHeight
            rc.Height = .ItemHeight

            ' The logo is drawn only when its flag is set. DrawImage, like DrawText, returns True
            ' on every path, so the title, company line and table are always drawn after it.
            If ((.ShowFlag And Flags.ShowLogo) <= 0) OrElse DrawImage(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.Logo, .LogoLoc, AppConfig.POS.POSLogoFile) Then

                If (.ShowFlag And Flags.ShowTitle) > 0 Then
                    StrFormat.Alignment = StringAlignment.Center
                    ' The title and company line are checked against the margin as their
                    ' container. On screen a part outside it is greyed; in print it is skipped.
                    If Not DrawText(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.Title, .TitleFont, .TitleLoc, "ليست كالاها", .Margin) Then Exit Sub
                End If

                If (.ShowFlag And Flags.ShowCoName) > 0 Then
                    StrFormat.Alignment = StringAlignment.Center
                    If Not DrawText(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.CoName, .CoNameFont, .CoNameLoc, AppConfig.POS.SellerName, .Margin) Then Exit Sub
                End If

                ' The table height is set from the sorted rows, so every row gets exactly one
                ' ItemHeight.
                .DetailLoc.Height = .DetailTitleHeight + rws.Length * .ItemHeight


                Dim nI As Integer = 1
                Dim PWth As Integer

                StrFormat.Alignment = StringAlignment.Center

                ' Header cells run from the table's left edge: price, date, number, and the
                ' leftover width PWth for the row index. With the defaults (72, 30, 24, 11) the
                ' index column is 7 mm wide. Setting rc.X to rc.Right while the width is 0 leaves
                ' X at the table's left edge.
                PWth = .DetailLoc.Width
                rc = .DetailLoc
                rc.Height = .DetailTitleHeight
                rc.Width = 0
                rc.X = rc.Right
                'Price
                rc.Width = .PriceWidth
                PWth -= .PriceWidth
                If DrawText(gr, False, .DetailTitleFont, rc, "جمع(" & AppConfig.Company.PriceUnit & ")") Then

                    rc.X = rc.Right
                    rc.Width = .DateWidth
                    PWth -= .DateWidth
                    If DrawText(gr, False, .DetailTitleFont, rc, "تاريخ-ساعت") Then

                        rc.X = rc.Right
                        rc.Width = .NumberWidth
                        PWth -= .NumberWidth
                        If DrawText(gr, False, .DetailTitleFont, rc, "شماره") Then

                            rc.X = rc.Right
                            rc.Width = PWth
                            If DrawText(gr, False, .DetailTitleFont, rc, "رديف") Then
                                nI = 1
                                rc = .DetailLoc
                                rc.Height = .DetailTitleHeight
                                rc.Width = 0
                                rc.Y = .DetailLoc.Y + .DetailTitleHeight
                                ' The outline of the whole table comes first, then the header's
                                ' bottom line, which is highlighted while DetailTitleHeight is
                                ' being edited.
                                DrawRectangle(gr, False, .DetailLoc)

                                DrawLine(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.DetailTitleHeight, .DetailLoc.Left, .DetailLoc.Top + .DetailTitleHeight, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight)
                                rc.X = rc.Right
                                rc.Width = .PriceWidth
                                ' Column separators are drawn here only when they fall strictly
                                ' inside the table, so a column that reaches the edge adds no line
                                ' on the border.
                                If rc.Right > 0 AndAlso rc.Right < .DetailLoc.Right Then
                                    DrawLine(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.PriceLine, rc.Right, .DetailLoc.Top, rc.Right, .DetailLoc.Bottom)
                                End If
                                rc.X = rc.Right
                                rc.Width = .DateWidth
                                If rc.Right > 0 AndAlso rc.Right < .DetailLoc.Right Then
                                    DrawLine(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.DateLine, rc.Right, .DetailLoc.Top, rc.Right, .DetailLoc.Bottom)
                                End If
                                rc.X = rc.Right
                                rc.Width = .NumberWidth
                                If rc.Right > 0 AndAlso rc.Right < .DetailLoc.Right Then
                                    DrawLine(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.NumberLine, rc.Right, .DetailLoc.Top, rc.Right, .DetailLoc.Bottom)
                                End If

                                'Draw the Items
                                Dim SumPrice As Decimal = 0
                                ' Each row starts again at the left edge and fills the same four
                                ' columns. The running total adds up PayCash while the rows are
                                ' drawn.
                                For nI = 1 To rws.Length
                                    Dim ItData As dsPOS.POSMainRow = rws(nI - 1)
                                    StrFormat.Alignment = StringAlignment.Near
                                    rc.X = 0
                                    rc.Width = 0

                                    PWth = .DetailLoc.Width
                                    'Price
                                    rc.X = rc.Right
                                    rc.Width = .PriceWidth
                                    PWth -= .PriceWidth
                                    ' Amounts use thousands groups shown with slashes and put
                                    ' negatives in parentheses. Under a comma group separator,
                                    ' 1234567.5 prints as 1/234/567.5 and -20 as (20). Near
                                    ' alignment under right-to-left text puts the amount at the
                                    ' cell's right edge.
                                    If Not DrawText(gr, False, .PriceFont, rc, ItData.PayCash.ToString("#,#0.##;(#,#0.##)").Replace(",", "/")) Then Exit Sub

                                    SumPrice += ItData.PayCash

                                    'Date-Time
                                    rc.X = rc.Right
                                    rc.Width = .DateWidth
                                    PWth -= .DateWidth
                                    ' A row without a date leaves that cell empty.
                                    If Not ItData.IsPerUpdateDateNull Then
                                        StrFormat.Alignment = StringAlignment.Center
                                        If Not DrawText(gr, False, .DateFont, rc, ItData.PerUpdateDate) Then Exit Sub
                                    End If

                                    'Number
                                    rc.X = rc.Right
                                    rc.Width = .NumberWidth
                                    PWth -= .NumberWidth
                                    StrFormat.Alignment = StringAlignment.Far
                                    If Not DrawText(gr, False, .NumberFont, rc, ItData.Number.ToString) Then Exit Sub

                                    'Sort Number
                                    StrFormat.Alignment = StringAlignment.Center
                                    rc.X = rc.Right
                                    rc.Width = PWth
                                    ' The index column shows the 1-based position in the sorted
                                    ' order, not a stored value.
                                    If Not DrawText(gr, False, .DateFont, rc, nI) Then Exit Sub


                                    rc.X = .DetailLoc.X
                                    rc.Y += .ItemHeight
                                    ' Separator lines go between rows only; the table outline
                                    ' closes the last row.
                                    If nI < rws.Length Then
                                        DrawLine(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.ItemHeight, .DetailLoc.Left, rc.Y, .DetailLoc.Right, rc.Y)
                                    End If
                                Next
                                rc.X = 0
                                rc.Width = 0

                                rc.X = rc.Right
                                rc.Width = .PriceWidth
                                ' Column lines are drawn again over the full table height once the
                                ' rows are done.
                                DrawLine(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.PriceLine, rc.Right, .DetailLoc.Top, rc.Right, .DetailLoc.Bottom)

                                rc.X = rc.Right
                                rc.Width = .DateWidth
                                DrawLine(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.DateLine, rc.Right, .DetailLoc.Top, rc.Right, .DetailLoc.Bottom)

                                rc.X = rc.Right
                                rc.Width = .NumberWidth
                                DrawLine(gr, IsScreen AndAlso Me.ActiveItem = ActiveItems.NumberLine, rc.Right, .DetailLoc.Top, rc.Right, .DetailLoc.Bottom)



                                ' The total cell sits under the price column and starts at that
                                ' width. It widens to the measured text plus 2 mm if the total
                                ' does not fit, and its height is the measured text height.
                                StrFormat.Alignment = StringAlignment.Far
                                Dim TxtSum As String = SumPrice.ToString("#,#0.##;(#,#0.##)").Replace(",", "/")
                                Dim SumSize As SizeF = gr.MeasureString(TxtSum, .SumFont, .DetailLoc.Width, StrFormat)
                                rc.X = .DetailLoc.Left
                                rc.Width = .PriceWidth
                                rc.Height = CInt(SumSize.Height)
                                If rc.Width < SumSize.Width + 2 Then
                                    rc.Width = CInt(SumSize.Width + 2)
                                End If


                                ' Borders of the total cell and the table's right edge close the
                                ' total row. The label fills the rest of the width.
                                If DrawText(gr, False, .SumFont, rc, TxtSum) Then
                                    DrawLine(gr, False, rc.Left, rc.Top, rc.Left, rc.Bottom)
                                    DrawLine(gr, False, rc.Right, rc.Top, rc.Right, rc.Bottom)
                                    DrawLine(gr, False, .DetailLoc.Right, rc.Top, .DetailLoc.Right, rc.Bottom)
                                    rc.X = rc.Right
                                    rc.Width = .DetailLoc.Width - rc.Width
                                    If DrawText(gr, False, .SumLblFont, rc, "جمع كل:") Then
                                        DrawLine(gr, False, .DetailLoc.Left, rc.Bottom, .DetailLoc.Right, rc.Bottom)

                                        StrFormat.Alignment = StringAlignment.Near
                                        ' The dashed line is drawn directly in paper millimetres,
                                        ' 1 mm below the total row, across the whole paper width.
                                        gr.DrawLine(pDash, 0, rc.Bottom + 1 + .Margin.Top, Paper.Width, rc.Bottom + 1 + .Margin.Top)
                                        ' On screen the paper height is fitted to end 3 mm below
                                        ' the total row, and the list is drawn once more at the
                                        ' new size; the second pass finds the height equal and
                                        ' stops. Example: with defaults, 3 rows and an 8 mm high
                                        ' total text, the total row ends at 45 + 28 + 8 = 81, so
                                        ' Paper.Height becomes 88.
                                        If IsScreen AndAlso (Paper.Height <> rc.Bottom + 3 + .Margin.Top) Then
                                            Paper.Height = rc.Bottom + 3 + .Margin.Top
                                            SetPictureSize()
                                            DrawItems(gr, IsScreen)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End With


    End Sub

    ''' <summary>
    ''' Draws one text cell, offset by the margin. Every path returns True, so callers that test the
    ''' result always carry on. Nothing is drawn for a Nothing text or, outside define mode, for a
    ''' cell 2 mm high or less. A cell that flat, or one lying outside Container when a container is
    ''' given, is greyed on screen and skipped in print.
    ''' </summary>
    Public Function DrawText(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal ItemFont As Font, _
                        ByVal Loc As Rectangle, ByVal Text As String, Optional ByVal Container As Rectangle = Nothing) As Boolean
        If Text Is Nothing Then
            Return True
        End If
        If Loc.Height <= 2 AndAlso Not DefinePOS Then
            Return True
        End If

        Dim Fn As Font
        Dim ItemBrsh As SolidBrush = Brsh
        If (Loc.Height <= 2) OrElse (Container.Width <> 0 AndAlso Loc.IntersectsWith(Container) = False) Then
            If _IsScreen Then
                ItemBrsh = GrayBrsh
            Else
                Return True
            End If
        End If
        ' Empty text on screen is replaced by a placeholder word, so the cell can still be seen
        ' and clicked.
        If Text.Trim.Length <= 0 AndAlso _IsScreen Then
            Text = "«خالي»"
        End If
        Dim ScreenRec As New RectangleF(Loc.X + ActivePOS.Margin.Left, Loc.Y + ActivePOS.Margin.Top, _
                                 Loc.Width, Loc.Height)
        ' Print drops cells 2 mm or less on either side and shifts the rest by the calibration
        ' values.
        If Not _IsScreen Then
            If ScreenRec.Width <= 2 OrElse ScreenRec.Height <= 2 Then Return True


            ScreenRec.X -= CalibrateX
            ScreenRec.Y -= CalibrateY
        End If
        If ScreenRec.Width > 0 Then
            ' The font is scaled by ZoomRatio for this call only and disposed right after.
            Fn = New Font(ItemFont.FontFamily, ItemFont.Size * ZoomRatio, ItemFont.Style, ItemFont.Unit, ItemFont.GdiCharSet)
            PageText.Draw(gr, _IsScreen, Text, Fn, ItemBrsh, ScreenRec, StrFormat)
            Fn.Dispose()
            ' In define mode the selected item is outlined. A cell with no width gets a vertical
            ' mark instead, so it can still be found.
            If DefinePOS Then
                If IsActive Then
                    gr.DrawRectangle(ActivePen, ScreenRec.X, ScreenRec.Y, ScreenRec.Width, ScreenRec.Height)
                End If
            End If
        Else
            If DefinePOS Then
                If IsActive Then
                    gr.DrawLine(ActivePen, ScreenRec.X, ScreenRec.Y, ScreenRec.X, ScreenRec.Y + ScreenRec.Height)
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Draws the image file stretched into Loc, offset like DrawText. The file is read from disk on
    ''' each call and released at once, and a missing file leaves the space empty. In define mode
    ''' the selected logo is outlined even without an image. Every path returns True.
    ''' </summary>
    Public Function DrawImage(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal Loc As Rectangle, ByVal ImageFile As String) As Boolean
        If (Loc.Width <= 2 OrElse Loc.Height <= 2) AndAlso Not DefinePOS Then Return True
        Dim ScreenRec As New RectangleF(Loc.X + ActivePOS.Margin.Left, Loc.Y + ActivePOS.Margin.Top, _
                        Loc.Width, Loc.Height)
        If Not _IsScreen Then
            ScreenRec.X -= CalibrateX
            ScreenRec.Y -= CalibrateY
        End If
        If ScreenRec.Width > 0 Then
            If IO.File.Exists(ImageFile) Then
                Using img As Image = Image.FromFile(ImageFile)
                    gr.DrawImage(img, ScreenRec.X, ScreenRec.Y, ScreenRec.Width, ScreenRec.Height)
                End Using
            End If
            If DefinePOS Then
                If IsActive Then
                    gr.DrawRectangle(ActivePen, ScreenRec.X, ScreenRec.Y, ScreenRec.Width, ScreenRec.Height)
                End If
            End If
        Else
            If DefinePOS Then
                If IsActive Then
                    gr.DrawLine(ActivePen, ScreenRec.X, ScreenRec.Y, ScreenRec.X, ScreenRec.Y + ScreenRec.Height)
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Outline helper with the same offsets as DrawText. In print, rectangles 2 mm or less on a
    ''' side are skipped; on screen they are drawn grey. The active item in define mode uses
    ''' ActivePen.
    ''' </summary>
    Private Sub DrawRectangle(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal Loc As Rectangle)
        If (Loc.Width <= 2 OrElse Loc.Height <= 2) AndAlso Not _IsScreen Then Exit Sub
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
            Exit Sub
        End If
        gr.DrawRectangle(MyPen, Loc)
    End Sub
    ''' <summary>
    ''' Line helper in margin-relative millimetres. A line shorter than 2 mm in both directions is
    ''' skipped in print and drawn grey on screen. An active item in define mode is drawn with
    ''' ActivePen. The print size check runs before the calibration shift.
    ''' </summary>
    Private Sub DrawLine(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal Left As Integer, ByVal Top As Integer, ByVal Right As Integer, ByVal Bottom As Integer)
        Left += Me.ActivePOS.Margin.Left
        Top += ActivePOS.Margin.Top
        Right += ActivePOS.Margin.Left
        Bottom += Me.ActivePOS.Margin.Top
        If (Not _IsScreen) Then
            If (Bottom - Top < 2 AndAlso Right - Left < 2) Then
                Exit Sub
            End If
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
            Exit Sub
        End If
        gr.DrawLine(MyPen, Left, Top, Right, Bottom)

    End Sub
#End Region

#End Region

#Region "Items Manipulation"

    ''' <summary>
    ''' The selection is dropped and the highlight cleared only when focus moved to another control
    ''' of this form. Leaving the whole form keeps the selection.
    ''' </summary>
    Private Sub pnlPaper_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPaper.LostFocus
        If Me.ContainsFocus Then
            ActiveItem = ActiveItems.None
            Refresh()
        End If

    End Sub


    ''' <summary>
    ''' Hit test with 1 mm tolerance on each side of the line, ends included. HorizLineContains is
    ''' the same test turned sideways.
    ''' </summary>
    Private Function VertLineContains(ByVal y1 As Integer, ByVal y2 As Integer, ByVal x As Integer, ByVal P As Point) As Boolean
        Return (P.X <= x + 1 AndAlso P.X >= x - 1) AndAlso (P.Y >= y1 AndAlso P.Y <= y2)
    End Function
    Private Function HorizLineContains(ByVal x1 As Integer, ByVal x2 As Integer, ByVal y As Integer, ByVal P As Point) As Boolean
        Return (P.X >= x1 AndAlso P.X <= x2) AndAlso (P.Y >= y - 1 AndAlso P.Y <= y + 1)

    End Function


    ''' <summary>
    ''' Pixel point where the left button went down. X = 0 means no drag is in progress, so a press
    ''' exactly at X 0 starts none. AbortClick is set once a drag has moved, so the Click raised
    ''' after it does not select again.
    ''' </summary>
    Private MouseDownStart As Point
    Dim AbortClick As Boolean = False
    ''' <summary>
    ''' In define mode a left press records the start and selects at once by calling the Click
    ''' handler, so a drag starts from a current selection.
    ''' </summary>
    Private Sub pnlPaper_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseDown
        If DefinePOS Then
            If e.Button = Windows.Forms.MouseButtons.Left AndAlso e.Clicks <= 1 Then
                'Click Event First Raise and ...
                MouseDownStart = e.Location
                AbortClick = False
                pnlPaper_Click(sender, e)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Maps the pointer to margin-relative millimetres and selects the first item hit in this
    ''' order: logo, title, company line, header line, first row line, then the price, date and
    ''' number column lines. Example: X 200 px at zoom 1 gives 200 / 3.78 - 4, about 49 mm. A miss
    ''' selects None.
    ''' </summary>
    Private Sub pnlPaper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPaper.Click

        If AbortClick Then Exit Sub
        ' While a vertical scrollbar shows, the zoom is reset to 100% before mapping.
        If pnlMain.VerticalScroll.Visible Then SetAutoZoomRatio()
        pnlPaper.Focus()
        Dim CurLoc As New Point
        CurLoc.X = CInt(CType(e, System.Windows.Forms.MouseEventArgs).X / DPM / ZoomRatio - ActivePOS.Margin.Left)
        CurLoc.Y = CInt(CType(e, System.Windows.Forms.MouseEventArgs).Y / DPM / ZoomRatio - ActivePOS.Margin.Top)
        Dim OldActive As ActiveItems = Me.ActiveItem
        Me.ActiveItem = ActiveItems.None
        With ActivePOS
            If .LogoLoc.Contains(CurLoc.X, CurLoc.Y) Then
                Me.ActiveItem = ActiveItems.Logo
            ElseIf .TitleLoc.Contains(CurLoc.X, CurLoc.Y) Then
                Me.ActiveItem = ActiveItems.Title
            ElseIf .CoNameLoc.Contains(CurLoc.X, CurLoc.Y) Then
                Me.ActiveItem = ActiveItems.CoName
            ElseIf HorizLineContains(.DetailLoc.Left, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight, CurLoc) Then
                Me.ActiveItem = ActiveItems.DetailTitleHeight
            ElseIf HorizLineContains(.DetailLoc.Left, .DetailLoc.Right, .DetailLoc.Top + .DetailTitleHeight + .ItemHeight, CurLoc) Then
                Me.ActiveItem = ActiveItems.ItemHeight
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .PriceWidth, CurLoc) Then
                Me.ActiveItem = ActiveItems.PriceLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .PriceWidth + .DateWidth, CurLoc) Then
                Me.ActiveItem = ActiveItems.DateLine
            ElseIf VertLineContains(.DetailLoc.Top, .DetailLoc.Bottom, .DetailLoc.Left + .PriceWidth + .DateWidth + .NumberWidth, CurLoc) Then
                Me.ActiveItem = ActiveItems.NumberLine
            Else
                Me.ActiveItem = ActiveItems.None
            End If
            ' The help text and repaint follow only when the selection changed.
            If Not OldActive = ActiveItem Then
                tspHelp.Text = "حركت چرخ موس همراه با Ctrl = حركت افقي | حركت چرخ موس همراه با Shift = تغيير اندازه "
                SetLocations()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each wheel notch (Delta 120) is one step, and rolling up lowers the value. Shift changes the
    ''' width (never below 5), Ctrl moves X, and the plain wheel moves Y. Values that leave the
    ''' margin reset to the low limit, except a height, which is held at the limit it passed; the
    ''' margin itself may widen up to the paper's right edge.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal e As System.Windows.Forms.MouseEventArgs, Optional ByVal Resize As Boolean = True)
        If DefinePOS = False Then Exit Sub
        With My.Computer.Keyboard
            If .ShiftKeyDown Then
                If Resize Then
                    Dim NewW As Integer = CInt(Loc.Width - e.Delta / 120)
                    If NewW >= 5 AndAlso (NewW < ActivePOS.Margin.Width OrElse (Loc = ActivePOS.Margin AndAlso Loc.X + NewW <= Paper.Width)) Then
                        Loc.Width = NewW
                    Else
                        Loc.Width = 5
                    End If
                End If
            ElseIf .CtrlKeyDown Then
                Dim NewX As Integer = CInt(Loc.X - e.Delta / 120)
                If NewX >= 0 AndAlso NewX < ActivePOS.Margin.Width Then
                    Loc.X = NewX
                Else
                    Loc.X = 0
                End If

            ' Alt resizes the height, and only in calls with Resize. Example: two notches down
            ' (Delta -240) on a height of 10 gives 12.
            ElseIf .AltKeyDown Then
                If Resize Then
                    Dim NewH As Integer = CInt(Loc.Height - e.Delta / 120)
                    If NewH >= 0 AndAlso NewH < ActivePOS.Margin.Height Then
                        Loc.Height = NewH
                    Else
                        Loc.Height = If(NewH < 0, 0, ActivePOS.Margin.Height)
                    End If
                End If
            Else
                Dim NewY As Integer = CInt(Loc.Y - e.Delta / 120)
                If NewY >= 0 AndAlso NewY < ActivePOS.Margin.Height Then
                    Loc.Y = NewY
                Else
                    Loc.Y = 0
                End If
            End If
        End With
        tspInfo.Text = RectToStr(Loc)
    End Sub
    ''' <summary>
    ''' Wheel edit of one size value. With Shift the bound is the margin width, otherwise the margin
    ''' height. A value that leaves the range from 0 up to that bound goes to 0 when rolling up
    ''' (Delta &gt; 0) and to the bound when rolling down. Example: a width of 30 with one notch
    ''' down becomes 31.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal e As System.Windows.Forms.MouseEventArgs)
        If DefinePOS = False Then Exit Sub
        With My.Computer.Keyboard
            If .ShiftKeyDown Then
                Dim NewW As Integer = CInt(Loc - e.Delta / 120)
                If NewW >= 0 AndAlso NewW < ActivePOS.Margin.Width Then
                    Loc = NewW
                Else
                    If e.Delta > 0 Then
                        Loc = 0
                    Else
                        Loc = ActivePOS.Margin.Width
                    End If
                End If
            Else
                Dim NewY As Integer = CInt(Loc - e.Delta / 120)
                If NewY >= 0 AndAlso NewY < ActivePOS.Margin.Height Then
                    Loc = NewY
                Else
                    If e.Delta > 0 Then
                        Loc = 0
                    Else
                        Loc = ActivePOS.Margin.Height
                    End If
                End If
            End If
            tspInfo.Text = Loc.ToString
        End With
    End Sub

    ''' <summary>
    ''' Any wheel turn in define mode shows the help text; a change needs a selected item and a
    ''' nonzero Delta. ItemHeight is kept at 1 or more because row positions are multiples of it.
    ''' </summary>
    Private Sub pnlPaper_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseWheel
        If DefinePOS = False Then Exit Sub
        tspHelp.Text = "حركت چرخ موس = حركت عمودي | حركت چرخ موس همراه با Ctrl = حركت افقي | حركت چرخ موس همراه با Shift = تغيير عرض | حركت چرخ موس همراه با Alt = تغيير ارتفاع "
        If Me.DesignMode OrElse Me.ActiveItem = ActiveItems.None OrElse e.Delta = 0 Then Exit Sub
        With ActivePOS
            Select Case Me.ActiveItem
                Case ActiveItems.Logo
                    MoveLocation(.LogoLoc, e)
                Case ActiveItems.Title
                    MoveLocation(.TitleLoc, e)
                Case ActiveItems.CoName
                    MoveLocation(.CoNameLoc, e)
                Case ActiveItems.DateLine
                    MoveLocation(.DateWidth, e)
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
                    MoveLocation(.NumberWidth, e)
            End Select
        End With
        SetLocations()

    End Sub

    Dim Painting As Boolean = False
    ''' <summary>
    ''' A paint that arrives while one is running is dropped, since DrawItems can resize the panel
    ''' through SetPictureSize as it draws. Empty clip areas draw nothing.
    ''' </summary>
    Private Sub pnlPaper_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlPaper.Paint
        If Painting Then Exit Sub
        If e.ClipRectangle.Width = 0 OrElse e.ClipRectangle.Height = 0 Then
            Exit Sub
        End If
        Painting = True
        Try
            tspInfo.Text = e.ClipRectangle.ToString
            DrawItems(e.Graphics, True)
        Finally
            Painting = False
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Set by KeyDown when it handled a key, so the KeyPress that follows is swallowed once.
    ''' </summary>
    Dim BypassKey As Boolean = False

    Private Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Not Me.DesignMode AndAlso BypassKey Then
            e.Handled = True
            BypassKey = False
        End If
    End Sub

    ''' <summary>
    ''' Arrow-key edit of a rectangle by 1 mm per press. Plain arrows move it; Shift with an arrow
    ''' resizes it when Resize is True. X and Y stay between 0 and the margin width or height.
    ''' Height never shrinks below 2 and width never below 5, and neither grows past the margin. A
    ''' handled key shows help.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal e As System.Windows.Forms.KeyEventArgs, Optional ByVal Resize As Boolean = True)
        If DefinePOS = False Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Up
                If e.Modifiers = Keys.Shift Then
                    If Resize Then
                        If Loc.Height > 2 Then Loc.Height -= 1
                    End If
                Else
                    If Loc.Y > 0 Then Loc.Y -= 1
                End If
                e.Handled = True
            Case Keys.Down
                If e.Modifiers = Keys.Shift Then
                    If Resize Then
                        If Loc.Height < ActivePOS.Margin.Height Then Loc.Height += 1
                    End If
                Else
                    If Loc.Y < ActivePOS.Margin.Height Then Loc.Y += 1
                End If
                e.Handled = True
            Case Keys.Left
                If e.Modifiers = Keys.Shift Then
                    If Resize Then
                        If Loc.Width > 5 Then Loc.Width -= 1
                    End If
                Else
                    If Loc.X > 0 Then Loc.X -= 1
                End If
                e.Handled = True
            Case Keys.Right
                If e.Modifiers = Keys.Shift Then
                    If Resize Then
                        If Loc.Width < ActivePOS.Margin.Width Then Loc.Width += 1
                    End If
                Else
                    If Loc.X < ActivePOS.Margin.Width Then Loc.X += 1
                End If
                e.Handled = True
        End Select
        If e.Handled Then
            tspHelp.Text = "فلش‌ها = حركت | فلش چپ و راست همراه با Shift = تغيير عرض | فلش بالا و پايين همراه با Shift = تغيير ارتفاع | فلش همراه Ctrl = انتخاب عنوان بعدي/قبلي"
        End If
        tspInfo.Text = RectToStr(Loc)
    End Sub
    ''' <summary>
    ''' Arrow edit of one size value. Left or Up lowers it, never below 1; Right or Down raises it,
    ''' up to the margin width.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal e As System.Windows.Forms.KeyEventArgs)
        If DefinePOS = False Then Exit Sub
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
    ''' Works in define mode with an item selected. Ctrl with an arrow changes the selection,
    ''' wrapping between Margin and NumberLine; other keys go to the matching MoveLocation. Example:
    ''' CoName with Ctrl+Down becomes DetailTitleHeight.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If DefinePOS = False Then Exit Sub
        If Me.DesignMode OrElse Me.ActiveItem = ActiveItems.None OrElse e.Handled Then Exit Sub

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
                Select Case Me.ActiveItem
                    Case ActiveItems.Logo
                        MoveLocation(.LogoLoc, e)
                    Case ActiveItems.Title
                        MoveLocation(.TitleLoc, e)
                    Case ActiveItems.CoName
                        MoveLocation(.CoNameLoc, e)
                    Case ActiveItems.DateLine
                        MoveLocation(.DateWidth, e)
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
                        MoveLocation(.NumberWidth, e)
                End Select
            End With
        End If


        ' A handled key repaints and marks the following KeyPress to be swallowed.
        If e.Handled Then SetLocations()
        BypassKey = e.Handled
    End Sub

    ''' <summary>
    ''' This only draws the drag preview; the layout changes in MouseUp. NewLoc receives the moved
    ''' position, clamped to the margin. The union of old and new is repainted, with width and
    ''' height doubled after scaling, and then the moved outline is drawn straight onto the panel.
    ''' </summary>
    Private Sub DrawLocation(ByVal Loc As Rectangle, ByVal Move As Point)
        If DefinePOS = False Then Exit Sub
        If Move.X = 0 AndAlso Move.Y = 0 Then Exit Sub

        Dim NewLoc As Rectangle = Loc
        Dim NewX As Integer = Loc.X - Move.X
        If NewX >= 0 AndAlso NewX < ActivePOS.Margin.Width Then
            NewLoc.X = NewX
        Else
            If NewX > 0 Then
                NewLoc.X = ActivePOS.Margin.Width
            Else
                NewLoc.X = 0
            End If
        End If
        Dim NewY As Integer = Loc.Y - Move.Y
        If NewY >= 0 AndAlso NewY < ActivePOS.Margin.Height Then
            NewLoc.Y = NewY
        Else
            If NewY > 0 Then
                NewLoc.Y = ActivePOS.Margin.Height
            Else
                NewLoc.Y = 0
            End If
        End If
        tspInfo.Text = RectToStr(Loc)
        Using gr As Graphics = pnlPaper.CreateGraphics()
            Loc = Rectangle.Union(Loc, NewLoc)
            ' Conversion to pixels: at zoom 1, a union 30 mm wide becomes 30 × 7.559, about 227
            ' px, for the repainted area.
            Loc.X = CInt(Loc.X * (DPM * ZoomRatio))
            Loc.Y = CInt(Loc.Y * (DPM * ZoomRatio))
            Loc.Width = CInt(Loc.Width * (DPM * ZoomRatio * 2))
            Loc.Height = CInt(Loc.Height * (DPM * ZoomRatio * 2))
            pnlPaper.Invalidate(Loc)
            pnlPaper.Update()
            gr.PageUnit = GraphicsUnit.Millimeter
            gr.PageScale = ZoomRatio
            DrawRectangle(gr, False, NewLoc)
        End Using
    End Sub
    ''' <summary>
    ''' Drag preview for a table line. NewPos is the line's position after Move, held between 0 and
    ''' the margin width for vertical lines, or the margin height for horizontal ones. The strip
    ''' around the last previewed position OldY is repainted, 5 mm across and scaled and doubled
    ''' like the rectangle preview. The new line is then drawn directly onto the panel, and OldY
    ''' stores its position for the next move.
    ''' </summary>
    Private Sub DrawLocation(ByVal Loc As Integer, ByVal Move As Integer, ByVal Vertical As Boolean, ByVal StartPoint As Integer, ByVal EndPoint As Integer)
        If DefinePOS = False Then Exit Sub
        If Move = 0 Then Exit Sub

        Dim NewPos As Integer = Loc - Move

        If Vertical Then
            If NewPos < 0 OrElse NewPos >= ActivePOS.Margin.Width Then
                If NewPos > 0 Then
                    NewPos = ActivePOS.Margin.Width
                Else
                    NewPos = 0
                End If
            End If
        Else

            If NewPos < 0 OrElse NewPos >= ActivePOS.Margin.Height Then
                If NewPos > 0 Then
                    NewPos = ActivePOS.Margin.Height
                Else
                    NewPos = 0
                End If
            End If
        End If

        tspInfo.Text = Loc.ToString
        Dim rc As Rectangle
        Using gr As Graphics = pnlPaper.CreateGraphics()
            If Vertical Then
                rc.X = OldY - 2
                rc.Width = 5
                rc.Y = StartPoint - 1
                rc.Height = EndPoint - StartPoint + 2
            Else
                rc.Y = OldY - 2
                rc.Height = 5
                rc.X = StartPoint
                rc.Width = EndPoint - StartPoint
            End If
            rc.X = CInt(rc.X * (DPM * ZoomRatio))
            rc.Y = CInt(rc.Y * (DPM * ZoomRatio))
            rc.Width = CInt(rc.Width * (DPM * ZoomRatio * 2))
            rc.Height = CInt(rc.Height * (DPM * ZoomRatio * 2))
            pnlPaper.Invalidate(rc)
            pnlPaper.Update()

            gr.PageUnit = GraphicsUnit.Millimeter
            gr.PageScale = ZoomRatio
            If Vertical Then
                DrawLine(gr, False, NewPos, StartPoint, NewPos, EndPoint)
            Else
                DrawLine(gr, False, StartPoint, NewPos, EndPoint, NewPos)
            End If
            OldY = NewPos
        End Using
    End Sub
    ''' <summary>
    ''' -1 while no preview line has been drawn. MouseMove resets it whenever no drag is in
    ''' progress.
    ''' </summary>
    Dim OldY As Integer = -1
    Dim PreviuseMouseLoc As Point
    ''' <summary>
    ''' While the left button is held after a press, converts the pointer's travel to millimetres
    ''' and draws a preview for the selected item; the layout itself changes only on MouseUp. Move
    ''' is start minus current, so a drag of 38 px to the right at zoom 1 gives -10, and the preview
    ''' moves 10 mm right. Repeated events at the same point are ignored.
    ''' </summary>
    Private Sub pnlPaper_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseMove
        If Me.MouseDownStart.X = 0 Then
            OldY = -1
            Exit Sub
        End If
        If e.Location = PreviuseMouseLoc Then Exit Sub
        PreviuseMouseLoc = e.Location
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso e.Clicks <= 1 Then
            tspInfo.Text = "X:" & CInt(e.Location.X - MouseDownStart.X) & "   Y:" & CInt(e.Location.Y - MouseDownStart.Y)

            Dim Move As Point
            Move.X = CInt((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio)
            Move.Y = CInt((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio)
            If Move.X <> 0 OrElse Move.Y <> 0 Then
                ' Any real movement cancels the pending Click, even when nothing is selected.
                AbortClick = True
                If Me.DesignMode OrElse Me.ActiveItem = ActiveItems.None Then Exit Sub
                With ActivePOS
                    Select Case Me.ActiveItem
                        Case ActiveItems.Logo
                            DrawLocation(.LogoLoc, Move)
                        Case ActiveItems.Title
                            DrawLocation(.TitleLoc, Move)
                        Case ActiveItems.CoName
                            DrawLocation(.CoNameLoc, Move)
                        Case ActiveItems.DetailTitleHeight
                            ' Horizontal lines are previewed at their absolute position in the
                            ' table. Vertical lines are placed at the table's left edge plus the
                            ' widths before them.
                            DrawLocation(.DetailTitleHeight + .DetailLoc.Top, Move.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                        Case ActiveItems.ItemHeight
                            DrawLocation(.ItemHeight + .DetailLoc.Top + .DetailTitleHeight, Move.Y, False, .DetailLoc.Left, .DetailLoc.Right)
                        Case ActiveItems.PriceLine
                            DrawLocation(.DetailLoc.Left + .PriceWidth, Move.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                        Case ActiveItems.DateLine
                            DrawLocation(.DetailLoc.Left + .PriceWidth + .DateWidth, Move.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                        Case ActiveItems.NumberLine
                            DrawLocation(.DetailLoc.Left + .PriceWidth + .NumberWidth + .DateWidth, Move.X, True, .DetailLoc.Top, .DetailLoc.Bottom)
                        Case ActiveItems.Margin
                            DrawLocation(.Margin, Move)

                    End Select
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies a finished drag to a rectangle's position. The new X and Y stay between 0 and the
    ''' margin width or height, and going past the upper end sets that bound. The size is unchanged.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal Move As Point)
        If DefinePOS = False Then Exit Sub
        Dim X As Integer = Loc.X - Move.X
        If X < 0 OrElse X >= ActivePOS.Margin.Width Then
            If X > 0 Then
                Loc.X = ActivePOS.Margin.Width
            Else
                Loc.X = 0
            End If
        Else
            Loc.X = X
        End If
        Dim Y As Integer = Loc.Y - Move.Y
        If Y < 0 OrElse Y >= ActivePOS.Margin.Height Then
            If Y > 0 Then
                Loc.Y = ActivePOS.Margin.Height
            Else
                Loc.Y = 0
            End If
        Else
            Loc.Y = Y
        End If
        tspInfo.Text = RectToStr(Loc)
    End Sub
    ''' <summary>
    ''' Applies a finished drag to one value: Loc minus Move, kept between 0 and the margin height
    ''' for every value, widths included. Example: dragging the header line down 5 mm gives Move.Y
    ''' -5 and a DetailTitleHeight 5 larger.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal Move As Integer)
        If DefinePOS = False Then Exit Sub
        Dim Y As Integer = Loc - Move
        If Y < 0 OrElse Y >= ActivePOS.Margin.Height Then
            If Y > 0 Then
                Loc = ActivePOS.Margin.Height
            Else
                Loc = 0
            End If
        Else
            Loc = Y
        End If
        tspInfo.Text = Loc.ToString
    End Sub

    ''' <summary>
    ''' A release with any other button cancels the drag and repaints. A left release with movement
    ''' clears the start point, applies the move to the selected item and repaints.
    ''' </summary>
    Private Sub pnlPaper_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseUp
        If Me.MouseDownStart.X = 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Me.MouseDownStart.X = 0
            SetLocations()
            Exit Sub
        End If
        If e.Clicks <= 1 Then
            tspInfo.Text = "X:" & CInt(e.Location.X - MouseDownStart.X) & "   Y:" & CInt(e.Location.Y - MouseDownStart.Y)
            Dim Move As Point
            Move.X = CInt((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio)
            Move.Y = CInt((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio)
            If Move.X <> 0 OrElse Move.Y <> 0 Then
                Me.MouseDownStart.X = 0
                Me.MouseDownStart.Y = 0
                If Me.DesignMode OrElse Me.ActiveItem = ActiveItems.None Then Exit Sub
                With ActivePOS
                    Select Case Me.ActiveItem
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
                            MoveLocation(.DateWidth, Move.X)
                        Case ActiveItems.NumberLine
                            MoveLocation(.NumberWidth, Move.X)
                        Case ActiveItems.Margin
                            MoveLocation(.Margin, Move)

                    End Select
                End With
                SetLocations()
            End If
        End If
    End Sub

    ''' <summary>
    ''' pnlMain fills the client area below the toolbar, and the paper is centred again.
    ''' </summary>
    Private Sub POSPrintList_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        pnlMain.Size = New Size(Me.ClientSize.Width, Me.ClientSize.Height - ToolStrip1.Height)
        SetPictureSize()
    End Sub

#End Region

#Region "Zoom Funcs"

    ''' <summary>
    ''' Screen scale factor. txtZoom_TextChanged sets it from the text box, and DrawItems sets it to
    ''' 1 for print.
    ''' </summary>
    Dim ZoomRatio As Single = 1.0F

    ''' <summary>
    ''' Going through the text box lets TextChanged set the zoom, size the panel and repaint.
    ''' Nothing happens if the text is already 100%.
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
    ''' Ticks the menu entry equal to the current zoom. Any other value leaves every entry unticked
    ''' and gives the text box the window colour instead of the preset tint.
    ''' </summary>
    Private Sub SetZoomCheck()
        RemoveZoomCheck()
        txtZoom.BackColor = Color.AliceBlue
        Select Case ZoomRatio
            Case 1.0F
                miZoom100.Checked = True
            Case 1.5F
                miZoom150.Checked = True
            Case 2.0F
                miZoom200.Checked = True
            Case 0.5F
                miZoom50.Checked = True
            Case 0.75F
                miZoom75.Checked = True
            Case 0.3F
                miZoom30.Checked = True
            Case Else
                txtZoom.BackColor = Color.FromName("Window")
        End Select
    End Sub
    ''' <summary>
    ''' Each zoom item only sets the text; TextChanged does the rest.
    ''' </summary>
    Private Sub miZoom30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom30.Click
        txtZoom.Text = "30%" '0.3
    End Sub
    Private Sub miZoom50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom50.Click
        txtZoom.Text = "50%" '0.5
    End Sub
    Private Sub miZoom75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom75.Click
        txtZoom.Text = "75%" '0.75
    End Sub

    Private Sub miZoom100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom100.Click
        txtZoom.Text = "100%" ' 1.0
    End Sub


    Private Sub miZoom150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom150.Click
        txtZoom.Text = "150%" '1.5
    End Sub
    Private Sub miZoom200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom200.Click
        txtZoom.Text = "200%" ' 2.0
    End Sub

    ''' <summary>
    ''' Reads a percentage with or without %, where empty means 100; "150%" gives 1.5. Text that
    ''' does not parse, or a value of 0 or less, leaves the zoom unchanged.
    ''' </summary>
    Private Sub txtZoom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZoom.TextChanged
        Dim txt As String = txtZoom.Text.Trim
        If txt.Length = 0 Then txt = "100"
        If txt.EndsWith("%") Then txt = txt.Substring(0, txt.Length - 1)
        Dim zoomValue As Double
        If Not Double.TryParse(txt, zoomValue) OrElse zoomValue <= 0 Then Exit Sub
        ZoomRatio = CSng(zoomValue / 100.0)
        SetZoomCheck()
        SetPictureSize()
        Me.pnlPaper.Refresh()
    End Sub

#End Region

#Region "Working with definitions"
    ''' <summary>
    ''' Writes the current layout into the stored row of type 80, adding one when none was loaded,
    ''' and sends the change to the database through the adapter.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If dsDefinition.Count > 0 Then
            dsDefinition(0).Description = Me.FormDefinition
        Else
            dsDefinition.AddSmallListsRow(80, "چارچوب چاپ ليست كالا", 0, Me.FormDefinition)
        End If
        daSmallLists.Update(dsDefinition)
    End Sub
#End Region

#Region "Font Select"
    Dim FontSelect As New FontDialog

    ''' <summary>
    ''' Opens the font dialog on the given font. On OK it replaces the caller's variable (passed by
    ''' reference, here an ActivePOS field) with the chosen font and repaints.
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
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Each font menu handler is bound by its Handles clause, which names the menu item, and edits
    ''' one ActivePOS font.
    ''' </summary>
    Private Sub miFontTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontTitle.Click
        SelectFont(ActivePOS.TitleFont)
    End Sub

    Private Sub miFontCoName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontCoName.Click
        SelectFont(ActivePOS.CoNameFont)
    End Sub

    Private Sub miFontDetailTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontDetailTitle.Click
        SelectFont(ActivePOS.DetailTitleFont)
    End Sub

    Private Sub miFontCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontNumber.Click
        SelectFont(ActivePOS.NumberFont)
    End Sub

    Private Sub miFontName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontDate.Click
        SelectFont(ActivePOS.DateFont)
    End Sub

    Private Sub miFontValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontPrice.Click
        SelectFont(ActivePOS.PriceFont)
    End Sub

    Private Sub miFontSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontSum.Click
        SelectFont(ActivePOS.SumFont)
    End Sub

    Private Sub miFontSumLbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontSumLbl.Click
        SelectFont(ActivePOS.SumLblFont)
    End Sub

    Private Sub miFontDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontDescription.Click
        SelectFont(ActivePOS.DescriptionFont)
    End Sub
#End Region

#Region "Conversion functions"
    ''' <summary>
    ''' Writes X;Y;W;H, so the default margin becomes 4;4;72;3276. StrToRect reads the same order.
    ''' </summary>
    Private Function RectToStr(ByVal Rec As Rectangle) As String
        Return Rec.X.ToString & ";" & Rec.Y.ToString & ";" & Rec.Width.ToString & ";" & Rec.Height.ToString
    End Function
    ''' <summary>
    ''' Fields parsed before a failure stay set in Rec.
    ''' </summary>
    Private Function StrToRect(ByVal Str As String, ByRef Rec As Rectangle) As Boolean
        Dim Vals() As String = Str.Split(";")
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
    ''' Style is written as its number, Unit as its enum name and the character set as its number,
    ''' which is what StrToFont parses back.
    ''' </summary>
    Private Function FontToStr(ByVal fnt As Font) As String
        Return fnt.Name & ";" & fnt.Size.ToString & ";" & CInt(fnt.Style).ToString & ";" & fnt.Unit.ToString & ";" & fnt.GdiCharSet.ToString
    End Function
    ''' <summary>
    ''' Reverses FontToStr; Enum.Parse accepts the style's number and the unit's name. A malformed
    ''' string throws, and FormDefinition's setter catches it.
    ''' </summary>
    Private Function StrToFont(ByVal Str As String) As Font
        Dim Vals() As String = Str.Split(";")
        Return New Font(Vals(0), CSng(Vals(1)), _
                    CType(System.Enum.Parse(GetType(System.Drawing.FontStyle), Vals(2)), FontStyle), _
                    CType(System.Enum.Parse(GetType(System.Drawing.GraphicsUnit), Vals(3)), GraphicsUnit), CByte(Vals(4)))
    End Function

#End Region

    ''' <summary>
    ''' Whole layout as one comma-separated string of 19 fields: ShowFlag, five rectangles, five
    ''' sizes, six fonts, then paper width and height. Rectangles and fonts use semicolons inside
    ''' their field. SumLblFont, SumFont and DescriptionFont are not in the string, so after loading
    ''' they keep the LoadDefaults values. With the defaults the string starts
    ''' 63,4;4;72;3276,24;0;24;24.
    ''' </summary>
    Public Property FormDefinition() As String
        Get
            With ActivePOS
                Return CLng(.ShowFlag).ToString & "," & _
                RectToStr(.Margin) & "," & _
                RectToStr(.LogoLoc) & "," & _
                RectToStr(.TitleLoc) & "," & _
                RectToStr(.CoNameLoc) & "," & _
                RectToStr(.DetailLoc) & "," & _
                .DetailTitleHeight.ToString & "," & _
                .ItemHeight.ToString & "," & _
                .PriceWidth.ToString & "," & _
                .DateWidth.ToString & "," & _
                .NumberWidth.ToString & "," & _
                FontToStr(.TitleFont) & "," & _
                FontToStr(.CoNameFont) & "," & _
                FontToStr(.DetailTitleFont) & "," & _
                FontToStr(.DateFont) & "," & _
                FontToStr(.PriceFont) & "," & _
                FontToStr(.NumberFont) & "," & _
                Paper.Width.ToString & "," & _
                Paper.Height.ToString
            End With
        End Get
        Set(ByVal Value As String)
            ' Defaults come first, so a short or partly bad string still leaves a full layout.
            ' Fields are read in order, and the first one that throws stops the rest, which keep
            ' their defaults; the error is reported and shown.
            LoadDefaults()

            Dim Vals() As String = Value.Split(",")

            With ActivePOS
                Try
                    .ShowFlag = CType(Long.Parse(Vals(0)), Flags)
                    StrToRect(Vals(1), .Margin)
                    StrToRect(Vals(2), .LogoLoc)
                    StrToRect(Vals(3), .TitleLoc)
                    StrToRect(Vals(4), .CoNameLoc)
                    StrToRect(Vals(5), .DetailLoc)
                    .DetailTitleHeight = Integer.Parse(Vals(6))
                    .ItemHeight = Integer.Parse(Vals(7))
                    .PriceWidth = Integer.Parse(Vals(8))
                    .DateWidth = Integer.Parse(Vals(9))
                    .NumberWidth = Integer.Parse(Vals(10))
                    .TitleFont = StrToFont(Vals(11))
                    .CoNameFont = StrToFont(Vals(12))
                    .DetailTitleFont = StrToFont(Vals(13))
                    .DateFont = StrToFont(Vals(14))
                    .PriceFont = StrToFont(Vals(15))
                    .NumberFont = StrToFont(Vals(16))
                    Paper.Width = Integer.Parse(Vals(17))
                    Paper.Height = Integer.Parse(Vals(18))
                Catch ex As Exception
                    ReportErrors(ex)
                    FenletorLib.azExceptionShow.Show(ex)
                End Try
            End With
        End Set
    End Property

#Region "Menu Functions"

    ''' <summary>
    ''' Edits paper width and margins in the PaperMargins dialog, whose panel shows the paper scaled
    ''' by its PaperMultiplier and the margins as padding. The right margin is the paper width minus
    ''' the margin's right edge: 80 - (4 + 72) = 4. On OK the paper width and the margin's X, Y and
    ''' width are read back by dividing by the multiplier. The margin height and paper height stay
    ''' as they were.
    ''' </summary>
    Private Sub miMargins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miMargins.Click

        Using PM As New PaperMargins
            PM.pnlPaper.Size = New Size(PM.PaperMultiplier * Paper.Width, 0)
            PM.txtWidth.Value = Paper.Width

            Try
                PM.txtUp.Value = ActivePOS.Margin.Y
                PM.txtLeft.Value = ActivePOS.Margin.X
                PM.txtRight.Value = Paper.Width - ActivePOS.Margin.Right
                PM.pnlPaper.Padding = New Padding(CInt( _
                                            PM.PaperMultiplier * PM.txtLeft.Value), _
                                        CInt(PM.PaperMultiplier * PM.txtUp.Value), _
                                        CInt(PM.PaperMultiplier * PM.txtRight.Value), _
                                        0)
            Catch ex As Exception
                ReportErrors(ex)
                FenletorLib.azExceptionShow.Show(ex)
            End Try

            If PM.ShowDialog = Windows.Forms.DialogResult.OK Then
                Paper.Width = CInt(PM.pnlPaper.Width / PM.PaperMultiplier)
                SetPictureSize()
                ActivePOS.Margin.X = CInt(PM.pnlPaper.Padding.Left / PM.PaperMultiplier)
                ActivePOS.Margin.Y = CInt(PM.pnlPaper.Padding.Top / PM.PaperMultiplier)
                Dim OldW As Integer = ActivePOS.Margin.Width
                Dim OldH As Integer = ActivePOS.Margin.Height
                ActivePOS.Margin.Width = CInt((PM.pnlPaper.Width - (PM.pnlPaper.Padding.Right + PM.pnlPaper.Padding.Left)) / PM.PaperMultiplier)
                Me.Refresh()
            End If
        End Using

    End Sub
    ''' <summary>
    ''' After confirmation, every layout value goes back to LoadDefaults and the panel is resized
    ''' and redrawn. The stored definition is unchanged until it is saved.
    ''' </summary>
    Private Sub miInitialState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miInitialState.Click
        If FenletorLib.AzMsgBox.Show("آيا مي‌خواهيد همه تغييرات شما در اين فرم از بين بروند؟" & vbCrLf & vbCrLf & _
                "در صورت تاييد نماي ظاهري رسيد فروش به صورت اوليه درمي‌آيد" & vbCrLf, "دقت نماييد", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            LoadDefaults()
            SetPictureSize()
            Me.Refresh()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Shows scroll details in the status bar only.
    ''' </summary>
    Private Sub pnlMain_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles pnlMain.Scroll
        tspInfo.Text = " NewValue:" & e.NewValue.ToString & " OldValue:" & e.OldValue.ToString &
            " Type:" & e.Type.ToString & " Orientation:" & e.ScrollOrientation.ToString
    End Sub

    ''' <summary>
    ''' Opens the font of the selected item. With Logo, Margin, ItemHeight or nothing selected, it
    ''' hit-tests the table instead. The header band opens the header font; otherwise the column
    ''' under the pointer opens the price, date or number font, and the index column opens none.
    ''' </summary>
    Private Sub pnlPaper_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPaper.DoubleClick
        Select Case ActiveItem
            Case ActiveItems.Title
                SelectFont(ActivePOS.TitleFont)
            Case ActiveItems.CoName
                SelectFont(ActivePOS.CoNameFont)
            Case ActiveItems.DetailTitleHeight
                SelectFont(ActivePOS.DetailTitleFont)
            Case ActiveItems.PriceLine
                SelectFont(ActivePOS.PriceFont)
            Case ActiveItems.DateLine
                SelectFont(ActivePOS.DateFont)
            Case ActiveItems.NumberLine
                SelectFont(ActivePOS.NumberFont)
            Case Else
                pnlPaper.Focus()

                Dim CurLoc As New Point
                CurLoc.X = CInt(CType(e, System.Windows.Forms.MouseEventArgs).X / DPM / ZoomRatio - ActivePOS.Margin.Left)
                CurLoc.Y = CInt(CType(e, System.Windows.Forms.MouseEventArgs).Y / DPM / ZoomRatio - ActivePOS.Margin.Top)

                If ActivePOS.DetailLoc.Contains(CurLoc.X, CurLoc.Y) Then
                    If CurLoc.Y <= ActivePOS.DetailLoc.Top + ActivePOS.DetailTitleHeight Then
                        SelectFont(ActivePOS.DetailTitleFont)
                    ElseIf CurLoc.X < ActivePOS.PriceWidth Then
                        SelectFont(ActivePOS.PriceFont)
                    ElseIf CurLoc.X < ActivePOS.PriceWidth + ActivePOS.DateWidth Then
                        SelectFont(ActivePOS.DateFont)
                    ElseIf CurLoc.X < ActivePOS.PriceWidth + ActivePOS.DateWidth + ActivePOS.NumberWidth Then
                        SelectFont(ActivePOS.NumberFont)
                    End If
                End If
        End Select

    End Sub

#Region "RowComparer"
    ''' <summary>
    ''' Sorts rows by the sort named in the table's DefaultView, read again on every comparison.
    ''' Number, PerUpdateDate, PayCash and PayPOS are supported ascending and with DESC. Any other
    ''' sort text, including none, orders by ID ascending. PerUpdateDate is compared as text with
    ''' VB's string comparison.
    ''' </summary>
    Class RowComparer
        Inherits Comparer(Of dsPOS.POSMainRow)

        Public Overrides Function Compare(ByVal param1 As dsPOS.POSMainRow, ByVal param2 As dsPOS.POSMainRow) As Integer
            Dim x As Integer

            Select Case param1.Table.DefaultView.Sort.Trim
                Case "[Number]"
                    If param1.Number < param2.Number Then
                        x = -1
                    ElseIf param1.Number > param2.Number Then
                        x = 1
                    Else
                        x = 0
                    End If
                Case "[Number] DESC"
                    If param1.Number < param2.Number Then
                        x = 1
                    ElseIf param1.Number > param2.Number Then
                        x = -1
                    Else
                        x = 0
                    End If
                Case "[PerUpdateDate]"
                    If param1.PerUpdateDate < param2.PerUpdateDate Then
                        x = -1
                    ElseIf param1.PerUpdateDate > param2.PerUpdateDate Then
                        x = 1
                    Else
                        x = 0
                    End If
                Case "[PerUpdateDate] DESC"
                    If param1.PerUpdateDate < param2.PerUpdateDate Then
                        x = 1
                    ElseIf param1.PerUpdateDate > param2.PerUpdateDate Then
                        x = -1
                    Else
                        x = 0
                    End If
                Case "[PayCash]"
                    If param1.PayCash < param2.PayCash Then
                        x = -1
                    ElseIf param1.PayCash > param2.PayCash Then
                        x = 1
                    Else
                        x = 0
                    End If
                Case "[PayCash] DESC"
                    If param1.PayCash < param2.PayCash Then
                        x = 1
                    ElseIf param1.PayCash > param2.PayCash Then
                        x = -1
                    Else
                        x = 0
                    End If
                Case "[PayPOS]"
                    If param1.PayPOS < param2.PayPOS Then
                        x = -1
                    ElseIf param1.PayPOS > param2.PayPOS Then
                        x = 1
                    Else
                        x = 0
                    End If
                Case "[PayPOS] DESC"
                    If param1.PayPOS < param2.PayPOS Then
                        x = 1
                    ElseIf param1.PayPOS > param2.PayPOS Then
                        x = -1
                    Else
                        x = 0
                    End If
                Case Else
                    If param1.ID < param2.ID Then
                        x = -1
                    ElseIf param1.ID > param2.ID Then
                        x = 1
                    Else
                        x = 0
                    End If
            End Select
            Return x
        End Function
    End Class

#End Region

End Class
