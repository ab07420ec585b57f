' Lets the user nudge and resize the printed fields of ActiveFactor on the paper panel with the
' mouse wheel or the arrow keys, but only while DefineFactor is set. The wheel handler picks the
' target from ActiveItem and passes the stored Rectangle or Integer ByRef to a MoveLocation
' overload. That overload changes it in place by one unit per step, keeps it inside the bounds
' taken from ActiveFactor.Margin, and shows the new value in tspInfo. Group items (Buyer, Seller,
' Summary) move their related fields in the same call, and SetLocations runs after every wheel
' step. The keyboard overloads change one unit per arrow key and mark the key handled. The Paint
' handler redraws through DrawItems, and the Painting flag stops it from running re-entrantly.
Imports AccWin.AccData.AccData
Imports System.Drawing.Imaging
Imports AccWin.AccTools.SharedData
Imports System.Drawing.Drawing2D
Imports AccWin.AccTools

Partial Public Class FactorPrint
    Inherits AccTools.BaseFormRad

#Region "متدهای کنترل موقعیت"

    ''' <summary>
    ''' Applies one wheel step to a rectangle; the keyboard state picks the member: Shift gives
    ''' width, Ctrl gives X, Alt gives height, and no modifier gives Y. Resize False turns the Shift
    ''' and Alt cases into no-ops, so only X and Y can change. Each branch clamps the same way. An
    ''' in-range result is kept. Otherwise the value goes to the Margin limit when the wheel turned
    ''' down (Delta &lt; 0), or to the lower limit when it turned up.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal e As MouseEventArgs, Optional ByVal Resize As Boolean = True)
        If DefineFactor Then
            ' MouseEventArgs carries no modifier keys, so the live keyboard state is read here;
            ' the If order gives Shift priority over Ctrl, and Ctrl over Alt.
            If My.Computer.Keyboard.ShiftKeyDown Then
                If Resize Then
                    ' A standard notch of ±120 gives a step of ±1, and wheel-up shrinks the value.
                    ' The division is floating point, so CInt rounds partial deltas to the nearest
                    ' even number: width 10 with Delta 60 gives CInt(9.5) = 10, no change.
                    Dim temp As Integer = CInt(Loc.Width - (e.Delta / 120))
                    If temp >= 5 AndAlso temp < ActiveFactor.Margin.Width Then
                        Loc.Width = temp
                    ElseIf e.Delta < 0 Then
                        Loc.Width = ActiveFactor.Margin.Width
                    Else
                        Loc.Width = 5
                    End If
                End If
            ElseIf My.Computer.Keyboard.CtrlKeyDown Then
                Dim temp As Integer = CInt(Loc.X - (e.Delta / 120))
                If temp >= 0 AndAlso temp < ActiveFactor.Margin.Width Then
                    Loc.X = temp
                ElseIf e.Delta < 0 Then
                    Loc.X = ActiveFactor.Margin.Width
                Else
                    Loc.X = 0
                End If
            ElseIf My.Computer.Keyboard.AltKeyDown Then
                ' Alt resizes height with a lower bound of 0, while the width branch above stops
                ' at 5.
                If Resize Then
                    Dim temp As Integer = CInt(Loc.Height - (e.Delta / 120))
                    If temp >= 0 AndAlso temp < ActiveFactor.Margin.Height Then
                        Loc.Height = temp
                    ElseIf e.Delta < 0 Then
                        Loc.Height = ActiveFactor.Margin.Height
                    Else
                        Loc.Height = 0
                    End If
                End If
            Else
                ' Plain wheel movement is vertical: wheel-up lowers Y toward the top edge (0), and
                ' wheel-down raises it, up to Margin.Height.
                Dim temp As Integer = CInt(Loc.Y - (e.Delta / 120))
                If temp >= 0 AndAlso temp < ActiveFactor.Margin.Height Then
                    Loc.Y = temp
                ElseIf e.Delta < 0 Then
                    Loc.Y = ActiveFactor.Margin.Height
                Else
                    Loc.Y = 0
                End If
            End If
            ' The rectangle is echoed in the status strip after every step, including steps where
            ' Resize False made no change.
            tspInfo.Text = RectToStr(Loc)
        End If
    End Sub

    ''' <summary>
    ''' Wheel step for a single integer, such as a column width or a row height. Shift checks the
    ''' value against Margin.Width; with no modifier it is checked against Margin.Height. The same
    ''' clamp rule applies: an out-of-range result goes to the limit in the wheel's direction, and
    ''' the lower limit is 0.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal e As MouseEventArgs)
        If DefineFactor Then
            ' Ctrl and Alt are not tested here, so they behave like no modifier and use the height
            ' bound.
            If My.Computer.Keyboard.ShiftKeyDown Then
                Dim temp As Integer = CInt(Loc - (e.Delta / 120))
                If temp >= 0 AndAlso temp < ActiveFactor.Margin.Width Then
                    Loc = temp
                ElseIf e.Delta < 0 Then
                    Loc = ActiveFactor.Margin.Width
                Else
                    Loc = 0
                End If
            Else
                Dim temp As Integer = CInt(Loc - (e.Delta / 120))
                If temp >= 0 AndAlso temp < ActiveFactor.Margin.Height Then
                    Loc = temp
                ElseIf e.Delta < 0 Then
                    Loc = ActiveFactor.Margin.Height
                Else
                    Loc = 0
                End If
            End If
            tspInfo.Text = Loc.ToString
        End If
    End Sub

    ''' <summary>
    ''' Routes a wheel step on the paper panel to the stored position of the selected item, then
    ''' calls SetLocations once.
    ''' </summary>
    Private Sub pnlPaper_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlPaper.MouseWheel
        If DefineFactor Then
            ' The help line is refreshed on every wheel event, before the guards below, so it also
            ' appears when no item is selected.
            tspHelp.Text = "حركت چرخ موس = حركت عمودی | حركت چرخ موس همراه با Ctrl = حركت افقی | حركت چرخ موس همراه با Shift = تغییر عرض | حركت چرخ موس همراه با Alt = تغییر ارتفاع "

            ' A zero Delta would give a step of 0, and with no selected item there is nothing to
            ' move, so both return early; in these cases SetLocations is not called.
            If Me.DesignMode OrElse ActiveItem = ActiveItems.None OrElse e.Delta = 0 Then Exit Sub
            Select Case ActiveItem
                Case ActiveItems.Buyer
                    ' In the Buyer group case the group rectangle itself can be resized. The
                    ' related buyer field rectangles listed below are passed with Resize False, so
                    ' Ctrl and plain wheel steps move the whole block together, while Shift and
                    ' Alt change only the group rectangle. BuyerSignLoc is not in this list.
                    MoveLocation(ActiveFactor.BuyerLoc, e)
                    MoveLocation(ActiveFactor.BuyerAddressLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerAddressLblLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerEmailLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerEmailLblLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerFaxLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerFaxLblLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerFinancialCodeLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerFinancialCodeLblLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerTelLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerTelLblLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerTitleLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerTitleLblLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerWebLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerWebLblLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerShenasLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerShenasLblLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerPostiLoc, e, False)
                    MoveLocation(ActiveFactor.BuyerPostiLblLoc, e, False)
                Case ActiveItems.BuyerAddress
                    MoveLocation(ActiveFactor.BuyerAddressLoc, e)
                Case ActiveItems.BuyerAddressLbl
                    MoveLocation(ActiveFactor.BuyerAddressLblLoc, e)
                Case ActiveItems.BuyerEmail
                    MoveLocation(ActiveFactor.BuyerEmailLoc, e)
                Case ActiveItems.BuyerEmailLbl
                    MoveLocation(ActiveFactor.BuyerEmailLblLoc, e)
                Case ActiveItems.BuyerFax
                    MoveLocation(ActiveFactor.BuyerFaxLoc, e)
                Case ActiveItems.BuyerFaxLbl
                    MoveLocation(ActiveFactor.BuyerFaxLblLoc, e)
                Case ActiveItems.BuyerFinancialCode
                    MoveLocation(ActiveFactor.BuyerFinancialCodeLoc, e)
                Case ActiveItems.BuyerFinancialCodeLbl
                    MoveLocation(ActiveFactor.BuyerFinancialCodeLblLoc, e)
                Case ActiveItems.BuyerSign
                    MoveLocation(ActiveFactor.BuyerSignLoc, e)
                Case ActiveItems.BuyerTel
                    MoveLocation(ActiveFactor.BuyerTelLoc, e)
                Case ActiveItems.BuyerTelLbl
                    MoveLocation(ActiveFactor.BuyerTelLblLoc, e)
                Case ActiveItems.BuyerTitle
                    MoveLocation(ActiveFactor.BuyerTitleLoc, e)
                Case ActiveItems.BuyerTitleLbl
                    MoveLocation(ActiveFactor.BuyerTitleLblLoc, e)
                Case ActiveItems.BuyerWeb
                    MoveLocation(ActiveFactor.BuyerWebLoc, e)
                Case ActiveItems.BuyerWebLbl
                    MoveLocation(ActiveFactor.BuyerWebLblLoc, e)
                Case ActiveItems.BuyerShenas
                    MoveLocation(ActiveFactor.BuyerShenasLoc, e)
                Case ActiveItems.BuyerShenasLbl
                    MoveLocation(ActiveFactor.BuyerShenasLblLoc, e)
                Case ActiveItems.DateOf
                    MoveLocation(ActiveFactor.DateLoc, e)
                Case ActiveItems.DateOfLbl
                    MoveLocation(ActiveFactor.DateLblLoc, e)
                Case ActiveItems.Description
                    MoveLocation(ActiveFactor.DescriptionLoc, e)
                Case ActiveItems.DescriptionLbl
                    MoveLocation(ActiveFactor.DescriptionLblLoc, e)
                Case ActiveItems.DescriptionLine
                    MoveLocation(ActiveFactor.DescriptionWidth, e)
                Case ActiveItems.DetailTitleHeight
                    MoveLocation(ActiveFactor.DetailTitleHeight, e)
                Case ActiveItems.Avarez
                    MoveLocation(ActiveFactor.AvarezLoc, e)
                Case ActiveItems.AvarezLbl
                    MoveLocation(ActiveFactor.AvarezLblLoc, e)
                Case ActiveItems.Haml
                    MoveLocation(ActiveFactor.HamlLoc, e)
                Case ActiveItems.HamlLbl
                    MoveLocation(ActiveFactor.HamlLblLoc, e)
                Case ActiveItems.PrePay
                    MoveLocation(ActiveFactor.PrePayLoc, e)
                Case ActiveItems.PrePayLbl
                    MoveLocation(ActiveFactor.PrePayLblLoc, e)
                Case ActiveItems.Discont
                    MoveLocation(ActiveFactor.DiscontLoc, e)
                Case ActiveItems.DiscontLbl
                    MoveLocation(ActiveFactor.DiscontLblLoc, e)
                Case ActiveItems.DiscontTotal
                    MoveLocation(ActiveFactor.DiscontTotalLoc, e)
                Case ActiveItems.DiscontTotalLbl
                    MoveLocation(ActiveFactor.DiscontTotalLblLoc, e)
                Case ActiveItems.ItemHeight
                    MoveLocation(ActiveFactor.ItemHeight, e)
                    ' The integer overload can clamp to 0, which would leave an item row with no
                    ' height, so ItemHeight is raised back to at least 1.
                    If ActiveFactor.ItemHeight <= 0 Then ActiveFactor.ItemHeight = 1
                Case ActiveItems.Logo
                    MoveLocation(ActiveFactor.LogoLoc, e)
                Case ActiveItems.Margin
                    ' The bounds for Margin are read from Margin itself. A wheel step that would
                    ' enlarge its width or height fails the "<" test and is clamped back to the
                    ' current size, so the wheel can shrink the margin but not grow it.
                    MoveLocation(ActiveFactor.Margin, e)
                Case ActiveItems.NetPriceLine
                    MoveLocation(ActiveFactor.NetPriceWidth, e)
                Case ActiveItems.ZowjKolLine
                    MoveLocation(ActiveFactor.ZowjKolWidth, e)
                Case ActiveItems.ZowjInUnitLine
                    MoveLocation(ActiveFactor.ZowjInUnitLineWidth, e)
                Case ActiveItems.WidthLine
                    MoveLocation(ActiveFactor.WidthWidth, e)
                Case ActiveItems.LenghtLine
                    MoveLocation(ActiveFactor.LenghtWidth, e)
                Case ActiveItems.HeighLine
                    MoveLocation(ActiveFactor.HeighWidth, e)
                Case ActiveItems.Number
                    MoveLocation(ActiveFactor.NumberLoc, e)
                Case ActiveItems.NumberLbl
                    MoveLocation(ActiveFactor.NumberLblLoc, e)
                Case ActiveItems.TaxStatusLbl
                    MoveLocation(ActiveFactor.TaxStatusLblLoc, e)
                Case ActiveItems.TaxStatus
                    MoveLocation(ActiveFactor.TaxStatusLoc, e)
                Case ActiveItems.TaxidLbl
                    MoveLocation(ActiveFactor.TaxidLblLoc, e)
                Case ActiveItems.Taxid
                    MoveLocation(ActiveFactor.TaxidLoc, e)
                Case ActiveItems.IrTaxidLbl
                    MoveLocation(ActiveFactor.IrTaxidLblLoc, e)
                Case ActiveItems.IrTaxid
                    MoveLocation(ActiveFactor.IrTaxidLoc, e)
                Case ActiveItems.IrTaxNumLbl
                    MoveLocation(ActiveFactor.IrTaxNumLblLoc, e)
                Case ActiveItems.IrTaxNum
                    MoveLocation(ActiveFactor.IrTaxNumLoc, e)
                Case ActiveItems.TaxRefLbl
                    MoveLocation(ActiveFactor.TaxRefLblLoc, e)
                Case ActiveItems.TaxRef
                    MoveLocation(ActiveFactor.TaxRefLoc, e)
                Case ActiveItems.TaxFormTypeLbl
                    MoveLocation(ActiveFactor.TaxFormTypeLblLoc, e)
                Case ActiveItems.TaxFormType
                    MoveLocation(ActiveFactor.TaxFormTypeLoc, e)
                Case ActiveItems.TolidAzLbl
                    MoveLocation(ActiveFactor.TolidAzLblLoc, e)
                Case ActiveItems.TolidAz
                    MoveLocation(ActiveFactor.TolidAzLoc, e)
                Case ActiveItems.TolidLbl
                    MoveLocation(ActiveFactor.TolidLblLoc, e)
                Case ActiveItems.Tolid
                    MoveLocation(ActiveFactor.TolidLoc, e)
                Case ActiveItems.Payable
                    MoveLocation(ActiveFactor.PayableLoc, e)
                Case ActiveItems.PayableAlphabet
                    MoveLocation(ActiveFactor.PayableAlphabetLoc, e)
                Case ActiveItems.PayableLbl
                    MoveLocation(ActiveFactor.PayableLblLoc, e)
                Case ActiveItems.Seller
                    MoveLocation(ActiveFactor.SellerLoc, e)
                    MoveLocation(ActiveFactor.SellerAddressLoc, e, False)
                    MoveLocation(ActiveFactor.SellerAddressLblLoc, e, False)
                    MoveLocation(ActiveFactor.SellerEmailLoc, e, False)
                    MoveLocation(ActiveFactor.SellerEmailLblLoc, e, False)
                    MoveLocation(ActiveFactor.SellerFaxLoc, e, False)
                    MoveLocation(ActiveFactor.SellerFaxLblLoc, e, False)
                    MoveLocation(ActiveFactor.SellerFinancialCodeLoc, e, False)
                    MoveLocation(ActiveFactor.SellerFinancialCodeLblLoc, e, False)
                    MoveLocation(ActiveFactor.SellerSignLoc, e, False)
                    MoveLocation(ActiveFactor.SellerTelLoc, e, False)
                    MoveLocation(ActiveFactor.SellerTelLblLoc, e, False)
                    MoveLocation(ActiveFactor.SellerTitleLblLoc, e, False)
                    MoveLocation(ActiveFactor.SellerTitleLoc, e, False)
                    MoveLocation(ActiveFactor.SellerWebLoc, e, False)
                    MoveLocation(ActiveFactor.SellerWebLblLoc, e, False)
                    MoveLocation(ActiveFactor.SellerShenasLoc, e, False)
                    MoveLocation(ActiveFactor.SellerShenasLblLoc, e, False)
                    MoveLocation(ActiveFactor.SellerPostiLoc, e, False)
                    MoveLocation(ActiveFactor.SellerPostiLblLoc, e, False)
                Case ActiveItems.SellerAddress
                    MoveLocation(ActiveFactor.SellerAddressLoc, e)
                Case ActiveItems.SellerAddressLbl
                    MoveLocation(ActiveFactor.SellerAddressLblLoc, e)
                Case ActiveItems.SellerEmail
                    MoveLocation(ActiveFactor.SellerEmailLoc, e)
                Case ActiveItems.SellerEmailLbl
                    MoveLocation(ActiveFactor.SellerEmailLblLoc, e)
                Case ActiveItems.SellerFax
                    MoveLocation(ActiveFactor.SellerFaxLoc, e)
                Case ActiveItems.SellerFaxLbl
                    MoveLocation(ActiveFactor.SellerFaxLblLoc, e)
                Case ActiveItems.SellerFinancialCode
                    MoveLocation(ActiveFactor.SellerFinancialCodeLoc, e)
                Case ActiveItems.SellerFinancialCodeLbl
                    MoveLocation(ActiveFactor.SellerFinancialCodeLblLoc, e)
                Case ActiveItems.SellerSign
                    MoveLocation(ActiveFactor.SellerSignLoc, e)
                Case ActiveItems.SellerTel
                    MoveLocation(ActiveFactor.SellerTelLoc, e)
                Case ActiveItems.SellerTelLbl
                    MoveLocation(ActiveFactor.SellerTelLblLoc, e)
                Case ActiveItems.SellerTitlelbl
                    MoveLocation(ActiveFactor.SellerTitleLblLoc, e)
                Case ActiveItems.SellerTitle
                    MoveLocation(ActiveFactor.SellerTitleLoc, e)
                Case ActiveItems.SellerWeb
                    MoveLocation(ActiveFactor.SellerWebLoc, e)
                Case ActiveItems.SellerWebLbl
                    MoveLocation(ActiveFactor.SellerWebLblLoc, e)
                Case ActiveItems.SellerShenas
                    MoveLocation(ActiveFactor.SellerShenasLoc, e)
                Case ActiveItems.SellerShenasLbl
                    MoveLocation(ActiveFactor.SellerShenasLblLoc, e)
                Case ActiveItems.SellType
                    MoveLocation(ActiveFactor.SellTypeLoc, e)
                Case ActiveItems.ValueSum
                    MoveLocation(ActiveFactor.ValueSumLoc, e)
                Case ActiveItems.SellTypeLbl
                    MoveLocation(ActiveFactor.SellTypeLblLoc, e)
                Case ActiveItems.Sum
                    MoveLocation(ActiveFactor.SumLoc, e)
                Case ActiveItems.SumLbl
                    MoveLocation(ActiveFactor.SumLblLoc, e)
                Case ActiveItems.SumLine
                    MoveLocation(ActiveFactor.SumWidth, e)
                Case ActiveItems.Summary
                    MoveLocation(ActiveFactor.SummaryLoc, e)
                    ' The total, payable and discount rectangles follow SummaryLoc with Resize
                    ' False, so the summary block moves as one unit and only SummaryLoc is
                    ' resized.
                    MoveLocation(ActiveFactor.SumLoc, e, False)
                    MoveLocation(ActiveFactor.SumLblLoc, e, False)
                    MoveLocation(ActiveFactor.PayableLoc, e, False)
                    MoveLocation(ActiveFactor.PayableLblLoc, e, False)
                    MoveLocation(ActiveFactor.AvarezLoc, e, False)
                    MoveLocation(ActiveFactor.AvarezLblLoc, e, False)
                    MoveLocation(ActiveFactor.HamlLoc, e, False)
                    MoveLocation(ActiveFactor.HamlLblLoc, e, False)
                    MoveLocation(ActiveFactor.PrePayLoc, e, False)
                    MoveLocation(ActiveFactor.PrePayLblLoc, e, False)
                    MoveLocation(ActiveFactor.DiscontLoc, e, False)
                    MoveLocation(ActiveFactor.DiscontLblLoc, e, False)
                    MoveLocation(ActiveFactor.ValueSumLoc, e, False)
                    MoveLocation(ActiveFactor.SellTypeLoc, e, False)
                    MoveLocation(ActiveFactor.SellTypeLblLoc, e, False)
                    MoveLocation(ActiveFactor.DiscontTotalLoc, e, False)
                    MoveLocation(ActiveFactor.DiscontTotalLblLoc, e, False)
                Case ActiveItems.Title
                    MoveLocation(ActiveFactor.TitleLoc, e)
                Case ActiveItems.GrandTotalLine
                    MoveLocation(ActiveFactor.GrandTotalWidth, e)
                Case ActiveItems.MaliatAvarezLine
                    MoveLocation(ActiveFactor.MaliatAvarezWidth, e)
                Case ActiveItems.DiscontTotalLine
                    MoveLocation(ActiveFactor.DiscontTotalWidth, e)
                Case ActiveItems.DiscontLine
                    MoveLocation(ActiveFactor.DiscontWidth, e)
                Case ActiveItems.TotalPriceLine
                    MoveLocation(ActiveFactor.TotalPriceWidth, e)
                Case ActiveItems.UnitLine
                    MoveLocation(ActiveFactor.UnitWidth, e)
                Case ActiveItems.ValueLine
                    MoveLocation(ActiveFactor.ValueWidth, e)
            End Select
            ' Runs after any case that reaches here, even when the selected item matched no case
            ' above.
            SetLocations()
        End If
    End Sub

    ''' <summary>
    ''' Repaints the layout preview by calling DrawItems with the paint Graphics and True as its
    ''' second argument.
    ''' </summary>
    Private Sub pnlPaper_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlPaper.Paint
        ' A paint request that arrives while a draw is already running, or one with an empty clip
        ' area, is skipped instead of being drawn twice or for nothing.
        If Painting OrElse e.ClipRectangle.Width = 0 OrElse e.ClipRectangle.Height = 0 Then
            Exit Sub
        End If
        ' The flag is set before drawing and cleared after it, so a Paint event raised during
        ' DrawItems hits the guard above.
        Painting = True
        DrawItems(e.Graphics, True)
        Painting = False
    End Sub
#End Region

    ''' <summary>
    ''' Closes the form and does nothing else.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub

    ''' <summary>
    ''' Swallows one KeyPress after BypassKey has been set, so that key produces no character input
    ''' on the form.
    ''' </summary>
    Private Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Clearing the flag right away means only the next single keypress is consumed, and later
        ' ones pass through normally.
        If Not Me.DesignMode AndAlso BypassKey Then
            e.Handled = True
            BypassKey = False
        End If
    End Sub

#Region "متدهای کنترل موقعیت با صفحه کلید"
    ''' <summary>
    ''' Applies one arrow-key step to a rectangle. Shift alone resizes and a plain arrow moves, by
    ''' one unit each. Resize False blocks only the size changes. Height stays at least 2 when
    ''' shrunk and grows while below Margin.Height. Width stays above 5 when shrunk and grows while
    ''' below Margin.Width. X and Y move within 0 and the Margin size.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Rectangle, ByVal e As KeyEventArgs, Optional ByVal Resize As Boolean = True)
        If DefineFactor Then
            Select Case e.KeyCode
                Case Keys.Up
                    ' Modifiers is compared for equality, so only Shift on its own resizes; Shift
                    ' together with Ctrl or Alt falls to the move branch.
                    If e.Modifiers = Keys.Shift Then
                        ' The "> 2" test makes 2 the smallest height reachable by the keyboard,
                        ' whereas the wheel can take height down to 0.
                        If Resize AndAlso Loc.Height > 2 Then
                            Loc.Height -= 1
                        End If
                    Else
                        If Loc.Y > 0 Then
                            Loc.Y -= 1
                        End If
                    End If
                    ' The key is marked handled even when a limit blocked the change, so an arrow
                    ' at the edge still counts as consumed and the help text below is shown.
                    e.Handled = True
                Case Keys.Down
                    If e.Modifiers = Keys.Shift Then
                        If Resize AndAlso Loc.Height < ActiveFactor.Margin.Height Then
                            Loc.Height += 1
                        End If
                    Else
                        If Loc.Y < ActiveFactor.Margin.Height Then
                            Loc.Y += 1
                        End If
                    End If
                    e.Handled = True
                Case Keys.Left
                    If e.Modifiers = Keys.Shift Then
                        ' Width shrinks only while above 5. The extra cut below is tested after
                        ' the first decrement and only while the width is still above 20, which is
                        ' what keeps it from pushing small widths under the floor.
                        If Resize AndAlso Loc.Width > 5 Then
                            Loc.Width -= 1
                            ' With PrintRecForAccNo on, the financial-code, Shenas and Posti items
                            ' change by a larger step, 12, 11 and 10 units per key in total. For a
                            ' financial code of width 30: 30-1 = 29 > 20, then 29-11 = 18;
                            ' Shift+Right from 18 gives 19+11 = 30, so the two steps reverse each
                            ' other.
                            If AppConfig.Factor.PrintRecForAccNo AndAlso Loc.Width > 20 Then
                                If ActiveItem = ActiveItems.BuyerFinancialCode OrElse ActiveItem = ActiveItems.SellerFinancialCode Then
                                    Loc.Width -= 11
                                End If
                                If ActiveItem = ActiveItems.BuyerShenas OrElse ActiveItem = ActiveItems.SellerShenas Then
                                    Loc.Width -= 10
                                End If
                                If ActiveItem = ActiveItems.BuyerPosti OrElse ActiveItem = ActiveItems.SellerPosti Then
                                    Loc.Width -= 9
                                End If
                            End If
                        End If
                    Else
                        If Loc.X > 0 Then
                            Loc.X -= 1
                        End If
                        ' A left step never raises X, but if X already lies beyond the paper, it
                        ' is snapped so the right edge meets the paper edge. With Paper.Width 800,
                        ' X 900 and Width 100, X first becomes 899 and then 700.
                        If Loc.X > Paper.Width Then
                            Loc.X = Paper.Width - Loc.Width
                        End If
                    End If
                    e.Handled = True
                Case Keys.Right
                    If e.Modifiers = Keys.Shift Then
                        If Resize AndAlso Loc.Width < ActiveFactor.Margin.Width Then
                            Loc.Width += 1
                            ' Unlike the Left case, the extra widening has no "> 20" test, and it
                            ' is added after the single-unit bound check.
                            If AppConfig.Factor.PrintRecForAccNo Then
                                If ActiveItem = ActiveItems.BuyerFinancialCode OrElse ActiveItem = ActiveItems.SellerFinancialCode Then
                                    Loc.Width += 11
                                End If
                                If ActiveItem = ActiveItems.BuyerShenas OrElse ActiveItem = ActiveItems.SellerShenas Then
                                    Loc.Width += 10
                                End If
                                If ActiveItem = ActiveItems.BuyerPosti OrElse ActiveItem = ActiveItems.SellerPosti Then
                                    Loc.Width += 9
                                End If
                            End If
                        End If
                    Else
                        If Loc.X < ActiveFactor.Margin.Width Then
                            Loc.X += 1
                        End If
                    End If
                    e.Handled = True
            End Select
            If e.Handled Then
                tspHelp.Text = "فلش‌ها = حركت | فلش چپ و راست همراه با Shift = تغییر عرض | فلش بالا و پایین همراه با Shift = تغییر ارتفاع | فلش همراه Ctrl = انتخاب عنوان بعدی/قبلی"
            End If
            tspInfo.Text = RectToStr(Loc)
        End If
    End Sub
    ''' <summary>
    ''' Arrow-key step for a single integer value. Left and Up decrease it but stop at 1, while Down
    ''' and Right increase it up to Margin.Width. Unlike the wheel overload, the bound here is
    ''' always the width, for every direction.
    ''' </summary>
    Private Sub MoveLocation(ByRef Loc As Integer, ByVal e As KeyEventArgs)
        If DefineFactor Then
            Select Case e.KeyCode
                Case Keys.Left, Keys.Up
                    ' "> 1" keeps the keyboard from taking a width or height to 0; a value that is
                    ' already 0 or negative is left as it is.
                    If Loc > 1 Then
                        Loc -= 1
                    End If
                    e.Handled = True
                Case Keys.Down, Keys.Right
                    ' A negative value is reset to 0 before the increment, so one Right or Down
                    ' press on -3 gives 1.
                    If Loc < 0 Then Loc = 0
                    If Loc < ActiveFactor.Margin.Width Then
                        Loc += 1
                    End If
                    e.Handled = True
            End Select
            ' The help text changes only when an arrow key was handled; any other key leaves it as
            ' it was.
            If e.Handled Then
                tspHelp.Text = "فلش چپ و راست = حركت به چپ و راست"
            End If
            ' The value is echoed for every key that reaches here, not only for arrows, while
            ' DefineFactor is set.
            tspInfo.Text = Loc.ToString
        End If
    End Sub
#End Region

End Class
