' Drives the zoom of the factor layout preview and loads, edits and saves the layout of
' ActiveFactor. Zoom flows one way: the preset menu items and SetAutoZoomRatio only write
' txtZoom's text, and its TextChanged handler parses that text into ZoomRatio, updates the menu
' check marks, resizes and repaints the paper. The whole layout (element rectangles, column
' widths, fonts, paper size, colours and print options) round-trips through the FormDefinition
' property as one comma-separated string, with rectangles and fonts packed into
' semicolon-separated sub-fields so they nest inside it. btnSave stores that string as the
' description of a row in dsDefinition and pushes it through SharedData.daSmallLists, and the font
' menu items edit ActiveFactor's fonts in place through one shared font dialog.
Imports AccWin.AccTools
Imports AccWin.AccTools.AccTypes
Imports AccWinData

Partial Public Class FactorPrint
    Inherits AccWin.AccTools.BaseFormRad

    '--------------------------------------------------------------------------
    ' dots pre mm (1mm=0.03")
    '--------------------------------------------------------------------------
    Private Const DPM As Double = 3.7795275590551185

    ''' <summary>
    ''' Picks a zoom preset that fits the paper into pnlMain and hands it to txtZoom, whose
    ''' TextChanged handler applies it.
    ''' </summary>
    Private Sub SetAutoZoomRatio()
        Dim MaxRatioW As Double
        Dim MaxRatioH As Double
        Dim MinRation As Double
        Dim ZoomNew As Double
        ' DPM is 96/25.4, so Paper is taken in millimetres: a 210 mm width spans about 793.7 dots
        ' at 100%, and an 800-dot-wide panel gives a ratio of about 1.008.
        MaxRatioW = pnlMain.ClientSize.Width / (Paper.Width * DPM)
        MaxRatioH = pnlMain.ClientSize.Height / (Paper.Height * DPM)
        ' The smaller of the two ratios wins, so the whole page fits both ways. Example: a 800x600
        ' panel with a 210x297 paper gives 100.8 and 53.45, which floors to 53.
        ZoomNew = Math.Floor(Math.Min(100 * MaxRatioW, 100 * MaxRatioH))

        ' The branches snap the fit to three presets: values 81 to 189 become 100, 190 and above
        ' become 200, and 80 or below become 50, so the example value 53 becomes 50.
        If (ZoomNew > 80 AndAlso ZoomNew < 190) Then
            ZoomNew = 100
        ElseIf ZoomNew > 180 Then
            ZoomNew = 200
        Else
            ZoomNew = 50
        End If
        Dim NewText As String = ZoomNew.ToString
        ' A change of text raises txtZoom_TextChanged, which turns "50" into a ZoomRatio of 0.5
        ' and redraws.
        If txtZoom.Text <> NewText Then txtZoom.Text = NewText
    End Sub
    Private Sub FactorPrint_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The panel fills the form below the tool strip, and SetPictureSize is re-run against the
        ' new panel size.
        pnlMain.Size = New System.Drawing.Size(Me.ClientSize.Width, Me.ClientSize.Height - ToolStrip1.Height)
        SetPictureSize()
    End Sub

    Private Sub FactorPrint_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub
    ''' <summary>
    ''' Clears all six preset items, so that SetZoomCheck can leave at most one of them checked.
    ''' </summary>
    Private Sub RemoveZoomCheck()
        miZoom100.Checked = False
        miZoom150.Checked = False
        miZoom200.Checked = False
        miZoom50.Checked = False
        miZoom75.Checked = False
        miZoom30.Checked = False
    End Sub
    ''' <summary>
    ''' Marks the menu item that matches ZoomRatio exactly and tints txtZoom AliceBlue for a preset;
    ''' any other ratio, such as 1.25 from a typed "125", leaves no item checked and gives the box
    ''' the system Window colour.
    ''' </summary>
    Private Sub SetZoomCheck()
        RemoveZoomCheck()
        txtZoom.BackColor = Color.AliceBlue
        Dim ZoomRat As Single = ZoomRatio
        ' Equality is exact, so only ratios that came from the preset texts or the same typed
        ' numbers match.
        Select Case ZoomRat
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
            ' The F suffix keeps 0.3 a Single: ZoomRat is a Single, and 30/100 in Single equals
            ' 0.3F but not the Double 0.3, whereas 0.5, 0.75, 1.5 and 2 are exact in both types.
            Case 0.3F
                miZoom30.Checked = True
            Case Else
                txtZoom.BackColor = Color.FromName("Window")
        End Select

    End Sub

    ''' <summary>
    ''' Each preset only writes the percent text; the trailing "%" is stripped again in
    ''' txtZoom_TextChanged.
    ''' </summary>
    Private Sub miZoom30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom30.Click
        txtZoom.Text = "30%"
    End Sub

    Private Sub miZoom50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom50.Click
        txtZoom.Text = "50%"
    End Sub

    Private Sub miZoom75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom75.Click
        txtZoom.Text = "75%"
    End Sub

    Private Sub miZoom100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom100.Click
        txtZoom.Text = "100%"
    End Sub

    Private Sub miZoom150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom150.Click
        txtZoom.Text = "150%"
    End Sub

    Private Sub miZoom200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miZoom200.Click
        txtZoom.Text = "200%"
    End Sub

    Private Sub txtZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZoom.Click

    End Sub

    ''' <summary>
    ''' Turns the typed or preset text into ZoomRatio and applies it. Example: "150%" is trimmed,
    ''' loses its "%", parses to 150 and becomes 1.5, which checks miZoom150.
    ''' </summary>
    Private Sub txtZoom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZoom.TextChanged
        Dim TempText As String
        TempText = txtZoom.Text.Trim
        ' An emptied box counts as 100%, so clearing it gives a ratio of 1.
        If TempText.Length = 0 Then TempText = "100"
        ' Only one trailing percent sign is removed, so "150%%" still fails to parse.
        If TempText.EndsWith("%") Then TempText = TempText.Substring(0, TempText.Length - 1)
        ' The parse uses the current culture. On failure the check marks, picture size and repaint
        ' are all skipped.
        If Single.TryParse(TempText, ZoomRatio) Then
            ' The box holds a percentage while ZoomRatio is a factor, so 75 becomes 0.75.
            ZoomRatio = ZoomRatio / 100
            SetZoomCheck()
            SetPictureSize()
            pnlPaper.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Saves the current layout string. An existing definition (ActiveID above zero) has its
    ''' Description replaced; otherwise a new row is added. Either way, the Update call at the end
    ''' writes dsDefinition back to the database.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If ActiveID > 0 Then
            dsDefinition.FindByID(ActiveID).Description = FormDefinition
        Else
            Dim Des As String = ""
            ' The new row's description is a fixed Persian text chosen by the factor type of
            ' MainRow. Three order-related types share one text, and a type not listed here leaves
            ' Des empty.
            Select Case MainRow.Type
                Case FactorType.Sell
                    Des = "فرمت فاكتور فروش"
                Case FactorType.سایر_فروش
                    Des = "فرمت فاكتور سایر فروش‌ها"
                Case FactorType.ReturnFactor
                    Des = "فرمت برگشت از فروش"
                Case FactorType.Pish
                    Des = "فرمت پیش فاكتور"
                Case AccTypes.FactorType.سفارش_بازاریاب
                    Des = "فرمت فاکتور سفارشات"
                Case AccTypes.FactorType.سفارش_فروش
                    Des = "فرمت فاکتور سفارشات"
                Case AccTypes.FactorType.FakeFactor
                    Des = "فرمت فاکتور سفارشات"
                Case AccTypes.FactorType.Buy
                    Des = "فرمت فاکتور خرید"

            End Select
            ' A5 layouts get " A5" appended, so the two paper variants of one factor type can be
            ' told apart.
            If DefineTypeAdd = AccTypes.DefineTypeAdd.A5 Then
                Des = Des & " A5"
            End If
            ' The row ID is DefineType plus DefineTypeAdd, so each factor type and paper variant
            ' gets its own ID; the layout string goes in as the fourth value.
            dsDefinition.AddSmallListsRow(DefineType + DefineTypeAdd, Des, DefineType, FormDefinition)
        End If
        SharedData.daSmallLists.Update(dsDefinition)
    End Sub
    ''' <summary>
    ''' Opens the shared FontDialog on the given font and, on OK, writes the chosen font back
    ''' through the ByRef argument. VB copies a ByRef argument back even when the caller passes a
    ''' property, so ActiveFactor is updated in every case; on Cancel the font is left as it was.
    ''' </summary>
    Private Sub SelectFont(ByRef fnt As Font)
        FontSelect.AllowVerticalFonts = False
        FontSelect.FontMustExist = True
        FontSelect.MaxSize = 400
        FontSelect.MinSize = 4
        FontSelect.ScriptsOnly = True
        FontSelect.ShowColor = False
        ' Sizes are held to 4 to 400, vertical fonts are hidden and colour is not offered, since
        ' the layout stores no font colour.
        FontSelect.Font = fnt
        ' Me.Refresh repaints the form so the preview shows the new font at once.
        If FontSelect.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            fnt = FontSelect.Font
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Each font menu item passes one of ActiveFactor's fonts to SelectFont, which replaces it in
    ''' place.
    ''' </summary>
    Private Sub miFontTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontTitle.Click
        SelectFont(ActiveFactor.TitleFont)
    End Sub

    Private Sub miFontLable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontLable.Click
        SelectFont(ActiveFactor.LableFont)
    End Sub

    Private Sub miFontValue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontValue.Click
        SelectFont(ActiveFactor.ValueFont)
    End Sub

    Private Sub miFontVerticalTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontVerticalTitle.Click
        SelectFont(ActiveFactor.VerticalTitleFont)
    End Sub

    Private Sub miFontSellerName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontSellerName.Click
        SelectFont(ActiveFactor.SellerNameFont)
    End Sub

    Private Sub miFontBuyerName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontBuyerName.Click
        SelectFont(ActiveFactor.BuyerNameFont)
    End Sub

    Private Sub miFontDetailTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontDetailTitle.Click
        SelectFont(ActiveFactor.DetailTitleFont)
    End Sub

    Private Sub miFontDetailText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontDetailText.Click
        SelectFont(ActiveFactor.DetailTextFont)
    End Sub

    Private Sub miFontDetailDigit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontDetailDigit.Click
        SelectFont(ActiveFactor.DetailDigitFont)
    End Sub

    Private Sub miFontSummaryText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontSummaryText.Click
        SelectFont(ActiveFactor.SummaryTextFont)
    End Sub

    Private Sub miFontSummaryDigit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontSummaryDigit.Click
        SelectFont(ActiveFactor.SummaryDigitFont)
    End Sub

    Private Sub miFontPayableText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontPayableText.Click
        SelectFont(ActiveFactor.PayableTextFont)
    End Sub

    Private Sub miFontPayableDigit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontPayableDigit.Click
        SelectFont(ActiveFactor.PayableDigitFont)
    End Sub

    Private Sub miFontPayableAlphabet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontPayableAlphabet.Click
        SelectFont(ActiveFactor.PayableAlphabetFont)
    End Sub

    Private Sub miFontDescriptionlbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontDescriptionlbl.Click
        SelectFont(ActiveFactor.DescriptionLblFont)
    End Sub

    Private Sub miFontDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFontDescription.Click
        SelectFont(ActiveFactor.DescriptionFont)
    End Sub

    ''' <summary>
    ''' Packs a rectangle as X;Y;Width;Height, for example "121;0;20;5". The semicolons keep it a
    ''' single field of the comma-separated FormDefinition string.
    ''' </summary>
    Private Function RectToStr(ByVal Rec As Rectangle) As String
        Return Rec.X.ToString & ";" & Rec.Y.ToString & ";" & Rec.Width.ToString & ";" & Rec.Height.ToString
    End Function
    ''' <summary>
    ''' Inverse of RectToStr. It fills the ByRef rectangle one field at a time and returns False on
    ''' a bad number or when fewer than four parts are present (the out-of-range index is caught
    ''' too). Fields parsed before the failure keep their new values.
    ''' </summary>
    Private Function StrToRect(ByVal Str As String, ByRef Rec As Rectangle) As Boolean
        Dim csv() As String = Str.Split(";")
        Try
            Rec.X = Integer.Parse(csv(0))
            Rec.Y = Integer.Parse(csv(1))
            Rec.Width = Integer.Parse(csv(2))
            Rec.Height = Integer.Parse(csv(3))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Inverse of StrToFont: name;size;style;unit;charset. The size is written with the current
    ''' culture's decimal separator. A combined style such as "Bold, Italic" holds a comma, so it
    ''' alone is written as its number, which StrToFont reads as well.
    ''' </summary>
    Private Function FontToStr(ByVal fnt As Font) As String
        ' A combined style is written as its number: Bold (1) with Italic (2) becomes "3", which
        ' Enum.Parse in StrToFont accepts just like a name.
        Return fnt.Name & ";" & fnt.Size.ToString &
                ";" & IIf(fnt.Style.ToString.Contains(","), CInt(fnt.Style).ToString, fnt.Style.ToString) & ";" & fnt.Unit.ToString & ";" & fnt.GdiCharSet.ToString
    End Function
    ''' <summary>
    ''' Builds a font from name;size;style;unit;charset. A malformed part throws, and the
    ''' FormDefinition setter catches that.
    ''' </summary>
    Private Function StrToFont(ByVal Str As String) As Font
        Dim csv() As String = Str.Split(";")
        ' Both "." and "/" are turned into the current culture's decimal separator before CType
        ' parses the size, so a size written under either separator loads under any culture.
        csv(1) = csv(1).Replace(".", Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        csv(1) = csv(1).Replace("/", Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)

        ' Enum.Parse takes either a member name such as "Bold" or a number such as "3", which
        ' covers both forms that FontToStr writes.
        Return New Font(csv(0), _
                        CType(csv(1), Single), _
                        CType([Enum].Parse(GetType(FontStyle), csv(2)), FontStyle), _
                        CType([Enum].Parse(GetType(GraphicsUnit), csv(3)), GraphicsUnit), _
                        CType(csv(4), Byte))
    End Function
    ''' <summary>
    ''' The field order below is the file format: the setter reads every value by its index, so a
    ''' field may only be added at the end, with a matching length check in the setter.
    ''' </summary>
    Public Property FormDefinition() As String
        Get
            With ActiveFactor
                ' Index map: 0 ShowFlag, 1-37 header rectangles, 38-45 heights and widths, 46-60
                ' summary and sign areas, 61-76 fonts, 77 empty, 78 FactorImage, 79-88 extra
                ' totals, 89-90 paper size, 91-128 later fields. The trailing comma leaves an
                ' empty 130th element.
                Return .ShowFlag.ToString & "," & RectToStr(.Margin) & "," & RectToStr(.LogoLoc) & "," & RectToStr(.TitleLoc) & "," & RectToStr(.NumberLblLoc) & "," & RectToStr(.NumberLoc) & "," & _
                        RectToStr(.DateLblLoc) & "," & RectToStr(.DateLoc) & "," & RectToStr(.SellerLoc) & "," & RectToStr(.SellerTitleLoc) & "," & RectToStr(.SellerFinancialCodeLblLoc) & "," & RectToStr(.SellerFinancialCodeLoc) & "," & _
                        RectToStr(.SellerAddressLblLoc) & "," & RectToStr(.SellerAddressLoc) & "," & RectToStr(.SellerTelLblLoc) & "," & RectToStr(.SellerTelLoc) & "," & RectToStr(.SellerFaxLblLoc) & "," & RectToStr(.SellerFaxLoc) & "," & _
                        RectToStr(.SellerEmailLblLoc) & "," & RectToStr(.SellerEmailLoc) & "," & RectToStr(.SellerWebLblLoc) & "," & RectToStr(.SellerWebLoc) & "," & RectToStr(.BuyerLoc) & "," & RectToStr(.BuyerTitleLblLoc) & "," & _
                        RectToStr(.BuyerTitleLoc) & "," & RectToStr(.BuyerFinancialCodeLblLoc) & "," & RectToStr(.BuyerFinancialCodeLoc) & "," & RectToStr(.BuyerAddressLblLoc) & "," & RectToStr(.BuyerAddressLoc) & "," & RectToStr(.BuyerTelLblLoc) & "," & _
                        RectToStr(.BuyerTelLoc) & "," & RectToStr(.BuyerFaxLblLoc) & "," & RectToStr(.BuyerFaxLoc) & "," & RectToStr(.BuyerEmailLblLoc) & "," & RectToStr(.BuyerEmailLoc) & "," & RectToStr(.BuyerWebLblLoc) & "," & _
                        RectToStr(.BuyerWebLoc) & "," & RectToStr(.DetailLoc) & "," & .DetailTitleHeight.ToString & "," & .ItemHeight.ToString & "," & .TotalPriceWidth.ToString & "," & .NetPriceWidth.ToString & "," & .UnitWidth.ToString & "," & _
                        .ValueWidth.ToString & "," & .DescriptionWidth.ToString & "," & .CodeWidth.ToString & "," & RectToStr(.SummaryLoc) & "," & .SumWidth.ToString & "," & RectToStr(.SumLblLoc) & "," & RectToStr(.SumLoc) & "," & _
                        RectToStr(.DiscontLblLoc) & "," & RectToStr(.DiscontLoc) & "," & RectToStr(.PayableLblLoc) & "," & RectToStr(.PayableLoc) & "," & RectToStr(.SellTypeLblLoc) & "," & RectToStr(.SellTypeLoc) & "," & RectToStr(.PayableAlphabetLoc) & "," & RectToStr(.DescriptionLblLoc) & "," & _
                        RectToStr(.DescriptionLoc) & "," & RectToStr(.SellerSignLoc) & "," & RectToStr(.BuyerSignLoc) & "," & _
                       FontToStr(.TitleFont) & "," & FontToStr(.LableFont) & "," & _
                        FontToStr(.ValueFont) & "," & FontToStr(.VerticalTitleFont) & "," & FontToStr(.SellerNameFont) & "," & FontToStr(.BuyerNameFont) & "," & FontToStr(.DetailTitleFont) & "," & FontToStr(.DetailTextFont) & "," & _
                        FontToStr(.DetailDigitFont) & "," & FontToStr(.SummaryTextFont) & "," & FontToStr(.SummaryDigitFont) & "," & FontToStr(.PayableTextFont) & "," & FontToStr(.PayableDigitFont) & "," & FontToStr(.PayableAlphabetFont) & "," & _
                        FontToStr(.DescriptionLblFont) & "," & FontToStr(.DescriptionFont) & "," & "," & .FactorImage & "," & _
                        RectToStr(.AvarezLblLoc) & "," & RectToStr(.AvarezLoc) & "," & _
                        RectToStr(.HamlLblLoc) & "," & RectToStr(.HamlLoc) & "," & _
                        .GrandTotalWidth.ToString & "," & .MaliatAvarezWidth.ToString & "," & .DiscontTotalWidth.ToString & "," & .DiscontWidth.ToString & "," & _
                        RectToStr(.DiscontTotalLblLoc) & "," & RectToStr(.DiscontTotalLoc) & "," & _
                        Paper.Width.ToString & "," & Paper.Height.ToString & "," & _
                        .ZowjKolWidth.ToString & "," & .ZowjInUnitLineWidth.ToString & "," & .WidthWidth.ToString & "," & .LenghtWidth.ToString & "," & .HeighWidth.ToString & "," & _
                        RectToStr(.SellerShenasLblLoc) & "," & RectToStr(.SellerShenasLoc) & "," & RectToStr(.SellerPostiLblLoc) & "," & RectToStr(.SellerPostiLoc) & "," & _
                         RectToStr(.BuyerShenasLblLoc) & "," & RectToStr(.BuyerShenasLoc) & "," & RectToStr(.BuyerPostiLblLoc) & "," & RectToStr(.BuyerPostiLoc) & "," & _
                         RectToStr(.SellerTitleLblLoc) & "," & _
                        RectToStr(.ValueSumLoc) & "," & _
                        .SellerBackground.Color.ToArgb.ToString & "," & .DateSeparator & "," & .PrintCentury.ToString & "," & RectToStr(.PrePayLblLoc) & "," & RectToStr(.PrePayLoc) & "," & _
                        .EvenBackground.Color.ToArgb.ToString & "," & .PrintFormat.ToString & "," & _
                        RectToStr(.TaxStatusLblLoc) & "," & RectToStr(.TaxStatusLoc) & "," & RectToStr(.TaxidLblLoc) & "," & RectToStr(.TaxidLoc) & "," & _
                        RectToStr(.IrTaxidLblLoc) & "," & RectToStr(.IrTaxidLoc) & "," & RectToStr(.IrTaxNumLblLoc) & "," & RectToStr(.IrTaxNumLoc) & "," & _
                        RectToStr(.TaxRefLblLoc) & "," & RectToStr(.TaxRefLoc) & "," & RectToStr(.TaxFormTypeLblLoc) & "," & RectToStr(.TaxFormTypeLoc) & "," & _
                        RectToStr(.TolidAzLblLoc) & "," & RectToStr(.TolidAzLoc) & "," & RectToStr(.TolidLblLoc) & "," & RectToStr(.TolidLoc) & ","
            End With
        End Get
        Set(ByVal value As String)
            ' The text is passed through ReversNumFromStandardText before it is split, so digits
            ' are in the form the Integer and Single parsers below expect.
            Dim csv As String() = FenletorLib.Language.ReversNumFromStandardText(value).Split(",")
            ' Strings with too few fields are ignored as a whole, and ActiveFactor keeps its
            ' current layout.
            If csv.Length >= 76 Then
                With ActiveFactor
                    ' One Try covers every field. The first failure stops loading at that point,
                    ' so fields already assigned keep their new values and the rest keep their old
                    ' ones.
                    Try
                        .ShowFlag = Integer.Parse(csv(0))
                        StrToRect(csv(1), .Margin)
                        StrToRect(csv(2), .LogoLoc)
                        StrToRect(csv(3), .TitleLoc)
                        StrToRect(csv(4), .NumberLblLoc)
                        StrToRect(csv(5), .NumberLoc)
                        StrToRect(csv(6), .DateLblLoc)
                        StrToRect(csv(7), .DateLoc)
                        StrToRect(csv(8), .SellerLoc)
                        StrToRect(csv(9), .SellerTitleLoc)
                        StrToRect(csv(10), .SellerFinancialCodeLblLoc)
                        StrToRect(csv(11), .SellerFinancialCodeLoc)
                        StrToRect(csv(12), .SellerAddressLblLoc)
                        StrToRect(csv(13), .SellerAddressLoc)
                        StrToRect(csv(14), .SellerTelLblLoc)
                        StrToRect(csv(15), .SellerTelLoc)
                        StrToRect(csv(16), .SellerFaxLblLoc)
                        StrToRect(csv(17), .SellerFaxLoc)
                        StrToRect(csv(18), .SellerEmailLblLoc)
                        StrToRect(csv(19), .SellerEmailLoc)
                        StrToRect(csv(20), .SellerWebLblLoc)
                        StrToRect(csv(21), .SellerWebLoc)
                        StrToRect(csv(22), .BuyerLoc)
                        StrToRect(csv(23), .BuyerTitleLblLoc)
                        StrToRect(csv(24), .BuyerTitleLoc)
                        StrToRect(csv(25), .BuyerFinancialCodeLblLoc)
                        StrToRect(csv(26), .BuyerFinancialCodeLoc)
                        StrToRect(csv(27), .BuyerAddressLblLoc)
                        StrToRect(csv(28), .BuyerAddressLoc)
                        StrToRect(csv(29), .BuyerTelLblLoc)
                        StrToRect(csv(30), .BuyerTelLoc)
                        StrToRect(csv(31), .BuyerFaxLblLoc)
                        StrToRect(csv(32), .BuyerFaxLoc)
                        StrToRect(csv(33), .BuyerEmailLblLoc)
                        StrToRect(csv(34), .BuyerEmailLoc)
                        StrToRect(csv(35), .BuyerWebLblLoc)
                        StrToRect(csv(36), .BuyerWebLoc)
                        StrToRect(csv(37), .DetailLoc)
                        .DetailTitleHeight = Integer.Parse(csv(38))
                        .ItemHeight = Integer.Parse(csv(39))
                        .TotalPriceWidth = Integer.Parse(csv(40))
                        .NetPriceWidth = Integer.Parse(csv(41))
                        .UnitWidth = Integer.Parse(csv(42))
                        .ValueWidth = Integer.Parse(csv(43))
                        .DescriptionWidth = Integer.Parse(csv(44))
                        .CodeWidth = Integer.Parse(csv(45))

                        StrToRect(csv(46), .SummaryLoc)
                        .SumWidth = Integer.Parse(csv(47))
                        StrToRect(csv(48), .SumLblLoc)
                        StrToRect(csv(49), .SumLoc)
                        StrToRect(csv(50), .DiscontLblLoc)
                        StrToRect(csv(51), .DiscontLoc)
                        StrToRect(csv(52), .PayableLblLoc)
                        StrToRect(csv(53), .PayableLoc)
                        StrToRect(csv(54), .SellTypeLblLoc)
                        StrToRect(csv(55), .SellTypeLoc)
                        StrToRect(csv(56), .PayableAlphabetLoc)
                        StrToRect(csv(57), .DescriptionLblLoc)
                        StrToRect(csv(58), .DescriptionLoc)
                        StrToRect(csv(59), .SellerSignLoc)
                        StrToRect(csv(60), .BuyerSignLoc)
                        ' The fonts occupy indexes 61 to 76 in the order FontToStr wrote them.
                        ' Indexes 77 (always empty) and 78 (FactorImage) are not read back.
                        .TitleFont = StrToFont(csv(61))
                        .LableFont = StrToFont(csv(62))
                        .ValueFont = StrToFont(csv(63))
                        .VerticalTitleFont = StrToFont(csv(64))
                        .SellerNameFont = StrToFont(csv(65))
                        .BuyerNameFont = StrToFont(csv(66))
                        .DetailTitleFont = StrToFont(csv(67))
                        .DetailTextFont = StrToFont(csv(68))
                        .DetailDigitFont = StrToFont(csv(69))
                        .SummaryTextFont = StrToFont(csv(70))
                        .SummaryDigitFont = StrToFont(csv(71))
                        .PayableTextFont = StrToFont(csv(72))
                        .PayableDigitFont = StrToFont(csv(73))
                        .PayableAlphabetFont = StrToFont(csv(74))
                        .DescriptionLblFont = StrToFont(csv(75))
                        .DescriptionFont = StrToFont(csv(76))
                        ' Each later group is read only when the string reaches its highest index,
                        ' so shorter strings from older layouts still load, and any field they
                        ' lack keeps its current value.
                        If csv.Length > 82 Then
                            StrToRect(csv(79), .AvarezLblLoc)
                            StrToRect(csv(80), .AvarezLoc)
                            StrToRect(csv(81), .HamlLblLoc)
                            StrToRect(csv(82), .HamlLoc)
                        End If
                        If csv.Length > 88 Then
                            .GrandTotalWidth = Integer.Parse(csv(83))
                            .MaliatAvarezWidth = Integer.Parse(csv(84))
                            .DiscontTotalWidth = Integer.Parse(csv(85))
                            .DiscontWidth = Integer.Parse(csv(86))
                            StrToRect(csv(87), .DiscontTotalLblLoc)
                            StrToRect(csv(88), .DiscontTotalLoc)
                        End If
                        If csv.Length > 90 Then
                            Paper.Width = Integer.Parse(csv(89))
                            Paper.Height = Integer.Parse(csv(90))
                        End If
                        If csv.Length > 95 Then
                            .ZowjKolWidth = Integer.Parse(csv(91))
                            .ZowjInUnitLineWidth = Integer.Parse(csv(92))
                            .WidthWidth = Integer.Parse(csv(93))
                            .LenghtWidth = Integer.Parse(csv(94))
                            .HeighWidth = Integer.Parse(csv(95))
                        End If
                        If csv.Length > 103 Then
                            StrToRect(csv(96), .SellerShenasLblLoc)
                            StrToRect(csv(97), .SellerShenasLoc)
                            StrToRect(csv(98), .SellerPostiLblLoc)
                            StrToRect(csv(99), .SellerPostiLoc)
                            StrToRect(csv(100), .BuyerShenasLblLoc)
                            StrToRect(csv(101), .BuyerShenasLoc)
                            StrToRect(csv(102), .BuyerPostiLblLoc)
                            StrToRect(csv(103), .BuyerPostiLoc)
                        End If
                        If csv.Length > 104 Then
                            StrToRect(csv(104), .SellerTitleLblLoc)
                        End If
                        If csv.Length > 105 Then
                            StrToRect(csv(105), .ValueSumLoc)
                        End If
                        ' The brushes must exist before their Color is set from indexes 106 and
                        ' 111. Missing ones get AliceBlue and Lavender, which also stay as the
                        ' colours when the string carries none.
                        If .SellerBackground Is Nothing Then
                            .SellerBackground = New SolidBrush(Color.AliceBlue)
                        End If
                        If .EvenBackground Is Nothing Then
                            .EvenBackground = New SolidBrush(Color.Lavender)
                        End If

                        ' Colours are stored as signed ARGB integers from Color.ToArgb, so
                        ' Color.FromArgb restores them exactly, alpha included.
                        If csv.Length > 106 Then
                            .SellerBackground.Color = Color.FromArgb(Integer.Parse(csv(106)))
                        End If
                        If csv.Length > 107 Then
                            .DateSeparator = csv(107)
                        End If
                        If csv.Length > 108 Then
                            .PrintCentury = Boolean.Parse(csv(108))
                        End If
                        If csv.Length > 109 Then
                            StrToRect(csv(109), .PrePayLblLoc)
                            StrToRect(csv(110), .PrePayLoc)
                        End If
                        If csv.Length > 111 Then
                            .EvenBackground.Color = Color.FromArgb(Integer.Parse(csv(111)))
                            .PrintFormat = Integer.Parse(csv(112))
                        End If

                        ' The tax and producer block is the newest group; when it is present, all
                        ' sixteen rectangles are read from it.
                        If csv.Length > 113 Then
                            StrToRect(csv(113), .TaxStatusLblLoc)
                            StrToRect(csv(114), .TaxStatusLoc)
                            StrToRect(csv(115), .TaxidLblLoc)
                            StrToRect(csv(116), .TaxidLoc)
                            StrToRect(csv(117), .IrTaxidLblLoc)
                            StrToRect(csv(118), .IrTaxidLoc)
                            StrToRect(csv(119), .IrTaxNumLblLoc)
                            StrToRect(csv(120), .IrTaxNumLoc)
                            StrToRect(csv(121), .TaxRefLblLoc)
                            StrToRect(csv(122), .TaxRefLoc)
                            StrToRect(csv(123), .TaxFormTypeLblLoc)
                            StrToRect(csv(124), .TaxFormTypeLoc)
                            StrToRect(csv(125), .TolidAzLblLoc)
                            StrToRect(csv(126), .TolidAzLoc)
                            StrToRect(csv(127), .TolidLblLoc)
                            StrToRect(csv(128), .TolidLoc)
                        Else
                            ' Without the block, five label/value pairs get default rows 5 units
                            ' apart from y=0 to y=20. Each label starts at x=121 and each 21-wide
                            ' value starts at x=100, so the value ends where its label begins. The
                            ' TaxFormType and Tolid rectangles keep their current values.
                            .TaxStatusLblLoc = New Rectangle(121, 0, 20, 5)
                            .TaxStatusLoc = New Rectangle(100, 0, 21, 5)
                            .TaxidLblLoc = New Rectangle(121, 5, 20, 5)
                            .TaxidLoc = New Rectangle(100, 5, 21, 5)
                            .IrTaxidLblLoc = New Rectangle(121, 10, 20, 5)
                            .IrTaxidLoc = New Rectangle(100, 10, 21, 5)
                            .IrTaxNumLblLoc = New Rectangle(121, 15, 20, 5)
                            .IrTaxNumLoc = New Rectangle(100, 15, 21, 5)
                            .TaxRefLblLoc = New Rectangle(121, 20, 20, 5)
                            .TaxRefLoc = New Rectangle(100, 20, 21, 5)
                        End If

                        ' Images are never taken from the string: they always come from the
                        ' application's factor configuration, and FactorImage is reset to an empty
                        ' string.
                        .LogoImg = SharedData.AppConfig.Factor.FactorLogoImg
                        .HeaderImg = SharedData.AppConfig.Factor.HeaderImg
                        .BuyerSignImg = SharedData.AppConfig.Factor.BuyerSignImg
                        .SellerSignImg = SharedData.AppConfig.Factor.SellerSignImg
                        .FactorImage = ""
                        .WatermarkImg = SharedData.AppConfig.Factor.WatermarkImg
                    Catch ex As Exception
                        ' A parse error is shown to the user instead of being thrown, and the
                        ' layout stays partly loaded as described above.
                        FenletorLib.azExceptionShow.Show(ex, "", "")
                    End Try
                End With

            End If
        End Set
    End Property
End Class
