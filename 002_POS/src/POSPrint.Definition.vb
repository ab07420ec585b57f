' Part of the POSPrint form, holding the receipt layout in the shared ActivePOS record together
' with Paper, which carries the paper width and height. The FormDefinition property turns that
' layout into one comma-separated string and parses such a string back into it. RectToStr,
' StrToRect, FontToStr and StrToFont handle the semicolon-separated sub-fields inside that string.
' Menu handlers change fonts, margins or the whole layout in place and then repaint. RowComparer
' orders detail rows by their view's sort expression, and POSPrintFlags holds the bits that switch
' receipt parts on or off.
Imports System.Drawing.Printing
Imports FenletorLib
Imports FenletorTools

Partial Public Class POSPrint
    Inherits AccWin.AccTools.BaseForm

    ''' <summary>
    ''' Each font menu item passes the matching font of ActivePOS to SelectFont, so the five
    ''' handlers below differ only in which font they pass.
    ''' </summary>
    Private Sub miFontDescription_Click(sender As Object, e As EventArgs) Handles miFontDescription.Click
        SelectFont(ActivePOS.DescriptionFont)
    End Sub

    Private Sub miFontNote1_Click(sender As Object, e As EventArgs) Handles miFontNote1.Click
        SelectFont(ActivePOS.Note1Font)
    End Sub

    Private Sub miFontNote2_Click(sender As Object, e As EventArgs) Handles miFontNote2.Click
        SelectFont(ActivePOS.Note2Font)
    End Sub

    Private Sub miFontNote3_Click(sender As Object, e As EventArgs) Handles miFontNote3.Click
        SelectFont(ActivePOS.Note3Font)
    End Sub

    Private Sub miFontNoteEnd_Click(sender As Object, e As EventArgs) Handles miFontNoteEnd.Click
        SelectFont(ActivePOS.NoteEndFont)
    End Sub

    ''' <summary>
    ''' Writes X;Y;Width;Height with semicolons so the result sits as a single field inside the
    ''' comma-separated FormDefinition string. For example, a rectangle at 10,20 sized 100 by 15
    ''' becomes "10;20;100;15".
    ''' </summary>
    Private Function RectToStr(Rec As Rectangle) As String
        Return Rec.X.ToString & ";" & Rec.Y.ToString & ";" & Rec.Width.ToString & ";" & Rec.Height.ToString
    End Function

    ''' <summary>
    ''' Parses the X;Y;Width;Height form written by RectToStr into Rec and returns False on bad
    ''' input instead of throwing. Fewer than four parts raise an index error, and any unparsable
    ''' part raises a format error, and both are caught below.
    ''' </summary>
    Private Function StrToRect(Str As String, ByRef Rec As Rectangle) As Boolean
        Dim items As String() = Str.Split(";")
        Try
            ' The fields are assigned one at a time, so a failure stops part way. For "5;7;x;3", X
            ' and Y become 5 and 7 while Width and Height keep the values Rec had before the call.
            Rec.X = Integer.Parse(items(0))
            Rec.Y = Integer.Parse(items(1))
            Rec.Width = Integer.Parse(items(2))
            Rec.Height = Integer.Parse(items(3))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The order is name;size;style;unit;charset, with style written as its number and unit as
    ''' its enum name. For example, a 9-point regular font measured in points with charset 1
    ''' becomes "&lt;name&gt;;9;0;Point;1".
    ''' </summary>
    Private Function FontToStr(fnt As Font) As String
        Return fnt.Name & ";" & fnt.Size.ToString & ";" & CInt(fnt.Style).ToString & ";" & fnt.Unit.ToString() & ";" & fnt.GdiCharSet.ToString
    End Function

    ''' <summary>
    ''' Reverses FontToStr. The name field must not contain ';' here, nor ',' in FormDefinition, or
    ''' every later field shifts position.
    ''' </summary>
    Private Function StrToFont(Str As String) As Font
        Dim items As String() = Str.Split(";")
        ' The style field is numeric, and Enum.Parse accepts a numeric string. The unit field is
        ' an enum name such as "Point". The size and charset strings are converted implicitly to
        ' the numeric types the Font constructor takes, and a bad value throws to the caller.
        Return New Font(items(0), items(1), CInt([Enum].Parse(GetType(FontStyle), items(2))), CInt([Enum].Parse(GetType(GraphicsUnit), items(3))), items(4))
    End Function

    ''' <summary>
    ''' Names the receipt elements that can be singled out on the form, plus None and Margin. The
    ''' values run from 0 in declaration order.
    ''' </summary>
    Public Enum ActiveItems
        None
        Margin
        Logo
        SelectName
        NumberLbl
        Number
        DateOfLbl
        DateOf
        DebitLbl
        Debit
        TimeLbl
        Time
        TitleItems
        BuyerTitleLbl
        BuyerTitle
        DetailTitleHeight
        ItemHeight
        TotalPriceLine
        NetPriceLine
        UnitLine
        ValueLine
        TitleLine
        Summary
        SumLine
        SumLbl
        Sum
        DiscontLbl
        Discont
        PayPosLbl
        PayPos
        PayableLbl
        Payable
        PayableAlphabet
        DescriptionLbl
        Description
        Note1
        Note2
        Note3
        NoteEnd
    End Enum

    ''' <summary>
    ''' The layout record behind ActivePOS. It is a structure, so copying it copies the rectangles
    ''' and integers, but the Font fields in both copies still refer to the same Font objects.
    ''' </summary>
    Public Structure POSDefinitionType
        ''' <summary>
        ''' A bitwise combination of POSPrintFlags choosing which parts of the receipt are shown.
        ''' </summary>
        Public ShowFlag As POSPrintFlags
        Public Margin As Rectangle

        Public LogoLoc As Rectangle
        Public SellerNameLoc As Rectangle
        Public NumberLblLoc As Rectangle
        Public NumberLoc As Rectangle
        Public DateLblLoc As Rectangle
        Public DateLoc As Rectangle
        Public DebitLblLoc As Rectangle
        Public DebitLoc As Rectangle
        Public TimeLblLoc As Rectangle
        Public TimeLoc As Rectangle
        Public BuyerTitleLblLoc As Rectangle
        Public BuyerTitleLoc As Rectangle

        ''' <summary>
        ''' DetailLoc is the item table's area, and the height and width fields below size its title
        ''' row, each item row and each column.
        ''' </summary>
        Public DetailLoc As Rectangle
        Public DetailTitleHeight As Integer
        Public ItemHeight As Integer

        Public TotalPriceWidth As Integer
        Public NetPriceWidth As Integer
        Public UnitWidth As Integer

        Public ValueWidth As Integer
        Public TitleWidth As Integer
        Public CodeWidth As Integer

        Public SummaryLoc As Rectangle
        Public SumWidth As Integer
        Public SumLblLoc As Rectangle
        Public SumLoc As Rectangle
        Public PayPosLblLoc As Rectangle
        Public PayPosLoc As Rectangle
        Public DiscontLblLoc As Rectangle
        Public DiscontLoc As Rectangle
        Public PayableLblLoc As Rectangle
        Public PayableLoc As Rectangle
        Public PayableAlphabetLoc As Rectangle

        Public DescriptionLblLoc As Rectangle
        Public DescriptionLoc As Rectangle
        Public Note1Loc As Rectangle
        Public Note2Loc As Rectangle
        Public Note3Loc As Rectangle
        Public NoteEndLoc As Rectangle

        ''' <summary>
        ''' The fonts are written by FontToStr and read by StrToFont in exactly this declaration
        ''' order, at positions 40 to 58 of FormDefinition.
        ''' </summary>
        Public TitleFont As Font
        Public LableFont As Font
        Public ValueFont As Font
        Public SellerNameFont As Font
        Public BuyerNameFont As Font
        Public DetailTitleFont As Font
        Public DetailTextFont As Font
        Public DetailDigitFont As Font
        Public SummaryTextFont As Font
        Public SummaryDigitFont As Font
        Public PayableTextFont As Font
        Public PayableDigitFont As Font
        Public PayableAlphabetFont As Font
        Public DescriptionLblFont As Font
        Public DescriptionFont As Font
        Public Note1Font As Font
        Public Note2Font As Font
        Public Note3Font As Font
        Public NoteEndFont As Font
        ''' <summary>
        ''' Written as plain text into FormDefinition, so a path containing a comma would shift the
        ''' fields after it.
        ''' </summary>
        Public LogoFile As String
    End Structure

    ''' <summary>
    ''' The string has 62 comma-separated fields. Field 0 is the flag value. Fields 1 to 14 are
    ''' rectangles. Fields 15 to 22 are detail heights and column widths. Then come SummaryLoc,
    ''' SumWidth and rectangles up to field 39, fonts in fields 40 to 58, LogoFile in field 59, and
    ''' paper width and height in fields 60 and 61.
    ''' </summary>
    Public Property FormDefinition As String
        Get
            With ActivePOS
                ' The flags are written as their Long value, so ShowLogo Or ShowDate is stored as
                ' "65".
                Return CLng(.ShowFlag).ToString & "," & RectToStr(.Margin) &
                    "," & RectToStr(.LogoLoc) &
                    "," & RectToStr(.SellerNameLoc) &
                    "," & RectToStr(.NumberLblLoc) &
                    "," & RectToStr(.NumberLoc) &
                    "," & RectToStr(.DateLblLoc) &
                    "," & RectToStr(.DateLoc) &
                    "," & RectToStr(.DebitLblLoc) &
                    "," & RectToStr(.DebitLoc) &
                    "," & RectToStr(.TimeLblLoc) &
                    "," & RectToStr(.TimeLoc) &
                    "," & RectToStr(.BuyerTitleLblLoc) &
                    "," & RectToStr(.BuyerTitleLoc) &
                    "," & RectToStr(.DetailLoc) &
                    "," & .DetailTitleHeight.ToString &
                    "," & .ItemHeight.ToString &
                    "," & .TotalPriceWidth.ToString &
                    "," & .NetPriceWidth.ToString &
                    "," & .UnitWidth.ToString &
                    "," & .ValueWidth.ToString &
                    "," & .TitleWidth.ToString &
                    "," & .CodeWidth.ToString &
                    "," & RectToStr(.SummaryLoc) &
                    "," & .SumWidth.ToString &
                    "," & RectToStr(.SumLblLoc) &
                    "," & RectToStr(.SumLoc) &
                    "," & RectToStr(.PayPosLblLoc) &
                    "," & RectToStr(.PayPosLoc) &
                    "," & RectToStr(.DiscontLblLoc) &
                    "," & RectToStr(.DiscontLoc) &
                    "," & RectToStr(.PayableLblLoc) &
                    "," & RectToStr(.PayableLoc) &
                    "," & RectToStr(.PayableAlphabetLoc) &
                    "," & RectToStr(.DescriptionLblLoc) &
                    "," & RectToStr(.DescriptionLoc) &
                    "," & RectToStr(.Note1Loc) &
                    "," & RectToStr(.Note2Loc) &
                    "," & RectToStr(.Note3Loc) &
                    "," & RectToStr(.NoteEndLoc) &
                    "," & FontToStr(.TitleFont) &
                    "," & FontToStr(.LableFont) &
                    "," & FontToStr(.ValueFont) &
                    "," & FontToStr(.SellerNameFont) &
                    "," & FontToStr(.BuyerNameFont) &
                    "," & FontToStr(.DetailTitleFont) &
                    "," & FontToStr(.DetailTextFont) &
                    "," & FontToStr(.DetailDigitFont) &
                    "," & FontToStr(.SummaryTextFont) &
                    "," & FontToStr(.SummaryDigitFont) &
                    "," & FontToStr(.PayableTextFont) &
                    "," & FontToStr(.PayableDigitFont) &
                    "," & FontToStr(.PayableAlphabetFont) &
                    "," & FontToStr(.DescriptionLblFont) &
                    "," & FontToStr(.DescriptionFont) &
                    "," & FontToStr(.Note1Font) &
                    "," & FontToStr(.Note2Font) &
                    "," & FontToStr(.Note3Font) &
                    "," & FontToStr(.NoteEndFont) &
                    "," & .LogoFile &
                    "," & Paper.Width.ToString &
                    "," & Paper.Height.ToString
            End With
        End Get
        Set(v As String)
            ' Defaults are loaded first, so any field that is not reached or not parsed below
            ' keeps its default value instead of stale data.
            LoadDefaults()
            ' Splitting on commas only gives top-level fields, because rectangles and fonts use
            ' ';' inside each field.
            Dim items As String() = v.Split(",")
            With ActivePOS
                Try
                    ' Long.Parse accepts any number, and the cast keeps bits that match no named
                    ' flag.
                    .ShowFlag = CType(Long.Parse(items(0)), POSPrintFlags)
                    ' The Boolean result of StrToRect is ignored. A bad rectangle stays at its
                    ' default, with only the sub-fields before the bad one replaced.
                    StrToRect(items(1), .Margin)
                    StrToRect(items(2), .LogoLoc)
                    StrToRect(items(3), .SellerNameLoc)
                    StrToRect(items(4), .NumberLblLoc)
                    StrToRect(items(5), .NumberLoc)
                    StrToRect(items(6), .DateLblLoc)
                    StrToRect(items(7), .DateLoc)
                    StrToRect(items(8), .DebitLblLoc)
                    StrToRect(items(9), .DebitLoc)
                    StrToRect(items(10), .TimeLblLoc)
                    StrToRect(items(11), .TimeLoc)
                    StrToRect(items(12), .BuyerTitleLblLoc)
                    StrToRect(items(13), .BuyerTitleLoc)
                    StrToRect(items(14), .DetailLoc)
                    ' Plain integers are parsed directly, and a bad value throws and ends parsing
                    ' at this point.
                    .DetailTitleHeight = Integer.Parse(items(15))
                    .ItemHeight = Integer.Parse(items(16))
                    .TotalPriceWidth = Integer.Parse(items(17))
                    .NetPriceWidth = Integer.Parse(items(18))
                    .UnitWidth = Integer.Parse(items(19))
                    .ValueWidth = Integer.Parse(items(20))
                    .TitleWidth = Integer.Parse(items(21))
                    .CodeWidth = Integer.Parse(items(22))
                    StrToRect(items(23), .SummaryLoc)
                    .SumWidth = Integer.Parse(items(24))
                    StrToRect(items(25), .SumLblLoc)
                    StrToRect(items(26), .SumLoc)
                    StrToRect(items(27), .PayPosLblLoc)
                    StrToRect(items(28), .PayPosLoc)
                    StrToRect(items(29), .DiscontLblLoc)
                    StrToRect(items(30), .DiscontLoc)
                    StrToRect(items(31), .PayableLblLoc)
                    StrToRect(items(32), .PayableLoc)
                    StrToRect(items(33), .PayableAlphabetLoc)
                    StrToRect(items(34), .DescriptionLblLoc)
                    StrToRect(items(35), .DescriptionLoc)
                    StrToRect(items(36), .Note1Loc)
                    StrToRect(items(37), .Note2Loc)
                    StrToRect(items(38), .Note3Loc)
                    StrToRect(items(39), .NoteEndLoc)
                    .TitleFont = StrToFont(items(40))
                    .LableFont = StrToFont(items(41))
                    .ValueFont = StrToFont(items(42))
                    .SellerNameFont = StrToFont(items(43))
                    .BuyerNameFont = StrToFont(items(44))
                    .DetailTitleFont = StrToFont(items(45))
                    .DetailTextFont = StrToFont(items(46))
                    .DetailDigitFont = StrToFont(items(47))
                    .SummaryTextFont = StrToFont(items(48))
                    .SummaryDigitFont = StrToFont(items(49))
                    .PayableTextFont = StrToFont(items(50))
                    .PayableDigitFont = StrToFont(items(51))
                    .PayableAlphabetFont = StrToFont(items(52))
                    .DescriptionLblFont = StrToFont(items(53))
                    .DescriptionFont = StrToFont(items(54))
                    .Note1Font = StrToFont(items(55))
                    .Note2Font = StrToFont(items(56))
                    .Note3Font = StrToFont(items(57))
                    .NoteEndFont = StrToFont(items(58))
                    ' The paper size is read from fields 60 and 61, after the logo entry at 59.
                    Paper.Width = Integer.Parse(items(60))
                    Paper.Height = Integer.Parse(items(61))
                Catch ex As Exception
                    ' The error is only shown. Fields parsed before the failure keep their new
                    ' values, and the rest keep the defaults loaded above.
                    azExceptionShow.Show(ex, "", "")
                End Try
            End With
        End Set
    End Property

    ''' <summary>
    ''' Shows a margin dialog that draws the paper scaled by PaperMultiplier and the margins as
    ''' panel padding, then converts the result back to paper units.
    ''' </summary>
    Private Sub miMargins_Click(sender As Object, e As EventArgs) Handles miMargins.Click
        Using DFrm As New PaperMargins
            ' Only the width matters to the dialog, so the height is given as 0.
            DFrm.pnlPaper.Size = (New Size(DFrm.PaperMultiplier * Paper.Width, 0))
            DFrm.txtWidth.Value = Paper.Width
            Try
                DFrm.txtUp.Value = ActivePOS.Margin.Y
                DFrm.txtLeft.Value = ActivePOS.Margin.X
                ' Margin.Right is X + Width, so the right margin is the space left to the paper
                ' edge. For a paper width of 80 with Margin X 5 and Width 70, Right is 75 and the
                ' right margin is 5.
                DFrm.txtRight.Value = Paper.Width - ActivePOS.Margin.Right
                ' The margins are scaled to screen pixels. With a multiplier of 4, the example
                ' above gives left and right padding of 20 on a panel 320 wide.
                DFrm.pnlPaper.Padding = New Padding(Convert.ToInt32(DFrm.PaperMultiplier * DFrm.txtLeft.Value), Convert.ToInt32(DFrm.PaperMultiplier * DFrm.txtUp.Value), Convert.ToInt32(DFrm.PaperMultiplier * DFrm.txtRight.Value), 0)
            Catch ex As Exception
                AccWin.AccTools.Common.ReportErrors(ex, "", True)
                azExceptionShow.Show(ex, "", "")
            End Try
            ' Nothing changes unless the dialog returns OK.
            If DFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The division gives a Double, which is converted implicitly to an integer, so
                ' uneven pixel widths round to the nearest unit.
                Paper.Width = DFrm.pnlPaper.Width / DFrm.PaperMultiplier
                ' The preview is resized for the new paper width before the margins are updated
                ' and the form is repainted.
                SetPictureSize()
                ActivePOS.Margin.X = DFrm.pnlPaper.Padding.Left / DFrm.PaperMultiplier
                ActivePOS.Margin.Y = DFrm.pnlPaper.Padding.Top / DFrm.PaperMultiplier
                ' Width is the panel width minus both paddings. In the example, (320 - (20 + 20))
                ' / 4 = 70, which restores the original margin. Margin.Height is left unchanged.
                ActivePOS.Margin.Width = (DFrm.pnlPaper.Width - (DFrm.pnlPaper.Padding.Right + DFrm.pnlPaper.Padding.Left)) / DFrm.PaperMultiplier
                Me.Refresh()
            End If
        End Using
    End Sub
    ''' <summary>
    ''' After a Yes/No confirmation, replaces the whole layout with the defaults from LoadDefaults,
    ''' then resizes the preview and repaints. Choosing No changes nothing.
    ''' </summary>
    Private Sub miInitialState_Click(sender As Object, e As EventArgs) Handles miInitialState.Click
        If AzMsgBox.Show("آيا مي‌خواهيد همه تغييرات شما در اين فرم از بين بروند؟" & vbCrLf & vbCrLf &
                            "در صورت تاييد نماي ظاهري رسيد فروش به صورت اوليه درمي‌آيد" & vbCrLf,
                            "دقت نماييد", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            LoadDefaults()
            SetPictureSize()
            Me.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Same confirmation and steps as the handler above, but resets to the layout from
    ''' LoadDefaultsType2.
    ''' </summary>
    Private Sub miInitialState2_Click(sender As Object, e As EventArgs) Handles miInitialState2.Click
        If AzMsgBox.Show("آيا مي‌خواهيد همه تغييرات شما در اين فرم از بين بروند؟" & vbCrLf & vbCrLf &
                            "در صورت تاييد نماي ظاهري رسيد فروش به صورت اوليه درمي‌آيد" & vbCrLf,
                            "دقت نماييد", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            LoadDefaultsType2()
            SetPictureSize()
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Shows the new and old scroll values, the scroll type and the orientation of each main panel
    ''' scroll in the status text.
    ''' </summary>
    Private Sub pnlMain_Scroll(sender As Object, e As ScrollEventArgs) Handles pnlMain.Scroll
        tspInfo.Text = " NewValue:" + e.NewValue.ToString + " OldValue:" + e.OldValue.ToString + " Type:" + e.Type.ToString + " Orientation:" + e.ScrollOrientation.ToString
    End Sub

    ''' <summary>
    ''' Orders detail rows the same way as their table's DefaultView sort, so a list of rows can be
    ''' sorted to match the grid.
    ''' </summary>
    Public Class RowComparer
        Inherits Comparer(Of dsPOS.ViwPOSDetailRow)

        Public Overrides Function Compare(param1 As dsPOS.ViwPOSDetailRow, param2 As dsPOS.ViwPOSDetailRow) As Integer
            ' Only param1's table is read, so both rows are assumed to come from the same table.
            ' The match is exact after trimming, so a sort such as "[NetPrice] ASC" or one over
            ' several columns falls through to the ID order.
            Select Case param1.Table.DefaultView.Sort.Trim
                Case "[OrderTitle]"
                    ' String columns compare according to the project's Option Compare setting.
                    ' Each DESC case below swaps the -1 and 1 of its ascending case.
                    If param1.OrderTitle < param2.OrderTitle Then
                        Return -1
                    ElseIf param1.OrderTitle > param2.OrderTitle Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[OrderTitle] DESC"
                    If param1.OrderTitle < param2.OrderTitle Then
                        Return 1
                    ElseIf param1.OrderTitle > param2.OrderTitle Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[OrderCode]"
                    If param1.OrderCode < param2.OrderCode Then
                        Return -1
                    ElseIf param1.OrderCode > param2.OrderCode Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[OrderCode] DESC"
                    If param1.OrderCode < param2.OrderCode Then
                        Return 1
                    ElseIf param1.OrderCode > param2.OrderCode Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[Request]"
                    If param1.Request < param2.Request Then
                        Return -1
                    ElseIf param1.Request > param2.Request Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[Request] DESC"
                    If param1.Request < param2.Request Then
                        Return 1
                    ElseIf param1.Request > param2.Request Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[UnitName]"
                    If param1.UnitName < param2.UnitName Then
                        Return -1
                    ElseIf param1.UnitName > param2.UnitName Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[UnitName] DESC"
                    If param1.UnitName < param2.UnitName Then
                        Return 1
                    ElseIf param1.UnitName > param2.UnitName Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[NetPrice]"
                    If param1.NetPrice < param2.NetPrice Then
                        Return -1
                    ElseIf param1.NetPrice > param2.NetPrice Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[NetPrice] DESC"
                    If param1.NetPrice < param2.NetPrice Then
                        Return 1
                    ElseIf param1.NetPrice > param2.NetPrice Then
                        Return -1
                    Else
                        Return 0
                    End If
                Case "[TotalPrice]"
                    If param1.TotalPrice < param2.TotalPrice Then
                        Return -1
                    ElseIf param1.TotalPrice > param2.TotalPrice Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case "[TotalPrice] DESC"
                    If param1.TotalPrice < param2.TotalPrice Then
                        Return 1
                    ElseIf param1.TotalPrice > param2.TotalPrice Then
                        Return -1
                    Else
                        Return 0
                    End If
                ' Any other sort, including an empty one, orders by ID in ascending order, which
                ' gives a fixed order whatever the view shows.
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
    ''' Each value is a separate bit, so values combine with Or and are tested with And, and
    ''' FormDefinition stores the combined number.
    ''' </summary>
    <Flags()>
    Public Enum POSPrintFlags As Long
        ''' <summary>
        ''' Values 2 to 8 are unused, as are the gaps between the groups below.
        ''' </summary>
        None = 0
        ShowLogo = 1
        ShowSellerName = 16
        ShowFactorNo = 32
        ShowDate = 64
        ShowTime = 128
        ShowDebitName = 256
        '-----
        ShowCode = 256 * 16 '4096
        ShowTitle = 256 * 32 '8192
        '-----
        ShowNetPrice = 256 * 64 '16384
        ShowTotalPrice = 256 * 128 '32768
        ShowRequest = 256 * 256 '65536
        ShowUnit = 256 * 512 '131072
        '-----
        ShowDiscont = 256 * 4096 '1048576
        ShowPayPos = 256 * 8192 '2097152
        ShowPayable = 256 * 16384 '4194304
        ShowAlphaPayable = 256 * 32768 '8388608
        ShowNote1 = 256 * 65536 '16777216
        ShowNote2 = 256 * 131072 '33554432
        ShowNote3 = 256 * 262144 '67108864
        ''' <summary>
        ''' The flag after this one, ShowBuyerName, is 256 * 1048576 = 268435456, which is bit 28.
        ''' </summary>
        ShowNoteEnd = 256 * 524288 '134217728
        '-----
        ShowBuyerName = 256 * 1048576
    End Enum

End Class
