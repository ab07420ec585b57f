' Draws one page of an invoice form onto a Graphics. The target is the on-screen designer when
' IsScreen is True, or the printer otherwise. It works from the layout in ActiveFactor, the header
' row MainRow and MainRow's detail rows. DrawItems runs in a fixed order: choose the format and
' tax mode, zero the widths of unused columns, draw header images, the date and the seller and
' buyer blocks, settle the page count against cbPageNumber, draw the selected page's rows and sum
' row, then totals, frames, captions, signatures, QR code and watermark. The StrFormat field is
' shared by every draw call; its alignment and direction flags are switched and switched back
' around each group, and its FormatFlags are reassigned at the start of each call. Column widths
' and DetailLoc.Height in ActiveFactor are written during the call and stay changed for the next
' call.
Imports System.IO
Imports System.Data.SqlClient
Imports FenletorTools
Imports FenletorLib
Imports AccWin.AccTools
Imports Tools
Imports CRMJoin

Partial Public Class FactorPrint
    Inherits AccWin.AccTools.BaseFormRad

#Region "Draw1"
    ''' <summary>
    ''' Draws everything in one pass. Nearly every DrawText call is checked, and a False return ends
    ''' the sub at once, which skips every later section and any flag restore that would have
    ''' followed. When the page count worked out here differs from the number of entries in
    ''' cbPageNumber, the combo is rebuilt and the sub calls itself again before returning.
    ''' </summary>
    Private Sub DrawItems(ByVal gr As Graphics, ByVal IsScreen As Boolean)
        ' Stores the mode in _IsScreen for this call. The local IsScreen is also joined with
        ' ActiveItem in every designer-sensitive call below, so the Boolean passed to the draw
        ' helpers can be True only on screen and only for the selected item.
        _IsScreen = IsScreen
        Dim mRec As New Rectangle 'Margin Rectangle
        Dim _rec As New RectangleF 'Margin Rectangle TEMP

        Dim RecSize As SizeF
        Dim sty As String
        ' nText goes up once per call, including the recursive redraw. It comes down again only
        ' inside the non-Gray block near the end, so a Gray call or an early exit leaves it one
        ' higher.
        nText += 1
        Dim FactorType As AccConfigurationValues.FactorFormatType '0=Normal 1=Gray 2=Colored
        Dim UseNewTax As Boolean, QShowPercent As Boolean = True
        ' PrintFormat picks the format, the tax columns and the row-number column. A value of 0
        ' takes FactorFormat and UseNewTax from configuration. Values 1 and 3 are Normal, with
        ' UseNewTax only for 3. Any other value is Gray, with UseNewTax for 4 and 6 and
        ' QShowPercent for 5 and 6. For example, PrintFormat 5 gives Gray with no tax columns but
        ' numbered rows, and PrintFormat 2 gives Gray with neither.
        If ActiveFactor.PrintFormat = 0 Then
            FactorType = SharedData.AppConfig.Factor.FactorFormat
            UseNewTax = SharedData.AppConfig.Factor.UseNewTax
            QShowPercent = True
        ElseIf ActiveFactor.PrintFormat = 1 Or ActiveFactor.PrintFormat = 3 Then
            FactorType = AccConfigurationValues.FactorFormatType.Normal
            QShowPercent = True
            UseNewTax = (ActiveFactor.PrintFormat = 3)
        Else
            FactorType = AccConfigurationValues.FactorFormatType.Gray
            UseNewTax = ActiveFactor.PrintFormat = 4 Or ActiveFactor.PrintFormat = 6
            QShowPercent = ActiveFactor.PrintFormat = 5 Or ActiveFactor.PrintFormat = 6
        End If
        ' Only FactorType values 0 and 1 set a pen here. For any other value, MyPen keeps whatever
        ' it held from an earlier call.
        If FactorType = 0 Then 'Normal
            MyPen = New Pen(Color.Black, 0.2)
        ElseIf FactorType = 1 Then 'Gray
            MyPen = New Pen(Color.Gray, 0.1)
        End If

        ' Sets the base text format for the whole call: right-to-left and top-aligned. FormatFlags
        ' is assigned outright here, so any direction or vertical flag left set by an early exit
        ' in the previous call is cleared before anything is drawn.
        StrFormat.LineAlignment = StringAlignment.Near
        StrFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.FitBlackBox

        ' On paper ZoomRatio is forced to 1, so every size multiplied by ZoomRatio below, such as
        ' the 35 wide column added with PrintForDarman, is used as written. On screen, ZoomRatio
        ' scales both PageScale and those sizes.
        If Not IsScreen Then   'Print
            ZoomRatio = 1
        End If
        CalculateDetailRec()
        ' All layout rectangles and literal sizes below, such as 5, 15, 25 and 35, are
        ' millimetres, scaled by PageScale once it is set to ZoomRatio.
        gr.PageUnit = GraphicsUnit.Millimeter
        StrFormat.Trimming = StringTrimming.Character
        With ActiveFactor
            ' Columns that the configured SellingType or tax mode does not use get zero width.
            ' Each later "mRec.X = mRec.Right" step over such a column then advances nothing, so
            ' no gap appears in rows, titles or dividers. These widths are stored in ActiveFactor,
            ' so they stay zero after this call.
            If SharedData.AppConfig.Factor.SellingType <> AccConfigurationValues.SellingTypes.Tol Then
                .WidthWidth = 0
                .LenghtWidth = 0
                .HeighWidth = 0
            End If
            If SharedData.AppConfig.Factor.SellingType <> AccConfigurationValues.SellingTypes.Unit Then
                .ZowjKolWidth = 0
                .ZowjInUnitLineWidth = 0
            End If
            If Not UseNewTax Then
                .GrandTotalWidth = 0
                .MaliatAvarezWidth = 0
                .DiscontTotalWidth = 0
                .DiscontWidth = 0
            End If

            ' The detail rows are sorted once with RowComparer. A row's 1-based position in this
            ' sorted array is the row number printed, the index used for paging and the parity
            ' used for striping.
            Dim DetailRows = MainRow.GetViwAccFactorDetailRows
            Dim RowComp = New RowComparer()
            Array.Sort(DetailRows, RowComp)
            gr.PageScale = ZoomRatio
            Dim S, ST, SE As String
            Dim I, a, TotalColCount As Integer
            Dim C As Drawing.Rectangle
            Dim pd As PersianDate
            Dim PName, pAddress As String
            Dim salesTypeHeight As Integer
            Dim BuyerStartLine, BuyerEndLine, fcHeight, FirstLineLen2, PageHeigth2, ItemHeigth2, HeaderLineCount As Integer
            Dim fcode As String
            Dim SumTOpPrice, SumHaml, SumAvarez, SumDiscont, SumDiscontTotal, SumTotalPrice, SumNetPrice As Decimal
            Dim SumValue, SumRequest, SellerFirstLine_Y, CounterDisplay, LastLine, T1 As Decimal
            Dim SumGrandTotal, SumMaliat, SumDiscount2, SumMaliatAvarez As Decimal

            Dim GrandSumValue, GrandSumRequest, PrintFinalSumAmount, SumDetail_Request, SumDetail_Value2 As Decimal
            Dim GrandTotalPrice, GrandSumHaml, GrandSumAvarez, GrandSumDiscont, GrandSumDiscountTotal As Decimal
            Dim GrandSumNetPrice, GrandSumGrandTotal, GrandSumMaliat As Decimal

            Dim idx As Integer
            Dim createdFromBorder, valueStr, itemDescription, tmp As String
            Dim bgcolor As System.Drawing.Color, IrTaxNumber As String
            Dim AccOrderListRow As AccWinData.dsAccounts.AccListRow
            Dim ErcWarehouseRow As AccWinData.dsAccounts.AccWarehouseInfoRow
            ' On screen only, the image named by FactorImage is stretched over a rectangle of
            ' Paper size times DPM times ZoomRatio. Any failure, such as a missing or unreadable
            ' file, is swallowed so the preview still draws. The Using block disposes the image
            ' right after drawing.
            If IsScreen Then
                Try
                    _rec.X = 0
                    _rec.Y = 0
                    _rec.Width = Paper.Width * DPM * ZoomRatio
                    _rec.Height = Paper.Height * DPM * ZoomRatio
                    If .FactorImage.Trim.Length > 0 Then
                        Using Img As Image = Image.FromFile(.FactorImage.Trim)
                            gr.DrawImage(Img, _rec)
                        End Using
                    End If
                Catch ex As Exception

                End Try
            End If

            '---------------------------------------------------------------------- Header Image
            mRec = .Margin
            ' The header image fills the band from the page corner to the top of the seller block.
            ' The margin offsets are subtracted from X and Y, both side margins are added to the
            ' width, and the height runs to SellerLoc.Y plus the top margin. With Margin X 10, Y 8
            ' and width 190, and SellerLoc.Y 30, the image rectangle is (-10, -8, 210, 38).
            sty = ""
            If .HeaderImg IsNot Nothing Then
                mRec = .Margin
                mRec.X = 0 - .Margin.X
                mRec.Y = 0 - .Margin.Y
                mRec.Width = mRec.Width + (.Margin.X + .Margin.X)
                mRec.Height = (.SellerLoc.Y + .Margin.Y)
                DrawImage(gr, False, mRec, .HeaderImg)
            End If
            ' The seller sign goes into the buyer sign box when SellerInRight is set, and into the
            ' seller sign box otherwise. It is narrowed along one side to keep the aspect ratio of
            ' the bitmap decoded from the configured sign bytes.
            If .SellerSignImg IsNot Nothing Then
                If SharedData.AppConfig.Factor.SellerInRight Then
                    mRec = .BuyerSignLoc
                Else
                    mRec = .SellerSignLoc
                End If
                'Calc
                Using mstream As New MemoryStream(SharedData.AppConfig.Factor.SellerSignImg)
                    Using mBitmap As New Bitmap(mstream)
                        Dim sw As Integer = mBitmap.Width
                        Dim sh As Integer = mBitmap.Height
                        Dim dw As Integer
                        Dim dh As Integer
                        ' A wide box keeps its height and narrows its width to height times the
                        ' image aspect, centred horizontally. A tall or square box keeps its
                        ' width, sets its height from the inverse ratio and is centred vertically.
                        ' For a 40 by 20 box and a 100 by 200 image, dw is 20 times 0.5 = 10, X
                        ' moves right by 15 and the width becomes 10. For a 20 by 40 box and a 200
                        ' by 100 image, dh is 10 and Y moves down by 15. Results are rounded into
                        ' the Integer rectangle fields.
                        If mRec.Width > mRec.Height Then
                            dw = mRec.Height * (sw / sh)
                            mRec.X = mRec.X + (mRec.Width - dw) / 2
                            mRec.Width = dw
                        Else
                            dh = mRec.Width * (sh / sw)
                            mRec.Y = mRec.Y + (mRec.Height - dh) / 2
                            mRec.Height = dh
                        End If
                    End Using
                End Using
                'Calc
                DrawImage(gr, False, mRec, .SellerSignImg)
            End If
            '---------------------------------------------------------------------- Date
            pd = New PersianDate(MainRow._Date)
            ' With PrintRecForNumbers, value boxes are framed before their text is drawn; the date
            ' is the first of these.
            If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                DrawRectangle(gr, False, .DateLoc)
            End If
            ' The date passes through PersianDate and is formatted with the company TarikhShamsi
            ' setting and ActiveFactor's DateSeparator and PrintCentury. pd is reused later for
            ' the QR date placeholder, with other arguments.
            If DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateOf, .ValueFont, .DateLoc, pd.Value(SharedData.AppConfig.Company.TarikhShamsi, ActiveFactor.DateSeparator <> "/", Not ActiveFactor.PrintCentury, ActiveFactor.DateSeparator)) Then
                ' With PrintForDarman, the company ShomShenas is printed under the date, 1.1
                ' date-label heights lower. The matching caption is drawn under the date label in
                ' the non-Gray section.
                If SharedData.AppConfig.Factor.PrintForDarman Then
                    mRec = .DateLoc
                    mRec.Y = mRec.Y + (.DateLblLoc.Height * 1.1)
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateOf, .ValueFont, mRec, SharedData.AppConfig.Company.ShomShenas) Then
                        Exit Sub
                    End If
                End If
            Else
                Exit Sub
            End If
            '---------------------------------------------------------------------- Seller
            If MainRow.IsPersonNameNull Then MainRow.PersonName = "«نامشخص»"
            ' A null PersonName is replaced in MainRow itself with a placeholder before trimming,
            ' so printing changes the row. PName feeds the buyer title, the seller title for the
            ' other form types and the QR buyer placeholder.
            PName = MainRow.PersonName.Trim
            ' TrimLastDash drops everything from the last dash onward: "A-B-C" becomes "A-B". A
            ' name whose only dash is its first character becomes empty.
            If SharedData.AppConfig.Factor.TrimLastDash AndAlso PName.Contains("-") Then
                Dim TidX As Integer = PName.LastIndexOf("-")
                PName = PName.Substring(0, TidX)
            End If
            ' TrimLastBraces drops a trailing bracketed part only when its opening bracket is not
            ' the first character. "Item (x)" becomes "Item " with the space kept, and
            ' GetShortAccountName is then applied to that.
            If SharedData.AppConfig.Factor.TrimLastBraces AndAlso PName.EndsWith(")") Then
                Dim TidX As Integer = PName.LastIndexOf("(")
                If TidX > 0 Then
                    PName = PName.Substring(0, TidX)
                End If
            End If
            PName = Common.GetShortAccountName(PName)
            ' The seller block is drawn in design mode or when PrintSeller is on. Form types below
            ' EmptyOptman take the seller side from the company configuration and the buyer side
            ' from MainRow's person. Other types swap the two: PName and the person fields go in
            ' the seller box, and the company data goes in the buyer box.
            If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSeller Then
                If MainRow.Type < AccTypes.FactorType.EmptyOptman Then ' فاكتورهای غیراپتیکی
                    ' When the title caption box is taller than 2 and overlaps the seller block,
                    ' the name is aligned Near so it sits beside the caption. Otherwise the name
                    ' is centred in its own box.
                    If .SellerTitleLblLoc.Height > 2 AndAlso .SellerTitleLblLoc.IntersectsWith(.SellerLoc) Then
                        StrFormat.Alignment = StringAlignment.Near
                    Else
                        StrFormat.Alignment = StringAlignment.Center
                    End If
                    ' Every seller field passes SellerLoc as its last argument, as buyer fields
                    ' pass BuyerLoc. The name is drawn when DefineFactor or PrintSellerName is
                    ' set, and a False return from that draw ends the sub.
                    If (DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerName) AndAlso Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerTitle, .SellerNameFont, .SellerTitleLoc, SharedData.AppConfig.Factor.SellerName, .SellerLoc) Then Exit Sub
                    StrFormat.Alignment = StringAlignment.Near
                    ' The frame around the financial code is skipped only when digit boxes
                    ' (PrintRecForAccNo) are in use and this field is not the selected item.
                    ' Otherwise it is drawn if PrintRecForNumbers is on. The ID and postal code
                    ' below follow the same rule with their own flags, written the other way
                    ' round.
                    If SharedData.AppConfig.Factor.PrintRecForAccNo AndAlso ActiveItem <> ActiveItems.SellerFinancialCode Then
                    Else
                        If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                            DrawRectangle(gr, False, .SellerFinancialCodeLoc)
                        End If
                    End If
                    If (DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerAddress) AndAlso Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerAddress, .ValueFont, .SellerAddressLoc, SharedData.AppConfig.Company.Address, .SellerLoc) Then Exit Sub
                    ' Numeric fields are drawn left-to-right and Far-aligned. Xor clears
                    ' DirectionRightToLeft, which is set at this point, and the Or further down
                    ' sets it back. An Exit Sub between the two leaves the flag cleared until the
                    ' next call reassigns FormatFlags.
                    StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionRightToLeft
                    StrFormat.Alignment = StringAlignment.Far
                    ' PrintRecForAccNo chooses DrawTextWithRec, which takes an extra count
                    ' argument, instead of plain DrawText. The ID and postal code make the same
                    ' choice with PrintRecForID and PrintRecForPostCode.
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerAccNo Then
                        If SharedData.AppConfig.Factor.PrintRecForAccNo Then
                            If Not DrawTextWithRec(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerFinancialCode), .ValueFont, .SellerFinancialCodeLoc, SharedData.AppConfig.Company.FinancialCode, .SellerLoc, 14) Then Exit Sub
                        Else
                            If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerFinancialCode), .ValueFont, .SellerFinancialCodeLoc, SharedData.AppConfig.Company.FinancialCode, .SellerLoc) Then Exit Sub
                        End If
                    End If
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerTel Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerTel, .ValueFont, .SellerTelLoc, SharedData.AppConfig.Company.Tel, .SellerLoc) Then Exit Sub
                    End If
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerFax Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerFax, .ValueFont, .SellerFaxLoc, SharedData.AppConfig.Company.Fax, .SellerLoc) Then Exit Sub
                    End If
                    ' PrintSellerEmail controls both the email and the web address of the seller.
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerEmail Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerEmail, .ValueFont, .SellerEmailLoc, SharedData.AppConfig.Company.Email, .SellerLoc) Then Exit Sub
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerWeb, .ValueFont, .SellerWebLoc, SharedData.AppConfig.Company.Web, .SellerLoc) Then Exit Sub
                    End If
                    If Not SharedData.AppConfig.Factor.PrintRecForID OrElse ActiveItem = ActiveItems.SellerShenas Then
                        If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                            DrawRectangle(gr, False, .SellerShenasLoc)
                        End If
                    End If
                    If SharedData.AppConfig.Factor.PrintRecForID Then
                        If Not DrawTextWithRec(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerShenas), .ValueFont, .SellerShenasLoc, SharedData.AppConfig.Company.ShomShenas, .SellerLoc, 11) Then Exit Sub
                    Else
                        If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerShenas), .ValueFont, .SellerShenasLoc, SharedData.AppConfig.Company.ShomShenas, .SellerLoc) Then Exit Sub
                    End If
                    If Not SharedData.AppConfig.Factor.PrintRecForPostCode OrElse ActiveItem = ActiveItems.SellerPosti Then
                        If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                            DrawRectangle(gr, False, .SellerPostiLoc)
                        End If
                    End If
                    If SharedData.AppConfig.Factor.PrintRecForPostCode Then
                        If Not DrawTextWithRec(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerPosti), .ValueFont, .SellerPostiLoc, SharedData.AppConfig.Company.PostalCode, .SellerLoc, 10) Then Exit Sub
                    Else
                        If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerPosti), .ValueFont, .SellerPostiLoc, SharedData.AppConfig.Company.PostalCode, .SellerLoc) Then Exit Sub
                    End If
                    StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft
                    StrFormat.Alignment = StringAlignment.Near
                Else
                    ' For the other form types, the seller box carries PName and MainRow's person
                    ' data. The title is always centred, and none of the per-field Print flags are
                    ' checked.
                    StrFormat.Alignment = StringAlignment.Center
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerTitle, .SellerNameFont, .SellerTitleLoc, PName, .SellerLoc) Then Exit Sub
                    StrFormat.Alignment = StringAlignment.Near
                    If SharedData.AppConfig.Factor.PrintRecForAccNo AndAlso ActiveItem <> ActiveItems.SellerFinancialCode Then
                    Else
                        If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                            DrawRectangle(gr, False, .SellerFinancialCodeLoc)
                        End If
                    End If
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerAddress, .ValueFont, .SellerAddressLoc, MainRow.PersonAddress, .SellerLoc) Then Exit Sub
                    StrFormat.Alignment = StringAlignment.Far
                    StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionRightToLeft
                    If SharedData.AppConfig.Factor.PrintRecForAccNo Then
                        If Not DrawTextWithRec(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerFinancialCode), .ValueFont, .SellerFinancialCodeLoc, MainRow.PersonFinancialCode, .SellerLoc, 14) Then Exit Sub
                    Else
                        If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerFinancialCode), .ValueFont, .SellerFinancialCodeLoc, MainRow.PersonFinancialCode, .SellerLoc) Then Exit Sub
                    End If
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerTel, .ValueFont, .SellerTelLoc, MainRow.PersonTel, .SellerLoc) Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerFax, .ValueFont, .SellerFaxLoc, MainRow.PersonFax, .SellerLoc) Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerEmail, .ValueFont, .SellerEmailLoc, MainRow.PersonEmail, .SellerLoc) Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerWeb, .ValueFont, .SellerWebLoc, MainRow.PersonWeb, .SellerLoc) Then Exit Sub
                    If Not SharedData.AppConfig.Factor.PrintRecForID OrElse ActiveItem = ActiveItems.SellerShenas Then
                        If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                            DrawRectangle(gr, False, .SellerShenasLoc)
                        End If
                    End If
                    If SharedData.AppConfig.Factor.PrintRecForID Then
                        If Not DrawTextWithRec(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerShenas), .ValueFont, .SellerShenasLoc, MainRow.PersonShenase, .SellerLoc, 11) Then Exit Sub
                    Else
                        If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerShenas), .ValueFont, .SellerShenasLoc, MainRow.PersonShenase, .SellerLoc) Then Exit Sub
                    End If
                    If Not SharedData.AppConfig.Factor.PrintRecForPostCode OrElse ActiveItem = ActiveItems.SellerPosti Then
                        If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                            DrawRectangle(gr, False, .SellerPostiLoc)
                        End If
                    End If
                    If SharedData.AppConfig.Factor.PrintRecForPostCode Then
                        If Not DrawTextWithRec(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerPosti), .ValueFont, .SellerPostiLoc, MainRow.PersonCodePosti, .SellerLoc, 10) Then Exit Sub
                    Else
                        If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerPosti), .ValueFont, .SellerPostiLoc, MainRow.PersonCodePosti, .SellerLoc) Then Exit Sub
                    End If
                    StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft
                    StrFormat.Alignment = StringAlignment.Near
                End If
            End If
            '---------------------------------------------------------------------- Buyer
            If MainRow.Type < AccTypes.FactorType.EmptyOptman Then ' فاكتورهای غیراپتیکی
                ' In the buyer block, normal types use MainRow's person data with PName as the
                ' title. The other types show the company configuration, mirroring the seller
                ' branch above.
                StrFormat.Alignment = StringAlignment.Near
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerTitle, .BuyerNameFont, .BuyerTitleLoc, PName, .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerAddress, .ValueFont, .BuyerAddressLoc, MainRow.PersonAddress, .BuyerLoc) Then Exit Sub
                StrFormat.Alignment = StringAlignment.Far
                StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionRightToLeft
                ' Same frame rule as on the seller side: the frame is skipped only when
                ' PrintRecForAccNo is on and the buyer financial code is not the selected item.
                If Not SharedData.AppConfig.Factor.PrintRecForAccNo OrElse ActiveItem = ActiveItems.BuyerFinancialCode Then
                    If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                        DrawRectangle(gr, False, .BuyerFinancialCodeLoc)
                    End If
                End If
                If SharedData.AppConfig.Factor.PrintRecForAccNo Then
                    If Not DrawTextWithRec(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerFinancialCode, .ValueFont, .BuyerFinancialCodeLoc, MainRow.PersonFinancialCode, .BuyerLoc, 14) Then Exit Sub
                Else
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerFinancialCode, .ValueFont, .BuyerFinancialCodeLoc, MainRow.PersonFinancialCode, .BuyerLoc) Then Exit Sub
                End If
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerTel, .ValueFont, .BuyerTelLoc, MainRow.PersonTel, .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerFax, .ValueFont, .BuyerFaxLoc, MainRow.PersonFax, .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerEmail, .ValueFont, .BuyerEmailLoc, MainRow.PersonEmail, .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerWeb, .ValueFont, .BuyerWebLoc, MainRow.PersonWeb, .BuyerLoc) Then Exit Sub
                If Not SharedData.AppConfig.Factor.PrintRecForID OrElse ActiveItem = ActiveItems.BuyerShenas Then
                    If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                        DrawRectangle(gr, False, .BuyerShenasLoc)
                    End If
                End If
                If SharedData.AppConfig.Factor.PrintRecForID Then
                    If Not DrawTextWithRec(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerShenas, .ValueFont, .BuyerShenasLoc, MainRow.PersonShenase, .BuyerLoc, 11) Then Exit Sub
                Else
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerShenas, .ValueFont, .BuyerShenasLoc, MainRow.PersonShenase, .BuyerLoc) Then Exit Sub
                End If
                If Not SharedData.AppConfig.Factor.PrintRecForPostCode OrElse ActiveItem = ActiveItems.BuyerPosti Then
                    If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                        DrawRectangle(gr, False, .BuyerPostiLoc)
                    End If
                End If
                If SharedData.AppConfig.Factor.PrintRecForPostCode Then
                    If Not DrawTextWithRec(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerPosti, .ValueFont, .BuyerPostiLoc, MainRow.PersonCodePosti, .BuyerLoc, 10) Then Exit Sub
                Else
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerPosti, .ValueFont, .BuyerPostiLoc, MainRow.PersonCodePosti, .BuyerLoc) Then Exit Sub
                End If
                StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft
                StrFormat.Alignment = StringAlignment.Near
            Else
                ' Company data goes in the buyer box. Here the financial code frame is drawn
                ' before the address and before the direction switch, with the same condition as
                ' elsewhere.
                StrFormat.Alignment = StringAlignment.Near
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerTitle, .BuyerNameFont, .BuyerTitleLoc, SharedData.AppConfig.Factor.SellerName, .BuyerLoc) Then Exit Sub
                If Not SharedData.AppConfig.Factor.PrintRecForAccNo OrElse ActiveItem = ActiveItems.BuyerFinancialCode Then
                    If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                        DrawRectangle(gr, False, .BuyerFinancialCodeLoc)
                    End If
                End If
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerAddress, .ValueFont, .BuyerAddressLoc, SharedData.AppConfig.Company.Address, .BuyerLoc) Then Exit Sub
                StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionRightToLeft
                StrFormat.Alignment = StringAlignment.Far
                If SharedData.AppConfig.Factor.PrintRecForAccNo Then
                    If Not DrawTextWithRec(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerFinancialCode, .ValueFont, .BuyerFinancialCodeLoc, SharedData.AppConfig.Company.FinancialCode, .BuyerLoc, 14) Then Exit Sub
                Else
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerFinancialCode, .ValueFont, .BuyerFinancialCodeLoc, SharedData.AppConfig.Company.FinancialCode, .BuyerLoc) Then Exit Sub
                End If
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerTel, .ValueFont, .BuyerTelLoc, SharedData.AppConfig.Company.Tel, .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerFax, .ValueFont, .BuyerFaxLoc, SharedData.AppConfig.Company.Fax, .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerEmail, .ValueFont, .BuyerEmailLoc, SharedData.AppConfig.Company.Email, .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerWeb, .ValueFont, .BuyerWebLoc, SharedData.AppConfig.Company.Web, .BuyerLoc) Then Exit Sub
                If Not SharedData.AppConfig.Factor.PrintRecForID OrElse ActiveItem = ActiveItems.BuyerShenas Then
                    If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                        DrawRectangle(gr, False, .BuyerShenasLoc)
                    End If
                End If
                If SharedData.AppConfig.Factor.PrintRecForID Then
                    If Not DrawTextWithRec(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerShenas, .ValueFont, .BuyerShenasLoc, SharedData.AppConfig.Company.ShomShenas, .BuyerLoc, 11) Then Exit Sub
                Else
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerShenas, .ValueFont, .BuyerShenasLoc, SharedData.AppConfig.Company.ShomShenas, .BuyerLoc) Then Exit Sub
                End If
                If Not SharedData.AppConfig.Factor.PrintRecForPostCode OrElse ActiveItem = ActiveItems.BuyerPosti Then
                    If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                        DrawRectangle(gr, False, .BuyerPostiLoc)
                    End If
                End If
                If SharedData.AppConfig.Factor.PrintRecForPostCode Then
                    If Not DrawTextWithRec(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerPosti, .ValueFont, .BuyerPostiLoc, SharedData.AppConfig.Company.PostalCode, .BuyerLoc, 10) Then Exit Sub
                Else
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerPosti, .ValueFont, .BuyerPostiLoc, SharedData.AppConfig.Company.PostalCode, .BuyerLoc) Then Exit Sub
                End If
                StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft
                StrFormat.Alignment = StringAlignment.Near
            End If
            '---------------------------------------------------------------------- Detail Header
            mRec = .DetailLoc
            ' mRec becomes the first row slot below the column titles.
            mRec.Y = mRec.Y + .DetailTitleHeight
            mRec.Height = .ItemHeight
            ' a is how many rows fit in the table at its current height: the floor of
            ' (DetailLoc.Height minus DetailTitleHeight) over ItemHeight. With height 100, title
            ' 10 and ItemHeight 6, that is floor(90/6) = 15. Zero or less means no row can be
            ' printed, so a message goes to tspHelp and drawing stops.
            a = Math.Floor((.DetailLoc.Height - .DetailTitleHeight) / .ItemHeight)
            If a <= 0 Then
                tspHelp.Text = "وضعیت موجود غیر قابل قبول است. - در این وضعیت، كالاها غیر قابل چاپ هستند."
                Exit Sub
            Else
                ' This is the first page-count estimate, counting one extra row for the sum line
                ' when UseNewTax is on. With 31 rows, UseNewTax and a of 15, it is ceil(32/15) =
                ' 3.
                PageCount = Math.Ceiling((DetailRows.Length + IIf(UseNewTax, 1, 0)) / a)
                If PageCount <= 0 Then PageCount = 1
            End If
            ' BuyerStartLine is the room from the table top to the bottom margin, less 1. It is
            ' reduced further by the sign box height when signatures repeat on every page. With
            ' Margin.Height 270, DetailLoc.Top 90 and a 30 high sign box, it is 179 - 30 = 149.
            BuyerStartLine = .Margin.Height - .DetailLoc.Top - 1
            If SharedData.AppConfig.Factor.ShowSignAllPage Then
                BuyerStartLine = BuyerStartLine - .SellerSignLoc.Height
            End If
            ' PageHeigth2 keeps the designed table height, so the last page can return to it after
            ' earlier pages have stretched the table.
            PageHeigth2 = .DetailLoc.Height
            If PageCount <> cbPageNumber.SelectedIndex + 1 Then
                If SharedData.AppConfig.Factor.PrintFullPage OrElse DefineFactor Then
                    .DetailLoc.Height = BuyerStartLine
                Else
                    I = cbPageNumber.SelectedIndex
                    If I < 0 Then I = 0
                    I = I * (Math.Floor((BuyerStartLine - .DetailTitleHeight) / .ItemHeight))
                    If (DetailRows.Length - I) < 0 Then I = DetailRows.Length
                    .DetailLoc.Height = Math.Min(BuyerStartLine, .DetailTitleHeight + ((DetailRows.Length - I) * .ItemHeight))
                    ' A negative height is shown in a message box and drawing stops.
                    If .DetailLoc.Height < 0 Then
                        AzMsgBox.Show(.DetailLoc.Height.ToString)
                        Exit Sub
                    End If
                End If
            End If
            I = Math.Floor((BuyerStartLine - .DetailTitleHeight) / .ItemHeight)
            If I <= 0 Then
                PageCount = cbPageNumber.SelectedIndex
            Else
                PageCount = Math.Ceiling((DetailRows.Length + IIf(UseNewTax, 1, 0)) / I)
            End If
            If PageCount <= 0 Then PageCount = 1
            ItemHeigth2 = (DetailRows.Length + IIf(UseNewTax, 1, 0)) - (I * (PageCount - 1))
            If ItemHeigth2 > a Then PageCount += 1
            ' When the combo does not list exactly PageCount pages, it is rebuilt. The navigation
            ' buttons are enabled only for more than one page, page one is selected, and the whole
            ' drawing restarts through a recursive call. That call finds the counts equal and
            ' carries on, redrawing everything drawn so far in this call.
            If cbPageNumber.Items.Count <> PageCount Then
                lblPageCount.Text = "از " & PageCount
                cbPageNumber.Items.Clear()
                If PageCount = 1 Then
                    cbPageNumber.Enabled = False
                    btnPageNext.Enabled = False
                    btnPagePrev.Enabled = False
                Else
                    cbPageNumber.Enabled = True
                    btnPageNext.Enabled = True
                    btnPagePrev.Enabled = True
                End If
                For I = 1 To PageCount
                    cbPageNumber.Items.Add("صفحه " & (I))
                Next
                If cbPageNumber.SelectedIndex <> 0 Then
                    cbPageNumber.SelectedIndex = 0
                End If
                DrawItems(gr, IsScreen)
                Exit Sub
            End If
            ' On the last page, the table returns to its designed height with PrintFullPage or
            ' DefineFactor. Otherwise it shrinks to the remaining rows plus the sum row, never
            ' below zero, and MoveUpSummary receives the gap between the summary top and the new
            ' table bottom. For page 2 of 31 rows with UseNewTax, the height is 10 + (3 + 1) * 6 =
            ' 34.
            If PageCount = cbPageNumber.SelectedIndex + 1 Then
                If SharedData.AppConfig.Factor.PrintFullPage OrElse DefineFactor Then
                    .DetailLoc.Height = PageHeigth2
                Else
                    I = cbPageNumber.SelectedIndex * (Math.Floor((BuyerStartLine - .DetailTitleHeight) / .ItemHeight))
                    .DetailLoc.Height = Math.Min(BuyerStartLine, .DetailTitleHeight + (((DetailRows.Length - I) + IIf(UseNewTax, 1, 0)) * .ItemHeight))

                    If .DetailLoc.Height < 0 Then
                        .DetailLoc.Height = 0
                    End If
                    MoveUpSummary(.SummaryLoc.Top - .DetailLoc.Bottom)
                End If
            End If
            I = (cbPageNumber.SelectedIndex * Math.Floor(((BuyerStartLine - .DetailTitleHeight) - IIf(SharedData.AppConfig.Factor.ShowSumAllPage, .ItemHeight, 0)) / .ItemHeight)) + 1
            ' a now holds the page's first row index, used later to place each row relative to the
            ' page start. fcHeight will be the width of the item code column.
            a = I : fcHeight = 0 : fcode = ""
            ' Sizes the item code column. mRec does not move inside this loop, so once the first
            ' slot fits, the loop measures every row from the page's first row to the end of the
            ' array. Each code is measured with ".." in front, and the widest result wins. That
            ' width is then clamped between 10 and half of DescriptionWidth.
            If SharedData.AppConfig.Factor.PrintAccCode <> AccConfigurationValues.FactorPrintCodeType.No Then
                While mRec.Bottom <= .DetailLoc.Bottom
                    If I > DetailRows.Length Then
                        Exit While
                    End If

                    With DetailRows(I - 1)
                        If Not .IsOrderCodeNull Then
                            fcode = .OrderCode
                            ' In Settings mode, only the part after the last dash is kept, and the
                            ' character right after the dash is skipped as well: "AB- 123" becomes
                            ' "123". The same cut is applied again when each row is drawn.
                            If SharedData.AppConfig.Factor.PrintAccCode = AccConfigurationValues.FactorPrintCodeType.Settings AndAlso fcode.LastIndexOf("-") > 0 Then
                                fcode = fcode.Substring(fcode.LastIndexOf("-") + 2)
                            End If
                            RecSize = gr.MeasureString(".." & fcode, ActiveFactor.DetailDigitFont, mRec.Width, StrFormat)
                            fcHeight = Math.Max(fcHeight, RecSize.Width)
                        End If
                    End With
                    I = I + 1
                End While
                I = 1
                If fcHeight < 10 Then fcHeight = 10
                If fcHeight > .DescriptionWidth / 2 Then fcHeight = .DescriptionWidth / 2
            End If
            Dim SumDetail_GrandTotal, SumDetail_MaliatAvarez, SumDetail_DiscontTotal As Decimal
            Dim SumDetail_Discont, SumDetail_TotalPrice, SumDetail_NetPrice, SumDetail_Haml, SumDetail_Avarez, SumDetail_ZowjKol As Decimal
            Dim SumDetail_ZowjInUnit, LastLineHeight, SumOptman, SumOptman_TotalPrice, SumOptman_GrandTotal, SumOptman_MaliatAvarez As Decimal
            Dim SumOptman_DiscontTotal, SumOptman_Discont, SumOptman_NetPrice, DiscountValue2, temp2, K, PrePayment, PrintedSumlast As Decimal
            Dim strDarmanSodur As String
            ' Totals are taken over every detail row, not only those on this page, so the sum row
            ' and the summary show the same figures on each page. Null Maliat, Avarez and Discont
            ' values are set to 0 in the rows themselves.
            For Each Row As AccWinData.dsFactor.ViwAccFactorDetailRow In DetailRows
                If Row.IsMaliatNull Then Row.Maliat = 0
                If Row.IsAvarezNull Then Row.Avarez = 0
                If Row.IsDiscontNull Then Row.Discont = 0
                SumDetail_TotalPrice = SumDetail_TotalPrice + Row.TotalPrice
                SumDetail_NetPrice = SumDetail_NetPrice + Row.NetPrice
                ' Quantity totals add Request and, when present, Value2. Rows whose warehouse
                ' description starts with a fixed marker text are added and then taken back out,
                ' so they count toward price totals but not toward quantity totals.
                GrandSumValue = GrandSumValue + Row.Request
                If Not Row.IsValue2Null Then GrandSumRequest = GrandSumRequest + Row.Value2
                AccOrderListRow = SharedData.FindAccListRow(Row.OrderTotalID, Row.OrderControlID, Row.OrderDetailID1, Row.OrderDetailID2, False, False)
                If AccOrderListRow IsNot Nothing Then
                    ErcWarehouseRow = Common.GetWarehouseInfo(AccOrderListRow)
                    If ErcWarehouseRow IsNot Nothing AndAlso Not ErcWarehouseRow.IsDescriptionNull AndAlso ErcWarehouseRow.Description.StartsWith("«خدمات»") Then
                        GrandSumValue = GrandSumValue - Row.Request
                        If Not Row.IsValue2Null Then GrandSumRequest = GrandSumRequest - Row.Value2
                    End If
                End If
                If Row.SumInFactor Then
                End If
                ' With UseNewTax, the tax, discount and grand totals are gathered for the sum row
                ' and the QR code. SumOptman holds the quantity total drawn under the value
                ' column.
                If UseNewTax Then
                    SumDetail_MaliatAvarez = SumDetail_MaliatAvarez + Row.MaliatAvarez
                    SumDiscont = SumDiscont + Row.Discont
                    SumDetail_DiscontTotal = SumDetail_DiscontTotal + Row.DiscontTotal
                    SumDetail_GrandTotal = SumDetail_GrandTotal + Row.GrandTotal
                    SumOptman_MaliatAvarez = SumOptman_MaliatAvarez + Row.MaliatAvarez
                    SumOptman_DiscontTotal = SumOptman_DiscontTotal + Row.DiscontTotal
                    SumOptman_Discont = SumOptman_Discont + Row.Discont
                    SumOptman_TotalPrice = SumOptman_TotalPrice + Row.TotalPrice
                    SumOptman = SumOptman + Row.Request
                End If
            Next
            '---------------------------------------------------------------------------------------------------------
            mRec = .DetailLoc
            mRec.Y = mRec.Y + .DetailTitleHeight
            ' Fills the strip to the right of all data columns, below the title band. It starts at
            ' the sum of every column width and spans the rest of the table width; this is the
            ' row-number column, whose width is whatever the other columns leave.
            mRec.X = mRec.Left + .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth + .TotalPriceWidth + .NetPriceWidth + .ZowjKolWidth + .ZowjInUnitLineWidth + .ValueWidth + .DescriptionWidth + .CodeWidth
            mRec.Height = mRec.Height - .DetailTitleHeight
            mRec.Width = .DetailLoc.Width - mRec.X
            DrawRectangleFill(gr, mRec)
            '---------------------------------------------------------------------------------------------------------
            mRec = .DetailLoc
            mRec.Y = mRec.Y + .DetailTitleHeight
            mRec.Height = .ItemHeight
            ' The row loop starts from the page's first row, with mRec at the first slot below the
            ' titles.
            I = a
            While mRec.Bottom <= .DetailLoc.Bottom
                ' A sum row is due when the rows run out, or, with ShowSumAllPage, when this slot
                ' is the last one that fits. It is drawn only with UseNewTax, and only on the last
                ' page unless ShowSumAllPage is on. Otherwise the loop carries on: it draws a
                ' detail row in that slot, or leaves if the rows are used up.
                If I > DetailRows.Length OrElse (mRec.Bottom > (.DetailLoc.Bottom - .ItemHeight) AndAlso SharedData.AppConfig.Factor.ShowSumAllPage) Then
                    If SharedData.AppConfig.Factor.ShowSumAllPage OrElse PageCount = cbPageNumber.SelectedIndex + 1 Then
                        If UseNewTax Then
                            mRec.Y = mRec.Y + .ItemHeight
                            StrFormat.Alignment = StringAlignment.Near
                            ' The sum row sits in the bottom SumLblLoc.Height of the table. Its
                            ' columns run from X 0 in the same order as the rows. The net price
                            ' and unit-style columns are stepped over without text, and the
                            ' quantity total is centred under the value column.
                            mRec.Y = .DetailLoc.Bottom - .SumLblLoc.Height
                            mRec.Height = .SumLblLoc.Height
                            mRec.X = 0
                            mRec.Width = .GrandTotalWidth
                            If Not DrawText(gr, False, .DetailDigitFont, mRec, SumDetail_GrandTotal.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                            mRec.X = mRec.Right
                            mRec.Width = .MaliatAvarezWidth
                            If Not DrawText(gr, False, .DetailDigitFont, mRec, SumOptman_MaliatAvarez.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                            mRec.X = mRec.Right
                            mRec.Width = .DiscontTotalWidth
                            If Not DrawText(gr, False, .DetailDigitFont, mRec, SumOptman_DiscontTotal.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                            mRec.X = mRec.Right
                            mRec.Width = .DiscontWidth
                            If Not DrawText(gr, False, .DetailDigitFont, mRec, SumOptman_Discont.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                            mRec.X = mRec.Right
                            mRec.Width = .TotalPriceWidth
                            If Not DrawText(gr, False, .DetailDigitFont, mRec, SumOptman_TotalPrice.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                            mRec.X = mRec.Right
                            mRec.Width = .NetPriceWidth
                            If SharedData.AppConfig.Factor.SellingType <> AccConfigurationValues.SellingTypes.Unit Then
                                mRec.X = mRec.Right
                                mRec.Width = .UnitWidth
                            Else
                                mRec.X = mRec.Right
                                mRec.Width = .ZowjKolWidth
                                mRec.X = mRec.Right
                                mRec.Width = .ZowjInUnitLineWidth
                            End If
                            mRec.X = mRec.Right
                            mRec.Width = .ValueWidth
                            StrFormat.Alignment = StringAlignment.Center
                            If Not DrawText(gr, False, .DetailDigitFont, mRec, SumOptman.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                            StrFormat.Alignment = StringAlignment.Near
                            ' Ends row drawing once the sum row is drawn, so no detail row follows
                            ' it on this page.
                            Exit While
                        End If
                    End If
                End If
                ' Without a sum row, the loop ends as soon as the last detail row has been drawn.
                If I > DetailRows.Length Then Exit While
                Dim DetRow As AccWinData.dsFactor.ViwAccFactorDetailRow = DetailRows(I - 1)
                ' Striping follows the invoice row number, not the position on the page, so it
                ' stays consistent across pages.
                If I Mod 2 = 0 Then
                    mRec.X = 0
                    mRec.Width = .DetailLoc.Width
                    DrawRectangleFillEven(gr, mRec)
                End If
                StrFormat.Alignment = StringAlignment.Near
                StrFormat.LineAlignment = StringAlignment.Center
                ' Columns are placed left to right from X 0, each starting at the previous
                ' column's Right. CounterDisplay starts at the table width and loses every column
                ' width, so what remains at the end is the width of the row-number column. With a
                ' width of 190 and columns totalling 178, it is 12.
                mRec.X = 0 : mRec.Width = 0
                CounterDisplay = .DetailLoc.Width
                If UseNewTax Then
                    mRec.X = mRec.Right
                    mRec.Width = .GrandTotalWidth
                    CounterDisplay = CounterDisplay - .GrandTotalWidth
                    ' Money columns use "#,#0.##;(#,#0.##)": grouped thousands, at most two
                    ' decimals and negatives in parentheses. So 1234.5 prints as 1,234.5 and -20
                    ' prints as (20).
                    If Not DrawText(gr, False, .DetailDigitFont, mRec,
                        DetRow.GrandTotal.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                    mRec.X = mRec.Right
                    mRec.Width = .MaliatAvarezWidth
                    CounterDisplay = CounterDisplay - .MaliatAvarezWidth
                    If Not DrawText(gr, False, .DetailDigitFont, mRec,
                        DetRow.MaliatAvarez.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                    mRec.X = mRec.Right
                    mRec.Width = .DiscontTotalWidth
                    CounterDisplay = CounterDisplay - .DiscontTotalWidth
                    If Not DrawText(gr, False, .DetailDigitFont, mRec,
                        DetRow.DiscontTotal.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                    mRec.X = mRec.Right
                    mRec.Width = .DiscontWidth
                    CounterDisplay = CounterDisplay - .DiscontWidth
                    If Not DrawText(gr, False, .DetailDigitFont, mRec,
                        DetRow.Discont.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                End If

                mRec.X = mRec.Right
                mRec.Width = .TotalPriceWidth
                CounterDisplay = CounterDisplay - .TotalPriceWidth
                If Not DrawText(gr, False, .DetailDigitFont, mRec,
                    DetRow.TotalPrice.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                mRec.X = mRec.Right
                mRec.Width = .NetPriceWidth
                CounterDisplay = CounterDisplay - .NetPriceWidth
                If Not DrawText(gr, False, .DetailDigitFont, mRec,
                    DetRow.NetPrice.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                ' The unit area is used unless SellingType is Unit. With Use2Unit and UniqueUnit,
                ' the column shows Value2 and the unit names move to the header. Otherwise it
                ' shows UnitName, and with Use2Unit the slot is halved to put Unit2Name below it;
                ' Y and Height are then restored for the next columns.
                StrFormat.Alignment = StringAlignment.Center
                If SharedData.AppConfig.Factor.SellingType <> AccConfigurationValues.SellingTypes.Unit Then
                    mRec.X = mRec.Right
                    mRec.Width = .UnitWidth
                    CounterDisplay = CounterDisplay - .UnitWidth
                    If SharedData.AppConfig.Factor.Use2Unit AndAlso SharedData.AppConfig.Factor.UniqueUnit Then
                        If Not DetRow.IsValue2Null Then
                            ' Quantities use up to three decimals, and zero prints as "0".
                            If Not DrawText(gr, False, .DetailDigitFont, mRec,
                                DetRow.Value2.ToString("#,#0.###;(#,#0.###);0")) Then Exit Sub
                        End If
                    Else
                        If SharedData.AppConfig.Factor.Use2Unit Then
                            mRec.Height = mRec.Height / 2
                        End If
                        If Not DetRow.IsUnitNameNull Then
                            If Not DrawText(gr, False, .DetailTextFont, mRec,
                                DetRow.UnitName) Then Exit Sub
                        End If
                        If SharedData.AppConfig.Factor.Use2Unit Then
                            mRec.Y = mRec.Y + mRec.Height
                            If Not DetRow.IsUnit2NameNull Then
                                If Not DrawText(gr, False, .DetailTextFont, mRec,
                                    DetRow.Unit2Name) Then Exit Sub
                            End If
                            mRec.Y = mRec.Y - mRec.Height
                            mRec.Height = .ItemHeight
                        End If
                    End If
                    ' Tol selling adds width, length and height columns. A null value leaves its
                    ' cell empty, but the column still advances.
                    If SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol Then
                        mRec.X = mRec.Right
                        mRec.Width = .WidthWidth
                        CounterDisplay = CounterDisplay - .WidthWidth
                        If Not DetRow.IsWidthNull Then
                            If Not DrawText(gr, False, .DetailDigitFont, mRec,
                            DetRow.Width.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                        End If
                        mRec.X = mRec.Right
                        mRec.Width = .LenghtWidth
                        CounterDisplay = CounterDisplay - .LenghtWidth
                        If Not DetRow.IsLenghtNull Then
                            If Not DrawText(gr, False, .DetailDigitFont, mRec,
                                DetRow.Lenght.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                        End If
                        mRec.X = mRec.Right
                        mRec.Width = .HeighWidth
                        CounterDisplay = CounterDisplay - .HeighWidth
                        If Not DetRow.IsHeighNull Then
                            If Not DrawText(gr, False, .DetailDigitFont, mRec,
                                DetRow.Heigh.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                        End If
                    End If
                Else
                    ' Unit selling replaces the unit area with the ZowjKol and ZowjInUnit columns.
                    mRec.X = mRec.Right
                    mRec.Width = .ZowjKolWidth
                    CounterDisplay = CounterDisplay - .ZowjKolWidth
                    If Not DetRow.IsZowjKolNull Then
                        If Not DrawText(gr, False, .DetailDigitFont, mRec,
                            DetRow.ZowjKol.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                    End If
                    mRec.X = mRec.Right
                    mRec.Width = .ZowjInUnitLineWidth
                    CounterDisplay = CounterDisplay - .ZowjInUnitLineWidth
                    If Not DetRow.IsZowjInUnitNull Then
                        If Not DrawText(gr, False, .DetailDigitFont, mRec,
                            DetRow.ZowjInUnit.ToString("#,#0.##;(#,#0.##)")) Then Exit Sub
                    End If
                End If
                StrFormat.Alignment = StringAlignment.Near
                mRec.X = mRec.Right
                mRec.Width = .ValueWidth
                CounterDisplay = CounterDisplay - .ValueWidth
                StrFormat.Alignment = StringAlignment.Center
                '---------------------------------------------------------------Print Value
                If SharedData.AppConfig.Factor.Use2Unit AndAlso SharedData.AppConfig.Factor.UniqueUnit Then
                    ' The value column mirrors the unit area. It shows Request alone with Use2Unit
                    ' and UniqueUnit. Otherwise Request goes in the upper half and, with Use2Unit,
                    ' Value2 in the lower half.
                    If Not DrawText(gr, False, .DetailDigitFont, mRec,
                        DetRow.Request.ToString("#,#0.###;(#,#0.###);0")) Then Exit Sub
                Else
                    If SharedData.AppConfig.Factor.Use2Unit Then
                        mRec.Height = mRec.Height / 2
                    End If
                    If Not DrawText(gr, False, .DetailDigitFont, mRec,
                        DetRow.Request.ToString("#,#0.###;(#,#0.###);0")) Then Exit Sub
                    If SharedData.AppConfig.Factor.Use2Unit Then
                        mRec.Y = mRec.Y + mRec.Height
                        If Not DetRow.IsValue2Null Then
                            If Not DrawText(gr, False, .DetailDigitFont, mRec,
                                DetRow.Value2.ToString("#,#0.###;(#,#0.###);0")) Then Exit Sub
                        End If
                        mRec.Y = mRec.Y - mRec.Height
                        mRec.Height = .ItemHeight
                    End If
                End If
                StrFormat.Alignment = StringAlignment.Near

                '---------------------------------------------------------------End Print Value
                mRec.X = mRec.Right
                mRec.Width = .DescriptionWidth
                CounterDisplay = CounterDisplay - .DescriptionWidth
                '-------------------------------------------------------------------
                fcode = ""
                ' When item codes are printed, the description narrows by the code column width,
                ' fcHeight times ZoomRatio, whether or not this row has a code. Every row
                ' therefore keeps the same split.
                If SharedData.AppConfig.Factor.PrintAccCode <> AccConfigurationValues.FactorPrintCodeType.No Then
                    If Not DetRow.IsOrderCodeNull Then
                        fcode = DetRow.OrderCode
                        If SharedData.AppConfig.Factor.PrintAccCode = AccConfigurationValues.FactorPrintCodeType.Settings AndAlso fcode.LastIndexOf("-") > 0 Then
                            fcode = fcode.Substring(fcode.LastIndexOf("-") + 2)
                        End If
                        mRec.Width = mRec.Width - (fcHeight * ZoomRatio)
                    Else
                        mRec.Width = mRec.Width - (fcHeight * ZoomRatio)
                    End If
                End If
                '-------------------------------------------------------------------
                itemDescription = DetRow.OrderTitle.Trim
                ' OrderTitle is trimmed and, with PrintLastTitle, shortened by GetShortAccountName
                ' before any further splitting.
                If SharedData.AppConfig.Factor.PrintLastTitle Then
                    '----------------------------------------------
                    itemDescription = Common.GetShortAccountName(itemDescription)
                End If
                '----------------------------------------------
                ' Print Factor For Medicin 
                If SharedData.AppConfig.Factor.PrintForDarman Then
                    ' PrintForDarman moves a trailing bracketed part of the title into its own 35
                    ' wide, centred column placed before the title. "Drug A (123)" gives T1 = 7,
                    ' the column text "123" and the title "Drug A ". A title without a closing
                    ' bracket shows a placeholder dash instead. T1 is then reused for the title
                    ' width left after the 35.
                    If itemDescription.EndsWith(")") Then
                        T1 = itemDescription.LastIndexOf("(")
                        strDarmanSodur = itemDescription.Substring(T1 + 1, itemDescription.Length - T1 - 2)
                        itemDescription = itemDescription.Substring(0, T1)
                    Else
                        strDarmanSodur = "ــــ"
                    End If
                    T1 = mRec.Width - (35 * ZoomRatio)
                    mRec.Width = (35 * ZoomRatio)
                    StrFormat.Alignment = StringAlignment.Center
                    If Not DrawText(gr, False, .DetailTextFont, mRec,
                        strDarmanSodur) Then Exit Sub
                    mRec.X = mRec.Right
                    mRec.Width = T1
                End If
                '--- End Print
                StrFormat.Alignment = StringAlignment.Near
                ' With PrintAutoRowHeight, the title is measured at the slot width plus 8, and the
                ' slot takes the measured height, so long titles wrap into a taller row.
                If SharedData.AppConfig.Factor.PrintAutoRowHeight Then
                    RecSize = gr.MeasureString(itemDescription, .DetailTextFont, mRec.Width + 8, StrFormat)
                    mRec.Height = RecSize.Height
                End If
                If Not DrawText(gr, False, .DetailTextFont,
                    mRec, itemDescription) Then Exit Sub
                '-------------------------------------------------------------------
                If SharedData.AppConfig.Factor.PrintAccCode <> AccConfigurationValues.FactorPrintCodeType.No Then
                    ' The code cell gets whatever part of DescriptionWidth the title did not use,
                    ' less the 35 column with PrintForDarman. With DescriptionWidth 80, fcHeight
                    ' 20 and ZoomRatio 1, the title gets 60, or 25 after the 35 column. The code
                    ' cell is then 80 - 60 = 20, or 80 - 25 - 35 = 20. A row without a code still
                    ' advances X, so the row-number column stays aligned.
                    If Not DetRow.IsOrderCodeNull Then
                        mRec.X = mRec.Right
                        mRec.Width = .DescriptionWidth - mRec.Width
                        If SharedData.AppConfig.Factor.PrintForDarman Then
                            mRec.Width = mRec.Width - (35 * ZoomRatio)
                        End If
                        'Print Item Code
                        StrFormat.Alignment = StringAlignment.Center
                        If Not DrawText(gr, False, .DetailDigitFont, mRec,
                            fcode.Trim) Then Exit Sub
                    Else
                        mRec.X = mRec.Right
                        mRec.Width = .DescriptionWidth - mRec.Width
                        If SharedData.AppConfig.Factor.PrintForDarman Then
                            mRec.Width = mRec.Width - (35 * ZoomRatio)
                        End If
                    End If
                End If
                ' The row-number column takes the remaining CounterDisplay width. It shows the
                ' 1-based row number I, and only when QShowPercent is on.
                StrFormat.Alignment = StringAlignment.Center
                mRec.X = mRec.Right
                mRec.Width = CounterDisplay
                '---------------------------------------------------------------
                If QShowPercent Then
                    If Not DrawText(gr, False, .DetailTextFont, mRec,
                        I) Then Exit Sub
                End If
                mRec.X = .DetailLoc.X
                I = I + 1
                ' With PrintAutoRowHeight, a line is drawn under the measured row, and Y is then
                ' shifted by how much the measured height exceeded ItemHeight. Y is first
                ' recomputed from the grid, so the shift covers only the row just drawn and does
                ' not build up over rows.
                If SharedData.AppConfig.Factor.PrintAutoRowHeight Then
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.ItemHeight),
                        mRec.X, mRec.Bottom,
                        .DetailLoc.Right, mRec.Bottom)
                    mRec.Y = .DetailLoc.Y + (.DetailTitleHeight) + ((I - a) * .ItemHeight)
                    mRec.Y = mRec.Bottom - .ItemHeight
                Else
                    mRec.Y = .DetailLoc.Y + (.DetailTitleHeight) + ((I - a) * .ItemHeight)
                End If
            End While
            '---------------------------------------------------------------------------- Print Summary Lbls
            If MainRow.DiscontIsPercent Then
                ' Invoice-level deductions and additions. SumDetail_Discont starts at zero,
                ' because the row loop added row discounts to other totals. It receives
                ' MainRow.Discont either as a percent of the total price or as an amount.
                ' Math.Round on a Decimal rounds halves to even. With Discont at 5 percent of
                ' 1,234,000, the discount is 61,700.
                SumDetail_Discont += Math.Round(((MainRow.Discont * SumDetail_TotalPrice) / 100))
            Else
                SumDetail_Discont += MainRow.Discont
            End If
            ' Avarez is applied only when its percent flag is not null. As a percent, it is taken
            ' of the total price, less the discount when AvarezAfterDiscont is on. With 9 percent
            ' of 1,234,000 - 61,700, it is 105,507. Haml follows the same scheme but never
            ' subtracts the discount.
            If Not MainRow.IsAvarezIsPercentNull Then
                If MainRow.AvarezIsPercent Then
                    SumDetail_Avarez += Math.Round((((SumDetail_TotalPrice - IIf(SharedData.AppConfig.Factor.AvarezAfterDiscont, SumDetail_Discont, 0)) * MainRow.Avarez) / 100))
                Else
                    SumDetail_Avarez += MainRow.Avarez
                End If
            End If
            If Not MainRow.IsHamlIsPercentNull Then
                If MainRow.HamlIsPercent Then
                    SumDetail_Haml = Math.Round(((MainRow.Haml * SumDetail_TotalPrice) / 100))
                Else
                    SumDetail_Haml = MainRow.Haml
                End If
            End If
            ' PrePayment holds the invoice's prepayment, or 0 when there is none.
            If MainRow.IsPrePaymentNull Then
                PrePayment = 0
            Else
                PrePayment = MainRow.PrePayment
            End If
            ' Works out the payable amount. With UseNewTax it is the summed row GrandTotal -
            ' discount + Haml - prepayment, leaving Avarez out. Otherwise it is the total price -
            ' discount + Avarez + Haml - prepayment: for example 1,234,000 - 61,700 + 105,507 =
            ' 1,277,807 when Haml and prepayment are 0.
            If UseNewTax Then
                SumDetail_NetPrice = SumDetail_GrandTotal - SumDetail_Discont + SumDetail_Haml - PrePayment
            Else
                SumDetail_NetPrice = SumDetail_TotalPrice - SumDetail_Discont + SumDetail_Avarez + SumDetail_Haml - PrePayment
            End If
            StrFormat.Alignment = StringAlignment.Near
            ' The summary box content is drawn on the last page only.
            If PageCount = cbPageNumber.SelectedIndex + 1 Then
                ' Payment terms are drawn when their box overlaps the summary or is selected on
                ' screen. A 5 mm square at the right edge, centred vertically, is crossed when
                ' PayType is True; its 15 wide caption starts 20 before the right edge. A second
                ' square sits 25 before the right edge if the box is wider than 25. With X 100 and
                ' width 60, the squares start at 155 and 135 and the caption at 140.
                If (IsScreen AndAlso ActiveItem = ActiveItems.SellType) OrElse .SellTypeLoc.IntersectsWith(.SummaryLoc) Then
                    mRec = .SellTypeLoc
                    mRec.X = mRec.Right - 5
                    mRec.Width = 5
                    mRec.Y = (mRec.Y + ((mRec.Height - 5) / 2))
                    mRec.Height = 5
                    DrawRectangle(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellType), mRec)
                    If MainRow.PayType Then
                        DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellType),
                            mRec.Left, mRec.Top, mRec.Right, mRec.Bottom)
                        DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellType),
                            mRec.Left, mRec.Bottom, mRec.Right, mRec.Top)
                    End If
                    mRec = .SellTypeLoc
                    mRec.X = mRec.X + (mRec.Width - 20)
                    mRec.Width = 15
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellType),
                        .ValueFont, mRec, "نقدی") Then Exit Sub
                    mRec = .SellTypeLoc
                    If mRec.Width > 25 Then
                        mRec.X = mRec.Right - 25
                        mRec.Y = (mRec.Y + ((mRec.Height - 5) / 2))
                        mRec.Width = 5
                        mRec.Height = 5
                        DrawRectangle(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellType), mRec)
                        ' The second square is crossed when PayType is False and PayTime is
                        ' present and below 9999. Its caption gets the day count appended only
                        ' when PayTime is between 1 and 9998.
                        If Not MainRow.PayType And (Not MainRow.IsPayTimeNull AndAlso MainRow.PayTime < 9999) Then
                            DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellType),
                                mRec.Left, mRec.Top, mRec.Right, mRec.Bottom)
                            DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellType),
                                mRec.Left, mRec.Bottom, mRec.Right, mRec.Top)
                        End If
                        mRec = .SellTypeLoc
                        mRec.Width = mRec.Width - 25
                        itemDescription = "غیر نقدی"
                        If Not MainRow.IsPayTimeNull AndAlso MainRow.PayTime > 0 AndAlso MainRow.PayTime < 9999 Then itemDescription = itemDescription & " " & MainRow.PayTime.ToString & " روزه"
                        If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellType),
                            .ValueFont, mRec, itemDescription, .SummaryLoc) Then Exit Sub
                    End If
                End If
                ' Summary figures come from the invoice-wide totals computed above and use the
                ' same money format as the rows.
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Sum,
                    .SummaryDigitFont, .SumLoc, SumDetail_TotalPrice.ToString("#,#0.##;(#,#0.##)"), .SummaryLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Avarez,
                        .SummaryDigitFont, .AvarezLoc, SumDetail_Avarez.ToString("#,#0.##;(#,#0.##)"), .SummaryLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Haml,
                        .SummaryDigitFont, .HamlLoc, SumDetail_Haml.ToString("#,#0.##;(#,#0.##)"), .SummaryLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Discont,
                        .SummaryDigitFont, .DiscontLoc, SumDetail_Discont.ToString("#,#0.##;(#,#0.##)"), .SummaryLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DiscontTotal,
                        .SummaryDigitFont, .DiscontTotalLoc, SumDetail_DiscontTotal.ToString("#,#0.##;(#,#0.##)"), .SummaryLoc) Then Exit Sub
                ' The prepayment figure is drawn only when ShowPrePayment is on; AndAlso keeps
                ' DrawText from being called at all otherwise.
                If SharedData.AppConfig.Factor.ShowPrePayment AndAlso Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.PrePay,
                    .SummaryDigitFont, .PrePayLoc, PrePayment.ToString("#,#0.##;(#,#0.##)"), .SummaryLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Payable,
                        .PayableDigitFont, .PayableLoc, SumDetail_NetPrice.ToString("#,#0.##;(#,#0.##)"), .SummaryLoc) Then Exit Sub
                ' The amount in words is Num2Alphabet of the payable amount followed by the
                ' company PriceUnit. The caption prefix is left out in the Gray format.
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.PayableAlphabet,
                        .PayableAlphabetFont, .PayableAlphabetLoc, IIf(FactorType <> AccConfigurationValues.FactorFormatType.Gray, "مبلغ به حروف: ", "") & FenletorLib.Tools.Num2Alphabet(SumDetail_NetPrice) & " " & SharedData.AppConfig.Company.PriceUnit) Then Exit Sub
                '------------------------------ Print Description
                StrFormat.LineAlignment = StringAlignment.Near
                ' PrintBuyerRemainder is a set of flags. With ShowRemainder, the buyer's balance
                ' is BuyerCredit, less this invoice's payable amount when ExceptCurrent is set. A
                ' positive balance fills the credit text and a negative one the debit text, with
                ' the amount placeholder replaced by the absolute value in N0 format; zero adds
                ' nothing. For BuyerCredit 500,000 and a payable amount of 1,277,807 with
                ' ExceptCurrent, the debit text shows 777,807.
                itemDescription = MainRow.Description.Trim
                If (SharedData.AppConfig.Factor.PrintBuyerRemainder And PrintBuyerRemainderITEM.ShowRemainder) = PrintBuyerRemainderITEM.ShowRemainder Then
                    SumDetail_Request = MainRow.BuyerCredit
                    If (SharedData.AppConfig.Factor.PrintBuyerRemainder And PrintBuyerRemainderITEM.ExceptCurrent) = PrintBuyerRemainderITEM.ExceptCurrent Then SumDetail_Request -= SumDetail_NetPrice
                    If SumDetail_Request > 0 Then
                        tmp = SharedData.AppConfig.Factor.PrintBuyerRemCreditText.Replace(Language.StandardText("«مبلغ»"), SumDetail_Request.ToString("N0"))
                    ElseIf SumDetail_Request < 0 Then
                        tmp = SharedData.AppConfig.Factor.PrintBuyerRemDebitText.Replace(Language.StandardText("«مبلغ»"), (-SumDetail_Request).ToString("N0"))
                    Else
                        tmp = ""
                    End If
                    ' InTop puts the balance text before the description, and otherwise after it.
                    ' AddBreakLine inserts a line break between them only when the description is
                    ' not empty.
                    If (SharedData.AppConfig.Factor.PrintBuyerRemainder And PrintBuyerRemainderITEM.InTop) = PrintBuyerRemainderITEM.InTop Then
                        If itemDescription.Length > 0 AndAlso (SharedData.AppConfig.Factor.PrintBuyerRemainder And PrintBuyerRemainderITEM.AddBreakLine) = PrintBuyerRemainderITEM.AddBreakLine Then
                            tmp = tmp & vbNewLine
                        End If
                        itemDescription = tmp & itemDescription
                    Else
                        If itemDescription.Length > 0 AndAlso (SharedData.AppConfig.Factor.PrintBuyerRemainder And PrintBuyerRemainderITEM.AddBreakLine) = PrintBuyerRemainderITEM.AddBreakLine Then
                            tmp = vbNewLine & tmp
                        End If
                        itemDescription = itemDescription & tmp
                    End If
                End If
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Description,
                        .DescriptionFont, .DescriptionLoc, itemDescription) Then Exit Sub
            End If
            '----------------------------------------------------------------------------
            If PageCount > 1 Then
                ' With more than one page, the combo's current text and the page-count label are
                ' drawn together as a page marker, Far-aligned along the bottom of the margin
                ' area.
                StrFormat.Alignment = StringAlignment.Far
                mRec.X = 0
                RecSize = gr.MeasureString(cbPageNumber.SelectedItem & " " & lblPageCount.Text, .DetailTextFont)
                mRec.Height = RecSize.Height
                mRec.Width = .Margin.Width
                mRec.Y = .Margin.Bottom - mRec.Height
                If Not DrawText(gr, False, .DetailTextFont, mRec,
                    cbPageNumber.SelectedItem & " " & lblPageCount.Text) Then Exit Sub
            End If

            StrFormat.LineAlignment = StringAlignment.Near
            ' Frames, captions and column titles are drawn only for non-Gray formats. The Gray
            ' format keeps only the values drawn above plus the footer and watermark that follow
            ' this block.
            If FactorType <> AccConfigurationValues.FactorFormatType.Gray Then
                ' Brings nText back down, balancing the increment made at the start for non-Gray
                ' calls.
                nText -= 1
                ' The measured height of the vertical title text, laid out 1000 wide, sets the
                ' thickness of the caption band or strip of the seller and buyer blocks.
                RecSize = gr.MeasureString("مشخصات فروشنده", .VerticalTitleFont, 1000, StrFormat)
                If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSeller Then
                    If Not SharedData.AppConfig.Factor.PrintForDarman Then
                        ' PrintSellerBuyerAlone gives a filled caption band across the top of the
                        ' block with a frame below it. Otherwise a filled strip of that thickness
                        ' runs down the right edge, the whole block is framed, and a line
                        ' separates the strip. PrintForDarman draws neither.
                        If SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                            mRec = .SellerLoc
                            mRec.Height = RecSize.Height
                            DrawRectangleFill(gr, mRec)
                            DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.Seller, mRec)
                            mRec = .SellerLoc
                            mRec.Y = mRec.Y + RecSize.Height
                            mRec.Height = mRec.Height - RecSize.Height
                            DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.Seller, mRec)
                        Else
                            mRec = .SellerLoc
                            mRec.X = mRec.X + (mRec.Width - RecSize.Height)
                            mRec.Width = RecSize.Height
                            DrawRectangleFill(gr, mRec)
                            DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.Seller, .SellerLoc)
                            DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.Seller,
                                mRec.Left, mRec.Top,
                                mRec.Left, mRec.Bottom)
                        End If
                    End If
                End If
                ' The buyer block gets the same framing as the seller block, whether or not
                ' PrintSeller is on.
                If Not SharedData.AppConfig.Factor.PrintForDarman Then
                    If SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                        mRec = .BuyerLoc
                        mRec.Height = RecSize.Height
                        DrawRectangleFill(gr, mRec)
                        DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.Buyer, mRec)
                        mRec = .BuyerLoc
                        mRec.Y = mRec.Y + RecSize.Height
                        mRec.Height = mRec.Height - RecSize.Height
                        DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.Buyer, mRec)
                    Else
                        mRec = .BuyerLoc
                        mRec.X = mRec.X + (mRec.Width - RecSize.Height)
                        mRec.Width = RecSize.Height
                        DrawRectangleFill(gr, mRec)
                        DrawRectangle(gr, IsScreen AndAlso ActiveItem = ActiveItems.Buyer, .BuyerLoc)
                        DrawLine(gr, IsScreen AndAlso ActiveItem = ActiveItems.Buyer,
                            mRec.Left, mRec.Top,
                            mRec.Left, mRec.Bottom)
                    End If
                End If
                ' Draws the table grid. The title band is filled and the table framed, then a line
                ' is drawn under the titles and at every ItemHeight down the table. In auto row
                ' height mode only the last of these lines is drawn here, since the row loop drew
                ' lines under the measured rows. LastLineY keeps the position of the last line,
                ' where several column dividers stop.
                Dim LastLineY = .DetailLoc.Bottom
                mRec = .DetailLoc
                ' Nothing of the grid is drawn when the table is no taller than its title band.
                If .DetailLoc.Height > .DetailTitleHeight Then
                    mRec.Height = .DetailTitleHeight
                    DrawRectangleFill(gr, mRec)
                    DrawRectangle(gr, False, .DetailLoc)
                    mRec = .DetailLoc
                    mRec.Y = mRec.Y + .DetailTitleHeight
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.DetailTitleHeight),
                        mRec.Left, mRec.Y,
                        mRec.Right, mRec.Y)
                    mRec.Y = mRec.Y + .ItemHeight
                    mRec.Height = .ItemHeight
                    While mRec.Y <= .DetailLoc.Bottom
                        If Not SharedData.AppConfig.Factor.PrintAutoRowHeight OrElse (mRec.Y + .ItemHeight) > .DetailLoc.Bottom Then
                            DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.ItemHeight),
                                mRec.Left, mRec.Y,
                                mRec.Right, mRec.Y)
                        End If
                        LastLineY = mRec.Y
                        mRec.Y = mRec.Y + .ItemHeight
                        ' With UseNewTax, on the last page or on every page with ShowSumAllPage,
                        ' the grid stops at the sum row. If the previous row line lies more than 1
                        ' above the top of the sum row, a line is added there. The sum caption is
                        ' then drawn Far-aligned in a box that starts after the value column, and
                        ' the loop ends.
                        If SharedData.AppConfig.Factor.ShowSumAllPage OrElse PageCount = cbPageNumber.SelectedIndex + 1 Then
                            If UseNewTax Then
                                If mRec.Y > (.DetailLoc.Bottom - .SumLblLoc.Height + 1) Then   ' End Of Sum
                                    mRec.X = 0
                                    mRec.Width = .DetailLoc.Width
                                    If mRec.Y - .ItemHeight + 1 < (.DetailLoc.Bottom - .SumLblLoc.Height) Then
                                        mRec.Y = (.DetailLoc.Bottom - .SumLblLoc.Height)
                                        DrawLine(gr, False,
                                            mRec.Left, mRec.Y,
                                            mRec.Right, mRec.Y)
                                    End If
                                    mRec.Y = .DetailLoc.Bottom - .SumLblLoc.Height
                                    mRec.Height = .SumLblLoc.Height
                                    mRec.Width = IIf(UseNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0)
                                    mRec.Width = .DetailLoc.Width - (IIf(UseNewTax, .GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth, 0))
                                    StrFormat.LineAlignment = StringAlignment.Center
                                    mRec.X = (.GrandTotalWidth + .MaliatAvarezWidth + .DiscontTotalWidth + .DiscontWidth) + .TotalPriceWidth + .NetPriceWidth + .UnitWidth + .WidthWidth + .LenghtWidth + .HeighWidth + .ZowjKolWidth + .ZowjInUnitLineWidth + .ValueWidth
                                    StrFormat.Alignment = StringAlignment.Far
                                    DrawText(gr, False, .SummaryTextFont, mRec, "   جمــع كــــل:   " & ChrW(&H200C))
                                    Exit While
                                End If
                            End If
                        End If
                    End While
                End If
                ' Draws the vertical dividers, one at the right edge of each column, in the same
                ' left-to-right order as the rows. Most of them run the full table height.
                mRec.X = 0 : mRec.Width = 0
                If UseNewTax Then
                    mRec.X = mRec.Right
                    mRec.Width = .GrandTotalWidth
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.GrandTotalLine),
                                    mRec.Right, .DetailLoc.Top,
                                    mRec.Right, .DetailLoc.Bottom)
                    mRec.X = mRec.Right
                    mRec.Width = .MaliatAvarezWidth
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.MaliatAvarezLine),
                                    mRec.Right, .DetailLoc.Top,
                                    mRec.Right, .DetailLoc.Bottom)
                    mRec.X = mRec.Right
                    mRec.Width = .DiscontTotalWidth
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.DiscontTotalLine),
                                    mRec.Right, .DetailLoc.Top,
                                    mRec.Right, .DetailLoc.Bottom)
                    mRec.X = mRec.Right
                    mRec.Width = .DiscontWidth
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.DiscontLine),
                                    mRec.Right, .DetailLoc.Top,
                                    mRec.Right, .DetailLoc.Bottom)
                End If

                mRec.X = mRec.Right
                mRec.Width = .TotalPriceWidth
                DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.TotalPriceLine),
                                mRec.Right, .DetailLoc.Top,
                                mRec.Right, .DetailLoc.Bottom)
                mRec.X = mRec.Right
                mRec.Width = .NetPriceWidth
                DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.NetPriceLine),
                                mRec.Right, .DetailLoc.Top,
                                mRec.Right, .DetailLoc.Bottom)
                If SharedData.AppConfig.Factor.SellingType <> AccConfigurationValues.SellingTypes.Unit Then
                    mRec.X = mRec.Right
                    mRec.Width = .UnitWidth
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.UnitLine),
                                    mRec.Right, .DetailLoc.Top,
                                    mRec.Right, .DetailLoc.Bottom)

                    ' For Tol, a line at half the title height spans the three dimension columns
                    ' under their shared caption. The width and length dividers start at that
                    ' line, the height divider starts at the table top, and all three end at
                    ' LastLineY.
                    If SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol Then
                        mRec.Height = .DetailTitleHeight / 2
                        mRec.Y = mRec.Y + mRec.Height
                        mRec.X = mRec.Right
                        mRec.Width = .WidthWidth + .LenghtWidth + .HeighWidth
                        DrawLine(gr, False, mRec.Left, .DetailLoc.Top + mRec.Height, mRec.Right, .DetailLoc.Top + mRec.Height)
                        mRec.Width = .WidthWidth
                        DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.WidthLine),
                                        mRec.Right, .DetailLoc.Top + mRec.Height,
                                        mRec.Right, LastLineY)
                        mRec.X = mRec.Right
                        mRec.Width = .LenghtWidth
                        DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.LenghtLine),
                                        mRec.Right, .DetailLoc.Top + mRec.Height,
                                        mRec.Right, LastLineY)
                        mRec.X = mRec.Right
                        mRec.Width = .HeighWidth
                        DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.HeighLine),
                                        mRec.Right, .DetailLoc.Top,
                                        mRec.Right, LastLineY)
                    End If
                Else
                    mRec.X = mRec.Right
                    mRec.Width = .ZowjKolWidth
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.ZowjKolLine),
                                    mRec.Right, .DetailLoc.Top,
                                    mRec.Right, .DetailLoc.Bottom)
                    mRec.X = mRec.Right
                    mRec.Width = .ZowjInUnitLineWidth
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.ZowjInUnitLine),
                                    mRec.Right, .DetailLoc.Top,
                                    mRec.Right, .DetailLoc.Bottom)
                End If
                mRec.X = mRec.Right
                mRec.Width = .ValueWidth
                DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.ValueLine),
                                    mRec.Right, .DetailLoc.Top,
                                    mRec.Right, .DetailLoc.Bottom)
                ' With PrintForDarman, a divider closes the 35 wide column before the title. The
                ' title divider stops at LastLineY either way. The code column divider is added
                ' when fcHeight is above zero, which holds whenever codes are printed because
                ' fcHeight is then at least 10.
                If SharedData.AppConfig.Factor.PrintForDarman Then
                    mRec.X = mRec.Right
                    mRec.Width = 35 * ZoomRatio
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.DescriptionLine),
                                        mRec.Right, .DetailLoc.Top,
                                        mRec.Right, LastLineY)
                    mRec.X = mRec.Right
                    mRec.Width = .DescriptionWidth - (35 * ZoomRatio) - (fcHeight * ZoomRatio)
                Else
                    mRec.X = mRec.Right
                    mRec.Width = .DescriptionWidth - (fcHeight * ZoomRatio)
                End If
                DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.DescriptionLine),
                                    mRec.Right, .DetailLoc.Top,
                                    mRec.Right, LastLineY)
                If fcHeight > 0 Then
                    mRec.X = mRec.Right
                    mRec.Width = fcHeight * ZoomRatio
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.DescriptionLine),
                                        mRec.Right, .DetailLoc.Top,
                                        mRec.Right, LastLineY)
                End If
                ' On the last page only, draws the summary frame, the SumWidth divider and, when
                ' it overlaps the summary or is selected, the payable frame.
                If PageCount = cbPageNumber.SelectedIndex + 1 Then
                    DrawRectangle(gr, (IsScreen AndAlso ActiveItem = ActiveItems.Summary), .SummaryLoc)
                    DrawLine(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SumLine), .SumWidth, .SummaryLoc.Top, .SumWidth, .SummaryLoc.Bottom)
                    If (IsScreen AndAlso ActiveItem = ActiveItems.Payable) OrElse .PayableLoc.IntersectsWith(.SummaryLoc) Then
                        DrawRectangle(gr, (IsScreen AndAlso ActiveItem = ActiveItems.Payable), .PayableLoc)
                    End If
                End If
                ' Signature boxes appear on the last page, or on every page with ShowSignAllPage,
                ' which is why BuyerStartLine reserved their height. They are framed with
                ' PrintSignBox or when selected on screen.
                If SharedData.AppConfig.Factor.ShowSignAllPage OrElse PageCount = cbPageNumber.SelectedIndex + 1 Then
                    If SharedData.AppConfig.Factor.PrintSignBox OrElse (IsScreen AndAlso ActiveItem = ActiveItems.SellerSign) Then
                        DrawRectangle(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerSign), .SellerSignLoc)
                    End If
                    If SharedData.AppConfig.Factor.PrintSignBox OrElse (IsScreen AndAlso ActiveItem = ActiveItems.BuyerSign) Then
                        DrawRectangle(gr, (IsScreen AndAlso ActiveItem = ActiveItems.BuyerSign), .BuyerSignLoc)
                    End If
                End If
                ' Block captions run vertically in the side strips, so DirectionVertical is set
                ' here and cleared by the Xor below under the same condition. In strip mode, a
                ' block 15 or less tall gets no caption.
                If Not SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                    StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionVertical
                End If
                StrFormat.Alignment = StringAlignment.Center
                StrFormat.LineAlignment = StringAlignment.Center
                If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSeller Then
                    If Not SharedData.AppConfig.Factor.PrintForDarman Then
                        mRec = .SellerLoc
                        If SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                            mRec.Height = RecSize.Height
                        Else
                            mRec.X = mRec.X + (mRec.Width - RecSize.Height)
                            mRec.Width = RecSize.Height
                        End If
                        If SharedData.AppConfig.Factor.PrintSellerBuyerAlone OrElse mRec.Height > 15 Then
                            If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerName),
                            .VerticalTitleFont, mRec, "مشخصات فروشنده") Then Exit Sub
                        End If
                    End If
                End If
                If Not SharedData.AppConfig.Factor.PrintForDarman Then 'Save Row for Darman
                    mRec = .BuyerLoc
                    If SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                        mRec.Height = RecSize.Height
                    Else
                        mRec.X = mRec.X + (mRec.Width - RecSize.Height)
                        mRec.Width = RecSize.Height
                    End If
                    If SharedData.AppConfig.Factor.PrintSellerBuyerAlone OrElse mRec.Height > 15 Then
                        If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.BuyerName),
                        .VerticalTitleFont, mRec, "مشخصات خریدار") Then Exit Sub
                    End If
                End If
                If Not SharedData.AppConfig.Factor.PrintSellerBuyerAlone Then
                    StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionVertical
                End If
                ' Draws the logo and the form title; FactorFormName supplies the title text from
                ' MainRow.Type.
                If (DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerLogo) AndAlso Not DrawImage(gr, IsScreen AndAlso ActiveItem = ActiveItems.Logo, .LogoLoc, .LogoImg) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Title, .TitleFont, .TitleLoc, Common.FactorFormName(MainRow.Type, 1)) Then Exit Sub
                StrFormat.Alignment = StringAlignment.Far
                ' Captions are Far-aligned from here on. The number caption text comes from
                ' My.Settings.FactorSerial.
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.NumberLbl,
                    .LableFont, .NumberLblLoc, My.Settings.FactorSerial) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateOfLbl,
                    .LableFont, .DateLblLoc, "تاریخ: ") Then Exit Sub
                ' With PrintForDarman, a triple-width caption is drawn 1.1 label heights below the
                ' date caption, beside the ShomShenas value printed under the date.
                If SharedData.AppConfig.Factor.PrintForDarman Then
                    mRec = .DateLblLoc
                    mRec.Y = mRec.Y + (.DateLblLoc.Height * 1.1)
                    mRec.Width = mRec.Width * 3
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.DateOfLbl,
                    .LableFont, mRec, "شماره شناسنامه شركت:") Then
                        Exit Sub
                    End If
                End If
                ' Tax and form-link captions appear only with PrintTaxs and PrintFormNums,
                ' matching their values further down.
                If SharedData.AppConfig.Factor.PrintTaxs Then
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TaxStatusLbl,
                    .LableFont, .TaxStatusLblLoc, "وضعیت ارسال به مودیان: ") Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TaxidLbl,
                    .LableFont, .TaxidLblLoc, "شماره مالیاتی: ") Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.IrTaxidLbl,
                    .LableFont, .IrTaxidLblLoc, "شماره مرجع مالیاتی: ") Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.IrTaxNumLbl,
                    .LableFont, .IrTaxNumLblLoc, "شماره مرجع: ") Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TaxRefLbl,
                    .LableFont, .TaxRefLblLoc, "شماره ارجاء دریافتی: ") Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TaxFormTypeLbl,
                    .LableFont, .TaxFormTypeLblLoc, "موضوع صورتحساب: ") Then Exit Sub
                End If
                If SharedData.AppConfig.Factor.PrintFormNums Then
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TolidAzLbl,
                    .LableFont, .TolidAzLblLoc, "تولید شده از: ") Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TolidLbl,
                    .LableFont, .TolidLblLoc, "فرم تولید شده: ") Then Exit Sub
                End If
                ' Seller captions follow the same Print flags as their values. The ID and postal
                ' code captions are the exception and are always drawn in the seller block; the
                ' web caption is tied to PrintSellerEmail.
                If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSeller Then
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerTitlelbl,
                        .LableFont, .SellerTitleLblLoc, "نام شخص حقیقی/حقوقی:", .SellerLoc) Then Exit Sub
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerAccNo Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerFinancialCodeLbl,
                    .LableFont, .SellerFinancialCodeLblLoc, "شماره اقتصادی:", .SellerLoc) Then Exit Sub
                    End If
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerTel Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerTelLbl,
                    .LableFont, .SellerTelLblLoc, "تلفن:", .SellerLoc) Then Exit Sub
                    End If
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerFax Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerFaxLbl,
                        .LableFont, .SellerFaxLblLoc, "نمابر:", .SellerLoc) Then Exit Sub
                    End If
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerAddress Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerAddressLbl,
                        .LableFont, .SellerAddressLblLoc, "نشانی:", .SellerLoc) Then Exit Sub
                    End If
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerEmail Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerEmailLbl,
                        .LableFont, .SellerEmailLblLoc, SharedData.AppConfig.Factor.SellerEmailName, .SellerLoc) Then Exit Sub
                    End If
                    If DefineFactor OrElse SharedData.AppConfig.Factor.PrintSellerEmail Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerWebLbl,
                        .LableFont, .SellerWebLblLoc, SharedData.AppConfig.Factor.SellerSiteName, .SellerLoc) Then Exit Sub
                    End If
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerShenasLbl,
                            .LableFont, .SellerShenasLblLoc, "شناسه/شماره ملی:", .SellerLoc) Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.SellerPostiLbl,
                            .LableFont, .SellerPostiLblLoc, "کد پستی:", .SellerLoc) Then Exit Sub
                End If
                ' Buyer captions are drawn with no flag checks.
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerTitleLbl,
                        .LableFont, .BuyerTitleLblLoc, "نام شخص حقیقی/حقوقی:", .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerFinancialCodeLbl,
                    .LableFont, .BuyerFinancialCodeLblLoc, "شماره اقتصادی:", .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerTelLbl,
                    .LableFont, .BuyerTelLblLoc, "تلفن:", .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerFaxLbl,
                    .LableFont, .BuyerFaxLblLoc, "نمابر:", .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerAddressLbl,
                        .LableFont, .BuyerAddressLblLoc, "نشانی:", .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerEmailLbl,
                        .LableFont, .BuyerEmailLblLoc, SharedData.AppConfig.Factor.BuyerEmailName, .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerWebLbl,
                        .LableFont, .BuyerWebLblLoc, SharedData.AppConfig.Factor.BuyerSiteName, .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerShenasLbl,
                .LableFont, .BuyerShenasLblLoc, "شناسه/شماره ملی:", .BuyerLoc) Then Exit Sub
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.BuyerPostiLbl,
                        .LableFont, .BuyerPostiLblLoc, "کد پستی:", .BuyerLoc) Then Exit Sub
                ' With PrintRial, the company PriceUnit is appended in brackets to the money
                ' column titles and the payable caption.
                valueStr = ""
                If SharedData.AppConfig.Factor.PrintRial Then
                    valueStr = " (" & SharedData.AppConfig.Company.PriceUnit & ")"
                End If
                StrFormat.LineAlignment = StringAlignment.Center
                StrFormat.Alignment = StringAlignment.Center
                '-------------------------------------------- Detail Header
                If .DetailLoc.Height > .DetailTitleHeight Then
                    ' Column titles are laid out like the rows. W starts at the table width and
                    ' loses each title's width; the remainder becomes the row-number title, which
                    ' is written vertically when narrower than 10.
                    StrFormat.Alignment = StringAlignment.Center
                    Dim W = .DetailLoc.Width
                    mRec = .DetailLoc
                    mRec.Height = .DetailTitleHeight
                    mRec.Width = 0
                    If UseNewTax Then
                        mRec.X = mRec.Right
                        mRec.Width = .GrandTotalWidth
                        W = W - .GrandTotalWidth
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, "جمع مبلغ کل بعلاوه جمع مالیات و عوارض" & valueStr) Then Exit Sub
                        mRec.X = mRec.Right
                        mRec.Width = .MaliatAvarezWidth
                        W = W - .MaliatAvarezWidth
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, "جمع مالیات و عوارض" & valueStr) Then Exit Sub
                        mRec.X = mRec.Right
                        mRec.Width = .DiscontTotalWidth
                        W = W - .DiscontTotalWidth
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, "مبلغ کل پس از تخفیف" & valueStr) Then Exit Sub
                        mRec.X = mRec.Right
                        mRec.Width = .DiscontWidth
                        W = W - .DiscontWidth
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, "مبلغ تخفیف") Then Exit Sub
                    End If
                    mRec.X = mRec.Right
                    mRec.Width = .TotalPriceWidth
                    W = W - .TotalPriceWidth
                    If Not DrawText(gr, False, .DetailTitleFont,
                        mRec, "مبلغ كل" & valueStr) Then Exit Sub
                    mRec.X = mRec.Right
                    mRec.Width = .NetPriceWidth
                    W = W - .NetPriceWidth
                    If Not DrawText(gr, False, .DetailTitleFont,
                        mRec, "مبلغ واحد" & valueStr) Then Exit Sub
                    If SharedData.AppConfig.Factor.SellingType <> AccConfigurationValues.SellingTypes.Unit Then
                        mRec.X = mRec.Right
                        mRec.Width = .UnitWidth
                        W = W - .UnitWidth
                        ' With Use2Unit and UniqueUnit, the unit title shows the first sorted
                        ' row's Unit2Name, or a fixed text when that row has none. Otherwise it
                        ' shows a generic unit title, with a second line when Use2Unit is on.
                        If SharedData.AppConfig.Factor.Use2Unit AndAlso SharedData.AppConfig.Factor.UniqueUnit Then
                            If DetailRows.Length > 0 AndAlso Not DetailRows(0).IsUnit2NameNull Then
                                If Not DrawText(gr, False, .DetailTitleFont,
                                    mRec, DetailRows(0).Unit2Name) Then Exit Sub
                            Else
                                If Not DrawText(gr, False, .DetailTitleFont,
                                    mRec, "واحد ۲") Then Exit Sub
                            End If
                        Else
                            If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, "واحد" & IIf(SharedData.AppConfig.Factor.Use2Unit, vbNewLine & "واحد 2", "")) Then Exit Sub
                        End If
                        ' The unit area's title height is halved. For Tol, the dimension caption
                        ' takes the top half and the width, length and height captions the bottom
                        ' half. The full height is restored before the value title in every case.
                        mRec.Height = mRec.Height / 2
                        If SharedData.AppConfig.Factor.SellingType = AccConfigurationValues.SellingTypes.Tol Then
                            mRec.X = mRec.Right
                            mRec.Width = .WidthWidth + .LenghtWidth + .HeighWidth
                            W = W - (.WidthWidth + .LenghtWidth + .HeighWidth)
                            If Not DrawText(gr, False, .DetailTitleFont,
                                mRec, SharedData.AppConfig.Factor.DimentionText) Then Exit Sub
                            mRec.Y = mRec.Y + mRec.Height
                            mRec.X = mRec.Left
                            mRec.Width = .WidthWidth
                            W = W - .WidthWidth
                            If Not DrawText(gr, False, .DetailTitleFont,
                                mRec, SharedData.AppConfig.Factor.WidthText) Then Exit Sub
                            mRec.X = mRec.Right
                            mRec.Width = .LenghtWidth
                            W = W - .LenghtWidth
                            If Not DrawText(gr, False, .DetailTitleFont,
                                mRec, SharedData.AppConfig.Factor.LenghtText) Then Exit Sub
                            mRec.X = mRec.Right
                            mRec.Width = .HeighWidth
                            W = W - .HeighWidth
                            If Not DrawText(gr, False, .DetailTitleFont,
                                mRec, SharedData.AppConfig.Factor.HeightText) Then Exit Sub
                            mRec.Height = .DetailTitleHeight
                            mRec.Y = .DetailLoc.Top
                        End If
                    Else
                        mRec.X = mRec.Right
                        mRec.Width = .ZowjKolWidth
                        W = W - .ZowjKolWidth
                        If Not DrawText(gr, False, .DetailTitleFont,
                                mRec, SharedData.AppConfig.Factor.ZowjText & " كل") Then Exit Sub
                        mRec.X = mRec.Right
                        mRec.Width = .ZowjInUnitLineWidth
                        W = W - .ZowjInUnitLineWidth
                        If Not DrawText(gr, False, .DetailTitleFont,
                                mRec, SharedData.AppConfig.Factor.ZowjText & " در " & SharedData.AppConfig.Factor.MainUnitText) Then Exit Sub
                    End If
                    mRec.Height = .DetailTitleHeight
                    mRec.X = mRec.Right
                    mRec.Width = .ValueWidth
                    W = W - .ValueWidth
                    ' With Use2Unit and UniqueUnit, the value title names the first sorted row's
                    ' UnitName. Otherwise it adds a second value title line when Use2Unit is on.
                    If SharedData.AppConfig.Factor.Use2Unit AndAlso SharedData.AppConfig.Factor.UniqueUnit Then
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, SharedData.AppConfig.Factor.ValueText & vbNewLine & "(" & DetailRows(0).UnitName & ")") Then Exit Sub
                    Else
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, SharedData.AppConfig.Factor.ValueText & IIf(SharedData.AppConfig.Factor.Use2Unit, vbNewLine & SharedData.AppConfig.Factor.ValueText & " 2", "")) Then Exit Sub
                    End If
                    ' The title columns match the row layout: the 35 wide column for
                    ' PrintForDarman, then the title, then the code column, fcHeight times
                    ' ZoomRatio wide.
                    If SharedData.AppConfig.Factor.PrintForDarman Then
                        mRec.X = mRec.Right
                        mRec.Width = 35 * ZoomRatio
                        W = W - (35 * ZoomRatio)
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, "كد ثبت") Then Exit Sub
                        mRec.X = mRec.Right
                        mRec.Width = .DescriptionWidth - (fcHeight * ZoomRatio) - (35 * ZoomRatio)
                        W = W - (.DescriptionWidth - (fcHeight * ZoomRatio) - (35 * ZoomRatio))
                        If Not DrawText(gr, False, .DetailTitleFont,
                             mRec, SharedData.AppConfig.Factor.TitleText) Then Exit Sub
                    Else
                        mRec.X = mRec.Right
                        mRec.Width = .DescriptionWidth - (fcHeight * ZoomRatio)
                        W = W - (.DescriptionWidth - (fcHeight * ZoomRatio))
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, SharedData.AppConfig.Factor.TitleText) Then Exit Sub
                    End If

                    If SharedData.AppConfig.Factor.PrintAccCode <> AccConfigurationValues.FactorPrintCodeType.No Then
                        mRec.X = mRec.Right
                        mRec.Width = fcHeight * ZoomRatio
                        W = W - (fcHeight * ZoomRatio)
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, "كد كالا") Then Exit Sub
                    End If
                    ' The remaining width goes to the row-number title.
                    mRec.X = mRec.Right 'LAST
                    mRec.Width = W

                    If W < 10 Then
                        StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionVertical
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, "ردیف") Then Exit Sub
                        StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionVertical
                    Else
                        If Not DrawText(gr, False, .DetailTitleFont,
                            mRec, "ردیف") Then Exit Sub
                    End If

                End If
                StrFormat.Alignment = StringAlignment.Far
                '-------------------------------------------- If This Page is Last page
                If PageCount = cbPageNumber.SelectedIndex + 1 Then
                    ' Last page only: the quantity total and the summary captions.
                    If SharedData.AppConfig.Factor.PrintSum Then

                        ' The quantity total uses GrandSumValue and, with Use2Unit, the Value2
                        ' total GrandSumRequest. With UniqueUnit it adds the first sorted row's
                        ' unit names.
                        If SharedData.AppConfig.Factor.Use2Unit Then
                            If SharedData.AppConfig.Factor.UniqueUnit Then
                                If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.ValueSum),
                                    .ValueFont, .ValueSumLoc, "جمع: " & GrandSumValue.ToString("#,#0.###;(#,#0.###);0") & " " & DetailRows(0).UnitName & " معادل " & GrandSumRequest.ToString("#,#0.###;(#,#0.###);0") & " " & DetailRows(0).Unit2Name, .SummaryLoc) Then Exit Sub
                            Else
                                If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.ValueSum),
                                    .ValueFont, .ValueSumLoc, "جمع: " & GrandSumValue.ToString("#,#0.###;(#,#0.###);0") & " معادل " & GrandSumRequest.ToString("#,#0.###;(#,#0.###);0"), .SummaryLoc) Then Exit Sub
                            End If
                        Else
                            If SharedData.AppConfig.Factor.UniqueUnit Then
                                If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.ValueSum),
                                    .ValueFont, .ValueSumLoc, "جمع: " & GrandSumValue.ToString("#,#0.###;(#,#0.###);0") & " " & DetailRows(0).UnitName, .SummaryLoc) Then Exit Sub
                            Else
                                If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.ValueSum),
                                    .ValueFont, .ValueSumLoc, "جمع: " & GrandSumValue.ToString("#,#0.###;(#,#0.###);0"), .SummaryLoc) Then Exit Sub
                            End If
                        End If
                    End If
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellTypeLbl),
                        .LableFont, .SellTypeLblLoc, "شرایط فروش:", .SummaryLoc) Then Exit Sub
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SumLbl),
                            .SummaryTextFont, .SumLblLoc, "جمـع:", .SummaryLoc) Then Exit Sub
                    S = "جمع با تخفیف:"

                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.DiscontTotalLbl),
                            .SummaryTextFont, .DiscontTotalLblLoc, S, .SummaryLoc) Then Exit Sub
                    ' When Avarez, Haml or Discont is a percent, its caption shows the rate in
                    ' "#.#####" format, so 9 shows as 9 and 9.5 as 9.5. The discount caption's
                    ' wording depends on UseNewTax; the Avarez caption is the same in both
                    ' branches.
                    If UseNewTax Then
                        S = "مالیات و عوارض:"
                        If Not MainRow.IsAvarezIsPercentNull AndAlso MainRow.AvarezIsPercent Then S = "مالیات و عوارض (" & MainRow.Avarez.ToString("#.#####") & "%):"
                    Else
                        S = "مالیات و عوارض:"
                        If Not MainRow.IsAvarezIsPercentNull AndAlso MainRow.AvarezIsPercent Then S = "مالیات و عوارض (" & MainRow.Avarez.ToString("#.#####") & "%):"
                    End If
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.AvarezLbl),
                            .SummaryTextFont, .AvarezLblLoc, S, .SummaryLoc) Then Exit Sub
                    S = "اضافات و هزینه حمل:"
                    If Not MainRow.IsHamlIsPercentNull AndAlso MainRow.HamlIsPercent Then S = "اضافات و هزینه حمل (" & MainRow.Haml.ToString("#.#####") & "%):"
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.HamlLbl),
                            .SummaryTextFont, .HamlLblLoc, S, .SummaryLoc) Then Exit Sub

                    If SharedData.AppConfig.Factor.ShowPrePayment Then
                        S = "بیعانه:"
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.PrePayLbl,
                            .SummaryTextFont, .PrePayLblLoc, S, .SummaryLoc) Then Exit Sub
                    End If
                    If UseNewTax Then
                        S = "سایر كسور:"
                        If MainRow.DiscontIsPercent Then S = "سایر كسور (" & MainRow.Discont.ToString("#.#####") & "%):"
                    Else
                        S = "كسورات و تخفیف:"
                        If MainRow.DiscontIsPercent Then S = "كسورات و تخفیف (" & MainRow.Discont.ToString("#.#####") & "%):"
                    End If
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.DiscontLbl),
                            .SummaryTextFont, .DiscontLblLoc, S, .SummaryLoc) Then Exit Sub
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.PayableLbl),
                            .PayableTextFont, .PayableLblLoc, "مبلغ قابل پرداخت" & valueStr & ":", .SummaryLoc) Then Exit Sub
                    ' The amount-in-words box is always framed on the last page.
                    DrawRectangle(gr, (IsScreen AndAlso ActiveItem = ActiveItems.PayableAlphabet),
                            .PayableAlphabetLoc)
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.DescriptionLbl), .DescriptionLblFont, .DescriptionLblLoc, "توضیحات:") Then Exit Sub
                End If
                '-----------------------------------------------------------------------------
                If SharedData.AppConfig.Factor.ShowSignAllPage OrElse PageCount = cbPageNumber.SelectedIndex + 1 Then
                    ' Sign texts, and optionally a QR code, are drawn on the last page, or on
                    ' every page with ShowSignAllPage.
                    StrFormat.Alignment = StringAlignment.Center
                    StrFormat.LineAlignment = StringAlignment.Near
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.SellerSign),
                    .LableFont, .SellerSignLoc, SharedData.AppConfig.Factor.SellerSign) Then Exit Sub
                    If Not DrawText(gr, (IsScreen AndAlso ActiveItem = ActiveItems.BuyerSign),
                    .LableFont, .BuyerSignLoc, SharedData.AppConfig.Factor.BuyerSign) Then Exit Sub
                    ' A QR template longer than one character produces a square code at the right
                    ' of the buyer sign box. Its side is the box height less 2, and it is inset by
                    ' 1. The template passes through Language.StandardText and
                    ' ReversNumFromStandardText, and each placeholder, also passed through
                    ' StandardText, is replaced by a value.
                    If SharedData.AppConfig.Factor.QRCode.Trim.Length > 1 Then
                        Dim QRLoc = .BuyerSignLoc
                        QRLoc.Height -= 2
                        QRLoc.Width = QRLoc.Height
                        QRLoc.X += (.BuyerSignLoc.Width - QRLoc.Width - 1)
                        QRLoc.Y += 1
                        Dim QRCode = Language.ReversNumFromStandardText(Language.StandardText(SharedData.AppConfig.Factor.QRCode))
                        QRCode = QRCode.Replace(Language.StandardText("«جمعمبلغ»"), SumDetail_TotalPrice)
                        ' A blank postal code or ID is replaced by "1".
                        QRCode = QRCode.Replace(Language.StandardText("«کدپستی»"), IIf(MainRow.PersonCodePosti.Trim.Length = 0, "1", MainRow.PersonCodePosti.Trim))
                        QRCode = QRCode.Replace(Language.StandardText("«شناسهملی»"), IIf(MainRow.PersonShenase.Trim.Length = 0, "1", MainRow.PersonShenase.Trim))
                        QRCode = QRCode.Replace(Language.StandardText("«جمعمقدار»"), GrandSumValue)
                        QRCode = QRCode.Replace(Language.StandardText("«قابلپرداخت»"), SumDetail_NetPrice)
                        QRCode = QRCode.Replace(Language.StandardText("«جمعمالیات»"), SumDetail_MaliatAvarez)
                        QRCode = QRCode.Replace(Language.StandardText("«شماره»"), MainRow.Number)
                        QRCode = QRCode.Replace(Language.StandardText("«جمعتخفیف»"), SumDetail_DiscontTotal)
                        ' Both count placeholders receive the number of detail rows.
                        QRCode = QRCode.Replace(Language.StandardText("«تعداد»"), DetailRows.Length)
                        QRCode = QRCode.Replace(Language.StandardText("«تعدادبند»"), DetailRows.Length)
                        ' The QR date uses the company TarikhBaGharn setting and a "/" separator,
                        ' not the form's own date settings.
                        QRCode = QRCode.Replace(Language.StandardText("«تاريخ»"), pd.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"))
                        QRCode = QRCode.Replace(Language.StandardText("«خریدار»"), PName)
                        ' The item name and unit price placeholders come from the first sorted
                        ' detail row; with no rows they are empty and 0. The name is the Title of
                        ' the list row found by the order IDs, given in full and shortened, and
                        ' the price uses Decimals decimal places.
                        Dim fName = ""
                        Dim fPrice As Decimal = 0
                        If DetailRows.Length > 0 Then
                            With DetailRows(0)
                                fPrice = .NetPrice
                                AccOrderListRow = SharedData.FindAccListRow(.OrderTotalID, .OrderControlID, .OrderDetailID1, .OrderDetailID2, False, False)
                                If AccOrderListRow IsNot Nothing Then
                                    fName = AccOrderListRow.Title
                                End If
                            End With
                        End If
                        QRCode = QRCode.Replace(Language.StandardText("«کالا-»"), fName)
                        QRCode = QRCode.Replace(Language.StandardText("«کالا»"), Common.GetShortAccountName(fName))
                        QRCode = QRCode.Replace(Language.StandardText("«فی»"), fPrice.ToString("N" & SharedData.AppConfig.Factor.Decimals))
                        ' Only the first bracketed part is evaluated. The text between the first [
                        ' and the next ] is trimmed and passed to CalcFloat, and the result
                        ' replaces the brackets and their content: "a[2*3]b" becomes "a", then
                        ' CalcFloat("2*3"), then "b". Placeholders are replaced first, so the
                        ' brackets may contain their values.
                        If QRCode.Contains("[") AndAlso QRCode.Contains("]") Then
                            Dim startex As Integer = QRCode.IndexOf("[")
                            Dim endex As Integer = QRCode.IndexOf("]", startex)
                            QRCode = QRCode.Substring(0, startex) & FenletorLib.Tools.CalcFloat(QRCode.Substring(startex + 1, endex - startex - 1).Trim) & QRCode.Substring(endex + 1)
                        End If
                        ' The code image is generated black on white from the final text.
                        DrawImage(gr, False, QRLoc, Tools.Shared.GenerateQRCode(QRCode.ToString, Color.Black, Color.White))
                    End If
                End If
                StrFormat.Alignment = StringAlignment.Near
                StrFormat.LineAlignment = StringAlignment.Near
                ' Number and tax values are Near-aligned and top-aligned. The number box is framed
                ' when PrintRecForNumbers is on.
                If SharedData.AppConfig.Factor.PrintRecForNumbers Then
                    DrawRectangle(gr, False, .NumberLoc)
                End If

                ' The printed number is UserNumber when PrintUserNumber is on, and Number
                ' otherwise, passed to AddZero with NumberLen.
                If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Number,
               .ValueFont, .NumberLoc, AddZero(IIf(SharedData.AppConfig.Factor.PrintUserNumber, MainRow.UserNumber, MainRow.Number), SharedData.AppConfig.Factor.NumberLen)) Then Exit Sub
                If SharedData.AppConfig.Factor.PrintTaxs Then
                    ' Taxid and Irtaxid are printed only when their trimmed length is 22 or 23.
                    ' Any other value prints an empty string in its box.
                    If Not MainRow.IsTaxidNull AndAlso (MainRow.Taxid.Trim.Length = 23 Or MainRow.Taxid.Trim.Length = 22) Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Taxid,
                   .ValueFont, .TaxidLoc, MainRow.Taxid) Then Exit Sub
                    Else
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Taxid,
                   .ValueFont, .TaxidLoc, String.Empty) Then Exit Sub
                    End If
                    If Not MainRow.IsIrtaxidNull AndAlso (MainRow.Irtaxid.Trim.Length = 23 Or MainRow.Irtaxid.Trim.Length = 22) Then
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.IrTaxid,
                    .ValueFont, .IrTaxidLoc, MainRow.Irtaxid) Then Exit Sub
                    Else
                        If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.IrTaxid,
                    .ValueFont, .IrTaxidLoc, String.Empty) Then Exit Sub
                    End If
                    ' A null TaxUID is set to Guid.Empty in MainRow itself, so that ToString has a
                    ' value to print.
                    If MainRow.IsTaxUIDNull Then MainRow.TaxUID = Guid.Empty
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TaxRef,
                    .ValueFont, .TaxRefLoc, MainRow.TaxUID.ToString) Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TaxStatus,
                    .ValueFont, .TaxStatusLoc, TaxStatus) Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.IrTaxNum,
                    .ValueFont, .IrTaxNumLoc, IrNumber) Then Exit Sub
                    ' Makes sure DirectionRightToLeft is set before the form-type text is drawn;
                    ' Or leaves the flag set if it already was.
                    StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionRightToLeft
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TaxFormType,
                    .ValueFont, .TaxFormTypeLoc, TaxIns) Then Exit Sub
                End If
                If SharedData.AppConfig.Factor.PrintFormNums Then
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.TolidAz,
                    .ValueFont, .TolidAzLoc, CreatedFrom) Then Exit Sub
                    If Not DrawText(gr, IsScreen AndAlso ActiveItem = ActiveItems.Tolid,
                        .ValueFont, .TolidLoc, CreatedTo) Then Exit Sub
                End If
                ' FactorRightText runs vertically in a 10 wide strip just outside the table's
                ' right edge, over the table's full height, with Far line alignment. The vertical
                ' flag is cleared again right after.
                mRec.Y = .DetailLoc.Top
                mRec.Height = .DetailLoc.Height
                mRec.X = .DetailLoc.Right
                mRec.Width = 10
                StrFormat.FormatFlags = StrFormat.FormatFlags Or StringFormatFlags.DirectionVertical
                StrFormat.LineAlignment = StringAlignment.Far
                StrFormat.Alignment = StringAlignment.Center
                If Not DrawText(gr, False,
                    .LableFont, mRec, SharedData.AppConfig.Factor.FactorRightText) Then Exit Sub
                StrFormat.FormatFlags = StrFormat.FormatFlags Xor StringFormatFlags.DirectionVertical
            End If
            '--------------------------------------------- End of FactorColored
            If SharedData.AppConfig.Factor.PrintForDarman Then
                ' PrintForDarman adds a footer with the company address, telephone and fax under
                ' the seller sign box. The footer is twice the box's width and 10 times ZoomRatio
                ' high. This footer and the watermark are drawn in every format.
                mRec = .SellerSignLoc
                mRec.Y = mRec.Bottom
                mRec.Width = mRec.Width + mRec.Width 'LAST
                mRec.Height = 10 * ZoomRatio
                If Not DrawText(gr, False, .ValueFont, mRec,
                    "آدرس:" & SharedData.AppConfig.Company.Address & "    تلفن:" & SharedData.AppConfig.Company.Tel & "     فكس:" & SharedData.AppConfig.Company.Fax) Then Exit Sub
            End If
            '------------------------------------Watermark
            If SharedData.AppConfig.Factor.ShowWatermakImage(DefineType) Then
                ' The watermark image covers the margin area, and the form title is drawn through
                ' DrawText45 as watermark text; each is drawn only when enabled for DefineType.
                DrawWaretmarkImage(gr, .Margin, .WatermarkImg)
            End If
            If SharedData.AppConfig.Factor.ShowWatermakText(DefineType) Then
                DrawText45(gr, False, .TitleFont, .Margin, Common.FactorFormName(MainRow.Type, 1))
            End If
        End With
    End Sub
#End Region

End Class
