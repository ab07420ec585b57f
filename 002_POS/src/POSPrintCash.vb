' Previews, edits and prints a one-page slip showing a cash balance: a title, a number, the
' current Persian date and a formatted amount, each in a millimetre rectangle placed relative to a
' margin. ShowDialog reads a stored layout string from the SmallLists rows of Type 60 and parses
' it through FormDefinition, or falls back to LoadDefaults. It then either prints straight away or
' shows the form. DrawItems renders the layout to the preview panel at the current zoom and to the
' printer at zoom 1. In layout mode (DefinePOS), clicks select an item, wheel, keys and drags move
' it, and btnSave writes the string back.
Imports System.Drawing.Printing
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

Public Class POSPrintCash
    ''=========================================================
    ''' <summary>
    ''' تعداد پیکسل در هر میلیمتر
    ''' </summary>
    ''' <remarks></remarks>
    Const DPM As Double = 3.7795275590551185 '96 / 25.4
    ''=========================================================
    ''' <summary>
    ''' بیانگر اینکه تعریف فرم چاپ در بانک اطلاعاتی وجود دارد یا خیر
    ''' </summary>
    ''' <remarks></remarks>
    Dim DefinePOS As Boolean
    ''' <summary>
    ''' Set by ShowDialog. When True, btnPrint_Click prints without showing PrintDialog1.
    ''' </summary>
    Dim _DirectPrint As Boolean = False
    ''' <summary>
    ''' _Number and _Value are the slip's number and cash amount as passed to ShowDialog. DrawItems
    ''' prints the number as plain digits and the amount with grouping and the price unit.
    ''' </summary>
    Dim _Number As Integer = 0
    Dim _Value As Decimal = 0
    ''' <summary>
    ''' Filled by ShowDialog with the SmallLists rows of Type 60. Only the first row's Description
    ''' is read as the layout string, and btnSave_Click updates that row or adds one.
    ''' </summary>
    Dim dsDefinition As New dsApplication.SmallListsDataTable
    ''' <summary>
    ''' The layout being previewed, edited and printed. It is a structure held in a field, so
    ''' passing members such as .DateLoc ByRef to MoveLocation or SelectFont changes the stored
    ''' layout directly. All its rectangles are in millimetres and are shifted by Margin's top-left
    ''' when drawn.
    ''' </summary>
    Dim ActivePOS As New POSDefinitionType
    ''' <summary>
    ''' Paper size in millimetres. LoadDefaults replaces the height with 5008, the first screen
    ''' paint shrinks it to end just below the amount line, and btnPrint_Click converts both values
    ''' to hundredths of an inch.
    ''' </summary>
    Dim Paper As New Size(80, 3276)

    ''=========================================================
    Dim StrFormat As New StringFormat(StringFormatFlags.DirectionRightToLeft)
    ''' <summary>
    ''' Brsh draws normal text. GrayBrsh is used, on screen only, for items that are hidden (height
    ''' 2 mm or less) or that do not touch their container.
    ''' </summary>
    Dim Brsh As New SolidBrush(Color.Black)
    Dim GrayBrsh As New SolidBrush(Color.LightGray)
    ''' <summary>
    ''' Thin frame pen for the title box. DrawItems disposes it and builds a new one on every pass.
    ''' </summary>
    Dim MyPen As New Pen(Color.Black, 0.2)
    ''' <summary>
    ''' Maroon outline that marks the selected item, drawn only in layout mode.
    ''' </summary>
    Dim ActivePen As New Pen(Color.Maroon, 1.0)
    ''' <summary>
    ''' Set at the start of each DrawItems pass and read by DrawText, DrawImage, DrawRectangle and
    ''' DrawLine to choose between screen and printer behaviour. Those helpers therefore follow
    ''' whatever the last DrawItems call set.
    ''' </summary>
    Dim _IsScreen As Boolean = False
    Dim nText As Integer = 0
    ''' <summary>
    ''' Hatched brush behind pDash, the 0.3 mm dashed rule drawn under the amount.
    ''' </summary>
    Dim bDash As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DarkVertical, Color.Black, Color.White)
    Dim pDash As New Pen(bDash, 0.3)
    Dim DrawTextCount As Integer = 0
    ''' <summary>
    ''' با توجه به خطای گرافیکی در نرم افزار این مقدار برای کالیبراسیون تعریف شده است
    ''' </summary>
    ''' <remarks></remarks>
    Dim CalibrateX As Integer = 4
    ''' <summary>
    ''' Both calibration values are millimetres subtracted from every printed position, never on
    ''' screen. With the default 4 mm margin they cancel it, so an item at Loc.X = 0 prints at X =
    ''' 0.
    ''' </summary>
    Dim CalibrateY As Integer = 4
    ''' <summary>
    ''' Item selected in layout mode. Drawing outlines it, the wheel, arrow keys and drags move it,
    ''' and me_KeyDown steps it through the enum order.
    ''' </summary>
    Public ActiveItem As ActiveItems

#Region "Mouse Move"
    ''' <summary>
    ''' Pixel point where a left-button press began in layout mode. X = 0 means no drag is in
    ''' progress, so MouseMove and MouseUp ignore events until a press sets it, and MouseUp clears
    ''' it after a real move.
    ''' </summary>
    Private MouseDownStart As Point
    ''' <summary>
    ''' Set once a drag has moved at least half a millimetre, so the Click raised after the release
    ''' does not reselect an item.
    ''' </summary>
    Private AbortClick As Boolean = False
    ''' <summary>
    ''' Re-entry guard for pnlPaper_Paint. DrawItems can resize the panel and draw itself again
    ''' while a paint is running.
    ''' </summary>
    Private Painting As Boolean = False
    ''' <summary>
    ''' Set by me_KeyDown when an arrow key was handled, so me_KeyPress swallows the one key press
    ''' that follows.
    ''' </summary>
    Private BypassKey As Boolean = False
    ''' <summary>
    ''' Last previewed line position for the Integer DrawLocation. It is reset to -1 while no drag
    ''' is in progress.
    ''' </summary>
    Private OldY As Integer = -1
    ''' <summary>
    ''' Last mouse location seen, used to drop repeated MouseMove events at the same point.
    ''' </summary>
    Private PreviuseMouseLoc As Point
#End Region

    ''' <summary>
    ''' Screen zoom, where 1.0 means 100%. It is set from the txtZoom text; DrawItems forces 1.0
    ''' when printing and PrintPage restores it afterwards.
    ''' </summary>
    Private ZoomRatio As Single = 1.0
    Private FontSelect As New FontDialog

    ''' <summary>
    ''' Replaces the base ShowDialog so the caller supplies the number and amount. The shared
    ''' adapter's CommandText is swapped for the layout query and restored in Finally, so the
    ''' adapter keeps its own query even when Fill fails. A failure is shown and reported and leaves
    ''' dsDefinition empty, which makes Load fall back to LoadDefaults.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal Number As Integer, ByVal Value As Decimal, Optional ByVal IsDefine As Boolean = False, Optional ByVal DirectPrint As Boolean = True) As DialogResult
        Me._Number = Number
        Me._Value = Value
        Dim tmp As String = SharedData.daSmallLists.SelectCommand.CommandText
        Try
            ' with(nolock) is the SQL Server hint that reads without taking shared locks.
            SharedData.daSmallLists.SelectCommand.CommandText = "Select * from SmallLists with(nolock) where Type=60"
            dsDefinition.Clear()
            SharedData.daSmallLists.Fill(dsDefinition)
        Catch ex As System.Exception
            FenletorLib.azExceptionShow.Show(ex)
            Common.ReportErrors(ex)
        Finally
            SharedData.daSmallLists.SelectCommand.CommandText = tmp
        End Try
        ' DefinePOS must be set before Load runs. Load removes the font menu and the save button
        ' when it is False, and most editing handlers check it.
        DefinePOS = IsDefine
        Me._DirectPrint = DirectPrint
        ' For direct printing the form is never shown, so the Load handler is called by hand to
        ' parse the layout before Print is clicked. This branch has no Return, so the function
        ' yields the default DialogResult, None.
        If DirectPrint Then
            Call POSPrintCash_Load(Nothing, Nothing)
            btnPrint.PerformClick()
        Else
            Return MyBase.ShowDialog()
        End If
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the help text, then assigns a new AccConfigurationValues to SharedData.AppConfig and
    ''' saves it. The With block only wraps the Save call.
    ''' </summary>
    Private Sub POSPrintCash_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.tspHelp.Text = ""
        SharedData.AppConfig = New AccConfigurationValues
        With SharedData.AppConfig.POS
            Call SharedData.AppConfig.Save()
        End With
    End Sub

    ''' <summary>
    ''' Resets ActivePOS to the built-in 80 mm layout. It has a 72 mm wide area 4 mm in from the
    ''' top-left and a 10 mm title. Label and value rows sit at 10, 17 and 24 mm, with the label
    ''' rectangles on the right. The amount fills a 10 mm full-width row at 31 mm, and the logo is
    ''' off. The FormDefinition setter also starts from here, so any entry missing from a stored
    ''' string keeps these values.
    ''' </summary>
    Sub LoadDefaults()
        With ActivePOS
            Paper.Width = 80 'mm
            ' This is a starting height only. The first screen paint shrinks it to ValueLoc.Bottom
            ' + 3 + Margin.Top, which is 41 + 3 + 4 = 48 mm with these defaults.
            Paper.Height = 5008
            ' Logo off by default. Its 2×2 rectangle is also at the size DrawImage treats as
            ' hidden outside layout mode.
            .ShowFlag = POSPrintCashFlags.None
            .Margin = New Rectangle(4, 4, 72, 3276)
            .LogoLoc = New Rectangle(24, 0, 2, 2)
            .TitleLoc = New Rectangle(0, 0, 72, 10)

            .NumberLblLoc = New Rectangle(50, 10, 21, 7)
            .NumberLoc = New Rectangle(0, 10, 50, 7)

            .DateLblLoc = New Rectangle(50, 17, 21, 7)
            .DateLoc = New Rectangle(0, 17, 50, 7)

            .ValueLblLoc = New Rectangle(40, 24, 31, 7)
            .ValueLoc = New Rectangle(0, 31, 72, 10)

            .TitleFont = New Font("B Titr", 18, FontStyle.Bold, GraphicsUnit.Point)
            .LableFont = New Font("B Titr", 12, FontStyle.Bold, GraphicsUnit.Point)
            .ValueFont = New Font("B Koodak", 16, FontStyle.Bold, GraphicsUnit.Point)
            .CashFont = New Font("B Titr", 16, FontStyle.Bold, GraphicsUnit.Point)

            ' The logo path comes from the application POS configuration, not from the stored
            ' layout string.
            .LogoFile = SharedData.AppConfig.POS.POSLogoFile
        End With
    End Sub

    ''' <summary>
    ''' Outside layout mode the font menu and the save button are removed. With no stored row the
    ''' defaults apply; otherwise FormDefinition parses the first row's Description.
    ''' SetAutoZoomRatio puts "100%" into txtZoom, whose TextChanged handler sets the zoom, sizes
    ''' the panel and repaints.
    ''' </summary>
    Private Sub POSPrintCash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DefinePOS Then
            Me.ToolStrip1.Items.Remove(miFonts)
            Me.ToolStrip1.Items.Remove(btnSave)
        End If
        If dsDefinition.Count <= 0 Then
            Call LoadDefaults()
        Else
            Me.FormDefinition = dsDefinition.Item(0).Description.Trim
        End If
        Me.Text = "چاپ " & SharedData.AppConfig.POS.POSName
        PrintDocument1.DocumentName = "چاپ موجودي صندوق"
        Me.WindowState = FormWindowState.Maximized
        Call SetPictureSize()
        Call SetAutoZoomRatio()
        Me.WindowState = FormWindowState.Maximized
    End Sub


    ''' <summary>
    ''' Detects a missing default printer by searching the PrinterSettings text for that phrase. It
    ''' then prepares a single-page portrait job sized to Paper.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Me.PrintDocument1.PrinterSettings.ToString.Contains("Default printer is not set") Then
            Call FenletorLib.AzMsgBox.Show("هيچ چاپگري نصب نشده است يا <RED>«چاپگر پيش فرض»</RED> مشخص نشده است.")
            Return
        End If
        Me.PrintDialog1.AllowCurrentPage = True
        Me.PrintDialog1.AllowSelection = False
        Me.PrintDialog1.AllowSomePages = False
        Me.PrintDialog1.PrinterSettings.FromPage = 1
        Me.PrintDialog1.PrinterSettings.MinimumPage = 1
        Me.PrintDialog1.PrinterSettings.MaximumPage = 1
        Me.PrintDialog1.PrinterSettings.ToPage = 1
        Me.PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        Dim PaperType As PaperKind = PaperKind.Custom
        Dim PageSize As PaperSize
        PaperType = PaperKind.Custom
        ' PaperSize takes hundredths of an inch: 80 mm × 100 / 25.4 = 314.96, rounded to 315. A 48
        ' mm height gives 188.98, rounded to 189.
        Me.PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(Paper.Width * 100 / 25.4), CInt(Paper.Height * 100 / 25.4))
        Me.PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False
        ' If the printer lists a paper entry of kind Custom, the first such entry replaces the
        ' size built above.
        For Each PageSize In Me.PrintDialog1.PrinterSettings.PaperSizes
            If PageSize.Kind = PaperType Then
                Me.PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize = PageSize
                Exit For
            End If
        Next

        Me.PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape = False

        ' Margins are also in hundredths of an inch, so a 4 mm margin gives 157. The right margin
        ' copies the left one, and the bottom copies the top.
        Me.PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Left = CInt(Me.ActivePOS.Margin.Left * 100 / 25.4)
        Me.PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Right = CInt(Me.ActivePOS.Margin.Left * 100 / 25.4)
        Me.PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Top = CInt(Me.ActivePOS.Margin.Top * 100 / 25.4)
        Me.PrintDialog1.PrinterSettings.DefaultPageSettings.Margins.Bottom = CInt(Me.ActivePOS.Margin.Top * 100 / 25.4)

        ' In direct mode the dialog is skipped and the prepared settings print as they are.
        If _DirectPrint OrElse PrintDialog1.ShowDialog = DialogResult.OK Then
            Me.PrintDocument1.PrinterSettings = Me.PrintDialog1.PrinterSettings
            Me.PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws the whole slip on one page. DrawItems forces ZoomRatio to 1 for printing, so the
    ''' Finally block puts the screen zoom back even if drawing throws.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim SavedZoom As Single = ZoomRatio
        Try
            DrawItems(e.Graphics, False)
        Finally
            ZoomRatio = SavedZoom
        End Try
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Editing handlers end here. Refreshing the panel repaints it through pnlPaper_Paint and
    ''' DrawItems.
    ''' </summary>
    Public Sub SetLocations()
        pnlPaper.Refresh()
    End Sub

    ''' <summary>
    ''' تنظیم اندازه کاغذ بر اساس اندازه ای که برای این قسمت در نظر گرفته شده است.
    ''' </summary>
    ''' <remarks>محل نمایش در وسط و جایی که نیاز به اسکرول در محل استفاده شود از بالا شروع می شود</remarks>
    Public Sub SetPictureSize()
        ' Pixel size is millimetres × DPM × zoom, so at 100% the 80 mm width gives 302.4 + 2,
        ' about 304 px. On each axis, a panel larger than the client area is pinned to 0;
        ' otherwise it is centred in pnlMain.
        pnlPaper.Width = Paper.Width * DPM * ZoomRatio + 2 'for border width
        pnlPaper.Height = Paper.Height * DPM * ZoomRatio
        If pnlPaper.Width > Me.ClientSize.Width Then
            pnlPaper.Left = 0
        Else
            pnlPaper.Left = ((pnlMain.Width - pnlPaper.Width) / 2)
            If pnlPaper.Left <> Math.Round((pnlMain.Width - pnlPaper.Width) / 2) Then pnlPaper.Left = ((pnlMain.Width - pnlPaper.Width) / 2)
            If pnlPaper.Left < 0 Then pnlPaper.Left = 0
        End If

        If pnlPaper.Height > Me.ClientSize.Height Then
            pnlPaper.Top = 0
        Else
            pnlPaper.Top = ((pnlMain.Height - pnlPaper.Height) / 2)
            If pnlPaper.Top <> Math.Round((pnlMain.Height - pnlPaper.Height) / 2) Then pnlPaper.Left = ((pnlMain.Width - pnlPaper.Width) / 2)
            If pnlPaper.Top < 0 Then pnlPaper.Top = 0
        End If


    End Sub

    ''' <summary>
    ''' Renders the slip in millimetre units. On screen, PageScale equals the zoom, so one unit
    ''' covers DPM × zoom pixels; printing forces zoom 1. Items are drawn in a fixed order: logo,
    ''' then framed title, then number, date and amount, each label before its value.
    ''' StrFormat.Alignment is set before each call because DrawText reads that shared format. With
    ''' DirectionRightToLeft, Near is the right edge and Far the left.
    ''' </summary>
    Private Sub DrawItems(ByVal gr As Graphics, ByVal IsScreen As Boolean)
        ' زمانی باید از این مقدار در کد اجرائی استفاده کنیم که در حال رسم به صورت گرافیکی و روی زومی که در صفحه است باشیم
        _IsScreen = IsScreen
        nText += 1
        Dim TextBound As RectangleF
        ' MyPen is rebuilt on every pass, so the title frame always starts as a 0.2 mm black pen.
        MyPen.Dispose()
        MyPen = New Pen(Color.Black, 0.2)
        StrFormat.LineAlignment = StringAlignment.Center
        StrFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
        ' Printing draws at ZoomRatio 1; PrintDocument1_PrintPage restores the screen zoom
        ' afterwards.
        If Not IsScreen Then ZoomRatio = 1.0 'کنترل کننده چاپ بین سیستم واقعی و سیستمی که در حال مشاهده چاپ است
        With gr
            .PageUnit = GraphicsUnit.Millimeter 'تنظیم واحد برای چاپ
            StrFormat.Trimming = StringTrimming.Character
            With ActivePOS
                gr.PageScale = ZoomRatio
                If IsScreen Then
                    Try
                        TextBound.X = 0
                        TextBound.Y = 0
                        TextBound.Width = Paper.Width * DPM * ZoomRatio
                        TextBound.Height = Paper.Height * DPM * ZoomRatio
                    Catch ex As Exception

                    End Try
                End If


                ' Xor and then Or: whatever the first line does to the flag, the second sets it,
                ' so text is always laid out right-to-left.
                StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionRightToLeft

                StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft

                ' The logo is drawn only when ShowLogo is set in ShowFlag. As written, DrawImage
                ' and DrawText return True on every path, so the Exit Sub branches are not taken
                ' and the nesting below always runs to the end.
                If (.ShowFlag And POSPrintCashFlags.ShowLogo) > 0 AndAlso Not DrawImage(gr, IsScreen AndAlso ActiveItem = ActiveItems.Logo, .LogoLoc, .LogoFile) Then
                    Exit Sub
                End If

                StrFormat.Alignment = StringAlignment.Center
                ' The title gets Margin as its container. A title rectangle outside the margin is
                ' drawn grey on screen and left out of the print.
                If DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Title, .TitleFont, .TitleLoc, "موجودي صندوق", .Margin) Then
                    DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.Title, .TitleLoc)
                Else
                    Exit Sub
                End If

                StrFormat.Alignment = StringAlignment.Far
                If DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.NumberLbl, .LableFont, .NumberLblLoc, "تا شماره:") Then
                    StrFormat.Alignment = StringAlignment.Near

                    ' _Number goes to a String parameter, so it is converted to its digits.
                    If DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Number, .ValueFont, .NumberLoc, Me._Number) Then
                        Dim PDate As New PersianDate(Now())
                        StrFormat.Alignment = StringAlignment.Far
                        If DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateOfLbl, .LableFont, .DateLblLoc, "در تاريخ:") Then
                            StrFormat.Alignment = StringAlignment.Near
                            If DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateOf, .ValueFont, .DateLoc, PDate.GetDateTime(True)) Then
                                StrFormat.Alignment = StringAlignment.Far
                                If DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.ValueLbl, .LableFont, .ValueLblLoc, "موجودي صندوق:") Then
                                    StrFormat.Alignment = StringAlignment.Near
                                    ' The amount is grouped with up to two decimals, and negatives
                                    ' go in parentheses. Where the culture groups with commas, the
                                    ' commas become "/". So 1234567.5 gives "1/234/567.5" and
                                    ' -1500 gives "(1/500)". The price unit follows in
                                    ' parentheses.
                                    If DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Value, .CashFont, .ValueLoc, Me._Value.ToString("#,#0.##;(#,#0.##)").Replace(",", "/") & " (" & SharedData.AppConfig.Company.PriceUnit & ")") Then
                                        ' Dashed rule across the full paper width, 1 mm below the
                                        ' amount. With the defaults it sits at 41 + 1 + 4 = 46 mm.
                                        gr.DrawLine(pDash, 0, .ValueLoc.Bottom + 1 + .Margin.Top, Paper.Width, .ValueLoc.Bottom + 1 + .Margin.Top)

                                        ' On screen only, the paper is cut to 3 mm below the
                                        ' amount, the panel is resized and the slip is drawn
                                        ' again. The second pass finds the height already equal,
                                        ' so the recursion stops after one level. Printing uses
                                        ' whatever height this last left in Paper.
                                        If IsScreen AndAlso Me.Paper.Height <> .ValueLoc.Bottom + 3 + .Margin.Top Then
                                            Me.Paper.Height = .ValueLoc.Bottom + 3 + .Margin.Top
                                            SetPictureSize()
                                            DrawItems(gr, IsScreen)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End With

        End With

    End Sub

    ''' <summary>
    ''' Draws one text item inside Loc, shifted by the margin's top-left. Outside layout mode, a
    ''' height of 2 mm or less hides the item. Such items, and items not touching a given Container,
    ''' are drawn grey on screen and omitted on paper. On screen, empty text shows a placeholder so
    ''' the box can still be seen and picked.
    ''' </summary>
    Public Function DrawText(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal ItemFont As Font, ByVal Loc As Rectangle, ByVal Text As String, Optional ByVal Container As Rectangle = Nothing) As Boolean
        'مستطیلی که پر می شود
        Dim TextBound As RectangleF

        DrawTextCount += 1
        If Text Is Nothing Then Return True
        '-------------اگر میزان درج سلول برای این نوع فاکتور کم تر از مقدار مورد انتظار باشد چیزی درج نمی شود----------------
        If Loc.Height <= 2 AndAlso Not DefinePOS Then Return True
        Dim DrawBrush As SolidBrush = Brsh
        'ازات مشترک بین مستطیل کانتینر و این خانه
        If Loc.Height <= 2 OrElse (Container.Width <> 0 AndAlso Not Loc.IntersectsWith(Container)) Then
            If _IsScreen Then
                DrawBrush = GrayBrsh
            Else
                Return True
            End If
        End If

        If Text.Trim.Length <= 0 AndAlso _IsScreen Then Text = "«خالي»"

        TextBound.X = Loc.X + ActivePOS.Margin.Left
        TextBound.Y = Loc.Y + ActivePOS.Margin.Top
        TextBound.Width = Loc.Width
        TextBound.Height = Loc.Height

        ' On paper, boxes of 2 mm or less in either direction are skipped, and positions are moved
        ' by the calibration values.
        If Not _IsScreen Then
            If TextBound.Width <= 2 OrElse TextBound.Height <= 2 Then
                Return True
            End If
            TextBound.X -= CalibrateX
            TextBound.Y -= CalibrateY
        End If

        If TextBound.Width > 0 Then
            ' A temporary font is scaled by ZoomRatio (1 when printing) and disposed after
            ' drawing, so the layout's own font objects are never changed.
            Dim fnt As New Font(ItemFont.FontFamily, ItemFont.Size * ZoomRatio, ItemFont.Style, ItemFont.Unit, ItemFont.GdiCharSet)
            PageText.Draw(gr, _IsScreen, Text, fnt, DrawBrush, TextBound, StrFormat)
            fnt.Dispose()
            If DefinePOS AndAlso IsActive Then gr.DrawRectangle(ActivePen, TextBound.X, TextBound.Y, TextBound.Width, TextBound.Height)
        Else
            ' A zero or negative width draws no text. In layout mode the selected item is instead
            ' marked by a vertical line at its left edge.
            If DefinePOS AndAlso IsActive Then gr.DrawLine(ActivePen, TextBound.X, TextBound.Y, TextBound.X, TextBound.Y + TextBound.Height)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Stretches the image file into Loc with the same margin and calibration shifts as DrawText.
    ''' Outside layout mode, a side of 2 mm or less hides it. The file is opened on every draw and
    ''' released by Using. A path that does not exist draws nothing, but the selection outline still
    ''' appears.
    ''' </summary>
    Public Function DrawImage(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal Loc As Rectangle, ByVal ImageFile As String) As Boolean
        Dim TextBound As RectangleF
        If Loc.Width <= 2 OrElse Loc.Height <= 2 Then
            If Not DefinePOS Then Return True
        End If

        TextBound.X = Loc.X + ActivePOS.Margin.Left
        TextBound.Y = Loc.Y + ActivePOS.Margin.Top
        TextBound.Width = Loc.Width
        TextBound.Height = Loc.Height
        If Not _IsScreen Then
            TextBound.X -= CalibrateX
            TextBound.Y -= CalibrateY
        End If
        If TextBound.Width > 0 Then
            If System.IO.File.Exists(ImageFile) Then
                Using img As Image = Image.FromFile(ImageFile)
                    gr.DrawImage(img, TextBound.X, TextBound.Y, TextBound.Width, TextBound.Height)
                End Using
            End If
            If DefinePOS AndAlso IsActive Then gr.DrawRectangle(ActivePen, TextBound.X, TextBound.Y, TextBound.Width, TextBound.Height)
        Else
            If DefinePOS AndAlso IsActive Then gr.DrawLine(ActivePen, TextBound.X, TextBound.Y, TextBound.X, TextBound.Y + TextBound.Height)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Frames a millimetre rectangle. It is maroon when it is the selected item in layout mode,
    ''' grey when a side is 2 mm or less, and otherwise drawn with MyPen. Loc is a copy, so the
    ''' margin shift leaves the layout untouched.
    ''' </summary>
    Private Sub DrawRectangle(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal Loc As Rectangle)
        'اگر عرض و ارتفاع برای چاپ
        If Loc.Width <= 2 OrElse Loc.Height <= 2 Then
            If Not DefinePOS Then Exit Sub
        End If

        Loc.X = Loc.X + ActivePOS.Margin.Left
        Loc.Y = Loc.Y + ActivePOS.Margin.Top
        If Not _IsScreen Then
            Loc.X -= CalibrateX
            Loc.Y -= CalibrateY
        End If
        If DefinePOS AndAlso IsActive Then
            gr.DrawRectangle(ActivePen, Loc)
            Exit Sub
        End If
        If Loc.Width <= 2 OrElse Loc.Height <= 2 Then
            gr.DrawRectangle(Pens.Gray, Loc)
        Else
            gr.DrawRectangle(MyPen, Loc)
        End If
    End Sub

    ''' <summary>
    ''' Draws a line between two layout points after the margin shift. On paper, a line shorter than
    ''' 2 mm on both axes is skipped and the calibration shift is applied. The selected line is
    ''' maroon, and very short lines are grey.
    ''' </summary>
    Private Sub DrawLine(ByVal gr As Graphics, ByVal IsActive As Boolean, ByVal Left As Integer, ByVal Top As Integer, ByVal Right As Integer, ByVal Bottom As Integer)
        Left += ActivePOS.Margin.Left
        Top += ActivePOS.Margin.Top
        Right += ActivePOS.Margin.Left
        Bottom += ActivePOS.Margin.Top
        If Not _IsScreen Then
            If Bottom - Top < 2 AndAlso Right - Left < 2 Then
                Exit Sub
            End If
            Left -= CalibrateX
            Top -= CalibrateY
            Right -= CalibrateY
            Bottom -= CalibrateX
        End If
        If DefinePOS AndAlso IsActive Then
            gr.DrawLine(ActivePen, Left, Top, Right, Bottom)
            Exit Sub
        End If
        If Bottom - Top < 2 AndAlso Right - Left < 2 Then
            gr.DrawLine(Pens.Gray, Left, Top, Right, Bottom)
        Else
            gr.DrawLine(MyPen, Left, Top, Right, Bottom)
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection only when focus moved to another control inside this form. Switching to
    ''' another window keeps the selected item.
    ''' </summary>
    Private Sub pnlPaper_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPaper.LostFocus
        If Me.ContainsFocus Then
            ActiveItem = ActiveItems.None
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Hit test for a vertical line at x with one unit of tolerance on each side. For x = 10,
    ''' points with X from 9 to 11 and Y from y1 to y2 inclusive count as on the line.
    ''' </summary>
    Private Function VertLineContains(ByVal y1 As Integer, ByVal y2 As Integer, ByVal x As Integer, ByVal P As Point) As Boolean
        If P.X <= x + 1 AndAlso P.X >= x - 1 Then
            If P.Y >= y1 AndAlso P.Y <= y2 Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' The same test for a horizontal line: X within x1..x2 and Y within y ± 1.
    ''' </summary>
    Private Function HorizLineContains(ByVal x1 As Integer, ByVal x2 As Integer, ByVal y As Integer, ByVal P As Point) As Boolean
        If P.X >= x1 AndAlso P.X <= x2 Then
            If P.Y >= y - 1 AndAlso P.Y <= y + 1 Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' In layout mode, starts a possible drag and selects the item under the pointer at once,
    ''' instead of waiting for Click after the release. The MouseEventArgs is passed on because
    ''' pnlPaper_Click casts its argument to that type.
    ''' </summary>
    Private Sub pnlPaper_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseDown
        If DefinePOS AndAlso e.Button = Windows.Forms.MouseButtons.Left AndAlso e.Clicks <= 1 Then
            MouseDownStart = e.Location
            AbortClick = False
            pnlPaper_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Bounding box of the title and the three label/value pairs; the logo is not included. It
    ''' grows one unit left and up where not already at zero, and one unit in width and height. The
    ''' final union with R2 adds nothing, since R1 already contains R2.
    ''' </summary>
    Private Function GetFullRec() As Rectangle
        Dim R1 As Rectangle = Rectangle.Union(ActivePOS.NumberLblLoc, ActivePOS.NumberLoc)
        Dim R2 As Rectangle = Rectangle.Union(ActivePOS.DateLblLoc, ActivePOS.DateLoc)
        Dim R3 As Rectangle = Rectangle.Union(ActivePOS.ValueLblLoc, ActivePOS.ValueLoc)
        Dim R4 As Rectangle = ActivePOS.TitleLoc
        R1 = Rectangle.Union(R1, R2)
        R2 = Rectangle.Union(R3, R4)
        R1 = Rectangle.Union(R1, R2)
        If R1.X > 0 Then R1.X -= 1
        If R1.Y > 0 Then R1.Y -= 1
        R1.Width += 1
        R1.Height += 1
        Return Rectangle.Union(R1, R2)
    End Function

    ''' <summary>
    ''' Converts the click from panel pixels to layout millimetres: pixels / DPM / zoom minus the
    ''' margin offset, rounded to whole millimetres. At 100%, x = 100 px gives 26.46 − 4 = 22.46, so
    ''' 22. Items are tested in a fixed order and the first hit wins. With the defaults the logo
    ''' rectangle (24,0,2,2) lies inside the title, so a click there selects the title.
    ''' </summary>
    Private Sub pnlPaper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPaper.Click
        ' A drag has already been applied by MouseUp, so skipping here keeps that selection.
        If AbortClick Then Exit Sub
        ' While a vertical scroll bar shows, the zoom is reset to 100% before the conversion below
        ' reads ZoomRatio.
        If pnlMain.VerticalScroll.Visible Then _
            SetAutoZoomRatio()
        pnlPaper.Focus()

        Dim P As New Point
        P.X = CType(e, System.Windows.Forms.MouseEventArgs).X / DPM / ZoomRatio - ActivePOS.Margin.Left
        P.Y = CType(e, System.Windows.Forms.MouseEventArgs).Y / DPM / ZoomRatio - ActivePOS.Margin.Top
        Dim PreviusActiveItem As ActiveItems = ActiveItem
        ActiveItem = ActiveItems.None
        With ActivePOS
            If .TitleLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Title
            ElseIf .LogoLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Logo
            ElseIf .NumberLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.NumberLbl
            ElseIf .NumberLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Number
            ElseIf .DateLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.DateOfLbl
            ElseIf .DateLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.DateOf
            ElseIf .ValueLblLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.ValueLbl
            ElseIf .ValueLoc.Contains(P.X, P.Y) Then
                ActiveItem = ActiveItems.Value
            Else
                ActiveItem = ActiveItems.None
            End If
        End With

        ' The help text and repaint happen only when the selection changed.
        If PreviusActiveItem <> ActiveItem Then
            Me.tspHelp.Text = "حركت چرخ موس همراه با Ctrl = حركت افقي | حركت چرخ موس همراه با Shift = تغيير اندازه "
            SetLocations()
        End If
    End Sub

    ''' <summary>
    ''' Wheel editing for one rectangle, one millimetre per 120-unit notch; rolling forward lowers
    ''' the value. Shift changes the width, Ctrl moves X, Alt changes the height within 0 and the
    ''' margin height, and no key moves Y. For X and Y, any result outside 0 up to but not including
    ''' the margin size becomes 0. At X = 71 in a 72 mm margin, one notch backward gives 72, which
    ''' lands on 0.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal e As System.Windows.Forms.MouseEventArgs, Optional ByVal Resize As Boolean = True)
        If DefinePOS Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                If Resize Then
                    Dim W As Integer = (Loc.Width - (e.Delta / 120))
                    ' Width stays between 5 mm and the margin width. A value past the margin width
                    ' stops at it; one below 5 falls back to 5.
                    If W >= 5 AndAlso W < ActivePOS.Margin.Width Then
                        Loc.Width = W
                    ElseIf W >= ActivePOS.Margin.Width Then
                        Loc.Width = ActivePOS.Margin.Width
                    Else
                        Loc.Width = 5
                    End If
                End If
            ElseIf My.Computer.Keyboard.CtrlKeyDown Then
                Dim X As Integer = (Loc.X - (e.Delta / 120))
                If X >= 0 AndAlso X < ActivePOS.Margin.Width Then
                    Loc.X = X
                Else
                    Loc.X = 0
                End If
            ElseIf My.Computer.Keyboard.AltKeyDown Then
                If Resize Then
                    Dim H As Integer = (Loc.Height - (e.Delta / 120))
                    If H >= 0 AndAlso H < ActivePOS.Margin.Height Then
                        Loc.Height = H
                    ElseIf H > 0 Then
                        Loc.Height = ActivePOS.Margin.Height
                    Else
                        Loc.Height = 0
                    End If
                End If
            Else
                Dim Y As Integer = (Loc.Y - (e.Delta / 120))
                If Y >= 0 AndAlso Y < ActivePOS.Margin.Height Then
                    Loc.Y = Y
                Else
                    Loc.Y = 0
                End If
            End If
            Me.tspInfo.Text = RectToStr(Loc)
        End If
    End Sub

    ''' <summary>
    ''' Wheel editing for a single coordinate. Shift uses the margin width as the limit; otherwise
    ''' the margin height is used. When the result is out of range, a positive Delta sets the value
    ''' to that limit and any other Delta sets it to 0.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal e As System.Windows.Forms.MouseEventArgs)
        If DefinePOS Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                Dim X As Integer = (Loc - (e.Delta / 120))
                If X >= 0 AndAlso X < ActivePOS.Margin.Width Then
                    Loc = X
                ElseIf e.Delta > 0 Then
                    Loc = ActivePOS.Margin.Width
                Else
                    Loc = 0
                End If
            Else
                Dim Y As Integer = (Loc - (e.Delta / 120))
                If Y >= 0 AndAlso Y < ActivePOS.Margin.Height Then
                    Loc = Y
                ElseIf e.Delta > 0 Then
                    Loc = ActivePOS.Margin.Height
                Else
                    Loc = 0
                End If
            End If
            Me.tspInfo.Text = Loc.ToString
        End If
    End Sub

    ''' <summary>
    ''' Only the date, date label, amount label and amount respond to the wheel. Title, logo, number
    ''' and margin selections just update the help text, which is set before the early return and so
    ''' shows even with nothing selected.
    ''' </summary>
    Private Sub pnlPaper_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseWheel
        If DefinePOS Then


            Me.tspHelp.Text = "حركت چرخ موس = حركت عمودي | حركت چرخ موس همراه با Ctrl = حركت افقي | حركت چرخ موس همراه با Shift = تغيير عرض | حركت چرخ موس همراه با Alt = تغيير ارتفاع "
            If DesignMode OrElse ActiveItem = ActiveItems.None OrElse e.Delta = 0 Then Return
            With ActivePOS
                Select Case ActiveItem
                    Case ActiveItems.DateOf
                        MoveLocation(.DateLoc, e)
                    Case ActiveItems.DateOfLbl
                        MoveLocation(.DateLblLoc, e)

                    Case ActiveItems.ValueLbl
                        MoveLocation(.ValueLblLoc, e)

                    Case ActiveItems.Value
                        MoveLocation(.ValueLoc, e)

                End Select
            End With
            SetLocations()
        End If
    End Sub

    ''' <summary>
    ''' Skips empty clip rectangles and nested paints, because DrawItems can resize the panel and
    ''' redraw from inside this handler. The clip rectangle is echoed in the info strip.
    ''' </summary>
    Private Sub pnlPaper_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlPaper.Paint
        If Painting OrElse e.ClipRectangle.Width = 0 OrElse e.ClipRectangle.Height = 0 Then Exit Sub
        Painting = True
        Me.tspInfo.Text = e.ClipRectangle.ToString
        DrawItems(e.Graphics, True)

        Me.Painting = False
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Swallows the character that follows an arrow key already handled by me_KeyDown. The flag is
    ''' then cleared, so only that one press is eaten.
    ''' </summary>
    Private Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Not DesignMode AndAlso BypassKey Then
            e.Handled = True
            BypassKey = False
        End If
    End Sub

    ''' <summary>
    ''' Arrow-key editing. Plain arrows move the rectangle one millimetre, between 0 and the margin
    ''' size inclusive. Shift+Up/Down change the height (not below 2, up to the margin height);
    ''' Shift+Left/Right change the width (not below 5, up to the margin width). With Resize =
    ''' False, Shift does nothing. The help text changes only when an arrow was handled, but the
    ''' info strip always shows the rectangle.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal e As System.Windows.Forms.KeyEventArgs, Optional ByVal Resize As Boolean = True)
        If DefinePOS Then


            With ActivePOS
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
                If e.Handled Then Me.tspHelp.Text = "فلش‌ها = حركت | فلش چپ و راست همراه با Shift = تغيير عرض | فلش بالا و پايين همراه با Shift = تغيير ارتفاع | فلش همراه Ctrl = انتخاب عنوان بعدي/قبلي"
                Me.tspInfo.Text = RectToStr(Loc)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Up/Left lower the value and Down/Right raise it, one step at a time, between 1 and the
    ''' margin width.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal e As System.Windows.Forms.KeyEventArgs)
        If DefinePOS Then


            Select Case e.KeyCode
                Case Keys.Up, Keys.Left
                    If Loc > 1 Then Loc -= 1
                    e.Handled = True
                Case Keys.Down, Keys.Right
                    If Loc < ActivePOS.Margin.Width Then Loc += 1
                    e.Handled = True
            End Select
            If e.Handled Then Me.tspHelp.Text = "فلش چپ و راست = حركت به چپ و راست"
            Me.tspInfo.Text = Loc.ToString
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+Down/Right selects the next item in ActiveItems order and Ctrl+Up/Left the previous
    ''' one. The cycle wraps between Value and Margin, so None is never reached, and nothing happens
    ''' while nothing is selected. Plain arrows move only the date, date label, amount label and
    ''' amount. A handled key repaints and sets BypassKey for me_KeyPress.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If DefinePOS Then


            If DesignMode OrElse ActiveItem = ActiveItems.None OrElse e.Handled Then Exit Sub
            If e.Modifiers = Keys.Control Then
                If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Right Then
                    If ActiveItem = ActiveItems.Value Then
                        ActiveItem = ActiveItems.Margin
                    Else
                        ActiveItem += 1
                    End If
                    e.Handled = True
                ElseIf e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Left Then
                    If ActiveItem = ActiveItems.Margin Then
                        ActiveItem = ActiveItems.Value
                    Else
                        ActiveItem -= 1
                    End If
                    e.Handled = True
                End If
            Else
                With ActivePOS
                    Select Case ActiveItem
                        Case ActiveItems.DateOf : Call MoveLocation(.DateLoc, e)
                        Case ActiveItems.DateOfLbl : Call MoveLocation(.DateLblLoc, e)
                        Case ActiveItems.ValueLbl : Call MoveLocation(.ValueLblLoc, e)
                        Case ActiveItems.Value : Call MoveLocation(.ValueLoc, e)
                    End Select
                End With
            End If
            If e.Handled Then SetLocations()
            BypassKey = e.Handled
        End If
    End Sub

    ' Drag And Drop Locations
    Private Sub DrawLocation(ByVal Loc As Rectangle, ByVal Move As Point)
        If DefinePOS Then


            If Move.X = 0 AndAlso Move.Y = 0 Then Exit Sub
            Dim TmpDraw As Rectangle = Loc
            Dim X As Integer = (Loc.X - Move.X)
            If X >= 0 AndAlso X < ActivePOS.Margin.Width Then
                TmpDraw.X = X
            ElseIf X > 0 Then
                TmpDraw.X = ActivePOS.Margin.Width
            Else
                TmpDraw.X = 0
            End If

            Dim Y As Integer = (Loc.Y - Move.Y)
            If Y >= 0 AndAlso Y < ActivePOS.Margin.Height Then
                TmpDraw.Y = Y
            ElseIf Y > 0 Then
                TmpDraw.Y = ActivePOS.Margin.Height
            Else
                TmpDraw.Y = 0
            End If
            Me.tspInfo.Text = RectToStr(Loc)

            Using gr As Graphics = pnlPaper.CreateGraphics
                Loc = Rectangle.Union(Loc, TmpDraw)
                Loc.X *= DPM * ZoomRatio
                Loc.Y *= DPM * ZoomRatio
                ' Width and height are doubled here, so the invalidated pixel area is larger than
                ' the union itself.
                Loc.Width *= DPM * ZoomRatio * 2
                Loc.Height *= DPM * ZoomRatio * 2
                pnlPaper.Invalidate(Loc)
                pnlPaper.Update()

                gr.PageUnit = GraphicsUnit.Millimeter
                gr.PageScale = ZoomRatio
                DrawRectangle(gr, False, TmpDraw)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Preview for a single guide line. Tmp is clamped to 0..margin width when vertical, or
    ''' 0..margin height when horizontal. The strip around the previous position OldY is invalidated
    ''' and repainted, the line is drawn at Tmp from StartPoint to EndPoint, and OldY is updated for
    ''' the next move.
    ''' </summary>
    Private Sub DrawLocation(ByVal Loc As Integer, ByVal Move As Integer, ByVal Vertical As Boolean, ByVal StartPoint As Integer, ByVal EndPoint As Integer)
        If DefinePOS Then


            If Move = 0 Then Exit Sub
            Dim Tmp As Integer = (Loc - Move)
            If Vertical Then
                If Tmp < 0 OrElse Tmp >= ActivePOS.Margin.Width Then
                    If Tmp > 0 Then
                        Tmp = ActivePOS.Margin.Width
                    Else
                        Tmp = 0
                    End If
                End If
            Else
                If Tmp < 0 OrElse Tmp >= ActivePOS.Margin.Height Then
                    If Tmp > 0 Then
                        Tmp = ActivePOS.Margin.Height
                    Else
                        Tmp = 0
                    End If
                End If
            End If
            Me.tspInfo.Text = Loc.ToString

            Using gr As Graphics = pnlPaper.CreateGraphics
                Dim TmpDraw As Rectangle
                If Vertical Then
                    TmpDraw.X = (OldY - 2)
                    TmpDraw.Width = 5
                    TmpDraw.Y = (StartPoint - 1)
                    TmpDraw.Height = (EndPoint - StartPoint + 2)
                Else
                    TmpDraw.Y = (OldY - 2)
                    TmpDraw.Height = 5
                    TmpDraw.X = StartPoint
                    TmpDraw.Width = (EndPoint - StartPoint)
                End If

                TmpDraw.X *= DPM * ZoomRatio
                TmpDraw.Y *= DPM * ZoomRatio
                TmpDraw.Width *= DPM * ZoomRatio * 2
                TmpDraw.Height *= DPM * ZoomRatio * 2
                pnlPaper.Invalidate(TmpDraw)
                pnlPaper.Update()

                gr.PageUnit = GraphicsUnit.Millimeter
                gr.PageScale = ZoomRatio
                If Vertical Then
                    DrawLine(gr, False, Tmp, StartPoint, Tmp, EndPoint)
                Else
                    DrawLine(gr, False, StartPoint, Tmp, EndPoint, Tmp)
                End If
                OldY = Tmp
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Drives the drag preview. The pointer offset is turned into whole millimetres; while it
    ''' rounds to zero nothing happens. Once it is non-zero, AbortClick suppresses the coming Click.
    ''' Only the date, date label, logo, margin, number and number label get a preview.
    ''' </summary>
    Private Sub pnlPaper_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseMove
        If MouseDownStart.X = 0 Then
            OldY = -1
            Exit Sub
        End If
        If e.Location = PreviuseMouseLoc Then Exit Sub
        PreviuseMouseLoc = e.Location
        If e.Button <> Windows.Forms.MouseButtons.Left OrElse e.Clicks > 1 Then Exit Sub '= Clicks else sometime mouse move
        Me.tspInfo.Text = "X:" & (e.Location.X - MouseDownStart.X).ToString & "   Y:" & (e.Location.Y - MouseDownStart.Y).ToString
        Dim Diff As New Point
        Diff.X = ((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio)
        Diff.Y = ((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio)

        If Diff.X = 0 AndAlso Diff.Y = 0 Then Exit Sub
        AbortClick = True
        If DesignMode OrElse ActiveItem = ActiveItems.None Then Exit Sub
        With ActivePOS
            Select Case ActiveItem

                Case ActiveItems.DateOf
                    DrawLocation(.DateLoc, Diff)

                Case ActiveItems.DateOfLbl
                    DrawLocation(.DateLblLoc, Diff)

                Case ActiveItems.Logo
                    DrawLocation(.LogoLoc, Diff)
                Case ActiveItems.Margin
                    DrawLocation(.Margin, Diff)

                Case ActiveItems.Number
                    DrawLocation(.NumberLoc, Diff)

                Case ActiveItems.NumberLbl
                    DrawLocation(.NumberLblLoc, Diff)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Commits a drag by subtracting Move from X and Y. Each stays between 0 and the margin size
    ''' inclusive, and anything past the far edge stops at it. At 100%, releasing 38 px right of the
    ''' press gives Move.X = −38 / 3.7795 ≈ −10, so X grows by 10 mm.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal Move As Point)
        If DefinePOS Then


            Dim X As Integer = (Loc.X - Move.X)
            If X >= 0 AndAlso X < ActivePOS.Margin.Width Then
                Loc.X = X
            ElseIf X > 0 Then
                Loc.X = ActivePOS.Margin.Width
            Else
                Loc.X = 0
            End If

            Dim Y As Integer = (Loc.Y - Move.Y)
            If Y >= 0 AndAlso Y < ActivePOS.Margin.Height Then
                Loc.Y = Y
            ElseIf Y > 0 Then
                Loc.Y = ActivePOS.Margin.Height
            Else
                Loc.Y = 0
            End If
            Me.tspInfo.Text = RectToStr(Loc)
        End If
    End Sub

    ''' <summary>
    ''' The same clamp for one coordinate, always against the margin height.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal Move As Integer)
        If DefinePOS Then


            Dim Y As Integer = (Loc - Move)
            If Y >= 0 AndAlso Y < ActivePOS.Margin.Height Then
                Loc = Y
            ElseIf Y > 0 Then
                Loc = ActivePOS.Margin.Height
            Else
                Loc = 0
            End If
            Me.tspInfo.Text = Loc.ToString
        End If
    End Sub

    ''' <summary>
    ''' Any button other than the left cancels the drag and repaints. A release less than half a
    ''' millimetre from the press returns without clearing MouseDownStart. Otherwise the drag state
    ''' is cleared and the offset applied. The title can be moved here although MouseMove shows no
    ''' preview for it, while the amount and its label are not moved by dragging.
    ''' </summary>
    Private Sub pnlPaper_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPaper.MouseUp
        If MouseDownStart.X = 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            MouseDownStart.X = 0
            SetLocations()
            Exit Sub
        End If
        If e.Clicks > 1 Then Exit Sub '= Clicks else sometime mouse move
        Me.tspInfo.Text = "X:" & (e.Location.X - MouseDownStart.X).ToString & "   Y:" & (e.Location.Y - MouseDownStart.Y).ToString
        Dim Diff As New Point
        Diff.X = ((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio)
        Diff.Y = ((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio)
        If Diff.X = 0 AndAlso Diff.Y = 0 Then Return
        MouseDownStart.X = 0
        MouseDownStart.Y = 0
        If DesignMode OrElse ActiveItem = ActiveItems.None Then Exit Sub
        With ActivePOS
            Select Case ActiveItem

                Case ActiveItems.DateOf
                    MoveLocation(.DateLoc, Diff)

                Case ActiveItems.DateOfLbl
                    MoveLocation(.DateLblLoc, Diff)

                Case ActiveItems.Logo
                    MoveLocation(.LogoLoc, Diff)

                Case ActiveItems.Margin
                    MoveLocation(.Margin, Diff)

                Case ActiveItems.Number
                    MoveLocation(.NumberLoc, Diff)

                Case ActiveItems.NumberLbl
                    MoveLocation(.NumberLblLoc, Diff)

                Case ActiveItems.Title
                    MoveLocation(.TitleLoc, Diff)

            End Select
            SetLocations()
        End With

    End Sub

    ''' <summary>
    ''' pnlMain fills the client area below the tool strip, and then the paper panel is re-centred.
    ''' </summary>
    Private Sub POSPrintCash_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        pnlMain.Size = New Size(Me.ClientSize.Width, Me.ClientSize.Height - ToolStrip1.Height)
        Call SetPictureSize()
    End Sub

    ''' <summary>
    ''' me_KeyDown relies on this order: it steps with +1 and −1 and wraps between Margin and Value,
    ''' so inserting or reordering members changes that cycle.
    ''' </summary>
    Public Enum ActiveItems
        None
        Margin
        Logo
        Title
        NumberLbl
        Number
        DateOfLbl
        DateOf
        ValueLbl
        Value
    End Enum

    ''' <summary>
    ''' Bit flags stored as a number in the first FormDefinition entry. ShowLogo is the only flag
    ''' DrawItems checks.
    ''' </summary>
    <Flags()> Public Enum POSPrintCashFlags As Long
        None = 0
        ShowLogo = 1
    End Enum

    ''' <summary>
    ''' Slip layout. Every rectangle is in millimetres, and positions are relative to Margin's
    ''' top-left corner.
    ''' </summary>
    Public Structure POSDefinitionType
        Public ShowFlag As POSPrintCashFlags


        '------------------Rectangles------------------
        Public Margin As Rectangle
        Public LogoLoc As Rectangle
        Public TitleLoc As Rectangle

        Public NumberLblLoc As Rectangle
        Public NumberLoc As Rectangle

        Public DateLblLoc As Rectangle
        Public DateLoc As Rectangle

        Public ValueLblLoc As Rectangle
        Public ValueLoc As Rectangle
        '------------------End Rectangles------------------


        Public TitleFont As Font
        Public LableFont As Font
        Public ValueFont As Font
        Public CashFont As Font

        ''' <summary>
        ''' مسیر تصویر لوگو
        ''' </summary>
        ''' <remarks></remarks>
        Public LogoFile As String

    End Structure

    ''' <summary>
    ''' در صورت تغییر اندازه فرم یا تغییر اندازه کاغذ با صدا زده شده و زوم فرم را تنظیم می کند
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetAutoZoomRatio()
        ' Setting the text raises txtZoom_TextChanged, which applies the zoom. If the text is
        ' already "100%", nothing is done.
        If Me.txtZoom.Text <> "100%" Then Me.txtZoom.Text = "100%"
    End Sub

    Private Sub RemoveZoomCheck()
        Me.miZoom100.Checked = False
        Me.miZoom150.Checked = False
        Me.miZoom200.Checked = False
        Me.miZoom50.Checked = False
        Me.miZoom75.Checked = False
        Me.miZoom30.Checked = False
    End Sub

    ''' <summary>
    ''' Ticks the menu item whose preset equals ZoomRatio exactly and tints the zoom box. Any other
    ''' zoom, such as 1.25 from "125%", leaves all items unticked and gives the box the normal
    ''' window colour.
    ''' </summary>
    Private Sub SetZoomCheck()
        RemoveZoomCheck()
        Me.txtZoom.BackColor = Color.AliceBlue
        Select Case ZoomRatio
            Case 1.0F
                Me.miZoom100.Checked = True
            Case 1.5F
                Me.miZoom150.Checked = True
            Case 2.0F
                Me.miZoom200.Checked = True
            Case 0.5F
                Me.miZoom50.Checked = True
            Case 0.75F
                Me.miZoom75.Checked = True
            Case 0.3F
                Me.miZoom30.Checked = True
            Case Else
                Me.txtZoom.BackColor = Color.FromName("Window")
        End Select
    End Sub

    ''' <summary>
    ''' The zoom menu items only set the text; txtZoom_TextChanged applies it.
    ''' </summary>
    Private Sub miZoom30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom30.Click
        Me.txtZoom.Text = "30%"
    End Sub

    Private Sub miZoom50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom50.Click
        Me.txtZoom.Text = "50%"
    End Sub

    Private Sub miZoom75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom75.Click
        Me.txtZoom.Text = "75%"
    End Sub

    Private Sub miZoom100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom100.Click
        Me.txtZoom.Text = "100%"
    End Sub

    Private Sub miZoom150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom150.Click
        Me.txtZoom.Text = "150%"
    End Sub

    Private Sub miZoom200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom200.Click
        Me.txtZoom.Text = "200%"
    End Sub

    ''' <summary>
    ''' Empty text counts as 100 and a trailing % is dropped, so "125%" gives 1.25. Text that does
    ''' not parse, or is zero or less, keeps the previous zoom.
    ''' </summary>
    Private Sub txtZoom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZoom.TextChanged
        Dim tmp As String = Me.txtZoom.Text.Trim
        If tmp.Length = 0 Then tmp = "100"
        If tmp.EndsWith("%") Then tmp = tmp.Substring(0, tmp.Length - 1)
        Dim Percent As Double
        If Not Double.TryParse(tmp, Percent) OrElse Percent <= 0 Then Exit Sub
        Me.ZoomRatio = CSng(Percent / 100)
        SetZoomCheck()
        SetPictureSize()
        Me.pnlPaper.Refresh()
    End Sub

    ''' <summary>
    ''' Writes the current layout string into the first Type 60 row, or adds one when none was
    ''' loaded, and sends it through the shared adapter's Update. Nothing is stored until this runs,
    ''' including a reset from miInitialState_Click.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If dsDefinition.Count > 0 Then
            dsDefinition.Item(0).Description = Me.FormDefinition
        Else
            dsDefinition.AddSmallListsRow(60, "چارچوب رسيد فروش", 0, Me.FormDefinition)
        End If
        SharedData.daSmallLists.Update(dsDefinition)
    End Sub

    ''' <summary>
    ''' Opens the font dialog on the given font, with sizes from 4 to 400 points. On OK, the ByRef
    ''' argument is replaced, which writes into ActivePOS because the callers pass its fields.
    ''' </summary>
    Private Sub SelectFont(ByRef fnt As Font)
        Me.FontSelect.AllowVerticalFonts = True
        Me.FontSelect.FontMustExist = True
        Me.FontSelect.MaxSize = 400
        Me.FontSelect.MinSize = 4
        Me.FontSelect.ScriptsOnly = False
        Me.FontSelect.ShowColor = False
        Me.FontSelect.Font = fnt
        If Me.FontSelect.ShowDialog(Me) = DialogResult.OK Then
            fnt = Me.FontSelect.Font
            Me.Refresh()
        End If
    End Sub

    Private Sub miFontLable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontLable.Click
        Call SelectFont(ActivePOS.LableFont)
    End Sub

    Private Sub miFontValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontValue.Click
        Call SelectFont(ActivePOS.ValueFont)
    End Sub

    Private Sub miFontTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontTitle.Click
        Call SelectFont(ActivePOS.TitleFont)
    End Sub

    Private Sub miFontCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFontCash.Click
        SelectFont(Me.ActivePOS.CashFont)
    End Sub

    ''' <summary>
    ''' Produces "X;Y;Width;Height", so (0, 10, 50, 7) gives "0;10;50;7". Semicolons separate parts
    ''' inside an entry; commas separate the entries in FormDefinition.
    ''' </summary>
    Private Function RectToStr(ByVal Rec As Rectangle) As String
        Return Rec.X.ToString() & ";" & Rec.Y.ToString & ";" & Rec.Width.ToString & ";" & Rec.Height.ToString
    End Function

    ''' <summary>
    ''' Reverse of RectToStr. Parts are parsed in order straight into the ByRef rectangle, so a
    ''' failure part-way returns False with the earlier parts already changed. Missing parts also
    ''' return False, and the FormDefinition setter ignores the result.
    ''' </summary>
    Private Function StrToRect(ByVal Str As String, ByRef Rec As Rectangle) As Boolean
        Dim tmp() As String = Str.Split(";")
        Try
            Rec.X = Integer.Parse(tmp(0))
            Rec.Y = Integer.Parse(tmp(1))
            Rec.Width = Integer.Parse(tmp(2))
            Rec.Height = Integer.Parse(tmp(3))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Produces "name;size;style;unit;charset", with the style as its number and the unit by name.
    ''' An 18-point bold font in points gives "B Titr;18;1;Point;" followed by the character set.
    ''' </summary>
    Private Function FontToStr(ByVal fnt As Font) As String
        Return fnt.Name & ";" & fnt.Size.ToString & ";" & CInt(fnt.Style).ToString() & ";" & fnt.Unit.ToString & ";" & fnt.GdiCharSet.ToString
    End Function

    ''' <summary>
    ''' Reverse of FontToStr. Enum.Parse accepts the numeric style and the unit name. A short or
    ''' malformed entry throws, which the FormDefinition setter catches.
    ''' </summary>
    Private Function StrToFont(ByVal Str As String) As Font
        Dim tmp() As String = Str.Split(";")
        Dim ret As New Font(tmp(0), CSng(tmp(1)), CType(System.Enum.Parse(GetType(FontStyle), tmp(2)), FontStyle), CType(System.Enum.Parse(GetType(GraphicsUnit), tmp(3)), GraphicsUnit), CByte(tmp(4)))
        Return ret
    End Function

    ''' <summary>
    ''' The layout as one string of 16 comma-separated entries. It holds the flags, then the nine
    ''' rectangles from Margin through ValueLoc, the title, label, value and amount fonts, and
    ''' finally the paper width and height.
    ''' </summary>
    Public Property FormDefinition() As String
        Get
            With ActivePOS
                Return CLng(.ShowFlag).ToString & "," & RectToStr(.Margin) & "," & RectToStr(.LogoLoc) & "," & RectToStr(.TitleLoc) & "," & _
                RectToStr(.NumberLblLoc) & "," & RectToStr(.NumberLoc) & "," & _
                RectToStr(.DateLblLoc) & "," & RectToStr(.DateLoc) & "," & _
                RectToStr(.ValueLblLoc) & "," & RectToStr(.ValueLoc) & "," & _
                FontToStr(.TitleFont) & "," & FontToStr(.LableFont) & "," & FontToStr(.ValueFont) & "," & FontToStr(.CashFont) & "," & _
                Paper.Width.ToString & "," & Paper.Height.ToString

            End With
        End Get
        Set(ByVal Value As String)
            ' Defaults are loaded first, so any entry not reached, because the string is short or
            ' a parse throws, keeps its default. Entries are read in order; the first exception
            ' stops the rest and is shown to the user.
            Call LoadDefaults()
            Dim tmp() As String = Value.Split(",")

            With ActivePOS
                Try
                    .ShowFlag = CType(Int64.Parse(tmp(0)), POSPrintCashFlags)
                    StrToRect(tmp(1), .Margin)
                    StrToRect(tmp(2), .LogoLoc)
                    StrToRect(tmp(3), .TitleLoc)

                    StrToRect(tmp(4), .NumberLblLoc)
                    StrToRect(tmp(5), .NumberLoc)

                    StrToRect(tmp(6), .DateLblLoc)
                    StrToRect(tmp(7), .DateLoc)

                    StrToRect(tmp(8), .ValueLblLoc)
                    StrToRect(tmp(9), .ValueLoc)

                    .TitleFont = StrToFont(tmp(10))
                    .LableFont = StrToFont(tmp(11))
                    .ValueFont = StrToFont(tmp(12))
                    .CashFont = StrToFont(tmp(13))

                    Me.Paper.Width = Integer.Parse(tmp(14))
                    Me.Paper.Height = Integer.Parse(tmp(15))
                Catch ex As Exception
                    azExceptionShow.Show(ex)
                End Try
            End With
        End Set
    End Property

    ''' <summary>
    ''' Edits the paper width and the left, top and right margins in PaperMargins, whose panel is
    ''' sized and padded at PaperMultiplier times the millimetre values. The right margin shown is
    ''' paper width minus Margin.Right, which is 80 − (4 + 72) = 4 with the defaults. On OK, the
    ''' margin width is the panel width minus both paddings, back in millimetres, so 80, 4 and 4
    ''' give 72. The margin height is not changed.
    ''' </summary>
    Private Sub miMargins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miMargins.Click
        Using F As New PaperMargins
            F.pnlPaper.Size = New Size(F.PaperMultiplier * Paper.Width, 0)
            F.txtWidth.Value = Paper.Width
            Try
                F.txtUp.Value = ActivePOS.Margin.Y
                F.txtLeft.Value = ActivePOS.Margin.X
                F.txtRight.Value = Paper.Width - ActivePOS.Margin.Right
                F.pnlPaper.Padding = New Padding(System.Convert.ToInt32(F.PaperMultiplier * F.txtLeft.Value), System.Convert.ToInt32(F.PaperMultiplier * F.txtUp.Value), System.Convert.ToInt32(F.PaperMultiplier * F.txtRight.Value), 0)
            Catch ex As System.Exception
                Common.ReportErrors(ex)
                azExceptionShow.Show(ex)
            End Try
            If F.ShowDialog = DialogResult.OK Then
                Me.Paper.Width = F.pnlPaper.Width / F.PaperMultiplier
                SetPictureSize()
                ActivePOS.Margin.X = (F.pnlPaper.Padding.Left / F.PaperMultiplier)
                ActivePOS.Margin.Y = (F.pnlPaper.Padding.Top / F.PaperMultiplier)
                ActivePOS.Margin.Width = (F.pnlPaper.Width - (F.pnlPaper.Padding.Right + F.pnlPaper.Padding.Left)) / F.PaperMultiplier
                Me.Refresh()
            End If

        End Using
    End Sub

    ''' <summary>
    ''' Restores the built-in layout after confirmation. It stays in memory only until btnSave_Click
    ''' writes it.
    ''' </summary>
    Private Sub miInitialState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miInitialState.Click
        If FenletorLib.AzMsgBox.Show("آيا مي‌خواهيد همه تغييرات شما در اين فرم از بين بروند؟" & _
                            vbCrLf & vbCrLf & "در صورت تاييد نماي ظاهري رسيد فروش به صورت اوليه درمي‌آيد" & vbCrLf, "دقت نماييد", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Call LoadDefaults()
            SetPictureSize()
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Only shows scroll details in the info strip.
    ''' </summary>
    Private Sub pnlMain_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles pnlMain.Scroll
        Me.tspInfo.Text = " NewValue:" & e.NewValue.ToString & " OldValue:" & e.OldValue.ToString & " Type:" & e.Type.ToString & " Orientation:" & e.ScrollOrientation.ToString
    End Sub

End Class
